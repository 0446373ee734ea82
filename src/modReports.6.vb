' Writes one team's information page as an HTML file inside the current save's folder. Empty path,
' image and logo arguments are first replaced with defaults, and the target folder is created if
' it is missing. File number 4 is opened and receives, in order, the header, the banner, the logo,
' the record line and a navigation row linking to the team's sibling pages. OutputTeamInfo and
' OutputYearlyStats are then called while that file is still open, before the footer is written.
' Finally the file is closed and the shared progress counter and popup bar are advanced.
Option Strict Off
Option Explicit On

Imports DAO
Partial Module modReports


    ''' <summary>
    ''' Because the optional arguments are ByRef, a caller passing an empty string variable gets the
    ''' default written back into that variable.
    ''' </summary>
    Public Sub CreateTeamInfoReport(ByRef iTeam As Short, Optional ByRef sPath As String = "", Optional ByRef sImage As String = "", Optional ByRef sLogo As String = "", Optional ByRef sBanner As String = "")

        If sLogo = vbNullString Then
            sLogo = League.GetLogoPath
        End If

        ' sPath is appended directly after the save name and before the file name, so it needs a
        ' leading and a trailing backslash.
        If sPath = vbNullString Then
            sPath = "\HTML\"
        End If

        ' This prefix is joined to "htmlbanner.jpg" as a relative URL, so it must end with a
        ' forward slash.
        If sImage = vbNullString Then
            sImage = "../../../HTML/images/"
        End If

        Dim sCheckFile As String
        ' Dir with vbDirectory returns an empty string when the folder does not exist, which
        ' triggers the MkDir below.
        sCheckFile = Dir(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & sPath, vbDirectory)
        If sCheckFile = vbNullString Then
            MkDir(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & sPath)
        End If

        ' OpenMode.Output replaces any existing page; for a team abbreviated "ABC" with default
        ' arguments the file becomes "<app>\saves\<save>\HTML\ABC_Info.html".
        FileOpen(4, My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & sPath & TeamList.Item(iTeam).GetTeamAbbrev & "_Info.html", OpenMode.Output)

        PrintLine(4, "<html>")
        PrintLine(4)
        PrintLine(4, "<head>")
        PrintLine(4, "<title>" & League.SeasonID & " " & TeamList.Item(iTeam).GetSchoolName & " Information</title>")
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
        PrintLine(4, "      <div align=""center""><img src=""" & sImage & "htmlbanner.jpg"" width=""670"" height=""89""></div>")
        PrintLine(4, "    </td>")
        PrintLine(4, "  </tr>")
        PrintLine(4, "  <tr>")
        PrintLine(4, "    <td height=""63"" width=""125"">")
        ' The team's own logo path is appended to the sLogo prefix, so the prefix must end with a
        ' separator.
        PrintLine(4, "      <div align=""center""><img src=""" & sLogo & TeamList.Item(iTeam).GetLogoPath & """ width=""125"" height=""125""></div>")
        PrintLine(4, "    </td>")
        PrintLine(4, "    <td height=""63"" width=""670"">")
        PrintLine(4, "      <table width=""100%"" border=""0"">")
        PrintLine(4, "        <tr>")
        ' A rank of 0 prints no "#" marker; rank 5 with an 8-2 record and a 5-1 conference record
        ' gives "#5 School Mascot 8-2 (5-1)".
        If TeamList.Item(iTeam).Rank = 0 Then
            PrintLine(4, "          <td height=""35""><font size=""5""><b><font face=""Verdana"" color=""#000000"">" & TeamList.Item(iTeam).GetSchoolName & " " & TeamList.Item(iTeam).GetMascotName & " " & TeamList.Item(iTeam).Wins & "-" & TeamList.Item(iTeam).Losses & " (" & TeamList.Item(iTeam).ConfWins & "-" & TeamList.Item(iTeam).ConfLosses & ")</font></b></td>")
        Else
            PrintLine(4, "          <td height=""35""><font size=""5""><b><font face=""Verdana"" color=""#000000"">#" & TeamList.Item(iTeam).Rank & " " & TeamList.Item(iTeam).GetSchoolName & " " & TeamList.Item(iTeam).GetMascotName & " " & TeamList.Item(iTeam).Wins & "-" & TeamList.Item(iTeam).Losses & " (" & TeamList.Item(iTeam).ConfWins & "-" & TeamList.Item(iTeam).ConfLosses & ")</font></b></td>")
        End If
        PrintLine(4, "        </tr>")
        ' This empty 15-pixel row forms a colour band in the team's primary colour.
        PrintLine(4, "        <tr bgcolor=" & GetHtmlColor((TeamList.Item(iTeam).PrimeColor)) & ">")
        PrintLine(4, "          <td height=""15"">&nbsp;</td>")
        PrintLine(4, "        </tr>")
        PrintLine(4, "        <tr>")
        PrintLine(4, "          <td height=""2"">")
        PrintLine(4, "            <table width=""100%"" border=""0"">")
        PrintLine(4, "              <tr>")
        PrintLine(4, "                <td height=""10"" width=""19%"">")

        Dim sLink As String
        ' The navigation links are bare file names, so they only resolve if the other team pages
        ' are written into the same sPath folder.
        sLink = TeamList.Item(iTeam).GetTeamAbbrev & "_Info.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sLink & "><font face=""Verdana"" size=""1"" color=""#808080"">Team Information </font></a></div>")

        PrintLine(4, "                </td>")
        PrintLine(4, "                <td height=""10"" width=""13%"">")
        sLink = TeamList.Item(iTeam).GetTeamAbbrev & "_Roster.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sLink & "><font face=""Verdana"" size=""1"" color=""#808080"">Team Roster </font></a></div>")

        PrintLine(4, "                </td>")
        PrintLine(4, "                <td height=""10"" width=""14%"">")
        sLink = TeamList.Item(iTeam).GetTeamAbbrev & "_Ratings.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sLink & "><font face=""Verdana"" size=""1"" color=""#808080"">Player Ratings </font></a></div>")

        PrintLine(4, "                </td>")
        PrintLine(4, "                <td height=""10"" width=""12%"">")
        sLink = TeamList.Item(iTeam).GetTeamAbbrev & "_Depth.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sLink & "><font face=""Verdana"" size=""1"" color=""#808080"">Depth Chart </font></a></div>")

        PrintLine(4, "                </td>")
        PrintLine(4, "                <td height=""10"" width=""12%"">")
        sLink = TeamList.Item(iTeam).GetTeamAbbrev & "_Stats.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sLink & "><font face=""Verdana"" size=""1"" color=""#808080"">Player Stats </font></a></div>")

        PrintLine(4, "                </td>")
        PrintLine(4, "                <td height=""10"" width=""14%"">")
        sLink = TeamList.Item(iTeam).GetTeamAbbrev & "_Schedule.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sLink & "><font face=""Verdana"" size=""1"" color=""#808080"">Team Schedule </font></a></div>")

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

        ' These calls run while file 4 is still open, so they must happen after the header is
        ' written and before the footer and FileClose.
        OutputTeamInfo(iTeam)
        OutputYearlyStats(iTeam)

        PrintLine(4, "<br>")
        PrintLine(4, "<table width=""795"" border=""0"">")
        ' The footer band reuses the primary colour, matching the band under the team name.
        PrintLine(4, "  <table bgcolor=" & GetHtmlColor(TeamList.Item(iTeam).PrimeColor) & ">")
        PrintLine(4, "    <td width=""795"">")
        ' The footer image is referenced relative to the page itself, not through the sImage
        ' prefix.
        PrintLine(4, "      <img src =""html-footer.gif"" width=""309"" height=""24""></div>")
        PrintLine(4, "    </td>")
        PrintLine(4, "  </tr>")
        PrintLine(4, "</table>")
        PrintLine(4, "</body>")
        PrintLine(4)
        PrintLine(4, "</html>")

        ' Closing here releases file number 4 for the next report that uses the same handle.
        FileClose(4)

        ' Each finished team page counts as one step of the progress shown in the popup.
        iIncrements += 1
        frmPopup.MoveBar()

    End Sub

End Module
