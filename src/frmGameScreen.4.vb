' Handles the game screen's strategy inputs, defender matchups and court substitutions. Each
' strategy text box is clamped to its range and sizes a slider bar. The five defender combo boxes
' per team are kept free of duplicate picks. A substitution takes two clicks in order: a click on
' a roster or stats grid row stores a player ID in TimeoutAutoSubForm.PlayerChosen, then a click
' on a court photo or name passes the slot to CheckPhotoClick. CheckPhotoClick rewrites the lineup
' through SetHomeLineup/SetAwayLineup, refreshes the slot from the grids and calls the PlayGame
' update methods. ClearSub drops the pick.
Partial Public Class frmGameScreen
    Inherits LoadOnceForm

    ''' <summary>
    ''' Holds a pending substitution: chosen player ID, name, fouls and EN value, the same four
    ''' members that are read and written through TimeoutAutoSubForm below.
    ''' </summary>
    Private Structure udtSubstitutionType
        Dim PlayerChosen As Short
        Dim PlayerName As String
        Dim Fouls As Short
        Dim EN As Short
    End Structure

    ''' <summary>
    ''' Clamps the entry to 1–10, and text that Val reads as 0 (empty, blank or non-numeric) becomes
    ''' 1. Assigning Text here raises TextChanged again, but the second pass finds an in-range value
    ''' and changes nothing, so it ends after one extra call.
    ''' </summary>
    Private Sub txtFullCtD0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFullCtD0.TextChanged
        If Val(txtFullCtD0.Text) > 10 Then
            txtFullCtD0.Text = 10
        ElseIf Val(txtFullCtD0.Text) < 1 Or txtFullCtD0.Text = "" Or txtFullCtD0.Text = " " Then
            txtFullCtD0.Text = 1
        End If
        ' Slider width is the value's share of 75 pixels, truncated: 7 gives Int(75 * 0.7) = 52.
        imgHSlider5.Width = Int(75 * (Val(txtFullCtD0.Text) / 10))
    End Sub

    ''' <summary>
    ''' Same clamp and slider rule as the other strategy boxes, driving imgHSlider6.
    ''' </summary>
    Private Sub txtDefIntensity0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDefIntensity0.TextChanged
        If Val(txtDefIntensity0.Text) > 10 Then
            txtDefIntensity0.Text = 10
        ElseIf Val(txtDefIntensity0.Text) < 1 Or txtDefIntensity0.Text = "" Or txtDefIntensity0.Text = " " Then
            txtDefIntensity0.Text = 1
        End If

        imgHSlider6.Width = Int(75 * (Val(txtDefIntensity0.Text) / 10))
    End Sub

    ''' <summary>
    ''' Visitor-side strategy box; the same 1–10 clamp and 75-pixel slider as the home boxes.
    ''' </summary>
    Private Sub txtOffPace1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOffPace1.TextChanged
        If Val(txtOffPace1.Text) > 10 Then
            txtOffPace1.Text = 10
        ElseIf Val(txtOffPace1.Text) < 1 Or txtOffPace1.Text = "" Or txtOffPace1.Text = " " Then
            txtOffPace1.Text = 1
        End If

        imgVSlider1.Width = Int(75 * (Val(txtOffPace1.Text) / 10))
    End Sub

    Private Sub txtCrashOffReb1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCrashOffReb1.TextChanged
        If Val(txtCrashOffReb1.Text) > 10 Then
            txtCrashOffReb1.Text = 10
        ElseIf Val(txtCrashOffReb1.Text) < 1 Or txtCrashOffReb1.Text = "" Or txtCrashOffReb1.Text = " " Then
            txtCrashOffReb1.Text = 1
        End If

        imgVSlider2.Width = Int(75 * (Val(txtCrashOffReb1.Text) / 10))
    End Sub

    Private Sub txtCrashDefReb1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCrashDefReb1.TextChanged
        If Val(txtCrashDefReb1.Text) > 10 Then
            txtCrashDefReb1.Text = 10
        ElseIf Val(txtCrashDefReb1.Text) < 1 Or txtCrashDefReb1.Text = "" Or txtCrashDefReb1.Text = " " Then
            txtCrashDefReb1.Text = 1
        End If

        imgVSlider3.Width = Int(75 * (Val(txtCrashDefReb1.Text) / 10))
    End Sub

    ''' <summary>
    ''' Unlike the other strategy boxes this one runs 1–100, so the slider divides by 100: 50 gives
    ''' Int(75 * 0.5) = 37.
    ''' </summary>
    Private Sub txtTransOff1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTransOff1.TextChanged
        If Val(txtTransOff1.Text) > 100 Then
            txtTransOff1.Text = 100
        ElseIf Val(txtTransOff1.Text) < 1 Or txtTransOff1.Text = "" Or txtTransOff1.Text = " " Then
            txtTransOff1.Text = 1
        End If

        imgVSlider4.Width = Int(75 * (Val(txtTransOff1.Text) / 100))
    End Sub

    Private Sub txtFullCtD1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFullCtD1.TextChanged
        If Val(txtFullCtD1.Text) > 10 Then
            txtFullCtD1.Text = 10
        ElseIf Val(txtFullCtD1.Text) < 1 Or txtFullCtD1.Text = "" Or txtFullCtD1.Text = " " Then
            txtFullCtD1.Text = 1
        End If

        imgVSlider5.Width = Int(75 * (Val(txtFullCtD1.Text) / 10))
    End Sub

    Private Sub txtDefIntensity1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDefIntensity1.TextChanged
        If Val(txtDefIntensity1.Text) > 10 Then
            txtDefIntensity1.Text = 10
        ElseIf Val(txtDefIntensity1.Text) < 1 Or txtDefIntensity1.Text = "" Or txtDefIntensity1.Text = " " Then
            txtDefIntensity1.Text = 1
        End If
        imgVSlider6.Width = Int(75 * (Val(txtDefIntensity1.Text) / 10))
    End Sub

    ''' <summary>
    ''' Keeps the five home defender boxes on different list indices. The box the user just changed
    ''' keeps its choice, and any other box holding the same index is moved to a free index.
    ''' </summary>
    Private Sub cmbHomeAggression_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CallerNumber As Short = 0
        Dim Scan As Short

        'what home minute dropown triggered this call??
        For Scan = 1 To 5
            ' sender is late-bound, and the box is found by matching its Name against the five
            ' home defender boxes. CallerNumber stays 0 if none match, which skips all the work
            ' below.
            If cmbHomeDefender(Scan).Name = sender.name Then
                CallerNumber = Scan
            End If
        Next

        If CallerNumber > 0 Then

            Dim NewChoiceNumber As Short
            Dim TakenChoices(5) As Boolean

            For Scan = 1 To 5
                TakenChoices(Scan) = False
            Next

            ' TakenChoices(n) records whether list index n - 1 is selected in any of the five
            ' boxes; array slot 0 is unused.
            For Scan = 1 To 5
                For LoopScan As Short = 1 To 5
                    If cmbHomeDefender(LoopScan).SelectedIndex = Scan - 1 Then
                        TakenChoices(Scan) = True
                    End If
                Next
            Next

            ' Each free index overwrites the last, so NewChoiceNumber ends as the highest unused
            ' index. If all five are taken, it keeps its default of 0.
            For Scan = 1 To 5
                If TakenChoices(Scan) = False Then NewChoiceNumber = Scan - 1
            Next

            'now correct all duplicates based on the caller choice
            For Scan = 1 To 5
                If Scan <> CallerNumber Then
                    If cmbHomeDefender(Scan).SelectedIndex = cmbHomeDefender(CallerNumber).SelectedIndex Then cmbHomeDefender(Scan).SelectedIndex = NewChoiceNumber
                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' Mirror of the home handler, applied to cmbAwayDefender.
    ''' </summary>
    Private Sub cmbVisitorAggression_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CallerNumber As Short = 0
        Dim Scan As Short

        'what Away minute dropown triggered this call??
        For Scan = 1 To 5
            If cmbAwayDefender(Scan).Name = sender.name Then
                CallerNumber = Scan
            End If
        Next

        If CallerNumber > 0 Then

            Dim NewChoiceNumber As Short
            Dim TakenChoices(5) As Boolean

            For Scan = 1 To 5
                TakenChoices(Scan) = False
            Next

            For Scan = 1 To 5
                For LoopScan As Short = 1 To 5
                    If cmbAwayDefender(LoopScan).SelectedIndex = Scan - 1 Then
                        TakenChoices(Scan) = True
                    End If
                Next
            Next

            For Scan = 1 To 5
                If TakenChoices(Scan) = False Then NewChoiceNumber = Scan - 1
            Next

            'now correct all duplicates based on the caller choice
            For Scan = 1 To 5
                If Scan <> CallerNumber Then
                    If cmbAwayDefender(Scan).SelectedIndex = cmbAwayDefender(CallerNumber).SelectedIndex Then cmbAwayDefender(Scan).SelectedIndex = NewChoiceNumber
                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' Row -1 is the header. Column 1 of the row holds the player ID, which is stored as the
    ''' pending pick for the next photo click.
    ''' </summary>
    Private Sub HomeRosterGrid_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles HomeRosterGrid.CellClick
        If e.RowIndex > -1 Then
            TimeoutAutoSubForm.PlayerChosen = HomeRosterGrid.Item(1, e.RowIndex).Value
        End If
    End Sub

    Private Sub HomeStatsGrid_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles HomeStatsGrid.CellClick
        If e.RowIndex > -1 Then
            TimeoutAutoSubForm.PlayerChosen = HomeStatsGrid.Item(1, e.RowIndex).Value
        End If
    End Sub

    Private Sub VisitorRosterGrid_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles VisitorRosterGrid.CellClick
        If e.RowIndex > -1 Then
            TimeoutAutoSubForm.PlayerChosen = VisitorRosterGrid.Item(1, e.RowIndex).Value
        End If
    End Sub

    Private Sub VisitorStatsGrid_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles VisitorStatsGrid.CellClick
        If e.RowIndex > -1 Then
            TimeoutAutoSubForm.PlayerChosen = VisitorStatsGrid.Item(1, e.RowIndex).Value
        End If
    End Sub

    ''' <summary>
    ''' Finds which of the ten court slots was clicked, whether on the photo or the name label. It
    ''' acts only when a grid click has left a pick (PlayerChosen &gt; 0).
    ''' </summary>
    Private Sub imgHomePhoto_clicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CallerNumber As Short = 0
        Dim Scan As Integer
        For Scan = 1 To 10
            If imgPlayer(Scan).Name = sender.name Or labPlayerName(Scan).Name = sender.name Then
                CallerNumber = Scan
            End If
        Next

        If TimeoutAutoSubForm.PlayerChosen > 0 Then CheckPhotoClick(CallerNumber)

    End Sub

    ''' <summary>
    ''' Puts the picked player (TimeoutAutoSubForm.PlayerChosen) into the clicked slot. PassedValue 1–5 is a home
    ''' slot and 6–10 a visitor slot; lineup positions are always 1–5, so visitor slots subtract 5.
    ''' </summary>
    Private Sub CheckPhotoClick(ByVal PassedValue As Short)
        ' Holds the other team's five defender SelectedIndex values across the PlayGame update
        ' calls.
        Dim GetMinutes(5) As Short
        Dim FoundRenumberedSlot As Boolean = False
        Dim FoundRenumberedChoice As Short = 0
        Dim Looper As Short

        'Before we run make sure that we have a slot (in the same table) that has a name in it
        For Looper = 1 To 5
            'did we click on a home tbl???
            If PassedValue <= 5 Then
                'Sub of player from home position - look for new player in home table
                If TimeoutAutoSubForm.PlayerChosen = GetHomeLineup(Looper) Then
                    FoundRenumberedSlot = True
                    FoundRenumberedChoice = Looper
                End If
            Else
                'Sub of player from away position - look for new player in away table
                If TimeoutAutoSubForm.PlayerChosen = GetAwayLineup(Looper) Then
                    FoundRenumberedSlot = True
                    FoundRenumberedChoice = Looper
                End If
            End If

        Next

        'NOW WE DO A NORMAL MERGER WITH ONE MASSIVE WRINKLE
        'The table slot that is being moved could be empty - but the table slot that is being merged
        'could also be empty - in that case we are merely swapping the player numbers within the lineup array

        If FoundRenumberedSlot Then
            ' Swap: the player in the clicked slot goes to the picked player's old slot, with his
            ' lineup entry, name, photo, fouls and energy bar, so both stay on court. If either
            ' slot's name label is disabled, the whole click is cancelled before anything changes.
            If PassedValue <= 5 Then
                If labPlayerName(FoundRenumberedChoice).Enabled = False Or labPlayerName(PassedValue).Enabled = False Then
                    Exit Sub
                Else
                    'Replace graphic of NEW playerlocation in OLD space
                    labPlayerName(FoundRenumberedChoice).Text = labPlayerName(PassedValue).Text
                End If
                SetHomeLineup(GetHomeLineup(PassedValue), FoundRenumberedChoice)
                imgPlayer(FoundRenumberedChoice).Image = imgPlayer(PassedValue).Image
                labPFs(FoundRenumberedChoice).Text = labPFs(PassedValue).Text
                imgEN(FoundRenumberedChoice).Width = imgEN(PassedValue).Width
            Else
                ' Visitor labels and images sit at indices 6–10, so the lineup position found is
                ' offset by 5.
                If labPlayerName(FoundRenumberedChoice + 5).Enabled = False Or labPlayerName(PassedValue).Enabled = False Then
                    Exit Sub
                Else
                    'Replace graphic of NEW playerlocation in OLD space
                    labPlayerName(FoundRenumberedChoice + 5).Text = labPlayerName(PassedValue).Text
                End If
                SetAwayLineup(GetAwayLineup(PassedValue - 5), FoundRenumberedChoice)
                imgPlayer(FoundRenumberedChoice + 5).Image = imgPlayer(PassedValue).Image
                labPFs(FoundRenumberedChoice + 5).Text = labPFs(PassedValue).Text
                imgEN(FoundRenumberedChoice + 5).Width = imgEN(PassedValue).Width
            End If
        End If

        'important final step - must put new playerID in lineup array
        If PassedValue <= 5 Then
            ' Runs after the swap, so the clicked position ends up holding the picked player even
            ' when its old occupant was just copied to the other slot.
            SetHomeLineup(TimeoutAutoSubForm.PlayerChosen, PassedValue)
        Else
            SetAwayLineup(TimeoutAutoSubForm.PlayerChosen, PassedValue - 5)
        End If

        'Now finish with normal execution
        If PassedValue <= 5 Then
            ' Fouls come from stats grid column 17, matched on the ID in column 1. Setting Looper
            ' to the last row ends the loop once Next steps past it.
            For Looper = 0 To HomeStatsGrid.RowCount - 1
                If TimeoutAutoSubForm.PlayerChosen = HomeStatsGrid.Item(1, Looper).Value Then
                    TimeoutAutoSubForm.Fouls = HomeStatsGrid.Item(17, Looper).Value
                    Looper = HomeStatsGrid.RowCount - 1
                End If
            Next

            ' The energy value comes from roster column 22 and the name from column 3, using the
            ' same early-exit trick.
            For Looper = 0 To HomeRosterGrid.RowCount - 1
                If TimeoutAutoSubForm.PlayerChosen = HomeRosterGrid.Item(1, Looper).Value Then
                    TimeoutAutoSubForm.EN = HomeRosterGrid.Item(22, Looper).Value
                    TimeoutAutoSubForm.PlayerName = HomeRosterGrid.Item(3, Looper).Value
                    Looper = HomeRosterGrid.RowCount - 1
                End If
            Next

            ' The photo file is found by the chosen ID in PlayerList and joined to the league
            ' photo folder.
            imgPlayer(PassedValue).Image = Image.FromFile(League.GetPhotoPath() & PlayerList.Item(TimeoutAutoSubForm.PlayerChosen).GetPhoto)
            labPlayerName(PassedValue).Text = TimeoutAutoSubForm.PlayerName
            labPFs(PassedValue).Text = TimeoutAutoSubForm.Fouls
            If TimeoutAutoSubForm.EN > 0 Then
                ' Int((EN / 100) * 100) equals EN truncated, so an EN of 73 draws a 73-pixel bar;
                ' zero or below gives an empty bar.
                imgEN(PassedValue).Width = Int((TimeoutAutoSubForm.EN / 100) * 100)
            Else
                imgEN(PassedValue).Width = 0
            End If

            ' A home substitution saves the visitors' defender choices before the PlayGame calls
            ' below.
            For Looper = 1 To 5
                GetMinutes(Looper) = cmbAwayDefender(Looper).SelectedIndex
            Next
        Else
            ' Visitor branch: the same grid lookups and slot refresh, using the visitor grids.
            For Looper = 0 To VisitorStatsGrid.RowCount - 1
                If TimeoutAutoSubForm.PlayerChosen = VisitorStatsGrid.Item(1, Looper).Value Then
                    TimeoutAutoSubForm.Fouls = VisitorStatsGrid.Item(17, Looper).Value
                    Looper = VisitorStatsGrid.RowCount - 1
                End If
            Next
            For Looper = 0 To VisitorRosterGrid.RowCount - 1
                If TimeoutAutoSubForm.PlayerChosen = VisitorRosterGrid.Item(1, Looper).Value Then
                    TimeoutAutoSubForm.EN = VisitorRosterGrid.Item(22, Looper).Value
                    TimeoutAutoSubForm.PlayerName = VisitorRosterGrid.Item(3, Looper).Value
                    Looper = VisitorRosterGrid.RowCount - 1
                End If
            Next
            imgPlayer(PassedValue).Image = Image.FromFile(League.GetPhotoPath() & PlayerList.Item(TimeoutAutoSubForm.PlayerChosen).GetPhoto)
            labPlayerName(PassedValue).Text = TimeoutAutoSubForm.PlayerName
            labPFs(PassedValue).Text = TimeoutAutoSubForm.Fouls
            If TimeoutAutoSubForm.EN > 0 Then
                imgEN(PassedValue).Width = Int((TimeoutAutoSubForm.EN / 100) * 100)
            Else
                imgEN(PassedValue).Width = 0
            End If

            ' A visitor substitution saves the home defender choices instead.
            For Looper = 1 To 5
                GetMinutes(Looper) = cmbHomeDefender(Looper).SelectedIndex
            Next
        End If

        ' These three calls run only after the lineup and the slot display are fully updated, in
        ' this order.
        PlayGame.UpdateFromSubPage()
        PlayGame.UpdateFromStrategyPage()
        PlayGame.UpdateToStrategyPage()

        'Restore players minutes
        If PassedValue <= 5 Then
            For Looper = 1 To 5
                cmbAwayDefender(Looper).SelectedIndex = GetMinutes(Looper)
            Next
        Else
            For Looper = 1 To 5
                cmbHomeDefender(Looper).SelectedIndex = GetMinutes(Looper)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Resets the pending pick to 0, so photo clicks do nothing until another grid row is clicked.
    ''' </summary>
    Public Sub ClearSub()
        TimeoutAutoSubForm.PlayerChosen = 0
    End Sub

End Class
