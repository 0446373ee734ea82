' Writes one team's depth chart as an HTML page in the current save's folder, filling in default
' output, image and logo paths when the caller passes empty strings. The page has a header table
' with the banner, the team logo, a title line showing the team's rank and record, a colour bar
' and links to the team's other pages. OutputDepthChart and OutputInjuries then run while file
' number 4 is still open, before the footer table is written. Once the file is closed, the shared
' progress counter is advanced and the popup's bar is moved.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module modReports
	
	Public Sub CreateTeamDepthReport(ByRef iTeam As Short, Optional ByRef sPath As String = "", Optional ByRef sImage As String = "", Optional ByRef sLogo As String = "", Optional ByRef sBanner As String = "")
		
        ' The parameters are ByRef, so each default written here also changes the caller's
        ' variable.
        If sLogo = "" Then
            sLogo = League.GetLogoPath
        End If
        If sPath = "" Then
            sPath = "\HTML\"
        End If
        If sImage = "" Then
            sImage = "../../../HTML/images/"
        End If

        ' Dir with FileAttribute.Directory returns an empty string when the output folder is
        ' missing. MkDir then creates only that last level, so the save's own folder under saves
        ' must already exist.
        Dim sFolder As String = Dir(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & sPath, FileAttribute.Directory)
		
		If sFolder = "" Then
            MkDir(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & sPath)
		End If
		
		'Create Depth Page
		FileOpen(4, My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & sPath & TeamList.Item(iTeam).GetTeamAbbrev & "_Depth.html", OpenMode.Output)
		
		' Every PrintLine up to FileClose goes to file number 4. That file was just opened in
		' Output mode, so an older page with the same name is replaced.
		PrintLine(4, "<html>")
		PrintLine(4)
		PrintLine(4, "<head>")
		' The title joins League.SeasonID and the school name, with a space between them.
		PrintLine(4, "<title>" & League.SeasonID & " " & TeamList.Item(iTeam).GetSchoolName & " Depth Chart</title>")
		PrintLine(4, "<meta http-equiv=""Content-Type"" content=""text/html; charset=windows-1252"">")
		PrintLine(4, "</head>")
		PrintLine(4)
		PrintLine(4, "<body>")
		PrintLine(4)
		PrintLine(4, "<table width=""795"" border=""0"">")
		
		'Header
		PrintLine(4, " <tr>")
		PrintLine(4, "    <td height=""89"" width=""125"">")
		PrintLine(4, "    </td>")
		PrintLine(4, "    <td height=""89"" width=""670"">")
        ' The default sImage is a relative path that climbs three levels from the page's folder to
        ' reach the shared images directory.
        PrintLine(4, "      <div align=""center""><img src=""" & sImage & "htmlbanner.jpg"" width=""670"" height=""89""></div>")
		PrintLine(4, "    </td>")
		PrintLine(4, "  </tr>")
		PrintLine(4, "  <tr>")
		PrintLine(4, "    <td height=""63"" width=""125"">")
        ' The logo source is the sLogo prefix followed by the team's own logo path. With the
        ' defaults, that prefix comes from League.GetLogoPath.
        PrintLine(4, "      <div align=""center""><img src=""" & sLogo & TeamList.Item(iTeam).GetLogoPath & """ width=""125"" height=""125""></div>")
		PrintLine(4, "    </td>")
		PrintLine(4, "    <td height=""63"" width=""670"">")
		PrintLine(4, "      <table width=""100%"" border=""0"">")
		PrintLine(4, "        <tr>")
        ' A rank of 0 leaves out the "#" prefix. A team ranked 5 with a 7-2 record and 4-1 in
        ' conference shows "#5 School Mascot 7-2 (4-1)", while an unranked team shows the same
        ' text without "#5 ".
        If TeamList.Item(iTeam).Rank = 0 Then
            PrintLine(4, "          <td height=""35""><font size=""5""><b><font face=""Verdana"" color=""#000000"">" & TeamList.Item(iTeam).GetSchoolName & " " & TeamList.Item(iTeam).GetMascotName & " " & TeamList.Item(iTeam).Wins & "-" & TeamList.Item(iTeam).Losses & " (" & TeamList.Item(iTeam).ConfWins & "-" & TeamList.Item(iTeam).ConfLosses & ")</font></b></td>")
        Else
            PrintLine(4, "          <td height=""35""><font size=""5""><b><font face=""Verdana"" color=""#000000"">#" & TeamList.Item(iTeam).Rank & " " & TeamList.Item(iTeam).GetSchoolName & " " & TeamList.Item(iTeam).GetMascotName & " " & TeamList.Item(iTeam).Wins & "-" & TeamList.Item(iTeam).Losses & " (" & TeamList.Item(iTeam).ConfWins & "-" & TeamList.Item(iTeam).ConfLosses & ")</font></b></td>")
        End If
		PrintLine(4, "        </tr>")
		' The thin spacer row is painted in the team's primary colour, which GetHTMLColor converts
		' into the value for the bgcolor attribute.
		PrintLine(4, "        <tr bgcolor=" & GetHTMLColor(TeamList.Item(iTeam).PrimeColor) & ">")
		PrintLine(4, "          <td height=""15"">&nbsp;</td>")
		PrintLine(4, "        </tr>")
		PrintLine(4, "        <tr>")
		PrintLine(4, "          <td height=""2"">")
		PrintLine(4, "            <table width=""100%"" border=""0"">")
		PrintLine(4, "              <tr>")
		PrintLine(4, "                <td height=""10"" width=""19%"">")
        ' sBanner is reused for each navigation link, so any value passed in is ignored. Because
        ' it is ByRef, the caller's variable ends up holding the schedule link.
        sBanner = TeamList.Item(iTeam).GetTeamAbbrev & "_Info.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sBanner & "><font face=""Verdana"" size=""1"" color=""#808080"">Team Information </font></a></div>")
        PrintLine(4, "                </td>")
        PrintLine(4, "                <td height=""10"" width=""13%"">")
        sBanner = TeamList.Item(iTeam).GetTeamAbbrev & "_Roster.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sBanner & "><font face=""Verdana"" size=""1"" color=""#808080"">Team Roster </font></a></div>")
        PrintLine(4, "                </td>")
        PrintLine(4, "                <td height=""10"" width=""14%"">")
        sBanner = TeamList.Item(iTeam).GetTeamAbbrev & "_Ratings.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sBanner & "><font face=""Verdana"" size=""1"" color=""#808080"">Player Ratings </font></a></div>")
        PrintLine(4, "                </td>")
        PrintLine(4, "                <td height=""10"" width=""12%"">")
        sBanner = TeamList.Item(iTeam).GetTeamAbbrev & "_Depth.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sBanner & "><font face=""Verdana"" size=""1"" color=""#808080"">Depth Chart </font></a></div>")
        PrintLine(4, "                </td>")
        PrintLine(4, "                <td height=""10"" width=""12%"">")
        sBanner = TeamList.Item(iTeam).GetTeamAbbrev & "_Stats.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sBanner & "><font face=""Verdana"" size=""1"" color=""#808080"">Player Stats </font></a></div>")
		PrintLine(4, "                </td>")
        PrintLine(4, "                <td height=""10"" width=""14%"">")
        sBanner = TeamList.Item(iTeam).GetTeamAbbrev & "_Schedule.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sBanner & "><font face=""Verdana"" size=""1"" color=""#808080"">Team Schedule </font></a></div>")
        PrintLine(4, "                </td>")
        PrintLine(4, "              </tr>")
		PrintLine(4, "            </table>")
		PrintLine(4, "          </td>")
		PrintLine(4, "        </tr>")
		PrintLine(4, "        <tr>")
		PrintLine(4, "          <td height=""35"">&nbsp;</td>")
		PrintLine(4, "        </tr>")
		PrintLine(4, "      </table>")
		PrintLine(4, "    </td>")
		PrintLine(4, "  </tr>")
		PrintLine(4, "</table>")
		
		
		' These two calls come after the header table and before the footer, while file 4 is still
		' open.
		OutputDepthChart(iTeam)
		OutputInjuries(iTeam)
		
		PrintLine(4, "<br>")
		PrintLine(4, "<table width=""795"" border=""0"">")
		' The footer bar repeats the team's primary colour from the header.
		PrintLine(4, "  <table bgcolor=" & GetHTMLColor(TeamList.Item(iTeam).PrimeColor) & ">")
		PrintLine(4, "    <td width=""795"">")
		PrintLine(4, "      <img src =""html-footer.gif"" width=""309"" height=""24""></div>")
		PrintLine(4, "    </td>")
		PrintLine(4, "  </tr>")
		PrintLine(4, "</table>")
		PrintLine(4, "</body>")
		PrintLine(4)
		PrintLine(4, "</html>")
		
		' The file is closed before the progress step, so file number 4 is free again when the
		' next report is created.
		FileClose(4)
		
		' iIncrements counts finished reports, and MoveBar is called after each page is written.
		iIncrements = iIncrements + 1
		frmPopup.MoveBar()
		
	End Sub
	
	
End Module
