' Handles user input on the recruiting screen: the region map, the state labels, the filter
' controls and the recruit grid. Map, flag and state picks each store a selection in
' DisplayRegion, SelectedState, DisplayCode and DisplayName, then call ShowRecruits(True) to
' refill the list. Filter check boxes and the star combos call CheckSorting with a small code.
' Hovering over a state label fills a top-ten panel and records that state's code and name. The
' click handler for state labels reads those two values, so a hover must come before the click.
Option Strict Off
Option Explicit On

Partial Public Class frmRecruiting
    Inherits LoadOnceForm

    Dim chkStates As System.Windows.Forms.CheckBox
    Dim labStates As System.Windows.Forms.Label
    ''' <summary>
    ''' Written only by labStates_MouseMove. It is read later by labStates_Click as the selection
    ''' code.
    ''' </summary>
    Dim DisplayState As String 'State 2 digit code
    ''' <summary>
    ''' Full state name saved together with DisplayState on hover. labStates_Click uses it as the
    ''' report title.
    ''' </summary>
    Dim DisplayStateName As String
    Dim DisplayName As String 'Display Name - Region or State Name
    ''' <summary>
    ''' Nonzero only after an at-large map pick. The flag and state handlers reset it to 0, so only
    ''' one of DisplayRegion, SelectedState or DisplayCode describes the current selection.
    ''' </summary>
    Dim DisplayRegion As Short 'Region to display (1 to 6)
    ''' <summary>
    ''' Region number (1 to 6) chosen through a flag. It is 0 when the selection is a map region or
    ''' a state.
    ''' </summary>
    Dim SelectedState As Short
    ''' <summary>
    ''' Two-letter code of the selected state, or a single space when a region is selected instead.
    ''' </summary>
    Dim DisplayCode As String
    ''' <summary>
    ''' Grid order after a header sort, stored 1-based by row, with index 0 unused. The grid can
    ''' hold at most 1800 rows for this copy to fit.
    ''' </summary>
    Dim SavedRecruit(1800) As Short
    ''' <summary>
    ''' The star combos do nothing until this is True. Selection changes made before it is set
    ''' therefore don't trigger CheckSorting.
    ''' </summary>
    Dim FirstDraw As Boolean
    ''' <summary>
    ''' Column-32 value of the most recently entered or clicked grid row. The editor is opened with
    ''' it.
    ''' </summary>
    Dim seltab As Short
    ''' <summary>
    ''' Counts Timer1 ticks since labAdded was shown. It is reset to 0 when the label is hidden.
    ''' </summary>
    Dim TimerCount As Short
    ''' <summary>
    ''' Coordinates of the last grid mouse-down. A second press at exactly the same pixel is treated
    ''' as a request to open the recruit card.
    ''' </summary>
    Dim mirX As Short
    Dim mirY As Short

    Dim labTopPos As Label()
    Dim labTopName As Label()
    Dim labTopRank As Label()
    Dim labStateNames As Label()
    Dim imgMap As PictureBox()
    Dim imgFlag As PictureBox()
    Dim chkSubInt As CheckBox()

    Private Sub butCalendar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCalendar.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' Hiding before showing makes the frame go through a visibility change even when the
        ' calendar is already open.
        fraCalendar.Visible = False
        fraCalendar.Visible = True
    End Sub

    Private Sub butCloseCalendar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCloseCalendar.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        fraCalendar.Visible = False
    End Sub

    Private Sub butMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butMap.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        fraMap.Visible = True
    End Sub


    ''' <summary>
    ''' The sender is matched by Name against imgMap(1..6). If nothing matches, labCode stays 0:
    ''' DisplayRegion becomes 0 and no title is written. All flags are shown again because a
    ''' region-wide view has no current flag.
    ''' </summary>
    Private Sub labAtLarges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) 'Atlantic East to West
        Dim labCode As Short
        Dim counter As Short

        For counter = 1 To 6
            If imgMap(counter).Name = CType(sender, Object).name Then labCode = counter
        Next counter

        ' A map pick sets DisplayRegion and clears the other selection fields. ShowRecruits then
        ' sees only a region.
        DisplayRegion = labCode
        SelectedState = 0
        DisplayCode = " "
        DisplayName = " "

        For counter = 1 To 6
            imgFlag(counter).Visible = True
        Next counter

        If labCode = 1 Then
            labDisplay.Text = "Atlantic East Report"
        ElseIf labCode = 2 Then
            labDisplay.Text = "Southeast Report"
        ElseIf labCode = 3 Then
            labDisplay.Text = "Midwest Report"
        ElseIf labCode = 4 Then
            labDisplay.Text = "Great Plains Report"
        ElseIf labCode = 5 Then
            labDisplay.Text = "West Report"
        ElseIf labCode = 6 Then
            labDisplay.Text = "National Report"
        End If

        ShowRecruits(True)
    End Sub

    ''' <summary>
    ''' Resolves the clicked flag to its index 1 to 6 by Name and hands it to imgFlagClick. If no
    ''' flag matches, 0 is passed on.
    ''' </summary>
    Private Sub imgFlag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) 'Atlantic East to West

        Dim labCode As Short
        Dim counter As Short

        For counter = 1 To 6
            If imgFlag(counter).Name = CType(sender, Object).name Then labCode = counter
        Next counter

        imgFlagClick(labCode)

    End Sub

    ''' <summary>
    ''' Flag selection stores the region in SelectedState and clears DisplayRegion. The mirror image
    ''' of the map pick keeps the two modes apart.
    ''' </summary>
    Private Sub imgFlagClick(ByVal regionCode As Short) 'Atlantic East to West

        Dim counter As Short

        DisplayRegion = 0
        SelectedState = regionCode
        DisplayCode = " "
        DisplayName = " "

        ' The chosen flag is hidden and the others are shown, so the missing flag marks the
        ' current region.
        For counter = 1 To 6
            If counter = regionCode Then
                imgFlag(counter).Visible = False
            Else
                imgFlag(counter).Visible = True
            End If
        Next counter

        If regionCode = 1 Then
            labDisplay.Text = "Atlantic East Region"
        ElseIf regionCode = 2 Then
            labDisplay.Text = "Southeast Region"
        ElseIf regionCode = 3 Then
            labDisplay.Text = "Midwest Region"
        ElseIf regionCode = 4 Then
            labDisplay.Text = "Great Plains Region"
        ElseIf regionCode = 5 Then
            labDisplay.Text = "West Region"
        ElseIf regionCode = 6 Then
            labDisplay.Text = "National Region"
        End If

        ShowRecruits(True)

    End Sub

    ''' <summary>
    ''' Every sub-interest box calls CheckSorting(0), the same code the star combos use, whichever
    ''' box was clicked.
    ''' </summary>
    Private Sub chkSubInt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim counter As Short
        Dim labCode As Short

        For counter = 1 To 5
            If chkSubInt(counter).Name = CType(sender, Object).name Then labCode = counter
        Next counter

        CheckSorting(0)

    End Sub

    ''' <summary>
    ''' Uses DisplayState and DisplayStateName left by the hover handler for this label, not the
    ''' label's own text. It then closes the map frame.
    ''' </summary>
    Private Sub labStates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) 'define selected State
        Dim labCode As Short
        Dim counter As Short

        For counter = 1 To 50
            If labStateNames(counter).Name = CType(sender, Object).name Then labCode = counter
        Next counter

        DisplayRegion = 0
        SelectedState = 0
        DisplayCode = DisplayState
        DisplayName = DisplayStateName

        For counter = 1 To 6
            imgFlag(counter).Visible = True
        Next counter

        labDisplay.Text = DisplayName
        ShowRecruits(True)

        fraMap.Visible = False

    End Sub

    ''' <summary>
    ''' Fills the hover panel for a state label. It names the state in labStateNames(0), counts that
    ''' state's recruits, and lists the ten with the lowest GetWSSNRank(1) values. The lists are
    ''' kept in ascending order.
    ''' </summary>
    Private Sub labStates_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) 'define mouse location before click

        Dim counter As Short
        Dim mirXa(10) As Short
        Dim mirYa(10) As Short
        Dim temp1 As Short
        Dim temp2 As Short
        Dim temp3 As Short
        Dim RLK As Short

        ' The panel is hidden first. It is shown again only at the end, and only if the sender
        ' matched a state label, so an unmatched sender leaves it hidden.
        For counter = 0 To 9
            labTopPos(counter).Visible = False
            labTopName(counter).Visible = False
            labTopRank(counter).Visible = False
        Next counter

        For counter = 1 To 50 'find selected state
            If labStateNames(counter).Name = CType(sender, Object).name Then temp1 = counter
        Next counter

        If temp1 > 0 Then

            ' The label index fixes the state: indices 1 to 50 map one-to-one onto the names and
            ' two-letter codes below.
            If temp1 = 1 Then 'define names
                labStateNames(0).Text = "Alaska"
                DisplayState = "AK"
            ElseIf temp1 = 2 Then
                labStateNames(0).Text = "Hawaii"
                DisplayState = "HI"
            ElseIf temp1 = 3 Then
                labStateNames(0).Text = "Washington"
                DisplayState = "WA"
            ElseIf temp1 = 4 Then
                labStateNames(0).Text = "Oregon"
                DisplayState = "OR"
            ElseIf temp1 = 5 Then
                labStateNames(0).Text = "California"
                DisplayState = "CA"
            ElseIf temp1 = 6 Then
                labStateNames(0).Text = "Idaho"
                DisplayState = "ID"
            ElseIf temp1 = 7 Then
                labStateNames(0).Text = "Nevada"
                DisplayState = "NV"
            ElseIf temp1 = 8 Then
                labStateNames(0).Text = "Montana"
                DisplayState = "MT"
            ElseIf temp1 = 9 Then
                labStateNames(0).Text = "Wyoming"
                DisplayState = "WY"
            ElseIf temp1 = 10 Then
                labStateNames(0).Text = "Utah"
                DisplayState = "UT"
            ElseIf temp1 = 11 Then
                labStateNames(0).Text = "Arizona"
                DisplayState = "AZ"
            ElseIf temp1 = 12 Then
                labStateNames(0).Text = "New Mexico"
                DisplayState = "NM"
            ElseIf temp1 = 13 Then
                labStateNames(0).Text = "North Dakota"
                DisplayState = "ND"
            ElseIf temp1 = 14 Then
                labStateNames(0).Text = "South Dakota"
                DisplayState = "SD"
            ElseIf temp1 = 15 Then
                labStateNames(0).Text = "Nebraska"
                DisplayState = "NE"
            ElseIf temp1 = 16 Then
                labStateNames(0).Text = "Colorado"
                DisplayState = "CO"
            ElseIf temp1 = 17 Then
                labStateNames(0).Text = "Kansas"
                DisplayState = "KS"
            ElseIf temp1 = 18 Then
                labStateNames(0).Text = "Oklahoma"
                DisplayState = "OK"
            ElseIf temp1 = 19 Then
                labStateNames(0).Text = "Texas"
                DisplayState = "TX"
            ElseIf temp1 = 20 Then
                labStateNames(0).Text = "Minnesota"
                DisplayState = "MN"
            ElseIf temp1 = 21 Then
                labStateNames(0).Text = "Iowa"
                DisplayState = "IA"
            ElseIf temp1 = 22 Then
                labStateNames(0).Text = "Missouri"
                DisplayState = "MO"
            ElseIf temp1 = 23 Then
                labStateNames(0).Text = "Wisconsin"
                DisplayState = "WI"
            ElseIf temp1 = 24 Then
                labStateNames(0).Text = "Illinois"
                DisplayState = "IL"
            ElseIf temp1 = 25 Then
                labStateNames(0).Text = "Michigan"
                DisplayState = "MI"
            ElseIf temp1 = 26 Then
                labStateNames(0).Text = "Indiana"
                DisplayState = "IN"
            ElseIf temp1 = 27 Then
                labStateNames(0).Text = "Ohio"
                DisplayState = "OH"
            ElseIf temp1 = 28 Then
                labStateNames(0).Text = "Arkansas"
                DisplayState = "AR"
            ElseIf temp1 = 29 Then
                labStateNames(0).Text = "Louisiana"
                DisplayState = "LA"
            ElseIf temp1 = 30 Then
                labStateNames(0).Text = "Kentucky"
                DisplayState = "KY"
            ElseIf temp1 = 31 Then
                labStateNames(0).Text = "Tennessee"
                DisplayState = "TN"
            ElseIf temp1 = 32 Then
                labStateNames(0).Text = "Mississippi"
                DisplayState = "MS"
            ElseIf temp1 = 33 Then
                labStateNames(0).Text = "Alabama"
                DisplayState = "AL"
            ElseIf temp1 = 34 Then
                labStateNames(0).Text = "Georgia"
                DisplayState = "GA"
            ElseIf temp1 = 35 Then
                labStateNames(0).Text = "South Carolina"
                DisplayState = "SC"
            ElseIf temp1 = 36 Then
                labStateNames(0).Text = "Florida"
                DisplayState = "FL"
            ElseIf temp1 = 37 Then
                labStateNames(0).Text = "Maine"
                DisplayState = "ME"
            ElseIf temp1 = 38 Then
                labStateNames(0).Text = "Vermont"
                DisplayState = "VT"
            ElseIf temp1 = 39 Then
                labStateNames(0).Text = "New Hampshire"
                DisplayState = "NH"
            ElseIf temp1 = 40 Then
                labStateNames(0).Text = "Massachusetts"
                DisplayState = "MA"
            ElseIf temp1 = 41 Then
                labStateNames(0).Text = "New York"
                DisplayState = "NY"
            ElseIf temp1 = 42 Then
                labStateNames(0).Text = "Connecticut"
                DisplayState = "CT"
            ElseIf temp1 = 43 Then
                labStateNames(0).Text = "Rhode Island"
                DisplayState = "RI"
            ElseIf temp1 = 44 Then
                labStateNames(0).Text = "Pennsylvania"
                DisplayState = "PA"
            ElseIf temp1 = 45 Then
                labStateNames(0).Text = "New Jersey"
                DisplayState = "NJ"
            ElseIf temp1 = 46 Then
                labStateNames(0).Text = "Maryland"
                DisplayState = "MD"
            ElseIf temp1 = 47 Then
                labStateNames(0).Text = "Delaware"
                DisplayState = "DE"
            ElseIf temp1 = 48 Then
                labStateNames(0).Text = "West Virginia"
                DisplayState = "WV"
            ElseIf temp1 = 49 Then
                labStateNames(0).Text = "Virginia"
                DisplayState = "VA"
            ElseIf temp1 = 50 Then
                labStateNames(0).Text = "North Carolina"
                DisplayState = "NC"
            End If
            DisplayStateName = labStateNames(0).Text

            ' Slots 1 to 10 of mirXa hold ranks, starting at 5000 as an upper bound. The matching
            ' mirYa slots hold RecruitList indices, where 0 marks an empty slot. A recruit whose
            ' rank is 5000 or more never enters the list.
            For counter = 0 To 9
                labTopPos(counter).Text = ""
                labTopName(counter).Text = ""
                labTopRank(counter).Text = ""

                mirXa(counter + 1) = 5000
                mirYa(counter + 1) = 0
            Next counter

            RLK = 0
            For counter = 1 To RecruitList.Count
                With RecruitList.Item(counter)
                    ' RLK counts every recruit from the state, not just the ten listed.
                    If .GetHomeState = DisplayState Then
                        RLK = RLK + 1
                        ' Insertion sort into a fixed top ten. For example, with ranks [3, 8,
                        ' 5000, …] and a new rank of 5: slot 1 fails (5 < 3 is false) and slot 2
                        ' succeeds. Slots 10 down to 3 each take the value from the slot above,
                        ' and slot 2 becomes 5, giving [3, 5, 8, …]. A recruit whose rank equals
                        ' an existing one goes after it. Whatever was in slot 10 drops out.
                        For temp2 = 1 To 10
                            If .GetWSSNRank(1) < mirXa(temp2) Then
                                For temp3 = 10 To temp2 + 1 Step -1
                                    mirXa(temp3) = mirXa(temp3 - 1)
                                    mirYa(temp3) = mirYa(temp3 - 1)
                                Next temp3
                                mirXa(temp2) = .GetWSSNRank(1)
                                mirYa(temp2) = counter
                                ' Setting temp2 to 10 ends the loop after the next increment, so
                                ' each recruit is inserted at most once.
                                temp2 = 10
                            End If
                        Next temp2

                    End If
                End With

            Next counter
            labStateRecruits.Text = CStr(RLK)

            For counter = 0 To 9

                ' Slots still holding 0 in mirYa had no recruit. Their rows stay blank, so states
                ' with fewer than ten recruits show a short list.
                If mirYa(counter + 1) > 0 Then
                    With RecruitList.Item(mirYa(counter + 1))
                        labTopPos(counter).Text = ConvertPosition(.Position)
                        labTopName(counter).Text = .GetFirstName & " " & .GetLastName
                        labTopRank(counter).Text = CStr(mirXa(counter + 1))
                    End With
                Else
                    labTopPos(counter).Text = ""
                    labTopName(counter).Text = ""
                    labTopRank(counter).Text = ""
                End If

            Next counter

            For counter = 0 To 9
                labTopPos(counter).Visible = True
                labTopName(counter).Visible = True
                labTopRank(counter).Visible = True
            Next counter

        End If

    End Sub

    ''' <summary>
    ''' Each filter check box passes its own code from 1 to 6 to CheckSorting.
    ''' </summary>
    Private Sub chkCallList_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCallList.CheckedChanged
        CheckSorting(1)
    End Sub

    Private Sub chkContacted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkContacted.CheckedChanged
        CheckSorting(2)
    End Sub

    Private Sub chkHideCommitted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHideCommitted.CheckedChanged
        CheckSorting(3)
    End Sub

    Private Sub chkHideSigned_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHideSigned.CheckedChanged
        CheckSorting(4)
    End Sub

    Private Sub chkInterest_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkInterest.CheckedChanged
        CheckSorting(5)
    End Sub

    Private Sub chkWatching_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWatching.CheckedChanged
        CheckSorting(6)
    End Sub

    Private Sub cmbMaxStar_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMaxStar.SelectedIndexChanged

        If FirstDraw = True Then
            CheckSorting(0)
        End If

    End Sub

    Private Sub cmbMinStar_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMinStar.SelectedIndexChanged

        If FirstDraw = True Then
            CheckSorting(0)
        End If

    End Sub

    ''' <summary>
    ''' Moving over the map background rather than a state label clears the hover panel. The state
    ''' name and recruit count are blanked with a space, and the list rows with an empty string.
    ''' </summary>
    Private Sub fraMap_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fraMap.MouseMove

        Dim counter As Short

        labStateNames(0).Text = " "
        labStateRecruits.Text = " "

        For counter = 0 To 9
            labTopPos(counter).Text = ""
            labTopName(counter).Text = ""
            labTopRank(counter).Text = ""
        Next counter

    End Sub

    Private Sub RecruitGrid_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles RecruitGrid.CellEnter

        ' Header cells have RowIndex -1 and are skipped. Column 32 holds the value that the
        ' mouse-down handler passes to the card as its PID.
        If e.RowIndex > -1 Then
            seltab = CType(RecruitGrid.Item(32, e.RowIndex).Value, Short)
        End If

    End Sub

    ''' <summary>
    ''' Several visible columns sort by a named companion column (for example, column 0 by "dpos").
    ''' Some columns sort in descending order, as do columns 3, 13 and 14 by their own values. Any
    ''' other column sorts ascending by itself.
    ''' </summary>
    Private Sub RecruitGrid_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles RecruitGrid.ColumnHeaderMouseClick

        If e.ColumnIndex = 0 Then
            RecruitGrid.Sort(RecruitGrid.Columns.Item("dpos"), System.ComponentModel.ListSortDirection.Ascending)
        ElseIf e.ColumnIndex = 1 Then
            RecruitGrid.Sort(RecruitGrid.Columns.Item("lastname"), System.ComponentModel.ListSortDirection.Ascending)
        ElseIf e.ColumnIndex = 2 Then
            RecruitGrid.Sort(RecruitGrid.Columns.Item("dht"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 6 Then
            RecruitGrid.Sort(RecruitGrid.Columns.Item("dov"), System.ComponentModel.ListSortDirection.Ascending)
        ElseIf e.ColumnIndex = 7 Then
            RecruitGrid.Sort(RecruitGrid.Columns.Item("dps"), System.ComponentModel.ListSortDirection.Ascending)
        ElseIf e.ColumnIndex = 8 Then
            RecruitGrid.Sort(RecruitGrid.Columns.Item("dmag"), System.ComponentModel.ListSortDirection.Ascending)
        ElseIf e.ColumnIndex = 9 Then
            RecruitGrid.Sort(RecruitGrid.Columns.Item("dgpa"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 10 Then
            RecruitGrid.Sort(RecruitGrid.Columns.Item("dsat"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 12 Then
            RecruitGrid.Sort(RecruitGrid.Columns.Item("dint"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 27 Then
            RecruitGrid.Sort(RecruitGrid.Columns.Item("dppg"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 28 Then
            RecruitGrid.Sort(RecruitGrid.Columns.Item("dapg"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 29 Then
            RecruitGrid.Sort(RecruitGrid.Columns.Item("drpg"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 30 Then
            RecruitGrid.Sort(RecruitGrid.Columns.Item("dbpg"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 31 Then
            RecruitGrid.Sort(RecruitGrid.Columns.Item("dspg"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 3 Or e.ColumnIndex = 13 Or e.ColumnIndex = 14 Then
            RecruitGrid.Sort(RecruitGrid.Columns.Item(e.ColumnIndex), System.ComponentModel.ListSortDirection.Descending)
        Else
            RecruitGrid.Sort(RecruitGrid.Columns.Item(e.ColumnIndex), System.ComponentModel.ListSortDirection.Ascending)
        End If

        Dim tabcnt As Short

        ' After any sort, the column-32 value of each row is copied 1-based into SavedRecruit and
        ' RecruitOrder, so the new on-screen order is kept beyond the grid.
        For tabcnt = 0 To RecruitGrid.RowCount - 1
            SavedRecruit(tabcnt + 1) = CType(RecruitGrid.Item(32, tabcnt).Value, Short)
            RecruitOrder(tabcnt + 1) = CType(RecruitGrid.Item(32, tabcnt).Value, Short)
        Next tabcnt
    End Sub

    Private Sub RecruitGrid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RecruitGrid.MouseDown

        ' Only rows count, and nothing happens while frmPopup is showing. VB's And evaluates both
        ' sides here.
        If RecruitGrid.HitTest(e.X, e.Y).RowIndex > -1 And frmPopup.Visible = False Then
            ' A press at the same coordinates as the previous one opens the card. Because mirX and
            ' mirY are left unchanged here, further presses on that same pixel keep reopening it.
            If mirX = e.X And mirY = e.Y Then
                PlayNonLoopSound(True, "\audio\interface\beep.wav")
                If RecruitGrid.Item(32, RecruitGrid.HitTest(e.X, e.Y).RowIndex).Value > 0 Then
                    Dim HRSN As Short
                    ' ShowCard receives the 1-based grid row. The PID text carries the column-32
                    ' value.
                    HRSN = RecruitGrid.HitTest(e.X, e.Y).RowIndex + 1

                    frmRecruitCard.txtPID.Text = CType(RecruitGrid.Item(32, RecruitGrid.HitTest(e.X, e.Y).RowIndex).Value, String)
                    ' The card is hidden before FormatCard and ShowCard rebuild it for the new
                    ' recruit.
                    frmRecruitCard.Visible = False
                    frmRecruitCard.FormatCard()
                    frmRecruitCard.ShowCard(CType(HRSN, Short), False)

                End If
            Else
                ' The first press only records its position. A right-click outside a multiplayer
                ' league also opens the editor for that row if its column-32 value is positive.
                mirX = e.X
                mirY = e.Y
                If e.Button = MouseButtons.Right And League.IsMPLeague = False Then

                    If RecruitGrid.Item(32, RecruitGrid.HitTest(e.X, e.Y).RowIndex).Value > 0 Then
                        seltab = CType(RecruitGrid.Item(32, RecruitGrid.HitTest(e.X, e.Y).RowIndex).Value, Short)
                        frmEditorRecruit.Visible = False
                        frmEditorRecruit.SetupPage(seltab)
                    End If

                Else
                    ' A press that isn't a right-click in a single-player league just records the
                    ' row's column-32 value as the current selection.
                    seltab = CType(RecruitGrid.Item(32, RecruitGrid.HitTest(e.X, e.Y).RowIndex).Value, Short)
                End If

            End If

        End If

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        TimerCount = TimerCount + 1
        ' On the sixth tick the label is hidden, the count is reset and the timer stops, so the
        ' next enable starts a fresh count of six.
        If TimerCount = 6 Then
            labAdded.Visible = False
            TimerCount = 0
            Timer1.Enabled = False
        End If

    End Sub

    Private Sub butUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butUpdate.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' Refills the list using whatever selection the map, flag or state handlers last stored.
        ShowRecruits(True)
    End Sub

End Class
