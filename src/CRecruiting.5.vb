' For each recruit still being recruited, this code rolls whether he gives a verbal commitment to
' one of his ten favorite teams, then records the outcome. A success moves the chosen team to the
' top of his favorites. It also writes a verbal signing row and a news story into the league save
' through the shared RecruitDb, and mails the human coaches of that team through their own coach
' files. Every other team then loses its scholarship offer, which goes back to its pool, and gets
' any bribe level refunded to its budget. Human coaches of those teams are sent a rejection mail.
' RecruitDb is opened at the start and closed at the end, and the popup progress bar advances once
' per recruit.
Partial Public Class CRecruiting
    ''' <summary>
    ''' Walks RecruitList from 1 to Count, and the loop position doubles as the Recruit and RefID
    ''' keys written to the database. A recruit gets at most one commitment per call because
    ''' VerbalYet blocks any further roll once it is set.
    ''' </summary>
    Private Sub ProcessVerbalCommitments()
        'allow players to commit verbally
        Dim lngCurRecruit As Short
        ' Starts as the recruit's stored Verbal flag, so a recruit who is already committed skips
        ' the roll loop but still goes through the offer clean-up below.
        Dim VerbalYet As Boolean
        ' Random roll from 1 to 100, compared against VerbSwitch.
        Dim VerbFairness As Short
        ' The threshold the roll must not exceed; it grows by one point for each interest point
        ' above 50.
        Dim VerbSwitch As Short
        ' Holds the committed team while the favorites list is shifted down.
        Dim intHolder As Short
        Dim intCount As Short
        Dim intCount2 As Short
        ' Connection for the per-coach save files, kept apart from RecruitDb, which holds the
        ' league save.
        Dim conn As DAO.Database
        Dim rst As DAO.Recordset
        'open connection to current user's save file
        RecruitDb = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, False)
        'for each player
        For lngCurRecruit = 1 To RecruitList.Count
            With RecruitList.Item(lngCurRecruit)
                ' Only recruits flagged Qualified take part; the others are left untouched but
                ' still count toward the progress bar.
                If .Qualified = True Then 'if the player is currently being recruited
                    VerbalYet = .Verbal
                    'continue through list
                    For intCount = 1 To 10
                        'determine if there is an interest in a team based on their favorites list
                        If .ScholarshipOffer(.GetPlayerTop(intCount)) = True And VerbalYet = False Then
                            ' Reached only when the team at this rank has offered a scholarship
                            ' and no commitment has happened yet. A team below 80 interest is
                            ' passed over, and the next rank is tried.
                            If .Interest(.GetPlayerTop(intCount)) >= 80 Then
                                ' Int(Rnd() * 100) yields 0 to 99, so the roll is 1 to 100.
                                VerbFairness = CShort(Int(Rnd() * 100) + 1)
                                ' Example: interest 80 gives 10 + 30 = 40, so rolls 1 to 40
                                ' commit, a 40 percent chance. Interest 95 gives 55 percent, and
                                ' interest of 140 or more would make the commitment certain.
                                VerbSwitch = 10 + (.Interest(.GetPlayerTop(intCount)) - 50)
                                If VerbFairness <= VerbSwitch Then

                                    ' Setting the local flag makes the offer test fail for the
                                    ' remaining ranks, so the loop runs on without a second
                                    ' commitment.
                                    VerbalYet = True
                                    .Verbal = True
                                    ' The value taken from the favorites list is then used
                                    ' directly as a TeamList index, as the Team field and as the
                                    ' CoachID lookup path.
                                    .CommittedTeam = .GetPlayerTop(intCount)

                                    'Newcode to rearrange favorites on verbal agreement
                                    If intCount > 1 Then
                                        'assign the verbal team to the highest favorite rating
                                        intHolder = .GetPlayerTop(intCount)
                                        ' Shifts ranks 1 to intCount-1 down one slot, then the
                                        ' held team goes into slot 1. Example: with favorites A,
                                        ' B, C and a commit at rank 3, C is held, slot 3 gets B,
                                        ' slot 2 gets A and slot 1 gets C, giving C, A, B.
                                        For intCount2 = intCount To 2 Step -1
                                            .SetPlayerTop(.GetPlayerTop(intCount2 - 1), intCount2)
                                        Next
                                        .SetPlayerTop(intHolder, 1)
                                    End If

                                    'commit player
                                    RecruitRs = RecruitDb.OpenRecordset("Signings")
                                    ' A verbal signing row (Type "V") keyed by the recruit's list
                                    ' position and the current game day.
                                    RecruitRs.AddNew()
                                    RecruitRs.Fields("Recruit").Value = lngCurRecruit
                                    RecruitRs.Fields("Day").Value = League.GameDate
                                    RecruitRs.Fields("Team").Value = .CommittedTeam
                                    RecruitRs.Fields("Type").Value = "V"
                                    RecruitRs.Update()
                                    ' Closed before the next table is opened because RecruitRs is
                                    ' reused for the news story.
                                    RecruitRs.Close()

                                    'send out press releases for commit
                                    RecruitRs = RecruitDb.OpenRecordset("MediaNews")
                                    RecruitRs.AddNew()
                                    ' On day 154, or on any day from 197 on, the story is dated
                                    ' today. On any other day it is pushed 0 to 6 days ahead at
                                    ' random.
                                    If League.GameDate = 154 Or League.GameDate >= 197 Then
                                        RecruitRs.Fields("Day").Value = League.GameDate
                                    Else
                                        RecruitRs.Fields("Day").Value = League.GameDate + Int(Rnd() * 7)
                                    End If
                                    RecruitRs.Fields("StoryType").Value = 3
                                    RecruitRs.Fields("Title").Value = .GetLastName & " gives verbal to " & TeamList.Item(.CommittedTeam).GetSchoolName()
                                    RecruitRs.Fields("Story").Value = ""
                                    RecruitRs.Fields("RefID").Value = lngCurRecruit
                                    ' Conf ties the story to the committed team's conference;
                                    ' Conf2 is left at 0.
                                    RecruitRs.Fields("Conf").Value = TeamList.Item(.CommittedTeam).ConferenceID
                                    RecruitRs.Fields("Conf2").Value = 0
                                    ' Example: a CreditsPot of 2500 gives Int(2.5) + 1 = 3, and
                                    ' any value under 1000 gives 1.
                                    RecruitRs.Fields("StoryValue").Value = Int(.CreditsPot / 1000) + 1
                                    RecruitRs.Update()
                                    RecruitRs.Close()

                                    'send email to coach
                                    If TeamList.Item(.CommittedTeam).HumanOwned = True Then
                                        ' Mail goes out only for a human-owned team. The head
                                        ' coach in slot 1 and the coach reached through
                                        ' GetAssignedCoach(1) are each tested on their own, and
                                        ' each gets a mail only if that coach is human.
                                        If CoachList.Item(TeamList.Item(.CommittedTeam).GetCoachID(1)).IsHuman Then
                                            ' The coach file is found by first and last name in
                                            ' the saves folder with a .coa extension, so the name
                                            ' must match the file on disk.
                                            CoachFilePath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(.CommittedTeam).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(.CommittedTeam).GetCoachID(1)).GetLastName & ".coa"
                                            ' Opened exclusive and writable; it is closed right
                                            ' after the single mail row is added.
                                            conn = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=tcbenter")

                                            rst = conn.OpenRecordset("Emails")
                                            rst.AddNew()
                                            rst.Fields("From").Value = .GetFirstName & " " & .GetLastName()
                                            rst.Fields("Subject").Value = "My Decision"
                                            rst.Fields("Message").Value = "Coach - I just wanted to let you know that I've made my decision and I've chosen your school. I look forward to playing for you in the near future."
                                            rst.Fields("Day").Value = League.GameDate
                                            ' CoachID and TeamID are copied from the coach record,
                                            ' not from the recruit.
                                            rst.Fields("CoachID").Value = CoachList.Item(TeamList.Item(.CommittedTeam).GetCoachID(1)).CoachID
                                            ' Both action flags and Read start at 0, so the mail
                                            ' arrives unread with nothing to act on.
                                            rst.Fields("ActionNeeded").Value = 0
                                            rst.Fields("ActionTaken").Value = 0
                                            rst.Fields("Read").Value = 0
                                            rst.Fields("Player").Value = 0
                                            rst.Fields("TeamID").Value = CoachList.Item(TeamList.Item(.CommittedTeam).GetCoachID(1)).TeamID
                                            rst.Fields("Type").Value = "verbal"
                                            rst.Update()
                                            rst.Close()

                                            ' Closed before the assigned-coach block reopens conn
                                            ' on a possibly different file.
                                            conn.Close()

                                            'play email sound if head coach is user
                                            If CoachList.Item(TeamList.Item(.CommittedTeam).GetCoachID(1)).CoachID = League.CoachLoaded Then Call PlayNonLoopSound(True, "\audio\interface\email.wav")
                                        End If
                                        ' GetAssignedCoach(1) supplies the slot that is passed to
                                        ' GetCoachID, so this block targets whichever coach that
                                        ' slot holds. It runs regardless of how the head coach
                                        ' block turned out.
                                        If CoachList.Item(TeamList.Item(.CommittedTeam).GetCoachID(TeamList.Item(.CommittedTeam).GetAssignedCoach(1))).IsHuman Then
                                            CoachFilePath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(.CommittedTeam).GetCoachID(TeamList.Item(.CommittedTeam).GetAssignedCoach(1))).GetFirstName & " " & CoachList.Item(TeamList.Item(.CommittedTeam).GetCoachID(TeamList.Item(.CommittedTeam).GetAssignedCoach(1))).GetLastName & ".coa"
                                            conn = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=tcbenter")

                                            rst = conn.OpenRecordset("Emails")
                                            rst.AddNew()
                                            rst.Fields("From").Value = .GetFirstName & " " & .GetLastName()
                                            rst.Fields("Subject").Value = "My Decision"
                                            rst.Fields("Message").Value = "Coach - I just wanted to let you know that I've made my decision and I've chosen your school. I look forward to playing for you in the near future."
                                            rst.Fields("Day").Value = League.GameDate
                                            rst.Fields("CoachID").Value = CoachList.Item(TeamList.Item(.CommittedTeam).GetCoachID(TeamList.Item(.CommittedTeam).GetAssignedCoach(1))).CoachID
                                            rst.Fields("ActionNeeded").Value = 0
                                            rst.Fields("ActionTaken").Value = 0
                                            rst.Fields("Read").Value = 0
                                            rst.Fields("Player").Value = 0
                                            rst.Fields("TeamID").Value = CoachList.Item(TeamList.Item(.CommittedTeam).GetCoachID(TeamList.Item(.CommittedTeam).GetAssignedCoach(1))).TeamID
                                            rst.Fields("Type").Value = "verbal"
                                            rst.Update()
                                            rst.Close()

                                            conn.Close()

                                            'play email sound if position coach is user
                                            If CoachList.Item(TeamList.Item(.CommittedTeam).GetCoachID(TeamList.Item(.CommittedTeam).GetAssignedCoach(1))).CoachID = League.CoachLoaded Then Call PlayNonLoopSound(True, "\audio\interface\email.wav")
                                        End If
                                    End If
                                Else
                                    ' A failed roll sets the counter to the loop's end value, so
                                    ' Next leaves the loop. Only the highest-ranked favorite that
                                    ' offered a scholarship with interest of at least 80 ever gets
                                    ' a roll in one call.
                                    intCount = 10
                                End If
                            End If
                        End If
                    Next

                    ' Also runs for recruits who were already verbal on entry. Offers and bribes
                    ' cleared here stay cleared, so later calls only act on offers or bribes added
                    ' since.
                    If VerbalYet Then
                        'tear up scholarships for other teams
                        For intCount = 1 To TeamList.Count
                            ' intCount serves both as the TeamList position and as the team index
                            ' for GetBribes and ScholarshipOffer, while the exclusion compares
                            ' against TeamID.
                            If TeamList.Item(intCount).TeamID <> .CommittedTeam Then
                                'award bribes
                                If .GetBribes(intCount) > 0 Then
                                    If .GetBribes(intCount) = 1 Then
                                        TeamList.Item(intCount).CurrentBudget = TeamList.Item(intCount).CurrentBudget + 1000
                                    ElseIf .GetBribes(intCount) = 2 Then
                                        TeamList.Item(intCount).CurrentBudget = TeamList.Item(intCount).CurrentBudget + 2000
                                    ElseIf .GetBribes(intCount) = 3 Then
                                        TeamList.Item(intCount).CurrentBudget = TeamList.Item(intCount).CurrentBudget + 5000
                                    ElseIf .GetBribes(intCount) = 4 Then
                                        TeamList.Item(intCount).CurrentBudget = TeamList.Item(intCount).CurrentBudget + 10000
                                    ElseIf .GetBribes(intCount) = 5 Then
                                        TeamList.Item(intCount).CurrentBudget = TeamList.Item(intCount).CurrentBudget + 20000
                                    ElseIf .GetBribes(intCount) = 6 Then
                                        TeamList.Item(intCount).CurrentBudget = TeamList.Item(intCount).CurrentBudget + 35000
                                    End If
                                    ' Reset after the refund so that a later call cannot refund
                                    ' the same bribe again.
                                    .SetBribes(0, intCount)
                                End If
                                If .ScholarshipOffer(intCount) = True Then
                                    .ScholarshipOffer(intCount) = False
                                    ' The withdrawn offer frees one scholarship for the losing
                                    ' team.
                                    TeamList.Item(intCount).ScholarshipsAvail = TeamList.Item(intCount).ScholarshipsAvail + 1

                                    'send letter to unsuccessful team's coaches
                                    If TeamList.Item(intCount).HumanOwned = True Then
                                        If CoachList.Item(TeamList.Item(intCount).GetCoachID(1)).IsHuman Then
                                            CoachFilePath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(intCount).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(intCount).GetCoachID(1)).GetLastName & ".coa"
                                            conn = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=tcbenter")

                                            rst = conn.OpenRecordset("Emails")
                                            rst.AddNew()
                                            rst.Fields("From").Value = .GetFirstName & " " & .GetLastName()
                                            rst.Fields("Subject").Value = "My Decision"
                                            ' The committed team's bribes were skipped by the
                                            ' clean-up above, so a positive value here still
                                            ' reflects them and picks the message that hints at
                                            ' them.
                                            If .GetBribes(.CommittedTeam) > 0 Then
                                                rst.Fields("Message").Value = "Coach - I just wanted to let you know that I've made my decision. It was close but " & TeamList.Item(.CommittedTeam).GetSchoolName() & " had some very compelling reasons for me to sign with them. Thanks for your interest. I'm sure you will be able to use the scholarship for another great player."
                                            Else
                                                rst.Fields("Message").Value = "Coach - I just wanted to let you know that I've made my decision and I've decided to go to " & TeamList.Item(.CommittedTeam).GetSchoolName() & " next season. Thanks for your interest. I'm sure you will be able to use the scholarship for another great player."
                                            End If
                                            rst.Fields("Day").Value = League.GameDate
                                            rst.Fields("CoachID").Value = CoachList.Item(TeamList.Item(intCount).GetCoachID(1)).CoachID
                                            rst.Fields("ActionNeeded").Value = 0
                                            rst.Fields("ActionTaken").Value = 0
                                            rst.Fields("Read").Value = 0
                                            rst.Fields("Player").Value = 0
                                            rst.Fields("TeamID").Value = CoachList.Item(TeamList.Item(intCount).GetCoachID(1)).TeamID
                                            ' "noverbal" marks the rejection mail, as against
                                            ' "verbal" for the winning team.
                                            rst.Fields("Type").Value = "noverbal"
                                            rst.Update()
                                            rst.Close()

                                            conn.Close()

                                            'play email sound if head coach is user
                                            If CoachList.Item(TeamList.Item(intCount).GetCoachID(1)).CoachID = League.CoachLoaded Then Call PlayNonLoopSound(True, "\audio\interface\email.wav")
                                        End If
                                        ' Same assigned-coach lookup as for the winning team, here
                                        ' through the losing team at intCount.
                                        If CoachList.Item(TeamList.Item(intCount).GetCoachID(TeamList.Item(intCount).GetAssignedCoach(1))).IsHuman Then
                                            CoachFilePath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(intCount).GetCoachID(TeamList.Item(intCount).GetAssignedCoach(1))).GetFirstName & " " & CoachList.Item(TeamList.Item(intCount).GetCoachID(TeamList.Item(intCount).GetAssignedCoach(1))).GetLastName & ".coa"
                                            conn = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=tcbenter")

                                            rst = conn.OpenRecordset("Emails")
                                            rst.AddNew()
                                            rst.Fields("From").Value = .GetFirstName & " " & .GetLastName()
                                            rst.Fields("Subject").Value = "My Decision"
                                            ' Repeats the bribe check on the committed team for
                                            ' the assigned coach's copy, so both losing coaches
                                            ' get the same wording.
                                            If .GetBribes(.CommittedTeam) > 0 Then
                                                rst.Fields("Message").Value = "Coach - I just wanted to let you know that I've made my decision. It was close but " & TeamList.Item(.CommittedTeam).GetSchoolName() & " had some very compelling reasons for me to sign with them. Thanks for your interest. I'm sure you will be able to use the scholarship for another great player."
                                            Else
                                                rst.Fields("Message").Value = "Coach - I just wanted to let you know that I've made my decision and I've decided to go to " & TeamList.Item(.CommittedTeam).GetSchoolName() & " next season. Thanks for your interest. I'm sure you will be able to use the scholarship for another great player."
                                            End If
                                            rst.Fields("Day").Value = League.GameDate
                                            rst.Fields("CoachID").Value = CoachList.Item(TeamList.Item(intCount).GetCoachID(TeamList.Item(intCount).GetAssignedCoach(1))).CoachID
                                            rst.Fields("ActionNeeded").Value = 0
                                            rst.Fields("ActionTaken").Value = 0
                                            rst.Fields("Read").Value = 0
                                            rst.Fields("Player").Value = 0
                                            rst.Fields("TeamID").Value = CoachList.Item(TeamList.Item(intCount).GetCoachID(TeamList.Item(intCount).GetAssignedCoach(1))).TeamID
                                            rst.Fields("Type").Value = "noverbal"
                                            rst.Update()
                                            rst.Close()

                                            conn.Close()

                                            'play email sound if position coach is user
                                            If CoachList.Item(TeamList.Item(intCount).GetCoachID(TeamList.Item(intCount).GetAssignedCoach(1))).CoachID = League.CoachLoaded Then Call PlayNonLoopSound(True, "\audio\interface\email.wav")
                                        End If
                                    End If
                                End If
                            End If
                        Next
                    End If
                End If
            End With

            ' Advanced once per recruit, qualified or not, so the bar takes RecruitList.Count
            ' steps from this method.
            iIncrements += 1
            frmPopup.MoveBar()
        Next


        ' Closes the league save opened at the start; every Signings and MediaNews row from this
        ' run goes through it.
        RecruitDb.Close()
    End Sub




End Class
