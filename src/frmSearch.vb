' Searches the player list with filters chosen on the form and shows the matching players in a
' grid. On load it fills the conference and team pickers in name order and fills low/high range
' pickers for age, height and fourteen ratings. It also sets up a three-column table behind the
' grid. Clicking Go rebuilds that table from every player that passes all ticked filters, sorts
' the grid by last then first name, and copies the shown player IDs into RecruitOrder.
' Double-clicking a row opens that player's card. The control arrays and table columns are set up
' in frmSearch_Load, and butGo_Click relies on them.
Imports System.ComponentModel
Public Class frmSearch


    ''' <summary>
    ''' Holds the grid rows. Columns are added once in frmSearch_Load as display text, player ID and
    ''' name sort key. The grid reads the ID by column index 1, so the column order matters.
    ''' </summary>
    Private dtbSearchResults As New DataTable

    ''' <summary>
    ''' ValueDescriptionPair lists used as combo DataSources, so SelectedValue on the pickers yields
    ''' an ID rather than the shown text.
    ''' </summary>
    Private lstConferences As New ArrayList
    Private lstTeams As New ArrayList

    ''' <summary>
    ''' Filled in frmSearch_Load. butGo_Click indexes chk by player Position, chkY by Experience,
    ''' chk2 by filter number 0-19, and cmbLow/cmbHigh by filter numbers 4-19.
    ''' </summary>
    Private chk() As CheckBox
    Private chkY() As CheckBox
    Private chk2() As CheckBox
    Private cmbLow() As ComboBox
    Private cmbHigh() As ComboBox


    Private Sub frmSearch_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Index 0 is unused and loops start at 1, so at most 352 teams and 33 conferences fit. A
        ' larger League.NumTeams or ConferenceList.Count would index past the end.
        Dim strTeamName(352) As String, strTempTeam As String
        Dim intTemp, intLoop, intCount As Short
        Dim intTeamID(352), intTempID As Short
        Dim strConfName(33) As String
        Dim intConfID(33) As Short

        chk = ControlArrayUtils.getControlArray(Me, "chkPosition", "")
        chkY = ControlArrayUtils.getControlArray(Me, "chkYear", "")
        chk2 = ControlArrayUtils.getControlArray(Me, "chkItem", "")
        cmbLow = ControlArrayUtils.getControlArray(Me, "cmbLow", "")
        cmbHigh = ControlArrayUtils.getControlArray(Me, "cmbHigh", "")


        txtFirstName.Text = ""
        txtLastName.Text = ""

        ' Names and IDs are copied into parallel 1-based arrays so they can be sorted together.
        For intLoop = 1 To ConferenceList.Count
            strConfName(intLoop) = ConferenceList.Item(intLoop).GetConfName()
            intConfID(intLoop) = ConferenceList.Item(intLoop).ConferenceID
        Next

        ' Bubble sort: Count passes of adjacent comparisons. Each ID is swapped along with its
        ' name, so the pairs stay matched. For example, names "West","East" with IDs 2,1 become
        ' "East","West" with IDs 1,2.
        For intLoop = 1 To ConferenceList.Count
            For intTemp = 1 To ConferenceList.Count - 1
                If strConfName(intTemp) > strConfName(intTemp + 1) Then
                    strTempTeam = strConfName(intTemp)
                    strConfName(intTemp) = strConfName(intTemp + 1)
                    strConfName(intTemp + 1) = strTempTeam

                    intTempID = intConfID(intTemp)
                    intConfID(intTemp) = intConfID(intTemp + 1)
                    intConfID(intTemp + 1) = intTempID
                End If
            Next
        Next

        lstConferences.Clear()

        ' The DataSource is detached before Items.Clear, because WinForms does not allow Items to
        ' be changed while a list is bound.
        cmbConferences.DataSource = Nothing
        cmbConferences.Items.Clear()

        For intLoop = 1 To ConferenceList.Count
            lstConferences.Add(New ValueDescriptionPair(intConfID(intLoop), strConfName(intLoop)))
        Next

        ' The pickers display Description, and SelectedValue returns the conference ID that
        ' butGo_Click compares against a team's ConferenceID.
        With cmbConferences
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = (lstConferences)
        End With
        ' Setting SelectedIndex to 0 needs at least one conference; an empty list would throw.
        cmbConferences.SelectedIndex = 0

        intCount = 0

        lstTeams.Clear()
        cmbTeam.DataSource = Nothing
        cmbTeam.Items.Clear()

        ' intCount ends equal to League.NumTeams. Each display name is the school followed by the
        ' mascot.
        For intLoop = 1 To League.NumTeams
            strTeamName(intLoop) = TeamList.Item(intLoop).GetSchoolName() & " " & TeamList.Item(intLoop).GetMascotName()
            intTeamID(intLoop) = TeamList.Item(intLoop).TeamID
            intCount = intCount + 1
        Next

        For intLoop = 1 To intCount
            For intTemp = 1 To intCount - 1
                If strTeamName(intTemp) > strTeamName(intTemp + 1) Then
                    strTempTeam = strTeamName(intTemp)
                    strTeamName(intTemp) = strTeamName(intTemp + 1)
                    strTeamName(intTemp + 1) = strTempTeam

                    intTempID = intTeamID(intTemp)
                    intTeamID(intTemp) = intTeamID(intTemp + 1)
                    intTeamID(intTemp + 1) = intTempID
                End If
            Next
        Next

        For intLoop = 1 To intCount
            Dim strTeamText As String
            strTeamText = strTeamName(intLoop)
            lstTeams.Add(New ValueDescriptionPair(intTeamID(intLoop), strTeamText))
        Next

        With cmbTeam
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = (lstTeams)
        End With
        ' Index 0 is the alphabetically first team, and it needs at least one team.
        cmbTeam.SelectedIndex = 0


        ' Filter 4 is age, 17 to 23. Low defaults to the first entry and high to the last (index
        ' intCount - 1 = 6, value 23), so an untouched range spans every listed value.
        cmbLow(4).Items.Clear()
        cmbHigh(4).Items.Clear()
        intCount = 0
        For intTemp = 17 To 23
            cmbLow(4).Items.Add(intTemp)
            cmbHigh(4).Items.Add(intTemp)
            intCount = intCount + 1
        Next
        cmbLow(4).SelectedIndex = 0
        cmbHigh(4).SelectedIndex = intCount - 1


        cmbLow(5).Items.Clear()
        cmbHigh(5).Items.Clear()
        intCount = 0
        ' Filter 5 is height, 60 to 91. That is 32 entries, so high defaults to index 31, value
        ' 91.
        For intTemp = 60 To 91
            cmbLow(5).Items.Add(intTemp)
            cmbHigh(5).Items.Add(intTemp)
            intCount = intCount + 1
        Next
        cmbLow(5).SelectedIndex = 0
        cmbHigh(5).SelectedIndex = intCount - 1

        ' Filters 6-19 are ratings. With DisplayMode 0 they offer 0-10 (11 entries); otherwise
        ' 0-100 in steps of 5 (21 entries, high default 100). butGo_Click compares ratings
        ' directly against these numbers.
        For intLoop = 6 To 19
            cmbLow(intLoop).Items.Clear()
            cmbHigh(intLoop).Items.Clear()
            intCount = 0
            If League.DisplayMode = 0 Then
                For intTemp = 0 To 10
                    cmbLow(intLoop).Items.Add(intTemp)
                    cmbHigh(intLoop).Items.Add(intTemp)
                    intCount = intCount + 1
                Next
            Else
                For intTemp = 0 To 20
                    cmbLow(intLoop).Items.Add(intTemp * 5)
                    cmbHigh(intLoop).Items.Add(intTemp * 5)
                    intCount = intCount + 1
                Next
            End If
            cmbLow(intLoop).SelectedIndex = 0
            cmbHigh(intLoop).SelectedIndex = intCount - 1
        Next

        dtbSearchResults.Columns.Add("Player", GetType(String))
        dtbSearchResults.Columns.Add("pid", GetType(Short))
        dtbSearchResults.Columns.Add("lname", GetType(String))
        Me.SearchGridSource.DataSource = dtbSearchResults
        SearchGrid.DataSource = Me.SearchGridSource
        ' Only the display column is visible. The pid and lname columns stay hidden but are still
        ' read by index and name.
        SearchGrid.Columns(0).Width = 265
        SearchGrid.Columns(1).Width = SearchGrid.Columns(1).MinimumWidth
        SearchGrid.Columns(2).Width = SearchGrid.Columns(2).MinimumWidth
        SearchGrid.Columns(1).Visible = False
        SearchGrid.Columns(2).Visible = False
    End Sub

    Private Sub butGo_Click(sender As Object, e As EventArgs) Handles butGo.Click

        Dim blnIncPlayer As Boolean
        Dim intLoop, intItem As Short

        ' Clear removes the rows but keeps the columns defined in frmSearch_Load.
        dtbSearchResults.Clear()

        For intLoop = 1 To PlayerList.Count
            Dim tempPlayer As clsPlayer

            blnIncPlayer = True

            tempPlayer = PlayerList.Item(intLoop)

            ' Both the player's position box and experience box must be ticked before any other
            ' filter runs. Otherwise the player is dropped at once.
            If chk(tempPlayer.Position).Checked = True And chkY(tempPlayer.Experience).Checked = True Then
                If chk2(0).Checked = True Then
                    ' The name match is exact but ignores case. A ticked name filter with an empty
                    ' text box keeps only players whose name is empty.
                    If LCase(tempPlayer.GetFirstName) <> LCase(txtFirstName.Text) Then
                        blnIncPlayer = False
                    End If
                End If

                If chk2(1).Checked = True Then
                    If LCase(tempPlayer.GetLastName) <> LCase(txtLastName.Text) Then
                        blnIncPlayer = False
                    End If
                End If

                ' With the conference filter on, a player with TeamID 0 or less is always
                ' excluded. Otherwise the player's team must belong to the selected conference.
                If chk2(2).Checked = True Then
                    If tempPlayer.TeamID > 0 Then
                        If TeamList.Item(tempPlayer.TeamID).ConferenceID <> Me.cmbConferences.SelectedValue Then
                            blnIncPlayer = False
                        End If
                    Else
                        blnIncPlayer = False
                    End If
                End If

                ' Compares the player's TeamID with the Value of the selected team pair.
                If chk2(3).Checked = True Then
                    If tempPlayer.TeamID <> Me.cmbTeam.SelectedValue Then
                        blnIncPlayer = False
                    End If
                End If

                ' Each ticked range is inclusive at both ends: low 18, high 20 keeps ages 18, 19
                ' and 20. If low is above high, no player passes that filter. Unticked items are
                ' ignored.
                For intItem = 4 To 19
                    If chk2(intItem).Checked = True Then
                        Select Case intItem
                            Case 4
                                If (tempPlayer.Age < cmbLow(intItem).SelectedItem) Or (tempPlayer.Age > cmbHigh(intItem).SelectedItem) Then
                                    blnIncPlayer = False
                                End If

                            Case 5
                                If tempPlayer.Height < cmbLow(intItem).SelectedItem Or tempPlayer.Height > cmbHigh(intItem).SelectedItem Then
                                    blnIncPlayer = False
                                End If

                            Case 6
                                If tempPlayer.GetFGI(3) < cmbLow(intItem).SelectedItem Or tempPlayer.GetFGI(3) > cmbHigh(intItem).SelectedItem Then
                                    blnIncPlayer = False
                                End If

                            Case 7
                                If tempPlayer.GetFGJ(3) < cmbLow(intItem).SelectedItem Or tempPlayer.GetFGJ(3) > cmbHigh(intItem).SelectedItem Then
                                    blnIncPlayer = False
                                End If

                            Case 8
                                If tempPlayer.GetScoring(3) < cmbLow(intItem).SelectedItem Or tempPlayer.GetScoring(3) > cmbHigh(intItem).SelectedItem Then
                                    blnIncPlayer = False
                                End If

                            Case 9
                                If tempPlayer.GetPassing(3) < cmbLow(intItem).SelectedItem Or tempPlayer.GetPassing(3) > cmbHigh(intItem).SelectedItem Then
                                    blnIncPlayer = False
                                End If

                            Case 10
                                If tempPlayer.GetHandling(3) < cmbLow(intItem).SelectedItem Or tempPlayer.GetHandling(3) > cmbHigh(intItem).SelectedItem Then
                                    blnIncPlayer = False
                                End If

                            Case 11
                                If tempPlayer.GetOReb(3) < cmbLow(intItem).SelectedItem Or tempPlayer.GetOReb(3) > cmbHigh(intItem).SelectedItem Then
                                    blnIncPlayer = False
                                End If

                            Case 12
                                If tempPlayer.GetDReb(3) < cmbLow(intItem).SelectedItem Or tempPlayer.GetDReb(3) > cmbHigh(intItem).SelectedItem Then
                                    blnIncPlayer = False
                                End If

                            Case 13
                                If tempPlayer.GetDefender(3) < cmbLow(intItem).SelectedItem Or tempPlayer.GetDefender(3) > cmbHigh(intItem).SelectedItem Then
                                    blnIncPlayer = False
                                End If

                            Case 14
                                If tempPlayer.GetBlock(3) < cmbLow(intItem).SelectedItem Or tempPlayer.GetBlock(3) > cmbHigh(intItem).SelectedItem Then
                                    blnIncPlayer = False
                                End If

                            Case 15
                                If tempPlayer.GetSteal(3) < cmbLow(intItem).SelectedItem Or tempPlayer.GetSteal(3) > cmbHigh(intItem).SelectedItem Then
                                    blnIncPlayer = False
                                End If

                            Case 16
                                If tempPlayer.GetDrawFoul(3) < cmbLow(intItem).SelectedItem Or tempPlayer.GetDrawFoul(3) > cmbHigh(intItem).SelectedItem Then
                                    blnIncPlayer = False
                                End If

                            Case 17
                                If tempPlayer.GetDiscipline(3) < cmbLow(intItem).SelectedItem Or tempPlayer.GetDiscipline(3) > cmbHigh(intItem).SelectedItem Then
                                    blnIncPlayer = False
                                End If

                            Case 18
                                If tempPlayer.GetBballIQ(3) < cmbLow(intItem).SelectedItem Or tempPlayer.GetBballIQ(3) > cmbHigh(intItem).SelectedItem Then
                                    blnIncPlayer = False
                                End If

                            Case 19
                                If tempPlayer.GetAthletic(3) < cmbLow(intItem).SelectedItem Or tempPlayer.GetAthletic(3) > cmbHigh(intItem).SelectedItem Then
                                    blnIncPlayer = False
                                End If
                        End Select
                    End If
                Next

            Else
                blnIncPlayer = False
            End If

            ' Players with a team show the school and conference abbreviation; players without a
            ' team show only their position.
            If blnIncPlayer = True Then
                Dim playerString As String
                If tempPlayer.TeamID > 0 Then
                    playerString = tempPlayer.GetFirstName() & " " & tempPlayer.GetLastName() & " (" & ConvertPosition(tempPlayer.Position) & " - " & _
                        TeamList.Item(tempPlayer.TeamID).GetSchoolName & " - " & ConferenceList.Item(TeamList.Item(tempPlayer.TeamID).ConferenceID).GetConfAbbrev() & ")"
                Else
                    playerString = tempPlayer.GetFirstName() & " " & tempPlayer.GetLastName() & " (" & ConvertPosition(tempPlayer.Position) & ")"
                End If
                ' The sort key joins last name and first name with no separator. For example,
                ' "Smith" and "Al" give "SmithAl", so the grid orders by last name and then by
                ' first name.
                dtbSearchResults.Rows.Add(New Object() {playerString, tempPlayer.PlayerID, tempPlayer.GetLastName() & tempPlayer.GetFirstName()})
            End If
            tempPlayer = Nothing
        Next
        ' A placeholder row with pid 0 keeps the grid from being empty, and that 0 is also copied
        ' into RecruitOrder below.
        If dtbSearchResults.Rows.Count = 0 Then
            dtbSearchResults.Rows.Add(New Object() {"No Matches Were Found", 0, ""})
        End If

        ' Only the grid view is sorted, not the DataTable, so the display order must be read from
        ' grid rows rather than table rows.
        SearchGrid.Sort(SearchGrid.Columns("lname"), ListSortDirection.Ascending)

        ' Copies the pid of each shown row, in display order, into RecruitOrder from index 0. When
        ' there are more than 1800 rows, RecruitOrder is left untouched.
        If dtbSearchResults.Rows.Count <= 1800 Then
            For intLoop = 0 To dtbSearchResults.Rows.Count - 1
                RecruitOrder(intLoop) = SearchGrid.Item(1, intLoop).Value
            Next
        End If


    End Sub

    Private Sub SearchGrid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles SearchGrid.CellDoubleClick
        ' A double-click on the column header gives RowIndex -1 and is ignored.
        If e.RowIndex > -1 Then
            Dim selectedRow As Short = e.RowIndex
            ' The card gets the row's pid as text, is hidden while FormatCard runs, and is then
            ' shown with the row index. That index lines up with RecruitOrder from butGo_Click
            ' only while the grid order has not changed since.
            frmPlayerCard.txtPID.Text = Me.SearchGrid.Item(1, e.RowIndex).Value
            frmPlayerCard.Visible = False
            frmPlayerCard.FormatCard()
            frmPlayerCard.ShowCard(selectedRow, True)
        End If
    End Sub

    Private Sub butClose_Click(sender As Object, e As EventArgs) Handles butClose.Click
        ' Plays the interface beep before the form closes.
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.Close()
    End Sub

    Private Sub chkYear4_CheckedChanged(sender As Object, e As EventArgs) Handles chkYear4.CheckedChanged
        ' chkYear5 copies chkYear4's state, so both experience values are switched on or off
        ' together.
        Me.chkYear5.CheckState = Me.chkYear4.CheckState
    End Sub


End Class
