''' <summary>
''' Shows one conference's standings in a grid, picked from a drop-down of all conferences sorted by
''' name. Load builds the DataTable schema and the combo box. Picking a conference raises
''' SelectedIndexChanged, which stores the conference ID and calls ShowStandings. ShowStandings
''' copies each division's teams into the shared parallel arrays from slot 1 upward. SortConference
''' reorders those arrays in place and fills dTGB with games behind, and rows are then added to the
''' bound DataTable in that order. DoLayout places the header and grid on load and on every later
''' resize.
''' </summary>
Public Class frmStandings
    ''' <summary>
    ''' Conference ID of the standings on show; it is used directly as the key into ConferenceList,
    ''' and 0 means fall back to the loaded team's conference.
    ''' </summary>
    Private iConference As Short
    ''' <summary>
    ''' Parallel arrays filled from slot 1 for the division being sorted. SortConference swaps all
    ''' five together and uses slot 17 as its swap scratch, so one call's teams sit in slots 1 to
    ''' 16.
    ''' </summary>
    Private iTeamID(17) As Short
    Private iConfWins(17) As Short
    Private iConfLosses(17) As Short
    ''' <summary>
    ''' Conference winning percentage times 100, rounded to a whole number: 7-3 gives 70 and 2-1
    ''' gives 66.67, stored as 67.
    ''' </summary>
    Private iTPCT(17) As Short
    ''' <summary>
    ''' Games behind the first slot, in halves: a 6-4 team behind an 8-2 team is (2 + 2) / 2 = 2.
    ''' </summary>
    Private dTGB(17) As Double
    ''' <summary>
    ''' Stays False until Load has finished its first layout, so Resize events raised earlier skip
    ''' DoLayout.
    ''' </summary>
    Private bLoaded As Boolean
    ''' <summary>
    ''' Value/description pairs bound to the combo box, in the same order as the sorted conference
    ''' names.
    ''' </summary>
    Private ConfDropList As ArrayList = New ArrayList
    ''' <summary>
    ''' Bound to the grid through StandingsGridSource; its column order fixes the grid column
    ''' indexes used for widths and colouring.
    ''' </summary>
    Private dt As DataTable = New DataTable()

    Private Sub frmStandings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim i As Short
        Dim d As Short
        Dim dd As String
        Dim ConfList(33) As String
        Dim ConfName(33) As Short

        ' bLoaded is reset here, before docking and MDI parenting can raise Resize.
        sActiveForm = ""
        bLoaded = False

        ' Converts the logo's form position into imgHeader coordinates before reparenting, so it
        ' stays at the same place on screen but now draws over the header image; labConf gets the
        ' same treatment.
        imgLogo.Location = imgHeader.PointToClient(Me.PointToScreen(imgLogo.Location))
        imgLogo.Parent = imgHeader

        labConf.Location = imgHeader.PointToClient(Me.PointToScreen(labConf.Location))
        labConf.Parent = imgHeader

        ' Two hidden Short columns sit among the text ones: onoff is 1 on team rows and 0 on
        ' header and spacer rows, and tid holds the team ID or 0. Header rows put the literal "W"
        ' in column W, which ShowStandings later uses to colour them.
        dt.Columns.Add("Team", GetType(String))
        dt.Columns.Add("W", GetType(String))
        dt.Columns.Add("L", GetType(String))
        dt.Columns.Add("PCT", GetType(String))
        dt.Columns.Add("GB", GetType(String))
        dt.Columns.Add("onoff", GetType(Short))
        dt.Columns.Add("Over", GetType(String))
        dt.Columns.Add("OPCT", GetType(String))
        dt.Columns.Add("Home", GetType(String))
        dt.Columns.Add("Away", GetType(String))
        dt.Columns.Add("tid", GetType(Short))

        StandingsGridSource.DataSource = dt
        StandingsGrid.DataSource = StandingsGridSource
        ' Widths follow the column order added above; columns 5 and 10 (onoff, tid) are shrunk to
        ' their minimum and hidden.
        StandingsGrid.Columns(0).Width = 264
        StandingsGrid.Columns(1).Width = 40
        StandingsGrid.Columns(2).Width = 40
        StandingsGrid.Columns(3).Width = 70
        StandingsGrid.Columns(4).Width = 40
        StandingsGrid.Columns(5).Width = StandingsGrid.Columns(5).MinimumWidth
        StandingsGrid.Columns(6).Width = 76
        StandingsGrid.Columns(7).Width = 76
        StandingsGrid.Columns(8).Width = 76
        StandingsGrid.Columns(9).Width = 76
        StandingsGrid.Columns(10).Width = StandingsGrid.Columns(10).MinimumWidth
        StandingsGrid.Columns(5).Visible = False
        StandingsGrid.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        StandingsGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        StandingsGrid.Columns(10).Visible = False

        ' ConferenceList is read from 1 to Count, so names and IDs sit at 1-based slots of arrays
        ' sized for up to 33 conferences.
        For i = 1 To ConferenceList.Count()
            ConfList(i) = ConferenceList.Item(i).GetConfName
            ConfName(i) = ConferenceList.Item(i).ConferenceID
        Next

        ' Bubble sort by name that swaps each ID along with its name; Count passes of adjacent
        ' swaps leave the whole list ordered.
        For i = 1 To ConferenceList.Count()
            For d = 1 To ConferenceList.Count() - 1
                If ConfList(d) > ConfList(d + 1) Then
                    dd = ConfList(d)
                    ConfList(d) = ConfList(d + 1)
                    ConfList(d + 1) = dd
                    dd = ConfName(d)
                    ConfName(d) = ConfName(d + 1)
                    ConfName(d + 1) = dd
                End If
            Next
        Next

        ' Unbinding and clearing first lets the list be rebuilt from scratch.
        ConfDropList.Clear()
        cmbConference.DataSource = Nothing
        cmbConference.Items.Clear()

        For i = 1 To ConferenceList.Count()
            ConfDropList.Add(New ValueDescriptionPair(ConfName(i), ConfList(i)))
        Next

        ' ValueMember names the pair's Value property, so SelectedValue gives the conference ID
        ' that the change handler reads.
        With cmbConference
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = ConfDropList
        End With

        ' Preselects the loaded team's conference by scanning the 0-based drop list for its ID.
        ' With no team loaded, the first conference by name is chosen. Changing SelectedIndex
        ' raises SelectedIndexChanged, and that handler is what draws the standings.
        If League.TeamLoaded > 0 Then
            For i = 0 To ConferenceList.Count() - 1
                If ConfDropList.Item(i).value = TeamList.Item(League.TeamLoaded).ConferenceID Then
                    cmbConference.SelectedIndex = i
                End If
            Next
        Else
            cmbConference.SelectedIndex = 0
        End If

        ' Docking fills the MDI background, and the layout pass below then fits that area.
        Me.MdiParent = frmBackground
        Me.Dock = DockStyle.Fill

        DoLayout()

        bLoaded = True
    End Sub

    Private Sub frmStandings_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Skips layout until Load has set up the header children and the grid.
        If bLoaded Then
            DoLayout()
        End If
    End Sub

    Private Sub DoLayout()
        DisplayWidgets()

        Dim FormHeight As Short
        Dim nTop As Short
        Dim nBottom As Short
        Dim nDiff As Short

        ' Above 721 px, 130 px are held back from the height used for centring; smaller forms
        ' centre within their full height.
        If Me.Height > 721 Then
            FormHeight = Me.Height - 130
        Else
            FormHeight = Me.Height
        End If

        nTop = imgBase.Top

        ' Centres imgBase in the space under the header: with Height 900, FormHeight is 770, and
        ' with a 100 px header and a 500 px base, Top = Int(170 / 2) + 100 = 185.
        imgBase.Top = Int((FormHeight - imgHeader.Height - imgBase.Height) / 2) + imgHeader.Height

        nBottom = imgBase.Top
        nDiff = nBottom - nTop

        ' The grid moves by the same amount imgBase just moved, which keeps its offset from
        ' imgBase across repeated resizes. Because this depends on the grid's previous Top, the
        ' two must always be shifted together.
        StandingsGrid.Top = StandingsGrid.Top + nDiff

        ' The logo is pinned 170 px from the header's right edge, and the label ends 10 px left of
        ' the logo.
        imgHeader.Width = Me.Width
        imgLogo.Left = imgHeader.Width - 170
        labConf.Left = imgLogo.Left - labConf.Width - 10
    End Sub

    Private Sub ConferenceDropDown_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbConference.SelectedIndexChanged

        ' SelectedValue is the pair's Value, the conference ID, narrowed to Short.
        iConference = cmbConference.SelectedValue
        ShowStandings()

    End Sub

    Private Sub ShowStandings()
        Dim i As Short
        Dim s As String
        Dim p As String

        ' An ID of 0 falls back to the conference of League.TeamLoaded.
        If iConference = 0 Then iConference = TeamList.Item(League.TeamLoaded).ConferenceID
        ' The previous logo is disposed only after the control holds the new image or Nothing, so
        ' the control is never left showing a disposed bitmap.
        Dim oldLogo As System.Drawing.Image = imgLogo.Image
        If fileExists(League.GetLogoPath & "assn/" & ConferenceList.Item(iConference).GetLogoPath) Then
            imgLogo.Image = System.Drawing.Bitmap.FromFile(League.GetLogoPath & "assn/" & ConferenceList.Item(iConference).GetLogoPath)
        Else
            imgLogo.Image = Nothing
        End If
        If oldLogo IsNot Nothing Then oldLogo.Dispose()
        labConf.Text = ConferenceList.Item(iConference).GetConfName()
        ' Realigned because the new name can change the label's width.
        labConf.Left = imgLogo.Left - labConf.Width - 10
        ' Clear drops the rows but keeps the columns, and the grid follows through the binding
        ' source.
        dt.Clear()

        ' With one division there is a single header row followed by every conference team.
        ' Otherwise two blocks are built, each headed by its division name and separated by a
        ' blank row.
        If ConferenceList.Item(iConference).NumDiv = 1 Then
            dt.Rows.Add(" ", "W", "L", "PCT", "GB", 0, "W-L", "PCT", "HOME", "AWAY", 0)

            ' Fills slots 1 to NumTeams from the conference's team list; a team with no conference
            ' games gets 0 instead of a division by zero.
            For i = 1 To ConferenceList.Item(iConference).NumTeams
                iTeamID(i) = TeamList.Item(ConferenceList.Item(iConference).GetTeams(i)).TeamID
                iConfWins(i) = TeamList.Item(ConferenceList.Item(iConference).GetTeams(i)).ConfWins
                iConfLosses(i) = TeamList.Item(ConferenceList.Item(iConference).GetTeams(i)).ConfLosses
                If iConfWins(i) + iConfLosses(i) > 0 Then
                    iTPCT(i) = (iConfWins(i) / (iConfWins(i) + iConfLosses(i))) * 100
                Else
                    iTPCT(i) = 0
                End If
            Next

            ' After sorting, slot i holds the i-th ranked team and dTGB(i) holds its games behind.
            SortConference(ConferenceList.Item(iConference).NumTeams, 1)

            Dim aTeam As clsTeam
            For i = 1 To ConferenceList.Item(iConference).NumTeams
                aTeam = TeamList.Item(iTeamID(i))
                ' With no games at all, both percentages show .000. With overall games but no
                ' conference games, only the conference figure is .000.
                If aTeam.Wins + aTeam.Losses > 0 Then
                    If aTeam.ConfWins + aTeam.ConfLosses > 0 Then
                        p = Format((aTeam.ConfWins / (aTeam.ConfWins + aTeam.ConfLosses)), "0.000")
                    Else
                        p = ".000"
                    End If
                    s = Format((aTeam.Wins / (aTeam.Wins + aTeam.Losses)), "0.000")
                Else
                    p = ".000"
                    s = ".000"
                End If
                ' Values follow the column order: name, conference W and L, conference PCT, GB,
                ' onoff 1, overall W-L, overall PCT, home and away records, team ID.
                dt.Rows.Add(aTeam.GetSchoolName() & " " & aTeam.GetMascotName(), aTeam.ConfWins, aTeam.ConfLosses, p, dTGB(i), 1, aTeam.Wins & "-" & aTeam.Losses, s, aTeam.HomeWins & "-" & aTeam.HomeLosses, aTeam.AwayWins & "-" & aTeam.AwayLosses, aTeam.TeamID)
                aTeam = Nothing
            Next
        Else
            dt.Rows.Add(ConferenceList.Item(iConference).GetDivName(1), "W", "L", "PCT", "GB", 0, "W-L", "PCT", "HOME", "AWAY", 0)

            Dim tc As Short

            tc = 0
            ' Only teams with DivisionID 1 are gathered here, compacted into slots 1 to tc; teams
            ' whose division is neither 1 nor 2 appear in neither block.
            For i = 1 To ConferenceList.Item(iConference).NumTeams
                If TeamList.Item(ConferenceList.Item(iConference).GetTeams(i)).DivisionID = 1 Then
                    tc = tc + 1
                    iTeamID(tc) = TeamList.Item(ConferenceList.Item(iConference).GetTeams(i)).TeamID
                    iConfWins(tc) = TeamList.Item(ConferenceList.Item(iConference).GetTeams(i)).ConfWins
                    iConfLosses(tc) = TeamList.Item(ConferenceList.Item(iConference).GetTeams(i)).ConfLosses
                    If iConfWins(tc) + iConfLosses(tc) > 0 Then
                        iTPCT(tc) = (iConfWins(tc) / (iConfWins(tc) + iConfLosses(tc))) * 100
                    Else
                        iTPCT(tc) = 0
                    End If
                End If
            Next

            ' If tc is 0, the sort and row loops do nothing and only the header row appears.
            SortConference(tc, 1)

            Dim aTeam As clsTeam
            For i = 1 To tc
                aTeam = TeamList.Item(iTeamID(i))
                If aTeam.Wins + aTeam.Losses > 0 Then
                    If aTeam.ConfWins + aTeam.ConfLosses > 0 Then
                        p = Format((aTeam.ConfWins / (aTeam.ConfWins + aTeam.ConfLosses)), "0.000")
                    Else
                        p = ".000"
                    End If
                    s = Format((aTeam.Wins / (aTeam.Wins + aTeam.Losses)), "0.000")
                Else
                    p = ".000"
                    s = ".000"
                End If
                dt.Rows.Add(aTeam.GetSchoolName() & " " & aTeam.GetMascotName(), aTeam.ConfWins, aTeam.ConfLosses, p, dTGB(i), 1, aTeam.Wins & "-" & aTeam.Losses, s, aTeam.HomeWins & "-" & aTeam.HomeLosses, aTeam.AwayWins & "-" & aTeam.AwayLosses, aTeam.TeamID)
                aTeam = Nothing
            Next

            ' Blank spacer row, with onoff and tid set to 0.
            dt.Rows.Add(" ", " ", " ", " ", " ", 0, " ", " ", " ", " ", 0)

            dt.Rows.Add(ConferenceList.Item(iConference).GetDivName(2), "W", "L", "PCT", "GB", 0, "W-L", "PCT", "HOME", "AWAY", 0)

            ' tc restarts at 0, so the second division reuses slots from 1 upward and overwrites
            ' the first division's data.
            tc = 0
            For i = 1 To ConferenceList.Item(iConference).NumTeams
                If TeamList.Item(ConferenceList.Item(iConference).GetTeams(i)).DivisionID = 2 Then
                    tc = tc + 1
                    iTeamID(tc) = TeamList.Item(ConferenceList.Item(iConference).GetTeams(i)).TeamID
                    iConfWins(tc) = TeamList.Item(ConferenceList.Item(iConference).GetTeams(i)).ConfWins
                    iConfLosses(tc) = TeamList.Item(ConferenceList.Item(iConference).GetTeams(i)).ConfLosses
                    If iConfWins(tc) + iConfLosses(tc) > 0 Then
                        iTPCT(tc) = (iConfWins(tc) / (iConfWins(tc) + iConfLosses(tc))) * 100
                    Else
                        iTPCT(tc) = 0
                    End If
                End If
            Next

            SortConference(tc, 1)

            ' In this block s holds the conference percentage and p the overall one, the reverse
            ' of the blocks above, and the row places them to match.
            For i = 1 To tc
                aTeam = TeamList.Item(iTeamID(i))
                If aTeam.Wins + aTeam.Losses > 0 Then
                    If aTeam.ConfWins + aTeam.ConfLosses > 0 Then
                        s = Format((aTeam.ConfWins / (aTeam.ConfWins + aTeam.ConfLosses)), "0.000")
                    Else
                        s = ".000"
                    End If
                    p = Format((aTeam.Wins / (aTeam.Wins + aTeam.Losses)), "0.000")
                Else
                    s = ".000"
                    p = ".000"
                End If
                dt.Rows.Add(aTeam.GetSchoolName() & " " & aTeam.GetMascotName(), aTeam.ConfWins, aTeam.ConfLosses, s, dTGB(i), 1, aTeam.Wins & "-" & aTeam.Losses, p, aTeam.HomeWins & "-" & aTeam.HomeLosses, aTeam.AwayWins & "-" & aTeam.AwayLosses, aTeam.TeamID)
                aTeam = Nothing
            Next
        End If

        ' Rows whose W cell holds the literal "W" are headers and get yellow text. Team rows hold
        ' a number there and the spacer holds a blank, so they get white.
        For i = 0 To StandingsGrid.Rows.Count - 1
            If StandingsGrid.Rows(i).Cells(1).Value = "W" Then
                With StandingsGrid.Rows(i)
                    .DefaultCellStyle.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
                End With
            Else
                With StandingsGrid.Rows(i)
                    .DefaultCellStyle.ForeColor = System.Drawing.Color.White
                End With
            End If
        Next

        ' Sized at 20 px per row, so the grid grows to hold all its rows.
        StandingsGrid.Height = StandingsGrid.RowCount * 20
    End Sub

    ''' <summary>
    ''' Reorders slots iStart to iStart+numTeams-1 of all five arrays in place and leaves dTGB as
    ''' games behind the new first slot. The games-behind gap between two teams is half the gap in
    ''' their win-minus-loss margins, so ordering by GB is ordering by margin, and the choice of
    ''' base team only shifts every value by the same amount.
    ''' </summary>
    Private Sub SortConference(ByVal numTeams As Short, ByVal iStart As Short)
        Dim i, j, ia, h, k, t, RD, RL As Short

        ' Order by GB
        dTGB(iStart) = 0
        For i = iStart + 1 To (iStart + numTeams) - 1
            ' Measured from whichever team currently sits at iStart, so teams ahead of it get
            ' negative values: a base of 6-4 and a team at 8-2 gives -2.
            dTGB(i) = (iConfWins(iStart) - iConfWins(i)) / 2 + (iConfLosses(i) - iConfLosses(iStart)) / 2
        Next
        ' numTeams bubble passes in ascending GB order. At equal GB the higher percentage goes
        ' first, so 4-2 (67) goes ahead of 5-3 (62). Every swap moves the same slot in all five
        ' arrays through scratch slot 17.
        For i = 1 To numTeams
            For j = iStart To (iStart + numTeams) - 2
                If dTGB(j) > dTGB(j + 1) Then
                    dTGB(17) = dTGB(j)
                    dTGB(j) = dTGB(j + 1)
                    dTGB(j + 1) = dTGB(17)
                    iTPCT(17) = iTPCT(j)
                    iTPCT(j) = iTPCT(j + 1)
                    iTPCT(j + 1) = iTPCT(17)
                    iTeamID(17) = iTeamID(j)
                    iTeamID(j) = iTeamID(j + 1)
                    iTeamID(j + 1) = iTeamID(17)
                    iConfLosses(17) = iConfLosses(j)
                    iConfLosses(j) = iConfLosses(j + 1)
                    iConfLosses(j + 1) = iConfLosses(17)
                    iConfWins(17) = iConfWins(j)
                    iConfWins(j) = iConfWins(j + 1)
                    iConfWins(j + 1) = iConfWins(17)
                ElseIf dTGB(j) = dTGB(j + 1) Then
                    If iTPCT(j) < iTPCT(j + 1) Then
                        dTGB(17) = dTGB(j)
                        dTGB(j) = dTGB(j + 1)
                        dTGB(j + 1) = dTGB(17)
                        iTPCT(17) = iTPCT(j)
                        iTPCT(j) = iTPCT(j + 1)
                        iTPCT(j + 1) = iTPCT(17)
                        iTeamID(17) = iTeamID(j)
                        iTeamID(j) = iTeamID(j + 1)
                        iTeamID(j + 1) = iTeamID(17)
                        iConfLosses(17) = iConfLosses(j)
                        iConfLosses(j) = iConfLosses(j + 1)
                        iConfLosses(j + 1) = iConfLosses(17)
                        iConfWins(17) = iConfWins(j)
                        iConfWins(j) = iConfWins(j + 1)
                        iConfWins(j + 1) = iConfWins(17)
                    End If
                End If
                ' Checked after the swaps above, on the pair as it now stands: at equal
                ' percentages, the larger win-minus-loss margin goes first.
                If iTPCT(j) = iTPCT(j + 1) Then
                    If iConfWins(j) - iConfLosses(j) < iConfWins(j + 1) - iConfLosses(j + 1) Then
                        dTGB(17) = dTGB(j)
                        dTGB(j) = dTGB(j + 1)
                        dTGB(j + 1) = dTGB(17)
                        iTPCT(17) = iTPCT(j)
                        iTPCT(j) = iTPCT(j + 1)
                        iTPCT(j + 1) = iTPCT(17)
                        iTeamID(17) = iTeamID(j)
                        iTeamID(j) = iTeamID(j + 1)
                        iTeamID(j + 1) = iTeamID(17)
                        iConfLosses(17) = iConfLosses(j)
                        iConfLosses(j) = iConfLosses(j + 1)
                        iConfLosses(j + 1) = iConfLosses(17)
                        iConfWins(17) = iConfWins(j)
                        iConfWins(j) = iConfWins(j + 1)
                        iConfWins(j + 1) = iConfWins(17)
                    End If
                End If
            Next
        Next

        ' Order by Head to Head (only if 2 teams are tied)
        dTGB(iStart) = 0
        For i = iStart + 1 To (iStart + numTeams) - 1
            ' Rebased so the top slot is 0 before tie-breaking.
            dTGB(i) = (iConfWins(iStart) - iConfWins(i)) / 2 + (iConfLosses(i) - iConfLosses(iStart)) / 2
        Next
        For i = 1 To numTeams
            For j = iStart To (iStart + numTeams) - 2
                ' Only neighbours with equal GB are compared, so the GB order from the first phase
                ' is kept and tied teams stay next to each other.
                If dTGB(j) = dTGB(j + 1) Then
                    ' h counts wins for slot j and t counts wins for slot j+1 in their meetings;
                    ' RD and RL total the runs each side scored in those games.
                    h = 0
                    t = 0
                    RD = 0
                    RL = 0

                    For k = 43 To 106
                        For ia = 2 To ScheduleList(k).Count
                            ' Equal scores credit the visiting team, because only a strictly
                            ' higher home score counts as a home win.
                            If ScheduleList(k).Item(ia).Home = iTeamID(j) And ScheduleList(k).Item(ia).Visitor = iTeamID(j + 1) Then
                                If ScheduleList(k).Item(ia).HomeScore > ScheduleList(k).Item(ia).VisitorScore Then
                                    h = h + 1
                                Else
                                    t = t + 1
                                End If
                                RD = RD + ScheduleList(k).Item(ia).HomeScore
                                RL = RL + ScheduleList(k).Item(ia).VisitorScore
                            ElseIf ScheduleList(k).Item(ia).Visitor = iTeamID(j) And ScheduleList(k).Item(ia).Home = iTeamID(j + 1) Then
                                If ScheduleList(k).Item(ia).HomeScore > ScheduleList(k).Item(ia).VisitorScore Then
                                    t = t + 1
                                Else
                                    h = h + 1
                                End If
                                RD = RD + ScheduleList(k).Item(ia).VisitorScore
                                RL = RL + ScheduleList(k).Item(ia).HomeScore
                            End If
                        Next
                    Next
                    ' Slot j+1 moves up if it won more meetings; if wins are level, if it scored
                    ' more runs; if runs are also level, if its RPI is higher. For example, if j
                    ' wins 5-3 and loses 2-4, then h = t = 1 and RD = RL = 7, so RPI decides.
                    If h <= t Then
                        If t > h Then
                            dTGB(17) = dTGB(j)
                            dTGB(j) = dTGB(j + 1)
                            dTGB(j + 1) = dTGB(17)
                            iTPCT(17) = iTPCT(j)
                            iTPCT(j) = iTPCT(j + 1)
                            iTPCT(j + 1) = iTPCT(17)
                            iTeamID(17) = iTeamID(j)
                            iTeamID(j) = iTeamID(j + 1)
                            iTeamID(j + 1) = iTeamID(17)
                            iConfLosses(17) = iConfLosses(j)
                            iConfLosses(j) = iConfLosses(j + 1)
                            iConfLosses(j + 1) = iConfLosses(17)
                            iConfWins(17) = iConfWins(j)
                            iConfWins(j) = iConfWins(j + 1)
                            iConfWins(j + 1) = iConfWins(17)
                        ElseIf RD <= RL Then
                            If RL > RD Then
                                dTGB(17) = dTGB(j)
                                dTGB(j) = dTGB(j + 1)
                                dTGB(j + 1) = dTGB(17)
                                iTPCT(17) = iTPCT(j)
                                iTPCT(j) = iTPCT(j + 1)
                                iTPCT(j + 1) = iTPCT(17)
                                iTeamID(17) = iTeamID(j)
                                iTeamID(j) = iTeamID(j + 1)
                                iTeamID(j + 1) = iTeamID(17)
                                iConfLosses(17) = iConfLosses(j)
                                iConfLosses(j) = iConfLosses(j + 1)
                                iConfLosses(j + 1) = iConfLosses(17)
                                iConfWins(17) = iConfWins(j)
                                iConfWins(j) = iConfWins(j + 1)
                                iConfWins(j + 1) = iConfWins(17)
                            ElseIf TeamList.Item(iTeamID(j + 1)).RPI > TeamList.Item(iTeamID(j)).RPI Then
                                dTGB(17) = dTGB(j)
                                dTGB(j) = dTGB(j + 1)
                                dTGB(j + 1) = dTGB(17)
                                iTPCT(17) = iTPCT(j)
                                iTPCT(j) = iTPCT(j + 1)
                                iTPCT(j + 1) = iTPCT(17)
                                iTeamID(17) = iTeamID(j)
                                iTeamID(j) = iTeamID(j + 1)
                                iTeamID(j + 1) = iTeamID(17)
                                iConfLosses(17) = iConfLosses(j)
                                iConfLosses(j) = iConfLosses(j + 1)
                                iConfLosses(j + 1) = iConfLosses(17)
                                iConfWins(17) = iConfWins(j)
                                iConfWins(j) = iConfWins(j + 1)
                                iConfWins(j + 1) = iConfWins(17)
                            End If
                        End If
                    End If
                End If
            Next
        Next

        ' Order by GB (after breaking ties using head to head)
        dTGB(iStart) = 0
        For i = iStart + 1 To (iStart + numTeams) - 1
            ' Final games behind, measured from the new top team; ShowStandings reads dTGB(i) for
            ' each row, and tied leaders all show 0.
            dTGB(i) = (iConfWins(iStart) - iConfWins(i)) / 2 + (iConfLosses(i) - iConfLosses(iStart)) / 2
        Next

    End Sub

    Private Sub StandingsGrid_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles StandingsGrid.SelectionChanged
        ' Any selection is cleared at once, so rows never show as highlighted. The
        ' SelectionChanged that ClearSelection raises finds no selected cells and stops there.
        If StandingsGrid.SelectedCells.Count > 0 Then
            StandingsGrid.ClearSelection()
        End If
    End Sub

End Class
