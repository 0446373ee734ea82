' Writes one team's schedule page as an HTML file in the current save's folder. It fills in
' default paths, creates the output folder if it is missing, and writes a header with the banner,
' the team logo, the record line and a row of links to the team's other pages. When
' League.GameDate is at least 141, it calls OutputMonthTeam for j from 1 to 6 to write the body,
' then writes a footer. File number 4 stays open from FileOpen until FileClose, including across
' the OutputMonthTeam calls. After closing the file it increments iIncrements and calls
' frmPopup.MoveBar.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module modReports

    ''' <summary>
    ''' The optional arguments are ByRef, so when a caller passes a variable holding an empty
    ''' string, the default chosen below is written back into that variable.
    ''' </summary>
    Sub CreateTeamScheduleReport(ByRef iTeam As Short, Optional ByRef sPath As String = "", Optional ByRef sImage As String = "", Optional ByRef sLogo As String = "", Optional ByRef sBanner As String = "")
        Dim sInfo As String
        Dim j As Integer

        If sLogo = "" Then sLogo = League.GetLogoPath
        ' sPath is placed between the save name and the file name, so it needs a backslash at both
        ' ends. It is also passed on to OutputMonthTeam.
        If sPath = "" Then sPath = "\HTML\"
        ' sImage is a relative URL prefix used in img src attributes, not a file system path, so
        ' it uses forward slashes.
        If sImage = "" Then sImage = "../../../HTML/images/"

        'check for folder
        Dim sSub As String
        ' Dir returns an empty string when nothing matches, which is taken to mean the folder is
        ' missing.
        sSub = Dir(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & sPath, FileAttribute.Directory)
        If sSub = "" Then
            'sub not here.  Create it
            MkDir(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & sPath)
        End If

        ' OpenMode.Output replaces any existing file of the same name. The fixed file number 4
        ' must not already be open, or FileOpen throws.
        FileOpen(4, My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & sPath & TeamList.Item(iTeam).GetTeamAbbrev & "_Schedule.html", OpenMode.Output)

        'Header
        PrintLine(4, "<html>")
        PrintLine(4)
        PrintLine(4, "<head>")
        PrintLine(4, "<title>" & League.SeasonID & " " & TeamList.Item(iTeam).GetSchoolName & " Schedule</title>")
        PrintLine(4, "<meta http-equiv=""Content-Type"" content=""text/html; charset=windows-1252"">")
        PrintLine(4, "</head>")
        'End Header
        PrintLine(4)
        PrintLine(4, "<body>")
        PrintLine(4)
        ' table
        PrintLine(4, "<table width=""795"" border=""0"">")
        PrintLine(4, " <tr>")
        PrintLine(4, "    <td height=""89"" width=""125"">")
        PrintLine(4, "    </td>")

        PrintLine(4, "    <td height=""89"" width=""670"">")
        PrintLine(4, "      <div align=""center""><img src=""" & sImage & "htmlbanner.jpg"" width=""670"" height=""89""></div>")
        PrintLine(4, "    </td>")
        PrintLine(4, "  </tr>")
        PrintLine(4, "  <tr>")
        PrintLine(4, "    <td height=""63"" width=""125"">")
        PrintLine(4, "      <div align=""center""><img src=""" & sLogo & TeamList.Item(iTeam).GetLogoPath & """ width=""125"" height=""125""></div>")
        PrintLine(4, "    </td>")
        PrintLine(4, "    <td height=""63"" width=""670"">")
        PrintLine(4, "      <table width=""100%"" border=""0"">")
        PrintLine(4, "        <tr>")
        ' A Rank of 0 prints the record without a "#" prefix. For example, Rank 5 with 7-2 overall
        ' and 4-1 in conference gives "#5 School Mascot 7-2 (4-1)", while Rank 0 gives "School
        ' Mascot 7-2 (4-1)".
        If TeamList.Item(iTeam).Rank = 0 Then
            PrintLine(4, "          <td height=""35""><font size=""5""><b><font face=""Verdana"" color=""#000000"">" & TeamList.Item(iTeam).GetSchoolName & " " & TeamList.Item(iTeam).GetMascotName & " " & TeamList.Item(iTeam).Wins & "-" & TeamList.Item(iTeam).Losses & " (" & TeamList.Item(iTeam).ConfWins & "-" & TeamList.Item(iTeam).ConfLosses & ")</font></b></td>")
        Else
            PrintLine(4, "          <td height=""35""><font size=""5""><b><font face=""Verdana"" color=""#000000"">" & "#" & TeamList.Item(iTeam).Rank & " " & TeamList.Item(iTeam).GetSchoolName & " " & TeamList.Item(iTeam).GetMascotName & " " & TeamList.Item(iTeam).Wins & "-" & TeamList.Item(iTeam).Losses & " (" & TeamList.Item(iTeam).ConfWins & "-" & TeamList.Item(iTeam).ConfLosses & ")</font></b></td>")
        End If
        PrintLine(4, "        </tr>")
        ' The team's primary colour, converted by GetHtmlColor, fills a thin spacer row under the
        ' title. The attribute value is written without quotes.
        PrintLine(4, "        <tr bgcolor=" & GetHtmlColor(TeamList.Item(iTeam).PrimeColor) & ">")
        PrintLine(4, "          <td height=""15"">&nbsp;</td>")
        PrintLine(4, "        </tr>")
        PrintLine(4, "        <tr>")
        PrintLine(4, "          <td height=""2"">")
        PrintLine(4, "            <table width=""100%"" border=""0"">")
        PrintLine(4, "              <tr>")
        PrintLine(4, "                <td height=""10"" width=""19%"">")
        ' Every navigation link is a bare file name built from the team abbreviation. The links
        ' only resolve when the sibling pages are written into the same sPath folder.
        sInfo = TeamList.Item(iTeam).GetTeamAbbrev & "_Info.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sInfo & "><font face=""Verdana"" size=""1"" color=""#808080"">Team Information </font></a></div>")
        PrintLine(4, "                </td>")
        PrintLine(4, "                <td height=""10"" width=""13%"">")
        sInfo = TeamList.Item(iTeam).GetTeamAbbrev & "_Roster.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sInfo & "><font face=""Verdana"" size=""1"" color=""#808080"">Team Roster </font></a></div>")
        PrintLine(4, "                </td>")
        PrintLine(4, "                <td height=""10"" width=""14%"">")
        sInfo = TeamList.Item(iTeam).GetTeamAbbrev & "_Ratings.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sInfo & "><font face=""Verdana"" size=""1"" color=""#808080"">Player Ratings </font></a></div>")
        PrintLine(4, "                </td>")
        PrintLine(4, "                <td height=""10"" width=""12%"">")
        sInfo = TeamList.Item(iTeam).GetTeamAbbrev & "_Depth.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sInfo & "><font face=""Verdana"" size=""1"" color=""#808080"">Depth Chart </font></a></div>")
        PrintLine(4, "                </td>")
        PrintLine(4, "                <td height=""10"" width=""12%"">")
        sInfo = TeamList.Item(iTeam).GetTeamAbbrev & "_Stats.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sInfo & "><font face=""Verdana"" size=""1"" color=""#808080"">Player Stats </font></a></div>")
        PrintLine(4, "                </td>")
        PrintLine(4, "                <td height=""10"" width=""14%"">")
        ' This link uses the same name as the file opened above, so the page links to itself.
        sInfo = TeamList.Item(iTeam).GetTeamAbbrev & "_Schedule.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sInfo & "><font face=""Verdana"" size=""1"" color=""#808080"">Team Schedule </font></a></div>")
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
        'body of page
        PrintLine(4, "<p>")
        ' Below 141 the schedule body is skipped entirely, and the page contains only the header
        ' and footer.
        If League.GameDate >= 141 Then
            For j = 1 To 6
                ' The same path, image prefix and team are passed for every j.
                OutputMonthTeam(j, sPath, sImage, iTeam)
            Next
        End If
        PrintLine(4, "  </tr>")
        PrintLine(4, "<br>")
        'end body of page
        'footer here
        PrintLine(4, "<table width=""795"" border=""0"">")
        ' The footer repeats the team colour used in the header stripe.
        PrintLine(4, "  <table bgcolor=" & GetHtmlColor(TeamList.Item(iTeam).PrimeColor) & ">")
        PrintLine(4, "    <td width=""795"">")
        ' This image path has no sImage prefix, so the browser looks for html-footer.gif next to
        ' the generated page.
        PrintLine(4, "      <img src =""html-footer.gif"" width=""309"" height=""24""></div>")
        PrintLine(4, "    </td>")
        PrintLine(4, "  </tr>")
        PrintLine(4, "</table>")
        'end footer here
        PrintLine(4, "</body>")
        PrintLine(4)
        PrintLine(4, "</html>")
        ' Closing here frees file number 4 for the next report and flushes the page before the
        ' progress step is counted.
        FileClose(4)
        ' iIncrements goes up by one per page written, and frmPopup.MoveBar is then called once
        ' per page.
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

    End Sub

End Module
