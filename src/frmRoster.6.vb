' Handles roster editing on the form. A player, keyed by een, can be dragged onto a row of the
' five-column sub matrix, two of the fifteen depth chart entries can be swapped, and each entry's
' position check boxes and sub-out value can be edited. Clicking a header in any of the four stats
' grids sorts that grid. Handlers find the control that raised them by comparing sender's Name
' with the control arrays, then use that index into SubMatrix or the team's depth chart. Sub
' matrix changes are shown in the labels and passed to SetSubMatrix. Depth chart swaps go through
' SetDepthChart, and then the check boxes are reloaded with DepthUpdating cleared so their change
' handlers do not write the refreshed values back.
Partial Public Class frmRoster
    Inherits LoadOnceForm

    ''' <summary>
    ''' PlayerList key of the player being dragged. frmRoster_DragOver and SeText_DragOver both
    ''' treat it as the moving player, so it must be set before either runs.
    ''' </summary>
    Dim een As Short
    ''' <summary>
    ''' SeText_DragEnter copies indexes 1 to 15 into RecruitOrder. Index 0 is not copied.
    ''' </summary>
    Dim eeq(15) As Short
    ''' <summary>
    ''' Guard for the depth check box and sub-out handlers: they write to players only while this is
    ''' True. SeText_DragOver clears it around its refresh of the controls.
    ''' </summary>
    Dim DepthUpdating As Boolean
    ''' <summary>
    ''' Indexed (row, slot), with rows and slots 1 to 5 in use. Each cell holds a PlayerList key,
    ''' and frmRoster_DragOver keeps any key at most once per column.
    ''' </summary>
    Dim SubMatrix(5, 5) As Short
    ''' <summary>
    ''' Gate for frmRoster_DragOver. While it is False, drops on the matrix rows change nothing.
    ''' </summary>
    Dim StratEntry As Boolean
    ''' <summary>
    ''' Row label arrays are indexed by matrix slot 1 to 5, and each row pairs a name array with a
    ''' number array.
    ''' </summary>
    Dim labOn1No() As Label
    Dim labOn1() As Label
    Dim labOn2No() As Label
    Dim labOn2() As Label
    Dim labOn3No() As Label
    Dim labOn3() As Label
    Dim labOn4No() As Label
    Dim labOn4() As Label
    Dim labOn5No() As Label
    Dim labOn5() As Label
    ''' <summary>
    ''' Depth chart controls are indexed by depth chart position 1 to 15, the same index that
    ''' GetDepthChart and SetDepthChart take.
    ''' </summary>
    Dim labCPPlayer() As Label
    Dim chkCPPG() As CheckBox
    Dim chkCPSG() As CheckBox
    Dim chkCPSF() As CheckBox
    Dim chkCPPF() As CheckBox
    Dim chkCPC() As CheckBox
    Dim txtCPSubOut() As TextBox

    ''' <summary>
    ''' Accepts the drop as a move. The loop finds the labOn3No label that raised the event by
    ''' matching Name, and j stays 0 when none matches.
    ''' </summary>
    Private Sub frmRoster_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)

        Dim j As Short
        Dim i As Short

        For i = 1 To 5
            If labOn3No(i).Name = sender.name Then
                j = i
            End If
        Next

        e.Effect = DragDropEffects.Move

    End Sub

    Private Sub frmRoster_DragEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Short
        Dim j As Short

        ' If no labOn4No label matches the sender's Name, i stays 0 and is passed on as the slot.
        For j = 1 To 5
            If labOn4No(j).Name = sender.name Then
                i = j
            End If
        Next

        ' This always fills row 4 of the matrix, in the column whose labOn4No label matches the sender.
        frmRoster_DragOver(4, i)

    End Sub

    ''' <summary>
    ''' Accepts the drop as a move, matching the sender against labOn4No in the same way as the
    ''' labOn3No drop.
    ''' </summary>
    Private Sub frmRoster_DragDrop_2(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)

        Dim j As Short
        Dim i As Short

        For i = 1 To 5
            If labOn4No(i).Name = sender.name Then
                j = i
            End If
        Next

        e.Effect = DragDropEffects.Move

    End Sub

    Private Sub frmRoster_DragEnter_2(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim i As Short
        Dim j As Short

        ' Same lookup as for row 4, against labOn5No; i stays 0 if nothing matches.
        For j = 1 To 5
            If labOn5No(j).Name = sender.name Then
                i = j
            End If
        Next

        ' This always fills row 5 of the matrix, in the column whose labOn5No label matches the sender.
        frmRoster_DragOver(5, i)

    End Sub

    ''' <summary>
    ''' Accepts the drop as a move, matching the sender against labOn5No.
    ''' </summary>
    Private Sub seSF_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)

        Dim j As Short
        Dim i As Short
        For i = 1 To 5
            If labOn5No(i).Name = sender.name Then
                j = i
            End If
        Next

        e.Effect = DragDropEffects.Move

    End Sub

    ''' <summary>
    ''' Puts the player keyed by een into row "position" of matrix column "slot" (rows 1 to 5). If
    ''' that player already sits in another row k of the same column, the player now in row
    ''' "position" moves to row k. This keeps each player in a column at most once. Nothing changes
    ''' unless StratEntry is True.
    ''' </summary>
    Private Sub frmRoster_DragOver(ByVal position As Short, ByVal slot As Short)

        If StratEntry = True Then
            ' Redshirted players and players with InjuryID 55 or more are refused with a message
            ' before any cell or label changes.
            If (PlayerList.Item(een).Redshirt = True Or PlayerList.Item(een).InjuryID >= 55) Then
                MsgBox("This player cannot be added to your sub matrix at this time!")
                Exit Sub
            End If
            Dim i As Boolean
            i = False
            Dim j As Integer
            Dim k As Integer
            ' Finds row k where een already sits in this column. If found, the player in the
            ' target row moves to row k rather than being lost. Example: column 2 holds keys 10 to
            ' 14 in rows 1 to 5 and een is 13; a drop on row 1 puts 10 in row 4 and 13 in row 1.
            For j = 1 To 5
                If een = SubMatrix(j, slot) Then
                    i = True
                    k = j
                End If
            Next
            ' Each row has a label pair: 1 labOn1/labOn1No, 2 labOn2/labOn2No, 3 labOn3/labOn3No, 4 labOn4/labOn4No, 5
            ' labOn5/labOn5No. The first label takes the last name and the second the jersey number. All
            ' five branches follow the same pattern.
            If position = 1 Then
                If i Then
                    SubMatrix(k, slot) = SubMatrix(1, slot)
                    If k = 1 Then
                        labOn1(slot).Text = labOn1(slot).Text
                        labOn1No(slot).Text = labOn1No(slot).Text
                    ElseIf k = 2 Then
                        labOn2(slot).Text = labOn1(slot).Text
                        labOn2No(slot).Text = labOn1No(slot).Text
                    ElseIf k = 3 Then
                        labOn3(slot).Text = labOn1(slot).Text
                        labOn3No(slot).Text = labOn1No(slot).Text
                    ElseIf k = 4 Then
                        labOn4(slot).Text = labOn1(slot).Text
                        labOn4No(slot).Text = labOn1No(slot).Text
                    ElseIf k = 5 Then
                        labOn5(slot).Text = labOn1(slot).Text
                        labOn5No(slot).Text = labOn1No(slot).Text
                    End If
                    ' The third argument is SelectedValue * 5 + slot, so situation 2 with slot 3
                    ' gives 13. At this point SubMatrix(1, slot) still holds the displaced player,
                    ' who is stored at row k.
                    TeamList.Item(League.TeamLoaded).SetSubMatrix(SubMatrix(1, slot), k, (cmbSituation.SelectedValue * 5) + slot)
                End If
                SubMatrix(1, slot) = een
                labOn1(slot).Text = PlayerList.Item(een).GetLastName
                labOn1No(slot).Text = PlayerList.Item(een).JerseyNum
                ' The dropped player is stored at row 1 under the same situation-and-slot index,
                ' after any displaced player has been written.
                TeamList.Item(League.TeamLoaded).SetSubMatrix(een, 1, (cmbSituation.SelectedValue * 5) + slot)
            ElseIf position = 2 Then
                ' Row 2 follows the same steps as row 1: the current occupant goes to row k, then
                ' een takes row 2.
                If i Then
                    SubMatrix(k, slot) = SubMatrix(2, slot)
                    If k = 1 Then
                        labOn1(slot).Text = labOn2(slot).Text
                        labOn1No(slot).Text = labOn2No(slot).Text
                    ElseIf k = 2 Then
                        labOn2(slot).Text = labOn2(slot).Text
                        labOn2No(slot).Text = labOn2No(slot).Text
                    ElseIf k = 3 Then
                        labOn3(slot).Text = labOn2(slot).Text
                        labOn3No(slot).Text = labOn2No(slot).Text
                    ElseIf k = 4 Then
                        labOn4(slot).Text = labOn2(slot).Text
                        labOn4No(slot).Text = labOn2No(slot).Text
                    ElseIf k = 5 Then
                        labOn5(slot).Text = labOn2(slot).Text
                        labOn5No(slot).Text = labOn2No(slot).Text
                    End If
                    TeamList.Item(League.TeamLoaded).SetSubMatrix(SubMatrix(2, slot), k, (cmbSituation.SelectedValue * 5) + slot)
                End If
                SubMatrix(2, slot) = een
                labOn2(slot).Text = PlayerList.Item(een).GetLastName
                labOn2No(slot).Text = PlayerList.Item(een).JerseyNum
                TeamList.Item(League.TeamLoaded).SetSubMatrix(een, 2, (cmbSituation.SelectedValue * 5) + slot)
            ElseIf position = 3 Then
                If i Then
                    SubMatrix(k, slot) = SubMatrix(3, slot)
                    If k = 1 Then
                        labOn1(slot).Text = labOn3(slot).Text
                        labOn1No(slot).Text = labOn3No(slot).Text
                    ElseIf k = 2 Then
                        labOn2(slot).Text = labOn3(slot).Text
                        labOn2No(slot).Text = labOn3No(slot).Text
                    ElseIf k = 3 Then
                        labOn3(slot).Text = labOn3(slot).Text
                        labOn3No(slot).Text = labOn3No(slot).Text
                    ElseIf k = 4 Then
                        labOn4(slot).Text = labOn3(slot).Text
                        labOn4No(slot).Text = labOn3No(slot).Text
                    ElseIf k = 5 Then
                        labOn5(slot).Text = labOn3(slot).Text
                        labOn5No(slot).Text = labOn3No(slot).Text
                    End If
                    TeamList.Item(League.TeamLoaded).SetSubMatrix(SubMatrix(3, slot), k, (cmbSituation.SelectedValue * 5) + slot)
                End If
                SubMatrix(3, slot) = een
                labOn3(slot).Text = PlayerList.Item(een).GetLastName
                labOn3No(slot).Text = PlayerList.Item(een).JerseyNum
                TeamList.Item(League.TeamLoaded).SetSubMatrix(een, 3, (cmbSituation.SelectedValue * 5) + slot)
            ElseIf position = 4 Then
                If i Then
                    SubMatrix(k, slot) = SubMatrix(4, slot)
                    If k = 1 Then
                        labOn1(slot).Text = labOn4(slot).Text
                        labOn1No(slot).Text = labOn4No(slot).Text
                    ElseIf k = 2 Then
                        labOn2(slot).Text = labOn4(slot).Text
                        labOn2No(slot).Text = labOn4No(slot).Text
                    ElseIf k = 3 Then
                        labOn3(slot).Text = labOn4(slot).Text
                        labOn3No(slot).Text = labOn4No(slot).Text
                    ElseIf k = 4 Then
                        labOn4(slot).Text = labOn4(slot).Text
                        labOn4No(slot).Text = labOn4No(slot).Text
                    ElseIf k = 5 Then
                        labOn5(slot).Text = labOn4(slot).Text
                        labOn5No(slot).Text = labOn4No(slot).Text
                    End If
                    TeamList.Item(League.TeamLoaded).SetSubMatrix(SubMatrix(4, slot), k, (cmbSituation.SelectedValue * 5) + slot)
                End If
                SubMatrix(4, slot) = een
                labOn4(slot).Text = PlayerList.Item(een).GetLastName
                labOn4No(slot).Text = PlayerList.Item(een).JerseyNum
                TeamList.Item(League.TeamLoaded).SetSubMatrix(een, 4, (cmbSituation.SelectedValue * 5) + slot)
            ElseIf position = 5 Then
                If i Then
                    SubMatrix(k, slot) = SubMatrix(5, slot)
                    If k = 1 Then
                        labOn1(slot).Text = labOn5(slot).Text
                        labOn1No(slot).Text = labOn5No(slot).Text
                    ElseIf k = 2 Then
                        labOn2(slot).Text = labOn5(slot).Text
                        labOn2No(slot).Text = labOn5No(slot).Text
                    ElseIf k = 3 Then
                        labOn3(slot).Text = labOn5(slot).Text
                        labOn3No(slot).Text = labOn5No(slot).Text
                    ElseIf k = 4 Then
                        labOn4(slot).Text = labOn5(slot).Text
                        labOn4No(slot).Text = labOn5No(slot).Text
                    ElseIf k = 5 Then
                        labOn5(slot).Text = labOn5(slot).Text
                        labOn5No(slot).Text = labOn5No(slot).Text
                    End If
                    TeamList.Item(League.TeamLoaded).SetSubMatrix(SubMatrix(5, slot), k, (cmbSituation.SelectedValue * 5) + slot)
                End If
                SubMatrix(5, slot) = een
                labOn5(slot).Text = PlayerList.Item(een).GetLastName
                labOn5No(slot).Text = PlayerList.Item(een).JerseyNum
                TeamList.Item(League.TeamLoaded).SetSubMatrix(een, 5, (cmbSituation.SelectedValue * 5) + slot)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs when a depth chart name label is entered. It copies eeq into RecruitOrder, then shows
    ''' the player card for that position if the position holds a player.
    ''' </summary>
    Private Sub SeText_DragEnter(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim j As Short
        Dim i As Short

        ' Finds the position 1 to 15 whose labCPPlayer Name matches the sender; j stays 0 if none
        ' does.
        For i = 1 To 15
            If labCPPlayer(i).Name = sender.name Then
                j = i
            End If
        Next

        Dim k As Short
        k = 1
        ' Runs for k = 1 through 15 and stops once k reaches 16.
        Do
            RecruitOrder(k) = eeq(k)
            k = k + 1
        Loop Until k = 16

        ' A depth chart value of 0 or less means the position has no player, so no card is shown.
        If TeamList.Item(League.TeamLoaded).GetDepthChart(j) > 0 Then
            Dim l As Short
            l = j
            frmPlayerCard.txtPID.Text = TeamList.Item(League.TeamLoaded).GetDepthChart(j)
            ' The card is hidden and reformatted before ShowCard receives the position l and True.
            frmPlayerCard.Visible = False
            frmPlayerCard.FormatCard()
            frmPlayerCard.ShowCard(l, True)
        End If

    End Sub

    ''' <summary>
    ''' Accepts the drop as a move. The loop finds the matching labCPPlayer index by Name.
    ''' </summary>
    Private Sub SeText_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)

        Dim j As Short
        Dim i As Short

        For i = 1 To 15
            If labCPPlayer(i).Name = sender.name Then
                j = i
            End If
        Next

        e.Effect = DragDropEffects.Move

    End Sub

    ''' <summary>
    ''' Swaps een with the player at the target depth chart position, in both the labels and the
    ''' team's depth chart. It then reloads the check boxes and sub-out text of both rows.
    ''' </summary>
    Private Sub SeText_DragOver(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim j As Short
        Dim i As Short

        For i = 1 To 15
            If labCPPlayer(i).Name = sender.name Then
                j = i
            End If
        Next

        Dim k As Short
        Dim src As Short
        k = 1
        Do
            ' GetDepthChart returns a PlayerList key for each position, which is compared with
            ' een. If een appears more than once, the last match wins; if it is absent, src stays
            ' 0.
            If TeamList.Item(League.TeamLoaded).GetDepthChart(k) = een Then
                src = k
            End If
            k = k + 1
        Loop Until k = 16

        ' A disabled label at either end blocks the swap, leaving the labels and the chart
        ' unchanged.
        If labCPPlayer(j).Enabled = False Or labCPPlayer(src).Enabled = False Then
            Exit Sub
        End If

        Dim temp As String = labCPPlayer(j).Text
        labCPPlayer(j).Text = labCPPlayer(src).Text
        labCPPlayer(src).Text = temp
        ' d keeps the old src entry so both writes can run. Example: position 3 holds key 40,
        ' position 7 holds key 12, een is 12 and the target is 3. Then d is 12, position 7
        ' receives 40 and position 3 receives 12.
        Dim d As Short
        d = TeamList.Item(League.TeamLoaded).GetDepthChart(src)
        TeamList.Item(League.TeamLoaded).SetDepthChart(TeamList.Item(League.TeamLoaded).GetDepthChart(j), src)
        TeamList.Item(League.TeamLoaded).SetDepthChart(d, j)
        ' Setting Checked and Text below raises the CheckedChanged and TextChanged handlers. With
        ' DepthUpdating False they skip writing back to the players while the boxes are being refreshed.
        DepthUpdating = False
        ' Each row's controls are reloaded from the player now at that position, so the settings
        ' follow the player rather than staying with the position.
        With PlayerList.Item(TeamList.Item(League.TeamLoaded).GetDepthChart(j))
            chkCPPG(j).Checked = .DepthPG
            chkCPSG(j).Checked = .DepthSG
            chkCPSF(j).Checked = .DepthSF
            chkCPPF(j).Checked = .DepthPF
            chkCPC(j).Checked = .DepthC
            txtCPSubOut(j).Text = .SubOut
        End With

        With PlayerList.Item(TeamList.Item(League.TeamLoaded).GetDepthChart(src))
            chkCPPG(src).Checked = .DepthPG
            chkCPSG(src).Checked = .DepthSG
            chkCPSF(src).Checked = .DepthSF
            chkCPPF(src).Checked = .DepthPF
            chkCPC(src).Checked = .DepthC
            txtCPSubOut(src).Text = .SubOut
        End With
        ' Set back only after both rows are reloaded, so later user edits reach the players again.
        DepthUpdating = True


    End Sub

    ''' <summary>
    ''' Limits the typed value to 0 through 100 and stores it as SubOut for the player at the
    ''' matching position.
    ''' </summary>
    Private Sub seSubOut_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        If DepthUpdating Then
            Dim j As Short
            Dim i As Short

            For i = 1 To 15
                If txtCPSubOut(i).Name = sender.name Then
                    j = i
                End If
            Next

            ' Val reads only a leading number, so "150" becomes 100 and text with no leading
            ' number reads as 0. Setting Text here raises this handler again with the limited
            ' value, which then passes the checks and is stored.
            If Val(txtCPSubOut(j).Text) < 0 Then
                txtCPSubOut(j).Text = 0
            ElseIf Val(txtCPSubOut(j).Text) > 100 Then
                txtCPSubOut(j).Text = 100
            End If

            ' Empty positions (0 or less) keep the text but store nothing.
            If TeamList.Item(League.TeamLoaded).GetDepthChart(j) > 0 Then
                PlayerList.Item(TeamList.Item(League.TeamLoaded).GetDepthChart(j)).SubOut = Val(txtCPSubOut(j).Text)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Copies the PG box at the matching position into DepthPG of the player whose key
    ''' GetDepthChart returns for that position.
    ''' </summary>
    Private Sub sePG_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Only user edits reach the player; refreshes made while DepthUpdating is False are ignored.
        If DepthUpdating Then
            Dim j As Short
            Dim i As Short

            For i = 1 To 15
                If chkCPPG(i).Name = sender.name Then
                    j = i
                End If
            Next

            PlayerList.Item(TeamList.Item(League.TeamLoaded).GetDepthChart(j)).DepthPG = chkCPPG(j).Checked
        End If

    End Sub

    ''' <summary>
    ''' Looks the sender up among the 15 chkCPSG boxes by Name. It writes only while DepthUpdating
    ''' is True, to the player at that depth chart position.
    ''' </summary>
    Private Sub seSF_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        If DepthUpdating Then
            Dim j As Short
            Dim i As Short

            For i = 1 To 15
                If chkCPSG(i).Name = sender.name Then
                    j = i
                End If
            Next

            ' This writes DepthSG from the chkCPSG boxes, whatever the handler name says.
            PlayerList.Item(TeamList.Item(League.TeamLoaded).GetDepthChart(j)).DepthSG = chkCPSG(j).Checked
        End If

    End Sub

    ''' <summary>
    ''' Same lookup and guard over the chkCPSF boxes; the state goes to the player at the matching
    ''' position.
    ''' </summary>
    Private Sub sePG_CheckedChanged_2(ByVal sender As Object, ByVal e As System.EventArgs)

        If DepthUpdating Then
            Dim j As Short
            Dim i As Short

            For i = 1 To 15
                If chkCPSF(i).Name = sender.name Then
                    j = i
                End If
            Next

            ' This writes DepthSF from the chkCPSF boxes, whatever the handler name says.
            PlayerList.Item(TeamList.Item(League.TeamLoaded).GetDepthChart(j)).DepthSF = chkCPSF(j).Checked
        End If

    End Sub

    ''' <summary>
    ''' Same lookup and guard over the chkCPPF boxes; the state goes to the player at the matching
    ''' position.
    ''' </summary>
    Private Sub SeLG_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        If DepthUpdating Then
            Dim j As Short
            Dim i As Short

            For i = 1 To 15
                If chkCPPF(i).Name = sender.name Then
                    j = i
                End If
            Next

            ' This writes DepthPF from the chkCPPF boxes, whatever the handler name says.
            PlayerList.Item(TeamList.Item(League.TeamLoaded).GetDepthChart(j)).DepthPF = chkCPPF(j).Checked
        End If

    End Sub

    ''' <summary>
    ''' Copies the C box at the matching position into DepthC, under the same DepthUpdating guard as
    ''' the other position boxes.
    ''' </summary>
    Private Sub seC_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        If DepthUpdating Then
            Dim j As Short
            Dim i As Short

            For i = 1 To 15
                If chkCPC(i).Name = sender.name Then
                    j = i
                End If
            Next

            PlayerList.Item(TeamList.Item(League.TeamLoaded).GetDepthChart(j)).DepthC = chkCPC(j).Checked
        End If

    End Sub

    ''' <summary>
    ''' The help frame is shown only while the pointer is over imgHelp, and MouseLeave hides it
    ''' again.
    ''' </summary>
    Private Sub frmRoster_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgHelp.MouseEnter

        fraHelp.Visible = True

    End Sub

    Private Sub frmRoster_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgHelp.MouseLeave

        fraHelp.Visible = False

    End Sub

    ''' <summary>
    ''' Maps the clicked header to a sort column. Header 0 sorts by lname ascending, and headers 3
    ''' to 15 sort descending by a named column such as dPTS. Any other index, including 1 and 2,
    ''' sorts by the clicked column itself, descending.
    ''' </summary>
    Private Sub StatsGrid1_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles StatsGrid1.ColumnHeaderMouseClick

        If e.ColumnIndex = 0 Then
            Me.StatsGrid1.Sort(Me.StatsGrid1.Columns("lname"), System.ComponentModel.ListSortDirection.Ascending)
        ElseIf e.ColumnIndex = 3 Then
            Me.StatsGrid1.Sort(Me.StatsGrid1.Columns("dMIN"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 4 Then
            Me.StatsGrid1.Sort(Me.StatsGrid1.Columns("dPTS"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 5 Then
            Me.StatsGrid1.Sort(Me.StatsGrid1.Columns("dORB"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 6 Then
            Me.StatsGrid1.Sort(Me.StatsGrid1.Columns("dDRB"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 7 Then
            Me.StatsGrid1.Sort(Me.StatsGrid1.Columns("dTOT"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 8 Then
            Me.StatsGrid1.Sort(Me.StatsGrid1.Columns("dAST"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 9 Then
            Me.StatsGrid1.Sort(Me.StatsGrid1.Columns("dSTL"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 10 Then
            Me.StatsGrid1.Sort(Me.StatsGrid1.Columns("dBLK"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 11 Then
            Me.StatsGrid1.Sort(Me.StatsGrid1.Columns("dTO"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 12 Then
            Me.StatsGrid1.Sort(Me.StatsGrid1.Columns("dA/TO"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 13 Then
            Me.StatsGrid1.Sort(Me.StatsGrid1.Columns("dPF"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 14 Then
            Me.StatsGrid1.Sort(Me.StatsGrid1.Columns("dCHRG"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 15 Then
            Me.StatsGrid1.Sort(Me.StatsGrid1.Columns("dTECH"), System.ComponentModel.ListSortDirection.Descending)
        Else
            Me.StatsGrid1.Sort(Me.StatsGrid1.Columns(e.ColumnIndex), System.ComponentModel.ListSortDirection.Descending)
        End If

    End Sub

    ''' <summary>
    ''' Only headers 1, 2, 3 and 5 sort: posid and lname ascending, dht and dexp descending. Clicks
    ''' on any other header leave the order as it is.
    ''' </summary>
    Private Sub GeneralGrid_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GeneralGrid.ColumnHeaderMouseClick

        If e.ColumnIndex = 1 Then
            Me.GeneralGrid.Sort(Me.GeneralGrid.Columns("posid"), System.ComponentModel.ListSortDirection.Ascending)
        ElseIf e.ColumnIndex = 2 Then
            Me.GeneralGrid.Sort(Me.GeneralGrid.Columns("lname"), System.ComponentModel.ListSortDirection.Ascending)
        ElseIf e.ColumnIndex = 3 Then
            Me.GeneralGrid.Sort(Me.GeneralGrid.Columns("dht"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 5 Then
            Me.GeneralGrid.Sort(Me.GeneralGrid.Columns("dexp"), System.ComponentModel.ListSortDirection.Descending)
        End If

    End Sub

    ''' <summary>
    ''' Only the first two headers sort, by posid and lname, both ascending. Other headers do
    ''' nothing.
    ''' </summary>
    Private Sub RatingsGrid_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles RatingsGrid.ColumnHeaderMouseClick

        If e.ColumnIndex = 0 Then
            Me.RatingsGrid.Sort(Me.RatingsGrid.Columns("posid"), System.ComponentModel.ListSortDirection.Ascending)
        ElseIf e.ColumnIndex = 1 Then
            Me.RatingsGrid.Sort(Me.RatingsGrid.Columns("lname"), System.ComponentModel.ListSortDirection.Ascending)
        End If

    End Sub

    ''' <summary>
    ''' Header 0 sorts by lname ascending, and headers 1 to 15 sort descending by named columns such
    ''' as dFGM or dFG%. Any higher index sorts by the clicked column, descending.
    ''' </summary>
    Private Sub StatsGrid2_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles StatsGrid2.ColumnHeaderMouseClick

        If e.ColumnIndex = 0 Then
            Me.StatsGrid2.Sort(Me.StatsGrid2.Columns("lname"), System.ComponentModel.ListSortDirection.Ascending)
        ElseIf e.ColumnIndex = 1 Then
            Me.StatsGrid2.Sort(Me.StatsGrid2.Columns("dFGM"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 2 Then
            Me.StatsGrid2.Sort(Me.StatsGrid2.Columns("dFGA"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 3 Then
            Me.StatsGrid2.Sort(Me.StatsGrid2.Columns("dFG%"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 4 Then
            Me.StatsGrid2.Sort(Me.StatsGrid2.Columns("d3PM"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 5 Then
            Me.StatsGrid2.Sort(Me.StatsGrid2.Columns("d3PA"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 6 Then
            Me.StatsGrid2.Sort(Me.StatsGrid2.Columns("d3P%"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 7 Then
            Me.StatsGrid2.Sort(Me.StatsGrid2.Columns("dFTM"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 8 Then
            Me.StatsGrid2.Sort(Me.StatsGrid2.Columns("dFTA"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 9 Then
            Me.StatsGrid2.Sort(Me.StatsGrid2.Columns("dFT%"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 10 Then
            Me.StatsGrid2.Sort(Me.StatsGrid2.Columns("dFGIM"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 11 Then
            Me.StatsGrid2.Sort(Me.StatsGrid2.Columns("dFGIA"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 12 Then
            Me.StatsGrid2.Sort(Me.StatsGrid2.Columns("dFGI%"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 13 Then
            Me.StatsGrid2.Sort(Me.StatsGrid2.Columns("dFGJM"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 14 Then
            Me.StatsGrid2.Sort(Me.StatsGrid2.Columns("dFGJA"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 15 Then
            Me.StatsGrid2.Sort(Me.StatsGrid2.Columns("dFGJ%"), System.ComponentModel.ListSortDirection.Descending)
        Else
            Me.StatsGrid2.Sort(Me.StatsGrid2.Columns(e.ColumnIndex), System.ComponentModel.ListSortDirection.Descending)
        End If

    End Sub

End Class
