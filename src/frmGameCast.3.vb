Option Strict Off
Option Explicit On
Partial Public Class frmGameCast
	Inherits System.Windows.Forms.Form

	Private Structure SubPlayer
		Dim PlayerChosen As Short
		Dim PlayerName As String
		Dim Fouls As Short
		Dim EN As Short
	End Structure
	Private buk As SubPlayer
	Private bul() As ComboBox
	Private B90AA() As ComboBox
	Private C90A1() As PictureBox
	Private bum() As Label
	Private bun() As Label
	Private buo() As PictureBox

	Private Sub ShftPlayer(ByVal slot As Short)
		Dim ok As Boolean
		Dim savedIndex(5) As Short
		Dim foundSlot As Short
		ok = False
		foundSlot = 0
		For e As Short = 1 To 5
			If slot <= 5 Then
				If buk.PlayerChosen = GetHomeLineup(e) Then
					ok = True
					foundSlot = e
				End If
			ElseIf buk.PlayerChosen = GetAwayLineup(e) Then
				ok = True
				foundSlot = e
			End If
		Next e
		If ok Then
			If slot <= 5 Then
				' If either slot's label is disabled the method exits here, so the chosen player
				' is not placed at all.
				If bum(foundSlot).Enabled = False Or bum(slot).Enabled = False Then Exit Sub
				' The displaced player's name, photo, fouls and energy move into the chosen
				' player's old slot before the target slot is overwritten below.
				bum(foundSlot).Text = bum(slot).Text
				SetHomeLineup(GetHomeLineup(slot), foundSlot)
				C90A1(foundSlot).Image = C90A1(slot).Image
				bun(foundSlot).Text = bun(slot).Text
				buo(foundSlot).Width = buo(slot).Width
			Else
				If bum(foundSlot + 5).Enabled = False Or bum(slot).Enabled = False Then Exit Sub
				bum(foundSlot + 5).Text = bum(slot).Text
				' Slots 6-10 are visitor slots, so slot - 5 gives the team position; foundSlot is
				' already 1-5.
				SetAwayLineup(GetAwayLineup(slot - 5), foundSlot)
				C90A1(foundSlot + 5).Image = C90A1(slot).Image
				bun(foundSlot + 5).Text = bun(slot).Text
				buo(foundSlot + 5).Width = buo(slot).Width
			End If
		End If
		If slot <= 5 Then
			SetHomeLineup(buk.PlayerChosen, slot)
		Else
			SetAwayLineup(buk.PlayerChosen, slot - 5)
		End If
		If slot <= 5 Then
			' If no row matches, the previous player's values left in buk are shown.
			For e As Short = 0 To HomeStatsGrid.RowCount - 1
				If buk.PlayerChosen = HomeStatsGrid.Item(1, e).Value Then
					buk.Fouls = CShort(HomeStatsGrid.Item(17, e).Value)
					' Setting the index to the last row makes Next end the loop after the first
					' match.
					e = HomeStatsGrid.RowCount - 1
				End If
			Next e
			For e As Short = 0 To HomeRosterGrid.RowCount - 1
				If buk.PlayerChosen = HomeRosterGrid.Item(1, e).Value Then
					buk.EN = CShort(HomeRosterGrid.Item(22, e).Value)
					buk.PlayerName = CStr(HomeRosterGrid.Item(3, e).Value)
					e = HomeStatsGrid.RowCount - 1
				End If
			Next e
			C90A1(slot).Image = Image.FromFile(League.GetPhotoPath & PlayerList.Item(buk.PlayerChosen).GetPhoto)
			bum(slot).Text = buk.PlayerName
			bun(slot).Text = CStr(buk.Fouls)
			If buk.EN > 0 Then
				' The width in pixels equals the energy, e.g. 73 gives 73.
				buo(slot).Width = CInt(Int(buk.EN / 100 * 100))
			Else
				buo(slot).Width = 0
			End If
			' The selections are saved so they can be restored after the page updates below.
			For e As Short = 1 To 5
				savedIndex(e) = CShort(B90AA(e).SelectedIndex)
			Next e
		Else
			For e As Short = 0 To VisitorStatsGrid.RowCount - 1
				If buk.PlayerChosen = VisitorStatsGrid.Item(1, e).Value Then
					buk.Fouls = CShort(VisitorStatsGrid.Item(17, e).Value)
					e = VisitorStatsGrid.RowCount - 1
				End If
			Next e
			For e As Short = 0 To VisitorRosterGrid.RowCount - 1
				If buk.PlayerChosen = VisitorRosterGrid.Item(1, e).Value Then
					buk.EN = CShort(VisitorRosterGrid.Item(22, e).Value)
					buk.PlayerName = CStr(VisitorRosterGrid.Item(3, e).Value)
					e = VisitorStatsGrid.RowCount - 1
				End If
			Next e
			C90A1(slot).Image = Image.FromFile(League.GetPhotoPath & PlayerList.Item(buk.PlayerChosen).GetPhoto)
			bum(slot).Text = buk.PlayerName
			bun(slot).Text = CStr(buk.Fouls)
			If buk.EN > 0 Then
				buo(slot).Width = CInt(Int(buk.EN / 100 * 100))
			Else
				buo(slot).Width = 0
			End If
			For e As Short = 1 To 5
				savedIndex(e) = CShort(bul(e).SelectedIndex)
			Next e
		End If
		PlayGameCast.UpdateFromSubPage()
		PlayGameCast.UpdateFromStrategyPage()
		PlayGameCast.UpdateToStrategyPage()
		If slot <= 5 Then
			For e As Short = 1 To 5
				B90AA(e).SelectedIndex = savedIndex(e)
			Next e
		Else
			For e As Short = 1 To 5
				bul(e).SelectedIndex = savedIndex(e)
			Next e
		End If
	End Sub

	Public Sub ClearSub()
		' Assigning Nothing to a Short stores 0.
		buk.PlayerChosen = Nothing
	End Sub
End Class
