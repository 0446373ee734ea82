' Writes the league's season schedule as an HTML page in the save's folder, filling in default
' output, image and logo paths when the caller passes empty strings. It creates the output
' directory if needed, opens file number 4, and writes a banner, a title row with the league logo
' on both sides, and a row of month links. The page body comes from six calls to OutputMonth,
' which receive the same path and image prefix. A footer follows, the file is closed, and the
' shared progress counter iIncrements is advanced before the popup's bar is moved.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module modReports

    ''' <summary>
    ''' Because the parameters are ByRef, any default filled in below is written back to a variable
    ''' the caller passed, so a later report given the same variables reuses these defaults.
    ''' </summary>
    Public Sub CreateScheduleReport(Optional ByRef sPath As String = "", Optional ByRef sImage As String = "", Optional ByRef sLogo As String = "")

        Dim i As String, modulo As Short

        'is the image home dir null?
        If sPath = "" Then  'yes
            'default to "\HTML\"
            sPath = "\HTML\"
        End If

        'is the logo path null?
        If sLogo = "" Then  'yes
            'default
            sLogo = League.GetLogoPath
        End If

        'is the image path null?
        If sImage = "" Then  'yes
            'default
            sImage = "../../../HTML/images/"
        End If

        'is the HTML directory there?
        i = Dir(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & sPath, vbDirectory)
        ' Dir returns an empty string when nothing matches, which is the signal to create the
        ' folder. sPath is placed directly after the save name, so with the default "\HTML\" the
        ' page lands at saves\<save name>\HTML\Schedule.html.
        If i = "" Then  'no
            'create it
            MkDir(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & sPath)
        End If

        'open the file
        FileOpen(4, My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & sPath & "Schedule.html", OpenMode.Output)

        'build the head of the file
        PrintLine(4, "<html>")
        PrintLine(4, "<head>")
        ' The browser title uses the save name, while the visible heading below uses the league
        ' name.
        PrintLine(4, "<title>" & League.SeasonID & " " & League.GetSaveName() & " Schedule</title>")
        PrintLine(4, "</head>")
        PrintLine(4, "<body>")

        PrintLine(4, "<table width=""795"" border=""0"">")
        PrintLine(4, "  <tr>")
        PrintLine(4, "    <td height=""89"" width=""125"">")
        PrintLine(4, "    </td>")
        PrintLine(4, "    <td height=""89"" width=""670"">")
        ' sImage is joined straight onto the file name, so it must end with a slash. The default
        ' climbs three folders up from the page before entering HTML/images.
        PrintLine(4, "      <div align=""center""><img src=""" & sImage & "htmlbanner.jpg"" width=""670"" height=""89""></div>")
        PrintLine(4, "    </td>")
        PrintLine(4, "  </tr>")
        PrintLine(4, "</table>")

        PrintLine(4, "<table width=""795"" border=""0"">")
        PrintLine(4, "  <tr>")
        PrintLine(4, "    <td width=""75"">")
        ' sLogo is a folder prefix joined to the league's logo path, so it also needs a trailing
        ' separator. The same logo appears again in the right-hand cell.
        PrintLine(4, "      <div align=""center""><img src=""" & sLogo & League.GetLeagueLogoPath & """ width=""125"" height=""125""></div>")
        PrintLine(4, "    </td>")
        PrintLine(4, "    <td width=""645"">")
        PrintLine(4, "      <div align=""center""><font face=""Slicker"" size=""5"">" & League.SeasonID & " " & League.GetLeagueName() & " Schedule</font></div>")
        PrintLine(4, "    </td>")
        PrintLine(4, "    <td width=""75"">")
        PrintLine(4, "      <div align=""center""><img src=""" & sLogo & League.GetLeagueLogoPath & """ width=""125"" height=""125""></div>")
        PrintLine(4, "    </td>")
        PrintLine(4, "  </tr>")
        PrintLine(4, "</table>")

        PrintLine(4, "<br>")
        PrintLine(4, "      <TABLE border=0 style=""border-collapse: collapse"" bordercolor=""#111111"" cellpadding=""2"">")
        PrintLine(4, "        <TR>")
        ' The month links jump to in-page anchors. There are six months, matching the six
        ' OutputMonth calls below.
        PrintLine(4, "          <TD align=""center""><a style=""text-decoration: none"" href=""#november"">")
        PrintLine(4, "          <font face=""Verdana"" size=""1"" color=""#808080"">November</font></a></TD>")
        PrintLine(4, "          <TD align=""center""><font face=""Verdana"" size=""1"" color=""#808080"">|</font></TD>")
        PrintLine(4, "          <TD align=""center""><a style=""text-decoration: none"" href=""#december"">")
        PrintLine(4, "          <font face=""Verdana"" size=""1"" color=""#808080"">December</font></a></TD>")
        PrintLine(4, "          <TD align=""center""><font face=""Verdana"" size=""1"" color=""#808080"">|</font></TD>")
        PrintLine(4, "          <TD align=""center""><a style=""text-decoration: none"" href=""#january"">")
        PrintLine(4, "          <font face=""Verdana"" size=""1"" color=""#808080"">January</font></a></TD>")
        PrintLine(4, "          <TD align=""center""><font face=""Verdana"" size=""1"" color=""#808080"">|</font></TD>")
        PrintLine(4, "          <TD align=""center""><a style=""text-decoration: none"" href=""#february"">")
        PrintLine(4, "          <font face=""Verdana"" size=""1"" color=""#808080"">February</font></a></TD>")
        PrintLine(4, "          <TD align=""center""><font face=""Verdana"" size=""1"" color=""#808080"">|</font></TD>")
        PrintLine(4, "          <TD align=""center""><a style=""text-decoration: none"" href=""#march"">")
        PrintLine(4, "          <font face=""Verdana"" size=""1"" color=""#808080"">March</font></a></TD>")
        PrintLine(4, "          <TD align=""center""><font face=""Verdana"" size=""1"" color=""#808080"">|</font></TD>")
        PrintLine(4, "          <TD align=""center""><a style=""text-decoration: none"" href=""#april"">")
        PrintLine(4, "          <font face=""Verdana"" size=""1"" color=""#808080"">April</font></a></TD>")
        PrintLine(4, "          <TD align=""center""><font face=""Verdana"" size=""1"" color=""#808080"">|</font></TD>")
        PrintLine(4, "          </TR></TABLE>")

        'print the schedule header to the HTML file
        PrintLine(4, "<p>")

        ' modulo runs from 1 through 6, giving one OutputMonth call for each step.
        For modulo = 1 To 6
            OutputMonth(modulo, sPath, sImage)
        Next

        PrintLine(4, "</TR> ")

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

        ' File number 4 is hard-coded for every write in this method. It must not already be open
        ' when the method starts, and it is freed here for whatever opens it next.
        FileClose(4) 'close the file

        ' The counter rises by one for each finished report, and MoveBar is called immediately so
        ' the bar reflects the new value.
        iIncrements = iIncrements + 1 'increment progress bar value
        frmPopup.MoveBar() 'move the progress bar

    End Sub

End Module
