' Writes one team's player-ratings section as HTML to file number 4, which the caller must already
' have opened, because every PrintLine here writes to that file number. OutputPlayerRatings prints
' a title, then a header row shaded in the team's primary color, then one row for each filled
' roster slot, and finally closes the table. Each body row looks up a player in PlayerList using
' the ID stored in the team's current-player slot. It then prints that player's position and
' fifteen rating values.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module modReports

    ''' <summary>
    ''' iTeam is an index into TeamList. It is passed ByRef but is only read here. File 4 must be
    ''' open for output before the call, or the first PrintLine fails and no part of the section is
    ''' written.
    ''' </summary>
    Public Sub OutputPlayerRatings(ByRef iTeam As Short)
        Dim i As Short
        Dim sPosition As String
        ' Slots 1 to 15 hold one player's ratings in the same order as the header columns, FGI
        ' through ATH, and slot 0 is never used. The array is reused for every row, and each slot
        ' is overwritten before that row prints it.
        Dim aCurrOptions(15) As Short

        ' Output is appended at file 4's current position, so this section follows whatever the
        ' caller wrote before it.
        PrintLine(4, "<p><font face=""Verdana"" size=""2""><b>Player Ratings</b></font><br>")
        PrintLine(4, "</p>")
        PrintLine(4, "<table width=795 border=0 style=""border-collapse: collapse"" bordercolor=""#111111"" cellpadding=""0"" cellspacing=""0"" height=""68"">")
        PrintLine(4, "  <tr>")
        ' The header has seventeen cells, and each one is shaded by passing the team's PrimeColor
        ' through GetHTMLColor. The column order here must match the aCurrOptions order used in
        ' both body branches, or values appear under the wrong heading.
        PrintLine(4, "    <td align=center height=""1"" bgcolor=" & GetHTMLColor(TeamList.Item(iTeam).PrimeColor) & " width=45><font size=""1""><b><font face=""Verdana"" color=""#FFFFFF"">Pos</font></b></font></td>")
        PrintLine(4, "    <td align=""left"" width=""150"" height=""1"" bgcolor=" & GetHTMLColor(TeamList.Item(iTeam).PrimeColor) & "> <font face=""Verdana"" size=""1"" color=""#FFFFFF""><b>Player</b></font></td>")
        PrintLine(4, "    <td align=center width=40 height=""1"" bgcolor=" & GetHTMLColor(TeamList.Item(iTeam).PrimeColor) & "><font size=""1""><b><font face=""Verdana"" color=""#FFFFFF"">FGI</font></b></font></td>")
        PrintLine(4, "    <td align=center width=40 height=""1"" bgcolor=" & GetHTMLColor(TeamList.Item(iTeam).PrimeColor) & "><font size=""1""><b><font face=""Verdana"" color=""#FFFFFF"">FGJ</font></b></font></td>")
        PrintLine(4, "    <td align=center width=40 height=""1"" bgcolor=" & GetHTMLColor(TeamList.Item(iTeam).PrimeColor) & "><font size=""1""><b><font face=""Verdana"" color=""#FFFFFF"">FT</font></b></font></td>")
        PrintLine(4, "    <td align=center width=40 height=""1"" bgcolor=" & GetHTMLColor(TeamList.Item(iTeam).PrimeColor) & "><font size=""1""><b><font face=""Verdana"" color=""#FFFFFF"">SCR</font></b></font></td>")
        PrintLine(4, "    <td width=40 height=""1"" bgcolor=" & GetHTMLColor(TeamList.Item(iTeam).PrimeColor) & "><div align=""center""><font size=""1""><b> <font face=""Verdana"" color=""#FFFFFF"">PAS</font></b></font></div></td>")
        PrintLine(4, "    <td align=center width=40 height=""1"" bgcolor=" & GetHTMLColor(TeamList.Item(iTeam).PrimeColor) & "><font size=""1""><b><font face=""Verdana"" color=""#FFFFFF"">HDL</font></b></font></td>")
        PrintLine(4, "    <td align=center width=40 bgcolor=" & GetHTMLColor(TeamList.Item(iTeam).PrimeColor) & "><font size=""1""><b><font face=""Verdana"" color=""#FFFFFF"">ORB</font></b></font></td>")
        PrintLine(4, "    <td align=center width=40 bgcolor=" & GetHTMLColor(TeamList.Item(iTeam).PrimeColor) & "><font size=""1""><b><font face=""Verdana"" color=""#FFFFFF"">DRB</font></b></font></td>")
        PrintLine(4, "    <td align=center width=40 bgcolor=" & GetHTMLColor(TeamList.Item(iTeam).PrimeColor) & "><font size=""1""><b><font face=""Verdana"" color=""#FFFFFF"">DEF</font></b></font></td>")
        PrintLine(4, "    <td align=center width=40 bgcolor=" & GetHTMLColor(TeamList.Item(iTeam).PrimeColor) & "><font size=""1""><b><font face=""Verdana"" color=""#FFFFFF"">BLK</font></b></font></td>")
        PrintLine(4, "    <td align=center width=40 bgcolor=" & GetHTMLColor(TeamList.Item(iTeam).PrimeColor) & "><font size=""1""><b><font face=""Verdana"" color=""#FFFFFF"">STL</font></b></font></td>")
        PrintLine(4, "    <td align=center width=40 bgcolor=" & GetHTMLColor(TeamList.Item(iTeam).PrimeColor) & "><font size=""1""><b><font face=""Verdana"" color=""#FFFFFF"">DRFL</font></b></font></td>")
        PrintLine(4, "    <td align=center width=40 bgcolor=" & GetHTMLColor(TeamList.Item(iTeam).PrimeColor) & "><font size=""1""><b><font face=""Verdana"" color=""#FFFFFF"">DI</font></b></font></td>")
        PrintLine(4, "    <td align=center width=40 bgcolor=" & GetHTMLColor(TeamList.Item(iTeam).PrimeColor) & "><font size=""1""><b><font face=""Verdana"" color=""#FFFFFF"">IQ</font></b></font></td>")
        PrintLine(4, "    <td align=center width=40 bgcolor=" & GetHTMLColor(TeamList.Item(iTeam).PrimeColor) & "><font size=""1""><b><font face=""Verdana"" color=""#FFFFFF"">ATH</font></b></font></td>")
        PrintLine(4, "  </tr>")

        ' Walks every roster slot from 1 to NumPlayers. A slot value of zero or less means no
        ' player, so that slot produces no output.
        For i = 1 To TeamList.Item(iTeam).NumPlayers
            If TeamList.Item(iTeam).GetCurrentPlayers(i) > 0 Then
                ' The slot's value is the key into PlayerList, so every field read inside this
                ' With block belongs to that player.
                With PlayerList.Item(TeamList.Item(iTeam).GetCurrentPlayers(i))
                    ' Reset for each player so that a position code outside 1 to 5 gives an empty
                    ' cell rather than the previous player's position.
                    sPosition = ""
                    If .Position = 1 Then
                        sPosition = "PG"
                    ElseIf .Position = 2 Then
                        sPosition = "SG"
                    ElseIf .Position = 3 Then
                        sPosition = "SF"
                    ElseIf .Position = 4 Then
                        sPosition = "PF"
                    ElseIf .Position = 5 Then
                        sPosition = "C"
                    End If

                    ' Every rating getter receives the same argument, 3, so all fifteen columns
                    ' come from one rating set. Changing the argument on only some lines would mix
                    ' sets within a single row.
                    aCurrOptions(1) = .GetFGI(3)
                    aCurrOptions(2) = .GetFGJ(3)
                    aCurrOptions(3) = .GetFT(3)
                    aCurrOptions(4) = .GetScoring(3)
                    aCurrOptions(5) = .GetPassing(3)
                    aCurrOptions(6) = .GetHandling(3)
                    aCurrOptions(7) = .GetOReb(3)
                    aCurrOptions(8) = .GetDReb(3)
                    aCurrOptions(9) = .GetDefender(3)
                    aCurrOptions(10) = .GetBlock(3)
                    aCurrOptions(11) = .GetSteal(3)
                    aCurrOptions(12) = .GetDrawFoul(3)
                    aCurrOptions(13) = .GetDiscipline(3)
                    aCurrOptions(14) = .GetBballIQ(3)
                    aCurrOptions(15) = .GetAthletic(3)
                    ' Row shading follows the slot index i, not the number of rows printed so far.
                    ' With slots holding 12, 0 and 7, slot 2 is skipped, and both printed rows (i
                    ' = 1 and i = 3) come out unshaded.
                    If i Mod 2 = 1 Then
                        PrintLine(4, "        <TR>")
                        PrintLine(4, "          <TD align=middle width=12><FONT size=1 face=""Verdana"">" & sPosition & "</FONT></TD>")
                        ' The player's name links to a page named after UniquePID plus .html.
                        ' Because the link is relative, the browser looks for that page in the
                        ' same folder as this report.
                        PrintLine(4, "          <TD align=left width=150><FONT size=1 face=""Verdana""><a href=" & .UniquePID & ".html>" & .GetFirstName & " " & .GetLastName & "</a></FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40><FONT size=1 face=""Verdana"">" & aCurrOptions(1) & "</FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40><FONT size=1 face=""Verdana"">" & aCurrOptions(2) & "</FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40><FONT size=1 face=""Verdana"">" & aCurrOptions(3) & "</FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40><FONT size=1 face=""Verdana"">" & aCurrOptions(4) & "</FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40><FONT size=1 face=""Verdana"">" & aCurrOptions(5) & "</FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40><FONT size=1 face=""Verdana"">" & aCurrOptions(6) & "</FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40><FONT size=1 face=""Verdana"">" & aCurrOptions(7) & "</FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40><FONT size=1 face=""Verdana"">" & aCurrOptions(8) & "</FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40><FONT size=1 face=""Verdana"">" & aCurrOptions(9) & "</FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40><FONT size=1 face=""Verdana"">" & aCurrOptions(10) & "</FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40><FONT size=1 face=""Verdana"">" & aCurrOptions(11) & "</FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40><FONT size=1 face=""Verdana"">" & aCurrOptions(12) & "</FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40><FONT size=1 face=""Verdana"">" & aCurrOptions(13) & "</FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40><FONT size=1 face=""Verdana"">" & aCurrOptions(14) & "</FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40><FONT size=1 face=""Verdana"">" & aCurrOptions(15) & "</FONT></TD></TR>")
                    Else
                        ' Even slots print the same cells with a #C0C0C0 background on each cell.
                        ' Any change to the column layout must be made in both branches so that
                        ' shaded and unshaded rows stay aligned.
                        PrintLine(4, "        <TR bgColor=#808080>")
                        PrintLine(4, "          <TD align=middle width=12 bgcolor=""#C0C0C0""><FONT size=1 face=""Verdana"">" & sPosition & "</FONT></TD>")
                        PrintLine(4, "          <TD align=left width=150 bgcolor=""#C0C0C0""><FONT size=1 face=""Verdana""><a href=" & .UniquePID & ".html>" & .GetFirstName & " " & .GetLastName & "</a></FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40 bgcolor=""#C0C0C0""><FONT size=1 face=""Verdana"">" & aCurrOptions(1) & "</FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40 bgcolor=""#C0C0C0""><FONT size=1 face=""Verdana"">" & aCurrOptions(2) & "</FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40 bgcolor=""#C0C0C0""><FONT size=1 face=""Verdana"">" & aCurrOptions(3) & "</FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40 bgcolor=""#C0C0C0""><FONT size=1 face=""Verdana"">" & aCurrOptions(4) & "</FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40 bgcolor=""#C0C0C0""><FONT size=1 face=""Verdana"">" & aCurrOptions(5) & "</FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40 bgcolor=""#C0C0C0""><FONT size=1 face=""Verdana"">" & aCurrOptions(6) & "</FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40 bgcolor=""#C0C0C0""><FONT size=1 face=""Verdana"">" & aCurrOptions(7) & "</FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40 bgcolor=""#C0C0C0""><FONT size=1 face=""Verdana"">" & aCurrOptions(8) & "</FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40 bgcolor=""#C0C0C0""><FONT size=1 face=""Verdana"">" & aCurrOptions(9) & "</FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40 bgcolor=""#C0C0C0""><FONT size=1 face=""Verdana"">" & aCurrOptions(10) & "</FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40 bgcolor=""#C0C0C0""><FONT size=1 face=""Verdana"">" & aCurrOptions(11) & "</FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40 bgcolor=""#C0C0C0""><FONT size=1 face=""Verdana"">" & aCurrOptions(12) & "</FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40 bgcolor=""#C0C0C0""><FONT size=1 face=""Verdana"">" & aCurrOptions(13) & "</FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40 bgcolor=""#C0C0C0""><FONT size=1 face=""Verdana"">" & aCurrOptions(14) & "</FONT></TD>")
                        PrintLine(4, "          <TD align=middle width=40 bgcolor=""#C0C0C0""><FONT size=1 face=""Verdana"">" & aCurrOptions(15) & "</FONT></TD></TR>")
                    End If
                End With
            End If
        Next i
        ' Closes the table after the loop, so a roster with no filled slots still produces a table
        ' containing only the header row.
        PrintLine(4, "  </TABLE>")
    End Sub

End Module
