' Handles substitutions on the game-cast form. ShftPlayer puts the player held in
' g_objGameState.PlayerChosen into a display slot: slots 1 to 5 are home and 6 to 10 are away. The
' controls use the slot number, while away lineup positions use the slot minus 5. If the chosen
' player is already in the team's lineup, the slot's current occupant and its display first move
' to that player's old position. The new player's fouls, EN value and name are then read from the
' stats and roster grids into the shared game state and shown, and ClearSub resets the shared
' choice.
Option Strict Off
Option Explicit On
Partial Public Class frmGameCast
	Inherits LoadOnceForm

	Private Structure SubPlayer
		Dim PlayerChosen As Short
		Dim PlayerName As String
		Dim Fouls As Short
		Dim EN As Short
	End Structure
	Friend cmbAwayDefender() As ComboBox
	Friend cmbHomeDefender() As ComboBox
	Friend imgPlayer() As PictureBox
	Friend labPlayerName() As Label
	Friend labPFs() As Label
	Friend imgEN() As PictureBox

	Private Sub ShftPlayer(ByVal slot As Short)
		Dim ok As Boolean
		Dim savedIndex(5) As Short
		Dim foundSlot As Short
		ok = False
		foundSlot = 0
		' Scans the team's five lineup positions; if the player appears more than once, the last
		' match wins.
		For e As Short = 1 To 5
			If slot <= 5 Then
				If g_objGameState.PlayerChosen = GetHomeLineup(e) Then
					ok = True
					foundSlot = e
				End If
			ElseIf g_objGameState.PlayerChosen = GetAwayLineup(e) Then
				ok = True
				foundSlot = e
			End If
		Next e
		If ok Then
			If slot <= 5 Then
				' Exits with everything unchanged when either position is disabled, because this
				' check runs before any lineup or control is written.
				If labPlayerName(foundSlot).Enabled = False Or labPlayerName(slot).Enabled = False Then Exit Sub
				labPlayerName(foundSlot).Text = labPlayerName(slot).Text
				SetHomeLineup(GetHomeLineup(slot), foundSlot)
				imgPlayer(foundSlot).Image = imgPlayer(slot).Image
				labPFs(foundSlot).Text = labPFs(slot).Text
				imgEN(foundSlot).Width = imgEN(slot).Width
			Else
				If labPlayerName(foundSlot + 5).Enabled = False Or labPlayerName(slot).Enabled = False Then Exit Sub
				labPlayerName(foundSlot + 5).Text = labPlayerName(slot).Text
				' Away lineup positions run 1 to 5, so slot 8 reads away position 3 while its
				' controls stay at index 8.
				SetAwayLineup(GetAwayLineup(slot - 5), foundSlot)
				imgPlayer(foundSlot + 5).Image = imgPlayer(slot).Image
				labPFs(foundSlot + 5).Text = labPFs(slot).Text
				imgEN(foundSlot + 5).Width = imgEN(slot).Width
			End If
		End If
		If slot <= 5 Then
			SetHomeLineup(g_objGameState.PlayerChosen, slot)
		Else
			SetAwayLineup(g_objGameState.PlayerChosen, slot - 5)
		End If
		If slot <= 5 Then
			For e As Short = 0 To HomeStatsGrid.RowCount - 1
				If g_objGameState.PlayerChosen = HomeStatsGrid.Item(1, e).Value Then
					g_objGameState.Fouls = CShort(HomeStatsGrid.Item(17, e).Value)
					' Setting the counter to the last row ends the loop after the first match.
					e = HomeStatsGrid.RowCount - 1
				End If
			Next e
			For e As Short = 0 To HomeRosterGrid.RowCount - 1
				If g_objGameState.PlayerChosen = HomeRosterGrid.Item(1, e).Value Then
					g_objGameState.EN = CShort(HomeRosterGrid.Item(22, e).Value)
					g_objGameState.PlayerName = CStr(HomeRosterGrid.Item(3, e).Value)
					e = HomeRosterGrid.RowCount - 1
				End If
			Next e
			imgPlayer(slot).Image = Image.FromFile(League.GetPhotoPath & PlayerList.Item(g_objGameState.PlayerChosen).GetPhoto)
			labPlayerName(slot).Text = g_objGameState.PlayerName
			labPFs(slot).Text = CStr(g_objGameState.Fouls)
			If g_objGameState.EN > 0 Then
				' The divide and multiply by 100 cancel, so an EN of 73 gives a 73-pixel bar, and
				' zero or a negative value gives no bar.
				imgEN(slot).Width = CInt(Int(g_objGameState.EN / 100 * 100))
			Else
				imgEN(slot).Width = 0
			End If
			' Records each defender selection so it can be put back after the PlayGameCast updates
			' below.
			For e As Short = 1 To 5
				savedIndex(e) = CShort(cmbHomeDefender(e).SelectedIndex)
			Next e
		Else
			For e As Short = 0 To VisitorStatsGrid.RowCount - 1
				If g_objGameState.PlayerChosen = VisitorStatsGrid.Item(1, e).Value Then
					g_objGameState.Fouls = CShort(VisitorStatsGrid.Item(17, e).Value)
					e = VisitorStatsGrid.RowCount - 1
				End If
			Next e
			For e As Short = 0 To VisitorRosterGrid.RowCount - 1
				If g_objGameState.PlayerChosen = VisitorRosterGrid.Item(1, e).Value Then
					g_objGameState.EN = CShort(VisitorRosterGrid.Item(22, e).Value)
					g_objGameState.PlayerName = CStr(VisitorRosterGrid.Item(3, e).Value)
					e = VisitorRosterGrid.RowCount - 1
				End If
			Next e
			imgPlayer(slot).Image = Image.FromFile(League.GetPhotoPath & PlayerList.Item(g_objGameState.PlayerChosen).GetPhoto)
			labPlayerName(slot).Text = g_objGameState.PlayerName
			labPFs(slot).Text = CStr(g_objGameState.Fouls)
			If g_objGameState.EN > 0 Then
				imgEN(slot).Width = CInt(Int(g_objGameState.EN / 100 * 100))
			Else
				imgEN(slot).Width = 0
			End If
			For e As Short = 1 To 5
				savedIndex(e) = CShort(cmbAwayDefender(e).SelectedIndex)
			Next e
		End If
		PlayGameCast.UpdateFromSubPage()
		PlayGameCast.UpdateFromStrategyPage()
		PlayGameCast.UpdateToStrategyPage()
		If slot <= 5 Then
			For e As Short = 1 To 5
				cmbHomeDefender(e).SelectedIndex = savedIndex(e)
			Next e
		Else
			For e As Short = 1 To 5
				cmbAwayDefender(e).SelectedIndex = savedIndex(e)
			Next e
		End If
	End Sub

	Public Sub ClearSub()
		' Assigning Nothing to a Short stores 0.
		g_objGameState.PlayerChosen = Nothing
	End Sub
End Class
