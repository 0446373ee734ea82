' Writes an HTML box score for one scheduled game: a heading and stat table for the visitor, then
' the same for the home team, then a closing footer. BoxScore2 finds the game in ScheduleList by
' teamseq and gametype. It scans every player in PlayerList for a stat record under the GID key
' whose TeamID matches the side being printed, passes those entries to SortPlayers, and prints one
' row per entry in the resulting order. Per-player values and team totals share the playerdata and
' statdata buffers, so each team section must fill, print and reset them before the next section
' starts. Table markup goes to file number 5 and the footer and closing tags go to file number 4,
' so the caller must have both open first.
Option Strict Off
Option Explicit On

Partial Module modReports

	''' <summary>
	''' Each team section follows the same steps: reset totals, print the header row, collect and
	''' sort that side's players, print one row per player while adding to the totals, then print a
	''' totals row and a percentage row. The three parameters are only read and are never assigned
	''' here. A game with no matching stat records still produces both tables, each with a header,
	''' zeroed totals and ".000" percentages.
	''' </summary>
	Private Sub BoxScore2(ByRef teamseq As Short, ByRef GID As String, ByRef gametype As Short)

		'holds the two teams

		Dim home As Short
		' home and visitor hold TeamList keys and are used only to build the two heading names.
		Dim visitor As Short

		' PlayerCount and Players both take the number of matched players after the scan, and
		' Players bounds the row loop.
		Dim PlayerCount As Short
		Dim Players As Short

		Dim i As Short
		Dim j As Short

		' counter is the running number of matched players during the scan. The increments inside
		' the row loop are not read again.
		Dim counter As Short
		' leaderid is a PlayerList index taken from SortArray, not a value from the stats record.
		Dim leaderid As Short
		Dim Total_Minutes As Short
		' playerdata is a reusable row buffer. During player rows, slots 1 to 14 match the 14
		' table columns. For the totals it is refilled with a different slot layout (described
		' below). Slots 0 and 15 are never used.
		Dim playerdata(15) As String
		' statdata slots 1 to 8 hold running team sums for offensive rebounds, total rebounds,
		' assists, steals, blocks, turnovers, fouls and points. A newly declared local array
		' starts at zero, which is why only the home section clears it explicitly.
		Dim statdata(8) As Short
		' Each SortArray entry pairs a PlayerList index (lID) with the value used for ordering
		' (dValue, the player's points in this game).
		Dim SortArray() As Sort_Type
		Dim visitorname As String
		Dim homename As String

		' These shooting sums are declared As Object and rely on Option Strict Off late binding,
		' so the additions and the division below are resolved at run time on the boxed numbers.
		Dim FGM As Object
		Dim FGA As Object
		Dim FG3PM As Object
		Dim FG3PA As Object
		Dim FTM As Object
		Dim FTA As Short

		' Indices 0 to 15 exist and filling starts at 1, so one team can contribute at most 15
		' matched players. A sixteenth would raise an index-out-of-range error. The row loop reads
		' only positions 1 to counter.
		ReDim SortArray(15)

		' The player scans below compare TeamID directly against the schedule entry, not against
		' these copies.
		home = ScheduleList(teamseq).Item(gametype).Home
		visitor = ScheduleList(teamseq).Item(gametype).Visitor

		' A positive rank prefixes the name, so rank 12 gives "#12 " followed by school and
		' mascot. A rank of zero or below prints only school and mascot.
		If Not ScheduleList(teamseq).Item(gametype).HomeRank <= 0 Then
			homename = "#" & ScheduleList(teamseq).Item(gametype).HomeRank & " " & TeamList.Item(home).GetSchoolName & " " & TeamList.Item(home).GetMascotName
		Else
			homename = TeamList.Item(home).GetSchoolName & " " & TeamList.Item(home).GetMascotName
		End If

		' The visiting side uses the same ranking rule. The visitor is printed first, above the
		' home table.
		If Not ScheduleList(teamseq).Item(gametype).VisitorRank <= 0 Then
			visitorname = "#" & ScheduleList(teamseq).Item(gametype).VisitorRank & " " & TeamList.Item(visitor).GetSchoolName & " " & TeamList.Item(visitor).GetMascotName
		Else
			visitorname = TeamList.Item(visitor).GetSchoolName & " " & TeamList.Item(visitor).GetMascotName
		End If

		'Print the statistics for the Away Team (Visitor Team)

		counter = 1
		' Shooting totals start from zero for the visitor pass. The home pass repeats these
		' assignments so the visitor sums do not carry over.
		FGM = 0
		FGA = 0
		FG3PM = 0
		FG3PA = 0
		FTM = 0
		FTA = 0

		' The team heading is printed outside the table, directly above it.
		PrintLine(5, "<p align=""left""><b><font face=""Verdana"" size=""2"">" & visitorname & "</font></b></p>")

		'Print boxscore header's
		PrintLine(5, "<table cellSpacing=""0"" cellPadding=""0"" border=""0"" style=""border-collapse: collapse"" bordercolor=""#111111"" height=""242"" width=""629"">")
		' The header row defines 14 columns in this order: PLAYER, POS, MIN, FGM-A, 3GM-A, FTM-A,
		' OFF, REB, AST, STL, BLK, TO, FL, PTS. Player rows and the totals row must emit cells in
		' the same order to line up.
		PrintLine(5, "  <tr style=""font-weight: bold; background-color: #527cba"">")
		PrintLine(5, "    <td class=""boxScoreTeamColumnHeadings"" noWrap align=""center"" width=""149"" height=""15"" style=""background-color: #000000"">")
		PrintLine(5, "    <p align=""left""><font face=""Verdana"" size=""1"" color=""#FFFFFF"">PLAYER</font></td>")
		PrintLine(5, "    <td class=""boxScoreTeamColumnHeadings"" noWrap align=""center"" width=""30"" height=""15"" style=""background-color: #000000"">")
		PrintLine(5, "    <font face=""Verdana"" size=""1"" color=""#FFFFFF"">POS</font></td>")
		PrintLine(5, "    <td class=""boxScoreTeamColumnHeadings"" noWrap align=""center"" width=""30"" height=""15"" style=""background-color: #000000"">")
		PrintLine(5, "    <font face=""Verdana"" size=""1"" color=""#FFFFFF"">MIN</font></td>")
		PrintLine(5, "    <td class=""boxScoreTeamColumnHeadings"" noWrap align=""center"" width=""50"" height=""15"" style=""background-color: #000000"">")
		PrintLine(5, "    <font face=""Verdana"" size=""1"" color=""#FFFFFF"">FGM-A</font></td>")
		PrintLine(5, "    <td class=""boxScoreTeamColumnHeadings"" noWrap align=""center"" width=""50"" height=""15"" style=""background-color: #000000"">")
		PrintLine(5, "    <font face=""Verdana"" size=""1"" color=""#FFFFFF"">3GM-A</font></td>")
		PrintLine(5, "    <td class=""boxScoreTeamColumnHeadings"" noWrap align=""center"" width=""50"" height=""15"" style=""background-color: #000000"">")
		PrintLine(5, "    <font face=""Verdana"" size=""1"" color=""#FFFFFF"">FTM-A</font></td>")
		PrintLine(5, "    <td class=""boxScoreTeamColumnHeadings"" noWrap align=""center"" width=""30"" height=""15"" style=""background-color: #000000"">")
		PrintLine(5, "    <font face=""Verdana"" size=""1"" color=""#FFFFFF"">OFF</font></td>")
		PrintLine(5, "    <td class=""boxScoreTeamColumnHeadings"" noWrap align=""center"" width=""30"" height=""15"" style=""background-color: #000000"">")
		PrintLine(5, "    <font face=""Verdana"" size=""1"" color=""#FFFFFF"">REB</font></td>")
		PrintLine(5, "    <td class=""boxScoreTeamColumnHeadings"" noWrap align=""center"" width=""30"" height=""15"" style=""background-color: #000000"">")
		PrintLine(5, "    <font face=""Verdana"" size=""1"" color=""#FFFFFF"">AST</font></td>")
		PrintLine(5, "    <td class=""boxScoreTeamColumnHeadings"" noWrap align=""center"" width=""30"" height=""15"" style=""background-color: #000000"">")
		PrintLine(5, "    <font face=""Verdana"" size=""1"" color=""#FFFFFF"">STL</font></td>")
		PrintLine(5, "    <td class=""boxScoreTeamColumnHeadings"" noWrap align=""center"" width=""30"" height=""15"" style=""background-color: #000000"">")
		PrintLine(5, "    <font face=""Verdana"" size=""1"" color=""#FFFFFF"">BLK</font></td>")
		PrintLine(5, "    <td class=""boxScoreTeamColumnHeadings"" noWrap align=""center"" width=""30"" height=""15"" style=""background-color: #000000"">")
		PrintLine(5, "    <font face=""Verdana"" size=""1"" color=""#FFFFFF"">TO</font></td>")
		PrintLine(5, "    <td class=""boxScoreTeamColumnHeadings"" noWrap align=""center"" width=""30"" height=""15"" style=""background-color: #000000"">")
		PrintLine(5, "    <font face=""Verdana"" size=""1"" color=""#FFFFFF"">FL</font></td>")
		PrintLine(5, "    <td class=""boxScoreTeamColumnHeadings"" noWrap align=""center"" width=""30"" height=""15"" style=""background-color: #000000"">")
		PrintLine(5, "    <font face=""Verdana"" size=""1"" color=""#FFFFFF"">PTS</font></td>")
		PrintLine(5, "  </tr>")

		'Now we summarise over the players to determine scoring leader
		counter = 0
		' Every player in PlayerList is checked, not just one roster. Membership in this table
		' depends only on the TeamID in the player's stat record for this GID.
		For j = 1 To PlayerList.Count
			' A player whose stat lookup for GID gives Nothing is skipped, so a player without a
			' record for this game gets no row.
			If Not PlayerList.Item(j).clsGameStatsList.Item(GID) Is Nothing Then
				If PlayerList.Item(j).clsGameStatsList.Item(GID).TeamID = ScheduleList(teamseq).Item(gametype).Visitor Then
					counter = counter + 1
					' counter is incremented before storing, so SortArray fills from index 1 and
					' counter ends equal to the number of matched players.
					SortArray(counter).lID = j
					' Points are the ordering key passed to SortPlayers.
					SortArray(counter).dValue = PlayerList.Item(j).clsGameStatsList.Item(GID).Points
				End If
			End If
		Next j

		' SortPlayers receives the array and the filled length. Rows below are printed in whatever
		' order it leaves positions 1 to counter.
		SortPlayers(SortArray, counter)

		PlayerCount = counter
		Players = PlayerCount

		' With no matched players this loop body never runs, and only the header, totals and
		' percentage rows are printed.
		For i = 1 To Players

			'define leader id
			leaderid = SortArray(i).lID
			' The With block reads the player's GID stat record again. All per-player cells and
			' the team sums come from it.
			With PlayerList.Item(leaderid).clsGameStatsList.Item(GID)

				' The name cell joins first and last name with one space, taken from the player
				' object rather than the stat record.
				playerdata(1) = PlayerList.Item(leaderid).GetFirstName & " " & PlayerList.Item(leaderid).GetLastName

				' Only starters get a position letter: positions 1 and 2 print G, 3 and 4 print F,
				' and 5 prints C. A bench player, or a starter with any other Position value, gets
				' a single space.
				If .Position = 1 And .Starter = True Then
					playerdata(2) = "G"
				ElseIf .Position = 2 And .Starter = True Then
					playerdata(2) = "G"
				ElseIf .Position = 3 And .Starter = True Then
					playerdata(2) = "F"
				ElseIf .Position = 4 And .Starter = True Then
					playerdata(2) = "F"
				ElseIf .Position = 5 And .Starter = True Then
					playerdata(2) = "C"
				Else
					playerdata(2) = " "
				End If

				' Numeric fields are stored into the String array through implicit conversion,
				' which Option Strict Off allows.
				playerdata(3) = .Minutes

				Total_Minutes = Total_Minutes + .Minutes

				' Shot cells read made-attempted, so 7 made of 15 attempted prints "7-15". The
				' same two numbers are added to the team sums.
				playerdata(4) = .FGM & "-" & .FGA
				FGM = FGM + .FGM
				FGA = FGA + .FGA

				playerdata(5) = .FG3PM & "-" & .FG3PA
				FG3PM = FG3PM + .FG3PM
				FG3PA = FG3PA + .FG3PA

				playerdata(6) = .FTM & "-" & .FTA
				FTM = FTM + .FTM
				FTA = FTA + .FTA

				playerdata(7) = .ORebs
				statdata(1) = statdata(1) + .ORebs

				' REB is total rebounds, offensive plus defensive, while OFF in slot 7 shows
				' offensive rebounds alone. statdata(2) sums the same total.
				playerdata(8) = .ORebs + .DRebs
				statdata(2) = statdata(2) + .ORebs + .DRebs

				playerdata(9) = .Assists
				statdata(3) = statdata(3) + .Assists

				playerdata(10) = .Steals
				statdata(4) = statdata(4) + .Steals

				playerdata(11) = .Blocks
				statdata(5) = statdata(5) + .Blocks

				playerdata(12) = .Turnovers
				statdata(6) = statdata(6) + .Turnovers

				playerdata(13) = .Fouls
				statdata(7) = statdata(7) + .Fouls

				' Points fill the last column and feed statdata(8), which later appears in the PTS
				' cell of the totals row.
				playerdata(14) = .Points
				statdata(8) = statdata(8) + .Points

			End With

			counter = counter + 1

			' Odd rows in the printed order (1, 3, 5 and so on) get a grey background and even
			' rows get none, giving alternating shading.
			If i Mod 2 = 1 Then
				PrintLine(5, "  <tr bgColor=""#dddddd"">")
				PrintLine(5, "    <td align=""left"" width=""149"" height=""15""><font face=""Verdana"" size=""1"">" & playerdata(1) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(2) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(3) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""50""><font face=""Verdana"" size=""1"">" & playerdata(4) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""50""><font face=""Verdana"" size=""1"">" & playerdata(5) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""50""><font face=""Verdana"" size=""1"">" & playerdata(6) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(7) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(8) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(9) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(10) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(11) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(12) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(13) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(14) & "</font></td></tr>")
			Else
				' Even rows print the same 14 cells without a background colour.
				PrintLine(5, "  <tr>")
				PrintLine(5, "    <td align=""left"" width=""149"" height=""15""><font face=""Verdana"" size=""1"">" & playerdata(1) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(2) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(3) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""50""><font face=""Verdana"" size=""1"">" & playerdata(4) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""50""><font face=""Verdana"" size=""1"">" & playerdata(5) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""50""><font face=""Verdana"" size=""1"">" & playerdata(6) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(7) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(8) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(9) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(10) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(11) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(12) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(13) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(14) & "</font></td></tr>")
			End If

		Next i

		' From here playerdata switches to the totals layout: slots 3 to 5 hold the made-attempted
		' sums, slots 6 to 13 the eight statdata sums, and slots 1, 2 and 14 the three shooting
		' percentages.
		playerdata(3) = FGM & "-" & FGA
		playerdata(4) = FG3PM & "-" & FG3PA
		playerdata(5) = FTM & "-" & FTA

		' Copying statdata(i) into playerdata(5 + i) puts offensive rebounds in slot 6 and points
		' in slot 13, which lines the sums up under OFF through PTS in the totals row.
		For i = 1 To 8
			playerdata(5 + i) = statdata(i)
		Next i

		' A zero attempt count would divide by zero, so ".000" is printed instead.
		If FGA > 0 Then
			' The "/" operator gives a fractional result, and the ".000" pattern has no digit
			' before the point. So 27 made of 60 gives 0.45 and prints ".450", while 5 of 5 prints
			' "1.000".
			playerdata(1) = Format(FGM / FGA, ".000")
		Else
			playerdata(1) = ".000"
		End If

		If FG3PA > 0 Then
			playerdata(2) = Format(FG3PM / FG3PA, ".000")
		Else
			playerdata(2) = ".000"
		End If

		' The free-throw percentage goes in slot 14 because slots 3 to 13 already hold the totals.
		If FTA > 0 Then
			playerdata(14) = Format(FTM / FTA, ".000")
		Else
			playerdata(14) = ".000"
		End If

		'Print the total line
		PrintLine(5, "  <tr>")
		' The totals row leaves POS and MIN empty and then prints slots 3 to 13, so it has 14
		' cells like the header.
		PrintLine(5, "    <td noWrap align=""left"" height=""15"" width=""149""><font face=""Verdana"" size=""1"">TOTAL</font></td>")
		PrintLine(5, "    <td noWrap align=""left"" height=""15"" width=""30""></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1""></font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""50""><font face=""Verdana"" size=""1"">" & playerdata(3) & "</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""50""><font face=""Verdana"" size=""1"">" & playerdata(4) & "</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""50""><font face=""Verdana"" size=""1"">" & playerdata(5) & "</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(6) & "</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(7) & "</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(8) & "</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(9) & "</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(10) & "</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(11) & "</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(12) & "</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(13) & "</font></td></tr>")
		' The second total row puts FG, 3-point and free throw percentages under the three
		' shooting columns. The remaining cells only hold &nbsp;, so the row keeps its height.
		PrintLine(5, "  <tr style=""background-color: #cccccc"">")
		PrintLine(5, "    <td noWrap align=""left"" height=""15"" width=""149""><font face=""Verdana"" size=""1"">&nbsp;</font></td>")
		PrintLine(5, "    <td noWrap align=""left"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">&nbsp;</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">&nbsp;</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""50""><font face=""Verdana"" size=""1"">" & playerdata(1) & "</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""50""><font face=""Verdana"" size=""1"">" & playerdata(2) & "</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""50""><font face=""Verdana"" size=""1"">" & playerdata(14) & "</font></td>")
		PrintLine(5, "    <td align=""center"" colSpan=""3"" height=""15"" width=""90""><font face=""Verdana"" size=""1"">&nbsp;</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">&nbsp;</font></td>")
		PrintLine(5, "    <td align=""center"" colSpan=""5"" height=""15"" width=""150""><font face=""Verdana"" size=""1"">&nbsp;</font></td></tr>")
		' The visitor table closes here, and the home section opens its own table with an
		' identical header.
		PrintLine(5, "  </table>")
		PrintLine(5, "  <p><br>")

		'Print the statistics for the Home Team (Home Team)

		counter = 1
		' Resetting these, together with the statdata loop below, keeps the home totals from
		' including the visitor's figures.
		FGM = 0
		FGA = 0
		FG3PM = 0
		FG3PA = 0
		FTM = 0
		FTA = 0

		' statdata still holds the visitor sums at this point, so slots 1 to 8 must be cleared
		' before the home rows add to them.
		For i = 1 To 8
			statdata(i) = 0
		Next i

		' The home heading uses the rank-prefixed name built at the start.
		PrintLine(5, "<p align=""left""><b><font face=""Verdana"" size=""2"">" & homename & "</font></b></p>")

		'Print boxscore header's
		PrintLine(5, "<table cellSpacing=""0"" cellPadding=""0"" border=""0"" style=""border-collapse: collapse"" bordercolor=""#111111"" height=""242"" width=""629"">")
		PrintLine(5, "  <tr style=""font-weight: bold; background-color: #527cba"">")
		PrintLine(5, "    <td class=""boxScoreTeamColumnHeadings"" noWrap align=""center"" width=""149"" height=""15"" style=""background-color: #000000"">")
		PrintLine(5, "    <p align=""left""><font face=""Verdana"" size=""1"" color=""#FFFFFF"">PLAYER</font></td>")
		PrintLine(5, "    <td class=""boxScoreTeamColumnHeadings"" noWrap align=""center"" width=""30"" height=""15"" style=""background-color: #000000"">")
		PrintLine(5, "    <font face=""Verdana"" size=""1"" color=""#FFFFFF"">POS</font></td>")
		PrintLine(5, "    <td class=""boxScoreTeamColumnHeadings"" noWrap align=""center"" width=""30"" height=""15"" style=""background-color: #000000"">")
		PrintLine(5, "    <font face=""Verdana"" size=""1"" color=""#FFFFFF"">MIN</font></td>")
		PrintLine(5, "    <td class=""boxScoreTeamColumnHeadings"" noWrap align=""center"" width=""50"" height=""15"" style=""background-color: #000000"">")
		PrintLine(5, "    <font face=""Verdana"" size=""1"" color=""#FFFFFF"">FGM-A</font></td>")
		PrintLine(5, "    <td class=""boxScoreTeamColumnHeadings"" noWrap align=""center"" width=""50"" height=""15"" style=""background-color: #000000"">")
		PrintLine(5, "    <font face=""Verdana"" size=""1"" color=""#FFFFFF"">3GM-A</font></td>")
		PrintLine(5, "    <td class=""boxScoreTeamColumnHeadings"" noWrap align=""center"" width=""50"" height=""15"" style=""background-color: #000000"">")
		PrintLine(5, "    <font face=""Verdana"" size=""1"" color=""#FFFFFF"">FTM-A</font></td>")
		PrintLine(5, "    <td class=""boxScoreTeamColumnHeadings"" noWrap align=""center"" width=""30"" height=""15"" style=""background-color: #000000"">")
		PrintLine(5, "    <font face=""Verdana"" size=""1"" color=""#FFFFFF"">OFF</font></td>")
		PrintLine(5, "    <td class=""boxScoreTeamColumnHeadings"" noWrap align=""center"" width=""30"" height=""15"" style=""background-color: #000000"">")
		PrintLine(5, "    <font face=""Verdana"" size=""1"" color=""#FFFFFF"">REB</font></td>")
		PrintLine(5, "    <td class=""boxScoreTeamColumnHeadings"" noWrap align=""center"" width=""30"" height=""15"" style=""background-color: #000000"">")
		PrintLine(5, "    <font face=""Verdana"" size=""1"" color=""#FFFFFF"">AST</font></td>")
		PrintLine(5, "    <td class=""boxScoreTeamColumnHeadings"" noWrap align=""center"" width=""30"" height=""15"" style=""background-color: #000000"">")
		PrintLine(5, "    <font face=""Verdana"" size=""1"" color=""#FFFFFF"">STL</font></td>")
		PrintLine(5, "    <td class=""boxScoreTeamColumnHeadings"" noWrap align=""center"" width=""30"" height=""15"" style=""background-color: #000000"">")
		PrintLine(5, "    <font face=""Verdana"" size=""1"" color=""#FFFFFF"">BLK</font></td>")
		PrintLine(5, "    <td class=""boxScoreTeamColumnHeadings"" noWrap align=""center"" width=""30"" height=""15"" style=""background-color: #000000"">")
		PrintLine(5, "    <font face=""Verdana"" size=""1"" color=""#FFFFFF"">TO</font></td>")
		PrintLine(5, "    <td class=""boxScoreTeamColumnHeadings"" noWrap align=""center"" width=""30"" height=""15"" style=""background-color: #000000"">")
		PrintLine(5, "    <font face=""Verdana"" size=""1"" color=""#FFFFFF"">FL</font></td>")
		PrintLine(5, "    <td class=""boxScoreTeamColumnHeadings"" noWrap align=""center"" width=""30"" height=""15"" style=""background-color: #000000"">")
		PrintLine(5, "    <font face=""Verdana"" size=""1"" color=""#FFFFFF"">PTS</font></td>")
		PrintLine(5, "  </tr>")

		'Now we summarise over the players to determine scoring leader
		counter = 0
		' This scan is the same as the visitor's but matches the Home value. A player whose record
		' carries the home ID appears only in this table.
		For j = 1 To PlayerList.Count
			If Not PlayerList.Item(j).clsGameStatsList.Item(GID) Is Nothing Then
				If PlayerList.Item(j).clsGameStatsList.Item(GID).TeamID = ScheduleList(teamseq).Item(gametype).Home Then
					counter = counter + 1
					SortArray(counter).lID = j
					SortArray(counter).dValue = PlayerList.Item(j).clsGameStatsList.Item(GID).Points
				End If
			End If
		Next j

		' SortArray is reused. This scan overwrote positions 1 to counter, and only those
		' positions are read below.
		SortPlayers(SortArray, counter)

		PlayerCount = counter
		Players = PlayerCount

		' playerdata still holds the visitor's totals layout, but every slot a row reads is
		' overwritten before it is printed.
		For i = 1 To Players

			'define leader id
			leaderid = SortArray(i).lID
			With PlayerList.Item(leaderid).clsGameStatsList.Item(GID)

				playerdata(1) = PlayerList.Item(leaderid).GetFirstName & " " & PlayerList.Item(leaderid).GetLastName

				' The same starter-only letter rules apply as in the visitor rows.
				If .Position = 1 And .Starter = True Then
					playerdata(2) = "G"
				ElseIf .Position = 2 And .Starter = True Then
					playerdata(2) = "G"
				ElseIf .Position = 3 And .Starter = True Then
					playerdata(2) = "F"
				ElseIf .Position = 4 And .Starter = True Then
					playerdata(2) = "F"
				ElseIf .Position = 5 And .Starter = True Then
					playerdata(2) = "C"
				Else
					playerdata(2) = " "
				End If

				playerdata(3) = .Minutes

				Total_Minutes = Total_Minutes + .Minutes

				' Per-player cells and home sums are built exactly as in the visitor section, so a
				' column change must be made in both sections.
				playerdata(4) = .FGM & "-" & .FGA
				FGM = FGM + .FGM
				FGA = FGA + .FGA

				playerdata(5) = .FG3PM & "-" & .FG3PA
				FG3PM = FG3PM + .FG3PM
				FG3PA = FG3PA + .FG3PA

				playerdata(6) = .FTM & "-" & .FTA
				FTM = FTM + .FTM
				FTA = FTA + .FTA

				playerdata(7) = .ORebs
				statdata(1) = statdata(1) + .ORebs

				playerdata(8) = .ORebs + .DRebs
				statdata(2) = statdata(2) + .ORebs + .DRebs

				playerdata(9) = .Assists
				statdata(3) = statdata(3) + .Assists

				playerdata(10) = .Steals
				statdata(4) = statdata(4) + .Steals

				playerdata(11) = .Blocks
				statdata(5) = statdata(5) + .Blocks

				playerdata(12) = .Turnovers
				statdata(6) = statdata(6) + .Turnovers

				playerdata(13) = .Fouls
				statdata(7) = statdata(7) + .Fouls

				' The home points total collects in statdata(8) for the PTS cell of the home
				' totals row.
				playerdata(14) = .Points
				statdata(8) = statdata(8) + .Points

			End With

			counter = counter + 1

			' Alternate shading restarts at row 1 for the home table.
			If i Mod 2 = 1 Then
				PrintLine(5, "  <tr bgColor=""#dddddd"">")
				PrintLine(5, "    <td align=""left"" width=""149"" height=""15""><font face=""Verdana"" size=""1"">" & playerdata(1) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(2) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(3) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""50""><font face=""Verdana"" size=""1"">" & playerdata(4) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""50""><font face=""Verdana"" size=""1"">" & playerdata(5) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""50""><font face=""Verdana"" size=""1"">" & playerdata(6) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(7) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(8) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(9) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(10) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(11) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(12) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(13) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(14) & "</font></td></tr>")
			Else
				PrintLine(5, "  <tr>")
				PrintLine(5, "    <td align=""left"" width=""149"" height=""15""><font face=""Verdana"" size=""1"">" & playerdata(1) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(2) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(3) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""50""><font face=""Verdana"" size=""1"">" & playerdata(4) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""50""><font face=""Verdana"" size=""1"">" & playerdata(5) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""50""><font face=""Verdana"" size=""1"">" & playerdata(6) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(7) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(8) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(9) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(10) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(11) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(12) & "</font></td>")
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(13) & "</font></td>")
				' Even home rows close the row on a separate line, which produces the same row as
				' the single-line form above.
				PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(14) & "</font></td>")
				PrintLine(5, "  </tr>")
			End If

		Next i

		' The totals layout matches the visitor's: made-attempted sums in slots 3 to 5, statdata
		' in 6 to 13, and percentages in 1, 2 and 14.
		playerdata(3) = FGM & "-" & FGA
		playerdata(4) = FG3PM & "-" & FG3PA
		playerdata(5) = FTM & "-" & FTA

		For i = 1 To 8
			playerdata(5 + i) = statdata(i)
		Next i

		' Each percentage falls back to ".000" when its attempts are zero, so a team with no
		' three-point tries shows ".000" in that cell.
		If FGA > 0 Then
			playerdata(1) = Format(FGM / FGA, ".000")
		Else
			playerdata(1) = ".000"
		End If

		If FG3PA > 0 Then
			playerdata(2) = Format(FG3PM / FG3PA, ".000")
		Else
			playerdata(2) = ".000"
		End If

		If FTA > 0 Then
			playerdata(14) = Format(FTM / FTA, ".000")
		Else
			playerdata(14) = ".000"
		End If

		'print the total for each category

		'Print the total line
		PrintLine(5, "  <tr>")
		' The home totals are printed with POS and MIN left blank, as in the visitor totals row.
		PrintLine(5, "    <td noWrap align=""left"" height=""15"" width=""149""><font face=""Verdana"" size=""1"">TOTAL</font></td>")
		PrintLine(5, "    <td noWrap align=""left"" height=""15"" width=""30""></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1""></font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""50""><font face=""Verdana"" size=""1"">" & playerdata(3) & "</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""50""><font face=""Verdana"" size=""1"">" & playerdata(4) & "</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""50""><font face=""Verdana"" size=""1"">" & playerdata(5) & "</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(6) & "</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(7) & "</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(8) & "</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(9) & "</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(10) & "</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(11) & "</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(12) & "</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">" & playerdata(13) & "</font></td></tr>")
		' The percentage row mirrors the visitor's, with blank cells around the three shooting
		' percentages.
		PrintLine(5, "  <tr style=""background-color: #cccccc"">")
		PrintLine(5, "    <td noWrap align=""left"" height=""15"" width=""149""><font face=""Verdana"" size=""1"">&nbsp;</font></td>")
		PrintLine(5, "    <td noWrap align=""left"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">&nbsp;</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">&nbsp;</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""50""><font face=""Verdana"" size=""1"">" & playerdata(1) & "</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""50""><font face=""Verdana"" size=""1"">" & playerdata(2) & "</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""50""><font face=""Verdana"" size=""1"">" & playerdata(14) & "</font></td>")
		PrintLine(5, "    <td align=""center"" colSpan=""3"" height=""15"" width=""90""><font face=""Verdana"" size=""1"">&nbsp;</font></td>")
		PrintLine(5, "    <td noWrap align=""center"" height=""15"" width=""30""><font face=""Verdana"" size=""1"">&nbsp;</font></td>")
		PrintLine(5, "    <td align=""center"" colSpan=""5"" height=""15"" width=""150""><font face=""Verdana"" size=""1"">&nbsp;</font></td></tr>")
		' This closes the home table and is the last output written to file number 5 here.
		PrintLine(5, "</table>")
		' The remaining output goes to file number 4, so the footer and closing tags appear in
		' that file rather than with the tables.
		PrintLine(4, "<br>")
		PrintLine(4, "<table width=""795"" border=""0"">")

		' The footer image is written inside a white table.
		PrintLine(4, "  <table bgcolor=""#FFFFFF"">")
		PrintLine(4, "    <td width=""795"">")
		PrintLine(4, "      <img src =""html-footer.gif"" width=""309"" height=""24""></div>")
		PrintLine(4, "    </td>")
		PrintLine(4, "  </tr>")
		PrintLine(4, "</table>")

		' The closing body and html tags end the page written to file number 4.
		PrintLine(4, "</body>")
		' PrintLine with only the file number writes an empty line between the closing tags.
		PrintLine(4)
		PrintLine(4, "</html>")

	End Sub
End Module
