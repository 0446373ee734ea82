' Generates a static HTML player card for each player in PlayerList and writes each one to its own
' file, named by the player's UniquePID, in an HTML folder under the current save. Each page
' combines in-memory data with archived rows. The in-memory data comes from PlayerList, TeamList,
' CurrentStatsList and Tourn1StatsList to Tourn3StatsList, all read at the same position r as the
' player. The archived rows are queried per player from the Awards, SeasonStats and PlayoffStats
' tables of saves\working.cbb. Pages are written one after another through file number 4, which is
' opened and closed for each player, and working.cbb is reopened and closed around every query. A
' checkbox on frmCommishOffice can limit output to players on human-owned teams, and each written
' page raises iIncrements before frmPopup.MoveBar is called.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.ControlChars

Partial Module modReports

	''' <summary>
	''' Any empty path argument gets a default, and because the parameters are ByRef the default is
	''' written back into the caller's variable. sPath is a folder relative to the save and carries
	''' leading and trailing backslashes. sImage and sLogo are URL prefixes placed directly in front
	''' of file names inside img tags, so each needs its own trailing slash.
	''' </summary>
	Public Sub CreatePlayerReport(Optional ByRef sPath As String = "", Optional ByRef sImage As String = "", Optional ByRef sLogo As String = "", Optional ByRef sBanner As String = "")
		'Build the html files
		Dim db As DAO.Database
		Dim dbPath As String
		' Position in PlayerList. The same value indexes CurrentStatsList and the three tournament
		' lists, so those lists must line up with PlayerList entry for entry.
		Dim r As Short
		' Refers to one entry of a stats list while that entry's row is printed, and is set back
		' to Nothing afterwards.
		Dim CurrStats As clsStat
		' Games divisor for archived rows, taken from the G column and raised to 1 when it is 0.
		Dim ps As Short
		' Team of the current player. A value of 0 or less means no team, which selects the league
		' logo, black header bands and no per-game values in the header.
		Dim iTeamID As Short
		Dim bShowPlayer As Boolean
		' Reused for three separate queries per player. Each query opens working.cbb afresh, and
		' both the recordset and the database are closed before the next section starts.
		Dim rst As DAO.Recordset
		Dim db2 As DAO.Database
		' Team color read from PrimeColor each time a header band is drawn and passed through
		' GetHTMLColor.
		Dim iColor As Integer
		
		' An empty logo prefix is replaced by League.GetLogoPath, which is then placed in front of
		' every team or league logo file name on every page.
		If sLogo = "" Then
			sLogo = League.GetLogoPath
		End If
		
		If sPath = "" Then
			' Example: for a save whose GetSaveName is Dynasty, the pages land in <app
			' folder>\saves\Dynasty\HTML\.
			sPath = "\HTML\"
		End If
		
		
		If sImage = "" Then
			' The browser resolves this relative URL against the page's own location, not the app
			' folder. A caller that changes sPath to a deeper or shallower folder therefore
			' changes where this prefix points.
			sImage = "../../../HTML/images/" 
		End If
		
		' Dir with FileAttribute.Directory returns an empty string when the folder is absent, so
		' MkDir runs only when needed. The folder must exist before FileOpen in Output mode tries
		' to create the first page.
		If Dir(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName() & sPath, FileAttribute.Directory) = "" Then
			MkDir(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName() & sPath)
		End If
		
		' The commissioner file is opened shared and writable, and the handle stays open for the
		' whole loop.
		dbPath = My.Application.Info.DirectoryPath & "/saves/commish.coa"
		db = DAODBEngine_definst.OpenDatabase(dbPath, False, False, ";pwd=YOUR_DB_PASSWORD")
		
		
		
		' One pass per player. A player excluded by the filter below gets no file and does not
		' advance the progress count.
		For r = 1 To PlayerList.Count
			
			' Every player starts visible; only the human-only filter can hide one.
			bShowPlayer = True
			
			' With the box checked, a player is kept only when TeamID is above 0 and that team's
			' HumanOwned flag is set. Example: a player with TeamID 5, whose team has HumanOwned
			' False, gets bShowPlayer False, so no page is written for that player.
			If frmCommishOffice.chkHumanOnly.CheckState = CheckState.Checked Then
				If PlayerList.ITem(r).TeamID > 0 Then
					If TeamList.Item(PlayerList.ITem(r).TeamID).HumanOwned = False Then
						bShowPlayer = False
					End If
				Else
					' A TeamID of 0 or below has no team to check, so such a player is dropped
					' whenever the filter is on.
					bShowPlayer = False
				End If
			End If
			
			If bShowPlayer = True Then
				
				' Output mode creates the file or truncates an existing one, so rerunning the
				' report replaces each page instead of appending to it. Example: UniquePID 1234
				' writes ...\HTML\1234.html.
				FileOpen(4, My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName() & sPath & PlayerList.ITem(r).UniquePID & ".html", OpenMode.Output)
				' Cached once per player for the many team-dependent branches that follow.
				iTeamID = PlayerList.ITem(r).TeamID
				
				' The page is a fixed layout of nested tables. It starts with a banner row and a
				' header row holding the logo, the name line and the per-game averages. Then come
				' the Career Awards, Career Stats and Career Stats - Playoffs blocks.
				PrintLine(4, "<html>")
				PrintLine(4)
				PrintLine(4, "<head>")
				PrintLine(4, "<title> Player Card - " & PlayerList.ITem(r).GetFirstName() & " " & PlayerList.ITem(r).GetLastName() & "</title>")
				PrintLine(4, "<meta http-equiv=""Content-Type"" content=""text/html; charset=windows-1252"">")
				PrintLine(4, "</head>")
				PrintLine(4)
				PrintLine(4, "<body>")
				PrintLine(4)
				' Outer table, 795 pixels wide: a 125-pixel column for the logo and a 670-pixel
				' column for the banner and player details.
				PrintLine(4, "<table width=""795"" border=""0"">")
				PrintLine(4, " <tr>")
				PrintLine(4, "    <td height=""89"" width=""125"">")
				PrintLine(4, "    </td>")
				PrintLine(4, "    <td height=""89"" width=""670"">")
				' The banner file name is fixed as htmlbanner.jpg; only its folder comes from
				' sImage.
				PrintLine(4, "      <div align=""center""><img src=""" & sImage & "htmlbanner.jpg"" width=""670"" height=""89""></div>")
				PrintLine(4, "    </td>")
				PrintLine(4, "  </tr>")
				PrintLine(4, "  <tr>")
				PrintLine(4, "    <td height=""63"" width=""125"">")
				
				' A player on a team shows that team's logo, and anyone else shows the league
				' logo; both file names are appended to sLogo. TeamList is indexed with TeamID
				' directly, so TeamID is used as a position in TeamList.
				If iTeamID > 0 Then
					PrintLine(4, "      <div align=""center""><img src=""" & sLogo & TeamList.ITem(iTeamID).GetLogoPath() & """ width=""125"" height=""125""></div>")
				Else
					PrintLine(4, "      <div align=""center""><img src=""" & sLogo & League.GetLeagueLogoPath() & """ width=""125"" height=""125""></div>")
				End If
				
				PrintLine(4, "    </td>")
				
				' The right-hand cell of the second outer row holds two stacked tables: first the
				' name and team lines, then the per-game averages.
				PrintLine(4, "    <td height=""92"" width=""670"">")
				PrintLine(4, "      <table width=""100%"" border=""0"">")
				PrintLine(4, "        <tr>")
				' The headline reads like "#23 First Last - " followed by the text that
				' ConvertPosition returns for Position.
				PrintLine(4, "          <td height=""35""><font size=""5""><b><font face=""Verdana"" color=""#000000"">#" & PlayerList.ITem(r).JerseyNum & " " & PlayerList.ITem(r).GetFirstName() & " " & PlayerList.ITem(r).GetLastName() & " - " & ConvertPosition(PlayerList.ITem(r).Position) & "</font></b></td>")
				PrintLine(4, "        </tr>")
				
				' The band behind the team line takes the team's PrimeColor through GetHTMLColor,
				' and a player without a team gets black. The same rule repeats for each later
				' section header, reading PrimeColor again each time.
				If iTeamID > 0 Then
					iColor = TeamList.ITem(iTeamID).PrimeColor
					PrintLine(4, "        <tr bgcolor=" & GetHTMLColor(iColor) & ">")
				Else
					PrintLine(4, "        <tr bgcolor=""#000000"">")
				End If
				
				
				' A player of one of the league's teams prints its upper-cased school and mascot, any
				' other FREE AGENT.
				If PlayerList.ITem(r).TeamID > 0 And PlayerList.ITem(r).TeamID <= TeamList.Count Then
					' School and mascot are upper-cased on one line. The trailing <br> puts the
					' physical details on the next line of the same cell.
					PrintLine(4, "          <td height=""15""><font size=""2""><b><font face=""Verdana"" color=""#FFFFFF"">" & UCase(TeamList.ITem(PlayerList.ITem(r).TeamID).GetSchoolName()) & " " & UCase(TeamList.ITem(PlayerList.ITem(r).TeamID).GetMascotName()) & "<br>")
				Else
					PrintLine(4, "          <td height=""15""><font size=""2""><b><font face=""Verdana"" color=""#FFFFFF"">FREE AGENT<br>")
				End If
				
				
				
				
				
				' Both branches print the height from GetDisplayHeight, the weight in pounds, Age,
				' and experience through ConvertFullYear. Only the trailing label differs: a
				' scholarship player ends with (ON SCHOLARSHIP) and anyone else with (Walkon).
				If PlayerList.ITem(r).Scholarship = True Then
					PrintLine(4, "" & PlayerList.ITem(r).GetDisplayHeight() & " - " & PlayerList.ITem(r).Weight & " lbs. - " & PlayerList.ITem(r).Age & " years old - " & ConvertFullYear(PlayerList.ITem(r).Experience) & " years exp. - (ON SCHOLARSHIP)</b></font></td>")
				Else
					PrintLine(4, "" & PlayerList.ITem(r).GetDisplayHeight() & " - " & PlayerList.ITem(r).Weight & " lbs. - " & PlayerList.ITem(r).Age & " years old - " & ConvertFullYear(PlayerList.ITem(r).Experience) & " years exp. - (Walkon)</b></font></td>")
				End If
				
				
				PrintLine(4, "        </tr>")
				PrintLine(4, "      </table>")
				' The second inner table has a label row and a value row for five per-game
				' averages.
				PrintLine(4, "      <table width=""100%"" border=""0"">")
				PrintLine(4, "        <tr>")
				PrintLine(4, "          <td>")
				' The labels PPG, RPG, APG, BPG and SPG appear in the same order as the values
				' written below them.
				PrintLine(4, "            <div align=""center""><font face=""Verdana"" size=""3""><b>PPG</b></font></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td>")
				PrintLine(4, "            <div align=""center""><font face=""Verdana"" size=""3""><b>RPG</b></font></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td>")
				PrintLine(4, "            <div align=""center""><font face=""Verdana"" size=""3""><b>APG</b></font></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td>")
				PrintLine(4, "            <div align=""center""><font face=""Verdana"" size=""3""><b>BPG</b></font></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td>")
				PrintLine(4, "            <div align=""center""><font face=""Verdana"" size=""3""><b>SPG</b></font></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "        </tr>")
				PrintLine(4, "        <tr>")
				PrintLine(4, "          <td>")
				
				' The values come from CurrentStatsList at position r, not from the player object,
				' and are printed only for a player with a team. The "0.0" format rounds to one
				' decimal, so 17.456 prints as 17.5.
				If iTeamID > 0 Then
					PrintLine(4, "            <div align=""center""><font face=""Verdana"" size=""4""><b>" & Format(CurrentStatsList.Item(r).PPG, "0.0") & "</b></font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""center""><font face=""Verdana"" size=""4""><b>" & Format(CurrentStatsList.Item(r).RPG, "0.0") & "</b></font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""center""><font face=""Verdana"" size=""4""><b>" & Format(CurrentStatsList.Item(r).APG, "0.0") & "</b></font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""center""><font face=""Verdana"" size=""4""><b>" & Format(CurrentStatsList.Item(r).BPG, "0.0") & "</b></font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""center""><font face=""Verdana"" size=""4""><b>" & Format(CurrentStatsList.Item(r).SPG, "0.0") & "</b></font></div>")
					PrintLine(4, "          </td>")
				End If
				
				
				PrintLine(4, "        </tr>")
				PrintLine(4, "      </table>")
				PrintLine(4, "    </td>")
				PrintLine(4, "  </tr>")
				PrintLine(4, "</table>")
				PrintLine(4, "<br>")
				PrintLine(4, "<br>")
				
				' The Career Awards block is 675 pixels wide, narrower than the 795-pixel tables
				' around it.
				PrintLine(4, "<table border=0 style=""border-collapse: collapse"" bordercolor=""#111111"" cellpadding=""0"" cellspacing=""0"" width=675>")
				
				If iTeamID > 0 Then
					iColor = TeamList.ITem(iTeamID).PrimeColor
					PrintLine(4, "  <tr bgcolor=" & GetHTMLColor(iColor) & ">")
				Else
					PrintLine(4, "  <tr bgcolor=""#000000"">")
				End If
				
				PrintLine(4, "    <td align=center height=""7"">")
				' Section headings use white bold Verdana on the team-colored or black band.
				PrintLine(4, "      <div align=""left""><font size=""1""><b> <font face=""Verdana"" color=""#FFFFFF"" size=""2"">Career Awards</font></b></font></div>")
				PrintLine(4, "    </td>")
				PrintLine(4, "  </tr>")
				PrintLine(4, "  <tr>")
				PrintLine(4, "    <td align=center height=""4"">")
				PrintLine(4, "      <div align=""left"">")
				PrintLine(4, "        <table width=""100%"" border=""0"">")
				PrintLine(4, "          <tr>")
				PrintLine(4, "            <td height=""9""><font face=""Verdana"" size=""1""><font size=""2"">")
				
				' Options True requests exclusive use and ReadOnly True blocks writes. This handle
				' is closed as soon as the awards are listed, before the stats section opens the
				' same file again.
				db2 = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, True)
				' Awards are matched on the player's UniquePID and listed newest season first.
				' Example: rows (2, MVP) and (3, All-Conference) print as "3 - All-Conference" and
				' then "2 - MVP".
				rst = db2.OpenRecordset("SELECT Season, AwardName FROM Awards Where PlayerID = " & PlayerList.ITem(r).UniquePID & " ORDER BY Season Desc")
				
				' When no rows match, the loop body never runs and the awards cell stays empty.
				Do While rst.EOF <> True
					' In VB, + binds tighter than &. So " - ", the award name and "<br>" are
					' joined first, and the season is then prefixed with &.
					PrintLine(4, " " & rst.Fields("Season").Value & " - " + rst.Fields("AwardName").Value + "<br>")
					' Without MoveNext the loop would never reach EOF.
					rst.MoveNext()
				Loop 
				
				' The recordset is closed before its database so that the working file is fully
				' released.
				rst.Close()
				db2.Close()
				
				' Closes the two font tags opened before the award lines, and the cell that holds
				' them.
				PrintLine(4, "             </font></font></td>")
				PrintLine(4, "          </tr>")
				PrintLine(4, "        </table>")
				PrintLine(4, "      </div>")
				PrintLine(4, "    </td>")
				PrintLine(4, "  </tr>")
				PrintLine(4, "</table>")
				PrintLine(4, "<br>")
				
				' The Career Stats block is a header band followed by a 19-column table.
				PrintLine(4, "<table width=""795"" border=""0"">")
				
				' Same color rule as the header: team PrimeColor, or black for a player without a
				' team.
				If iTeamID > 0 Then
					iColor = TeamList.ITem(iTeamID).PrimeColor
					PrintLine(4, "  <tr bgcolor=" & GetHTMLColor(iColor) & ">")
				Else
					PrintLine(4, "  <tr bgcolor=""#000000"">")
				End If
				
				
				PrintLine(4, "    <td align=center height=""7"">")
				PrintLine(4, "      <div align=""left""><font size=""1""><b><font face=""Verdana"" color=""#FFFFFF"" size=""2"">Career Stats</font></b></font></div>")
				PrintLine(4, "    </td>")
				PrintLine(4, "  </tr>")
				PrintLine(4, "  <tr>")
				PrintLine(4, "    <td height=""4"">")
				PrintLine(4, "      <table width=""100%"" border=""0"">")
				' The column order here must match the cell order of every data row below: YR,
				' Team, G, GS, MIN, FG, FG%, 3P, 3P%, FT, FT%, STL, BLK, TO, OFF, DEF, TOT, AST,
				' PTS. Adding or moving a column means editing both header rows and all six row
				' writers together.
				PrintLine(4, "        <tr>")
				PrintLine(4, "          <td width=""4%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">YR</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""15%"">")
				PrintLine(4, "           <div align=""center""><b><font size=""1"">Team</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""4%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">G</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""4%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">GS</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""4%"">")
				PrintLine(4, "           <div align=""center""><b><font size=""1"">MIN</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""7%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">FG</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""5%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">FG%</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""7%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">3P</font></b></div>")
				PrintLine(4, "         </td>")
				PrintLine(4, "          <td width=""5%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">3P%</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""7%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">FT</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""5%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">FT%</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""4%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">STL</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""4%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">BLK</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""4%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">TO</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""4%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">OFF</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""4%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">DEF</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""4%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">TOT</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""4%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">AST</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""5%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">PTS</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "        </tr>")
				
				' The current season comes from memory and is shown first, above the archived
				' rows. It appears only after the player has played, and the G > 0 check also
				' keeps the per-game divisions below from dividing by zero.
				If CurrentStatsList.Item(r).G > 0 Then
					
					
					' The entry is read at position r, the same position used for PlayerList.
					CurrStats = CurrentStatsList.Item(r)
					
					PrintLine(4, "        <tr>")
					PrintLine(4, "          <td>")
					' The row is labeled with League.SeasonID rather than with a stored season
					' value.
					PrintLine(4, "            <div align=""center""><font size=""2"">" & League.SeasonID & "</font></div>")
					PrintLine(4, "          </td>")
					' The team cell shows only the school name. A TeamID of 0 or less leaves a
					' blank cell so the columns stay aligned.
					If PlayerList.ITem(r).TeamID > 0 Then
						PrintLine(4, "          <td><font size=""2"">" & TeamList.ITem(PlayerList.ITem(r).TeamID).GetSchoolName() & "</font></td>")
					Else
						
						PrintLine(4, "          <td> </td>")
					End If
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & CurrStats.G & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & CurrStats.GS & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					' MIN prints MPG, which is already a per-game average, so it is formatted
					' without dividing.
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.MPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					' Made and attempted are turned into per-game figures by dividing season
					' totals by G. Example: FGM 45, FGA 100 and G 10 print as 4.5-10.0.
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.FGM / CurrStats.G, "0.0") & "-" & Format(CurrStats.FGA / CurrStats.G, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					' The ".000" format has no leading digit, so a fraction such as 0.456 prints
					' as .456.
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.FGPct, ".000") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					' 3P and FT follow the same totals-over-G pattern as FG.
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.FG3PM / CurrStats.G, "0.0") & "-" & Format(CurrStats.FG3PA / CurrStats.G, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.FG3PPct, ".000") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.FTM / CurrStats.G, "0.0") & "-" & Format(CurrStats.FTA / CurrStats.G, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.FTPct, ".000") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					' From STL onward, each column is a stored per-game average printed as it is,
					' rounded to one decimal.
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.SPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.BPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.TOPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.ORPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.dRPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.RPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.APG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.PPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "        </tr>")
					
					' Clearing the reference drops only this local handle; the list entry stays in
					' CurrentStatsList.
					CurrStats = Nothing
				End If
				
				' A second exclusive, read-only open of working.cbb, this time for the
				' regular-season history.
				db2 = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, True)
				' The rows are the player's archived seasons, newest SeasonID first and, within
				' one SeasonID, highest Key first. FG, 3P and FT are stored here as totals and
				' divided by G below, while the remaining columns are already per-game.
				rst = db2.OpenRecordset("SELECT  SeasonID, Team, G, GS, MPG, PPG, FGA, FGM, FGPct, FTA, FTM, FTPct, FG3PA, FG3PM, FG3PPCt, APG, RPG, DRPG, ORPG, SPG, BPG, TOPG FROM SeasonStats Where PlayerID = " & PlayerList.ITem(r).UniquePID & " ORDER BY SeasonID Desc, Key Desc")
				
				Do While rst.EOF <> True
					
					' Rows whose Team is the text FA are skipped entirely, so seasons spent
					' without a team leave no line.
					If rst.Fields("Team").Value <> "FA" Then
						
						' G is copied to ps and raised to 1 when it is 0, so a zero-game row
						' divides its totals by 1. Example: G 12 with FGM 60 prints 5.0, and G 0
						' with FGM 0 prints 0.0.
						ps = rst.Fields("G").Value
						If ps = 0 Then
							ps = 1
						End If
						
						PrintLine(4, "        <tr>")
						PrintLine(4, "          <td width=""4%"">")
						' SeasonID is printed exactly as stored, with no formatting.
						PrintLine(4, "            <div align=""center""><font size=""2"">" & rst.Fields("SeasonID").Value & "</font></div>")
						PrintLine(4, "          </td>")
						' Team is taken straight from the stored row, unlike the current-season
						' row, which looks the school up in TeamList.
						PrintLine(4, "          <td width=""15%""><font size=""2"">" + rst.Fields("Team").Value + "</font></td>")
						PrintLine(4, "          <td width=""4%"">")
						' The G cell shows the stored value, not the adjusted ps, so a zero-game
						' row still reads 0.
						PrintLine(4, "            <div align=""right""><font size=""2"">" & rst.Fields("G").Value & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""4%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & rst.Fields("GS").Value & "</font></div>")
						PrintLine(4, "          </td>")
						
						PrintLine(4, "          <td width=""4%"">")
						' MPG is stored per game and only rounded here.
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("MPG").Value, "0.0") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""7%"">")
						' Same made-attempted pattern as the current-season row, but divided by ps
						' instead of G.
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("FGM").Value / ps, "0.0") & "-" & Format(rst.Fields("FGA").Value / ps, "0.0") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""5%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("FGPct").Value, ".000") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""7%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("FG3PM").Value / ps, "0.0") & "-" & Format(rst.Fields("FG3PA").Value / ps, "0.0") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""5%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("FG3PPct").Value, ".000") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""7%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("FTM").Value / ps, "0.0") & "-" & Format(rst.Fields("FTA").Value / ps, "0.0") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""5%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("FTPct").Value, ".000") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""4%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("SPG").Value, "0.0") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""4%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("BPG").Value, "0.0") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""4%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("TOPG").Value, "0.0") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""4%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("ORPG").Value, "0.0") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""4%"">")
						' The query selects DRPG, and DAO matches field names without regard to
						' case. So dRPG finds that column, just as FG3PPct finds FG3PPCt above.
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("dRPG").Value, "0.0") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""4%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("RPG").Value, "0.0") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""4%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("APG").Value, "0.0") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""5%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("PPG").Value, "0.0") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "        </tr>")
						
					End If
					
					' MoveNext also runs for skipped FA rows, so those rows cannot stall the loop.
					rst.MoveNext()
				Loop 
				
				' Closed before the playoff section reopens the same file.
				rst.Close()
				db2.Close()
				
				' Closes the inner table and the Career Stats block.
				PrintLine(4, "      </table>")
				PrintLine(4, "    </td>")
				PrintLine(4, "  </tr>")
				PrintLine(4, "</table>")
				PrintLine(4, "<br>")
				
				' The playoff block repeats the Career Stats layout: a header band, the same 19
				' column labels, rows for the current season, and then the archived PlayoffStats
				' rows.
				PrintLine(4, "<table width=""795"" border=""0"">")
				
				If iTeamID > 0 Then
					iColor = TeamList.ITem(iTeamID).PrimeColor
					PrintLine(4, "  <tr bgcolor=" & GetHTMLColor(iColor) & ">")
				Else
					PrintLine(4, "  <tr bgcolor=""#000000"">")
				End If
				
				
				PrintLine(4, "    <td align=center height=""7"">")
				PrintLine(4, "      <div align=""left""><font size=""1""><b><font face=""Verdana"" color=""#FFFFFF"" size=""2"">Career Stats - Playoffs</font></b></font></div>")
				PrintLine(4, "    </td>")
				PrintLine(4, "  </tr>")
				PrintLine(4, "  <tr>")
				PrintLine(4, "    <td height=""4"">")
				PrintLine(4, "      <table width=""100%"" border=""0"">")
				' These labels must stay in step with both the tournament rows and the
				' PlayoffStats rows below.
				PrintLine(4, "        <tr>")
				PrintLine(4, "          <td width=""4%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">YR</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""15%"">")
				PrintLine(4, "           <div align=""center""><b><font size=""1"">Team</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""4%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">G</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""4%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">GS</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""4%"">")
				PrintLine(4, "           <div align=""center""><b><font size=""1"">MIN</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""7%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">FG</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""5%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">FG%</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""7%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">3P</font></b></div>")
				PrintLine(4, "         </td>")
				PrintLine(4, "          <td width=""5%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">3P%</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""7%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">FT</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""5%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">FT%</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""4%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">STL</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""4%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">BLK</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""4%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">TO</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""4%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">OFF</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""4%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">DEF</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""4%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">TOT</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""4%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">AST</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "          <td width=""5%"">")
				PrintLine(4, "            <div align=""center""><b><font size=""1"">PTS</font></b></div>")
				PrintLine(4, "          </td>")
				PrintLine(4, "        </tr>")
				
				' Up to three current-season rows follow, one each from Tourn1StatsList,
				' Tourn2StatsList and Tourn3StatsList. Each is shown only when its G at position r
				' is above 0, and each is labeled with League.SeasonID. Example: a player with 3
				' games in the first list, none in the second and 2 in the third gets two rows.
				If Tourn1StatsList.Item(r).G > 0 Then
					
					
					' The cells are computed as in the regular-season current row, with totals
					' divided by G and stored averages printed directly.
					CurrStats = Tourn1StatsList.Item(r)
					
					PrintLine(4, "        <tr>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""center""><font size=""2"">" & League.SeasonID & "</font></div>")
					PrintLine(4, "          </td>")
					' A player without a team gets a blank team cell, as in the regular-season
					' row.
					If PlayerList.ITem(r).TeamID > 0 Then
						PrintLine(4, "          <td><font size=""2"">" & TeamList.ITem(PlayerList.ITem(r).TeamID).GetSchoolName() & "</font></td>")
					Else
						
						PrintLine(4, "          <td> </td>")
					End If
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & CurrStats.G & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & CurrStats.GS & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.MPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.FGM / CurrStats.G, "0.0") & "-" & Format(CurrStats.FGA / CurrStats.G, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.FGPct, ".000") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.FG3PM / CurrStats.G, "0.0") & "-" & Format(CurrStats.FG3PA / CurrStats.G, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.FG3PPct, ".000") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.FTM / CurrStats.G, "0.0") & "-" & Format(CurrStats.FTA / CurrStats.G, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.FTPct, ".000") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.SPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.BPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.TOPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.ORPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.dRPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.RPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.APG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.PPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "        </tr>")
					
					CurrStats = Nothing
					
				End If
				
				' Second tournament list, with the same G > 0 guard and the same layout.
				If Tourn2StatsList.Item(r).G > 0 Then
					
					
					' Read at position r, like every other stats list here.
					CurrStats = Tourn2StatsList.Item(r)
					
					PrintLine(4, "        <tr>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""center""><font size=""2"">" & League.SeasonID & "</font></div>")
					PrintLine(4, "          </td>")
					If PlayerList.ITem(r).TeamID > 0 Then
						PrintLine(4, "          <td><font size=""2"">" & TeamList.ITem(PlayerList.ITem(r).TeamID).GetSchoolName() & "</font></td>")
					Else
						
						PrintLine(4, "          <td> </td>")
					End If
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & CurrStats.G & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & CurrStats.GS & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.MPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.FGM / CurrStats.G, "0.0") & "-" & Format(CurrStats.FGA / CurrStats.G, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.FGPct, ".000") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.FG3PM / CurrStats.G, "0.0") & "-" & Format(CurrStats.FG3PA / CurrStats.G, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.FG3PPct, ".000") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.FTM / CurrStats.G, "0.0") & "-" & Format(CurrStats.FTA / CurrStats.G, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.FTPct, ".000") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.SPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.BPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.TOPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.ORPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.dRPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.RPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.APG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.PPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "        </tr>")
					
					CurrStats = Nothing
					
				End If
				
				' Third tournament list, with the same G > 0 guard and the same layout.
				If Tourn3StatsList.Item(r).G > 0 Then
					
					
					CurrStats = Tourn3StatsList.Item(r)
					
					PrintLine(4, "        <tr>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""center""><font size=""2"">" & League.SeasonID & "</font></div>")
					PrintLine(4, "          </td>")
					If PlayerList.ITem(r).TeamID > 0 Then
						PrintLine(4, "          <td><font size=""2"">" & TeamList.ITem(PlayerList.ITem(r).TeamID).GetSchoolName() & "</font></td>")
					Else
						
						PrintLine(4, "          <td> </td>")
					End If
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & CurrStats.G & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & CurrStats.GS & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.MPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.FGM / CurrStats.G, "0.0") & "-" & Format(CurrStats.FGA / CurrStats.G, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.FGPct, ".000") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.FG3PM / CurrStats.G, "0.0") & "-" & Format(CurrStats.FG3PA / CurrStats.G, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.FG3PPct, ".000") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.FTM / CurrStats.G, "0.0") & "-" & Format(CurrStats.FTA / CurrStats.G, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.FTPct, ".000") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.SPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.BPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.TOPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.ORPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.dRPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.RPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.APG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "          <td>")
					PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(CurrStats.PPG, "0.0") & "</font></div>")
					PrintLine(4, "          </td>")
					PrintLine(4, "        </tr>")
					
					CurrStats = Nothing
					
				End If
				
				' Third exclusive, read-only open of working.cbb for this player, this time for
				' the playoff history.
				db2 = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, True)
				' Same columns and ordering as the SeasonStats query, but read from PlayoffStats.
				rst = db2.OpenRecordset("SELECT SeasonID, Team, G, GS, MPG, PPG, FGA, FGM, FGPct, FTA, FTM, FTPct, FG3PA, FG3PM, FG3PPCt, APG, RPG, DRPG, ORPG, SPG, BPG,  TOPG FROM PlayoffStats Where PlayerID = " & PlayerList.ITem(r).UniquePID & " ORDER BY SeasonID Desc, Key Desc")
				
				Do While rst.EOF <> True
					' FA rows are dropped here just as in the regular-season history.
					If rst.Fields("Team").Value <> "FA" Then
						
						' Same zero-games guard as the regular-season history: G of 0 divides by
						' 1.
						ps = rst.Fields("G").Value
						If ps = 0 Then
							ps = 1
						End If
						
						PrintLine(4, "        <tr>")
						PrintLine(4, "          <td width=""4%"">")
						PrintLine(4, "            <div align=""center""><font size=""2"">" & rst.Fields("SeasonID").Value & "</font></div>")
						PrintLine(4, "          </td>")
						' Team name is taken from the stored row, as in the regular-season
						' history.
						PrintLine(4, "          <td width=""15%""><font size=""2"">" + rst.Fields("Team").Value + "</font></td>")
						PrintLine(4, "          <td width=""4%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & rst.Fields("G").Value & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""4%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & rst.Fields("GS").Value & "</font></div>")
						PrintLine(4, "          </td>")
						
						PrintLine(4, "          <td width=""4%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("MPG").Value, "0.0") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""7%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("FGM").Value / ps, "0.0") & "-" & Format(rst.Fields("FGA").Value / ps, "0.0") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""5%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("FGPct").Value, ".000") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""7%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("FG3PM").Value / ps, "0.0") & "-" & Format(rst.Fields("FG3PA").Value / ps, "0.0") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""5%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("FG3PPct").Value, ".000") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""7%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("FTM").Value / ps, "0.0") & "-" & Format(rst.Fields("FTA").Value / ps, "0.0") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""5%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("FTPct").Value, ".000") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""4%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("SPG").Value, "0.0") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""4%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("BPG").Value, "0.0") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""4%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("TOPG").Value, "0.0") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""4%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("ORPG").Value, "0.0") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""4%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("dRPG").Value, "0.0") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""4%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("RPG").Value, "0.0") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""4%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("APG").Value, "0.0") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "          <td width=""5%"">")
						PrintLine(4, "            <div align=""right""><font size=""2"">" & Format(rst.Fields("PPG").Value, "0.0") & "</font></div>")
						PrintLine(4, "          </td>")
						PrintLine(4, "        </tr>")
						
					End If
					
					' Advances past every row, printed or skipped, so the loop reaches EOF.
					rst.MoveNext()
				Loop 
				
				' Closing here, before FileClose, leaves no working.cbb handle open between
				' players.
				rst.Close()
				db2.Close()
				
				' Closes the playoff inner table and its outer block.
				PrintLine(4, "      </table>")
				PrintLine(4, "    </td>")
				PrintLine(4, "  </tr>")
				PrintLine(4, "</table>")
				
				' The body and html tags finish the page.
				PrintLine(4, "</body>")
				PrintLine(4, "</html>")
				' File number 4 must be released here because the next iteration reuses it in
				' FileOpen.
				FileClose(4)
				
				' iIncrements rises only for players whose page was written, so it counts pages
				' rather than entries in PlayerList.
				iIncrements += 1
				frmPopup.MoveBar()
				
			End If
			
		Next r
		
		' The commissioner database is closed once, after every player has been processed.
		db.Close()
		
	End Sub
	
End Module
