' Writes one team's player-ratings page as an HTML file in the current save's folder, filling in
' default path, image and logo prefixes first and creating the output folder if it is missing. The
' header (banner, logo, record line, team-colour bar and links to the team's sibling pages) and
' the footer are printed directly to file number 4. The ratings body comes from
' OutputPlayerRatings, which is called while that file is still open, between header and footer.
' After the file is closed, the shared iIncrements counter is bumped and frmPopup.MoveBar is
' called.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module modReports

    'Create html file with Team Ratings
    Public Sub CreateTeamRatingsReport(ByRef iTeam As Short, Optional ByRef sPath As String = "", Optional ByRef sImage As String = "", Optional ByRef sLogo As String = "", Optional ByRef sBanner As String = "")

        ' The parameters are ByRef, so when a caller passes a variable holding an empty string,
        ' the default filled in here is written back into that variable.
        If sLogo = "" Then
            ' This is only a folder prefix; the team's own logo file name is appended to it where
            ' the logo img tag is printed.
            sLogo = League.GetLogoPath()
        End If
        If sPath = "" Then
            ' sPath is concatenated straight between the save name and the file name, so it needs
            ' a leading and a trailing backslash.
            sPath = "\HTML\"
        End If
        If sImage = "" Then
            ' With the default sPath the page sits in saves\<save>\HTML, so climbing three levels
            ' reaches the application folder and then its HTML/images folder.
            sImage = "../../../HTML/images/"
        End If

        Dim sDir As String

        ' Dir with the Directory attribute returns an empty string when the folder does not exist.
        sDir = VB.Dir(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName() & sPath, FileAttribute.Directory)

        If sDir = "" Then
            ' MkDir creates only the last folder level, so saves\<save> must already exist.
            MkDir(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName() & sPath)
        End If

        ' Output mode replaces any existing file; for example, an abbreviation of "ABC" gives
        ' ABC_Ratings.html. The fixed file number 4 must not already be open.
        FileOpen(4, My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName() & sPath & TeamList.Item(iTeam).GetTeamAbbrev() & "_Ratings.html", OpenMode.Output)

        PrintLine(4, "<html>")
        PrintLine(4)
        PrintLine(4, "<head>")
        PrintLine(4, "<title>" & League.SeasonID & " " & TeamList.Item(iTeam).GetSchoolName() & " Player Ratings</title>")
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
        PrintLine(4, "      <div align=""center""><img src=""" & sLogo & TeamList.Item(iTeam).GetLogoPath() & """ width=""125"" height=""125""></div>")
        PrintLine(4, "    </td>")
        PrintLine(4, "    <td height=""63"" width=""670"">")
        PrintLine(4, "      <table width=""100%"" border=""0"">")
        PrintLine(4, "        <tr>")
        '' print # sign only when team is ranked
        If (TeamList.Item(iTeam).Rank = 0) Then
            ' A rank of 0 is treated as unranked, so the line reads like "School Mascot 7-2 (4-1)"
            ' with overall and conference records.
            PrintLine(4, "          <td height=""35""><font size=""5""><b><font face=""Verdana"" color=""#000000"">" & TeamList.Item(iTeam).GetSchoolName() & " " & TeamList.Item(iTeam).GetMascotName() & " " & TeamList.Item(iTeam).Wins & "-" & TeamList.Item(iTeam).Losses & " (" & TeamList.Item(iTeam).ConfWins & "-" & TeamList.Item(iTeam).ConfLosses & ")</font></b></td>")
        Else
            ' A ranked team gets a prefix; for example, Rank 5 gives "#5 School Mascot 7-2 (4-1)".
            PrintLine(4, "          <td height=""35""><font size=""5""><b><font face=""Verdana"" color=""#000000"">" & "#" & TeamList.Item(iTeam).Rank & " " & TeamList.Item(iTeam).GetSchoolName() & " " & TeamList.Item(iTeam).GetMascotName() & " " & TeamList.Item(iTeam).Wins & "-" & TeamList.Item(iTeam).Losses & " (" & TeamList.Item(iTeam).ConfWins & "-" & TeamList.Item(iTeam).ConfLosses & ")</font></b></td>")
        End If
        PrintLine(4, "        </tr>")
        ' The empty row acts as a colour bar in the team's PrimeColor, converted by GetHTMLColor.
        PrintLine(4, "        <tr bgcolor=" & GetHTMLColor(TeamList.Item(iTeam).PrimeColor) & ">")
        PrintLine(4, "          <td height=""15"">&nbsp;</td>")
        PrintLine(4, "        </tr>")
        PrintLine(4, "        <tr>")
        PrintLine(4, "          <td height=""2"">")
        PrintLine(4, "            <table width=""100%"" border=""0"">")
        PrintLine(4, "              <tr>")
        PrintLine(4, "                <td height=""10"" width=""19%"">")

        Dim sLink As String

        ' The links are bare relative file names, so they resolve only if the sibling pages are
        ' written into the same sPath folder.
        sLink = TeamList.Item(iTeam).GetTeamAbbrev() & "_Info.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sLink & "><font face=""Verdana"" size=""1"" color=""#808080"">Team Information </font></a></div>")
        PrintLine(4, "                </td>")
        PrintLine(4, "                <td height=""10"" width=""13%"">")

        sLink = TeamList.Item(iTeam).GetTeamAbbrev() & "_Roster.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sLink & "><font face=""Verdana"" size=""1"" color=""#808080"">Team Roster </font></a></div>")
        PrintLine(4, "                </td>")
        PrintLine(4, "                <td height=""10"" width=""14%"">")

        sLink = TeamList.Item(iTeam).GetTeamAbbrev() & "_Ratings.html"
        ' This link points back to the page being written.
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sLink & "><font face=""Verdana"" size=""1"" color=""#808080"">Player Ratings </font></a></div>")
        PrintLine(4, "                </td>")
        PrintLine(4, "                <td height=""10"" width=""12%"">")

        sLink = TeamList.Item(iTeam).GetTeamAbbrev() & "_Depth.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sLink & "><font face=""Verdana"" size=""1"" color=""#808080"">Depth Chart </font></a></div>")
        PrintLine(4, "                </td>")
        PrintLine(4, "                <td height=""10"" width=""12%"">")

        sLink = TeamList.Item(iTeam).GetTeamAbbrev() & "_Stats.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sLink & "><font face=""Verdana"" size=""1"" color=""#808080"">Player Stats </font></a></div>")
        PrintLine(4, "                </td>")
        PrintLine(4, "                <td height=""10"" width=""14%"">")

        sLink = TeamList.Item(iTeam).GetTeamAbbrev() & "_Schedule.html"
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

        ' This is called while file 4 is still open and before the footer is printed, so its
        ' output lands between header and footer.
        OutputPlayerRatings(iTeam)

        PrintLine(4, "<br>")
        PrintLine(4, "<table width=""795"" border=""0"">")
        ' The footer band reuses the team colour from the header bar.
        PrintLine(4, "  <table bgcolor=" & GetHTMLColor(TeamList.Item(iTeam).PrimeColor) & ">")
        PrintLine(4, "    <td width=""795"">")
        ' This src has no sImage prefix, so it is resolved relative to the page's own folder.
        PrintLine(4, "      <img src =""html-footer.gif"" width=""309"" height=""24""></div>")
        PrintLine(4, "    </td>")
        PrintLine(4, "  </tr>")
        PrintLine(4, "</table>")
        PrintLine(4, "</body>")
        PrintLine(4)
        PrintLine(4, "</html>")

        ' Closing here frees file number 4 for the next report that opens it.
        FileClose(4)
        ' The counter is bumped only after a report is fully written, just before MoveBar is
        ' called.
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

    End Sub

End Module
