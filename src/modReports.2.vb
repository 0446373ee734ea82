' Writes one team's roster page as an HTML file in the league's save folder.
' CreateTeamRosterReport fills in default paths, creates the output folder if it is missing, and
' then writes the page through file number 4. The page has a header table with the banner, the
' team logo, the record line, a color bar and links to the team's other pages. OutputRosterInfo is
' called next, while file 4 is still open, and a footer strip follows. After the file is closed,
' the method adds one to the shared iIncrements counter and calls frmPopup.MoveBar.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO
Partial Module modReports
    ''' <summary>
    ''' All four string parameters are ByRef. When a caller passes a variable holding "", the
    ''' default chosen below is written back into that variable.
    ''' </summary>
    Public Sub CreateTeamRosterReport(ByRef iTeam As Short, Optional ByRef sPath As String = "", Optional ByRef sImage As String = "", Optional ByRef sLogo As String = "", Optional ByRef sBanner As String = "")

        ' sLogo is a prefix placed in front of the team's own GetLogoPath in the logo img tag.
        If sLogo = "" Then
            sLogo = modGlobal.League.GetLogoPath
        End If
        ' sPath is joined on both sides, after the save name and before the file name, so it needs
        ' a leading and trailing backslash. With save name Dyn1, the folder becomes
        ' ...\saves\Dyn1\HTML\.
        If sPath = "" Then
            sPath = "\HTML\"
        End If

        ' This is a relative URL prefix for the banner image. It is resolved from the folder where
        ' the page is written.
        If sImage = "" Then
            sImage = "../../../HTML/images/"
        End If

        ' Dir with FileAttribute.Directory returns "" when the folder does not exist. MkDir then
        ' creates only the last folder level, so the saves\<save name> folder must already exist.
        If Dir(My.Application.Info.DirectoryPath & "\saves\" & modGlobal.League.GetSaveName & sPath, FileAttribute.Directory) = "" Then
            MkDir(My.Application.Info.DirectoryPath & "\saves\" & modGlobal.League.GetSaveName & sPath)
        End If

        ' OpenMode.Output replaces any earlier file with the same name, so each run rewrites the
        ' page. For a team abbreviation ABC, the file is ABC_Roster.html.
        FileOpen(4, My.Application.Info.DirectoryPath & "\saves\" & modGlobal.League.GetSaveName & sPath & modGlobal.TeamList.Item(iTeam).GetTeamAbbrev & "_Roster.html", OpenMode.Output)
        PrintLine(4, "<html>")
        PrintLine(4)
        PrintLine(4, "<head>")
        PrintLine(4, "<title>" & modGlobal.League.SeasonID & " " & modGlobal.TeamList.Item(iTeam).GetSchoolName & " Roster</title>")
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
        PrintLine(4, "      <div align=""center""><img src=""" & sLogo & modGlobal.TeamList.Item(iTeam).GetLogoPath & """ width=""125"" height=""125""></div>")
        PrintLine(4, "    </td>")
        PrintLine(4, "    <td height=""63"" width=""670"">")
        PrintLine(4, "      <table width=""100%"" border=""0"">")
        PrintLine(4, "        <tr>")
        ' A Rank of 0 prints the record line without a "#rank" prefix. With Rank 5, a 8-2 record
        ' and a 5-1 conference record, the line reads "#5 School Mascot 8-2 (5-1)".
        If modGlobal.TeamList.Item(iTeam).Rank = 0 Then
            PrintLine(4, "          <td height=""35""><font size=""5""><b><font face=""Verdana"" color=""#000000"">" & modGlobal.TeamList.Item(iTeam).GetSchoolName & " " & modGlobal.TeamList.Item(iTeam).GetMascotName & " " & modGlobal.TeamList.Item(iTeam).Wins & "-" & modGlobal.TeamList.Item(iTeam).Losses & " (" & modGlobal.TeamList.Item(iTeam).ConfWins & "-" & modGlobal.TeamList.Item(iTeam).ConfLosses & ")</font></b></td>")
        Else
            PrintLine(4, "          <td height=""35""><font size=""5""><b><font face=""Verdana"" color=""#000000"">#" & CStr(modGlobal.TeamList.Item(iTeam).Rank) & " " & modGlobal.TeamList.Item(iTeam).GetSchoolName & " " & modGlobal.TeamList.Item(iTeam).GetMascotName & " " & modGlobal.TeamList.Item(iTeam).Wins & "-" & modGlobal.TeamList.Item(iTeam).Losses & " (" & modGlobal.TeamList.Item(iTeam).ConfWins & "-" & modGlobal.TeamList.Item(iTeam).ConfLosses & ")</font></b></td>")
        End If
        PrintLine(4, "        </tr>")
        ' The result of GetHTMLColor is placed in the attribute without quotes.
        PrintLine(4, "        <tr bgcolor=" & GetHTMLColor(modGlobal.TeamList.Item(iTeam).PrimeColor) & ">")
        PrintLine(4, "          <td height=""15"">&nbsp;</td>")
        PrintLine(4, "        </tr>")
        PrintLine(4, "        <tr>")
        PrintLine(4, "          <td height=""2"">")
        PrintLine(4, "            <table width=""100%"" border=""0"">")
        PrintLine(4, "              <tr>")
        PrintLine(4, "                <td height=""10"" width=""19%"">")
        ' sLink is reused for all six navigation links, each built as the team abbreviation plus a
        ' page suffix. The links are relative, so the other pages must sit in the same folder as
        ' this one.
        Dim sLink As String = modGlobal.TeamList.Item(iTeam).GetTeamAbbrev & "_Info.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sLink & "><font face=""Verdana"" size=""1"" color=""#808080"">Team Information </font></a></div>")
        PrintLine(4, "                </td>")
        PrintLine(4, "                <td height=""10"" width=""13%"">")
        sLink = modGlobal.TeamList.Item(iTeam).GetTeamAbbrev & "_Roster.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sLink & "><font face=""Verdana"" size=""1"" color=""#808080"">Team Roster </font></a></div>")
        PrintLine(4, "                </td>")
        PrintLine(4, "                <td height=""10"" width=""14%"">")
        sLink = modGlobal.TeamList.Item(iTeam).GetTeamAbbrev & "_Ratings.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sLink & "><font face=""Verdana"" size=""1"" color=""#808080"">Player Ratings </font></a></div>")
        PrintLine(4, "                </td>")
        PrintLine(4, "                <td height=""10"" width=""12%"">")
        sLink = modGlobal.TeamList.Item(iTeam).GetTeamAbbrev & "_Depth.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sLink & "><font face=""Verdana"" size=""1"" color=""#808080"">Depth Chart </font></a></div>")
        PrintLine(4, "                </td>")
        PrintLine(4, "                <td height=""10"" width=""12%"">")
        sLink = modGlobal.TeamList.Item(iTeam).GetTeamAbbrev & "_Stats.html"
        PrintLine(4, "                  <div align=""center""><a style=""text-decoration: none"" href=" & sLink & "><font face=""Verdana"" size=""1"" color=""#808080"">Player Stats </font></a></div>")
        PrintLine(4, "                </td>")
        PrintLine(4, "                <td height=""10"" width=""14%"">")
        sLink = modGlobal.TeamList.Item(iTeam).GetTeamAbbrev & "_Schedule.html"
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
        ' This call sits between the header table and the footer, while file number 4 is still
        ' open. Any output it writes to that file appears at this point in the page.
        OutputRosterInfo(iTeam)
        PrintLine(4, "<br>")
        PrintLine(4, "<table width=""795"" border=""0"">")
        ' The footer strip uses the same primary team color as the bar under the record line.
        PrintLine(4, "  <table bgcolor=" & GetHTMLColor(modGlobal.TeamList.Item(iTeam).PrimeColor) & ">")
        PrintLine(4, "    <td width=""795"">")
        ' Unlike the banner, the footer image path ignores sImage and is resolved from the page's
        ' own folder.
        PrintLine(4, "      <img src =""html-footer.gif"" width=""309"" height=""24""></div>")
        PrintLine(4, "    </td>")
        PrintLine(4, "  </tr>")
        PrintLine(4, "</table>")
        PrintLine(4, "</body>")
        PrintLine(4)
        PrintLine(4, "</html>")
        ' Closing file number 4 here frees that number for the next report that opens it.
        FileClose(4)

        ' The counter is raised once per finished page, before frmPopup.MoveBar is called.
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()
    End Sub
End Module
