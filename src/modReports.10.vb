' Writes an HTML box score page for one scheduled game into a folder under the league's save
' directory. It finds the game by number in the day's schedule list and takes the scores, teams
' and ranks from that entry. It then writes the page head and a banner, logo and score header to
' file number 5. It calls CreateLineScore with the matched entry's index before closing that file.
' Pages written outside the default HTML folder also advance the popup progress bar.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math

Partial Module modReports

    ''' <summary>
    ''' The optional paths are ByRef, so a caller passing its own empty variables gets these
    ''' defaults written back into them.
    ''' </summary>
    Public Sub CreateBoxScore(ByRef GameDate As Short, ByRef GameID As String, Optional ByRef sPath As String = "", Optional ByRef sImage As String = "", Optional ByRef sLogo As String = "")
        If sPath = "" Then
            sPath = "\HTML\"
        End If
        If sImage = "" Then
            sImage = "../../../HTML/images/"
        End If
        If sLogo = "" Then
            sLogo = League.GetLogoPath
        End If

        Dim y As Short
        Dim awayscore, homescore As Short
        Dim away, homeTeam As Short
        Dim namefile As String
        Dim visitor, Home As String
        Dim gs As Short

        ' Dir with the Directory attribute returns an empty string when the target folder is
        ' absent, which triggers the MkDir below.
        namefile = Dir(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & sPath, FileAttribute.Directory)
        If namefile = "" Then
            MkDir(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & sPath)
        End If

        visitor = ""
        Home = ""

        ' Output mode truncates any existing page for this game; file number 5 stays open until
        ' after CreateLineScore returns.
        FileOpen(5, My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & sPath & "Game" & GameID & ".html", OpenMode.Output)

        ' Every entry for the day is scanned; GameID is compared numerically, so "012" matches
        ' game 12. With no match, gs, away and homeTeam stay 0 and both names stay empty.
        For y = 1 To ScheduleList(GameDate).Count
            With ScheduleList(GameDate)
                If .Item(y).GameNo = CDbl(GameID) Then
                    ' With the commissioner option checked and neither team human-owned, the
                    ' half-made file is deleted and nothing is written.
                    If frmCommishOffice.chkBoxScore1.CheckState = CheckState.Checked _
                        AndAlso (TeamList(.Item(y).Home).HumanOwned = False _
                        And TeamList(.Item(y).Visitor).HumanOwned = False) Then
                        FileClose(5)
                        Kill(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & sPath & "Game" & GameID & ".html")
                        Exit Sub
                    End If
                    gs = y
                    awayscore = .Item(y).VisitorScore
                    homescore = .Item(y).HomeScore
                    homeTeam = .Item(y).Home
                    away = .Item(y).Visitor
                    ' A positive rank prefixes the name, e.g. rank 3 gives "#3 " before the school
                    ' name; 0 means unranked.
                    If .Item(y).VisitorRank > 0 Then
                        visitor = "#" & CStr(.Item(y).VisitorRank) & " " & TeamList(away).GetSchoolName
                    Else
                        visitor = TeamList(away).GetSchoolName
                    End If
                    If .Item(y).HomeRank > 0 Then
                        Home = "#" & CStr(.Item(y).HomeRank) & " " & TeamList(homeTeam).GetSchoolName
                    Else
                        Home = TeamList(homeTeam).GetSchoolName
                    End If
                End If
            End With
        Next y

        ' Lets the UI repaint between games during batch generation.
        System.Windows.Forms.Application.DoEvents()

        ' Only non-default output paths count toward the progress bar.
        If sPath <> "\HTML\" Then
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
        End If

        PrintLine(5, "<html>")
        PrintLine(5, "<head>")
        PrintLine(5, "<title>" & TeamList(away).GetTeamAbbrev & " - " & awayscore & ", " & TeamList(homeTeam).GetTeamAbbrev & " - " & homescore & "</title>")
        PrintLine(5, "</head>")
        PrintLine(5, "<body>")
        PrintLine(5, "<table width=""795"" border=""0"">")
        PrintLine(5, "  <tr>")
        PrintLine(5, "    <td height=""100"" width=""795"">")
        PrintLine(5, "      <div align=""center""><img src=""" & sImage & "htmlbanner.jpg """ & " width=""750"" height=""100""></div>")
        PrintLine(5, "    </td>")
        PrintLine(5, "  </tr>")
        PrintLine(5, "</table>")
        PrintLine(5, "<table width=""795"" border=""0"">")
        PrintLine(5, "  <tr>")
        PrintLine(5, "    <td width=""75"">")
        ' Each logo source is the sLogo prefix joined to the team's own logo path.
        PrintLine(5, "      <div align=""center""><img src=""" & sLogo & TeamList(away).GetLogoPath & """ width=""125"" height=""125""></div>")
        PrintLine(5, "    </td>")
        PrintLine(5, "    <td width=""645"">")
        If awayscore > homescore Then
            PrintLine(5, "<div align=""center""><font face=""Slicker"" size=""4"">" & visitor & " - " & awayscore & ", " & Home & " - " & homescore & "</font></div>")
        Else
            PrintLine(5, "<div align=""center""><font face=""Slicker"" size=""4"">" & visitor & " - " & awayscore & ", " & Home & " - " & homescore & "</font></div>")
        End If
        PrintLine(5, "    </td>")
        PrintLine(5, "    <td width=""75"">")
        PrintLine(5, "      <div align=""center""><img src=""" & sLogo & TeamList(homeTeam).GetLogoPath & """ width=""125"" height=""125""></div>")
        PrintLine(5, "    </td>")
        PrintLine(5, "  </tr>")
        PrintLine(5, "</table>")

        PrintLine(5, "<br>")

        ' gs is the schedule index of the matched game, so the line score reads the same entry.
        CreateLineScore(GameDate, GameID, gs)

        FileClose(5)

    End Sub

End Module
