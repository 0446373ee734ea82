' Runs the coach's phone call with one player on the player card. The subject combo picks a topic
' (playing style, attitude, academics or end call), and six response buttons carry the choices.
' cmbSubject_SelectedIndexChanged lays out the first set of choices, and cmbCaller_Click moves the
' text state in intState forward, storing each pick in CallerAction. When the player agrees,
' cmbCaller_Click rolls 1 to 100 against the player's ratings, adds a clsSuggestion to
' SuggestionList and changes the player's preferences, attitude or suspension. The call ends
' through PlayerCardClose. A topic can only start while intState is "player_ok", and every
' finished topic puts the combo back on End Call.
Imports System.Drawing.Color
Imports System.Drawing.Drawing2D


Partial Public Class frmPlayerCard
    Inherits LoadOnceForm

    ''' <summary>
    ''' Holds the dialogue state as text despite its prefix. The code uses "player_ok",
    ''' "instruct_a2", "instruct_a3", "player_rejected" and "academics_a2", and sets "" after some
    ''' hang-ups.
    ''' </summary>
    Dim intState As String
    ''' <summary>
    ''' Index of the called player in PlayerList. The same value is stored as the Player of each
    ''' clsSuggestion and compared against it, so both lists must share this numbering.
    ''' </summary>
    Dim intPlayer As Short
    ''' <summary>
    ''' Slots 1 to 3 hold the picks, each as the clicked button index plus one. Slot 1 is the first
    ''' choice, slot 2 the second choice (style only), and slot 3 the length in weeks, where "1
    ''' month" counts as 4. Slot 0 is not used.
    ''' </summary>
    Dim CallerAction(3) As Short
    ''' <summary>
    ''' Buttons and labels share indexes 0 to 5, so butResponse(i) always answers for labResponse(i).
    ''' </summary>


    Private Sub cmbCaller_Click(ByVal sender As Object, ByVal e As EventArgs)

        'Need to play a sound.
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' yesno carries whether the player agrees and is later cleared when a matching suggestion
        ' is still running. problem marks an angry reply that ends the call.
        Dim problem, yesno As Boolean
        Dim temp, temp2 As Int16
        Dim x As Short


        ' Finds which of the six buttons raised the click by comparing control names. sender.name
        ' is late bound, and if no name matches, temp2 stays 0 and the click counts as the first
        ' button.
        Dim intChoice As Short = 0
        Do While intChoice <= 5
            If butResponse(intChoice).Name = sender.name Then
                temp2 = intChoice
            End If
            intChoice = intChoice + 1
        Loop

        'player selects to end call
        If cmbSubject.SelectedIndex = 3 Then
            ' With End Call selected, any response button hangs up. All six slots are emptied
            ' first, so the card shows no stale choices.
            labCallerResponse.Text = "Goodbye Coach, thanks for calling."
            intChoice = 0
            Do While intChoice <= 5
                butResponse(intChoice).Visible = False
                labResponse(intChoice).Visible = False
                labResponse(intChoice).Text = ""
                intChoice = intChoice + 1
            Loop

            PlayNonLoopSound(True, "\audio\interface\hangup.wav")
            PlayerCardClose()
        ElseIf cmbSubject.SelectedIndex = 0 Then
            ' Playing style takes three clicks: the style to use more, then the style to use less,
            ' then how long. Each click stores its pick and moves intState one step on.
            If intState = "player_ok" Then
                intState = "instruct_a2"
                ' The first-step labels come from cmbSubject_SelectedIndexChanged, so 1 to 4 here
                ' mean more threes, jumpers, post-ups or drives.
                CallerAction(1) = temp2 + 1
                labCallerResponse.Text = "OK and what would area of my game should I expense in working on this?"
                labResponse(0).Text = "Shoot fewer threes"
                labResponse(1).Text = "Shoot fewer jumpers"
                labResponse(2).Text = "Post up less"
                labResponse(3).Text = "Drive less"

                ' Only four answers exist at each style step, so slots 0 to 3 are shown and 4 to 5
                ' are hidden and blanked.
                intChoice = 0
                Do While intChoice <= 3
                    butResponse(intChoice).Visible = True
                    labResponse(intChoice).Visible = True
                    intChoice = intChoice + 1
                Loop

                intChoice = 4
                Do While intChoice <= 5
                    butResponse(intChoice).Visible = False
                    labResponse(intChoice).Visible = False
                    labResponse(intChoice).Text = ""
                    intChoice = intChoice + 1
                Loop

            ElseIf intState = "instruct_a2" Then
                intState = "instruct_a3"
                ' Uses the same 1 to 4 numbering as the first pick, so both can select the same
                ' Pref field further down.
                CallerAction(2) = temp2 + 1
                labCallerResponse.Text = "OK and how long do you want me working on this change?"
                labResponse(0).Text = "1 week"
                labResponse(1).Text = "2 weeks"
                labResponse(2).Text = "3 weeks"
                labResponse(3).Text = "1 month"

                intChoice = 0
                Do While intChoice <= 3
                    butResponse(intChoice).Visible = True
                    labResponse(intChoice).Visible = True
                    intChoice = intChoice + 1
                Loop

                intChoice = 4
                Do While intChoice <= 5
                    butResponse(intChoice).Visible = False
                    labResponse(intChoice).Visible = False
                    labResponse(intChoice).Text = ""
                    intChoice = intChoice + 1
                Loop

            ElseIf intState = "instruct_a3" Then
                ' Stores the duration in weeks, 1 to 4; it becomes the suggestion length in days
                ' further down.
                CallerAction(3) = temp2 + 1

                ' Rnd is below 1, so the roll runs from 1 to 100. With WorkEthic 70, rolls of 1 to
                ' 70 agree, about a 70 percent chance.
                temp = CShort(Int(Rnd() * 100) + 1)
                If temp <= PlayerList.Item(intPlayer).WorkEthic Then
                    yesno = True
                Else
                    yesno = False
                End If

                ' On refusal only two buttons remain. Slot 0 backs off and slot 1 insists, and the
                ' branches below tell them apart by temp2.
                If yesno = False Then
                    intState = "player_rejected"
                    labCallerResponse.Text = "Coach, I don't like the sounds of that change. I don't think it's going to help my game."
                    labResponse(0).Text = "Alright, no big deal"
                    labResponse(1).Text = "You're going to do it!"


                    intChoice = 0
                    Do While intChoice <= 1
                        butResponse(intChoice).Visible = True
                        labResponse(intChoice).Visible = True
                        intChoice = intChoice + 1
                    Loop

                    intChoice = 2
                    Do While intChoice <= 5
                        butResponse(intChoice).Visible = False
                        labResponse(intChoice).Visible = False
                        labResponse(intChoice).Text = ""
                        intChoice = intChoice + 1
                    Loop

                Else
                    ' This reply appears even when the check below stops a new suggestion from
                    ' being added.
                    labCallerResponse.Text = "OK Coach, I'll do the best I can. Is there anything else you wanted?"
                    intChoice = 0
                    Do While intChoice <= 5
                        butResponse(intChoice).Visible = False
                        labResponse(intChoice).Visible = False
                        labResponse(intChoice).Text = ""
                        intChoice = intChoice + 1
                    Loop

                    ' Stops the new suggestion if this player already has one still running
                    ' (Length above TimeExpired) for the same first pick. Int(ID / 10) takes the
                    ' tens digit, so ID 24 matches pick 2. The attitude IDs (61 to 64) and
                    ' academics IDs (51 to 53) written here give 6 and 5, so they do not match a
                    ' style pick.
                    For intChoice = 1 To SuggestionList.Count
                        If SuggestionList.Item(intChoice).Player = intPlayer And SuggestionList.Item(intChoice).Length > SuggestionList.Item(intChoice).TimeExpired And Int(SuggestionList.Item(intChoice).SuggestionID / 10) = CallerAction(1) Then
                            yesno = False
                        End If
                    Next

                    If yesno Then
                        ' Length is in days, so 3 weeks gives 21. The ID packs both picks: more
                        ' jumpers (2) with drive less (4) gives 24, which the duplicate checks
                        ' later read back.
                        Dim temp4 As clsSuggestion = New clsSuggestion()
                        With temp4
                            .Length = CallerAction(3) * 7
                            .Player = intPlayer
                            .SuggestedBy = 3
                            .SuggestedTo = 3
                            .SuggestionID = CallerAction(1) * 10 + CallerAction(2)
                            .TeamID = League.TeamLoaded
                            .TimeExpired = 0
                        End With

                        With PlayerList.Item(intPlayer)
                            ' The shift is 5 points unless the preference being lowered is under
                            ' 5, in which case its whole value is moved. For example, PrefDrive 3
                            ' gives a shift of 3, so the raised preference gains 3 and PrefDrive
                            ' drops to 0.
                            temp = 5
                            If CallerAction(2) = 1 Then
                                If .PrefPerim < 5 Then temp = .PrefPerim
                            ElseIf CallerAction(2) = 2 Then
                                If .PrefJumper < 5 Then temp = .PrefJumper
                            ElseIf CallerAction(2) = 3 Then
                                If .PrefPost < 5 Then temp = .PrefPost
                            ElseIf CallerAction(2) = 4 Then
                                If .PrefDrive < 5 Then temp = .PrefDrive
                            End If

                            ' Saves the raised preference's value before the change in oldRating,
                            ' then adds the shift.
                            If CallerAction(1) = 1 Then
                                temp4.oldRating = .PrefPerim
                                .PrefPerim = .PrefPerim + temp
                            ElseIf CallerAction(1) = 2 Then
                                temp4.oldRating = .PrefJumper
                                .PrefJumper = .PrefJumper + temp
                            ElseIf CallerAction(1) = 3 Then
                                temp4.oldRating = .PrefPost
                                .PrefPost = .PrefPost + temp
                            ElseIf CallerAction(1) = 4 Then
                                temp4.oldRating = .PrefDrive
                                .PrefDrive = .PrefDrive + temp
                            End If

                            ' Saves the lowered preference's value in oldRating2, then subtracts
                            ' the same shift, so the two preferences' total stays the same. If
                            ' both picks name the same preference, the two changes cancel.
                            If CallerAction(2) = 1 Then
                                temp4.oldRating2 = .PrefPerim
                                .PrefPerim = .PrefPerim - temp
                            ElseIf CallerAction(2) = 2 Then
                                temp4.oldRating2 = .PrefJumper
                                .PrefJumper = .PrefJumper - temp
                            ElseIf CallerAction(2) = 3 Then
                                temp4.oldRating2 = .PrefPost
                                .PrefPost = .PrefPost - temp
                            ElseIf CallerAction(2) = 4 Then
                                temp4.oldRating2 = .PrefDrive
                                .PrefDrive = .PrefDrive - temp
                            End If
                        End With

                        ' The new entry is added before CheckSuggestionLength runs, so that
                        ' routine sees it.
                        SuggestionList.Add(temp4)
                        CheckSuggestionLength()
                    End If

                    ' intState is reset before the combo changes. Setting SelectedIndex to 3
                    ' raises SelectedIndexChanged, which leaves only the End Call button showing
                    ' until another subject is chosen.
                    intState = "player_ok"
                    cmbSubject.Items.Clear()
                    cmbSubject.Items.Add("Playing Style")
                    cmbSubject.Items.Add("Attitude")
                    cmbSubject.Items.Add("Academics")
                    cmbSubject.Items.Add("End Call")
                    cmbSubject.SelectedIndex = 3
                End If
            ElseIf intState = "player_rejected" And temp2 = 0 Then
                labCallerResponse.Text = "OK Coach. Is there anything else you wanted?"
                intState = "player_ok"
                cmbSubject.Items.Clear()
                cmbSubject.Items.Add("Playing Style")
                cmbSubject.Items.Add("Attitude")
                cmbSubject.Items.Add("Academics")
                cmbSubject.Items.Add("End Call")
                cmbSubject.SelectedIndex = 3
            ElseIf intState = "player_rejected" Then

                ' Insisting gets a second roll, this time against Personality rather than
                ' WorkEthic. Clicking "Alright, no big deal" is handled above and takes no
                ' roll.
                temp = CShort(Int(Rnd() * 100) + 1)
                ' With Personality 40, rolls of 1 to 40 give in after the insisting.
                If temp <= PlayerList.Item(intPlayer).Personality Then
                    yesno = True
                Else
                    yesno = False
                End If

                If yesno = False Then
                    labCallerResponse.Text = "Forget it coach, I'm not doing it!"
                    intChoice = 0
                    Do While intChoice <= 5
                        butResponse(intChoice).Visible = False
                        labResponse(intChoice).Visible = False
                        labResponse(intChoice).Text = ""
                        intChoice = intChoice + 1
                    Loop

                    ' Takes 1 to 5 points off AttitudeC and never lets it fall below 1. intState
                    ' is cleared after the close, so no topic can go on.
                    PlayerList.Item(intPlayer).AttitudeC = PlayerList.Item(intPlayer).AttitudeC - (Int(Rnd() * 5) + 1)
                    If PlayerList.Item(intPlayer).AttitudeC <= 0 Then PlayerList.Item(intPlayer).AttitudeC = 1

                    PlayNonLoopSound(True, "\audio\interface\hangup.wav")
                    PlayerCardClose()
                    intState = ""

                Else
                    ' Follows the same path as a WorkEthic acceptance: the same duplicate check,
                    ' suggestion and preference shift. A change to one copy has to be made to the
                    ' other.
                    labCallerResponse.Text = "OK Coach, I'll do the best I can. Is there anything else you wanted?"
                    intChoice = 0
                    Do While intChoice <= 5
                        butResponse(intChoice).Visible = False
                        labResponse(intChoice).Visible = False
                        labResponse(intChoice).Text = ""
                        intChoice = intChoice + 1
                    Loop

                    ' Same still-running check as the WorkEthic path, matched on the tens digit of
                    ' the ID.
                    For intChoice = 1 To SuggestionList.Count
                        If SuggestionList.Item(intChoice).Player = intPlayer And SuggestionList.Item(intChoice).Length > SuggestionList.Item(intChoice).TimeExpired And Int(SuggestionList.Item(intChoice).SuggestionID / 10) = CallerAction(1) Then
                            yesno = False
                        End If
                    Next

                    ' Builds the same suggestion as the WorkEthic path, with length weeks times 7
                    ' and ID first pick times 10 plus second pick.
                    If yesno Then
                        Dim temp4 As clsSuggestion = New clsSuggestion()
                        With temp4
                            .Length = CallerAction(3) * 7
                            .Player = intPlayer
                            .SuggestedBy = 3
                            .SuggestedTo = 3
                            .SuggestionID = CallerAction(1) * 10 + CallerAction(2)
                            .TeamID = League.TeamLoaded
                            .TimeExpired = 0
                        End With

                        With PlayerList.Item(intPlayer)
                            temp = 5
                            If CallerAction(2) = 1 Then
                                If .PrefPerim < 5 Then temp = .PrefPerim
                            ElseIf CallerAction(2) = 2 Then
                                If .PrefJumper < 5 Then temp = .PrefJumper
                            ElseIf CallerAction(2) = 3 Then
                                If .PrefPost < 5 Then temp = .PrefPost
                            ElseIf CallerAction(2) = 4 Then
                                If .PrefDrive < 5 Then temp = .PrefDrive
                            End If

                            If CallerAction(1) = 1 Then
                                temp4.oldRating = .PrefPerim
                                .PrefPerim = .PrefPerim + temp
                            ElseIf CallerAction(1) = 2 Then
                                temp4.oldRating = .PrefJumper
                                .PrefJumper = .PrefJumper + temp
                            ElseIf CallerAction(1) = 3 Then
                                temp4.oldRating = .PrefPost
                                .PrefPost = .PrefPost + temp
                            ElseIf CallerAction(1) = 4 Then
                                temp4.oldRating = .PrefDrive
                                .PrefDrive = .PrefDrive + temp
                            End If

                            If CallerAction(2) = 1 Then
                                temp4.oldRating2 = .PrefPerim
                                .PrefPerim = .PrefPerim - temp
                            ElseIf CallerAction(2) = 2 Then
                                temp4.oldRating2 = .PrefJumper
                                .PrefJumper = .PrefJumper - temp
                            ElseIf CallerAction(2) = 3 Then
                                temp4.oldRating2 = .PrefPost
                                .PrefPost = .PrefPost - temp
                            ElseIf CallerAction(2) = 4 Then
                                temp4.oldRating2 = .PrefDrive
                                .PrefDrive = .PrefDrive - temp
                            End If
                        End With

                        SuggestionList.Add(temp4)
                        CheckSuggestionLength()
                    End If

                    intState = "player_ok"
                    cmbSubject.Items.Clear()
                    cmbSubject.Items.Add("Playing Style")
                    cmbSubject.Items.Add("Attitude")
                    cmbSubject.Items.Add("Academics")
                    cmbSubject.Items.Add("End Call")
                    cmbSubject.SelectedIndex = 3

                End If
            End If
        ElseIf cmbSubject.SelectedIndex = 1 Then
            ' Attitude is settled in one click, and the length comes from the pick itself rather
            ' than from a duration step.
            problem = False

            ' With the layout from cmbSubject_SelectedIndexChanged, 1 to 4 mean be more
            ' personable, stop fights, 1-week suspension and 2-week suspension.
            CallerAction(1) = temp2 + 1

            '1 return for attitude to normal
            '2 stop fights
            '3 1 week suspension (automatic yes)
            '4 2 week suspension (automatic yes)
            temp = CShort(Int(Rnd() * 100) + 1)

            ' One roll from the statement above decides every attitude pick. For the two
            ' suspensions it only sets the player's mood, since yesno is true either way.
            If CallerAction(1) = 1 Then
                CallerAction(3) = 2
                If temp <= PlayerList.Item(intPlayer).Personality Then
                    yesno = True
                    labCallerResponse.Text = "OK Coach, I'll try harder. Is there anything else you wanted?"
                Else
                    yesno = False
                    labCallerResponse.Text = "Look Coach, maybe I'm not the one with the problem here. Maybe you should talk to the other guys."
                    ' A refused "be more personable" costs 1 attitude point, with AttitudeC kept
                    ' at 1 or more.
                    PlayerList.Item(intPlayer).AttitudeC = PlayerList.Item(intPlayer).AttitudeC - 1
                    If PlayerList.Item(intPlayer).AttitudeC <= 0 Then PlayerList.Item(intPlayer).AttitudeC = 1
                End If
            ElseIf CallerAction(1) = 2 Then
                'always 2 weeks
                CallerAction(3) = 2
                If temp <= PlayerList.Item(intPlayer).Personality Then
                    yesno = True
                    labCallerResponse.Text = "OK Coach, I'll do my best to change. It will take some time though I'm sure."
                Else
                    yesno = False
                    labCallerResponse.Text = "Forget that, Coach. You're talking to the wrong guy about the problems. Now let's drop it before I get really mad."
                    ' A refused "stop fights" costs 2 points, with the same floor of 1.
                    PlayerList.Item(intPlayer).AttitudeC = PlayerList.Item(intPlayer).AttitudeC - 2
                    If PlayerList.Item(intPlayer).AttitudeC <= 0 Then PlayerList.Item(intPlayer).AttitudeC = 1
                End If
            ElseIf CallerAction(1) = 3 Then
                ' A 1-week suspension always goes ahead. An angry reply takes off 5 to 9 points
                ' and sets problem, so the suspension is still recorded and then the call hangs
                ' up.
                CallerAction(3) = 1
                yesno = True
                If temp <= PlayerList.Item(intPlayer).Personality Then
                    labCallerResponse.Text = "Fine. Some time away from these guys might do me some good."
                Else
                    labCallerResponse.Text = "You're gonna suspend me for my attitude? I'll show you some attitude."
                    PlayerList.Item(intPlayer).AttitudeC = PlayerList.Item(intPlayer).AttitudeC - (Int(Rnd() * 5) + 5)
                    If PlayerList.Item(intPlayer).AttitudeC <= 0 Then PlayerList.Item(intPlayer).AttitudeC = 1
                    problem = True
                End If
            ElseIf CallerAction(1) = 4 Then
                CallerAction(3) = 2
                yesno = True
                If temp <= PlayerList.Item(intPlayer).Personality Then
                    labCallerResponse.Text = "Fine. Some time away from these guys might do me some good."
                Else
                    labCallerResponse.Text = "You're gonna suspend me? That's a joke. How did you ever get this job anyway?"
                    ' A 2-week suspension costs 5 to 14 points on an angry reply.
                    PlayerList.Item(intPlayer).AttitudeC = PlayerList.Item(intPlayer).AttitudeC - (Int(Rnd() * 10) + 5)
                    If PlayerList.Item(intPlayer).AttitudeC <= 0 Then PlayerList.Item(intPlayer).AttitudeC = 1
                    problem = True
                End If
            End If

            ' Every attitude outcome ends this topic, so all six slots are cleared.
            intChoice = 0
            Do While intChoice <= 5
                butResponse(intChoice).Visible = False
                labResponse(intChoice).Visible = False
                labResponse(intChoice).Text = ""
                intChoice = intChoice + 1
            Loop

            For intChoice = 1 To SuggestionList.Count
                ' Attitude IDs are pick plus 60, so subtracting 60 gives the pick back. ID 63
                ' blocks another 1-week suspension while it is still running.
                If SuggestionList.Item(intChoice).Player = intPlayer And SuggestionList.Item(intChoice).Length > SuggestionList.Item(intChoice).TimeExpired And Int(SuggestionList.Item(intChoice).SuggestionID - 60) = CallerAction(1) Then
                    yesno = False
                End If
            Next

            ' A suspension is skipped if InjuryID is already 55 or more (55 is what this code
            ' writes for a suspension) or if the current time out is longer than the suspension. A
            ' 2-week suspension runs 14 days, so TimeInjured 10 allows it and 20 blocks it.
            If (CallerAction(1) = 3 Or CallerAction(1) = 4) And (PlayerList.Item(intPlayer).InjuryID >= 55 Or PlayerList.Item(intPlayer).TimeInjured > CallerAction(3) * 7) Then
                yesno = False
            End If

            If yesno Then
                Dim temp4 As clsSuggestion = New clsSuggestion()
                With temp4
                    .Length = CallerAction(3) * 7
                    .Player = intPlayer
                    .SuggestedBy = 3
                    .SuggestedTo = 3
                    ' Attitude IDs run from 61 to 64, so they stay apart from style and academics
                    ' IDs in the checks.
                    .SuggestionID = CallerAction(1) + 60
                    .TeamID = League.TeamLoaded
                    .TimeExpired = 0
                End With
                SuggestionList.Add(temp4)
                CheckSuggestionLength()


                ' A suspension is stored on the injury fields: InjuryID 55, the days out and
                ' today's game date as the start.
                If CallerAction(1) = 3 Or CallerAction(1) = 4 Then
                    With PlayerList.Item(intPlayer)
                        .InjuryID = 55
                        .TimeInjured = CallerAction(3) * 7
                        .DayInjured = League.GameDate

                        ' Clears the player from the substitution grid: all 5 by 22 entries are
                        ' read, and any that hold this PlayerID are set to 0.
                        For intChoice = 1 To 5
                            For x = 1 To 22
                                If TeamList.Item(League.TeamLoaded).GetSubMatrix(intChoice, x) = .PlayerID Then
                                    TeamList.Item(League.TeamLoaded).SetSubMatrix(0, intChoice, x)
                                End If
                            Next
                        Next


                        ' Moves the player to the last depth chart slot. With 12 players and the
                        ' player in slot 3, slots 4 to 12 each move up one and the player goes
                        ' into slot 12.
                        For intChoice = 1 To TeamList.Item(League.TeamLoaded).NumPlayers
                            If TeamList.Item(League.TeamLoaded).GetDepthChart(intChoice) = .PlayerID Then
                                For x = intChoice To TeamList.Item(League.TeamLoaded).NumPlayers - 1
                                    TeamList.Item(League.TeamLoaded).SetDepthChart(TeamList.Item(League.TeamLoaded).GetDepthChart(x + 1), x)
                                Next
                                TeamList.Item(League.TeamLoaded).SetDepthChart(.PlayerID, (TeamList.Item(League.TeamLoaded).NumPlayers))
                                ' Setting the counter to the limit ends the loop after this pass,
                                ' so the shifted entries are not searched again.
                                intChoice = TeamList.Item(League.TeamLoaded).NumPlayers
                            End If
                        Next
                    End With
                End If
            End If

            ' An angry suspension reply hangs up and clears intState. Any other outcome goes back
            ' to the subject menu on End Call.
            If problem = False Then
                intState = "player_ok"
                cmbSubject.Items.Clear()
                cmbSubject.Items.Add("Playing Style")
                cmbSubject.Items.Add("Attitude")
                cmbSubject.Items.Add("Academics")
                cmbSubject.Items.Add("End Call")
                cmbSubject.SelectedIndex = 3
            Else
                PlayNonLoopSound(True, "\audio\interface\hangup.wav")
                PlayerCardClose()
                intState = ""
            End If
        ElseIf cmbSubject.SelectedIndex = 2 Then
            'Academics
            problem = False

            ' Academics takes two clicks: the action, then how long it lasts. The first click only
            ' stores the action and shows the four lengths.
            If intState = "player_ok" Then
                intState = "academics_a2"
                CallerAction(1) = temp2 + 1
                labCallerResponse.Text = "And how long is this going to last?"

                labResponse(0).Text = "1 week"
                labResponse(1).Text = "2 weeks"
                labResponse(2).Text = "3 weeks"
                labResponse(3).Text = "1 month"

                intChoice = 0
                Do While intChoice <= 3
                    butResponse(intChoice).Visible = True
                    labResponse(intChoice).Visible = True
                    intChoice = intChoice + 1
                Loop

                intChoice = 4
                Do While intChoice <= 5
                    butResponse(intChoice).Visible = False
                    labResponse(intChoice).Visible = False
                    labResponse(intChoice).Text = ""
                    intChoice = intChoice + 1
                Loop

            ElseIf intState = "academics_a2" Then
                ' Length in weeks, 1 to 4; a month counts as 4 weeks, which is 28 days.
                CallerAction(3) = temp2 + 1

                '1 more studying
                '2 get a tutor
                '3 suspension (automatic yes)


                If CallerAction(1) = 1 Then
                    ' Studying more and getting a tutor are always agreed to, with no roll and no
                    ' change to attitude.
                    yesno = True
                    labCallerResponse.Text = "OK Coach, I'll try to hit the books more. Is there anything else you wanted?"

                ElseIf CallerAction(1) = 2 Then
                    yesno = True
                    labCallerResponse.Text = "OK Coach, I'll find a tutor but I'll probably have to miss some stuff. Is there anything else you wanted?"

                ElseIf CallerAction(1) = 3 Then
                    yesno = True
                    ' An academic suspension always goes ahead; the roll against Personality only
                    ' decides whether the player takes it calmly.
                    temp = CShort(Int(Rnd() * 100) + 1)
                    If temp <= PlayerList.Item(intPlayer).Personality Then
                        labCallerResponse.Text = "Fine. I understand my grades need to get better but I wish I didn't have to be suspended."
                    Else
                        labCallerResponse.Text = "Coach, this stinks. I came here to play basketball and now you're taking that away from me."
                        ' A longer suspension can cost more attitude: 3 weeks gives temp 15, so
                        ' the loss is 1 to 15 points. The floor of 1 still holds.
                        temp = CallerAction(3) * 5
                        PlayerList.Item(intPlayer).AttitudeC = PlayerList.Item(intPlayer).AttitudeC - (Int(Rnd() * temp) + 1)
                        If PlayerList.Item(intPlayer).AttitudeC <= 0 Then PlayerList.Item(intPlayer).AttitudeC = 1
                        problem = True
                    End If

                End If

                intChoice = 0
                Do While intChoice <= 5
                    butResponse(intChoice).Visible = False
                    labResponse(intChoice).Visible = False
                    labResponse(intChoice).Text = ""
                    intChoice = intChoice + 1
                Loop

                For intChoice = 1 To SuggestionList.Count
                    ' Academics IDs are pick plus 50, so subtracting 50 gives the pick back. A
                    ' running ID 52 blocks a second tutor request.
                    If SuggestionList.Item(intChoice).Player = intPlayer And SuggestionList.Item(intChoice).Length > SuggestionList.Item(intChoice).TimeExpired And Int(SuggestionList.Item(intChoice).SuggestionID - 50) = CallerAction(1) Then
                        yesno = False
                    End If
                Next

                ' Uses the same suspension block as the attitude suspensions, comparing against
                ' this suspension's days.
                If CallerAction(1) = 3 And (PlayerList.Item(intPlayer).InjuryID >= 55 Or PlayerList.Item(intPlayer).TimeInjured > CallerAction(3) * 7) Then
                    yesno = False
                End If

                If yesno Then
                    Dim temp4 As clsSuggestion = New clsSuggestion()
                    With temp4
                        .Length = CallerAction(3) * 7
                        .Player = intPlayer
                        .SuggestedBy = 3
                        .SuggestedTo = 3
                        ' Academics IDs run from 51 to 53.
                        .SuggestionID = CallerAction(1) + 50
                        .TeamID = League.TeamLoaded
                        .TimeExpired = 0
                    End With
                    SuggestionList.Add(temp4)
                    CheckSuggestionLength()

                    If CallerAction(1) = 3 Then
                        With PlayerList.Item(intPlayer)
                            .InjuryID = 55
                            .TimeInjured = CallerAction(3) * 7
                            .DayInjured = League.GameDate

                            ' Clears the suspended player from the substitution grid the same way
                            ' as the attitude suspensions do.
                            For intChoice = 1 To 5
                                For x = 1 To 22
                                    If TeamList.Item(League.TeamLoaded).GetSubMatrix(intChoice, x) = .PlayerID Then
                                        TeamList.Item(League.TeamLoaded).SetSubMatrix(0, intChoice, x)
                                    End If
                                Next
                            Next


                            ' Pushes the player to the bottom of the depth chart by moving later
                            ' slots up one; the counter is then set to the limit to stop the loop.
                            For intChoice = 1 To TeamList.Item(League.TeamLoaded).NumPlayers
                                If TeamList.Item(League.TeamLoaded).GetDepthChart(intChoice) = .PlayerID Then
                                    For x = intChoice To TeamList.Item(League.TeamLoaded).NumPlayers - 1
                                        TeamList.Item(League.TeamLoaded).SetDepthChart(TeamList.Item(League.TeamLoaded).GetDepthChart(x + 1), x)
                                    Next
                                    TeamList.Item(League.TeamLoaded).SetDepthChart(.PlayerID, (TeamList.Item(League.TeamLoaded).NumPlayers))
                                    intChoice = TeamList.Item(League.TeamLoaded).NumPlayers
                                End If
                            Next

                        End With
                    End If
                End If

                ' An angry academic suspension hangs up after the suspension is recorded.
                ' Otherwise the subject menu is reset.
                If problem = False Then
                    intState = "player_ok"
                    cmbSubject.Items.Clear()
                    cmbSubject.Items.Add("Playing Style")
                    cmbSubject.Items.Add("Attitude")
                    cmbSubject.Items.Add("Academics")
                    cmbSubject.Items.Add("End Call")
                    cmbSubject.SelectedIndex = 3
                Else
                    PlayNonLoopSound(True, "\audio\interface\hangup.wav")
                    PlayerCardClose()
                    intState = ""
                End If

            End If

        End If

    End Sub


    ''' <summary>
    ''' Fills the response slots with the first-step choices for the chosen subject. Slot i shown
    ''' here is read back by cmbCaller_Click as pick i plus one.
    ''' </summary>
    Private Sub cmbSubject_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbSubject.SelectedIndexChanged

        Dim i As Short

        ' End Call is offered in any state, and cmbCaller_Click hangs up whichever button is
        ' clicked while index 3 is selected.
        If cmbSubject.SelectedIndex = 3 Then
            labResponse(0).Text = "End Call"
            butResponse(0).Visible = True
            labResponse(0).Visible = True
            i = 1
            Do While i <= 5
                butResponse(i).Visible = False
                labResponse(i).Visible = False
                labResponse(i).Text = ""
                i = i + 1
            Loop
        ElseIf intState = "player_ok" Then
            If cmbSubject.SelectedIndex = 0 Then
                ' These four set CallerAction(1) from 1 to 4, which picks which Pref field rises
                ' and the tens digit of the suggestion ID.
                labResponse(0).Text = "Shoot more threes"
                labResponse(1).Text = "Shoot more jumpers"
                labResponse(2).Text = "Post up more"
                labResponse(3).Text = "Drive more"

                i = 0
                Do While i <= 3
                    butResponse(i).Visible = True
                    labResponse(i).Visible = True
                    i = i + 1
                Loop

                i = 4
                Do While i <= 5
                    butResponse(i).Visible = False
                    labResponse(i).Visible = False
                    labResponse(i).Text = ""
                    i = i + 1
                Loop

            ElseIf cmbSubject.SelectedIndex = 1 Then
                ' Slots 2 and 3 are the suspensions, picks 3 and 4, which cmbCaller_Click applies
                ' without needing the player to agree.
                labResponse(0).Text = "Be more personable"
                labResponse(1).Text = "Stop getting in fights"
                labResponse(2).Text = "1 Week Suspension"
                labResponse(3).Text = "2 Weeks Suspension"

                i = 0
                Do While i <= 3
                    butResponse(i).Visible = True
                    labResponse(i).Visible = True
                    i = i + 1
                Loop

                i = 4
                Do While i <= 5
                    butResponse(i).Visible = False
                    labResponse(i).Visible = False
                    labResponse(i).Text = ""
                    i = i + 1
                Loop

            ElseIf cmbSubject.SelectedIndex = 2 Then
                ' Academics offers three actions, so CallerAction(1) runs from 1 to 3 and pick 3
                ' is the suspension.
                labResponse(0).Text = "Study More"
                labResponse(1).Text = "Get A Tutor"
                labResponse(2).Text = "Suspension"

                i = 0
                Do While i <= 2
                    butResponse(i).Visible = True
                    labResponse(i).Visible = True
                    i = i + 1
                Loop

                i = 3
                Do While i <= 5
                    butResponse(i).Visible = False
                    labResponse(i).Visible = False
                    labResponse(i).Text = ""
                    i = i + 1
                Loop

            End If
        End If

    End Sub



End Class
