' Writes a conference's standings as HTML tables to file number 4, which must already be open for
' output before CBStandingsEmail runs. The routine first copies each team's ID, conference wins,
' conference losses and conference win fraction into the shared GetID, GetWins, GetLosses and
' GetPct slots, starting at slot 1. It then calls SortStandings on one or two ranges of those
' slots. It prints one row per slot in the resulting order, re-reading each team's full record
' from TeamList through GetID and taking the GB text from GetGB. A one-division conference gets a
' single table. Otherwise divisions 1 and 2 each get a headed table from their own contiguous
' block of slots.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module modReports
	
	''' <summary>
	''' lngID is used only as the key into ConferenceList and is never changed here. The same
	''' conference entry supplies the team count, the division count, the team keys and the division
	''' names.
	''' </summary>
	Private Sub CBStandingsEmail(ByRef lngID As Short)
		'Purpose: Output the standings for the specified conference
		Dim anum, bnum, cnum As Short
		' After the divisional collection loop, curwins holds the number of slots filled by
		' division 1. That makes it the boundary between the two sorted blocks.
		Dim curwins As Short
		Dim i As Short
		Dim j As Short
		' Temp1 holds the formatted overall win fraction for the current row and Temp2 the
		' formatted conference win fraction.
		Dim Temp1 As String
		Dim Temp2 As String
		Dim tempteam As clsTeam
		' tempClr holds the text returned by GetGB for the current slot, printed in the GB column.
		Dim tempClr As String
		' With exactly one division, every team goes into one table in slots 1 to NumTeams. Any
		' other division count takes the two-division path below.
		If ConferenceList.Item(lngID).NumDiv = 1 Then
			'Single division conference
			'move the data into the class, column arrays
			For i = 1 To ConferenceList.Item(lngID).NumTeams
				' GetTeams(i) yields the TeamList key of the conference's i-th team. Slot i is
				' therefore filled in conference membership order, before any sorting.
				tempteam = TeamList.Item(ConferenceList.Item(lngID).GetTeams(i))
				GetID((i)) = tempteam.TeamID
				GetWins((i)) = tempteam.ConfWins
				GetLosses((i)) = tempteam.ConfLosses
				' A team with no conference games gets fraction 0 rather than dividing 0 by 0,
				' which would not yield a number.
				If GetWins(i) + GetLosses(i) > 0 Then
					GetPct((i)) = GetWins((i)) / (GetWins((i)) + GetLosses((i)))
				Else
					GetPct((i)) = 0
				End If
				tempteam=Nothing
			Next i
			' SortStandings receives a slot count and a starting slot, here all NumTeams slots
			' from slot 1. Rows below are printed in whatever order the GetID slots hold after
			' this call.
			SortStandings((ConferenceList.Item(lngID).NumTeams), 1)
			'write out the opening of the table
			PrintLine(4, "      <TABLE border=0 style=""border-collapse: collapse"" bordercolor=""#111111"" cellpadding=""2"">")
			PrintLine(4, "        <TR bgColor=#ff8000>")
			PrintLine(4, "          <TD width=250 bgcolor=""#000000""></TD>")
			PrintLine(4, "          <TD vAlign=bottom align=middle width=25 bgcolor=""#000000""><B>")
			PrintLine(4, "          <FONT color=#FFFFFF size=""1"" face=""Verdana"">W</FONT></B></TD>")
			PrintLine(4, "          <TD vAlign=bottom align=middle width=25 bgcolor=""#000000""><B>")
			PrintLine(4, "          <FONT color=#FFFFFF size=""1"" face=""Verdana"">L</FONT></B></TD>")
			PrintLine(4, "          <TD vAlign=bottom align=middle width=35 bgcolor=""#000000""><B>")
			PrintLine(4, "          <FONT color=#FFFFFF size=""1"" face=""Verdana"">GB</FONT></B></TD>")
			PrintLine(4, "          <TD vAlign=bottom align=middle width=70 bgcolor=""#000000""><B>")
			PrintLine(4, "          <FONT color=#FFFFFF size=""1"" face=""Verdana"">Pct</FONT></B></TD>")
			PrintLine(4, "          <TD vAlign=bottom align=middle width=25 bgcolor=""#000000""><B>")
			PrintLine(4, "          <FONT color=#FFFFFF size=""1"" face=""Verdana"">W</FONT></B></TD>")
			PrintLine(4, "          <TD vAlign=bottom align=middle width=25 bgcolor=""#000000""><B>")
			PrintLine(4, "          <FONT color=#FFFFFF size=""1"" face=""Verdana"">L</FONT></B></TD>")
			PrintLine(4, "          <TD vAlign=bottom align=middle width=70 bgcolor=""#000000""><B>")
			PrintLine(4, "          <FONT color=#FFFFFF size=""1"" face=""Verdana"">Pct</FONT></B></TD></TR>")
			' Row numbering restarts at 1 for each table, so every table begins with a plain row.
			cnum = 1
			
			For j = 1 To ConferenceList.Item(lngID).NumTeams
				' The overall fraction is computed from TeamList rather than the sorted slots. For
				' example, 7 wins and 3 losses give 0.7, which Format with ".000" prints as
				' ".700". A team with no games prints ".000" directly.
				If TeamList.Item(GetID(j)).Wins + TeamList.Item(GetID(j)).Losses > 0 Then
					Temp1 = Format(TeamList.Item(GetID(j)).Wins / (TeamList.Item(GetID(j)).Wins + TeamList.Item(GetID(j)).Losses), ".000")
				Else
					Temp1 = ".000"
				End If
				
				' The conference fraction is recomputed the same way from ConfWins and ConfLosses.
				' For example, 4 wins and 4 losses print ".500".
				If TeamList.Item(GetID(j)).ConfWins + TeamList.Item(GetID(j)).ConfLosses > 0 Then
					Temp2 = Format(TeamList.Item(GetID(j)).ConfWins / (TeamList.Item(GetID(j)).ConfWins + TeamList.Item(GetID(j)).ConfLosses), ".000")
				Else
					Temp2 = ".000"
				End If
				' GetGB is given the slot number after sorting, so its result belongs to the team
				' now sitting in slot j.
				tempClr = GetGB((j))
				
				' Odd-numbered rows print with no background, and even-numbered rows use the grey
				' C0C0C0 cell background. Rows 1, 3 and 5 are plain; rows 2, 4 and 6 are shaded.
				If (cnum Mod 2) = 1 Then
					PrintLine(4, "      <TR>")
					' The team name links to a page named from the team abbreviation plus
					' "_Roster.html". The link text is the school name and mascot name joined by a
					' space.
					PrintLine(4, "          <TD width=200><font size=""1"" face=""Verdana""><a href = """ & TeamList.Item(GetID(j)).GetTeamAbbrev & "_Roster.html"">" & TeamList.Item(GetID(j)).GetSchoolName & " " & TeamList.Item(GetID(j)).GetMascotName & "</a></font></TD>")
					PrintLine(4, "          <TD width=35 align=""center""><font size=""1"" face=""Verdana"">" & CStr(TeamList.Item(GetID(j)).ConfWins) & "</font></TD>")
					PrintLine(4, "          <TD width=35 align=""center""><font size=""1"" face=""Verdana"">" & CStr(TeamList.Item(GetID(j)).ConfLosses) & "</font></TD>")
					PrintLine(4, "          <TD width=70 align=""center""><font size=""1"" face=""Verdana"">" & tempClr & "</font></TD>")
					PrintLine(4, "          <TD width=70 align=""center""><font size=""1"" face=""Verdana"">" & Temp2 & "</font></TD>")
					' These three cells show the overall record and Temp1, matching the second W,
					' L and Pct header group.
					PrintLine(4, "          <TD width=70 align=""center""><font size=""1"" face=""Verdana"">" & CStr(TeamList.Item(GetID(j)).Wins) & "</font></TD>")
					PrintLine(4, "          <TD width=70 align=""center""><font size=""1"" face=""Verdana"">" & CStr(TeamList.Item(GetID(j)).Losses) & "</font></TD>")
					PrintLine(4, "          <TD width=50 align=""center""><font size=""1"" face=""Verdana"">" & Temp1 & "</font></TD></TR>")
				Else
					PrintLine(4, "      <TR bgColor=#808080>")
					' The shaded branch writes the same cells in the same order as the plain
					' branch, each with the grey background. Some cells are split over two lines
					' of output.
					PrintLine(4, "          <TD width=200 bgcolor=""#C0C0C0""><font size=""1"" face=""Verdana""><a href = """ & TeamList.Item(GetID(j)).GetTeamAbbrev & "_Roster.html"">" & TeamList.Item(GetID(j)).GetSchoolName & " " & TeamList.Item(GetID(j)).GetMascotName & "</a></font></TD>")
					PrintLine(4, "          <TD width=35 align=""center"" bgcolor=""#C0C0C0"">")
					PrintLine(4, "          <font size=""1"" face=""Verdana"">" & CStr(TeamList.Item(GetID(j)).ConfWins) & "</font></TD>")
					PrintLine(4, "          <TD width=35 align=""center"" bgcolor=""#C0C0C0"">")
					PrintLine(4, "          <font size=""1"" face=""Verdana"">" & CStr(TeamList.Item(GetID(j)).ConfLosses) & "</font></TD>")
					PrintLine(4, "          <TD width=70 align=""center"" bgcolor=""#C0C0C0"">")
					PrintLine(4, "          <font size=""1"" face=""Verdana"">" & tempClr & "</font></TD>")
					PrintLine(4, "          <TD width=70 align=""center"" bgcolor=""#C0C0C0"">")
					PrintLine(4, "          <font size=""1"" face=""Verdana"">" & Temp2 & "</font></TD>")
					PrintLine(4, "          <TD width=70 align=""center"" bgcolor=""#C0C0C0"">")
					PrintLine(4, "          <font size=""1"" face=""Verdana"">" & CStr(TeamList.Item(GetID(j)).Wins) & "</font></TD>")
					PrintLine(4, "          <TD width=70 align=""center"" bgcolor=""#C0C0C0"">")
					PrintLine(4, "          <font size=""1"" face=""Verdana"">" & CStr(TeamList.Item(GetID(j)).Losses) & "</font></TD>")
					PrintLine(4, "          <TD width=50 align=""center"" bgcolor=""#C0C0C0"">")
					PrintLine(4, "          <font size=""1"" face=""Verdana"">" & Temp1 & "</font></TD></TR>")
				End If
				cnum = cnum + 1

			Next j
			' Only the single-division path ends after this table. No spacing or division heading
			' is written.
			PrintLine(4, "</TABLE>")
		Else 
			'divisional schedule
			anum = 0
			' Two passes over the same team list collect division 1 first, then division 2. Teams
			' whose DivisionID is neither 1 nor 2 are never placed in a slot.
			For bnum = 1 To 2
				' On the second pass this captures the count filled by the first pass. For
				' example, with 6 division 1 teams, curwins is 6 when the loop ends.
				curwins = anum
				For j = 1 To ConferenceList.Item(lngID).NumTeams
					' Each pass scans all NumTeams members and keeps only those whose DivisionID
					' equals the current pass number. Membership order is preserved within each
					' division.
					If TeamList.Item(ConferenceList.Item(lngID).GetTeams(j)).DivisionID = bnum Then
						anum = anum + 1
						tempteam=TeamList.Item(ConferenceList.Item(lngID).GetTeams(j))
						GetID((anum)) = tempteam.TeamID
						GetWins((anum)) = tempteam.ConfWins
						GetLosses((anum)) = tempteam.ConfLosses
						
						' The same zero-games guard as the single-division path applies, so a team
						' with no conference games sorts with fraction 0.
						If GetWins((anum)) + GetLosses((anum)) > 0 Then
							GetPct((anum)) = GetWins((anum)) / (GetWins((anum)) + GetLosses((anum)))
						Else
							GetPct((anum)) = 0
						End If
						tempteam=Nothing
					End If
				Next j
			Next bnum
			' The two divisions are sorted separately so that no team crosses from one block to
			' the other. With 10 teams and curwins 6, slots 1 to 6 are sorted here.
			SortStandings((curwins), 1)
			' The remaining count starts at slot curwins + 1. With 10 teams and curwins 6, this
			' sorts 4 slots starting at slot 7.
			SortStandings((ConferenceList.Item(lngID).NumTeams - curwins), curwins + 1)
			' The division 1 table is preceded by a paragraph holding the name from GetDivName(1).
			PrintLine(4, "<p align=""""left""><b><font face=""Verdana"" size=""2"">" & ConferenceList.Item(lngID).GetDivName(1) & "</font></b></p>")
			PrintLine(4, "      <TABLE border=0 style=""border-collapse: collapse"" bordercolor=""#111111"" cellpadding=""2"">")
			PrintLine(4, "        <TR bgColor=#ff8000>")
			PrintLine(4, "          <TD width=250 bgcolor=""#000000""></TD>")
			PrintLine(4, "          <TD vAlign=bottom align=middle width=25 bgcolor=""#000000""><B>")
			PrintLine(4, "          <FONT color=#FFFFFF size=""1"" face=""Verdana"">W</FONT></B></TD>")
			PrintLine(4, "          <TD vAlign=bottom align=middle width=25 bgcolor=""#000000""><B>")
			PrintLine(4, "          <FONT color=#FFFFFF size=""1"" face=""Verdana"">L</FONT></B></TD>")
			PrintLine(4, "          <TD vAlign=bottom align=middle width=35 bgcolor=""#000000""><B>")
			PrintLine(4, "          <FONT color=#FFFFFF size=""1"" face=""Verdana"">GB</FONT></B></TD>")
			PrintLine(4, "          <TD vAlign=bottom align=middle width=70 bgcolor=""#000000""><B>")
			PrintLine(4, "          <FONT color=#FFFFFF size=""1"" face=""Verdana"">Pct</FONT></B></TD>")
			PrintLine(4, "          <TD vAlign=bottom align=middle width=25 bgcolor=""#000000""><B>")
			PrintLine(4, "          <FONT color=#FFFFFF size=""1"" face=""Verdana"">W</FONT></B></TD>")
			PrintLine(4, "          <TD vAlign=bottom align=middle width=25 bgcolor=""#000000""><B>")
			PrintLine(4, "          <FONT color=#FFFFFF size=""1"" face=""Verdana"">L</FONT></B></TD>")
			PrintLine(4, "          <TD vAlign=bottom align=middle width=70 bgcolor=""#000000""><B>")
			PrintLine(4, "          <FONT color=#FFFFFF size=""1"" face=""Verdana"">Pct</FONT></B></TD></TR>")
			' Striping restarts for the division 1 table.
			cnum = 1
			
			' Only slots 1 to curwins belong to division 1, so this table lists exactly the teams
			' collected on the first pass.
			For j = 1 To curwins
				If TeamList.Item(GetID(j)).Wins + TeamList.Item(GetID(j)).Losses > 0 Then
					Temp1 = Format(TeamList.Item(GetID(j)).Wins / (TeamList.Item(GetID(j)).Wins + TeamList.Item(GetID(j)).Losses), ".000")
				Else
					Temp1 = ".000"
				End If
				
				If TeamList.Item(GetID(j)).ConfWins + TeamList.Item(GetID(j)).ConfLosses > 0 Then
					Temp2 = Format(TeamList.Item(GetID(j)).ConfWins / (TeamList.Item(GetID(j)).ConfWins + TeamList.Item(GetID(j)).ConfLosses), ".000")
				Else
					Temp2 = ".000"
				End If
				' GB text comes from the slot index, so it is computed against whatever slots
				' GetGB reads for that position after the split sorts.
				tempClr = GetGB((j))
				
				If (cnum Mod 2) = 1 Then
					PrintLine(4, "      <TR>")
					PrintLine(4, "          <TD width=200><font size=""1"" face=""Verdana""><a href = """ & TeamList.Item(GetID(j)).GetTeamAbbrev & "_Roster.html"">" & TeamList.Item(GetID(j)).GetSchoolName & " " & TeamList.Item(GetID(j)).GetMascotName & "</a></font></TD>")
					PrintLine(4, "          <TD width=35 align=""center""><font size=""1"" face=""Verdana"">" & CStr(TeamList.Item(GetID(j)).ConfWins) & "</font></TD>")
					PrintLine(4, "          <TD width=35 align=""center""><font size=""1"" face=""Verdana"">" & CStr(TeamList.Item(GetID(j)).ConfLosses) & "</font></TD>")
					PrintLine(4, "          <TD width=70 align=""center""><font size=""1"" face=""Verdana"">" & tempClr & "</font></TD>")
					PrintLine(4, "          <TD width=70 align=""center""><font size=""1"" face=""Verdana"">" & Temp2 & "</font></TD>")
					PrintLine(4, "          <TD width=70 align=""center""><font size=""1"" face=""Verdana"">" & CStr(TeamList.Item(GetID(j)).Wins) & "</font></TD>")
					PrintLine(4, "          <TD width=70 align=""center""><font size=""1"" face=""Verdana"">" & CStr(TeamList.Item(GetID(j)).Losses) & "</font></TD>")
					PrintLine(4, "          <TD width=50 align=""center""><font size=""1"" face=""Verdana"">" & Temp1 & "</font></TD></TR>")
				Else
					PrintLine(4, "      <TR bgColor=#808080>")
					PrintLine(4, "          <TD width=200 bgcolor=""#C0C0C0""><font size=""1"" face=""Verdana""><a href = """ & TeamList.Item(GetID(j)).GetTeamAbbrev & "_Roster.html"">" & TeamList.Item(GetID(j)).GetSchoolName & " " & TeamList.Item(GetID(j)).GetMascotName & "</a></font></TD>")
					PrintLine(4, "          <TD width=35 align=""center"" bgcolor=""#C0C0C0"">")
					PrintLine(4, "          <font size=""1"" face=""Verdana"">" & CStr(TeamList.Item(GetID(j)).ConfWins) & "</font></TD>")
					PrintLine(4, "          <TD width=35 align=""center"" bgcolor=""#C0C0C0"">")
					PrintLine(4, "          <font size=""1"" face=""Verdana"">" & CStr(TeamList.Item(GetID(j)).ConfLosses) & "</font></TD>")
					PrintLine(4, "          <TD width=70 align=""center"" bgcolor=""#C0C0C0"">")
					PrintLine(4, "          <font size=""1"" face=""Verdana"">" & tempClr & "</font></TD>")
					PrintLine(4, "          <TD width=70 align=""center"" bgcolor=""#C0C0C0"">")
					PrintLine(4, "          <font size=""1"" face=""Verdana"">" & Temp2 & "</font></TD>")
					PrintLine(4, "          <TD width=70 align=""center"" bgcolor=""#C0C0C0"">")
					PrintLine(4, "          <font size=""1"" face=""Verdana"">" & CStr(TeamList.Item(GetID(j)).Wins) & "</font></TD>")
					PrintLine(4, "          <TD width=70 align=""center"" bgcolor=""#C0C0C0"">")
					PrintLine(4, "          <font size=""1"" face=""Verdana"">" & CStr(TeamList.Item(GetID(j)).Losses) & "</font></TD>")
					PrintLine(4, "          <TD width=50 align=""center"" bgcolor=""#C0C0C0"">")
					PrintLine(4, "          <font size=""1"" face=""Verdana"">" & Temp1 & "</font></TD></TR>")
				End If
				cnum = cnum + 1

			Next j
			' Closes the division 1 table before line breaks separate it from the division 2
			' heading.
			PrintLine(4, "</TABLE>")
			PrintLine(4, "<br><br>")
			' The division 2 heading uses GetDivName(2) and the same markup as the division 1
			' heading.
			PrintLine(4, "<p align=""""left""><b><font face=""Verdana"" size=""2"">" & ConferenceList.Item(lngID).GetDivName(2) & "</font></b></p>")
			PrintLine(4, "      <TABLE border=0 style=""border-collapse: collapse"" bordercolor=""#111111"" cellpadding=""2"">")
			PrintLine(4, "        <TR bgColor=#ff8000>")
			PrintLine(4, "          <TD width=250 bgcolor=""#000000""></TD>")
			PrintLine(4, "          <TD vAlign=bottom align=middle width=25 bgcolor=""#000000""><B>")
			PrintLine(4, "          <FONT color=#FFFFFF size=""1"" face=""Verdana"">W</FONT></B></TD>")
			PrintLine(4, "          <TD vAlign=bottom align=middle width=25 bgcolor=""#000000""><B>")
			PrintLine(4, "          <FONT color=#FFFFFF size=""1"" face=""Verdana"">L</FONT></B></TD>")
			PrintLine(4, "          <TD vAlign=bottom align=middle width=35 bgcolor=""#000000""><B>")
			PrintLine(4, "          <FONT color=#FFFFFF size=""1"" face=""Verdana"">GB</FONT></B></TD>")
			PrintLine(4, "          <TD vAlign=bottom align=middle width=70 bgcolor=""#000000""><B>")
			PrintLine(4, "          <FONT color=#FFFFFF size=""1"" face=""Verdana"">Pct</FONT></B></TD>")
			PrintLine(4, "          <TD vAlign=bottom align=middle width=25 bgcolor=""#000000""><B>")
			PrintLine(4, "          <FONT color=#FFFFFF size=""1"" face=""Verdana"">W</FONT></B></TD>")
			PrintLine(4, "          <TD vAlign=bottom align=middle width=25 bgcolor=""#000000""><B>")
			PrintLine(4, "          <FONT color=#FFFFFF size=""1"" face=""Verdana"">L</FONT></B></TD>")
			PrintLine(4, "          <TD vAlign=bottom align=middle width=70 bgcolor=""#000000""><B>")
			PrintLine(4, "          <FONT color=#FFFFFF size=""1"" face=""Verdana"">Pct</FONT></B></TD></TR>")
			
			' Resetting cnum makes the first division 2 row plain, whatever the parity of the last
			' division 1 row.
			cnum = 1
			' Division 2 rows run from the first slot after the division 1 block to NumTeams. With
			' 10 teams and curwins 6, these are slots 7 to 10.
			For j = curwins + 1 To ConferenceList.Item(lngID).NumTeams
				If TeamList.Item(GetID(j)).Wins + TeamList.Item(GetID(j)).Losses > 0 Then
					Temp1 = Format(TeamList.Item(GetID(j)).Wins / (TeamList.Item(GetID(j)).Wins + TeamList.Item(GetID(j)).Losses), ".000")
				Else
					Temp1 = ".000"
				End If
				
				If TeamList.Item(GetID(j)).ConfWins + TeamList.Item(GetID(j)).ConfLosses > 0 Then
					Temp2 = Format(TeamList.Item(GetID(j)).ConfWins / (TeamList.Item(GetID(j)).ConfWins + TeamList.Item(GetID(j)).ConfLosses), ".000")
				Else
					Temp2 = ".000"
				End If
				' As in the other tables, GetGB is read per slot after sorting, here for the
				' division 2 block.
				tempClr = GetGB((j))
				
				If (cnum Mod 2) = 1 Then
					PrintLine(4, "      <TR>")
					PrintLine(4, "          <TD width=200><font size=""1"" face=""Verdana""><a href = """ & TeamList.Item(GetID(j)).GetTeamAbbrev & "_Roster.html"">" & TeamList.Item(GetID(j)).GetSchoolName & " " & TeamList.Item(GetID(j)).GetMascotName & "</a></font></TD>")
					PrintLine(4, "          <TD width=35 align=""center""><font size=""1"" face=""Verdana"">" & CStr(TeamList.Item(GetID(j)).ConfWins) & "</font></TD>")
					PrintLine(4, "          <TD width=35 align=""center""><font size=""1"" face=""Verdana"">" & CStr(TeamList.Item(GetID(j)).ConfLosses) & "</font></TD>")
					PrintLine(4, "          <TD width=70 align=""center""><font size=""1"" face=""Verdana"">" & tempClr & "</font></TD>")
					PrintLine(4, "          <TD width=70 align=""center""><font size=""1"" face=""Verdana"">" & Temp2 & "</font></TD>")
					PrintLine(4, "          <TD width=70 align=""center""><font size=""1"" face=""Verdana"">" & CStr(TeamList.Item(GetID(j)).Wins) & "</font></TD>")
					PrintLine(4, "          <TD width=70 align=""center""><font size=""1"" face=""Verdana"">" & CStr(TeamList.Item(GetID(j)).Losses) & "</font></TD>")
					PrintLine(4, "          <TD width=50 align=""center""><font size=""1"" face=""Verdana"">" & Temp1 & "</font></TD></TR>")
				Else
					PrintLine(4, "      <TR bgColor=#808080>")
					PrintLine(4, "          <TD width=200 bgcolor=""#C0C0C0""><font size=""1"" face=""Verdana""><a href = """ & TeamList.Item(GetID(j)).GetTeamAbbrev & "_Roster.html"">" & TeamList.Item(GetID(j)).GetSchoolName & " " & TeamList.Item(GetID(j)).GetMascotName & "</a></font></TD>")
					PrintLine(4, "          <TD width=35 align=""center"" bgcolor=""#C0C0C0"">")
					PrintLine(4, "          <font size=""1"" face=""Verdana"">" & CStr(TeamList.Item(GetID(j)).ConfWins) & "</font></TD>")
					PrintLine(4, "          <TD width=35 align=""center"" bgcolor=""#C0C0C0"">")
					PrintLine(4, "          <font size=""1"" face=""Verdana"">" & CStr(TeamList.Item(GetID(j)).ConfLosses) & "</font></TD>")
					PrintLine(4, "          <TD width=70 align=""center"" bgcolor=""#C0C0C0"">")
					PrintLine(4, "          <font size=""1"" face=""Verdana"">" & tempClr & "</font></TD>")
					PrintLine(4, "          <TD width=70 align=""center"" bgcolor=""#C0C0C0"">")
					PrintLine(4, "          <font size=""1"" face=""Verdana"">" & Temp2 & "</font></TD>")
					PrintLine(4, "          <TD width=70 align=""center"" bgcolor=""#C0C0C0"">")
					PrintLine(4, "          <font size=""1"" face=""Verdana"">" & CStr(TeamList.Item(GetID(j)).Wins) & "</font></TD>")
					PrintLine(4, "          <TD width=70 align=""center"" bgcolor=""#C0C0C0"">")
					PrintLine(4, "          <font size=""1"" face=""Verdana"">" & CStr(TeamList.Item(GetID(j)).Losses) & "</font></TD>")
					PrintLine(4, "          <TD width=50 align=""center"" bgcolor=""#C0C0C0"">")
					PrintLine(4, "          <font size=""1"" face=""Verdana"">" & Temp1 & "</font></TD></TR>")
				End If
				cnum = cnum + 1
			Next j
			' Closes the division 2 table. Nothing follows it in this routine, so any closing
			' markup for the page must come from the caller.
			PrintLine(4, "</TABLE>")
			
		End If
	End Sub
End Module
