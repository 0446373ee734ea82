' Resolves college recruiting signings for one game day by walking every recruit in RecruitList,
' deciding whether and where each unsigned, qualified recruit signs, and then updating teams,
' coaches and save files to match. For each signing it mails a "sign" notice to the signing team's
' human coaches and a "nosign" notice to other human-owned teams whose offer is withdrawn. It also
' refunds other teams' bribes into their budgets, logs the signing team's bribe and awards
' recruiting points by the recruit's potential. It writes or updates one row in the Signings table
' of the working save. On day 203 or from day 344 on, it also writes a MediaNews story for each
' signing made in this pass.
Option Strict Off
Option Explicit On

Partial Public Class CRecruiting

    ''' <summary>
    ''' Connection to the working save; opened at the start of OfferScholarships, closed after the
    ''' recruit loop, and reopened only while news stories are written.
    ''' </summary>
    Private db As DAO.Database
    ''' <summary>
    ''' Shared recordset reused in turn for the Bribes, Signings and MediaNews tables; each use
    ''' opens and closes it before the next.
    ''' </summary>
    Private rs As DAO.Recordset
    ''' <summary>
    ''' Path of the per-coach save file that receives email rows, rebuilt from the recipient coach's
    ''' first and last name before every write.
    ''' </summary>
    Private loiFile As String

    ''' <summary>
    ''' Runs one signing pass over all recruits. Signed is set true on every signing path, so a
    ''' recruit handled here is skipped by later passes.
    ''' </summary>
    Private Sub OfferScholarships()

        Dim dbLOI2 As DAO.Database
        Dim rsLOI2 As DAO.Recordset
        Dim CurrentRecruit As clsRecruit

        Dim i As Short
        Dim J As Short

        ' Slots 1 to intNumSign hold, in signing order, the school name of each team signed with
        ' in this pass; index 0 is left unused.
        Dim straOffers(2000) As String

        ' Parallel to straOffers: the RecruitList index of each recruit signed in this pass. The
        ' news step reads it back to find the recruit.
        Dim aintOffersMade(2000) As Short 'recruit
        Dim intNumSign As Short
        Dim intRoll As Short
        Dim intChance As Short

        Dim blnCommitted As Boolean

        ' Opened before the loop because the Bribes and Signings writes inside it use db.
        db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, False)

        intNumSign = 0
        For i = 1 To 2000
            straOffers(i) = ""
            aintOffersMade(i) = 0
        Next i

        ' Every recruit advances the progress bar once, whether or not he signs.
        For i = 1 To RecruitList.Count
            CurrentRecruit = RecruitList.Item(i)

            If Not CurrentRecruit.Signed Then
                If CurrentRecruit.Qualified Then
                    ' Reset for each recruit. intRoll ends up holding the index of the signing
                    ' team, and blnCommitted stops the top-ten scan after the first match.
                    blnCommitted = False
                    intRoll = 0
                    ' Before day 344 only recruits with a verbal commitment can sign. From day 344
                    ' on, the committed team or the best-ranked offering team in the top ten is
                    ' used instead.
                    If League.GameDate < 344 Then
                        If CurrentRecruit.Verbal Then
                            ' A verbal recruit signs with his committed team only if that team is
                            ' still his first choice, it has offered him a scholarship and his SAT
                            ' meets its minimum. VB's And does not short-circuit, so all three
                            ' calls are made.
                            If CurrentRecruit.GetPlayerTop(1) = CurrentRecruit.CommittedTeam And CurrentRecruit.ScholarshipOffer(CurrentRecruit.CommittedTeam) And CurrentRecruit.SAT >= GetMinTestScore(CurrentRecruit.CommittedTeam) Then
                                'sign
                                CurrentRecruit.Signed = True
                                blnCommitted = True
                                intRoll = CurrentRecruit.CommittedTeam
                                intNumSign = intNumSign + 1
                                straOffers(intNumSign) = TeamList.Item(intRoll).GetSchoolName
                                aintOffersMade(intNumSign) = i
                            Else
                                ' Yields 1 to 1000, so the check below passes 2 times in 1000,
                                ' letting a verbal recruit sign early with his current first
                                ' choice instead.
                                intChance = Int(Rnd() * 1000) + 1
                                If intChance <= 2 Then
                                    If TeamList.Item(CurrentRecruit.GetPlayerTop(1)).ScholarshipsAvail >= 0 Then
                                        CurrentRecruit.Signed = True
                                        ' CommittedTeam is overwritten here, so the news title
                                        ' later names the team he actually signed with.
                                        CurrentRecruit.CommittedTeam = CurrentRecruit.GetPlayerTop(1)
                                        blnCommitted = True
                                        intRoll = CurrentRecruit.GetPlayerTop(1)
                                        intNumSign = intNumSign + 1
                                        straOffers(intNumSign) = TeamList.Item(intRoll).GetSchoolName
                                        aintOffersMade(intNumSign) = i
                                    End If
                                End If
                            End If
                        End If
                    Else
                        ' Late in the season, a recruit who already has a committed team can sign
                        ' only with that team; he never falls back to his top-ten list.
                        If CurrentRecruit.CommittedTeam > 0 Then
                            If CurrentRecruit.ScholarshipOffer(CurrentRecruit.CommittedTeam) Then
                                ' A recruit with Year above 0 skips the test score check. Only
                                ' Year 0 recruits must reach the team's minimum SAT.
                                If CurrentRecruit.Year > 0 Or (CurrentRecruit.Year = 0 And CurrentRecruit.SAT >= GetMinTestScore(CurrentRecruit.CommittedTeam)) Then
                                    'sign
                                    CurrentRecruit.Signed = True
                                    blnCommitted = True
                                    intRoll = CurrentRecruit.CommittedTeam
                                    intNumSign = intNumSign + 1
                                    straOffers(intNumSign) = TeamList.Item(intRoll).GetSchoolName
                                    aintOffersMade(intNumSign) = i
                                End If
                            End If
                        Else
                            ' Walks the top-ten list in rank order, skipping empty (0) slots. Once
                            ' one team qualifies, blnCommitted blocks the rest. Example: slot 1
                            ' has made no offer and slot 2 has, with Year 1, so he signs with slot
                            ' 2's team.
                            For J = 1 To 10
                                If (Not blnCommitted) And (CurrentRecruit.GetPlayerTop(J) > 0) Then
                                    If CurrentRecruit.ScholarshipOffer(CurrentRecruit.GetPlayerTop(J)) Then
                                        If CurrentRecruit.Year > 0 Or (CurrentRecruit.Year = 0 And CurrentRecruit.SAT >= GetMinTestScore(CurrentRecruit.GetPlayerTop(J))) Then
                                            'sign
                                            CurrentRecruit.Signed = True
                                            CurrentRecruit.CommittedTeam = CurrentRecruit.GetPlayerTop(J)
                                            blnCommitted = True
                                            intRoll = CurrentRecruit.GetPlayerTop(J)
                                            intNumSign = intNumSign + 1
                                            straOffers(intNumSign) = TeamList.Item(intRoll).GetSchoolName
                                            aintOffersMade(intNumSign) = i
                                        End If
                                    End If
                                End If
                            Next J
                        End If
                    End If

                    ' Everything below applies only to a recruit who signed in this pass, with
                    ' intRoll as the signing team's index.
                    If blnCommitted Then
                        If TeamList.Item(intRoll).HumanOwned Then
                            ' Coach slot 1 is checked here and the assigned coach below. Each
                            ' human one gets its own copy of the email in its own .coa file.
                            If TeamList.Item(intRoll).GetCoachID(1) > 0 Then
                                If CoachList.Item(TeamList.Item(intRoll).GetCoachID(1)).IsHuman Then
                                    ' Each human coach has a separate save file named "First
                                    ' Last.coa" under the saves folder that holds an Emails table.
                                    loiFile = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(intRoll).GetCoachID(1)).GetFirstName() & " " & CoachList.Item(TeamList.Item(intRoll).GetCoachID(1)).GetLastName() & ".coa"
                                    dbLOI2 = DAODBEngine_definst.OpenDatabase(loiFile, True, False, ";pwd=tcbenter")
                                    rsLOI2 = dbLOI2.OpenRecordset("Emails")

                                    rsLOI2.AddNew()
                                    rsLOI2.Fields("From").Value = "Athletic Director"
                                    rsLOI2.Fields("Subject").Value = CurrentRecruit.GetFirstName() & " " & CurrentRecruit.GetLastName() & " signs LOI"
                                    rsLOI2.Fields("Message").Value = "Coach -  " & CurrentRecruit.GetFirstName() & " " & CurrentRecruit.GetLastName() & " stopped by today to officially sign his LOI. I look forward to seeing what he can do for us in the future."
                                    rsLOI2.Fields("Day").Value = League.GameDate
                                    rsLOI2.Fields("CoachID").Value = CoachList.Item(TeamList.Item(intRoll).GetCoachID(1)).CoachID
                                    rsLOI2.Fields("ActionNeeded").Value = 0
                                    rsLOI2.Fields("ActionTaken").Value = 0
                                    ' Read is 0, so the message arrives unread. Type "sign" marks
                                    ' it as a signing notice rather than a withdrawal.
                                    rsLOI2.Fields("Read").Value = 0
                                    rsLOI2.Fields("Player").Value = 0
                                    rsLOI2.Fields("TeamID").Value = CoachList.Item(TeamList.Item(intRoll).GetCoachID(1)).TeamID
                                    rsLOI2.Fields("Type").Value = "sign"

                                    rsLOI2.Update(, False)
                                    rsLOI2.Close()
                                    dbLOI2.Close()

                                    ' The email sound plays only when the recipient is the coach
                                    ' currently loaded in the game.
                                    If CoachList.Item(TeamList.Item(intRoll).GetCoachID(1)).CoachID = League.CoachLoaded Then
                                        PlayNonLoopSound(True, "\audio\interface\email.wav")
                                    End If
                                End If
                            End If
                            ' GetAssignedCoach(1) gives a coach slot, which GetCoachID turns into
                            ' a coach ID. An ID of 0 means no coach is in that slot.
                            If TeamList.Item(intRoll).GetCoachID(TeamList.Item(intRoll).GetAssignedCoach(1)) > 0 Then
                                If CoachList.Item(TeamList.Item(intRoll).GetCoachID(TeamList.Item(intRoll).GetAssignedCoach(1))).IsHuman Then
                                    loiFile = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(intRoll).GetCoachID(TeamList.Item(intRoll).GetAssignedCoach(1))).GetFirstName() & " " & CoachList.Item(TeamList.Item(intRoll).GetCoachID(TeamList.Item(intRoll).GetAssignedCoach(1))).GetLastName() & ".coa"
                                    dbLOI2 = DAODBEngine_definst.OpenDatabase(loiFile, True, False, ";pwd=tcbenter")
                                    rsLOI2 = dbLOI2.OpenRecordset("Emails")

                                    rsLOI2.AddNew()
                                    rsLOI2.Fields("From").Value = "Athletic Director"
                                    rsLOI2.Fields("Subject").Value = CurrentRecruit.GetFirstName() & " " & CurrentRecruit.GetLastName() & " signs LOI"
                                    rsLOI2.Fields("Message").Value = "Coach -  " & CurrentRecruit.GetFirstName() & " " & CurrentRecruit.GetLastName() & " stopped by today to officially sign his LOI. I look forward to seeing what he can do for us in the future."
                                    rsLOI2.Fields("Day").Value = League.GameDate
                                    rsLOI2.Fields("CoachID").Value = CoachList.Item(TeamList.Item(intRoll).GetCoachID(TeamList.Item(intRoll).GetAssignedCoach(1))).CoachID
                                    rsLOI2.Fields("ActionNeeded").Value = 0
                                    rsLOI2.Fields("ActionTaken").Value = 0
                                    rsLOI2.Fields("Read").Value = 0
                                    rsLOI2.Fields("Player").Value = 0
                                    rsLOI2.Fields("TeamID").Value = CoachList.Item(TeamList.Item(intRoll).GetCoachID(TeamList.Item(intRoll).GetAssignedCoach(1))).TeamID
                                    rsLOI2.Fields("Type").Value = "sign"

                                    rsLOI2.Update(, False)
                                    rsLOI2.Close()
                                    dbLOI2.Close()

                                    If CoachList.Item(TeamList.Item(intRoll).GetCoachID(TeamList.Item(intRoll).GetAssignedCoach(1))).CoachID = League.CoachLoaded Then
                                        PlayNonLoopSound(True, "\audio\interface\email.wav")
                                    End If
                                End If
                            End If
                        End If
                        ' Settles every team's stake in this recruit. The team whose TeamID equals
                        ' intRoll has its bribe logged. Every other team is refunded and loses its
                        ' scholarship offer.
                        For J = 1 To TeamList.Count
                            If TeamList.Item(J).TeamID = intRoll Then
                                ' The bribe value is written into the Bribes table of the working
                                ' save along with the season, the head coach's UniqueCID and the
                                ' recruit's name.
                                If CurrentRecruit.GetBribes(J) > 0 Then
                                    rs = db.OpenRecordset("Bribes")
                                    rs.AddNew()
                                    rs.Fields("BribeID").Value = CurrentRecruit.GetBribes(J)
                                    rs.Fields("SeasonID").Value = League.SeasonID
                                    rs.Fields("CoachID").Value = CoachList.Item(TeamList.Item(intRoll).GetCoachID(1)).UniqueCID
                                    rs.Fields("TeamID").Value = intRoll
                                    rs.Fields("Player").Value = CurrentRecruit.GetFirstName() & " " & CurrentRecruit.GetLastName()
                                    rs.Update(, 0)
                                    rs.Close()
                                End If
                            Else
                                ' Refund by bribe level: 1 gives 1000, 2 gives 2000, 3 gives 5000,
                                ' 4 gives 10000, 5 gives 20000 and 6 gives 35000. Example: level 3
                                ' adds 5000 to CurrentBudget. Any other positive value refunds
                                ' nothing but is still cleared.
                                If CurrentRecruit.GetBribes(J) > 0 Then
                                    If CurrentRecruit.GetBribes(J) = 1 Then
                                        TeamList.Item(J).CurrentBudget = TeamList.Item(J).CurrentBudget + 1000
                                    ElseIf CurrentRecruit.GetBribes(J) = 2 Then
                                        TeamList.Item(J).CurrentBudget = TeamList.Item(J).CurrentBudget + 2000
                                    ElseIf CurrentRecruit.GetBribes(J) = 3 Then
                                        TeamList.Item(J).CurrentBudget = TeamList.Item(J).CurrentBudget + 5000
                                    ElseIf CurrentRecruit.GetBribes(J) = 4 Then
                                        TeamList.Item(J).CurrentBudget = TeamList.Item(J).CurrentBudget + 10000
                                    ElseIf CurrentRecruit.GetBribes(J) = 5 Then
                                        TeamList.Item(J).CurrentBudget = TeamList.Item(J).CurrentBudget + 20000
                                    ElseIf CurrentRecruit.GetBribes(J) = 6 Then
                                        TeamList.Item(J).CurrentBudget = TeamList.Item(J).CurrentBudget + 35000
                                    End If
                                    ' Clearing the bribe keeps a later pass from refunding it
                                    ' twice.
                                    CurrentRecruit.SetBribes(0, J)
                                End If

                                ' The offer is withdrawn and the slot is returned to
                                ' ScholarshipsAvail so the team can offer it to someone else.
                                ' Human-owned teams are told which school won the recruit.
                                If CurrentRecruit.ScholarshipOffer(J) Then
                                    CurrentRecruit.ScholarshipOffer(J) = False
                                    TeamList.Item(J).ScholarshipsAvail = TeamList.Item(J).ScholarshipsAvail + 1
                                    If TeamList.Item(J).HumanOwned Then
                                        If TeamList.Item(J).GetCoachID(1) > 0 AndAlso CoachList.Item(TeamList.Item(J).GetCoachID(1)).IsHuman Then
                                            loiFile = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(J).GetCoachID(1)).GetFirstName() & " " & CoachList.Item(TeamList.Item(J).GetCoachID(1)).GetLastName() & ".coa"
                                            dbLOI2 = DAODBEngine_definst.OpenDatabase(loiFile, True, False, ";pwd=tcbenter")
                                            rsLOI2 = dbLOI2.OpenRecordset("Emails")

                                            rsLOI2.AddNew()
                                            rsLOI2.Fields("From").Value = "Athletic Director"
                                            rsLOI2.Fields("Subject").Value = CurrentRecruit.GetFirstName() & " " & CurrentRecruit.GetLastName() & " signs LOI"
                                            ' intRoll is still the signing team here, so the
                                            ' message names the school the recruit chose, not team
                                            ' J.
                                            rsLOI2.Fields("Message").Value = "Coach - it appears that " & CurrentRecruit.GetFirstName() & " " & CurrentRecruit.GetLastName() & " has signed a LOI with " & TeamList.Item(intRoll).GetSchoolName() & ". His scholarship offer has been taken back for you to use elsewhere. Good luck."
                                            rsLOI2.Fields("Day").Value = League.GameDate
                                            rsLOI2.Fields("CoachID").Value = CoachList.Item(TeamList.Item(J).GetCoachID(1)).CoachID
                                            rsLOI2.Fields("ActionNeeded").Value = 0
                                            rsLOI2.Fields("ActionTaken").Value = 0
                                            rsLOI2.Fields("Read").Value = 0
                                            rsLOI2.Fields("Player").Value = 0
                                            rsLOI2.Fields("TeamID").Value = CoachList.Item(TeamList.Item(J).GetCoachID(1)).TeamID
                                            ' Type "nosign" separates this withdrawal notice from
                                            ' the "sign" email sent to the winning team.
                                            rsLOI2.Fields("Type").Value = "nosign"

                                            rsLOI2.Update(, False)
                                            rsLOI2.Close()
                                            dbLOI2.Close()

                                            If CoachList.Item(TeamList.Item(J).GetCoachID(1)).CoachID = League.CoachLoaded Then
                                                PlayNonLoopSound(True, "\audio\interface\email.wav")
                                            End If
                                        End If
                                        If TeamList.Item(J).GetCoachID(TeamList.Item(J).GetAssignedCoach(1)) > 0 Then
                                            If CoachList.Item(TeamList.Item(J).GetCoachID(TeamList.Item(J).GetAssignedCoach(1))).IsHuman Then
                                                loiFile = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(J).GetCoachID(TeamList.Item(J).GetAssignedCoach(1))).GetFirstName() & " " & CoachList.Item(TeamList.Item(J).GetCoachID(TeamList.Item(J).GetAssignedCoach(1))).GetLastName() & ".coa"
                                                dbLOI2 = DAODBEngine_definst.OpenDatabase(loiFile, True, False, ";pwd=tcbenter")
                                                rsLOI2 = dbLOI2.OpenRecordset("Emails")

                                                rsLOI2.AddNew()
                                                rsLOI2.Fields("From").Value = "Athletic Director"
                                                rsLOI2.Fields("Subject").Value = CurrentRecruit.GetFirstName() & " " & CurrentRecruit.GetLastName() & " signs LOI"
                                                rsLOI2.Fields("Message").Value = "Coach - it appears that " & CurrentRecruit.GetFirstName() & " " & CurrentRecruit.GetLastName() & " has signed a LOI with " & TeamList.Item(intRoll).GetSchoolName() & ". His scholarship offer has been taken back for you to use elsewhere. Good luck."
                                                rsLOI2.Fields("Day").Value = League.GameDate
                                                rsLOI2.Fields("CoachID").Value = CoachList.Item(TeamList.Item(J).GetCoachID(TeamList.Item(J).GetAssignedCoach(1))).CoachID
                                                rsLOI2.Fields("ActionNeeded").Value = 0
                                                rsLOI2.Fields("ActionTaken").Value = 0
                                                rsLOI2.Fields("Read").Value = 0
                                                rsLOI2.Fields("Player").Value = 0
                                                rsLOI2.Fields("TeamID").Value = CoachList.Item(TeamList.Item(J).GetCoachID(TeamList.Item(J).GetAssignedCoach(1))).TeamID
                                                rsLOI2.Fields("Type").Value = "nosign"

                                                rsLOI2.Update(, False)
                                                rsLOI2.Close()
                                                dbLOI2.Close()

                                                If CoachList.Item(TeamList.Item(J).GetCoachID(TeamList.Item(J).GetAssignedCoach(1))).CoachID = League.CoachLoaded Then
                                                    PlayNonLoopSound(True, "\audio\interface\email.wav")
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Next J
                        ' Scans the whole Signings table for a row already keyed to this recruit's
                        ' index. If one exists it is edited, so the signing overwrites it instead
                        ' of adding a second row.
                        Dim DAlreadyVerbal As Boolean
                        DAlreadyVerbal = False
                        rs = db.OpenRecordset("Signings")
                        Do Until rs.EOF
                            If rs.Fields("Recruit").Value = i Then
                                DAlreadyVerbal = True
                            End If
                            rs.MoveNext()
                        Loop
                        rs.Close()

                        Dim intPointsToAdd As Short
                        ' Points scale with CreditsPot: 1600 or more gives 5, 930 gives 4, 370
                        ' gives 3, 200 gives 2, and below 200 gives 1. Example: 950 passes the 930
                        ' test but not 1600, so 4 points.
                        If CurrentRecruit.CreditsPot >= 1600 Then
                            intPointsToAdd = 5
                        ElseIf CurrentRecruit.CreditsPot >= 930 Then
                            intPointsToAdd = 4
                        ElseIf CurrentRecruit.CreditsPot >= 370 Then
                            intPointsToAdd = 3
                        ElseIf CurrentRecruit.CreditsPot >= 200 Then
                            intPointsToAdd = 2
                        Else
                            intPointsToAdd = 1
                        End If

                        ' Both the assigned coach and the coach in slot 1 get the points, each
                        ' only if its ID is above 0.
                        If TeamList.Item(intRoll).GetCoachID(TeamList.Item(intRoll).GetAssignedCoach(1)) > 0 Then
                            CoachList.Item(TeamList.Item(intRoll).GetCoachID(TeamList.Item(intRoll).GetAssignedCoach(1))).RecPoints = CoachList.Item(TeamList.Item(intRoll).GetCoachID(TeamList.Item(intRoll).GetAssignedCoach(1))).RecPoints + intPointsToAdd
                        End If
                        If TeamList.Item(intRoll).GetCoachID(1) > 0 Then
                            CoachList.Item(TeamList.Item(intRoll).GetCoachID(1)).RecPoints = CoachList.Item(TeamList.Item(intRoll).GetCoachID(1)).RecPoints + intPointsToAdd
                        End If

                        ' The edit path keeps the existing Recruit key, while the new-row path
                        ' must set it.
                        If DAlreadyVerbal Then
                            rs = db.OpenRecordset("SELECT * FROM Signings WHERE Recruit = " & i)
                            rs.Edit()
                        Else
                            rs = db.OpenRecordset("Signings")
                            rs.AddNew()
                            rs.Fields("Recruit").Value = i
                        End If
                        ' Type "S" marks the row as a completed signing with the day and the
                        ' signing team's index.
                        rs.Fields("Day").Value = League.GameDate
                        rs.Fields("Team").Value = intRoll
                        rs.Fields("Type").Value = "S"
                        rs.Update(, 0)
                        rs.Close()
                    End If

                End If
            End If

            ' Progress advances once for each recruit in RecruitList, so the bar's total must
            ' match RecruitList.Count.
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()

            CurrentRecruit = Nothing
        Next i
        ' Closed here; on the other days the pass ends without reopening the file.
        db.Close()


        ' On other days recruits can still sign, but no news is written for them.
        If League.GameDate = 203 Or League.GameDate >= 344 Then 'the 203 day thing is for the coming of era 2 and need not be hard coded here

            db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, False)

            rs = db.OpenRecordset("MediaNews")

            ' Only signings made in this pass are reported, in the order they happened.
            For i = 1 To intNumSign
                ' aintOffersMade gives the recruit's RecruitList index. Every signing path leaves
                ' CommittedTeam set to the signing team, so the title and conference come from it.
                With RecruitList.Item(aintOffersMade(i))
                    rs.AddNew()
                    rs.Fields("Day").Value = League.GameDate
                    rs.Fields("StoryType").Value = 3
                    rs.Fields("Title").Value = .GetLastName & " signs LOI with " & TeamList.Item(.CommittedTeam).GetSchoolName
                    rs.Fields("Story").Value = ""

                    ' RefID stores the recruit's RecruitList index so the story can be traced back
                    ' to him.
                    rs.Fields("RefID").Value = aintOffersMade(i)
                    rs.Fields("Conf").Value = TeamList.Item(.CommittedTeam).ConferenceID
                    rs.Fields("Conf2").Value = 0
                    ' Story weight grows by one for each full 1000 of CreditsPot. Example: 1600 /
                    ' 1000 = 1.6, Int gives 1, plus 1 gives 2; 950 gives 1.
                    rs.Fields("StoryValue").Value = Int(.CreditsPot / 1000) + 1
                    rs.Update(, 0)
                End With
            Next i

            rs.Close()
            db.Close()

        End If

    End Sub
End Class
