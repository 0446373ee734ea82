' Drives a recruit card form that shows one recruit at a time, either from the global recruit
' order or from the loaded team's call list. ShowRecruitOptions reads the recruit ID in
' txtPID.Text and the team in RecruitingTeam, then sets which recruiting action buttons, costs and
' remaining-slot counts appear, using the team's fixed-size lists, its budget and the league's
' GameDate. StartCall, UseQuestions and EndCall run a phone conversation: they set up photos and
' the opening dialogue, use up the team's QuestionsLeft, and finally redraw the card through
' ShowCard. DoNext moves RN forward and then calls ShowCard with the same RN and IsCall state.
Partial Public Class frmRecruitCard
    Inherits LoadOnceForm

    ''' <summary>
    ''' Has three branches. If the loaded team's first coach is the user, it offers full controls.
    ''' If the team's assigned coach is the user, it offers the call and watch lists and game tapes
    ''' only. Otherwise it hides every action and shows N/A. Visibility is set in layers, and later
    ''' steps (budget, already-used, phase, the Both buttons) override earlier ones, so the order of
    ''' the blocks matters.
    ''' </summary>
    Private Sub ShowRecruitOptions()
        Dim Found As Boolean
        Dim i As Short
        Dim Region As Short = modGlobal.GetRegionByGroup(modGlobal.RecruitList.Item(txtPID.Text).GetHomeState())

        cmbPitch.Items.Clear()
        cmbPitch.Items.Add("<none>")
        cmbPitch.Items.Add("Academics")
        cmbPitch.Items.Add("Prestige")
        cmbPitch.Items.Add("Discipline")
        cmbPitch.Items.Add("Playing Time")
        cmbPitch.Items.Add("Location")
        cmbPitch.Items.Add("Conf. Prestige")

        ' VB's And does not short-circuit, so the coach lookup on TeamLoaded is evaluated even
        ' when RecruitingTeam is 0.
        If RecruitingTeam > 0 And modGlobal.TeamList.Item(modGlobal.League.TeamLoaded).GetCoachID(1) = modGlobal.UserLoaded Then
            ' Dial is enabled only when questions remain, the recruit is on the watch list and the
            ' recruit is not in the coach-called list. The called scan runs second, so it
            ' overrides the watch scan.
            butDial.Enabled = False
            If modGlobal.TeamList.Item(modGlobal.League.TeamLoaded).QuestionsLeft > 0 Then
                For i = 1 To 50
                    If modGlobal.TeamList.Item(RecruitingTeam).GetWatchList(i) = CDbl(txtPID.Text) Then
                        butDial.Enabled = True
                    End If
                Next
                For i = 1 To 50
                    If modGlobal.TeamList.Item(RecruitingTeam).GetCoachCalled(i) = CDbl(txtPID.Text) Then
                        butDial.Enabled = False
                    End If
                Next
            End If

            ' The format "0,000" groups thousands and forces at least four digits, e.g. 12500
            ' shows as "$12,500".
            labBudget.Text = "$" & Format(modGlobal.TeamList.Item(RecruitingTeam).CurrentBudget, "0,000")
            labScholarshipsAvail.Text = CStr(modGlobal.TeamList.Item(RecruitingTeam).ScholarshipsAvail)

            ' The last slot (50) is used as the fullness test, so Add Call is offered only while
            ' slot 50 is empty.
            If modGlobal.TeamList.Item(RecruitingTeam).GetCallList(50) = 0 Then
                butAddCall.Visible = True
                butAddCall_Sel.Visible = False
            Else
                butAddCall.Visible = False
                butAddCall_Sel.Visible = False
            End If
            ' Scans all 50 entries for this recruit's ID. A hit swaps Add for its selected image
            ' and shows Remove.
            Found = False
            For i = 1 To 50
                If modGlobal.TeamList.Item(RecruitingTeam).GetCallList(i) = CDbl(txtPID.Text) Then
                    Found = True
                End If
            Next
            If Found Then
                butAddCall.Visible = False
                butAddCall_Sel.Visible = True
                butRemoveCall.Visible = True
                butRemoveCall_Sel.Visible = False
            Else
                butRemoveCall.Visible = False
                butRemoveCall_Sel.Visible = False
            End If

            If modGlobal.TeamList.Item(RecruitingTeam).GetWatchList(50) = 0 Then
                butAddWatch.Visible = True
                butAddWatch_Sel.Visible = False
            Else
                butAddWatch.Visible = False
                butAddWatch_Sel.Visible = False
            End If
            Found = False
            For i = 1 To 50
                If modGlobal.TeamList.Item(RecruitingTeam).GetWatchList(i) = CDbl(txtPID.Text) Then
                    Found = True
                End If
            Next
            If Found Then
                butAddWatch.Visible = False
                butAddWatch_Sel.Visible = True
                butRemoveWatch.Visible = True
                butRemoveWatch_Sel.Visible = False
            Else
                butRemoveWatch.Visible = False
                butRemoveWatch_Sel.Visible = False
            End If

            ' This pairing is recomputed from scratch after the budget and phase checks further
            ' down, so the final Both visibility comes from there.
            If butAddWatch.Visible And butAddCall.Visible Then
                butAddBoth.Visible = True
            ElseIf butRemoveWatch.Visible And butRemoveCall.Visible Then
                butRemoveBoth.Visible = True
            End If

            ' If an offer is already made, Remove is hidden once the recruit has committed to this
            ' team. With no offer, Offer appears only while scholarships remain.
            If modGlobal.RecruitList.Item(txtPID.Text).GetScholarshipOffer(RecruitingTeam) Then
                butOfferScholarship.Visible = False
                butOfferScholarship_Sel.Visible = True
                butRemoveScholarship_Sel.Visible = False
                If modGlobal.RecruitList.Item(txtPID.Text).CommittedTeam = RecruitingTeam Then
                    butRemoveScholarship.Visible = False
                Else
                    butRemoveScholarship.Visible = True
                End If
            Else
                butRemoveScholarship.Visible = False
                butRemoveScholarship_Sel.Visible = False
                butOfferScholarship_Sel.Visible = False
                If modGlobal.TeamList.Item(RecruitingTeam).ScholarshipsAvail > 0 Then
                    butOfferScholarship.Visible = True
                Else
                    butOfferScholarship.Visible = False
                End If
            End If

            ' Costs(1) is a call (5) and Costs(2) a game tape (20). Costs(3)-(5) are live
            ' scouting, hosting and visiting, tiered by distance. Outside the team's region they
            ' are 850/750/900; same state they are 75/125/125; same region but another state they
            ' are 650/550/700.
            Costs(1) = 5
            Costs(2) = 20
            If Not modGlobal.GetRegionByMatch(modGlobal.TeamList.Item(RecruitingTeam).GetState(), modGlobal.RecruitList.Item(txtPID.Text).GetHomeState()) Then
                Costs(3) = 850
                Costs(4) = 750
                Costs(5) = 900
            ElseIf modGlobal.RecruitList.Item(txtPID.Text).GetHomeState() = modGlobal.TeamList.Item(RecruitingTeam).GetState() Or modGlobal.RecruitList.Item(txtPID.Text).GetHomeState() = "MD" And modGlobal.TeamList.Item(RecruitingTeam).GetState() = "DC" Then
                Costs(3) = 75
                Costs(4) = 125
                Costs(5) = 125
            Else
                Costs(3) = 650
                Costs(4) = 550
                Costs(5) = 700
            End If
            labLiveCost.Text = CStr(Costs(3))
            labHostCost.Text = CStr(Costs(4))
            labVisitCost.Text = CStr(Costs(5))

            butVisit.Visible = True
            butHost.Visible = True
            butLiveGame.Visible = True
            butVisit_Sel.Visible = False
            butHost_Sel.Visible = False
            butLiveGame_Sel.Visible = False
            butGameTape_Sel.Visible = False
            labTapeLeft.Text = "0"
            labLiveLeft.Text = "0"
            labHostLeft.Text = "0"
            labVisitLeft.Text = "0"

            ' The first empty (zero) slot at position i means 11 - i tapes are left. For example,
            ' slots 1-3 used and slot 4 zero gives 7. Setting i to the upper bound ends the loop
            ' at Next. If no slot is zero, the label stays "0".
            For i = 1 To 10
                If modGlobal.TeamList.Item(RecruitingTeam).GetGameTapes(i) = 0 Then
                    labTapeLeft.Text = CStr(11 - i)
                    i = 10
                End If
            Next
            ' Same free-slot count for the 3 live-scouting slots: a zero at slot 2 gives 4 - 2 = 2
            ' left.
            For i = 1 To 3
                If modGlobal.TeamList.Item(RecruitingTeam).GetScoutLive(i) = 0 Then
                    labLiveLeft.Text = CStr(4 - i)
                    i = 3
                End If
            Next
            For i = 1 To 3
                If modGlobal.TeamList.Item(RecruitingTeam).GetHosting(i) = 0 Then
                    labHostLeft.Text = CStr(4 - i)
                    i = 3
                End If
            Next
            ' The visit list has 4 slots, so a zero at slot 1 gives 5 - 1 = 4 visits left.
            For i = 1 To 4
                If modGlobal.TeamList.Item(RecruitingTeam).GetVisiting(i) = 0 Then
                    labVisitLeft.Text = CStr(5 - i)
                    i = 4
                End If
            Next

            ' Budget checks follow: each action is hidden when CurrentBudget is below its cost,
            ' and otherwise shown only while its list's last slot is empty.
            If modGlobal.TeamList.Item(RecruitingTeam).CurrentBudget < Costs(1) Then
                butAddCall.Visible = False
            End If
            If modGlobal.TeamList.Item(RecruitingTeam).CurrentBudget < Costs(2) Then
                butGameTape.Visible = False
            ElseIf modGlobal.TeamList.Item(RecruitingTeam).GetGameTapes(10) = 0 Then
                butGameTape.Visible = True
            Else
                butGameTape.Visible = False
            End If
            If modGlobal.TeamList.Item(RecruitingTeam).CurrentBudget < Costs(3) Then
                butLiveGame.Visible = False
            ElseIf modGlobal.TeamList.Item(RecruitingTeam).GetScoutLive(3) = 0 Then
                butLiveGame.Visible = True
            Else
                butLiveGame.Visible = False
            End If
            If modGlobal.TeamList.Item(RecruitingTeam).CurrentBudget < Costs(4) Then
                butHost.Visible = False
            ElseIf modGlobal.TeamList.Item(RecruitingTeam).GetHosting(3) = 0 Then
                ' Hosting is also barred once the recruit has been visited by this team, keyed by
                ' TeamID rather than the list index.
                If Not modGlobal.RecruitList.Item(txtPID.Text).GetVisited(modGlobal.TeamList.Item(RecruitingTeam).TeamID) Then
                    butHost.Visible = True
                Else
                    butHost.Visible = False
                End If
            Else
                butHost.Visible = False
            End If
            If modGlobal.TeamList.Item(RecruitingTeam).CurrentBudget < Costs(5) Then
                butVisit.Visible = False
            ElseIf modGlobal.TeamList.Item(RecruitingTeam).GetVisiting(4) = 0 Then
                butVisit.Visible = True
            Else
                butVisit.Visible = False
            End If

            ' If the recruit already occupies a slot, that action shows its selected image
            ' instead, overriding the budget result above.
            Found = False
            For i = 1 To 10
                If modGlobal.TeamList.Item(RecruitingTeam).GetGameTapes(i) = CDbl(txtPID.Text) Then
                    Found = True
                End If
            Next
            If Found Then
                butGameTape.Visible = False
                butGameTape_Sel.Visible = True
            End If

            Found = False
            For i = 1 To 3
                If modGlobal.TeamList.Item(RecruitingTeam).GetScoutLive(i) = CDbl(txtPID.Text) Then
                    Found = True
                End If
            Next
            If Found Then
                butLiveGame.Visible = False
                butLiveGame_Sel.Visible = True
            End If

            Found = False
            For i = 1 To 3
                If modGlobal.TeamList.Item(RecruitingTeam).GetHosting(i) = CDbl(txtPID.Text) Then
                    Found = True
                End If
            Next
            If Found Then
                butHost.Visible = False
                butHost_Sel.Visible = True
            End If

            Found = False
            For i = 1 To 4
                If modGlobal.TeamList.Item(RecruitingTeam).GetVisiting(i) = CDbl(txtPID.Text) Then
                    Found = True
                    cmbPitch.SelectedIndex = modGlobal.TeamList.Item(RecruitingTeam).GetVisitPitch(i)
                End If
            Next
            If Found Then
                butVisit.Visible = False
                butVisit_Sel.Visible = True
            Else
                cmbPitch.SelectedIndex = 0
            End If

            ' Maps GameDate to a phase letter by day ranges, e.g. day 70 gives "E" and day 150
            ' gives "C". A GameDate above 365 leaves Phase empty, so none of the phase
            ' restrictions below apply.
            Dim Phase As String = ""
            If modGlobal.League.GameDate <= 63 Then
                Phase = "Q"
            ElseIf modGlobal.League.GameDate <= 77 Then
                Phase = "E"
            ElseIf modGlobal.League.GameDate <= 84 Then
                Phase = "D"
            ElseIf modGlobal.League.GameDate <= 91 Then
                Phase = "E"
            ElseIf modGlobal.League.GameDate <= 133 Then
                Phase = "Q"
            ElseIf modGlobal.League.GameDate <= 161 Then
                Phase = "C"
            ElseIf modGlobal.League.GameDate <= 203 Then
                Phase = "Q"
            ElseIf modGlobal.League.GameDate <= 322 Then
                Phase = "E"
            ElseIf modGlobal.League.GameDate <= 329 Then
                Phase = "C"
            ElseIf modGlobal.League.GameDate <= 336 Then
                Phase = "Q"
            ElseIf modGlobal.League.GameDate <= 343 Then
                Phase = "D"
            ElseIf modGlobal.League.GameDate <= 365 Then
                Phase = "C"
            End If

            ' Phase limits run after the budget and slot checks and only hide things. "C" hides
            ' live scouting, "Q" hides visits and live scouting, "E" hides visits, and "D" hides
            ' visits, hosting and live scouting. Only "C" enables the pitch combo.
            If Phase = "C" Then
                butLiveGame.Visible = False
                labLiveLeft.Text = "N/A"
                cmbPitch.Enabled = True
            ElseIf Phase = "Q" Then
                butVisit.Visible = False
                butLiveGame.Visible = False
                labLiveLeft.Text = "N/A"
                labVisitLeft.Text = "N/A"
                cmbPitch.Enabled = False
            ElseIf Phase = "E" Then
                butVisit.Visible = False
                labVisitLeft.Text = "N/A"
                cmbPitch.Enabled = False
            ElseIf Phase = "D" Then
                butVisit.Visible = False
                butHost.Visible = False
                butLiveGame.Visible = False
                labHostLeft.Text = "N/A"
                labLiveLeft.Text = "N/A"
                labVisitLeft.Text = "N/A"
                cmbPitch.Enabled = False
            End If

            ' Both buttons are reset and rebuilt from the final Add and Remove visibility, since
            ' the budget check may have hidden Add Call after the earlier pairing.
            butAddBoth.Visible = False
            butAddBoth_Sel.Visible = False
            butRemoveBoth.Visible = False
            butRemoveBoth_Sel.Visible = False
            If butAddWatch.Visible And butAddCall.Visible Then
                butAddBoth.Visible = True
            End If
            If butRemoveWatch.Visible And butRemoveCall.Visible Then
                butRemoveBoth.Visible = True
            End If

        ElseIf RecruitingTeam > 0 And modGlobal.TeamList.Item(modGlobal.League.TeamLoaded).GetCoachID(modGlobal.TeamList.Item(modGlobal.League.TeamLoaded).GetAssignedCoach(1)) = modGlobal.UserLoaded Then
            butDial.Enabled = False
            labBudget.Text = "$" & Format(modGlobal.TeamList.Item(RecruitingTeam).CurrentBudget, "0,000")
            labScholarshipsAvail.Text = CStr(modGlobal.TeamList.Item(RecruitingTeam).ScholarshipsAvail)

            If modGlobal.TeamList.Item(RecruitingTeam).GetCallList(50) = 0 Then
                butAddCall.Visible = True
                butAddCall_Sel.Visible = False
            Else
                butAddCall.Visible = False
                butAddCall_Sel.Visible = False
            End If
            Found = False
            For i = 1 To 50
                If modGlobal.TeamList.Item(RecruitingTeam).GetCallList(i) = CDbl(txtPID.Text) Then
                    Found = True
                End If
            Next
            If Found Then
                butAddCall.Visible = False
                butAddCall_Sel.Visible = True
                butRemoveCall.Visible = True
                butRemoveCall_Sel.Visible = False
            Else
                butRemoveCall.Visible = False
                butRemoveCall_Sel.Visible = False
            End If

            If modGlobal.TeamList.Item(RecruitingTeam).GetWatchList(50) = 0 Then
                butAddWatch.Visible = True
                butAddWatch_Sel.Visible = False
            Else
                butAddWatch.Visible = False
                butAddWatch_Sel.Visible = False
            End If
            Found = False
            For i = 1 To 50
                If modGlobal.TeamList.Item(RecruitingTeam).GetWatchList(i) = CDbl(txtPID.Text) Then
                    Found = True
                End If
            Next
            If Found Then
                butAddWatch.Visible = False
                butAddWatch_Sel.Visible = True
                butRemoveWatch.Visible = True
                butRemoveWatch_Sel.Visible = False
            Else
                butRemoveWatch.Visible = False
                butRemoveWatch_Sel.Visible = False
            End If

            If butAddWatch.Visible And butAddCall.Visible Then
                butAddBoth.Visible = True
            ElseIf butRemoveWatch.Visible And butRemoveCall.Visible Then
                butRemoveBoth.Visible = True
            End If

            ' In this branch, scholarship actions are never offered or removed. Only an existing
            ' offer is shown, as its selected image.
            If modGlobal.RecruitList.Item(txtPID.Text).GetScholarshipOffer(RecruitingTeam) Then
                butOfferScholarship.Visible = False
                butOfferScholarship_Sel.Visible = True
                butRemoveScholarship_Sel.Visible = False
                butRemoveScholarship.Visible = False
            Else
                butRemoveScholarship.Visible = False
                butRemoveScholarship_Sel.Visible = False
                butOfferScholarship_Sel.Visible = False
                butOfferScholarship.Visible = False
            End If

            ' Costs and cost labels use the same tiers as the first branch even though those
            ' actions end up hidden below.
            Costs(1) = 5
            Costs(2) = 20
            If Not modGlobal.GetRegionByMatch(modGlobal.TeamList.Item(RecruitingTeam).GetState(), modGlobal.RecruitList.Item(txtPID.Text).GetHomeState()) Then
                Costs(3) = 850
                Costs(4) = 750
                Costs(5) = 900
            ElseIf modGlobal.RecruitList.Item(txtPID.Text).GetHomeState() = modGlobal.TeamList.Item(RecruitingTeam).GetState() Or modGlobal.RecruitList.Item(txtPID.Text).GetHomeState() = "MD" And modGlobal.TeamList.Item(RecruitingTeam).GetState() = "DC" Then
                Costs(3) = 75
                Costs(4) = 125
                Costs(5) = 125
            Else
                Costs(3) = 650
                Costs(4) = 550
                Costs(5) = 700
            End If
            labLiveCost.Text = CStr(Costs(3))
            labHostCost.Text = CStr(Costs(4))
            labVisitCost.Text = CStr(Costs(5))

            butVisit.Visible = True
            butHost.Visible = True
            butLiveGame.Visible = True
            butVisit_Sel.Visible = False
            butHost_Sel.Visible = False
            butLiveGame_Sel.Visible = False
            butGameTape_Sel.Visible = False
            labTapeLeft.Text = "0"
            labLiveLeft.Text = "0"
            labHostLeft.Text = "0"
            labVisitLeft.Text = "0"

            ' The free-slot counts are the same as in the first branch, e.g. a zero at hosting
            ' slot 3 gives 4 - 3 = 1.
            For i = 1 To 10
                If modGlobal.TeamList.Item(RecruitingTeam).GetGameTapes(i) = 0 Then
                    labTapeLeft.Text = CStr(11 - i)
                    i = 10
                End If
            Next
            For i = 1 To 3
                If modGlobal.TeamList.Item(RecruitingTeam).GetScoutLive(i) = 0 Then
                    labLiveLeft.Text = CStr(4 - i)
                    i = 3
                End If
            Next
            For i = 1 To 3
                If modGlobal.TeamList.Item(RecruitingTeam).GetHosting(i) = 0 Then
                    labHostLeft.Text = CStr(4 - i)
                    i = 3
                End If
            Next
            For i = 1 To 4
                If modGlobal.TeamList.Item(RecruitingTeam).GetVisiting(i) = 0 Then
                    labVisitLeft.Text = CStr(5 - i)
                    i = 4
                End If
            Next

            If modGlobal.TeamList.Item(RecruitingTeam).CurrentBudget < Costs(1) Then
                butAddCall.Visible = False
            End If
            If modGlobal.TeamList.Item(RecruitingTeam).CurrentBudget < Costs(2) Then
                butGameTape.Visible = False
            ElseIf modGlobal.TeamList.Item(RecruitingTeam).GetGameTapes(10) = 0 Then
                butGameTape.Visible = True
            Else
                butGameTape.Visible = False
            End If

            ' Live scouting, hosting and visiting are forced hidden here regardless of budget or
            ' phase, after the counts above are filled in.
            butLiveGame.Visible = False
            butHost.Visible = False
            butVisit.Visible = False
            butLiveGame_Sel.Visible = False
            butHost_Sel.Visible = False
            butVisit_Sel.Visible = False

            Found = False
            For i = 1 To 10
                If modGlobal.TeamList.Item(RecruitingTeam).GetGameTapes(i) = CDbl(txtPID.Text) Then
                    Found = True
                End If
            Next
            If Found Then
                butGameTape.Visible = False
                butGameTape_Sel.Visible = True
            End If

            cmbPitch.Enabled = False

            butAddBoth.Visible = False
            butAddBoth_Sel.Visible = False
            butRemoveBoth.Visible = False
            butRemoveBoth_Sel.Visible = False
            If butAddWatch.Visible And butAddCall.Visible Then
                butAddBoth.Visible = True
            End If
            If butRemoveWatch.Visible And butRemoveCall.Visible Then
                butRemoveBoth.Visible = True
            End If

        Else
            ' No recruiting team, or the user is neither coach: every action and selected image is
            ' hidden and every figure shows N/A.
            butDial.Enabled = False
            labBudget.Text = "N/A"
            labScholarshipsAvail.Text = "N/A"
            butAddCall.Visible = False
            butRemoveCall.Visible = False
            butAddWatch.Visible = False
            butRemoveWatch.Visible = False
            butAddBoth.Visible = False
            butRemoveBoth.Visible = False
            butOfferScholarship.Visible = False
            butRemoveScholarship.Visible = False
            butLiveGame.Visible = False
            butHost.Visible = False
            butVisit.Visible = False
            butGameTape.Visible = False
            butAddCall_Sel.Visible = False
            butRemoveCall_Sel.Visible = False
            butAddWatch_Sel.Visible = False
            butRemoveWatch_Sel.Visible = False
            butAddBoth_Sel.Visible = False
            butRemoveBoth_Sel.Visible = False
            butOfferScholarship_Sel.Visible = False
            butRemoveScholarship_Sel.Visible = False
            butLiveGame_Sel.Visible = False
            butHost_Sel.Visible = False
            butVisit_Sel.Visible = False
            butGameTape_Sel.Visible = False
            labLiveCost.Text = "N/A"
            labHostCost.Text = "N/A"
            labVisitCost.Text = "N/A"
            labTapeLeft.Text = "N/A"
            labLiveLeft.Text = "N/A"
            labHostLeft.Text = "N/A"
            labVisitLeft.Text = "N/A"
            cmbPitch.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Val returns 0 for non-numeric text, so an unparsable txtPID would load recruit 0.
    ''' </summary>
    Private Sub StartCall()
        PlayerLoaded = CShort(Val(txtPID.Text))
        Dim i As Short
        Dim Recruit As clsRecruit = modGlobal.RecruitList.Item(PlayerLoaded)

        ' The old image is disposed only after the new one is assigned, so the picture box never
        ' holds a disposed image. Image.FromFile holds its file until disposed.
        Dim OldCallerImage As System.Drawing.Image = imgCaller.Image
        If modGlobal.fileExists(modGlobal.League.GetPhotoPath() & Recruit.GetPhoto()) Then
            imgCaller.Image = System.Drawing.Image.FromFile(modGlobal.League.GetPhotoPath() & Recruit.GetPhoto())
        Else
            imgCaller.Image = Nothing
        End If
        If OldCallerImage IsNot Nothing Then
            OldCallerImage.Dispose()
        End If
        labCaller.Text = Recruit.GetFirstName() & " " & Recruit.GetLastName()

        ' Same swap-then-dispose pattern for the photo of the loaded coach.
        Dim OldCoachImage As System.Drawing.Image = imgCoach.Image
        If modGlobal.fileExists(modGlobal.League.GetCoachPhotoPath() & modGlobal.CoachList.Item(modGlobal.League.CoachLoaded).GetCoachPhoto()) Then
            imgCoach.Image = System.Drawing.Image.FromFile(modGlobal.League.GetCoachPhotoPath() & modGlobal.CoachList.Item(modGlobal.League.CoachLoaded).GetCoachPhoto())
        Else
            imgCoach.Image = Nothing
        End If
        If OldCoachImage IsNot Nothing Then
            OldCoachImage.Dispose()
        End If

        ' Any positive interest in the loaded team opens the subject menu. "Bribes" is added only
        ' when the league allows illegal recruiting, which shifts the index of "End Call".
        ' sTempAnswer records the dialogue state for later handlers.
        If Recruit.GetInterest(modGlobal.League.TeamLoaded) > 0 Then
            sTempAnswer = "recruit_ok"
            labCallerResponse.Text = "Hey Coach, good to hear from you. What would you like to talk about?"
            cmbSubject.Items.Clear()
            cmbSubject.Items.Add("Gen. Info")
            cmbSubject.Items.Add("Pitch Areas")
            If modGlobal.League.AllowIllegalRec Then
                cmbSubject.Items.Add("Bribes")
            End If
            cmbSubject.Items.Add("End Call")
            cmbSubject.SelectedIndex = 0
        ElseIf Recruit.GetInterest(modGlobal.League.TeamLoaded) <= 0 Then
            sTempAnswer = "recruit_noint"
            labCallerResponse.Text = "Hello Coach. Look, I don't want to waste either your time or mine. I'm really not interested in coming to your school."
            LblLabels(0).Text = "OK, good luck"
            LblLabels(1).Text = "Give me five minutes of your time"
            For i = 0 To 1
                cmdButtons(i).Visible = True
                LblLabels(i).Visible = True
            Next
            For i = 2 To 5
                LblLabels(i).Text = ""
                cmdButtons(i).Visible = False
                LblLabels(i).Visible = False
            Next
        End If

        Recruit = Nothing
    End Sub

    ''' <summary>
    ''' QuestionsLeft may go negative here; EndCall clamps it back to 0. The bars scale 20 questions
    ''' to 75 pixels: 8 left gives Int(30) = 30, and 13 left gives Int(48.75) = 48.
    ''' </summary>
    Private Sub UseQuestions(ByVal Count As Short)
        modGlobal.TeamList.Item(modGlobal.League.TeamLoaded).QuestionsLeft = modGlobal.TeamList.Item(modGlobal.League.TeamLoaded).QuestionsLeft - Count
        If modGlobal.TeamList.Item(modGlobal.League.TeamLoaded).QuestionsLeft >= 0 Then
            imgTimeLeft0.Width = CInt(Int(modGlobal.TeamList.Item(modGlobal.League.TeamLoaded).QuestionsLeft / 20 * 75))
            imgTimeLeft1.Width = CInt(Int(modGlobal.TeamList.Item(modGlobal.League.TeamLoaded).QuestionsLeft / 20 * 75))
        Else
            imgTimeLeft0.Width = 0
            imgTimeLeft1.Width = 0
        End If
    End Sub

    ''' <summary>
    ''' Hides all six dialogue buttons and labels and locks the subject combo. It clamps any
    ''' overspent questions, then redraws the card for the current RN and mode.
    ''' </summary>
    Private Sub EndCall()
        Dim i As Short

        For i = 0 To 5
            cmdButtons(i).Visible = False
            LblLabels(i).Visible = False
        Next
        cmbSubject.Enabled = False

        If modGlobal.TeamList.Item(modGlobal.League.TeamLoaded).QuestionsLeft < 0 Then
            modGlobal.TeamList.Item(modGlobal.League.TeamLoaded).QuestionsLeft = 0
        End If

        ShowCard(RN, IsCall)
        butCloseCall.Visible = True
    End Sub

    ''' <summary>
    ''' Counts ticks; on the second tick it stops the game sounds, plays the pickup sound and
    ''' disables the timer, so the sound plays once per enable.
    ''' </summary>
    Private Sub AnswerTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles AnswerTimer.Tick
        TimerAnswerComplete = TimerAnswerComplete + 1
        If TimerAnswerComplete = 2 Then
            modAudio.StopGameSounds()
            modAudio.PlayNonLoopSound(True, "\audio\interface\pickup.wav")
            AnswerTimer.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Searches the open forms from last to first for one named "frmRecruiting"; setting i to 0
    ''' ends the loop.
    ''' </summary>
    Private Sub butClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butClose.Click
        Dim CloseOption As Boolean = False

        For i As Short = My.Application.OpenForms.Count To 1 Step -1
            If My.Application.OpenForms.Item(i - 1).Name = "frmRecruiting" Then
                CloseOption = True
                i = 0
            End If
        Next

        If CloseOption Then
            ' Refreshes that form's budget and scholarship text, e.g. "12,500 / 3", and its
            ' recruit list before this card closes.
            frmRecruiting.labBudget.Text = Format(modGlobal.TeamList.Item(modGlobal.League.TeamLoaded).CurrentBudget, "0,000") & " / " & CStr(modGlobal.TeamList.Item(modGlobal.League.TeamLoaded).ScholarshipsAvail)
            frmRecruiting.ShowRecruits(False)
        End If

        Me.Close()
    End Sub

    Private Sub butNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butNext.Click
        modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' The button is hidden across the PSDoevents call and restored before DoNext runs.
        butNext.Visible = False
        modGlobal.PSDoevents()
        butNext.Visible = True

        DoNext()
    End Sub

    Private Sub butPrev_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butPrev.Click
        modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' Same hide, process, show sequence as Next, then DoPrev.
        butPrev.Visible = False
        modGlobal.PSDoevents()
        butPrev.Visible = True

        DoPrev()
    End Sub

    ''' <summary>
    ''' Outside call mode, it walks RecruitOrder up to 1800 entries, and a zero entry marks the end.
    ''' For example, RN 5 with RecruitOrder(6) = 0 wraps to 1. In call mode, it walks the loaded
    ''' team's 50-slot call list the same way. RN 50 always wraps to 1.
    ''' </summary>
    Private Sub DoNext()
        If Not IsCall Then
            If RN < 1800 Then
                If modGlobal.RecruitOrder(RN + 1) > 0 Then
                    RN = RN + 1
                Else
                    RN = 1
                End If
                txtPID.Text = CStr(modGlobal.RecruitOrder(RN))
            Else
                RN = 1
                txtPID.Text = CStr(modGlobal.RecruitOrder(RN))
            End If
        ElseIf RN < 50 Then
            ' This uses TeamLoaded's call list, while ShowRecruitOptions reads lists from
            ' RecruitingTeam.
            If modGlobal.TeamList.Item(modGlobal.League.TeamLoaded).GetCallList(CShort(RN + 1)) > 0 Then
                RN = RN + 1
            Else
                RN = 1
            End If
            txtPID.Text = CStr(modGlobal.TeamList.Item(modGlobal.League.TeamLoaded).GetCallList(RN))
        Else
            RN = 1
            txtPID.Text = CStr(modGlobal.TeamList.Item(modGlobal.League.TeamLoaded).GetCallList(RN))
        End If

        ' ShowCard receives the new RN and unchanged IsCall, so the card redraws in the same mode.
        ShowCard(RN, IsCall)
    End Sub

End Class
