' Handles column sorting and the percentage entry boxes for team sets on the roster form. Header
' clicks on two stats grids sort by a named column chosen by the clicked position. After any of
' five grids is sorted, one column of each row is copied into the shared eeq array in display
' order. Lost-focus handlers write a 0–100 value to the team at TeamList.Item(League.TeamLoaded),
' then trim the edited value so that its group's total stays at most 100, and show the totals in
' labels.
Imports System.ComponentModel

Partial Public Class frmRoster
    Inherits LoadOnceForm

    ''' <summary>
    ''' Offense set textboxes, looked up from 1 to 10 by name; the position found is the set number
    ''' passed to SetOffenseSets.
    ''' </summary>
    Dim proffset() As TextBox
    ''' <summary>
    ''' Defense set textboxes, looked up the same way. Positions 1–5 form one group, shown in
    ''' labDefSets, and 6–10 form another, shown in labPressSets.
    ''' </summary>
    Dim prdefset() As TextBox

    Private Sub Grid2_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles StatsGrid3.ColumnHeaderMouseClick
        ' Position 0 sorts ascending by "lname", and positions 1–13 sort descending by the named
        ' column for that position. Any other position sorts descending by the clicked column
        ' itself.
        If e.ColumnIndex = 0 Then
            StatsGrid3.Sort(StatsGrid3.Columns("lname"), ListSortDirection.Ascending)
        ElseIf e.ColumnIndex = 1 Then
            StatsGrid3.Sort(StatsGrid3.Columns("dON"), ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 2 Then
            StatsGrid3.Sort(StatsGrid3.Columns("dOFF"), ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 3 Then
            StatsGrid3.Sort(StatsGrid3.Columns("dNET"), ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 4 Then
            StatsGrid3.Sort(StatsGrid3.Columns("dDRVS"), ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 5 Then
            StatsGrid3.Sort(StatsGrid3.Columns("dDRVF"), ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 6 Then
            StatsGrid3.Sort(StatsGrid3.Columns("dSTP%"), ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 7 Then
            StatsGrid3.Sort(StatsGrid3.Columns("dTOFC"), ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 8 Then
            StatsGrid3.Sort(StatsGrid3.Columns("dPTAL"), ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 9 Then
            StatsGrid3.Sort(StatsGrid3.Columns("dSHTF"), ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 10 Then
            StatsGrid3.Sort(StatsGrid3.Columns("dPA/SF"), ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 11 Then
            StatsGrid3.Sort(StatsGrid3.Columns("dTCHS"), ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 12 Then
            StatsGrid3.Sort(StatsGrid3.Columns("dTO/TCH"), ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 13 Then
            StatsGrid3.Sort(StatsGrid3.Columns("dA/TCH"), ListSortDirection.Descending)
        Else
            StatsGrid3.Sort(StatsGrid3.Columns(e.ColumnIndex), ListSortDirection.Descending)
        End If

    End Sub

    Private Sub Grid3_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles TeamStatsGrid.ColumnHeaderMouseClick
        ' Positions 1–16 sort descending by a named column. Position 0 and any position above 16
        ' fall through every branch, so clicking them does not sort.
        If e.ColumnIndex = 1 Then
            TeamStatsGrid.Sort(TeamStatsGrid.Columns("dPPG"), ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 2 Then
            TeamStatsGrid.Sort(TeamStatsGrid.Columns("dFGM"), ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 3 Then
            TeamStatsGrid.Sort(TeamStatsGrid.Columns("dFGA"), ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 4 Then
            TeamStatsGrid.Sort(TeamStatsGrid.Columns("dFG%"), ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 5 Then
            TeamStatsGrid.Sort(TeamStatsGrid.Columns("d3PM"), ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 6 Then
            TeamStatsGrid.Sort(TeamStatsGrid.Columns("d3PA"), ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 7 Then
            TeamStatsGrid.Sort(TeamStatsGrid.Columns("d3P%"), ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 8 Then
            TeamStatsGrid.Sort(TeamStatsGrid.Columns("dFTM"), ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 9 Then
            TeamStatsGrid.Sort(TeamStatsGrid.Columns("dFTA"), ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 10 Then
            TeamStatsGrid.Sort(TeamStatsGrid.Columns("dFT%"), ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 11 Then
            TeamStatsGrid.Sort(TeamStatsGrid.Columns("dAPG"), ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 12 Then
            TeamStatsGrid.Sort(TeamStatsGrid.Columns("dRPG"), ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 13 Then
            TeamStatsGrid.Sort(TeamStatsGrid.Columns("dBPG"), ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 14 Then
            TeamStatsGrid.Sort(TeamStatsGrid.Columns("dSPG"), ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 15 Then
            TeamStatsGrid.Sort(TeamStatsGrid.Columns("dTOPG"), ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 16 Then
            TeamStatsGrid.Sort(TeamStatsGrid.Columns("dPTS/100 POSS"), ListSortDirection.Descending)
        End If

    End Sub

    Private Sub StatsGrid1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatsGrid1.Sorted
        Dim i As Short
        ' Slots 1–15 are cleared first, so slots beyond the current row count keep no stale value
        ' from an earlier sort.
        For i = 1 To 15
            eeq(i) = 0
        Next

        ' Row i-1 of the displayed order goes into slot i, so eeq is filled 1-based in the order
        ' now shown. Every Sorted handler here writes the same array, so the grid sorted last
        ' decides its contents.
        For i = 1 To StatsGrid1.RowCount
            eeq(i) = CShort(StatsGrid1.Item(16, i - 1).Value)
        Next
    End Sub

    Private Sub StatsGrid2_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatsGrid2.Sorted
        Dim i As Short
        For i = 1 To 15
            eeq(i) = 0
        Next

        For i = 1 To StatsGrid2.RowCount
            eeq(i) = CShort(StatsGrid2.Item(16, i - 1).Value)
        Next
    End Sub

    Private Sub StatsGrid3_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatsGrid3.Sorted
        Dim i As Short
        For i = 1 To 15
            eeq(i) = 0
        Next

        For i = 1 To StatsGrid3.RowCount
            ' StatsGrid3 reads column 14, not 16 as in the first two stats grids.
            eeq(i) = CShort(StatsGrid3.Item(14, i - 1).Value)
        Next

    End Sub

    Private Sub Grid1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles RatingsGrid.Sorted
        Dim i As Short
        For i = 1 To 15
            eeq(i) = 0
        Next

        For i = 1 To RatingsGrid.RowCount
            ' RatingsGrid reads its value from column 17.
            eeq(i) = CShort(RatingsGrid.Item(17, i - 1).Value)
        Next

    End Sub

    Private Sub GeneralGrid_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GeneralGrid.Sorted
        Dim i As Short
        For i = 1 To 15
            eeq(i) = 0
        Next

        For i = 1 To GeneralGrid.RowCount
            ' GeneralGrid reads its value from column 8.
            eeq(i) = CShort(GeneralGrid.Item(8, i - 1).Value)
        Next
    End Sub

    Private Sub TextBox_LostFocus_Sets_Offense(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Short
        Dim j As Short

        ' The match is by control name through a late-bound sender.name. If no name matches, j
        ' keeps its default of 0.
        For i = 1 To 10
            If proffset(i).Name = sender.name Then
                j = i
            End If
        Next

        'This section is coded to check the number input by the user against the allowable min or max
        If Val(proffset(j).Text) < 0 Then
            ' Val gives 0 for non-numeric text, so text such as "abc" passes this check unchanged
            ' and is caught by the empty check only if it is blank.
            proffset(j).Text = 0
        ElseIf Val(proffset(j).Text) > 100 Then
            proffset(j).Text = 100
        End If

        'check for an empty line
        If proffset(j).Text = "" Then
            ' Val("") is 0, so the range check leaves an empty box alone; the empty and
            ' single-space cases are set to 0 here.
            proffset(j).Text = 0
        ElseIf proffset(j).Text = " " Then
            proffset(j).Text = 0
        End If

        ' The value is stored before the total is checked, so the total read below already
        ' includes the new entry.
        TeamList.Item(League.TeamLoaded).SetOffenseSets(CShort(Val(proffset(j).Text)), j)

        Dim TotalSSPergntg As Short
        Dim k As Short
        ' Only sets 1–7 count toward the offense total, although the name lookup covers boxes
        ' 1–10.
        For k = 1 To 7
            TotalSSPergntg += TeamList.Item(League.TeamLoaded).GetOffenseSets(k)
        Next

        ' The whole excess is taken from the box just edited. For example, if the other sets total
        ' 70 and 50 is entered, the total is 120 and the box becomes 50 - 20 = 30, giving exactly
        ' 100.
        If TotalSSPergntg > 100 Then
            'To assign the excees % to the wrong textbox:
            proffset(j).Text = Val(proffset(j).Text) - (TotalSSPergntg - 100)
            TeamList.Item(League.TeamLoaded).SetOffenseSets(CShort(Val(proffset(j).Text)), j)

            ' The total is summed again from the stored values, so the label shows what the team
            ' now holds.
            TotalSSPergntg = 0
            For k = 1 To 7
                TotalSSPergntg += TeamList.Item(League.TeamLoaded).GetOffenseSets(k)
            Next
        End If

        labOffSets.Text = CStr(TotalSSPergntg)

    End Sub

    Private Sub TextBox_LostFocus_Sets_Defense(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Short
        Dim j As Short

        For i = 1 To 10
            If prdefset(i).Name = sender.name Then
                j = i
            End If
        Next

        'This section is coded to check the number input by the user against the allowable min or max
        If Val(prdefset(j).Text) < 0 Then
            prdefset(j).Text = 0
        ElseIf Val(prdefset(j).Text) > 100 Then
            prdefset(j).Text = 100
        End If

        'check for an empty line
        If prdefset(j).Text = "" Then
            prdefset(j).Text = 0
        ElseIf prdefset(j).Text = " " Then
            prdefset(j).Text = 0
        End If

        ' The stored value is in place before either group total is computed.
        TeamList.Item(League.TeamLoaded).SetDefenseSets(CShort(Val(prdefset(j).Text)), j)

        Dim TotalSSPergntg As Short
        Dim TotalPPPergntg As Short
        Dim k As Short

        For k = 1 To 5
            TotalSSPergntg += TeamList.Item(League.TeamLoaded).GetDefenseSets(k)
        Next

        For k = 6 To 10
            TotalPPPergntg += TeamList.Item(League.TeamLoaded).GetDefenseSets(k)
        Next

        ' This works the same way as the offense trim, but the excess is always taken from box j,
        ' whichever group j belongs to.
        If TotalSSPergntg > 100 Then
            'To assign the excees % to the wrong textbox:
            prdefset(j).Text = Val(prdefset(j).Text) - (TotalSSPergntg - 100)
            TeamList.Item(League.TeamLoaded).SetDefenseSets(CShort(Val(prdefset(j).Text)), j)

            TotalSSPergntg = 0
            For k = 1 To 5
                TotalSSPergntg += TeamList.Item(League.TeamLoaded).GetDefenseSets(k)
            Next
        End If
        ' For example, with j = 7, if sets 6, 8, 9 and 10 total 80 and 40 is entered, the total is
        ' 120 and box 7 becomes 40 - 20 = 20.
        If TotalPPPergntg > 100 Then
            'To assign the excees % to the wrong textbox:
            prdefset(j).Text = Val(prdefset(j).Text) - (TotalPPPergntg - 100)
            TeamList.Item(League.TeamLoaded).SetDefenseSets(CShort(Val(prdefset(j).Text)), j)

            TotalPPPergntg = 0
            For k = 6 To 10
                TotalPPPergntg += TeamList.Item(League.TeamLoaded).GetDefenseSets(k)
            Next
        End If

        ' Both labels are updated on every lost focus, whether or not a trim happened.
        labDefSets.Text = CStr(TotalSSPergntg)
        labPressSets.Text = CStr(TotalPPPergntg)

    End Sub

End Class
