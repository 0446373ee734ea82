' Builds two views for the coach office form: a recruit signings report, for the whole league or
' for one conference chosen by intReportConf, and a tournament bubble projection. ShowSignings
' sorts teams by school name. For each team it scans RecruitList for committed recruits and reads
' each one's Signings row from the working save database to word the line as a verbal or a signed
' letter. ShowBubble runs CalculateBubble under frmPopup's progress bar, and CalculateBubble fills
' intCurrentRank, intRPIRank and intConfChamp. ShowBubble then reads those arrays to fill the in
' and out grids and to star conference champions.
Option Strict Off
Option Explicit On

Partial Public Class frmCoachOffice
	Inherits LoadOnceForm

    Private btnReport As System.Windows.Forms.Button
    ''' <summary>
    ''' 0 selects the league-wide signings report; any other value is used directly as a
    ''' ConferenceList index for a single-conference report.
    ''' </summary>
    Private intReportConf As Short

    ''' <summary>
    ''' Rebuilds SigningsGridRecords as a line-per-row text report. The second column holds 10000 on
    ''' heading, separator and placeholder rows, and the recruit's 1-based RecruitList position on
    ''' recruit rows.
    ''' </summary>
    Private Sub ShowSignings()

        Dim bFound As Boolean
        Dim dbSave As DAO.Database
        Dim qdSigning As DAO.QueryDef
        Dim rsSigning As DAO.Recordset
        Dim i, j, iSwap As Short
        Dim strSwap As String
        ' These are filled from index 1, so a team count or conference size above 352 would run
        ' past the arrays.
        Dim strSchool(352) As String
        Dim iTeamID(352) As Short
        Dim oRecruit As clsRecruit

        fraSignings.Visible = True
        ' The grid stays hidden while SigningsGridRecords is refilled and is shown again after all rows are
        ' added.
        SigningsGrid.Visible = False
        SigningsGridRecords.Clear()

        If intReportConf = 0 Then

            ' Copies names and IDs into parallel arrays so the sort below can reorder both
            ' together.
            For i = 1 To TeamList.Count
                strSchool(i) = TeamList.Item(i).GetSchoolName
                iTeamID(i) = TeamList.Item(i).TeamID
            Next

            ' Bubble sort, ascending by school name. Each swap moves the name and the ID together
            ' so iTeamID(i) stays paired with strSchool(i). For example, ("Ohio", 7), ("Army", 2)
            ' becomes ("Army", 2), ("Ohio", 7) after one compare.
            For i = 1 To TeamList.Count
                For j = 1 To TeamList.Count - 1
                    If strSchool(j) > strSchool(j + 1) Then
                        strSwap = strSchool(j)
                        strSchool(j) = strSchool(j + 1)
                        strSchool(j + 1) = strSwap
                        iSwap = iTeamID(j)
                        iTeamID(j) = iTeamID(j + 1)
                        iTeamID(j + 1) = iSwap
                    End If
                Next
            Next

            ' The 10000 marker keeps heading rows apart from recruit rows, whose second column is
            ' a RecruitList position.
            SigningsGridRecords.Rows.Add(League.GetLeagueName & " - Recruit Signings Report", 10000)
            SigningsGridRecords.Rows.Add(" ", 10000)

            For i = 1 To TeamList.Count
                SigningsGridRecords.Rows.Add(" ", 10000)
                ' iTeamID(i) holds a TeamID and is used as the TeamList key here, so these lookups
                ' depend on TeamID matching the team's key in TeamList.
                SigningsGridRecords.Rows.Add(TeamList.Item(iTeamID(i)).GetSchoolName & " " & TeamList.Item(iTeamID(i)).GetMascotName & " Recruit Signings Report", 10000)
                SigningsGridRecords.Rows.Add("-----------------------------------------------------------", 10000)
                bFound = False

                ' Every recruit is checked against every team, so the work grows as teams times
                ' recruits. bFound decides whether the placeholder line is added after the scan.
                For j = 1 To RecruitList.Count
                    oRecruit = RecruitList.Item(j)
                    If oRecruit.CommittedTeam = TeamList.Item(iTeamID(i)).TeamID Then
                        bFound = True
                        ' The save file is opened once per matching recruit, with True for options
                        ' and for read-only. It is closed again before the next recruit.
                        dbSave = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, True)
                        ' A temporary unnamed QueryDef with a Long parameter. The recruit's
                        ' RecruitList position j is passed as the Signings.Recruit key.
                        qdSigning = dbSave.CreateQueryDef("", "PARAMETERS pRecruit Long; SELECT * FROM Signings WHERE Recruit = pRecruit")
                        qdSigning.Parameters("pRecruit").Value = CInt(j)
                        rsSigning = qdSigning.OpenRecordset()
                        ' Only the first returned row's Type is read. "V" gives a verbal line and
                        ' "S" a letter-of-intent line. Any other value adds no row for this
                        ' recruit, yet bFound is already True, so no placeholder appears either.
                        If rsSigning.Fields("Type").Value = "V" Then
                            SigningsGridRecords.Rows.Add(ConvertPosition(oRecruit.Position) & " " & oRecruit.GetFirstName & " " & oRecruit.GetLastName & " has given a verbal to attend", j)
                        ElseIf rsSigning.Fields("Type").Value = "S" Then
                            SigningsGridRecords.Rows.Add(ConvertPosition(oRecruit.Position) & " " & oRecruit.GetFirstName & " " & oRecruit.GetLastName & " has signed a letter of intent", j)
                        End If
                        ' Objects are closed in the reverse of the order they were opened:
                        ' recordset, then querydef, then database.
                        rsSigning.Close()
                        qdSigning.Close()
                        dbSave.Close()
                    End If
                    oRecruit = Nothing
                Next

                If Not bFound Then
                    SigningsGridRecords.Rows.Add("No recruits signed at this time", 10000)
                End If
            Next

        Else

            ' Conference branch. It follows the same steps as the league branch, but the team set
            ' is the conference's GetTeams(1..NumTeams), and the heading uses the conference name.
            For i = 1 To ConferenceList.Item(intReportConf).NumTeams
                strSchool(i) = TeamList.Item(ConferenceList.Item(intReportConf).GetTeams(i)).GetSchoolName
                iTeamID(i) = TeamList.Item(ConferenceList.Item(intReportConf).GetTeams(i)).TeamID
            Next

            For i = 1 To ConferenceList.Item(intReportConf).NumTeams
                For j = 1 To ConferenceList.Item(intReportConf).NumTeams - 1
                    If strSchool(j) > strSchool(j + 1) Then
                        strSwap = strSchool(j)
                        strSchool(j) = strSchool(j + 1)
                        strSchool(j + 1) = strSwap
                        iSwap = iTeamID(j)
                        iTeamID(j) = iTeamID(j + 1)
                        iTeamID(j + 1) = iSwap
                    End If
                Next
            Next

            SigningsGridRecords.Rows.Add(ConferenceList.Item(intReportConf).GetConfName & " - Recruit Report", 10000)
            SigningsGridRecords.Rows.Add(" ", 10000)

            For i = 1 To ConferenceList.Item(intReportConf).NumTeams
                SigningsGridRecords.Rows.Add(" ", 10000)
                SigningsGridRecords.Rows.Add(TeamList.Item(iTeamID(i)).GetSchoolName & " " & TeamList.Item(iTeamID(i)).GetMascotName & " Recruit Signings Report", 10000)
                SigningsGridRecords.Rows.Add("-----------------------------------------------------------", 10000)
                bFound = False

                For j = 1 To RecruitList.Count
                    oRecruit = RecruitList.Item(j)
                    If oRecruit.CommittedTeam = TeamList.Item(iTeamID(i)).TeamID Then
                        bFound = True
                        dbSave = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, True)
                        qdSigning = dbSave.CreateQueryDef("", "PARAMETERS pRecruit Long; SELECT * FROM Signings WHERE Recruit = pRecruit")
                        qdSigning.Parameters("pRecruit").Value = CInt(j)
                        rsSigning = qdSigning.OpenRecordset()
                        If rsSigning.Fields("Type").Value = "V" Then
                            SigningsGridRecords.Rows.Add(ConvertPosition(oRecruit.Position) & " " & oRecruit.GetFirstName & " " & oRecruit.GetLastName & " has given a verbal to attend", j)
                        ElseIf rsSigning.Fields("Type").Value = "S" Then
                            SigningsGridRecords.Rows.Add(ConvertPosition(oRecruit.Position) & " " & oRecruit.GetFirstName & " " & oRecruit.GetLastName & " has signed a letter of intent", j)
                        End If
                        rsSigning.Close()
                        qdSigning.Close()
                        dbSave.Close()
                    End If
                    oRecruit = Nothing
                Next

                If Not bFound Then
                    SigningsGridRecords.Rows.Add("No recruits signed at this time", 10000)
                End If
            Next

        End If

        ' The grid is shown again only once every team section has been written.
        SigningsGrid.Visible = True
    End Sub

    Private Sub ShowBubble()

        ' Outside game dates 277 to 315 only the overlay is shown. fraBubble becomes visible
        ' either way, so the frame appears with the overlay covering the grids.
        If League.GameDate < 277 Or League.GameDate > 315 Then
            imgBubbleOverlay.Visible = True
        Else

            Dim i As Short
            Dim str As String

            ' The popup starts with an empty bar. CalculateBubble advances it six times through
            ' MoveBar, which matches iProgress = 6, with iIncrements counting the steps taken.
            With frmPopup
                .Show()
                .imgProgressBar.Width = 0
                .imgProgressBar.Visible = True
            End With

            iProgress = 6
            iIncrements = 0

            frmPopup.labMessage.Text = "Analyzing Bubble Teams"
            ' Lets the popup paint its message before the long calculation ties up the UI thread.
            System.Windows.Forms.Application.DoEvents()

            CalculateBubble()

            frmPopup.Close()

            imgBubbleOverlay.Visible = False

            BubbleInGridRecords.Clear()
            BubbleOutGridRecords.Clear()

            ' Lists the 68 field teams in intCurrentRank order. A "*" marks a team equal to
            ' intConfChamp looked up by its ConferenceID.
            i = 1
            Do
                If intCurrentRank(i) = intConfChamp(TeamList.Item(intCurrentRank(i)).ConferenceID) Then
                    str = "*"
                Else
                    str = ""
                End If
                BubbleInGridRecords.Rows.Add(CStr(i) & ".", TeamList.Item(intCurrentRank(i)).GetSchoolName & " (" & CStr(TeamList.Item(intCurrentRank(i)).Wins) & "-" & CStr(TeamList.Item(intCurrentRank(i)).Losses) & ")", str)
                i = i + 1
            Loop Until i > 68

            ' Shows the first 25 of the up to 32 next-best teams without a bid. RPI is formatted
            ' ".000", so 0.6123 shows as ".612".
            i = 1
            Do
                BubbleOutGridRecords.Rows.Add(CStr(i) & ".", TeamList.Item(intRPIRank(i)).GetSchoolName & " (" & CStr(TeamList.Item(intRPIRank(i)).Wins) & "-" & CStr(TeamList.Item(intRPIRank(i)).Losses) & ")", Format(TeamList.Item(intRPIRank(i)).RPI, ".000"))
                i = i + 1
            Loop Until i > 25

        End If

        fraBubble.Visible = True
    End Sub

    ''' <summary>
    ''' Picks a 68-team field. Conference champions get automatic bids: the final-day winner of a
    ''' completed conference tournament, or else the top of the conference standings, except for a
    ''' conference abbreviated "Ind". The remaining slots are filled from a points score, and the
    ''' next 32 teams without a bid go to intRPIRank.
    ''' </summary>
    Private Sub CalculateBubble()

        Dim bTeamAutoBid(352) As Boolean
        Dim iCount As Integer
        Dim iGameBack As Integer
        Dim iGame As Integer
        ' Conference tournament games are searched for on schedule days 109 through 120.
        Dim iConfTournGame As Integer = 109
        Dim iSortIndex(352) As Integer
        Dim iSortPoints(352) As Integer
        Dim i, j, iSwapValue, iConfTeam(16), iConfWins(16), iInnerIndex, iGame11 As Integer
        Dim iConf, iTeam As Integer
        Dim iSDHomeWins, iSDAwayWins, iSDHomePoints, iSDVisitorScore As Integer
        Dim bConfTourn As Boolean

        ' Initialize

        For i = 1 To 68
            ' Only entries 1 to 68 here and 1 to 32 below are cleared, which are the ranges later
            ' filled and read.
            intCurrentRank(i) = 0
        Next

        For i = 1 To 32
            intRPIRank(i) = 0
            intConfChamp(i) = 0
        Next

        For i = 1 To 352
            bTeamAutoBid(i) = False
        Next

        iCount = 0
        ' Each conference resets this before its own search, so a conference with no tagged game
        ' never keeps the day found for an earlier conference.
        iGameBack = 109

        ' Set conference tournament winners
        ' These teams will automatically qualify for "March Madness"

        For iConf = 1 To ConferenceList.Count
            bConfTourn = False
            ' 0 means no tagged game was found for this conference.
            iGameBack = 0
            If ConferenceList.Item(iConf).ConfTourn = True Then

                ' Scans days 109 to 120 for games whose TournamentNumber equals ConferenceID + 10,
                ' and later days overwrite earlier ones. For example, ConferenceID 3 looks for 13;
                ' with games on days 115 and 117, iGameBack ends at 117. iSDHomePoints serves only
                ' as a game index here.
                For iGame11 = iConfTournGame To 120
                    For iSDHomePoints = 1 To ScheduleList(iGame11).Count
                        If ScheduleList(iGame11).Item(iSDHomePoints).TournamentNumber = ConferenceList.Item(iConf).ConferenceID + 10 Then
                            iGameBack = iGame11
                        End If
                    Next
                Next

                ' GameDate - 196 converts the league date to a schedule day. The tournament counts
                ' as decided only once that day is past the last tagged day. For example, GameDate
                ' 315 gives day 119, and 119 <= 117 is false, so bConfTourn becomes True; GameDate
                ' 313 gives day 117, which is not yet past.
                If iGameBack = 0 Or League.GameDate - 196 <= iGameBack Then
                    bConfTourn = False
                Else
                    bConfTourn = True
                End If


                If bConfTourn = True Then
                    ' Each tagged game on that final day awards a bid. The home team wins when its
                    ' score is higher; a tie credits the visitor. iCount rises once per such game.
                    For iSDHomePoints = 1 To ScheduleList(iGameBack).Count
                        If ScheduleList(iGameBack).Item(iSDHomePoints).TournamentNumber = ConferenceList.Item(iConf).ConferenceID + 10 Then
                            If ScheduleList(iGameBack).Item(iSDHomePoints).HomeScore > ScheduleList(iGameBack).Item(iSDHomePoints).VisitorScore Then
                                bTeamAutoBid(ScheduleList(iGameBack).Item(iSDHomePoints).Home) = True
                                intConfChamp(iConf) = ScheduleList(iGameBack).Item(iSDHomePoints).Home
                            Else
                                bTeamAutoBid(ScheduleList(iGameBack).Item(iSDHomePoints).Visitor) = True
                                intConfChamp(iConf) = ScheduleList(iGameBack).Item(iSDHomePoints).Visitor
                            End If
                            iCount = iCount + 1
                        End If
                    Next
                End If
            End If

            ' Without a decided tournament, the champion comes from conference standings instead,
            ' but a conference abbreviated "Ind" gets none.
            If bConfTourn = False And ConferenceList.Item(iConf).GetConfAbbrev <> "Ind" Then

                ' The standings arrays hold 16 entries, so a conference larger than 16 teams would
                ' overflow them.
                For i = 1 To 16
                    iConfTeam(i) = 0
                    iConfWins(i) = 0
                Next

                For iGame = 1 To ConferenceList.Item(iConf).NumTeams
                    iConfTeam(iGame) = ConferenceList.Item(iConf).GetTeams(iGame)
                    iConfWins(iGame) = TeamList.Item(iConfTeam(iGame)).ConfWins
                Next

                ' Bubble sort, descending by conference wins, moving team IDs with the wins.
                For iGame = 1 To ConferenceList.Item(iConf).NumTeams
                    For iInnerIndex = 1 To ConferenceList.Item(iConf).NumTeams - 1
                        If iConfWins(iInnerIndex) < iConfWins(iInnerIndex + 1) Then

                            iSwapValue = iConfWins(iInnerIndex)
                            iConfWins(iInnerIndex) = iConfWins(iInnerIndex + 1)
                            iConfWins(iInnerIndex + 1) = iSwapValue
                            iSwapValue = iConfTeam(iInnerIndex)
                            iConfTeam(iInnerIndex) = iConfTeam(iInnerIndex + 1)
                            iConfTeam(iInnerIndex + 1) = iSwapValue

                        End If
                    Next
                Next

                ' Head 2 Head

                For iGame = 1 To ConferenceList.Item(iConf).NumTeams
                    ' Another pass over adjacent pairs that are tied on conference wins. A swap
                    ' happens only when the lower-placed team comes out ahead in the tie-break.
                    For iInnerIndex = 1 To ConferenceList.Item(iConf).NumTeams - 1
                        If iConfWins(iInnerIndex) = iConfWins(iInnerIndex + 1) Then
                            ' Despite the names, iSDHomeWins and iSDHomePoints total the wins and
                            ' points of the team at iInnerIndex in every venue. iSDAwayWins and
                            ' iSDVisitorScore total those of the team at iInnerIndex + 1.
                            iSDHomeWins = 0
                            iSDAwayWins = 0
                            iSDHomePoints = 0
                            iSDVisitorScore = 0

                            ' Days 43 to 106 are scanned for meetings of the pair. A higher home
                            ' score is a home win, and a tie counts as a road win.
                            For i = 43 To 106
                                For j = 1 To ScheduleList(i).Count

                                    If ScheduleList(i).Item(j).Home = iConfTeam(iInnerIndex) And ScheduleList(i).Item(j).Visitor = iConfTeam(iInnerIndex + 1) Then
                                        If ScheduleList(i).Item(j).HomeScore > ScheduleList(i).Item(j).VisitorScore Then
                                            iSDHomeWins = iSDHomeWins + 1
                                        Else
                                            iSDAwayWins = iSDAwayWins + 1
                                        End If

                                        iSDHomePoints = iSDHomePoints + ScheduleList(i).Item(j).HomeScore
                                        iSDVisitorScore = iSDVisitorScore + ScheduleList(i).Item(j).VisitorScore

                                    ElseIf ScheduleList(i).Item(j).Visitor = iConfTeam(iInnerIndex) And ScheduleList(i).Item(j).Home = iConfTeam(iInnerIndex + 1) Then

                                        If ScheduleList(i).Item(j).HomeScore > ScheduleList(i).Item(j).VisitorScore Then
                                            iSDAwayWins = iSDAwayWins + 1
                                        Else
                                            iSDHomeWins = iSDHomeWins + 1
                                        End If

                                        iSDVisitorScore = iSDVisitorScore + ScheduleList(i).Item(j).HomeScore
                                        iSDHomePoints = iSDHomePoints + ScheduleList(i).Item(j).VisitorScore

                                    End If

                                Next
                            Next

                            ' Tie-break order is head-to-head wins, then head-to-head points, then
                            ' RPI. For example, A sits above B on 10 wins each; B beat A twice and
                            ' A won once, so 2 > 1 and B moves up.
                            If iSDHomeWins <= iSDAwayWins Then

                                If iSDAwayWins > iSDHomeWins Then

                                    iSwapValue = iConfWins(iInnerIndex)
                                    iConfWins(iInnerIndex) = iConfWins(iInnerIndex + 1)
                                    iConfWins(iInnerIndex + 1) = iSwapValue
                                    iSwapValue = iConfTeam(iInnerIndex)
                                    iConfTeam(iInnerIndex) = iConfTeam(iInnerIndex + 1)
                                    iConfTeam(iInnerIndex + 1) = iSwapValue

                                ElseIf iSDHomePoints <= iSDVisitorScore Then

                                    If iSDVisitorScore > iSDHomePoints Then

                                        iSwapValue = iConfWins(iInnerIndex)
                                        iConfWins(iInnerIndex) = iConfWins(iInnerIndex + 1)
                                        iConfWins(iInnerIndex + 1) = iSwapValue
                                        iSwapValue = iConfTeam(iInnerIndex)
                                        iConfTeam(iInnerIndex) = iConfTeam(iInnerIndex + 1)
                                        iConfTeam(iInnerIndex + 1) = iSwapValue

                                    ElseIf TeamList.Item(iConfTeam(iInnerIndex + 1)).RPI > TeamList.Item(iConfTeam(iInnerIndex)).RPI Then

                                        iSwapValue = iConfWins(iInnerIndex)
                                        iConfWins(iInnerIndex) = iConfWins(iInnerIndex + 1)
                                        iConfWins(iInnerIndex + 1) = iSwapValue
                                        iSwapValue = iConfTeam(iInnerIndex)
                                        iConfTeam(iInnerIndex) = iConfTeam(iInnerIndex + 1)
                                        iConfTeam(iInnerIndex + 1) = iSwapValue

                                    End If

                                End If
                            End If
                        End If

                    Next
                Next

                ' The team left at the top of the sorted standings gets the bid and is recorded as
                ' champion.
                bTeamAutoBid(iConfTeam(1)) = True
                intConfChamp(iConf) = iConfTeam(1)
                iCount = iCount + 1

            End If

        Next        'End conference loop

        ' First of six progress steps. Each one raises iIncrements and moves the popup bar.
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()
        PSDoevents()

        ' Now find top teams outside conferences

        For i = 1 To 352
            iSortIndex(i) = 0
            iSortPoints(i) = 0
        Next

        iIncrements = iIncrements + 1
        frmPopup.MoveBar()
        PSDoevents()

        ' Points formula. RPIRank 1 gives Int(352 / 2.5) = 140. Prestige 80 adds Int(0.8 * 60) =
        ' 48. Rank 5 adds 51 - 5 = 46. WinPct 800 adds Int(70 * 0.8) = 56. The total is 290.
        For iTeam = 1 To TeamList.Count
            iSortIndex(iTeam) = TeamList.Item(iTeam).TeamID
            iSortPoints(iTeam) = Int((353 - TeamList.Item(iTeam).RPIRank) / 2.5)
            iSortPoints(iTeam) = iSortPoints(iTeam) + Int((ConferenceList.Item(TeamList.Item(iTeam).ConferenceID).Prestige / 100) * 60)
            If TeamList.Item(iTeam).Rank > 0 Then iSortPoints(iTeam) = iSortPoints(iTeam) + 51 - TeamList.Item(iTeam).Rank
            iSortPoints(iTeam) = iSortPoints(iTeam) + Int(70 * (TeamList.Item(iTeam).WinPct / 1000))
            ' A losing conference record scales points by 0.95 when one game under, 0.9 when two
            ' under, and 0.75 when further under. For example, 290 at one game under becomes
            ' Int(275.5) = 275.
            If TeamList.Item(iTeam).ConfWins < TeamList.Item(iTeam).ConfLosses Then
                If (TeamList.Item(iTeam).ConfLosses - TeamList.Item(iTeam).ConfWins) = 1 Then
                    iSortPoints(iTeam) = Int(iSortPoints(iTeam) * 0.95)
                ElseIf (TeamList.Item(iTeam).ConfLosses - TeamList.Item(iTeam).ConfWins) = 2 Then
                    iSortPoints(iTeam) = Int(iSortPoints(iTeam) * 0.9)
                Else
                    iSortPoints(iTeam) = Int(iSortPoints(iTeam) * 0.75)
                End If
            End If

            ' Counts games up to the current schedule day. Home wins add 2 against RPI top 25 and
            ' 1 against ranks 26 to 50. Road wins add 5, 3 and 1 for the top 25, 26 to 50 and 51
            ' to 100.
            For iGame = 1 To League.GameDate - 196
                For iGame11 = 1 To ScheduleList(iGame).Count
                    If ScheduleList(iGame).Item(iGame11).Home = TeamList.Item(iTeam).TeamID Then
                        If TeamList.Item(ScheduleList(iGame).Item(iGame11).Visitor).RPIRank <= 25 Then
                            If ScheduleList(iGame).Item(iGame11).HomeScore > ScheduleList(iGame).Item(iGame11).VisitorScore Then iSortPoints(iTeam) = iSortPoints(iTeam) + 2
                        ElseIf TeamList.Item(ScheduleList(iGame).Item(iGame11).Visitor).RPIRank <= 50 Then
                            If ScheduleList(iGame).Item(iGame11).HomeScore > ScheduleList(iGame).Item(iGame11).VisitorScore Then iSortPoints(iTeam) = iSortPoints(iTeam) + 1
                        ElseIf TeamList.Item(ScheduleList(iGame).Item(iGame11).Visitor).RPIRank <= 100 Then
                            If ScheduleList(iGame).Item(iGame11).HomeScore > ScheduleList(iGame).Item(iGame11).VisitorScore Then iSortPoints(iTeam) = iSortPoints(iTeam) + 0
                        End If

                    ElseIf ScheduleList(iGame).Item(iGame11).Visitor = TeamList.Item(iTeam).TeamID Then
                        If TeamList.Item(ScheduleList(iGame).Item(iGame11).Home).RPIRank <= 25 Then
                            If ScheduleList(iGame).Item(iGame11).VisitorScore > ScheduleList(iGame).Item(iGame11).HomeScore Then iSortPoints(iTeam) = iSortPoints(iTeam) + 5
                        ElseIf TeamList.Item(ScheduleList(iGame).Item(iGame11).Home).RPIRank <= 50 Then
                            If ScheduleList(iGame).Item(iGame11).VisitorScore > ScheduleList(iGame).Item(iGame11).HomeScore Then iSortPoints(iTeam) = iSortPoints(iTeam) + 3
                        ElseIf TeamList.Item(ScheduleList(iGame).Item(iGame11).Home).RPIRank <= 100 Then
                            If ScheduleList(iGame).Item(iGame11).VisitorScore > ScheduleList(iGame).Item(iGame11).HomeScore Then iSortPoints(iTeam) = iSortPoints(iTeam) + 1
                        End If
                    End If

                Next
            Next
            ' A WinPct below 475 cuts the score to 15%, so 290 becomes Int(43.5) = 43.
            If TeamList.Item(iTeam).WinPct < 475 Then iSortPoints(iTeam) = Int(iSortPoints(iTeam) * 0.15)
        Next

        iIncrements = iIncrements + 1
        frmPopup.MoveBar()
        PSDoevents()

        ' Bubble sort, descending by points, moving the TeamIDs held in iSortIndex along with
        ' them.
        For iTeam = 1 To TeamList.Count
            For iGame11 = 1 To TeamList.Count - 1
                If iSortPoints(iGame11) < iSortPoints(iGame11 + 1) Then

                    iSwapValue = iSortPoints(iGame11)
                    iSortPoints(iGame11) = iSortPoints(iGame11 + 1)
                    iSortPoints(iGame11 + 1) = iSwapValue
                    iSwapValue = iSortIndex(iGame11)
                    iSortIndex(iGame11) = iSortIndex(iGame11 + 1)
                    iSortIndex(iGame11 + 1) = iSwapValue

                End If
            Next
        Next

        iIncrements = iIncrements + 1
        frmPopup.MoveBar()
        PSDoevents()

        ' Adds at-large bids in points order until iCount reaches 68. Automatic-bid teams are
        ' skipped because they are already counted. Setting iTeam to TeamList.Count ends the loop
        ' at the next Next.
        For iTeam = 1 To TeamList.Count
            If iCount < 68 Then
                If bTeamAutoBid(iSortIndex(iTeam)) = False Then
                    iCount = iCount + 1
                    bTeamAutoBid(iSortIndex(iTeam)) = True
                End If

            Else
                iTeam = TeamList.Count
            End If

        Next

        ' intCurrentRank ends up listing every bid holder in points order, with automatic and
        ' at-large bids mixed together.
        iCount = 0
        For iTeam = 1 To TeamList.Count
            If bTeamAutoBid(iSortIndex(iTeam)) = True Then
                iCount = iCount + 1
                intCurrentRank(iCount) = iSortIndex(iTeam)
            End If
        Next

        iIncrements = iIncrements + 1
        frmPopup.MoveBar()
        PSDoevents()

        ' intRPIRank takes the first 32 teams without a bid in points order, the teams just
        ' outside the field.
        iCount = 0
        For iTeam = 1 To TeamList.Count
            If bTeamAutoBid(iSortIndex(iTeam)) = False And iCount < 32 Then
                iCount = iCount + 1
                intRPIRank(iCount) = iSortIndex(iTeam)
            End If
        Next

        iIncrements = iIncrements + 1
        frmPopup.MoveBar()
        PSDoevents()
    End Sub

End Class
