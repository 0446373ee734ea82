' Handlers for the recruit card form, which place the recruit whose id is in txtPID onto a team's
' fixed-size slot lists (call, watch, game tape, live scouting, hosting, visit) and take off list
' entries or scholarship offers. Every add writes the id into the first slot holding 0, charges
' the matching Costs entry where one applies, and redraws through ShowRecruitOptions. Removals
' shift later entries down a slot so each list stays packed, with its zeros at the end. DoPrev and
' the call buttons work on League.TeamLoaded and redraw through ShowCard, while the list buttons
' work on RecruitingTeam.
Partial Public Class frmRecruitCard
    Inherits LoadOnceForm

    ''' <summary>
    ''' Declared with an upper bound of 5, so indexes run from 0 to 5; these handlers only read
    ''' entries 2 through 5 and never assign any of them.
    ''' </summary>
    Private Costs(5) As Short
    Private TimerAnswerComplete As Short

    ''' <summary>
    ''' Steps RN back one entry in the list IsCall selects, shows that entry's id in txtPID and
    ''' redraws the card through ShowCard with the same RN and IsCall.
    ''' </summary>
    Private Sub DoPrev()
        Dim A As Short
        ' IsCall picks the list being browsed: False walks RecruitOrder (up to 1800 entries), True
        ' walks the loaded team's call list (up to 50).
        If IsCall = False Then
            If RN > 1 Then
                RN -= CShort(1)
                txtPID.Text = CStr(RecruitOrder(RN))
            Else
                ' At the first entry the selection wraps to the last filled slot. A 0 marks the
                ' end of the list. If slot 1 is empty, RN becomes 0.
                For A = 1 To 1800
                    If RecruitOrder(A) = 0 Then
                        RN = A - CShort(1)
                        ' Setting A to the upper bound makes Next step past it and end the loop.
                        ' For example, with ids in slots 1 to 5 and a 0 in slot 6, RN becomes 5.
                        A = 1800
                    ElseIf A = 1800 Then
                        ' Reached only when no slot from 1 to 1799 held a 0, so a completely full
                        ' list wraps to its last entry.
                        RN = 1800
                    End If
                Next A
                txtPID.Text = CStr(RecruitOrder(RN))
            End If
        Else
            If RN > 1 Then
                RN -= CShort(1)
                txtPID.Text = CStr(TeamList(League.TeamLoaded).GetCallList(RN))
            Else
                For A = 1 To 50
                    If TeamList(League.TeamLoaded).GetCallList(A) = 0 Then
                        ' Same wrap as above but over the 50 call-list slots: with calls in slots
                        ' 1 to 3 and slot 4 empty, RN becomes 3.
                        RN = A - CShort(1)
                        A = 50
                    ElseIf A = 50 Then
                        RN = 50
                    End If
                Next A
                txtPID.Text = CStr(TeamList(League.TeamLoaded).GetCallList(RN))
            End If
        End If
        ShowCard(RN, IsCall)
    End Sub
    ''' <summary>
    ''' Adds the id to the first empty call slot and then, separately, to the first empty watch
    ''' slot. If a list has no 0 left, nothing is added to it and no message is shown. No search is
    ''' made for an existing entry, so repeated clicks fill further slots with the same id.
    ''' </summary>
    Private Sub AddBoth(sender As Object, e As EventArgs) Handles butAddBoth.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Dim A As Short
        For A = 1 To 50
            If TeamList(RecruitingTeam).GetCallList(A) = 0 Then
                ' CShort on text that is not a number raises an InvalidCastException, so txtPID
                ' must hold a numeric id.
                TeamList(RecruitingTeam).SetCallList(CShort(txtPID.Text), A)
                A = 50
            End If
        Next A
        For A = 1 To 50
            If TeamList(RecruitingTeam).GetWatchList(A) = 0 Then
                TeamList(RecruitingTeam).SetWatchList(CShort(txtPID.Text), A)
                A = 50
            End If
        Next A
        ShowRecruitOptions()
    End Sub
    Private Sub AddCall(sender As Object, e As EventArgs) Handles butAddCall.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Dim A As Short
        For A = 1 To 50
            If TeamList(RecruitingTeam).GetCallList(A) = 0 Then
                TeamList(RecruitingTeam).SetCallList(CShort(txtPID.Text), A)
                A = 50
            End If
        Next A
        ShowRecruitOptions()
    End Sub
    Private Sub AddWatch(sender As Object, e As EventArgs) Handles butAddWatch.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Dim A As Short
        For A = 1 To 50
            If TeamList(RecruitingTeam).GetWatchList(A) = 0 Then
                TeamList(RecruitingTeam).SetWatchList(CShort(txtPID.Text), A)
                A = 50
            End If
        Next A
        ShowRecruitOptions()
    End Sub
    ''' <summary>
    ''' Clamps QuestionsLeft at 0 so a negative count is never carried into the redraw, then hides
    ''' the call frame.
    ''' </summary>
    Private Sub CloseCall(sender As Object, e As EventArgs) Handles butCloseCall.Click
        'it is actually closing the call in code for purposes of how it was
        'originally planned
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        If TeamList(League.TeamLoaded).QuestionsLeft < CShort(0) Then TeamList(League.TeamLoaded).QuestionsLeft = CShort(0)
        ShowCard(RN, IsCall)
        fraCall.Visible = False
    End Sub
    ''' <summary>
    ''' Records the id in the first empty coach-called slot of the loaded team, not RecruitingTeam,
    ''' then opens the call frame with an empty subject list.
    ''' </summary>
    Private Sub Dial(sender As Object, e As EventArgs) Handles butDial.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Dim A As Short
        For A = 1 To 50
            If TeamList(League.TeamLoaded).GetCoachCalled(A) = 0 Then
                TeamList(League.TeamLoaded).SetCoachCalled(CShort(txtPID.Text), A)
                A = 50
            End If
        Next A
        sTempAnswer = ""
        cmbSubject.Items.Clear()
        cmbSubject.Enabled = True
        butCloseCall.Visible = False
        fraCall.Visible = True
        ' sTempAnswer and TimerAnswerComplete are reset so each call starts fresh, and Dial stays disabled until something
        ' re-enables it.
        TimerAnswerComplete = CShort(0)
        ' The tone plays and AnswerTimer starts before StartCall runs, and only after that is the
        ' Dial button disabled.
        PlayNonLoopSound(True, "\audio\interface\tone.wav")
        AnswerTimer.Enabled = True
        StartCall()
        butDial.Enabled = False
    End Sub
    Private Sub GameTape(sender As Object, e As EventArgs) Handles butGameTape.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Dim A As Short
        ' Game tapes have 10 slots. The charge below is applied whether or not a free slot was
        ' found.
        For A = 1 To 10
            If TeamList(RecruitingTeam).GetGameTapes(A) = 0 Then
                TeamList(RecruitingTeam).SetGameTapes(CShort(txtPID.Text), A)
                A = 10
            End If
        Next A
        ' Costs holds the per-action costs: index 2 for game tapes, 3 for live scouting, 4 for
        ' hosting and 5 for visits.
        TeamList(RecruitingTeam).CurrentBudget -= Costs(2)
        ShowRecruitOptions()
    End Sub
    Private Sub Host(sender As Object, e As EventArgs) Handles butHost.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Dim accepted As Boolean
        ' Acceptance test. A WSSNRank(1) value above 200 always accepts. Otherwise it depends on
        ' the combined current and historical prestige.
        If RecruitList.Item(txtPID.Text).GetWSSNRank(1) > CShort(200) Then
            accepted = True
        Else
            accepted = False
            ' A combined prestige of 60 or more always accepts.
            If TeamList(RecruitingTeam).CurrentPrestige + TeamList(RecruitingTeam).HistoricalPrestige >= 60 Then
                accepted = True
            Else
                Dim roll As Short
                If TeamList(RecruitingTeam).CurrentPrestige + TeamList(RecruitingTeam).HistoricalPrestige >= 40 Then
                    If GetRegionByMatch(TeamList(RecruitingTeam).GetState(), RecruitList.Item(txtPID.Text).GetHomeState()) = True Then
                        accepted = True
                    Else
                        ' Roll is a whole number from 1 to 100. At a combined prestige of 50
                        ' outside the region, a roll of 40 or less accepts, which is a 40% chance.
                        ' Failing that, interest above 1 still accepts.
                        roll = CShort((Int(Rnd() * 100) + 1))
                        If roll <= TeamList(RecruitingTeam).CurrentPrestige + TeamList(RecruitingTeam).HistoricalPrestige - 10 Then
                            accepted = True
                        Else
                            If RecruitList.Item(txtPID.Text).GetInterest(RecruitingTeam) > CShort(1) Then accepted = True
                        End If
                    End If
                Else
                    ' Below 40 prestige, a recruit from the team's own state always accepts, and a
                    ' recruit from another region always declines.
                    If RecruitList.Item(txtPID.Text).GetHomeState() = TeamList(RecruitingTeam).GetState() Then
                        accepted = True
                    Else
                        If GetRegionByMatch(TeamList(RecruitingTeam).GetState(), RecruitList.Item(txtPID.Text).GetHomeState()) = True Then
                            roll = CShort((Int(Rnd() * 100) + 1))
                            ' Within the region the threshold is prestige minus 15. For example, a
                            ' combined 30 accepts on a roll of 15 or less, with interest above 1
                            ' as the fallback.
                            If roll <= TeamList(RecruitingTeam).CurrentPrestige + TeamList(RecruitingTeam).HistoricalPrestige - 15 Then
                                accepted = True
                            Else
                                If RecruitList.Item(txtPID.Text).GetInterest(RecruitingTeam) > CShort(1) Then accepted = True
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' Only an accepted invitation takes one of the 3 hosting slots and is charged Costs(4). A
        ' decline shows a message and costs nothing.
        If accepted = True Then
            Dim A As Short
            For A = 1 To 3
                If TeamList(RecruitingTeam).GetHosting(A) = 0 Then
                    TeamList(RecruitingTeam).SetHosting(CShort(txtPID.Text), A)
                    A = 3
                End If
            Next A
            TeamList(RecruitingTeam).CurrentBudget -= Costs(4)
            ShowRecruitOptions()
        Else
            MsgBox(RecruitList.Item(txtPID.Text).GetFirstName() & " " & RecruitList.Item(txtPID.Text).GetLastName() & " has declined your invitation to visit your school.")
        End If
    End Sub
    Private Sub Live(sender As Object, e As EventArgs) Handles butLiveGame.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Dim A As Short
        ' Live scouting has 3 slots, and Costs(3) is charged even when all of them were already
        ' filled.
        For A = 1 To 3
            If TeamList(RecruitingTeam).GetScoutLive(A) = 0 Then
                TeamList(RecruitingTeam).SetScoutLive(CShort(txtPID.Text), A)
                A = 3
            End If
        Next A
        TeamList(RecruitingTeam).CurrentBudget -= Costs(3)
        ShowRecruitOptions()
    End Sub
    Private Sub OfferScholarship(sender As Object, e As EventArgs) Handles butOfferScholarship.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        RecruitList.Item(txtPID.Text).SetScholarshipOffer(True, RecruitingTeam)
        ' Every click marks the offer and takes another scholarship from the count. Nothing here
        ' checks whether an offer already exists or whether any scholarships remain.
        TeamList(RecruitingTeam).ScholarshipsAvail -= CShort(1)
        labOffered.Text = "Yes"
        ShowRecruitOptions()
    End Sub
    ''' <summary>
    ''' Removes the first matching id from the call list and then from the watch list. Each later
    ''' entry moves down one slot and slot 50 is zeroed. For example, a list of 7, 9, 4 followed by
    ''' zeros becomes 7, 4 followed by zeros after 9 is removed.
    ''' </summary>
    Private Sub RemoveBoth(sender As Object, e As EventArgs) Handles butRemoveBoth.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Dim C As Short
        Dim A As Short
        For C = 1 To 50
            ' The stored value is compared with the text converted to Double, so text with leading
            ' zeros such as "007" still matches 7.
            If TeamList(RecruitingTeam).GetCallList(C) = CDbl(txtPID.Text) Then
                A = C
                Do While A < 50
                    TeamList(RecruitingTeam).SetCallList(TeamList(RecruitingTeam).GetCallList(CShort(A + 1)), A)
                    A += CShort(1)
                Loop
                TeamList(RecruitingTeam).SetCallList(0, 50)
                ' Setting C to 50 ends the search, so only the first occurrence is removed.
                C = 50
            End If
        Next C
        For C = 1 To 50
            If TeamList(RecruitingTeam).GetWatchList(C) = CDbl(txtPID.Text) Then
                A = C
                Do While A < 50
                    TeamList(RecruitingTeam).SetWatchList(TeamList(RecruitingTeam).GetWatchList(CShort(A + 1)), A)
                    A += CShort(1)
                Loop
                TeamList(RecruitingTeam).SetWatchList(0, 50)
                C = 50
            End If
        Next C
        ShowRecruitOptions()
    End Sub
    Private Sub RemoveCall(sender As Object, e As EventArgs) Handles butRemoveCall.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Dim C As Short
        For C = 1 To 50
            If TeamList(RecruitingTeam).GetCallList(C) = CDbl(txtPID.Text) Then
                Dim A As Short
                ' For C = 50 this loop does not run, and only the final zeroing applies.
                For A = C To 49
                    TeamList(RecruitingTeam).SetCallList(TeamList(RecruitingTeam).GetCallList(CShort(A + 1)), A)
                Next A
                TeamList(RecruitingTeam).SetCallList(0, 50)
                C = 50
            End If
        Next C
        ShowRecruitOptions()
    End Sub
    Private Sub RemoveWatch(sender As Object, e As EventArgs) Handles butRemoveWatch.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Dim C As Short
        For C = 1 To 50
            If TeamList(RecruitingTeam).GetWatchList(C) = CDbl(txtPID.Text) Then
                Dim A As Short
                For A = C To 49
                    TeamList(RecruitingTeam).SetWatchList(TeamList(RecruitingTeam).GetWatchList(CShort(A + 1)), A)
                Next A
                TeamList(RecruitingTeam).SetWatchList(0, 50)
                C = 50
            End If
        Next C
        ShowRecruitOptions()
    End Sub
    Private Sub RemoveScholarship(sender As Object, e As EventArgs) Handles butRemoveScholarship.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' Withdrawing an offer also costs the team 40 interest points, which can leave interest
        ' below zero. It also clears any verbal commitment, signing and committed team, and gives
        ' the scholarship back to the team's count.
        Dim recruit As clsRecruit = RecruitList.Item(txtPID.Text)
        recruit.SetScholarshipOffer(False, RecruitingTeam)
        recruit.SetInterest(CShort((recruit.GetInterest(RecruitingTeam) - 40)), RecruitingTeam)
        recruit.Verbal = False
        recruit.Signed = False
        recruit.CommittedTeam = 0
        ' This clears only the local reference. The recruit stays in RecruitList with the changes
        ' made above.
        recruit = Nothing
        TeamList(RecruitingTeam).ScholarshipsAvail += CShort(1)
        labOffered.Text = "No"
        ShowRecruitOptions()
    End Sub
    Private Sub Visit(sender As Object, e As EventArgs) Handles butVisit.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Dim A As Short
        ' Visits have 4 slots. The pitch is saved under the same slot index as the visitor, so the
        ' two lists stay paired. When no pitch is chosen, SelectedIndex stores -1.
        For A = 1 To 4
            If TeamList(RecruitingTeam).GetVisiting(A) = 0 Then
                TeamList(RecruitingTeam).SetVisiting(CShort(txtPID.Text), A)
                TeamList(RecruitingTeam).SetVisitPitch(CShort(cmbPitch.SelectedIndex), A)
                A = 4
            End If
        Next A
        ' Costs(5) is charged whether or not a visit slot was free.
        TeamList(RecruitingTeam).CurrentBudget -= Costs(5)
        ShowRecruitOptions()
    End Sub
End Class
