Partial Public Class CRecruiting

    ''' <summary>
    ''' AI targeting: each CPU team's per-player budgets, then its recruiting priority lists. Both
    ''' steps move the progress bar once per team.
    ''' </summary>
    Private Sub InitializeRecTargeting()
        GenerateAIBudgets()
        GenerateAISigningList()
    End Sub

    ''' <summary>
    ''' The off-season recruiting period: calls, tapes, scouting and visits change interest and
    ''' rebuild each recruit's top ten, then recruits may give verbal commitments.
    ''' </summary>
    Private Sub OffSeasonRecruiting()
        UpdateSchoolList()
        ProcessVerbalCommitments()
    End Sub

    ''' <summary>
    ''' The signing periods (days 197 to 203 and from day 344): the period's contacts and visits
    ''' still count towards the top ten, then recruits sign their letters of intent.
    ''' </summary>
    Private Sub AIInterest()
        UpdateSchoolList()
        OfferScholarships()
    End Sub

    ''' <summary>
    ''' Junior college recruits (Year above 0) are not bound to the signing periods: one who has
    ''' given a verbal to a school that still offers him signs at once. His Signings row becomes
    ''' type "S" and the head coach of a human school is told.
    ''' </summary>
    Private Sub SignJUCOPlayers()
        Dim i As Short
        Dim bFound As Boolean
        Dim sFile As String

        db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, False)

        For i = 1 To RecruitList.Count
            With RecruitList.Item(i)
                If .Year > 0 And .Verbal And Not .Signed And .Qualified And .CommittedTeam > 0 Then
                    If .ScholarshipOffer(.CommittedTeam) Then
                        .Signed = True

                        ' The verbal's row is turned into the signing; a recruit without one gets a
                        ' new row.
                        bFound = False
                        rs = db.OpenRecordset("Signings")
                        Do While Not rs.EOF And Not bFound
                            If rs.Fields("Recruit").Value = i Then
                                bFound = True
                            Else
                                rs.MoveNext()
                            End If
                        Loop
                        If bFound Then
                            rs.Edit()
                        Else
                            rs.AddNew()
                            rs.Fields("Recruit").Value = i
                        End If
                        rs.Fields("Day").Value = League.GameDate
                        rs.Fields("Team").Value = .CommittedTeam
                        rs.Fields("Type").Value = "S"
                        rs.Update()
                        rs.Close()

                        If TeamList.Item(.CommittedTeam).HumanOwned And TeamList.Item(.CommittedTeam).GetCoachID(1) > 0 Then
                            If CoachList.Item(TeamList.Item(.CommittedTeam).GetCoachID(1)).IsHuman Then
                                sFile = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(.CommittedTeam).GetCoachID(1)).GetFirstName() & " " & CoachList.Item(TeamList.Item(.CommittedTeam).GetCoachID(1)).GetLastName() & ".coa"
                                wrs = DAODBEngine_definst.OpenDatabase(sFile, True, False, ";pwd=YOUR_DB_PASSWORD")
                                wrt = wrs.OpenRecordset("Emails")
                                wrt.AddNew()
                                wrt.Fields("From").Value = "Athletic Director"
                                wrt.Fields("Subject").Value = .GetFirstName() & " " & .GetLastName() & " signs LOI"
                                wrt.Fields("Message").Value = "Coach - " & .GetFirstName() & " " & .GetLastName() & " has finished at junior college and did not want to wait for the signing period. He stopped by today to sign his LOI."
                                wrt.Fields("Day").Value = League.GameDate
                                wrt.Fields("CoachID").Value = CoachList.Item(TeamList.Item(.CommittedTeam).GetCoachID(1)).CoachID
                                wrt.Fields("ActionNeeded").Value = 0
                                wrt.Fields("ActionTaken").Value = 0
                                wrt.Fields("Read").Value = 0
                                wrt.Fields("Player").Value = i
                                wrt.Fields("TeamID").Value = .CommittedTeam
                                wrt.Fields("Type").Value = "signing"
                                wrt.Update()
                                wrt.Close()
                                wrs.Close()
                                If CoachList.Item(TeamList.Item(.CommittedTeam).GetCoachID(1)).CoachID = League.CoachLoaded Then
                                    PlayNonLoopSound(True, "\audio\interface\email.wav")
                                End If
                            End If
                        End If
                    End If
                End If
            End With
        Next i

        db.Close()
    End Sub

    ''' <summary>
    ''' The recruiting combine in the first targeting week (days 92 to 98): high school recruits
    ''' who went to no summer camp show there, and every CPU-run team that watches one of them gets
    ''' its assigned coach's grade of him, as a game tape would give.
    ''' </summary>
    Private Sub RecruitCombine()
        Dim i As Short
        Dim j As Short
        Dim k As Short

        If League.GameDate < 92 Or League.GameDate > 98 Then Exit Sub

        For j = 1 To TeamList.Count
            If TeamList.Item(j).HumanOwned = False Or League.AutoOffseason = True Then
                For k = 1 To 50
                    i = TeamList.Item(j).GetWatchList(k)
                    If i > 0 Then
                        If RecruitList.Item(i).Year = 0 And RecruitList.Item(i).CampAttend = 0 Then
                            RateRecruit(TeamList.Item(j).TeamID, i, False)
                        End If
                    End If
                Next k
            End If
        Next j
    End Sub

End Class
