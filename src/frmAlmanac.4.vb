' Builds the almanac's past-standings table for one season and conference, and handles header
' clicks on the coach and player record grids. getStandings reads PastStandings rows from the
' working save database into the form-level arrays oTeam, oCW, oCL, oCP and oVal. It calls Sort on
' each division's slice of those arrays, then re-reads each team by TeamID in sorted order to add
' the display rows. Sort and getStandings share data only through those arrays, so Sort must run
' after its slice is filled and before the display loop reads it.
Partial Public Class frmAlmanac
    Inherits LoadOnceForm

    ''' <summary>
    ''' Conference ID used to filter PastStandings and to look up division names in ConferenceList;
    ''' getStandings reads it but never sets it.
    ''' </summary>
    Dim conf As Short


    Private Sub getStandings()
        Dim Y As Short
        Dim NoOfTeams As Short
        Dim inx As Short
        Dim x As Short
        Dim dx As Short
        Dim noDivs As Short
        Dim divt As Short
        Dim daodb As DAO.Database, cRS As DAO.Recordset


        standingsSourceTable.Clear()
        ' With no season selected, the table stays empty and the database is not opened.
        If cmbStandingsYear.SelectedIndex <= -1 Then Exit Sub

        Y = cmbStandingsYear.SelectedValue

        ' Clears slots 1 to 17 so values from a previous season or conference cannot carry over;
        ' slot 17 is also the swap slot used by Sort.
        For x = 1 To 17
            oTeam(x) = 0
            oCW(x) = 0
            oCL(x) = 0
            oCP(x) = 0
            oVal(x) = 0
        Next

        noDivs = 1
        NoOfTeams = 0
        daodb = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, True)
        cRS = daodb.OpenRecordset("SELECT * FROM PastStandings Where Season = " & Y & " AND ConferenceID = " & conf)
        ' This first pass only counts teams and detects divisions. Any row with DivisionID above
        ' zero switches to the two-division layout.
        While cRS.EOF = False
            If cRS.Fields("DivisionID").Value > 0 Then noDivs = 2
            NoOfTeams += 1
            cRS.MoveNext()
        End While
        cRS.Close()

        If noDivs = 1 Then
            x = 0
            cRS = daodb.OpenRecordset("SELECT * FROM PastStandings Where Season = " & Y & " AND ConferenceID = " & conf)
            While cRS.EOF = False
                x += 1
                oTeam(x) = cRS.Fields("TeamID").Value
                oCW(x) = cRS.Fields("ConfWins").Value
                oCL(x) = cRS.Fields("ConfLosses").Value
                ' Avoids dividing by zero for a team with no conference games; such a team gets a
                ' percentage of 0.
                If oCW(x) + oCL(x) > 0 Then
                    oCP(x) = oCW(x) / (oCW(x) + oCL(x))
                Else
                    oCP(x) = 0
                End If
                cRS.MoveNext()
            End While
            cRS.Close()

            Call Sort(NoOfTeams, 1)

            standingsSourceTable.Rows.Add(" ", "W", "L", "PCT", "W", "L", "PCT")

            For x = 1 To NoOfTeams
                ' Each sorted slot is looked up again by TeamID for the team name and overall
                ' record, which the arrays do not hold. WinPct is stored scaled by 1000, so 750
                ' prints as 0.750.
                cRS = daodb.OpenRecordset("SELECT * FROM PastStandings Where Season = " & Y & " AND ConferenceID = " & conf & " AND TeamID = " & oTeam(x))
                standingsSourceTable.Rows.Add(cRS.Fields("Team").Value, cRS.Fields("ConfWins").Value, cRS.Fields("ConfLosses").Value, Format(cRS.Fields("ConfWins").Value / (cRS.Fields("ConfWins").Value + cRS.Fields("ConfLosses").Value), "0.000"), cRS.Fields("Wins").Value, cRS.Fields("Losses").Value, Format(cRS.Fields("WinPct").Value / 1000, "0.000"))
                cRS.Close()
            Next
        Else
            x = 0
            inx = 0
            For divt = 1 To 2
                ' dx takes the running count before each division is loaded. After the loop it
                ' holds the number of division 1 teams, and division 2 fills slots dx+1 to
                ' NoOfTeams.
                dx = inx
                cRS = daodb.OpenRecordset("SELECT * FROM PastStandings Where Season = " & Y & " AND ConferenceID = " & conf & " AND DivisionID = " & divt)
                While cRS.EOF = False
                    x += 1
                    inx += 1
                    oTeam(x) = cRS.Fields("TeamID").Value
                    oCW(x) = cRS.Fields("ConfWins").Value
                    oCL(x) = cRS.Fields("ConfLosses").Value
                    If oCW(x) + oCL(x) > 0 Then
                        oCP(x) = oCW(x) / (oCW(x) + oCL(x))
                    Else
                        oCP(x) = 0
                    End If
                    cRS.MoveNext()
                End While
                cRS.Close()
            Next
            ' Each division is sorted only within its own slice, so teams never cross divisions.
            ' With 6 and 5 teams, slots 1-6 and 7-11 are sorted separately.
            Call Sort(dx, 1)
            Call Sort(NoOfTeams - dx, dx + 1)

            standingsSourceTable.Rows.Add(UCase(ConferenceList.Item(conf).GetDivName(1)), "W", "L", "PCT", "W", "L", "PCT")
            For x = 1 To dx
                cRS = daodb.OpenRecordset("SELECT * FROM PastStandings Where Season = " & Y & " AND ConferenceID = " & conf & " AND TeamID = " & oTeam(x))
                standingsSourceTable.Rows.Add(cRS.Fields("Team").Value, cRS.Fields("ConfWins").Value, cRS.Fields("ConfLosses").Value, _
                            Format(cRS.Fields("ConfWins").Value / (cRS.Fields("ConfWins").Value + cRS.Fields("ConfLosses").Value), "0.000"), _
                            cRS.Fields("Wins").Value, cRS.Fields("Losses").Value, _
                            Format(cRS.Fields("WinPct").Value / 1000, "0.000"))
                cRS.Close()
            Next
            ' Blank row separating the two division blocks.
            standingsSourceTable.Rows.Add(" ", " ", " ", " ", " ", " ", " ")
            standingsSourceTable.Rows.Add(UCase(ConferenceList.Item(conf).GetDivName(2)), "W", "L", "PCT", "W", "L", "PCT")
            For x = dx + 1 To NoOfTeams
                cRS = daodb.OpenRecordset("SELECT * FROM PastStandings Where Season = " & Y & " AND ConferenceID = " & conf & " AND TeamID = " & oTeam(x))
                standingsSourceTable.Rows.Add(cRS.Fields("Team").Value, cRS.Fields("ConfWins").Value, cRS.Fields("ConfLosses").Value, _
                            Format(cRS.Fields("ConfWins").Value / (cRS.Fields("ConfWins").Value + cRS.Fields("ConfLosses").Value), "0.000"), _
                            cRS.Fields("Wins").Value, cRS.Fields("Losses").Value, _
                            Format(cRS.Fields("WinPct").Value / 1000, "0.000"))
                cRS.Close()
            Next
            standingsSourceTable.Rows.Add(" ", " ", " ", " ", " ", " ", " ")
        End If
        daodb.Close()

        ' Releases the COM reference to the database after it is closed.
        ReleaseComObject(daodb)

    End Sub

    ''' <summary>
    ''' Orders the NoOfTeams entries starting at divfirst by games behind, breaking ties by
    ''' conference percentage, then wins, then losses. Every swap moves all five arrays together so
    ''' each slot stays one team's data.
    ''' </summary>
    Private Sub Sort(ByVal NoOfTeams As Short, ByVal divfirst As Short)
        Dim x As Short
        Dim z As Short

        oVal(divfirst) = 0

        ' Games behind is measured against the slice's current first entry. A reference at 10-4
        ' and a team at 8-6 give (10-8)/2 + (6-4)/2 = 2. The difference between any two entries
        ' does not depend on the reference, so the order matches measuring from the real leader.
        For x = divfirst + 1 To (divfirst + NoOfTeams - 1)
            oVal(x) = (oCW(divfirst) - oCW(x)) / 2 + (oCL(x) - oCL(divfirst)) / 2
        Next

        ' Bubble sort that makes NoOfTeams passes over adjacent pairs within the slice.
        For z = 1 To NoOfTeams
            For x = divfirst To divfirst + NoOfTeams - 2
                If oVal(x) > oVal(x + 1) Then
                    ' Slot 17 is the temporary for every swap, so a slice must fit in slots 1 to
                    ' 16.
                    oVal(17) = oVal(x)
                    oVal(x) = oVal(x + 1)
                    oVal(x + 1) = oVal(17)

                    oCP(17) = oCP(x)
                    oCP(x) = oCP(x + 1)
                    oCP(x + 1) = oCP(17)

                    oTeam(17) = oTeam(x)
                    oTeam(x) = oTeam(x + 1)
                    oTeam(x + 1) = oTeam(17)

                    oCL(17) = oCL(x)
                    oCL(x) = oCL(x + 1)
                    oCL(x + 1) = oCL(17)

                    oCW(17) = oCW(x)
                    oCW(x) = oCW(x + 1)
                    oCW(x + 1) = oCW(17)
                ElseIf oVal(x) = oVal(x + 1) AndAlso oCP(x) < oCP(x + 1) Then

                    oVal(17) = oVal(x)
                    oVal(x) = oVal(x + 1)
                    oVal(x + 1) = oVal(17)

                    oCP(17) = oCP(x)
                    oCP(x) = oCP(x + 1)
                    oCP(x + 1) = oCP(17)

                    oTeam(17) = oTeam(x)
                    oTeam(x) = oTeam(x + 1)
                    oTeam(x + 1) = oTeam(17)

                    oCL(17) = oCL(x)
                    oCL(x) = oCL(x + 1)
                    oCL(x + 1) = oCL(17)

                    oCW(17) = oCW(x)
                    oCW(x) = oCW(x + 1)
                    oCW(x + 1) = oCW(17)

                End If
                ' Pairs with equal percentage are then checked on wins and then on losses. These
                ' checks see the pair as it stands after any swap made just above.
                If oCP(x) = oCP(x + 1) AndAlso oCW(x) < oCW(x + 1) Then

                    oVal(17) = oVal(x)
                    oVal(x) = oVal(x + 1)
                    oVal(x + 1) = oVal(17)

                    oCP(17) = oCP(x)
                    oCP(x) = oCP(x + 1)
                    oCP(x + 1) = oCP(17)

                    oTeam(17) = oTeam(x)
                    oTeam(x) = oTeam(x + 1)
                    oTeam(x + 1) = oTeam(17)

                    oCL(17) = oCL(x)
                    oCL(x) = oCL(x + 1)
                    oCL(x + 1) = oCL(17)

                    oCW(17) = oCW(x)
                    oCW(x) = oCW(x + 1)
                    oCW(x + 1) = oCW(17)

                End If
                If oCP(x) = oCP(x + 1) AndAlso oCL(x) > oCL(x + 1) Then

                    oVal(17) = oVal(x)
                    oVal(x) = oVal(x + 1)
                    oVal(x + 1) = oVal(17)

                    oCP(17) = oCP(x)
                    oCP(x) = oCP(x + 1)
                    oCP(x + 1) = oCP(17)

                    oTeam(17) = oTeam(x)
                    oTeam(x) = oTeam(x + 1)
                    oTeam(x + 1) = oTeam(17)

                    oCL(17) = oCL(x)
                    oCL(x) = oCL(x + 1)
                    oCL(x + 1) = oCL(17)

                    oCW(17) = oCW(x)
                    oCW(x) = oCW(x + 1)
                    oCW(x + 1) = oCW(17)

                End If
            Next
        Next

        ' Recomputed from the sorted first entry, so oVal now holds games behind the first-place
        ' team, with 0 for that team itself.
        oVal(divfirst) = 0

        For x = divfirst + 1 To divfirst + NoOfTeams - 1
            oVal(x) = (oCW(divfirst) - oCW(x)) / 2 + (oCL(x) - oCL(divfirst)) / 2
        Next

    End Sub


    Private Sub CoachRecordsGrid_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles CoachRecordsGrid.ColumnHeaderMouseClick
        Dim q As Integer

        ' Any header click re-sorts by dStat descending, whatever column was clicked. Column 0 is
        ' then rewritten as rank labels 1., 2., and so on in the new order.
        CoachRecordsGrid.Sort(CoachRecordsGrid.Columns("dStat"), System.ComponentModel.ListSortDirection.Descending)

        For q = 1 To CoachRecordsGrid.RowCount
            CoachRecordsGrid.Item(0, q - 1).Value = q & "."
        Next

    End Sub

    Private Sub PlayerRecordsGrid_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles PlayerRecordsGrid.ColumnHeaderMouseClick
        ' Only a click on the first column is handled: it restores ascending order by the order
        ' column.
        If e.ColumnIndex = 0 Then
            PlayerRecordsGrid.Sort(PlayerRecordsGrid.Columns("order"), System.ComponentModel.ListSortDirection.Ascending)
        End If
    End Sub
End Class
