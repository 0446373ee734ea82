' Builds the almanac's coach and team record lists for the category picked in a combo box, sorted
' so the highest numeric value comes first. Both list builders clear a source table, add one row
' per coach or team, sort the matching grid on its dStat column and then rewrite the rank column
' in the new order. The field ce is set by the conference combo handler and decides whether the
' whole league or one conference's teams are listed, so it must be assigned before either builder
' runs. Retired coaches are read through DAO from the RetiredCoaches table of saves\working.cbb.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmAlmanac
    Inherits LoadOnceForm

    ''' <summary>
    ''' Refills coachRecSourceTable for the category chosen in cmbCoachRecordsCategory. With ce at 0 it lists every
    ''' coach with at least one game, followed by any retired coaches. Otherwise it lists the coach
    ''' in slot 1 of each team in conference ce. The rows are then sorted and renumbered.
    ''' </summary>
    Private Sub C0AA1()
        ' Opened twice: once to scan the table names, and again only when retired coaches must be
        ' read. The True, True arguments to DAO's OpenDatabase open it exclusive and read-only.
        Dim db As dao.Database
        ' statValue is the number the grid sorts on, and statText is what the row shows. Only
        ' category indices 0 through 12 set them, so any other index keeps the values from the
        ' previous row, or the initial " " and 0.
        Dim statValue As Double
        Dim i As Short
        ' Counts only the rows actually added, and keeps counting from active into retired
        ' coaches. These numbers are provisional, because the loop after the sort rewrites them.
        Dim rank As Short
        Dim statText As String = " "

        ' Cleared first so that repeated calls, one per category or conference change, do not pile
        ' up duplicate rows.
        coachRecSourceTable.Clear()

        Dim hasRetiredCoaches As Boolean = False

        db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb",
                                               True, True)

        ' Looks for the RetiredCoaches table before using it, since opening a recordset on a
        ' missing table would raise an error.
        For t As Integer = 0 To db.TableDefs.Count - 1
            If db.TableDefs(t).Name = "RetiredCoaches" Then
                hasRetiredCoaches = True
            End If
        Next

        ' Closed straight after the scan; the retired-coach branch opens it again only when the
        ' table exists.
        db.Close()

        If ce = 0 Then
            'Looking at coaches
            rank = 0
            ' CoachList is indexed from 1 up to Count here.
            For i = 1 To CoachList.Count
                ' Coaches with no games at all are left out of the league-wide list, whatever
                ' category is chosen.
                If CoachList.Item(i).CoachWins + CoachList.Item(i).CoachLosses > 0 Then
                    rank = rank + 1

                    'get school name
                    Dim schoolName As String
                    ' A TeamID of 0 or less gets a single-space school name instead of a lookup in
                    ' TeamList.
                    If CoachList.Item(i).TeamID > 0 Then
                        schoolName = TeamList.Item(CoachList.Item(i).TeamID).GetSchoolName
                    Else
                        schoolName = " "
                    End If


                    ' Each SelectedIndex maps to one coach property. With Option Strict Off,
                    ' assigning the number to statText converts it to a string implicitly.
                    If cmbCoachRecordsCategory.SelectedIndex = 0 Then
                        'Wins
                        statText = CoachList.Item(i).CoachWins
                        statValue = CoachList.Item(i).CoachWins
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 1 Then
                        'Losses
                        statText = CoachList.Item(i).CoachLosses
                        statValue = CoachList.Item(i).CoachLosses
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 2 Then
                        'Win percentage
                        If CoachList.Item(i).CoachWins + CoachList.Item(i).CoachLosses > 0 Then
                            ' Worked example: 30 wins and 10 losses give 30 / 40 = 0.75, shown as
                            ' "0.750". VB's / operator returns a Double even for whole-number
                            ' operands.
                            statText = Format(CoachList.Item(i).CoachWins / (CoachList.Item(i).CoachWins + CoachList.Item(i).CoachLosses), "0.000")
                            statValue = CoachList.Item(i).CoachWins / (CoachList.Item(i).CoachWins + CoachList.Item(i).CoachLosses)
                        Else
                            statText = ".000"
                            statValue = 0
                        End If
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 3 Then
                        'Conference Championships
                        statText = CoachList.Item(i).ConfChamps
                        statValue = CoachList.Item(i).ConfChamps
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 4 Then
                        'Tournament appearances
                        statText = CoachList.Item(i).MainTournAppear
                        statValue = CoachList.Item(i).MainTournAppear
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 5 Then
                        'Tournament wins
                        statText = CoachList.Item(i).Championships
                        statValue = CoachList.Item(i).Championships
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 6 Then
                        'Final4s
                        statText = CoachList.Item(i).Final4s
                        statValue = CoachList.Item(i).Final4s
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 7 Then
                        'Sweet 16s
                        statText = CoachList.Item(i).Sweet16s
                        statValue = CoachList.Item(i).Sweet16s
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 8 Then
                        'Second Tournament appearances
                        statText = CoachList.Item(i).SecondTournAppear
                        statValue = CoachList.Item(i).SecondTournAppear
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 9 Then
                        'Second Tournament wins
                        statText = CoachList.Item(i).SecondTournChamps
                        statValue = CoachList.Item(i).SecondTournChamps
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 10 Then
                        'Third Tournament appearances
                        statText = CoachList.Item(i).ThirdTournAppear
                        statValue = CoachList.Item(i).ThirdTournAppear
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 11 Then
                        'Third Tournament wins
                        statText = CoachList.Item(i).ThirdTournChamps
                        statValue = CoachList.Item(i).ThirdTournChamps
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 12 Then
                        '20 win seasons
                        statText = CoachList.Item(i).TwentyWinSeasons
                        statValue = CoachList.Item(i).TwentyWinSeasons
                    End If


                    ' Values go in the order rank, name, school, stat text, numeric stat, which
                    ' must match the column order of coachRecSourceTable.
                    coachRecSourceTable.Rows.Add(CStr(rank) & ".", CoachList.Item(i).GetFirstName & " " & CoachList.Item(i).GetLastName, schoolName, statText, statValue)
                End If
            Next

            ' Retired coaches are appended only in the league-wide view (ce = 0), after the active
            ' coaches.
            If hasRetiredCoaches = True Then
                'Get from database
                db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb",
                                                    True, True)

                ' The recordset is held in cr and walked row by row until EOF.
                cr = db.OpenRecordset("RetiredCoaches")

                Do Until cr.EOF
                    ' Mirrors the category mapping for active coaches, but reads the recordset's
                    ' columns, whose names differ from the coach properties (for example
                    ' MainAppear rather than MainTournAppear).
                    If cmbCoachRecordsCategory.SelectedIndex = 0 Then
                        'Wins
                        statText = cr.Fields("Wins").Value
                        statValue = cr.Fields("Wins").Value
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 1 Then
                        'Losses
                        statText = cr.Fields("Losses").Value
                        statValue = cr.Fields("Losses").Value
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 2 Then
                        'Win percentage
                        If cr.Fields("Wins").Value + cr.Fields("Losses").Value > 0 Then
                            statText = Format(cr.Fields("Wins").Value / (cr.Fields("Wins").Value + cr.Fields("Losses").Value), "0.000")
                            statValue = cr.Fields("Wins").Value / (cr.Fields("Wins").Value + cr.Fields("Losses").Value)
                        Else
                            statText = ".000"
                            statValue = 0
                        End If
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 3 Then
                        'Conference Championships
                        statText = cr.Fields("ConfChamps").Value
                        statValue = cr.Fields("ConfChamps").Value
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 4 Then
                        'Tournament appearances
                        statText = cr.Fields("MainAppear").Value
                        statValue = cr.Fields("MainAppear").Value
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 5 Then
                        'Tournament wins
                        statText = cr.Fields("MainChamps").Value
                        statValue = cr.Fields("MainChamps").Value
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 6 Then
                        'Final4s
                        statText = cr.Fields("Final4s").Value
                        statValue = cr.Fields("Final4s").Value
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 7 Then
                        'Sweet 16s
                        statText = cr.Fields("Sweet16s").Value
                        statValue = cr.Fields("Sweet16s").Value
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 8 Then
                        'Second Tournament appearances
                        statText = cr.Fields("SecondAppear").Value
                        statValue = cr.Fields("SecondAppear").Value
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 9 Then
                        'Second Tournament wins
                        statText = cr.Fields("SecondChamps").Value
                        statValue = cr.Fields("SecondChamps").Value
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 10 Then
                        'Third Tournament appearances
                        statText = cr.Fields("ThirdAppear").Value
                        statValue = cr.Fields("ThirdAppear").Value
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 11 Then
                        'Third Tournament wins
                        statText = cr.Fields("ThirdChamps").Value
                        statValue = cr.Fields("ThirdChamps").Value
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 12 Then
                        '20 win seasons
                        statText = cr.Fields("TwentyWins").Value
                        statValue = cr.Fields("TwentyWins").Value
                    End If

                    ' Retired rows are not filtered by games played, unlike active coaches.
                    rank = rank + 1

                    ' Retired names get a trailing "*", and their school column is a single space.
                    coachRecSourceTable.Rows.Add(CStr(rank) & ".", cr.Fields("FirstName").Value & " " & cr.Fields("LastName").Value & "*", " ", statText, statValue)

                    cr.MoveNext()
                Loop

                'close temp recordset and database
                cr.Close()
                ' The DAO recordset and database are COM objects, so they are released explicitly
                ' after closing.
                ReleaseComObject(cr)
                db.Close()
                ReleaseComObject(db)
            End If
        Else
            ' In the conference view the rank starts again from 0, and retired coaches are never
            ' included.
            rank = 0
            'Looking at team coaches
            For i = 1 To ConferenceList.Item(ce).NumTeams
                ' Only a team whose slot 1 coach ID is above 0 contributes a row, so teams without
                ' that coach are skipped.
                If TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1) > 0 Then
                    rank = rank + 1

                    'get school name
                    Dim schoolName As String
                    ' The school shown comes from the coach's own TeamID rather than from the
                    ' conference's team entry.
                    If CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).TeamID > 0 Then
                        schoolName = TeamList.Item(CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).TeamID).GetSchoolName
                    Else
                        schoolName = " "
                    End If

                    If cmbCoachRecordsCategory.SelectedIndex = 0 Then
                        'Wins
                        statText = CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).CoachWins
                        statValue = CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).CoachWins
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 1 Then
                        'Losses
                        statText = CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).CoachLosses
                        statValue = CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).CoachLosses
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 2 Then
                        'Win percentage
                        If CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).CoachWins + CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).CoachLosses > 0 Then
                            ' Same win-percentage formula as above. Example: 12 wins and 4 losses
                            ' give 12 / 16 = 0.75, shown as "0.750".
                            statText = Format(CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).CoachWins / (CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).CoachWins + CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).CoachLosses), "0.000")
                            statValue = CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).CoachWins / (CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).CoachWins + CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).CoachLosses)
                        Else
                            statText = ".000"
                            statValue = 0
                        End If
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 3 Then
                        'Conference Championships
                        statText = CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).ConfChamps
                        statValue = CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).ConfChamps
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 4 Then
                        'Tournament appearances
                        statText = CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).MainTournAppear
                        statValue = CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).MainTournAppear
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 5 Then
                        'Tournament wins
                        statText = CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).Championships
                        statValue = CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).Championships
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 6 Then
                        'Final4s
                        statText = CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).Final4s
                        statValue = CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).Final4s
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 7 Then
                        'Sweet 16s
                        statText = CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).Sweet16s
                        statValue = CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).Sweet16s
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 8 Then
                        'Second Tournament appearances
                        statText = CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).SecondTournAppear
                        statValue = CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).SecondTournAppear
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 9 Then
                        'Second Tournament wins
                        statText = CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).SecondTournChamps
                        statValue = CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).SecondTournChamps
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 10 Then
                        'Third Tournament appearances
                        statText = CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).ThirdTournAppear
                        statValue = CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).ThirdTournAppear
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 11 Then
                        'Third Tournament wins
                        statText = CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).ThirdTournChamps
                        statValue = CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).ThirdTournChamps
                    ElseIf cmbCoachRecordsCategory.SelectedIndex = 12 Then
                        '20 win seasons
                        statText = CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).TwentyWinSeasons
                        statValue = CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).TwentyWinSeasons
                    End If

                    ' Same column order as the active-coach rows: rank, name, school, stat text,
                    ' numeric stat.
                    coachRecSourceTable.Rows.Add(CStr(rank) & ".", CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(ConferenceList.Item(ce).GetTeams(i)).GetCoachID(1)).GetLastName, schoolName, statText, statValue)
                End If
            Next
        End If

        ' Sorting on the numeric dStat column rather than the text column keeps the order numeric.
        ' As text, "9" would rank above "12"; as numbers, 12 comes first.
        CoachRecordsGrid.Sort(CoachRecordsGrid.Columns("dStat"), System.ComponentModel.ListSortDirection.Descending)

        ' Rewrites column 0 after the sort, because the ranks added earlier follow insertion
        ' order. Tied values still get distinct consecutive numbers, such as 1., 2., 3.
        For i = 1 To CShort(CoachRecordsGrid.RowCount)
            CoachRecordsGrid.Item(0, i - 1).Value = CStr(i) & "."
        Next i
    End Sub

    Private Sub cmbTeamRecordsConferences_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTeamRecordsConferences.SelectedIndexChanged
        ' The selected value, not the index, becomes ce. A value of 0 selects the league-wide view
        ' and the league logo.
        ce = CShort(cmbTeamRecordsConferences.SelectedValue)

        'change logo
        Dim oldLogo As Image = imgConfLogo3.Image
        If ce = 0 Then
            ' Logos are loaded from disk under the "assn/" folder of League.GetLogoPath.
            imgConfLogo3.Image = Image.FromFile(League.GetLogoPath & "assn/" & League.GetLeagueLogoPath)
        Else
            imgConfLogo3.Image = Image.FromFile(League.GetLogoPath & "assn/" & ConferenceList.Item(ce).GetLogoPath)
        End If
        ' Image.FromFile keeps the file open until the image is disposed, so the replaced logo is
        ' disposed. The identity check avoids disposing the image now on display.
        If oldLogo IsNot Nothing AndAlso oldLogo IsNot imgConfLogo3.Image Then
            oldLogo.Dispose()
        End If
        ' The logo changes on every selection, but dp() runs only when validForm is True.
        If validForm = True Then
            ' Refreshes the team list for the new ce value.
            dp()
        End If
    End Sub

    Private Sub cmbTeamRecordsCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTeamRecordsCategory.SelectedIndexChanged
        ' Unlike the conference handler, this calls dp() without checking validForm.
        dp()
    End Sub

    ''' <summary>
    ''' Refills the team records table for the category chosen in cmbTeamRecordsCategory: every
    ''' team when ce is 0, otherwise the teams of conference ce. The rows are then sorted on the
    ''' numeric stat and renumbered, as the coach records are.
    ''' </summary>
    Private Sub dp()
        ' i and teamID are Short, so team counts and IDs must stay within Short's range.
        Dim i, teamID As Short
        Dim statValue As Double

        ' Cleared first so the refill does not append to the rows of the previous category or
        ' conference.
        teamRecSourceTable.Clear()
        If ce = 0 Then
            For i = 1 To TeamList.Count
                ' The ID read from entry i is then used as the TeamList index, so each team's
                ' TeamID is expected to index its own entry.
                teamID = TeamList.Item(i).TeamID
                statValue = TeamRecordValue(teamID)
                ' CStr(i) is a provisional rank; the loop after the sort replaces it.
                teamRecSourceTable.Rows.Add(CStr(i) & ".", TeamList.Item(teamID).GetSchoolName, TeamRecordText(statValue), statValue)
            Next
        Else
            For i = 1 To ConferenceList.Item(ce).NumTeams
                ' In the conference view, GetTeams(i) supplies the TeamList index directly.
                teamID = ConferenceList.Item(ce).GetTeams(i)
                statValue = TeamRecordValue(teamID)
                teamRecSourceTable.Rows.Add(CStr(i) & ".", TeamList.Item(teamID).GetSchoolName, TeamRecordText(statValue), statValue)
            Next
        End If

        ' Sorts descending on the numeric column and renumbers, exactly as C0AA1 does for coaches.
        TeamRecordsGrid.Sort(TeamRecordsGrid.Columns("dStat"), System.ComponentModel.ListSortDirection.Descending)
        For i = 1 To CShort(TeamRecordsGrid.RowCount)
            TeamRecordsGrid.Item(0, i - 1).Value = CStr(i) & "."
        Next i
    End Sub

    ''' <summary>
    ''' The team's value for the chosen category; the indices follow the items of
    ''' cmbTeamRecordsCategory.
    ''' </summary>
    Private Function TeamRecordValue(ByVal teamID As Short) As Double
        With TeamList.Item(teamID)
            ' Twelve categories, 0 through 11, are mapped here. Unlike the coach list, there is no
            ' twenty-win-season case.
            Select Case cmbTeamRecordsCategory.SelectedIndex
                Case 0 : Return .TeamWins
                Case 1 : Return .TeamLosses
                ' Worked example: 20 wins and 5 losses give 20 / 25 = 0.8. A team with no games
                ' returns 0 rather than dividing by zero.
                Case 2 : If .TeamWins + .TeamLosses > 0 Then Return .TeamWins / (.TeamWins + .TeamLosses) Else Return 0
                Case 3 : Return .TeamConfChamp
                Case 4 : Return .TeamMainTournAppear
                Case 5 : Return .TeamChampionships
                Case 6 : Return .TeamFinal4s
                Case 7 : Return .TeamSweet16s
                Case 8 : Return .TeamSecondTournAppear
                Case 9 : Return .TeamSecondTournChamps
                Case 10 : Return .TeamThirdTournAppear
                Case 11 : Return .TeamThirdTournChamps
            End Select
        End With
        ' Reached for any category index not listed above, such as -1 when nothing is selected, so
        ' such rows sort as 0.
        Return 0
    End Function

    ''' <summary>
    ''' Only the win-percentage category (index 2) is formatted to three decimals, so 0.8 shows as
    ''' "0.800". Every other value uses CStr, so 25 shows as "25".
    ''' </summary>
    Private Function TeamRecordText(ByVal statValue As Double) As String
        If cmbTeamRecordsCategory.SelectedIndex = 2 Then Return Format(statValue, "0.000")
        Return CStr(statValue)
    End Function

End Class
