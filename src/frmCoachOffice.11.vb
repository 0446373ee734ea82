' Handles a click on one of six response options during a phone call in the coach's office, moving
' the conversation forward through the form-level callStage string. For player calls (callerType
' 0), the subject and stage decide what happens next: ask a follow-up question, roll against
' WorkEthic or Personality, record a clsSuggestion in SuggestionList, shift preference ratings,
' apply a suspension, or lower AttitudeC. For other calls it reads RecruitList data, updates the
' RecruitSkills table in the coach's save database, and adjusts interest and budget. Those calls
' end through CallLoaded and CallTimer. suggestionInfo carries answers from one click to the next,
' so multi-step stages must run in order.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class frmCoachOffice
    Inherits LoadOnceForm

    ''' <summary>
    ''' Reads callStage, callerType, callerID and suggestionInfo from form-level state and writes
    ''' the next stage back, so each click continues the conversation where the previous one left
    ''' off.
    ''' </summary>
    Private Sub optResponse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Dim recruitListens As Boolean
        Dim onList As Boolean
        Dim hungUp As Boolean
        Dim isNewRecord As Boolean
        Dim accepted As Boolean
        Dim db As DAO.Database
        Dim bribeLimit As Short
        Dim roll As Short
        Dim choice As Short
        Dim listRank As Short
        Dim idx As Short
        Dim lineNo As Short
        Dim slot As Short
        ' amount is reused for two jobs: the rating shift in Playing Style suggestions, and the
        ' 1-to-5 reply picker when a recruit does not listen.
        Dim amount As Short
        Dim frm As clsSuggestion
        Dim rs As DAO.Recordset
        Dim dbPath As String
        ' Finds which option was clicked by matching the sender's Name against the six optResponse
        ' controls; Option Strict Off allows the late-bound sender.name read. If nothing matches,
        ' choice stays 0 and the first answer is assumed.
        For idx = 0 To 5 Step 1
            If optResponse(idx).Name = sender.name Then
                choice = idx
            End If
        Next idx
        ' callerType 0 selects the branch that works on PlayerList; any other value selects the
        ' branch below that works on RecruitList, both keyed by callerID.
        If callerType = 0 Then
            ' Index 3 of the player subject list is End Call, matching the subject-list rebuilds
            ' below; player calls finish through EndCall, not the CallTimer path used for
            ' recruits.
            If cmbSubject.SelectedIndex = 3 Then
                labCallerResponse.Text = "Goodbye Coach, thanks for calling."
                For idx = 0 To 5 Step 1
                    optResponse(idx).Visible = False
                    labResponse(idx).Visible = False
                    labResponse(idx).Text = ""
                Next idx
                PlayNonLoopSound(True, "\audio\interface\hangup.wav")
                EndCall()
            ElseIf cmbSubject.SelectedIndex = 0 Then
                ' Playing Style takes three clicks: player_ok stores the area to increase in
                ' suggestionInfo(1), instruct_a2 stores the area to cut in suggestionInfo(2), and
                ' instruct_a3 stores the length in weeks in suggestionInfo(3). Each answer is
                ' stored 1-based as choice + 1.
                If callStage = "player_ok" Then
                    callStage = "instruct_a2"
                    suggestionInfo(1) = choice + 1
                    labCallerResponse.Text = "OK and what would area of my game should I expense in working on this?"
                    labResponse(0).Text = "Shoot fewer threes"
                    labResponse(1).Text = "Shoot fewer jumpers"
                    labResponse(2).Text = "Post up less"
                    labResponse(3).Text = "Drive less"
                    ' Only four answers apply here, so options 0 to 3 are shown, and 4 and 5 are
                    ' hidden and blanked so stale text from the previous stage cannot be clicked.
                    For idx = 0 To 3 Step 1
                        optResponse(idx).Visible = True
                        labResponse(idx).Visible = True
                    Next idx
                    For idx = 4 To 5 Step 1
                        optResponse(idx).Visible = False
                        labResponse(idx).Visible = False
                        labResponse(idx).Text = ""
                    Next idx
                ElseIf callStage = "instruct_a2" Then
                    callStage = "instruct_a3"
                    suggestionInfo(2) = choice + 1
                    labCallerResponse.Text = "OK and how long do you want me working on this change?"
                    labResponse(0).Text = "1 week"
                    labResponse(1).Text = "2 weeks"
                    labResponse(2).Text = "3 weeks"
                    labResponse(3).Text = "1 month"
                    For idx = 0 To 3 Step 1
                        optResponse(idx).Visible = True
                        labResponse(idx).Visible = True
                    Next idx
                    For idx = 4 To 5 Step 1
                        optResponse(idx).Visible = False
                        labResponse(idx).Visible = False
                        labResponse(idx).Text = ""
                    Next idx
                ElseIf callStage = "instruct_a3" Then
                    suggestionInfo(3) = choice + 1
                    ' roll is uniform from 1 to 100, so the player agrees with probability
                    ' WorkEthic percent; for example WorkEthic 70 accepts on rolls 1 to 70 and
                    ' refuses on 71 to 100.
                    roll = VB.Int(Rnd() * 100) + 1
                    If roll <= PlayerList.Item(callerID).WorkEthic Then
                        accepted = True
                    Else
                        accepted = False
                    End If
                    ' A refusal moves to player_rejected, which offers dropping the idea (option
                    ' 0) or insisting (option 1); suggestionInfo keeps all three answers for that
                    ' stage.
                    If accepted = False Then
                        callStage = "player_rejected"
                        labCallerResponse.Text = "Coach, I don't like the sounds of that change. I don't think it's going to help my game."
                        labResponse(0).Text = "Alright, no big deal"
                        labResponse(1).Text = "You're going to do it!"
                        For idx = 0 To 1 Step 1
                            optResponse(idx).Visible = True
                            labResponse(idx).Visible = True
                        Next idx
                        For idx = 2 To 5 Step 1
                            optResponse(idx).Visible = False
                            labResponse(idx).Visible = False
                            labResponse(idx).Text = ""
                        Next idx
                    Else
                        labCallerResponse.Text = "OK Coach, I'll do the best I can. Is there anything else you wanted?"
                        For idx = 0 To 5 Step 1
                            optResponse(idx).Visible = False
                            labResponse(idx).Visible = False
                            labResponse(idx).Text = ""
                        Next idx
                        ' Blocks a second suggestion in the same area while one is still running.
                        ' A match is an entry for this player whose Length exceeds TimeExpired and
                        ' whose tens digit, Int(SuggestionID / 10), equals suggestionInfo(1). For
                        ' example an active ID 13 gives Int(1.3) = 1 and blocks a new area-1
                        ' request, though the agreeing reply above is still shown.
                        For idx = 1 To SuggestionList.Count Step 1
                            If SuggestionList.Item(idx).Player = callerID And SuggestionList.Item(idx).Length > SuggestionList.Item(idx).TimeExpired And Int(SuggestionList.Item(idx).SuggestionID / 10) = suggestionInfo(1) Then
                                accepted = False
                            End If
                        Next idx
                        If accepted = True Then
                            ' Length is stored in days, seven per week answer, so answers 1 to 4
                            ' give 7, 14, 21 and 28. SuggestionID packs both areas as
                            ' suggestionInfo(1) * 10 + suggestionInfo(2), so areas 2 and 4 give
                            ' 24.
                            frm = New clsSuggestion
                            With frm
                                .Length = suggestionInfo(3) * 7
                                .Player = callerID
                                .SuggestedBy = 3
                                .SuggestedTo = 3
                                .SuggestionID = suggestionInfo(1) * 10 + suggestionInfo(2)
                                .TeamID = League.TeamLoaded
                                .TimeExpired = 0
                            End With
                            ' amount is the shift, capped at 5 and at the current value of the
                            ' rating being cut. That rating cannot go below zero if it starts at
                            ' zero or above; for example, PrefPost 3 with area 3 as the cut gives
                            ' amount 3 and leaves PrefPost at 0.
                            With PlayerList.Item(callerID)
                                amount = 5
                                If suggestionInfo(2) = 1 Then
                                    If .PrefPerim < 5 Then amount = .PrefPerim
                                ElseIf suggestionInfo(2) = 2 Then
                                    If .PrefJumper < 5 Then amount = .PrefJumper
                                ElseIf suggestionInfo(2) = 3 Then
                                    If .PrefPost < 5 Then amount = .PrefPost
                                ElseIf suggestionInfo(2) = 4 Then
                                    If .PrefDrive < 5 Then amount = .PrefDrive
                                End If
                                ' The chosen area gains amount and the cut area loses the same
                                ' amount, so the sum of the four preferences is unchanged.
                                ' OldRating and OldRating2 keep the value read just before each
                                ' change. Areas map as 1 PrefPerim, 2 PrefJumper, 3 PrefPost and 4
                                ' PrefDrive.
                                If suggestionInfo(1) = 1 Then
                                    frm.OldRating = .PrefPerim
                                    .PrefPerim = .PrefPerim + amount
                                ElseIf suggestionInfo(1) = 2 Then
                                    frm.OldRating = .PrefJumper
                                    .PrefJumper = .PrefJumper + amount
                                ElseIf suggestionInfo(1) = 3 Then
                                    frm.OldRating = .PrefPost
                                    .PrefPost = .PrefPost + amount
                                ElseIf suggestionInfo(1) = 4 Then
                                    frm.OldRating = .PrefDrive
                                    .PrefDrive = .PrefDrive + amount
                                End If
                                If suggestionInfo(2) = 1 Then
                                    frm.OldRating2 = .PrefPerim
                                    .PrefPerim = .PrefPerim - amount
                                ElseIf suggestionInfo(2) = 2 Then
                                    frm.OldRating2 = .PrefJumper
                                    .PrefJumper = .PrefJumper - amount
                                ElseIf suggestionInfo(2) = 3 Then
                                    frm.OldRating2 = .PrefPost
                                    .PrefPost = .PrefPost - amount
                                ElseIf suggestionInfo(2) = 4 Then
                                    frm.OldRating2 = .PrefDrive
                                    .PrefDrive = .PrefDrive - amount
                                End If
                            End With
                            SuggestionList.Add(frm)
                        End If
                        ' Returns to player_ok and rebuilds the subject list. DataSource is
                        ' cleared before Items.Clear because a bound WinForms ComboBox does not
                        ' allow its Items to be modified. subjectItems is then rebound with
                        ' Description shown and Value as the value member.
                        callStage = "player_ok"
                        subjectItems.Clear()
                        cmbSubject.DataSource = Nothing
                        cmbSubject.Items.Clear()
                        subjectItems.Add(New ValueDescriptionPair(0, "Playing Style"))
                        subjectItems.Add(New ValueDescriptionPair(1, "Attitude"))
                        subjectItems.Add(New ValueDescriptionPair(2, "Academics"))
                        subjectItems.Add(New ValueDescriptionPair(3, "End Call"))
                        With cmbSubject
                            .DisplayMember = "Description"
                            .ValueMember = "Value"
                            .DataSource = subjectItems
                        End With
                        ' End Call is preselected after each finished topic.
                        cmbSubject.SelectedIndex = 3
                    End If
                ElseIf callStage = "player_rejected" Then
                    ' Insisting (option 1) succeeds with probability Personality percent. Picking
                    ' option 0 leaves accepted False, which skips both the refusal path and the
                    ' new suggestion: the player answers agreeably and the call returns to the
                    ' subject list with nothing recorded.
                    roll = VB.Int(Rnd() * 100) + 1
                    If roll <= PlayerList.Item(callerID).Personality And choice = 1 Then
                        accepted = True
                    Else
                        accepted = False
                    End If
                    ' Only a failed insist ends the call here; callStage is cleared after EndCall.
                    If accepted = False And choice = 1 Then
                        labCallerResponse.Text = "Forget it coach, I'm not doing it!"
                        For idx = 0 To 5 Step 1
                            optResponse(idx).Visible = False
                            labResponse(idx).Visible = False
                            labResponse(idx).Text = ""
                        Next idx
                        ' Int(Rnd() * 5) gives 0 to 4, so the refusal costs 1 to 5 AttitudeC.
                        PlayerList.Item(callerID).AttitudeC = PlayerList.Item(callerID).AttitudeC - (VB.Int(Rnd() * 5) + 1)
                        ' Every AttitudeC decrease in this handler is followed by this floor, so a
                        ' result of 0 or less is raised to 1.
                        If PlayerList.Item(callerID).AttitudeC <= 0 Then
                            PlayerList.Item(callerID).AttitudeC = 1
                        End If
                        PlayNonLoopSound(True, "\audio\interface\hangup.wav")
                        EndCall()
                        callStage = ""
                    Else
                        labCallerResponse.Text = "OK Coach, I'll do the best I can. Is there anything else you wanted?"
                        For idx = 0 To 5 Step 1
                            optResponse(idx).Visible = False
                            labResponse(idx).Visible = False
                            labResponse(idx).Text = ""
                        Next idx
                        ' Same active-suggestion check as in the instruct_a3 path, applied after a
                        ' successful insist, using the same three saved answers.
                        For idx = 1 To SuggestionList.Count Step 1
                            If SuggestionList.Item(idx).Player = callerID And SuggestionList.Item(idx).Length > SuggestionList.Item(idx).TimeExpired And Int(SuggestionList.Item(idx).SuggestionID / 10) = suggestionInfo(1) Then
                                accepted = False
                            End If
                        Next idx
                        If accepted = True Then
                            ' Builds the suggestion and shifts the preferences exactly as the
                            ' instruct_a3 acceptance does.
                            frm = New clsSuggestion
                            With frm
                                .Length = suggestionInfo(3) * 7
                                .Player = callerID
                                .SuggestedBy = 3
                                .SuggestedTo = 3
                                .SuggestionID = suggestionInfo(1) * 10 + suggestionInfo(2)
                                .TeamID = League.TeamLoaded
                                .TimeExpired = 0
                            End With
                            With PlayerList.Item(callerID)
                                amount = 5
                                If suggestionInfo(2) = 1 Then
                                    If .PrefPerim < 5 Then amount = .PrefPerim
                                ElseIf suggestionInfo(2) = 2 Then
                                    If .PrefJumper < 5 Then amount = .PrefJumper
                                ElseIf suggestionInfo(2) = 3 Then
                                    If .PrefPost < 5 Then amount = .PrefPost
                                ElseIf suggestionInfo(2) = 4 Then
                                    If .PrefDrive < 5 Then amount = .PrefDrive
                                End If
                                If suggestionInfo(1) = 1 Then
                                    frm.OldRating = .PrefPerim
                                    .PrefPerim = .PrefPerim + amount
                                ElseIf suggestionInfo(1) = 2 Then
                                    frm.OldRating = .PrefJumper
                                    .PrefJumper = .PrefJumper + amount
                                ElseIf suggestionInfo(1) = 3 Then
                                    frm.OldRating = .PrefPost
                                    .PrefPost = .PrefPost + amount
                                ElseIf suggestionInfo(1) = 4 Then
                                    frm.OldRating = .PrefDrive
                                    .PrefDrive = .PrefDrive + amount
                                End If
                                If suggestionInfo(2) = 1 Then
                                    frm.OldRating2 = .PrefPerim
                                    .PrefPerim = .PrefPerim - amount
                                ElseIf suggestionInfo(2) = 2 Then
                                    frm.OldRating2 = .PrefJumper
                                    .PrefJumper = .PrefJumper - amount
                                ElseIf suggestionInfo(2) = 3 Then
                                    frm.OldRating2 = .PrefPost
                                    .PrefPost = .PrefPost - amount
                                ElseIf suggestionInfo(2) = 4 Then
                                    frm.OldRating2 = .PrefDrive
                                    .PrefDrive = .PrefDrive - amount
                                End If
                            End With
                            SuggestionList.Add(frm)
                        End If
                        callStage = "player_ok"
                        subjectItems.Clear()
                        cmbSubject.DataSource = Nothing
                        cmbSubject.Items.Clear()
                        subjectItems.Add(New ValueDescriptionPair(0, "Playing Style"))
                        subjectItems.Add(New ValueDescriptionPair(1, "Attitude"))
                        subjectItems.Add(New ValueDescriptionPair(2, "Academics"))
                        subjectItems.Add(New ValueDescriptionPair(3, "End Call"))
                        With cmbSubject
                            .DisplayMember = "Description"
                            .ValueMember = "Value"
                            .DataSource = subjectItems
                        End With
                        cmbSubject.SelectedIndex = 3
                    End If
                End If
            ElseIf cmbSubject.SelectedIndex = 1 Then
                ' Attitude talks take one click: choice + 1 picks the talk type, and
                ' suggestionInfo(3) is set here as its length in weeks, 2 for types 1, 2 and 4 and
                ' 1 for type 3. hungUp records whether the player ends the call.
                hungUp = False
                suggestionInfo(1) = choice + 1
                roll = VB.Int(Rnd() * 100) + 1
                ' Types 1 and 2 are accepted with probability Personality percent; a refusal costs
                ' 1 AttitudeC for type 1 and 2 for type 2.
                If suggestionInfo(1) = 1 Then
                    suggestionInfo(3) = 2
                    If roll <= PlayerList.Item(callerID).Personality Then
                        accepted = True
                        labCallerResponse.Text = "OK Coach, I'll try harder. Is there anything else you wanted?"
                    Else
                        accepted = False
                        labCallerResponse.Text = "Look Coach, maybe I'm not the one with the problem here. Maybe you should talk to the other guys."
                        ' A refusal costs one point, floored at 1 like every other AttitudeC loss
                        ' here.
                        PlayerList.Item(callerID).AttitudeC = PlayerList.Item(callerID).AttitudeC - 1
                        If PlayerList.Item(callerID).AttitudeC <= 0 Then
                            PlayerList.Item(callerID).AttitudeC = 1
                        End If
                    End If
                ElseIf suggestionInfo(1) = 2 Then
                    suggestionInfo(3) = 2
                    If roll <= PlayerList.Item(callerID).Personality Then
                        accepted = True
                        labCallerResponse.Text = "OK Coach, I'll do my best to change. It will take some time though I'm sure."
                    Else
                        accepted = False
                        labCallerResponse.Text = "Forget that, Coach. You're talking to the wrong guy about the problems. Now let's drop it before I get really mad."
                        PlayerList.Item(callerID).AttitudeC = PlayerList.Item(callerID).AttitudeC - 2
                        If PlayerList.Item(callerID).AttitudeC <= 0 Then
                            PlayerList.Item(callerID).AttitudeC = 1
                        End If
                    End If
                ElseIf suggestionInfo(1) = 3 Then
                    ' Types 3 and 4 are suspensions and are always accepted here. The Personality
                    ' roll only decides whether the player takes it calmly, or loses 5 to 9 (type
                    ' 3) or 5 to 14 (type 4) AttitudeC and hangs up.
                    suggestionInfo(3) = 1
                    accepted = True
                    If roll <= PlayerList.Item(callerID).Personality Then
                        labCallerResponse.Text = "Fine. Some time away from these guys might do me some good."
                    Else
                        labCallerResponse.Text = "You're gonna suspend me for my attitude? I'll show you some attitude."
                        PlayerList.Item(callerID).AttitudeC = PlayerList.Item(callerID).AttitudeC - (VB.Int(Rnd() * 5) + 5)
                        If PlayerList.Item(callerID).AttitudeC <= 0 Then
                            PlayerList.Item(callerID).AttitudeC = 1
                        End If
                        hungUp = True
                    End If
                ElseIf suggestionInfo(1) = 4 Then
                    suggestionInfo(3) = 2
                    accepted = True
                    If roll <= PlayerList.Item(callerID).Personality Then
                        labCallerResponse.Text = "Fine. Some time away from these guys might do me some good."
                    Else
                        labCallerResponse.Text = "You're gonna suspend me? That's a joke. How did you ever get this job anyway?"
                        PlayerList.Item(callerID).AttitudeC = PlayerList.Item(callerID).AttitudeC - (VB.Int(Rnd() * 10) + 5)
                        If PlayerList.Item(callerID).AttitudeC <= 0 Then
                            PlayerList.Item(callerID).AttitudeC = 1
                        End If
                        hungUp = True
                    End If
                End If
                For idx = 0 To 5 Step 1
                    optResponse(idx).Visible = False
                    labResponse(idx).Visible = False
                    labResponse(idx).Text = ""
                Next idx
                ' Attitude suggestions use IDs 61 to 64, 60 plus the type, so SuggestionID - 60
                ' recovers the type. An unexpired one of the same type for this player blocks a
                ' new record.
                For idx = 1 To SuggestionList.Count Step 1
                    If SuggestionList.Item(idx).Player = callerID And SuggestionList.Item(idx).Length > SuggestionList.Item(idx).TimeExpired And Int(SuggestionList.Item(idx).SuggestionID - 60) = suggestionInfo(1) Then
                        accepted = False
                    End If
                Next idx
                ' A suspension is also dropped when InjuryID is already 55 or more, or when the
                ' player is already out longer than the suspension would last. For example, a type
                ' 3 suspension of 7 days is not recorded for a player with TimeInjured 10.
                If (suggestionInfo(1) = 3 Or suggestionInfo(1) = 4) And (PlayerList.Item(callerID).InjuryID >= 55 Or PlayerList.Item(callerID).TimeInjured > suggestionInfo(3) * 7) Then
                    accepted = False
                End If
                If accepted = True Then
                    frm = New clsSuggestion
                    With frm
                        .Length = suggestionInfo(3) * 7
                        .Player = callerID
                        .SuggestedBy = 3
                        .SuggestedTo = 3
                        .SuggestionID = suggestionInfo(1) + 60
                        .TeamID = League.TeamLoaded
                        .TimeExpired = 0
                    End With
                    SuggestionList.Add(frm)
                    ' Suspensions are applied through the injury fields: InjuryID 55, TimeInjured
                    ' equal to the suspension length in days, and DayInjured set to the current
                    ' game date.
                    If suggestionInfo(1) = 3 Or suggestionInfo(1) = 4 Then
                        With PlayerList.Item(callerID)
                            .InjuryID = 55
                            .TimeInjured = suggestionInfo(3) * 7
                            .DayInjured = League.GameDate
                            ' Writes 0 into every cell of the 5 by 22 substitution matrix that
                            ' holds this player, so no slot still points at him.
                            For lineNo = 1 To 5 Step 1
                                For slot = 1 To 22 Step 1
                                    If TeamList.Item(League.TeamLoaded).GetSubMatrix(lineNo, slot) = .PlayerID Then
                                        TeamList.Item(League.TeamLoaded).SetSubMatrix(0, lineNo, slot)
                                    End If
                                Next slot
                            Next lineNo
                            ' Moves the player to the bottom of the depth chart: each entry after
                            ' his position shifts up one place, he is written into the last
                            ' position, and lineNo is set to NumPlayers to end the outer loop.
                            ' With 10 players and him at 4, entries 5 to 10 move to 4 to 9 and he
                            ' lands at 10.
                            For lineNo = 1 To TeamList.Item(League.TeamLoaded).NumPlayers Step 1
                                If TeamList.Item(League.TeamLoaded).GetDepthChart(lineNo) = .PlayerID Then
                                    For slot = lineNo To TeamList.Item(League.TeamLoaded).NumPlayers - 1 Step 1
                                        TeamList.Item(League.TeamLoaded).SetDepthChart(TeamList.Item(League.TeamLoaded).GetDepthChart(slot + 1), slot)
                                    Next slot
                                    TeamList.Item(League.TeamLoaded).SetDepthChart(.PlayerID, TeamList.Item(League.TeamLoaded).NumPlayers)
                                    lineNo = TeamList.Item(League.TeamLoaded).NumPlayers
                                End If
                            Next lineNo
                        End With
                    End If
                End If
                ' If the player did not hang up, the call returns to player_ok with a fresh
                ' subject list; otherwise the hangup sound plays, EndCall runs and callStage is
                ' cleared.
                If hungUp = False Then
                    callStage = "player_ok"
                    subjectItems.Clear()
                    cmbSubject.DataSource = Nothing
                    cmbSubject.Items.Clear()
                    subjectItems.Add(New ValueDescriptionPair(0, "Playing Style"))
                    subjectItems.Add(New ValueDescriptionPair(1, "Attitude"))
                    subjectItems.Add(New ValueDescriptionPair(2, "Academics"))
                    subjectItems.Add(New ValueDescriptionPair(3, "End Call"))
                    With cmbSubject
                        .DisplayMember = "Description"
                        .ValueMember = "Value"
                        .DataSource = subjectItems
                    End With
                    cmbSubject.SelectedIndex = 3
                Else
                    PlayNonLoopSound(True, "\audio\interface\hangup.wav")
                    EndCall()
                    callStage = ""
                End If
            ElseIf cmbSubject.SelectedIndex = 2 Then
                hungUp = False
                ' Academics takes two clicks: player_ok stores the action type (1 to 3) in
                ' suggestionInfo(1) and asks for a length, then academics_a2 stores the weeks (1
                ' to 4) in suggestionInfo(3).
                If callStage = "player_ok" Then
                    callStage = "academics_a2"
                    suggestionInfo(1) = choice + 1
                    labCallerResponse.Text = "And how long is this going to last?"
                    labResponse(0).Text = "1 week"
                    labResponse(1).Text = "2 weeks"
                    labResponse(2).Text = "3 weeks"
                    labResponse(3).Text = "1 month"
                    For idx = 0 To 3 Step 1
                        optResponse(idx).Visible = True
                        labResponse(idx).Visible = True
                    Next idx
                    For idx = 4 To 5 Step 1
                        optResponse(idx).Visible = False
                        labResponse(idx).Visible = False
                        labResponse(idx).Text = ""
                    Next idx
                ElseIf callStage = "academics_a2" Then
                    suggestionInfo(3) = choice + 1
                    ' Types 1 and 2 are accepted with no roll. Type 3 is a suspension that is also
                    ' accepted, and its roll only decides the player's reaction.
                    If suggestionInfo(1) = 1 Then
                        accepted = True
                        labCallerResponse.Text = "OK Coach, I'll try to hit the books more. Is there anything else you wanted?"
                    ElseIf suggestionInfo(1) = 2 Then
                        accepted = True
                        labCallerResponse.Text = "OK Coach, I'll find a tutor but I'll probably have to miss some stuff. Is there anything else you wanted?"
                    ElseIf suggestionInfo(1) = 3 Then
                        accepted = True
                        roll = VB.Int(Rnd() * 100) + 1
                        If roll <= PlayerList.Item(callerID).Personality Then
                            labCallerResponse.Text = "Fine. I understand my grades need to get better but I wish I didn't have to be suspended."
                        Else
                            labCallerResponse.Text = "Coach, this stinks. I came here to play basketball and now you're taking that away from me."
                            ' roll is reused as the cap on the AttitudeC loss, five per week; a
                            ' 3-week suspension gives 15, so Int(Rnd() * 15) + 1 costs 1 to 15.
                            roll = suggestionInfo(3) * 5
                            PlayerList.Item(callerID).AttitudeC = PlayerList.Item(callerID).AttitudeC - (VB.Int(Rnd() * roll) + 1)
                            If PlayerList.Item(callerID).AttitudeC <= 0 Then
                                PlayerList.Item(callerID).AttitudeC = 1
                            End If
                            hungUp = True
                        End If
                    End If
                    For idx = 0 To 5 Step 1
                        optResponse(idx).Visible = False
                        labResponse(idx).Visible = False
                        labResponse(idx).Text = ""
                    Next idx
                    For idx = 1 To SuggestionList.Count Step 1
                        ' Academic suggestions are stored as 50 plus the type (51 to 53); an
                        ' unexpired one of the same type for this player blocks another.
                        If SuggestionList.Item(idx).Player = callerID And SuggestionList.Item(idx).Length > SuggestionList.Item(idx).TimeExpired And Int(SuggestionList.Item(idx).SuggestionID - 50) = suggestionInfo(1) Then
                            accepted = False
                        End If
                    Next idx
                    ' Uses the same injury rule as attitude suspensions: no academic suspension
                    ' for a player already at InjuryID 55 or above, or out longer than 7 times the
                    ' chosen weeks.
                    If suggestionInfo(1) = 3 And (PlayerList.Item(callerID).InjuryID >= 55 Or PlayerList.Item(callerID).TimeInjured > suggestionInfo(3) * 7) Then
                        accepted = False
                    End If
                    If accepted = True Then
                        frm = New clsSuggestion
                        With frm
                            .Length = suggestionInfo(3) * 7
                            .Player = callerID
                            .SuggestedBy = 3
                            .SuggestedTo = 3
                            .SuggestionID = suggestionInfo(1) + 50
                            .TeamID = League.TeamLoaded
                            .TimeExpired = 0
                        End With
                        SuggestionList.Add(frm)
                        ' Applies the suspension to the injury fields, substitution matrix and
                        ' depth chart in the same way as the attitude suspension.
                        If suggestionInfo(1) = 3 Then
                            With PlayerList.Item(callerID)
                                .InjuryID = 55
                                .TimeInjured = suggestionInfo(3) * 7
                                .DayInjured = League.GameDate
                                For lineNo = 1 To 5 Step 1
                                    For slot = 1 To 22 Step 1
                                        If TeamList.Item(League.TeamLoaded).GetSubMatrix(lineNo, slot) = .PlayerID Then
                                            TeamList.Item(League.TeamLoaded).SetSubMatrix(0, lineNo, slot)
                                        End If
                                    Next slot
                                Next lineNo
                                For lineNo = 1 To TeamList.Item(League.TeamLoaded).NumPlayers Step 1
                                    If TeamList.Item(League.TeamLoaded).GetDepthChart(lineNo) = .PlayerID Then
                                        For slot = lineNo To TeamList.Item(League.TeamLoaded).NumPlayers - 1 Step 1
                                            TeamList.Item(League.TeamLoaded).SetDepthChart(TeamList.Item(League.TeamLoaded).GetDepthChart(slot + 1), slot)
                                        Next slot
                                        TeamList.Item(League.TeamLoaded).SetDepthChart(.PlayerID, TeamList.Item(League.TeamLoaded).NumPlayers)
                                        lineNo = TeamList.Item(League.TeamLoaded).NumPlayers
                                    End If
                                Next lineNo
                            End With
                        End If
                    End If
                    If hungUp = False Then
                        callStage = "player_ok"
                        subjectItems.Clear()
                        cmbSubject.DataSource = Nothing
                        cmbSubject.Items.Clear()
                        subjectItems.Add(New ValueDescriptionPair(0, "Playing Style"))
                        subjectItems.Add(New ValueDescriptionPair(1, "Attitude"))
                        subjectItems.Add(New ValueDescriptionPair(2, "Academics"))
                        subjectItems.Add(New ValueDescriptionPair(3, "End Call"))
                        With cmbSubject
                            .DisplayMember = "Description"
                            .ValueMember = "Value"
                            .DataSource = subjectItems
                        End With
                        cmbSubject.SelectedIndex = 3
                    Else
                        PlayNonLoopSound(True, "\audio\interface\hangup.wav")
                        EndCall()
                        callStage = ""
                    End If
                End If
            End If
        Else
            ' The recruit subject list has a Bribes entry only when League.AllowIllegalRec is on,
            ' so End Call sits at index 3 with bribes and at index 2 without. Recruit calls close
            ' by setting CallLoaded to 0 and enabling CallTimer.
            If (cmbSubject.SelectedIndex = 3 And League.AllowIllegalRec = True) Or (cmbSubject.SelectedIndex = 2 And League.AllowIllegalRec = False) Then
                labCallerResponse.Text = "Goodbye Coach, thanks for calling."
                For idx = 0 To 5 Step 1
                    optResponse(idx).Visible = False
                    labResponse(idx).Visible = False
                    labResponse(idx).Text = ""
                Next idx
                PlayNonLoopSound(True, "\audio\interface\hangup.wav")
                CallLoaded = 0
                CallTimer.Enabled = True
            ElseIf TeamList.Item(League.TeamLoaded).QuestionsLeft > 0 Then
                If callStage = "schedule1" Then
                    ' Stores choice + 1 (1 to 6) as ScheduleLevel on the team of the loaded coach,
                    ' then closes the call and passes 1 to AddCommitment.
                    TeamList.Item(CoachList.Item(League.CoachLoaded).TeamID).ScheduleLevel = choice + 1
                    labCallerResponse.Text = "OK. I can't make any guarantees but I will do my best."
                    For idx = 0 To 5 Step 1
                        optResponse(idx).Visible = False
                        labResponse(idx).Visible = False
                        labResponse(idx).Text = ""
                    Next idx
                    PlayNonLoopSound(True, "\audio\interface\hangup.wav")
                    CallLoaded = 0
                    CallTimer.Enabled = True
                    AddCommitment(1)
                ElseIf callStage = "recruit_noint" Then
                    ' In recruit_noint, option 0 closes the call politely, and any other option
                    ' tries once to win the recruit over.
                    If choice = 0 Then
                        labCallerResponse.Text = "Thank you Coach. Good luck to you as well."
                        For idx = 0 To 5 Step 1
                            optResponse(idx).Visible = False
                            labResponse(idx).Visible = False
                            labResponse(idx).Text = ""
                        Next idx
                        PlayNonLoopSound(True, "\audio\interface\hangup.wav")
                        CallLoaded = 0
                        CallTimer.Enabled = True
                        AddCommitment(1)
                    Else
                        roll = VB.Int(Rnd() * 100) + 1
                        ' The success chance is half of the coach's GetRecruiting(1) value,
                        ' truncated, minus 10 percent. A value of 60 gives Int(30) - 10 = 20, so
                        ' rolls 1 to 20 succeed, and values of 21 or less never succeed.
                        If roll <= (VB.Int(CoachList.Item(League.CoachLoaded).GetRecruiting(1) * 0.5) - 10) Then
                            ' Success raises this team's interest by 1, passes 1 to 3 to
                            ' AddCommitment, moves to recruit_ok, and opens the recruit subject
                            ' list with Gen. Info preselected.
                            RecruitList.Item(callerID).SetInterest(RecruitList.Item(callerID).GetInterest(League.TeamLoaded) + 1, League.TeamLoaded)
                            AddCommitment(VB.Int(Rnd() * 3) + 1)
                            callStage = "recruit_ok"
                            labCallerResponse.Text = "OK Coach, I'll give you a shot. What would you like to talk about?"
                            subjectItems.Clear()
                            cmbSubject.DataSource = Nothing
                            cmbSubject.Items.Clear()
                            subjectItems.Add(New ValueDescriptionPair(0, "Gen. Info"))
                            subjectItems.Add(New ValueDescriptionPair(1, "Pitch Areas"))
                            If League.AllowIllegalRec Then subjectItems.Add(New ValueDescriptionPair(2, "Bribes"))
                            subjectItems.Add(New ValueDescriptionPair(3, "End Call"))
                            With cmbSubject
                                .DisplayMember = "Description"
                                .ValueMember = "Value"
                                .DataSource = subjectItems
                            End With
                            cmbSubject.SelectedIndex = 0
                        Else
                            ' Failure ends the call and passes 2 or 3 to AddCommitment.
                            labCallerResponse.Text = "Coach, do me a favor and don't call me again."
                            For idx = 0 To 5 Step 1
                                optResponse(idx).Visible = False
                                labResponse(idx).Visible = False
                                labResponse(idx).Text = ""
                            Next idx
                            PlayNonLoopSound(True, "\audio\interface\hangup.wav")
                            CallLoaded = 0
                            CallTimer.Enabled = True
                            AddCommitment(VB.Int(Rnd() * 2) + 2)
                        End If
                    End If
                ElseIf callStage = "recruit_ok" Then
                    ' The recruit listens with probability GetRecruiting(1) percent. Otherwise a
                    ' random brush-off is shown, and the save database is never opened on that
                    ' path.
                    roll = VB.Int(Rnd() * 100) + 1
                    If roll <= CoachList.Item(League.CoachLoaded).GetRecruiting(1) Then
                        recruitListens = True
                    Else
                        recruitListens = False
                    End If
                    If recruitListens = False Then
                        ' amount is reused as a 1-to-5 pick: replies 1 to 3 keep the call open and
                        ' pass 1 to AddCommitment, while replies 4 and 5 hang up and pass 2.
                        amount = VB.Int(Rnd() * 5) + 1
                        If amount = 1 Then
                            labCallerResponse.Text = "Sorry Coach, I don't have much to say about that."
                        ElseIf amount = 2 Then
                            labCallerResponse.Text = "Huh? Sorry, I was playing Total Pro Golf 2 and wasn't paying attention."
                        ElseIf amount = 3 Then
                            labCallerResponse.Text = "Coach, you know you kind of remind me of my math teacher. I always fall asleep in his class though."
                        ElseIf amount = 4 Then
                            labCallerResponse.Text = "Sorry Coach but I don't feel like talking about that. I think I'm going to go shoot some hoops. Later."
                            For idx = 0 To 5 Step 1
                                optResponse(idx).Visible = False
                                labResponse(idx).Visible = False
                                labResponse(idx).Text = ""
                            Next idx
                            PlayNonLoopSound(True, "\audio\interface\hangup.wav")
                            CallLoaded = 0
                            CallTimer.Enabled = True
                        ElseIf amount = 5 Then
                            labCallerResponse.Text = "Coach, I gotta run and grab something to eat. Call me back later, ok?"
                            For idx = 0 To 5 Step 1
                                optResponse(idx).Visible = False
                                labResponse(idx).Visible = False
                                labResponse(idx).Text = ""
                            Next idx
                            PlayNonLoopSound(True, "\audio\interface\hangup.wav")
                            CallLoaded = 0
                            CallTimer.Enabled = True
                        End If
                        If amount <= 3 Then
                            AddCommitment(1)
                        Else
                            AddCommitment(2)
                        End If
                    Else
                        ' Scouting knowledge about recruits lives in the RecruitSkills table of a
                        ' save file under the saves folder beside the application, named after the
                        ' first coach of the loaded team.
                        dbPath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(League.TeamLoaded).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(League.TeamLoaded).GetCoachID(1)).GetLastName & ".coa"
                        ' The DAO lock limit is raised before the database is opened for exclusive
                        ' read-write use.
                        DAODBEngine_definst.SetOption(DAO.SetOptionEnum.dbMaxLocksPerFile, 15000)
                        db = DAODBEngine_definst.OpenDatabase(dbPath, True, False, ";pwd=YOUR_PASSWORD")
                        rs = db.OpenRecordset("RecruitSkills")
                        isNewRecord = True
                        ' Scans the whole table for a row with this RecruitID. If there is none,
                        ' one is added below with every scouting field zeroed and PARInfoUnlocked
                        ' False.
                        Do While rs.EOF = False
                            If rs.Fields("RecruitID").Value = callerID Then
                                isNewRecord = False
                            End If
                            rs.MoveNext()
                        Loop
                        rs.Close()
                        ' Either branch leaves rs in add or edit mode on this recruit's row, so
                        ' the subject handlers below can set fields and call Update.
                        If isNewRecord = True Then
                            rs = db.OpenRecordset("RecruitSkills")
                            rs.AddNew()
                            rs.Fields("TimesScouted").Value = 0
                            rs.Fields("Scoring").Value = 0
                            rs.Fields("Passing").Value = 0
                            rs.Fields("Handling").Value = 0
                            rs.Fields("Rebounding").Value = 0
                            rs.Fields("Defense").Value = 0
                            rs.Fields("Blocking").Value = 0
                            rs.Fields("Stealing").Value = 0
                            rs.Fields("InShooting").Value = 0
                            rs.Fields("OutShooting").Value = 0
                            rs.Fields("FTShooting").Value = 0
                            rs.Fields("Athletic").Value = 0
                            rs.Fields("Academics").Value = 0
                            rs.Fields("TeamPrestige").Value = 0
                            rs.Fields("Discipline").Value = 0
                            rs.Fields("PlayingTime").Value = 0
                            rs.Fields("Location").Value = 0
                            rs.Fields("ConfPrestige").Value = 0
                            rs.Fields("Academics_PAR").Value = 0
                            rs.Fields("TeamPrestige_PAR").Value = 0
                            rs.Fields("Discipline_PAR").Value = 0
                            rs.Fields("PlayingTime_PAR").Value = 0
                            rs.Fields("Location_PAR").Value = 0
                            rs.Fields("ConfPrestige_PAR").Value = 0
                            rs.Fields("PARControl").Value = 0
                            rs.Fields("TimesContacted").Value = 0
                            rs.Fields("PARInfoUnlocked").Value = False
                            rs.Fields("RecruitID").Value = callerID
                        Else
                            rs = db.OpenRecordset("SELECT * FROM RecruitSkills WHERE RecruitID = " & CStr(callerID))
                            rs.Edit()
                        End If
                        If cmbSubject.SelectedIndex = 0 Then
                            ' Gen. Info option 0 unlocks the parent information, adds one to
                            ' TimesContacted, adds one to PARControl when ParentInfluence is 4 or
                            ' more, and saves before building the reply.
                            If choice = 0 Then
                                rs.Fields("PARInfoUnlocked").Value = True
                                rs.Fields("TimesContacted").Value = rs.Fields("TimesContacted").Value + 1
                                If RecruitList.Item(callerID).ParentInfluence >= 4 Then
                                    rs.Fields("PARControl").Value = rs.Fields("PARControl").Value + 1
                                End If
                                rs.Update(DAO.UpdateTypeEnum.dbUpdateRegular, False)
                                ' The reply is built in three parts. First the household, from
                                ' NumParents and ParentInfluence bands of 4 and up, 2 and up, and
                                ' lower. Then alumni parents: both, one or neither
                                ' GetParentsSchools entry equals the loaded team. Last the wealth
                                ' bands: ParentsWealth up to 2, up to 5, up to 8, and above.
                                If RecruitList.Item(callerID).NumParents = 1 Then
                                    If RecruitList.Item(callerID).ParentInfluence >= 4 Then
                                        labCallerResponse.Text = "Well, I live with only one of my parents but it is still a very strict household."
                                    ElseIf RecruitList.Item(callerID).ParentInfluence >= 2 Then
                                        labCallerResponse.Text = "Well, I live with only one of my parents and that's been tough but worked out ok I guess."
                                    Else
                                        labCallerResponse.Text = "Well, I live with only one of my parents but a lot of the time I'm sort of on my own anyway."
                                    End If
                                ElseIf RecruitList.Item(callerID).ParentInfluence >= 4 Then
                                    labCallerResponse.Text = "OK, well I live with both of my parents and they're really strict and overbearing sometimes."
                                ElseIf RecruitList.Item(callerID).ParentInfluence >= 2 Then
                                    labCallerResponse.Text = "OK, well I live with both of my parents and they're pretty nice people."
                                Else
                                    labCallerResponse.Text = "OK, well I live with both of my parents and they're really cool - they let me do pretty much what I like."
                                End If
                                If RecruitList.Item(callerID).GetParentsSchools(1) = League.TeamLoaded And RecruitList.Item(callerID).GetParentsSchools(2) = League.TeamLoaded Then
                                    labCallerResponse.Text = labCallerResponse.Text & " There's alot of " & TeamList.Item(League.TeamLoaded).GetSchoolName & " tradition in our house since both of my parents are alumni."
                                ElseIf RecruitList.Item(callerID).GetParentsSchools(1) = League.TeamLoaded Or RecruitList.Item(callerID).GetParentsSchools(2) = League.TeamLoaded Then
                                    labCallerResponse.Text = labCallerResponse.Text & " There's a little bit of " & TeamList.Item(League.TeamLoaded).GetSchoolName & " tradition in our house since one of my parents graduated from there."
                                Else
                                    labCallerResponse.Text = labCallerResponse.Text & " Neither of them attended your school."
                                End If
                                If RecruitList.Item(callerID).ParentsWealth <= 2 Then
                                    labCallerResponse.Text = labCallerResponse.Text & " We really don't have much money at all so if it were not for basketball I probably wouldn't be able to go to college."
                                ElseIf RecruitList.Item(callerID).ParentsWealth <= 5 Then
                                    labCallerResponse.Text = labCallerResponse.Text & " We don't have a lot of money but we've managed to get by all these years."
                                ElseIf RecruitList.Item(callerID).ParentsWealth <= 8 Then
                                    labCallerResponse.Text = labCallerResponse.Text & " I grew up in a house where there was always enough money for just about anything I wanted."
                                Else
                                    labCallerResponse.Text = labCallerResponse.Text & " We're very wealthy and money was never an object in the house."
                                End If
                            ElseIf choice = 1 Then
                                ' Option 1 looks for the loaded team in the recruit's ten-place
                                ' list. The loop does not stop early, so the last matching place
                                ' is used. Places map to replies as 1, 2 to 3, 4 to 6 and 7 to 10.
                                onList = False
                                For idx = 1 To 10 Step 1
                                    If RecruitList.Item(callerID).GetPlayerTop(idx) = League.TeamLoaded Then
                                        onList = True
                                        listRank = idx
                                    End If
                                Next idx
                                If onList = True Then
                                    If listRank = 1 Then
                                        labCallerResponse.Text = "Coach, what can I say? You guys are number one on my list!"
                                    ElseIf listRank <= 3 Then
                                        labCallerResponse.Text = "Coach, it's a tough call but I can tell you this - you're definitely in the top three."
                                    ElseIf listRank <= 6 Then
                                        labCallerResponse.Text = "Coach, I can definitely see playing for you. You guys are definitely on my list of candidates."
                                    Else
                                        labCallerResponse.Text = "Coach, I won't lie - you're on the list but there's a couple of schools ahead of you guys at this point."
                                    End If
                                Else
                                    labCallerResponse.Text = "Well Coach, as of right now you guys aren't in the mix. I don't know if that will change or not over time."
                                End If
                            End If
                            ' Both Gen. Info answers pass 1 to AddCommitment.
                            AddCommitment(1)
                        ElseIf cmbSubject.SelectedIndex = 1 Then
                            ' For Pitch Areas, the option saves the recruit's GetPlayerWants value
                            ' at index choice + 1 into that area's column. callStage briefly holds
                            ' the area's phrase so it can be placed into the reply, and it is set
                            ' back to recruit_ok afterwards.
                            If choice = 0 Then
                                callStage = "academics"
                                rs.Fields("Academics").Value = RecruitList.Item(callerID).GetPlayerWants(1)
                            ElseIf choice = 1 Then
                                callStage = "prestige"
                                rs.Fields("TeamPrestige").Value = RecruitList.Item(callerID).GetPlayerWants(2)
                            ElseIf choice = 2 Then
                                callStage = "discipline"
                                rs.Fields("Discipline").Value = RecruitList.Item(callerID).GetPlayerWants(3)
                            ElseIf choice = 3 Then
                                callStage = "playing time"
                                rs.Fields("PlayingTime").Value = RecruitList.Item(callerID).GetPlayerWants(4)
                            ElseIf choice = 4 Then
                                callStage = "playing close to home"
                                rs.Fields("Location").Value = RecruitList.Item(callerID).GetPlayerWants(5)
                            ElseIf choice = 5 Then
                                callStage = "conference prestige"
                                rs.Fields("ConfPrestige").Value = RecruitList.Item(callerID).GetPlayerWants(6)
                            End If
                            rs.Update(DAO.UpdateTypeEnum.dbUpdateRegular, False)
                            ' Wants values are banded as 1, up to 3, up to 7, up to 9, and 10; for
                            ' example a value of 8 gives the very-important reply.
                            If RecruitList.Item(callerID).GetPlayerWants(choice + 1) = 1 Then
                                labCallerResponse.Text = "Coach, " & callStage & " is at the bottom of my priority list."
                            ElseIf RecruitList.Item(callerID).GetPlayerWants(choice + 1) <= 3 Then
                                labCallerResponse.Text = "Coach, " & callStage & " is not a big concern to me."
                            ElseIf RecruitList.Item(callerID).GetPlayerWants(choice + 1) <= 7 Then
                                labCallerResponse.Text = "Coach, " & callStage & " is going to factor into my decision but it's only one of the things I am considering."
                            ElseIf RecruitList.Item(callerID).GetPlayerWants(choice + 1) <= 9 Then
                                labCallerResponse.Text = "Coach, " & callStage & " is very important to me. This is a big factor in my decision."
                            ElseIf RecruitList.Item(callerID).GetPlayerWants(choice + 1) = 10 Then
                                labCallerResponse.Text = "Coach, " & callStage & " is my number one priority in looking for a school to play for."
                            End If
                            AddCommitment(VB.Int(Rnd() * 2) + 1)
                            callStage = "recruit_ok"
                        ElseIf cmbSubject.SelectedIndex = 2 Then
                            ' The bribe acceptance limit mixes (11 - ParentsWealth) / 10 and (100
                            ' - Personality) / 100, and larger offers give more weight to the
                            ' wealth term. For example, ParentsWealth 1 and Personality 50 with
                            ' option 0 give 30 + 35 = 65.
                            bribeLimit = 0
                            If choice = 0 Then
                                bribeLimit = VB.Int(((11 - RecruitList.Item(callerID).ParentsWealth) / 10) * 30) + VB.Int(((100 - RecruitList.Item(callerID).Personality) / 100) * 70)
                            ElseIf choice = 1 Then
                                bribeLimit = VB.Int(((11 - RecruitList.Item(callerID).ParentsWealth) / 10) * 40) + VB.Int(((100 - RecruitList.Item(callerID).Personality) / 100) * 60)
                            ElseIf choice = 2 Then
                                bribeLimit = VB.Int(((11 - RecruitList.Item(callerID).ParentsWealth) / 10) * 50) + VB.Int(((100 - RecruitList.Item(callerID).Personality) / 100) * 50)
                            ElseIf choice = 3 Then
                                bribeLimit = VB.Int(((11 - RecruitList.Item(callerID).ParentsWealth) / 10) * 60) + VB.Int(((100 - RecruitList.Item(callerID).Personality) / 100) * 40)
                            ElseIf choice = 4 Then
                                bribeLimit = VB.Int(((11 - RecruitList.Item(callerID).ParentsWealth) / 10) * 70) + VB.Int(((100 - RecruitList.Item(callerID).Personality) / 100) * 30)
                            ElseIf choice = 5 Then
                                bribeLimit = VB.Int(((11 - RecruitList.Item(callerID).ParentsWealth) / 10) * 80) + VB.Int(((100 - RecruitList.Item(callerID).Personality) / 100) * 20)
                            End If
                            roll = VB.Int(Rnd() * 100) + 1
                            ' A roll above the limit is a refusal. If the roll is 25 or more over,
                            ' the offer is an insult and costs 2 to 40 interest by option;
                            ' otherwise the cost is 1 to 10. With limit 65, roll 90 is an insult
                            ' and roll 70 a mild refusal, and both end the call through EndCall.
                            If roll > bribeLimit Then
                                If roll - bribeLimit >= 25 Then
                                    labCallerResponse.Text = "Coach, come on man that's insulting to me. I would hope you know I'm not that kind of person and I'm sorry to find out that you recruit that way."
                                    If choice = 0 Then
                                        RecruitList.Item(callerID).Interest(League.TeamLoaded) = RecruitList.Item(callerID).Interest(League.TeamLoaded) - 2
                                    ElseIf choice = 1 Then
                                        RecruitList.Item(callerID).Interest(League.TeamLoaded) = RecruitList.Item(callerID).Interest(League.TeamLoaded) - 4
                                    ElseIf choice = 2 Then
                                        RecruitList.Item(callerID).Interest(League.TeamLoaded) = RecruitList.Item(callerID).Interest(League.TeamLoaded) - 10
                                    ElseIf choice = 3 Then
                                        RecruitList.Item(callerID).Interest(League.TeamLoaded) = RecruitList.Item(callerID).Interest(League.TeamLoaded) - 15
                                    ElseIf choice = 4 Then
                                        RecruitList.Item(callerID).Interest(League.TeamLoaded) = RecruitList.Item(callerID).Interest(League.TeamLoaded) - 25
                                    ElseIf choice = 5 Then
                                        RecruitList.Item(callerID).Interest(League.TeamLoaded) = RecruitList.Item(callerID).Interest(League.TeamLoaded) - 40
                                    End If
                                Else
                                    labCallerResponse.Text = "Coach, to be honest I'm not really comfortable with that. I'm not available to the highest bidder you know. I think I better go now, I don't like where this conversation went."
                                    If choice = 0 Then
                                        RecruitList.Item(callerID).Interest(League.TeamLoaded) = RecruitList.Item(callerID).Interest(League.TeamLoaded) - 1
                                    ElseIf choice = 1 Then
                                        RecruitList.Item(callerID).Interest(League.TeamLoaded) = RecruitList.Item(callerID).Interest(League.TeamLoaded) - 2
                                    ElseIf choice = 2 Then
                                        RecruitList.Item(callerID).Interest(League.TeamLoaded) = RecruitList.Item(callerID).Interest(League.TeamLoaded) - 4
                                    ElseIf choice = 3 Then
                                        RecruitList.Item(callerID).Interest(League.TeamLoaded) = RecruitList.Item(callerID).Interest(League.TeamLoaded) - 6
                                    ElseIf choice = 4 Then
                                        RecruitList.Item(callerID).Interest(League.TeamLoaded) = RecruitList.Item(callerID).Interest(League.TeamLoaded) - 8
                                    ElseIf choice = 5 Then
                                        RecruitList.Item(callerID).Interest(League.TeamLoaded) = RecruitList.Item(callerID).Interest(League.TeamLoaded) - 10
                                    End If
                                End If
                                For idx = 0 To 5 Step 1
                                    optResponse(idx).Visible = False
                                    labResponse(idx).Visible = False
                                    labResponse(idx).Text = ""
                                Next idx
                                PlayNonLoopSound(True, "\audio\interface\hangup.wav")
                                EndCall()
                            Else
                                ' At or below the limit the offer is accepted: SetBribes records
                                ' option choice + 1 for this team, the budget drops by 1000 to
                                ' 35000 and interest rises by 1 to 35 by option, then the subject
                                ' switches back to Gen. Info.
                                labCallerResponse.Text = "Coach, that's a tempting offer and I'll definitely factor it into my decision. I'm going to hold you to that if I sign with you guys."
                                RecruitList.Item(callerID).SetBribes(choice + 1, League.TeamLoaded)
                                If choice = 0 Then
                                    TeamList.Item(League.TeamLoaded).CurrentBudget = TeamList.Item(League.TeamLoaded).CurrentBudget - 1000
                                    RecruitList.Item(callerID).Interest(League.TeamLoaded) = RecruitList.Item(callerID).Interest(League.TeamLoaded) + 1
                                ElseIf choice = 1 Then
                                    TeamList.Item(League.TeamLoaded).CurrentBudget = TeamList.Item(League.TeamLoaded).CurrentBudget - 2000
                                    RecruitList.Item(callerID).Interest(League.TeamLoaded) = RecruitList.Item(callerID).Interest(League.TeamLoaded) + 2
                                ElseIf choice = 2 Then
                                    TeamList.Item(League.TeamLoaded).CurrentBudget = TeamList.Item(League.TeamLoaded).CurrentBudget - 5000
                                    RecruitList.Item(callerID).Interest(League.TeamLoaded) = RecruitList.Item(callerID).Interest(League.TeamLoaded) + 5
                                ElseIf choice = 3 Then
                                    TeamList.Item(League.TeamLoaded).CurrentBudget = TeamList.Item(League.TeamLoaded).CurrentBudget - 10000
                                    RecruitList.Item(callerID).Interest(League.TeamLoaded) = RecruitList.Item(callerID).Interest(League.TeamLoaded) + 10
                                ElseIf choice = 4 Then
                                    TeamList.Item(League.TeamLoaded).CurrentBudget = TeamList.Item(League.TeamLoaded).CurrentBudget - 20000
                                    RecruitList.Item(callerID).Interest(League.TeamLoaded) = RecruitList.Item(callerID).Interest(League.TeamLoaded) + 20
                                ElseIf choice = 5 Then
                                    TeamList.Item(League.TeamLoaded).CurrentBudget = TeamList.Item(League.TeamLoaded).CurrentBudget - 35000
                                    RecruitList.Item(callerID).Interest(League.TeamLoaded) = RecruitList.Item(callerID).Interest(League.TeamLoaded) + 35
                                End If
                                cmbSubject.SelectedIndex = 0
                            End If
                            ' Bribe talk passes 2 or 3 to AddCommitment whatever the outcome.
                            AddCommitment(VB.Int(Rnd() * 2) + 2)
                        End If
                        ' The recordset and database are closed on every listening path after the
                        ' subject handler has run.
                        rs.Close()
                        db.Close()
                    End If
                End If
            ElseIf TeamList.Item(League.TeamLoaded).QuestionsLeft <= 0 Then
                ' Reached when QuestionsLeft is zero or less: the caller hangs up through the
                ' CallTimer path and callStage is cleared.
                labCallerResponse.Text = "Coach, don't you have to spend some time actually coaching your team? Later."
                For idx = 0 To 5 Step 1
                    optResponse(idx).Visible = False
                    labResponse(idx).Visible = False
                    labResponse(idx).Text = ""
                Next idx
                PlayNonLoopSound(True, "\audio\interface\hangup.wav")
                CallLoaded = 0
                CallTimer.Enabled = True
                callStage = ""
            End If
        End If
    End Sub
End Class
