' Fills the recruit card for the recruit whose ID is in txtPID and loads the coach's notes on that
' recruit from the coach's save database. PopulateRankings reads recruit, team and report data
' from RecruitList, TeamList, CoachList and RecruitReportList. The more the coach's team has
' invested in the recruit, the more it reveals: spent recruiting points, a regional report or a
' national report each unlock more. PopulateNotes works on its own and needs only txtPID and the
' loaded coach. Both read txtPID, so it must hold a numeric ID before either runs.
Partial Public Class frmRecruitCard
    Inherits LoadOnceForm

    Private labSchools() As Label

    ''' <summary>
    ''' Fills the card for the recruit whose ID is in txtPID. The ID must be numeric because it is
    ''' also compared through CDbl, and labSchools must hold at least ten labels, indexed 0 to 9.
    ''' </summary>
    Private Sub PopulateRankings()
        Dim recruit As clsRecruit
        Dim I As Short
        Dim J As Short
        ' Only S(1) and S(2) are used, holding the current and previous rank of each pair shown as
        ' "current / last".
        Dim S(2) As String
        Dim regionID As Short
        Dim teamID As Short
        Dim seeAll As Boolean

        recruit = RecruitList.Item(Me.txtPID.Text)
        regionID = GetRegionByGroup(recruit.GetHomeState)
        ' A teamID of zero or less means the loaded coach has no team, and the card takes the
        ' reduced path in the final Else, where every team-specific field shows "N/A".
        teamID = CoachList.Item(League.CoachLoaded).TeamID
        seeAll = False

        'coach has a team
        If teamID > 0 Then

            'get visited
            If recruit.GetVisited(teamID) = True Then
                Me.labVisited.Text = "Yes"
            Else
                Me.labVisited.Text = "No"
            End If

            'get offered
            If recruit.GetScholarshipOffer(teamID) = True Then
                Me.labOffered.Text = "Yes"
            Else
                Me.labOffered.Text = "No"
            End If

            'sees everything if team has recruited
            If recruit.GetPointsSpent(teamID) > 0 Then
                seeAll = True
            Else
                'regional report on him lets us see everything
                If TeamList.Item(teamID).GetRecReport(regionID) = True Or TeamList.Item(teamID).GetRecReport(CShort(regionID + 6)) = True Then
                    seeAll = True
                End If

                'if he's in the top 150 and we have the national report, we see everything
                For I = 1 To 150
                    If RecruitReportList.Item(6).GetPlayer(I) = CDbl(Me.txtPID.Text) And (TeamList.Item(teamID).GetRecReport(6) = True Or TeamList.Item(teamID).GetRecReport(12) = True) Then
                        seeAll = True
                    End If
                Next
            End If

            If seeAll = True Then

                'get interested
                If League.GameDate <= 93 Then
                    If recruit.GetInterest(teamID) > 0 Then
                        If recruit.GetInterest(teamID) > 10 Then
                            Me.labInterested.Text = "Yes"
                        ElseIf recruit.GetInterest(teamID) > 5 Then
                            Me.labInterested.Text = "Some"
                        ElseIf recruit.GetInterest(teamID) > 0 Then
                            Me.labInterested.Text = "Low"
                        End If
                    Else
                        Me.labInterested.Text = "No"
                    End If
                Else
                    If recruit.GetInterest(teamID) > 0 Then
                        If recruit.GetInterest(teamID) > 30 Then
                            Me.labInterested.Text = "Yes"
                        ElseIf recruit.GetInterest(teamID) > 15 Then
                            Me.labInterested.Text = "Some"
                        ElseIf recruit.GetInterest(teamID) > 0 Then
                            Me.labInterested.Text = "Low"
                        End If
                    Else
                        Me.labInterested.Text = "No"
                    End If
                End If
            Else
                Me.labInterested.Text = "?"
            End If

            'WSSN rankings
            For I = 1 To 4
                If recruit.GetWSSNRank(I) > 0 Then
                    S(1) = CStr(recruit.GetWSSNRank(I))
                Else
                    S(1) = "NR"
                End If
                If recruit.GetWSSNRankLast(I) > 0 Then
                    S(2) = CStr(recruit.GetWSSNRankLast(I))
                Else
                    S(2) = "NR"
                End If
                If I = 1 Then
                    labRanking0.Text = S(1) & " / " & S(2)
                ElseIf I = 2 Then
                    labRanking1.Text = S(1) & " / " & S(2)
                ElseIf I = 3 Then
                    labRanking2.Text = S(1) & " / " & S(2)
                ElseIf I = 4 Then
                    labRanking3.Text = S(1) & " / " & S(2)
                End If
            Next I

            'national rankings
            'if we keep detailed reports on him
            If TeamList.Item(teamID).GetRecReport(6) = True Then
                For I = 1 To 2
                    If recruit.GetNationalRank(I) > 0 Then
                        S(1) = CStr(recruit.GetNationalRank(I))
                    Else
                        S(1) = "NR"
                    End If
                    If recruit.GetNationalRankLast(I) > 0 Then
                        S(2) = CStr(recruit.GetNationalRankLast(I))
                    Else
                        S(2) = "NR"
                    End If
                    If I = 1 Then
                        labRanking4.Text = S(1) & " / " & S(2)
                    ElseIf I = 2 Then
                        labRanking5.Text = S(1) & " / " & S(2)
                    End If
                Next I
            Else
                labRanking4.Text = "N/A"
                labRanking5.Text = "N/A"
            End If

            'regional rankings
            'if we keep detailed reports on him
            If TeamList.Item(teamID).GetRecReport(regionID) = True Then
                For I = 1 To 2
                    If recruit.GetRegionRank(I) > 0 Then
                        S(1) = CStr(recruit.GetRegionRank(I))
                    Else
                        S(1) = "NR"
                    End If
                    If recruit.GetRegionRankLast(I) > 0 Then
                        S(2) = CStr(recruit.GetRegionRankLast(I))
                    Else
                        S(2) = "NR"
                    End If
                    If I = 1 Then
                        labRanking6.Text = S(1) & " / " & S(2)
                    ElseIf I = 2 Then
                        labRanking7.Text = S(1) & " / " & S(2)
                    End If
                Next I
            Else
                labRanking6.Text = "N/A"
                labRanking7.Text = "N/A"
            End If

            'prospect list
            If TeamList.Item(teamID).GetRecReport(regionID) = True Then
                ' Every slot starts as "?" so that a recruit missing from the report still shows
                ' unknown schools instead of leftover text from an earlier recruit.
                For J = 0 To 9
                    labSchools(J).Text = "?"
                Next

                For I = 1 To 200
                    If RecruitReportList.Item(regionID).GetPlayer(I) = CDbl(Me.txtPID.Text) Then
                        For J = 0 To 9
                            ' GetPlayerTop positions 1 to 10 map to labSchools(0) to labSchools(9). An empty
                            ' position shows "N/A".
                            If recruit.GetPlayerTop(CShort(J + 1)) > 0 Then
                                ' GetPlayerTop returns a team ID, which is used as the TeamList
                                ' key to get the school name.
                                labSchools(J).Text = TeamList.Item(recruit.GetPlayerTop(CShort(J + 1))).GetSchoolName
                            Else
                                labSchools(J).Text = "N/A"
                            End If
                        Next J
                        I = 200
                    End If
                Next I
            ElseIf TeamList.Item(teamID).GetRecReport(6) = True Then
                For J = 0 To 9
                    labSchools(J).Text = "?"
                Next

                For I = 1 To 150
                    If RecruitReportList.Item(6).GetPlayer(I) = CDbl(Me.txtPID.Text) Then
                        For J = 0 To 9
                            If recruit.GetPlayerTop(CShort(J + 1)) > 0 Then
                                labSchools(J).Text = TeamList.Item(recruit.GetPlayerTop(CShort(J + 1))).GetSchoolName
                            Else
                                labSchools(J).Text = "N/A"
                            End If
                        Next J
                        I = 150
                    End If
                Next I
            Else
                For J = 0 To 9
                    labSchools(J).Text = "?"
                Next
            End If

            'prospect list - overwrite
            If recruit.GetPointsSpent(teamID) > 0 Then
                ' A team that has spent points always sees its own school in any top-ten position
                ' it holds. This shows even where the slot was left "?" for lack of a report.
                For I = 1 To 10
                    If recruit.GetPlayerTop(I) = teamID Then
                        labSchools(I - 1).Text = TeamList.Item(recruit.GetPlayerTop(I)).GetSchoolName
                    End If
                Next I
            End If

        Else
            Me.labVisited.Text = "N/A"
            Me.labOffered.Text = "N/A"
            Me.labInterested.Text = "N/A"
            For I = 1 To 4
                If recruit.GetWSSNRank(I) > 0 Then
                    S(1) = CStr(recruit.GetWSSNRank(I))
                Else
                    S(1) = "NR"
                End If
                If recruit.GetWSSNRankLast(I) > 0 Then
                    S(2) = CStr(recruit.GetWSSNRankLast(I))
                Else
                    S(2) = "NR"
                End If
                If I = 1 Then
                    labRanking0.Text = S(1) & " / " & S(2)
                ElseIf I = 2 Then
                    labRanking1.Text = S(1) & " / " & S(2)
                ElseIf I = 3 Then
                    labRanking2.Text = S(1) & " / " & S(2)
                ElseIf I = 4 Then
                    labRanking3.Text = S(1) & " / " & S(2)
                End If
            Next I

            labRanking4.Text = "N/A"
            labRanking5.Text = "N/A"
            labRanking6.Text = "N/A"
            labRanking7.Text = "N/A"

            For J = 0 To 9
                labSchools(J).Text = "N/A"
            Next J
        End If

        recruit = Nothing
    End Sub

    Private Sub PopulateNotes()
        Dim flg As Boolean

        flg = False

        ' The database path is the application folder's saves subfolder, plus the loaded coach's
        ' first and last name and the ".coa" extension.
        dkr = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(League.CoachLoaded).GetFirstName & " " & CoachList.Item(League.CoachLoaded).GetLastName & ".coa"
        dkp = DAODBEngine_definst.OpenDatabase(dkr, True, True, ";pwd=DB_PASSWORD_PLACEHOLDER")

        ' The first pass only checks whether any note row exists for this recruit, so the "no
        ' notes" message can be shown instead of an empty box.
        dkq = dkp.OpenRecordset("SELECT RecruitID FROM RecruitNotes")

        Do While dkq.EOF = False
            If dkq.Fields("RecruitID").Value = Me.txtPID.Text Then
                flg = True
            End If
            dkq.MoveNext()
        Loop
        ' dkq is reused for the second query, so the first recordset is closed before it is
        ' reassigned.
        dkq.Close()

        Me.txtNotes.Text = ""

        If flg = True Then
            ' Str on the numeric ID builds a plain number literal for the WHERE clause. Sorting by
            ' Date descending puts the newest note first, each on its own line with its converted
            ' date in brackets.
            dkq = dkp.OpenRecordset("SELECT * FROM RecruitNotes WHERE RecruitID = " & Str(CDbl(Me.txtPID.Text)) & " ORDER BY Date DESC")
            Do While dkq.EOF = False
                Me.txtNotes.Text = Me.txtNotes.Text & dkq.Fields("Note").Value & " (" & ConvertDate(dkq.Fields("Date").Value) & ")" & vbCrLf
                dkq.MoveNext()
            Loop
            dkq.Close()
        Else
            Me.txtNotes.Text = "You do not have any notes on this player"
        End If

        ' The database opened at the start is closed on both branches, after the last recordset is
        ' closed.
        dkp.Close()

    End Sub

End Class
