' Writes one team's player statistics page as an HTML file in the current save's folder. It fills
' in default paths, makes sure the target folder exists, and opens the file as file number 4. It
' then writes a header with the banner, team logo, record and a row of links to the team's other
' pages. OutputPlayerStats is called while the file is still open, the footer is written, and the
' file is closed before the progress counter advances.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module modReports
	
	Public Sub CreateTeamStatsReport(ByRef iTeam As Short, Optional ByRef sPath As String = "", Optional ByRef sImage As String = "", Optional ByRef sLogo As String = "", Optional ByRef sBanner As String = "")
        ' Every parameter is ByRef, so when a default is filled in here it is also written back to
        ' the caller's variable if the caller passed one.
        If sLogo = "" Then
            sLogo = League.GetLogoPath
        End If
        ' sPath is joined straight onto the save folder and the file name, so it needs a leading
        ' and a trailing backslash, as the default "\HTML\" has.
        If sPath = "" Then
            sPath = "\HTML\"
        End If
        If sImage = "" Then
            sImage = "../../../HTML/images/"
        End If
        ' Dir with FileAttribute.Directory returns an empty string when the folder is missing. In
        ' that case the folder is created before FileOpen, which would fail on a missing folder.
        Dim sTest As String = Dir(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName() & sPath, FileAttribute.Directory)
        If sTest = "" Then
            MkDir(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName() & sPath)
        End If

		' OpenMode.Output replaces any existing file. For example, abbreviation "ABC" with the
		' default sPath gives <app>\saves\<save name>\HTML\ABC_Stats.html.
		FileOpen(4, My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName() & sPath & TeamList.Item(iTeam).GetTeamAbbrev() & "_Stats.html", OpenMode.Output)
		PrintLine(4, "<html>")
		PrintLine(4)
		PrintLine(4, "<head>")
        PrintLine(4, "<title>" & League.SeasonID & " " & TeamList.Item(iTeam).GetSchoolName & " Player Statistics</title>")
		PrintLine(4, "<meta http-equiv=""Content-Type"" content=""text/html; charset=windows-1252"">")
		PrintLine(4, "</head>")
		
		PrintLine(4)
		PrintLine(4, "<body>")
		PrintLine(4)
		PrintLine(4, "<table width=""795"" border=""0"">")
		PrintLine(4, " <tr>")
		PrintLine(4, "    <td height=""89"" width=""125"">")
		PrintLine(4, "    </td>")
		PrintLine(4, "    <td height=""89"" width=""670"">")
		' sImage is a folder prefix and must end with "/". With the default value, the banner
		' resolves relative to the page's own location.
		PrintLine(4, "      <div align=""center""><img src=""" & sImage & "htmlbanner.jpg"" width=""670"" height=""89""></div>")
		PrintLine(4, "    </td>")
		PrintLine(4, "  </tr>")
		PrintLine(4, "  <tr>")
		PrintLine(4, "    <td height=""63"" width=""125"">")
		' The image source is the sLogo prefix joined directly to the team's own logo path.
		PrintLine(4, "      <div align=""center""><img src=""" & sLogo & TeamList.Item(iTeam).GetLogoPath & """ width=""125"" height=""125""></div>")
		PrintLine(4, "    </td>")
		PrintLine(4, "    <td height=""63"" width=""670"">")
		PrintLine(4, "      <table width=""100%"" border=""0"">")
		PrintLine(4, "        <tr>")
		
		' A rank of 0 means the team is unranked and gets no "#" prefix. Rank 5 with an 8-2 record
		' and 5-1 in conference prints "#5 School Mascot 8-2 (5-1)".
		If TeamList.Item(iTeam).Rank = 0 Then
            PrintLine(4, "          <td height=""35""><font size=""5""><b><font face=""Verdana"" color=""#000000"">" & TeamList.Item(iTeam).GetSchoolName() & " " & TeamList.Item(iTeam).GetMascotName() & " " & TeamList.Item(iTeam).Wins & "-" & TeamList.Item(iTeam).Losses & " (" & TeamList.Item(iTeam).ConfWins & "-" & TeamList.Item(iTeam).ConfLosses & ")</font></b></td>")
		Else
            PrintLine(4, "          <td height=""35""><font size=""5""><b><font face=""Verdana"" color=""#000000"">#" & TeamList.Item(iTeam).Rank & " " & TeamList.Item(iTeam).GetSchoolName() & " " & TeamList.Item(iTeam).GetMascotName() & " " & TeamList.Item(iTeam).Wins & "-" & TeamList.Item(iTeam).Losses & " (" & TeamList.Item(iTeam).ConfWins & "-" & TeamList.Item(iTeam).ConfLosses & ")</font></b></td>")
        End If
		
		PrintLine(4, "        </tr>")
        ' A filler row shaded in the team's primary colour, converted by GetHtmlColor for use in
        ' the bgcolor attribute.
        PrintLine(4, "        <tr bgcolor=" & GetHtmlColor((TeamList.Item(iTeam).PrimeColor)) & ">")
		PrintLine(4, "          <td height=""15"">&nbsp;</td>")
		PrintLine(4, "        </tr>")
		PrintLine(4, "        <tr>")
		PrintLine(4, "          <td height=""2"">")
		PrintLine(4, "            <table width=""100%"" border=""0"">")
		PrintLine(4, "              <tr>")
		PrintLine(4, "                <td height=""10"" width=""19%"">")
        ' sTeamInfo is reused for each navigation link. Every target is a sibling file named with
        ' the same team abbreviation, so the links only work when those pages are written to the
        ' same sPath folder.
        Dim sTeamInfo As String = TeamList.Item(iTeam).GetTeamAbbrev() & "_Info.html"
		PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sTeamInfo & "><font face=""Verdana"" size=""1"" color=""#808080"">Team Information </font></a></div>")
		PrintLine(4, "                </td>")
		PrintLine(4, "                <td height=""10"" width=""13%"">")
        sTeamInfo = TeamList.Item(iTeam).GetTeamAbbrev() & "_Roster.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sTeamInfo & "><font face=""Verdana"" size=""1"" color=""#808080"">Team Roster </font></a></div>")
		PrintLine(4, "                </td>")
		PrintLine(4, "                <td height=""10"" width=""14%"">")
        sTeamInfo = TeamList.Item(iTeam).GetTeamAbbrev() & "_Ratings.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sTeamInfo & "><font face=""Verdana"" size=""1"" color=""#808080"">Player Ratings </font></a></div>")
		PrintLine(4, "                </td>")
		PrintLine(4, "                <td height=""10"" width=""12%"">")
        sTeamInfo = TeamList.Item(iTeam).GetTeamAbbrev() & "_Depth.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sTeamInfo & "><font face=""Verdana"" size=""1"" color=""#808080"">Depth Chart </font></a></div>")
		PrintLine(4, "                </td>")
		PrintLine(4, "                <td height=""10"" width=""12%"">")
        ' This link points back to the page being written.
        sTeamInfo = TeamList.Item(iTeam).GetTeamAbbrev() & "_Stats.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sTeamInfo & "><font face=""Verdana"" size=""1"" color=""#808080"">Player Stats </font></a></div>")
		PrintLine(4, "                </td>")
		PrintLine(4, "                <td height=""10"" width=""14%"">")
        sTeamInfo = TeamList.Item(iTeam).GetTeamAbbrev() & "_Schedule.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sTeamInfo & "><font face=""Verdana"" size=""1"" color=""#808080"">Team Schedule </font></a></div>")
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
        ' Called while file number 4 is open, after the header table has closed and before the
        ' footer is written.
        OutputPlayerStats(iTeam)
		PrintLine(4, "<br>")

        'footer
        PrintLine(4, "<table width=""795"" border=""0"">")
        ' The footer is shaded in the same primary colour as the header filler row.
        PrintLine(4, "  <table bgcolor=" & GetHtmlColor(TeamList.Item(iTeam).PrimeColor) & ">")
        PrintLine(4, "    <td width=""795"">")
        ' The footer image is a bare relative path, unlike the banner, so it is looked up in the
        ' same folder as the page.
        PrintLine(4, "      <img src =""html-footer.gif"" width=""309"" height=""24""></div>")
        PrintLine(4, "    </td>")
        PrintLine(4, "  </tr>")
        PrintLine(4, "</table>")
        PrintLine(4, "</body>")
        PrintLine(4)
        PrintLine(4, "</html>")

        ' File number 4 is closed here, so it is free again for the next report that uses it.
        FileClose(4)
		' The shared iIncrements counter is bumped and frmPopup.MoveBar is called only after the
		' file has been closed, once per finished team page.
		iIncrements = iIncrements + 1
		frmPopup.MoveBar()
	End Sub
	
	
End Module
