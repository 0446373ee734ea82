' Builds the league's HTML pages and shows progress on a popup window. CreateWebPages is the
' driver: it pauses the power-bar timer and sizes the progress bar from the number of scored
' games, plus players when player pages are wanted. It then calls the team, schedule, standings
' and player report writers with the "\Website\" folder and "images/" paths. CreateStandingsReport
' writes one HTML file per conference through VB file number 4 and adds one step to the shared
' iIncrements counter per page. At the end the driver sets iIncrements to iProgress, so the bar
' finishes full however many steps were counted.
Option Strict Off
Option Explicit On
Partial Module modReports
	
	''' <summary>
	''' Set from CreateWebPages' argument; it decides whether player pages are written and whether
	''' PlayerList.Count is added to the progress total.
	''' </summary>
	Private IncludePlayerPages As Boolean
	''' <summary>
	''' Each of these arrays has 18 slots, indices 0 to 17, because VB array bounds are inclusive.
	''' </summary>
	Private GetID(17) As Short
	Private GetWins(17) As Short
	Private GetLosses(17) As Short
	Private GetPct(17) As Double
	Private GetGB(17) As Double
	
	''' <summary>
	''' Generates all site pages in one pass; bType True also writes player pages. The popup is
	''' shown and closed here, and the power-bar timer is off in between.
	''' </summary>
	Public Sub CreateWebPages(ByRef bType As Boolean)
		' Timer1 stays disabled during generation and is re-enabled only after the popup closes.
		frmPowerBar.Timer1.Enabled = False
		
		IncludePlayerPages = bType
		Dim i As Short
		Dim Counter As Short
		
		Dim j As Short
		Dim GameObj As clsSchedule
		
		' i starts at 1, so the progress total is one more than the number of scored games counted
		' below.
		i = 1
		'~~~~~~~~~~~ Get todays date - so I know when to stop working ~~~~
		If League.GameDate >= 197 And League.GameDate <= 338 Then
			' Days run from the day after the last HTML export through day 338. Days before 197
			' are skipped, and day 197 maps to ScheduleList(1); for example, day 200 reads
			' ScheduleList(4).
			For Counter = League.LastHTML + 1 To 338
				If Counter >= 197 Then
					For j = 1 To ScheduleList(Counter - 196).Count
						GameObj = ScheduleList(Counter - 196).Item(j)
						' A game counts only when its home score is above zero, so 0-0 or unplayed
						' games add no progress steps.
						If GameObj.HomeScore > 0 Then
							i = i + 1
						End If
						'UPGRADE_NOTE: Object GameObj may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
						GameObj = Nothing
					Next j
				End If
			Next Counter
		End If
		
		With frmPopup
			.Show()
			
			'UPGRADE_WARNING: Couldn't resolve default property of object frmPopup.imgProgressBar.Width. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			.imgProgressBar.Width = 0
			'UPGRADE_WARNING: Couldn't resolve default property of object frmPopup.imgProgressBar.Visible. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			.imgProgressBar.Visible = True
			If Not IncludePlayerPages Then
				' Example: 10 scored games give i = 11 and iProgress = 2026; with 600 players and
				' player pages wanted it is 2626.
				iProgress = 2015 + i
			Else
				iProgress = 2015 + i + PlayerList.Count
			End If
			iIncrements = 0
			'UPGRADE_WARNING: Couldn't resolve default property of object frmPopup.labMessage.Text. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			.labMessage.Text = "Creating HTML"
			
			' Lets the popup paint its message and empty bar before the long report loop blocks
			' the UI thread.
			System.Windows.Forms.Application.DoEvents()
		End With
		
		
		' Every team of the league, by its position in TeamList.
		For Counter = 1 To TeamList.Count
			'UPGRADE_WARNING: Microsoft.VisualBasic.CheckState has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="42DC810D-BFC5-41F3-8C40-DFDD53EC3D39"'
			If frmCommishOffice.chkHumanOnly.CheckState = System.Windows.Forms.CheckState.Checked Then
				' With the human-only box ticked, only human-owned teams get the six team pages.
				If TeamList.Item(Counter).HumanOwned Then
					' The first five reports take the team's position in TeamList, while the
					' schedule report is given the team's TeamID.
					CreateTeamRosterReport(Counter, "\Website\", "images/", "images/", "images/")
					CreateTeamRatingsReport(Counter, "\Website\", "images/", "images/", "images/")
					CreateTeamDepthReport(Counter, "\Website\", "images/", "images/", "images/")
					CreateTeamStatsReport(Counter, "\Website\", "images/", "images/", "images/")
					CreateTeamInfoReport(Counter, "\Website\", "images/", "images/", "images/")
					'UPGRADE_WARNING: Couldn't resolve default property of object TeamList().TeamID. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
					CreateTeamScheduleReport(TeamList.Item(Counter).TeamID, "\Website\", "images/", "images/", "images/")
				End If
			Else
				CreateTeamRosterReport(Counter, "\Website\", "images/", "images/", "images/")
				CreateTeamRatingsReport(Counter, "\Website\", "images/", "images/", "images/")
				CreateTeamDepthReport(Counter, "\Website\", "images/", "images/", "images/")
				CreateTeamStatsReport(Counter, "\Website\", "images/", "images/", "images/")
				CreateTeamInfoReport(Counter, "\Website\", "images/", "images/", "images/")
				'UPGRADE_WARNING: Couldn't resolve default property of object TeamList().TeamID. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				CreateTeamScheduleReport(TeamList.Item(Counter).TeamID, "\Website\", "images/", "images/", "images/")
			End If
		Next Counter
		
		'UPGRADE_WARNING: Microsoft.VisualBasic.CheckState has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="42DC810D-BFC5-41F3-8C40-DFDD53EC3D39"'
		If frmCommishOffice.chkBoxScore2.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			' The league schedule page is written only when the box-score option is unticked and
			' the game date is in days 197 to 338.
			If League.GameDate >= 197 And League.GameDate <= 338 Then
				CreateScheduleReport("\Website\", "images/", "images/")
			End If
		End If
		'UPGRADE_WARNING: Microsoft.VisualBasic.CheckState has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="42DC810D-BFC5-41F3-8C40-DFDD53EC3D39"'
		If frmCommishOffice.chkHumanOnly.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			' Called only when human-only is unticked, so CreateStandingsReport's own human-only
			' filter writes every conference on this path.
			CreateStandingsReport("\Website\", "images/", "images/")
		End If
		
		
		If IncludePlayerPages Then
			CreatePlayerReport("\Website\", "images/", "images/", "")
		End If
		' Forces the counter to the full total so the bar ends complete even if fewer steps were
		' counted.
		iIncrements = iProgress
		frmPopup.MoveBar()
		
		frmPopup.Close()
		frmPowerBar.Timer1.Enabled = True
	End Sub
	
	
	
	
	
	''' <summary>
	''' Writes one &lt;ConfAbbrev&gt;Standings.html file per conference. Empty arguments fall back
	''' to "\HTML\", the league logo path and a relative images path. Because the arguments are
	''' ByRef, a filled-in default also changes the caller's variable and stays in place for later
	''' conferences.
	''' </summary>
	Public Sub CreateStandingsReport(Optional ByRef sPath As String = "", Optional ByRef sImage As String = "", Optional ByRef sLogo As String = "")
		Dim Counter As Short
		Dim k As Short
		Dim TempString As String
		Dim bSquelch As Boolean
		
		For Counter = 1 To ConferenceList.Count
			'UPGRADE_WARNING: Microsoft.VisualBasic.CheckState has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="42DC810D-BFC5-41F3-8C40-DFDD53EC3D39"'
			If frmCommishOffice.chkHumanOnly.CheckState = System.Windows.Forms.CheckState.Checked Then
				' With human-only ticked, a conference is written only if at least one of its
				' teams is human-owned.
				bSquelch = False
				For k = 1 To ConferenceList.Item(Counter).NumTeams
					If TeamList.Item(ConferenceList.Item(Counter).GetTeams(k)).HumanOwned Then bSquelch = True
				Next k
			Else
				bSquelch = True
			End If
			If bSquelch Then
				If sPath = "" Then sPath = "\HTML\"
				If sLogo = "" Then sLogo = League.GetLogoPath
				If sImage = "" Then sImage = "../../../HTML/images/"
				
				'UPGRADE_WARNING: Dir has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="9B7D5ADD-D8FE-4819-A36C-6DEC3998FF6C"'
				TempString = Dir(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & sPath, Microsoft.VisualBasic.FileAttribute.Directory)
				' Dir with the Directory attribute returns an empty string when the folder does
				' not exist. MkDir then creates only the last folder, so the saves\<save name>
				' folder must already exist.
				If TempString = "" Then
					MkDir(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & sPath)
				End If
				
				' Output mode replaces any earlier standings file for this conference.
				FileOpen(4, My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & sPath & ConferenceList.Item(Counter).GetConfAbbrev & "Standings.html", OpenMode.Output)
				PrintLine(4, "<html>")
				PrintLine(4, "<head>")
				PrintLine(4, "<title>" & League.SeasonID & " " & ConferenceList.Item(Counter).GetConfName & " Standings</title>")
				PrintLine(4, "</head>")
				PrintLine(4, "<body>")
				PrintLine(4, "<table width=""795"" border=""0"">")
				PrintLine(4, "  <tr>")
				PrintLine(4, "    <td height=""89"" width=""125"">")
				PrintLine(4, "    </td>")
				PrintLine(4, "    <td height=""89"" width=""670"">")
				PrintLine(4, "      <div align=""center""><img src=""" & sImage & "htmlbanner.jpg"" width=""670"" height=""89""></div>")
				PrintLine(4, "    </td>")
				PrintLine(4, "  </tr>")
				PrintLine(4, "</table>")
				PrintLine(4, "<table width=""795"" border=""0"">")
				PrintLine(4, "  <tr>")
				PrintLine(4, "    <td width=""75"">")
				' The same conference logo appears on both sides of the title.
				PrintLine(4, "      <div align=""center""><img src=""" & sLogo & ConferenceList.Item(Counter).GetLogoPath & """ width=""125"" height=""125""></div>")
				PrintLine(4, "    </td>")
				PrintLine(4, "    <td width=""645"">")
				PrintLine(4, "      <div align=""center""><font face=""Slicker"" size=""5"">" & League.SeasonID & " " & ConferenceList.Item(Counter).GetConfName & " Standings</font></div>")
				PrintLine(4, "    </td>")
				PrintLine(4, "    <td width=""75"">")
				PrintLine(4, "      <div align=""center""><img src=""" & sLogo & ConferenceList.Item(Counter).GetLogoPath & """ width=""125"" height=""125""></div>")
				PrintLine(4, "    </td>")
				PrintLine(4, "  </tr>")
				PrintLine(4, "</table>")
				PrintLine(4, "<br>")
				
				'Create a table for the Teams
				CBStandingsEmail(Counter)
				
				' CBStandingsEmail(Counter) runs between the header and this footer while file 4
				' is still open.
				PrintLine(4, "<br>")
				PrintLine(4, "<table width=""795"" border=""0"">")
				PrintLine(4, "  <table bgcolor=""#FFFFFF"">")
				PrintLine(4, "    <td width=""795"">")
				PrintLine(4, "      <img src =""html-footer.gif"" width=""309"" height=""24""></div>")
				PrintLine(4, "    </td>")
				PrintLine(4, "  </tr>")
				PrintLine(4, "</table>")
				PrintLine(4, "</body>")
				
				PrintLine(4)
				PrintLine(4, "</html>")
				
				FileClose(4)
				
				' One progress step per conference page written; skipped conferences add nothing.
				iIncrements = iIncrements + 1
				
				frmPopup.MoveBar()
				
			End If
		Next Counter
	End Sub
End Module
