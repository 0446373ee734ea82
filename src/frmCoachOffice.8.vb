' Builds the two report grids of the coach's office: an injury and suspension list grouped by
' team, and a week-by-week list of player and freshman award winners. Each grid covers every team
' when intReportConf is 0, or else one conference. Each builder clears its grid and adds rows that
' pair a text column with an ID column: a player's ID marks a row tied to a player, and 10000
' marks headings, separators and blanks. It then shows the frame that holds the grid. The award
' grid carries two lists side by side: player winners fill columns 0 and 1 through Rows.Add, while
' freshman winners go through AddFreshmanRow into columns 2 and 3, with AwardFreshmanRow as the
' shared cursor that CreateAwardDataSet resets first and pads at the end.
Option Strict Off
Option Explicit On
Partial Public Class frmCoachOffice
	Inherits LoadOnceForm

	Private [to] As System.Windows.Forms.Button
	Private up As System.Windows.Forms.Label

	Private Sub CreateInjuryDataSet()
		Dim i, j As Short
		' Parallel arrays indexed from 1, with slot 0 unused: TeamNames holds the sort key and
		' TempID the team ID that moves with it, so at most 352 teams fit.
		Dim TeamNames(352) As String
		Dim TempID(352) As Short
		Dim TempName As String
		Dim TeamHold As Short
		Dim TempInjury As InjStruct
		Dim FoundOne As Boolean

		' Rows from any earlier build are dropped, so a rebuild for another scope starts from an
		' empty grid.
		InjuryGridRecords.Clear()

		'If we are looking for all conferences...
		If intReportConf = 0 Then

			'We want to list by team so that is first
			'So get the team name and order them appropriately
			'Get their names and change from team id to index
			For i = 1 To TeamList.Count
				TeamNames(i) = TeamList.Item(i).GetSchoolName
				' The team ID, not the loop index, is kept because the report later reaches each
				' team through TeamList.Item with this value.
				TempID(i) = TeamList.Item(i).TeamID
			Next i

			' Each outer pass bubbles the largest remaining name toward the end, and Count passes
			' are enough to finish; e.g. C, A, B becomes A, C, B at j = 1 and A, B, C at j = 2.
			For i = 1 To TeamList.Count
				For j = 1 To TeamList.Count - 1
					If TeamNames(j) > TeamNames(j + 1) Then
						'Bubble sort everything accordingly
						TempName = TeamNames(j)
						TeamNames(j) = TeamNames(j + 1)
						TeamNames(j + 1) = TempName
						TeamHold = TempID(j)
						TempID(j) = TempID(j + 1)
						TempID(j + 1) = TeamHold
					End If
				Next j
			Next i

			'Add the title of the page and a blank space to be used as a separator between teams
			InjuryGridRecords.Rows.Add(League.GetLeagueName & " - Injury Report", 10000)
			InjuryGridRecords.Rows.Add(" ", 10000)

			For i = 1 To TeamList.Count
				InjuryGridRecords.Rows.Add(" ", 10000)
				' Each team block is a blank line, a heading with school and mascot name, and a
				' dashed rule, followed by that team's player rows.
				InjuryGridRecords.Rows.Add(TeamList.Item(TempID(i)).GetSchoolName & " " & TeamList.Item(TempID(i)).GetMascotName & " Injury Report", 10000)
				InjuryGridRecords.Rows.Add("-----------------------------------------------------------", 10000)
				' FoundOne records whether this team produced any player row, so a team with none
				' still gets a placeholder line.
				FoundOne = False
				For j = 1 To TeamList.Item(TempID(i)).NumPlayers
					' Only InjuryID values 1 through 55 are reported; 0 and anything from 56 up
					' leave the player out and do not set FoundOne.
					If PlayerList.Item(TeamList.Item(TempID(i)).GetCurrentPlayers(j)).InjuryID > 0 And PlayerList.Item(TeamList.Item(TempID(i)).GetCurrentPlayers(j)).InjuryID < 56 Then
						FoundOne = True

						' Position codes 1 to 5 map to PG, SG, SF, PF and C; any other code gives
						' an empty label, which leaves a leading space in the row text.
						If PlayerList.Item(TeamList.Item(TempID(i)).GetCurrentPlayers(j)).Position = 1 Then
							TempInjury.PositionName = "PG"
						ElseIf PlayerList.Item(TeamList.Item(TempID(i)).GetCurrentPlayers(j)).Position = 2 Then
							TempInjury.PositionName = "SG"
						ElseIf PlayerList.Item(TeamList.Item(TempID(i)).GetCurrentPlayers(j)).Position = 3 Then
							TempInjury.PositionName = "SF"
						ElseIf PlayerList.Item(TeamList.Item(TempID(i)).GetCurrentPlayers(j)).Position = 4 Then
							TempInjury.PositionName = "PF"
						ElseIf PlayerList.Item(TeamList.Item(TempID(i)).GetCurrentPlayers(j)).Position = 5 Then
							TempInjury.PositionName = "C"
						Else
							TempInjury.PositionName = ""
						End If

						TempInjury.PlayerName = PlayerList.Item(TeamList.Item(TempID(i)).GetCurrentPlayers(j)).GetFirstName & " " & PlayerList.Item(TeamList.Item(TempID(i)).GetCurrentPlayers(j)).GetLastName
						TempInjury.TimeInjured = PlayerList.Item(TeamList.Item(TempID(i)).GetCurrentPlayers(j)).TimeInjured
						' The injury name is looked up for every reported ID, including 55, though
						' only the injury sentence below uses it.
						TempInjury.InjuryName = InjuryList.Item(PlayerList.Item(TeamList.Item(TempID(i)).GetCurrentPlayers(j)).InjuryID).GetInjuryName

						' IDs below 55 read as an injury with its most days out, and exactly 55
						' reads as a suspension; either row carries the player's ID from
						' GetCurrentPlayers in the ID column.
						If PlayerList.Item(TeamList.Item(TempID(i)).GetCurrentPlayers(j)).InjuryID < 55 Then
							InjuryGridRecords.Rows.Add(TempInjury.PositionName & " " & TempInjury.PlayerName & " is injured with " & TempInjury.InjuryName & " and could miss up to " & TempInjury.TimeInjured & " days", TeamList.Item(TempID(i)).GetCurrentPlayers(j))
						ElseIf PlayerList.Item(TeamList.Item(TempID(i)).GetCurrentPlayers(j)).InjuryID = 55 Then
							InjuryGridRecords.Rows.Add(TempInjury.PositionName & " " & TempInjury.PlayerName & " is suspended for " & TempInjury.TimeInjured & " days", TeamList.Item(TempID(i)).GetCurrentPlayers(j))
						End If
					End If
				Next j

				' Keeps every team in the report even when none of its players qualify.
				If Not FoundOne Then
					InjuryGridRecords.Rows.Add("No injuries reported", 10000)
				End If
			Next i
		Else
			'Get their names and change from team id to index
			For i = 1 To ConferenceList.Item(intReportConf).NumTeams
				' The conference branch repeats the all-teams build, but takes its teams from the
				' conference's GetTeams list and its count from NumTeams.
				TeamNames(i) = TeamList.Item(ConferenceList.Item(intReportConf).GetTeams(i)).GetSchoolName
				TempID(i) = TeamList.Item(ConferenceList.Item(intReportConf).GetTeams(i)).TeamID
			Next i

			For i = 1 To ConferenceList.Item(intReportConf).NumTeams
				For j = 1 To ConferenceList.Item(intReportConf).NumTeams - 1
					If TeamNames(j) > TeamNames(j + 1) Then
						'Bubble sort everything accordingly
						TempName = TeamNames(j)
						TeamNames(j) = TeamNames(j + 1)
						TeamNames(j + 1) = TempName
						TeamHold = TempID(j)
						TempID(j) = TempID(j + 1)
						TempID(j + 1) = TeamHold
					End If
				Next j
			Next i

			'Add the title of the page and a blank space to be used as a separator between teams
			InjuryGridRecords.Rows.Add(ConferenceList.Item(intReportConf).GetConfName & " - Injury Report", 10000)
			InjuryGridRecords.Rows.Add(" ", 10000)

			For i = 1 To ConferenceList.Item(intReportConf).NumTeams
				InjuryGridRecords.Rows.Add(" ", 10000)
				InjuryGridRecords.Rows.Add(TeamList.Item(TempID(i)).GetSchoolName & " " & TeamList.Item(TempID(i)).GetMascotName & " Injury Report", 10000)
				InjuryGridRecords.Rows.Add("-----------------------------------------------------------", 10000)
				FoundOne = False

				For j = 1 To TeamList.Item(TempID(i)).NumPlayers
					'Don't do anything to player if they ain't got an injury
					If PlayerList.Item(TeamList.Item(TempID(i)).GetCurrentPlayers(j)).InjuryID > 0 And PlayerList.Item(TeamList.Item(TempID(i)).GetCurrentPlayers(j)).InjuryID < 56 Then
						FoundOne = True
						If PlayerList.Item(TeamList.Item(TempID(i)).GetCurrentPlayers(j)).Position = 1 Then
							TempInjury.PositionName = "PG"
						ElseIf PlayerList.Item(TeamList.Item(TempID(i)).GetCurrentPlayers(j)).Position = 2 Then
							TempInjury.PositionName = "SG"
						ElseIf PlayerList.Item(TeamList.Item(TempID(i)).GetCurrentPlayers(j)).Position = 3 Then
							TempInjury.PositionName = "SF"
						ElseIf PlayerList.Item(TeamList.Item(TempID(i)).GetCurrentPlayers(j)).Position = 4 Then
							TempInjury.PositionName = "PF"
						ElseIf PlayerList.Item(TeamList.Item(TempID(i)).GetCurrentPlayers(j)).Position = 5 Then
							TempInjury.PositionName = "C"
						Else
							TempInjury.PositionName = ""
						End If

						TempInjury.PlayerName = PlayerList.Item(TeamList.Item(TempID(i)).GetCurrentPlayers(j)).GetFirstName & " " & PlayerList.Item(TeamList.Item(TempID(i)).GetCurrentPlayers(j)).GetLastName
						TempInjury.TimeInjured = PlayerList.Item(TeamList.Item(TempID(i)).GetCurrentPlayers(j)).TimeInjured
						TempInjury.InjuryName = InjuryList.Item(PlayerList.Item(TeamList.Item(TempID(i)).GetCurrentPlayers(j)).InjuryID).GetInjuryName

						If PlayerList.Item(TeamList.Item(TempID(i)).GetCurrentPlayers(j)).InjuryID < 55 Then
							InjuryGridRecords.Rows.Add(TempInjury.PositionName & " " & TempInjury.PlayerName & " is injured with " & TempInjury.InjuryName & " and could miss up to " & TempInjury.TimeInjured & " days", TeamList.Item(TempID(i)).GetCurrentPlayers(j))
						ElseIf PlayerList.Item(TeamList.Item(TempID(i)).GetCurrentPlayers(j)).InjuryID = 55 Then
							'Is a suspension, list is as such
							InjuryGridRecords.Rows.Add(TempInjury.PositionName & " " & TempInjury.PlayerName & " is suspended for " & TempInjury.TimeInjured & " days", TeamList.Item(TempID(i)).GetCurrentPlayers(j))
						End If
					End If
				Next j

				If Not FoundOne Then
					InjuryGridRecords.Rows.Add("No injuries reported", 10000)
				End If
			Next i
		End If

		' The frame is shown only after the grid is complete.
		fraInjuries.Visible = True
	End Sub

	Private Sub CreateAwardDataSet()
		Dim i As Short
		Dim TempString As String

		AwardGridRecords.Clear()
		' The cursor must start at 0 after the clear, since AddFreshmanRow writes at that row and
		' adds rows only once it reaches the end of the grid.
		AwardFreshmanRow = 0

		'If we are getting info on all teams...
		If intReportConf = 0 Then

			AwardGridRecords.Rows.Add("National Player Of The Week Award Winners", 10000)
			TempString = "National Player of the Week"

			' AwardList is walked from its last entry back to the first, and an entry is listed
			' only when its award text equals TempString exactly.
			For i = AwardList.Count To 1 Step -1
				If AwardList.Item(i).GetAward = TempString Then
					AwardGridRecords.Rows.Add(" ", 10000)
					' The week number times 7 is passed to ConvertDate as a day count; e.g. week 3
					' gives day 21.
					AwardGridRecords.Rows.Add("Week Ended " & ConvertDate(AwardList.Item(i).Week * 7), 10000)
					AwardGridRecords.Rows.Add("-----------------------------------------------------------", 10000)
					' Only the winner row carries the player's ID in the second column; heading,
					' blank and date rows get 10000.
					AwardGridRecords.Rows.Add(AwardList.Item(i).GetPlayerName & " - " & AwardList.Item(i).GetTeamName, AwardList.Item(i).PlayerID)
				End If
			Next i

			' The freshman heading lands in row 0 beside the player heading, because the cursor
			' was reset to 0 above.
			AddFreshmanRow("National Freshman Of The Week Award Winners", 10000)
			TempString = "National Freshman of the Week"
			For i = AwardList.Count To 1 Step -1
				If AwardList.Item(i).GetAward = TempString Then
					AddFreshmanRow(" ", 10000)
					AddFreshmanRow("Week Ended " & ConvertDate(AwardList.Item(i).Week * 7), 10000)
					AddFreshmanRow("-----------------------------------------------------------", 10000)
					AddFreshmanRow(AwardList.Item(i).GetPlayerName & " - " & AwardList.Item(i).GetTeamName, AwardList.Item(i).PlayerID)
				End If
			Next i
		Else
			'Else, we looking for a specific conference
			AwardGridRecords.Rows.Add(ConferenceList.Item(intReportConf).GetConfName & " Player Of The Week Award Winners", 10000)
			' A conference award's text is its name followed by " Player of the Week", so matches
			' depend on the exact text GetConfName returns.
			TempString = ConferenceList.Item(intReportConf).GetConfName & " Player of the Week"

			For i = AwardList.Count To 1 Step -1
				If AwardList.Item(i).GetAward = TempString Then
					AwardGridRecords.Rows.Add(" ", 10000)
					AwardGridRecords.Rows.Add("Week Ended " & ConvertDate(AwardList.Item(i).Week * 7), 10000)
					AwardGridRecords.Rows.Add("-----------------------------------------------------------", 10000)
					AwardGridRecords.Rows.Add(AwardList.Item(i).GetPlayerName & " - " & AwardList.Item(i).GetTeamName, AwardList.Item(i).PlayerID)
				End If
			Next i
			AddFreshmanRow(ConferenceList.Item(intReportConf).GetConfName & " Freshman Of The Week Award Winners", 10000)
			TempString = ConferenceList.Item(intReportConf).GetConfName & " Freshman of the Week"

			For i = AwardList.Count To 1 Step -1
				If AwardList.Item(i).GetAward = TempString Then
					AddFreshmanRow(" ", 10000)
					AddFreshmanRow("Week Ended " & ConvertDate(AwardList.Item(i).Week * 7), 10000)
					AddFreshmanRow("-----------------------------------------------------------", 10000)
					AddFreshmanRow(AwardList.Item(i).GetPlayerName & " - " & AwardList.Item(i).GetTeamName, AwardList.Item(i).PlayerID)
				End If
			Next i
		End If

		' The freshman list stands beside the player list: rows it does not reach get a blank, no-card entry.
		Do While AwardFreshmanRow < AwardGridRecords.Rows.Count
			' Example: one player winner gives 5 rows (a heading plus four), and no freshman
			' winners gives 1 row, so this pads rows 1 through 4 in columns 2 and 3. If the
			' freshman list had run longer, AddFreshmanRow would already have added rows instead.
			AddFreshmanRow(" ", 10000)
		Loop
		' Shown once both column pairs reach the same row count.
		fraAwards.Visible = True
	End Sub

	''' <summary>
	''' Row index for the next freshman entry, kept apart from the player rows added through
	''' Rows.Add.
	''' </summary>
	Private AwardFreshmanRow As Short

	''' <summary>
	''' Writes the next row of the freshman list into columns 2 and 3, beside the player list in
	''' columns 0 and 1 (AwardsGrid_CellDoubleClick reads a card ID from column 3); a row past the
	''' player list is added with a blank, no-card entry on the left.
	''' </summary>
	Private Sub AddFreshmanRow(ByVal sText As String, ByVal iID As Short)
		' When the freshman list outruns the player list, a row with a blank, 10000 left half is
		' appended before the write, so the index below exists.
		If AwardFreshmanRow >= AwardGridRecords.Rows.Count Then AwardGridRecords.Rows.Add(" ", 10000)
		AwardGridRecords.Rows(AwardFreshmanRow)(2) = sText
		AwardGridRecords.Rows(AwardFreshmanRow)(3) = iID
		' Advances one row per call; the padding loop in CreateAwardDataSet relies on this to stop
		' at the grid's row count.
		AwardFreshmanRow = AwardFreshmanRow + 1
	End Sub
End Class
