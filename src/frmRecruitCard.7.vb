' Runs the recruit phone call on the recruiting card form and handles the choice of pitch area for
' a scheduled visit. A button click reads which of six answer buttons was pressed and the subject
' picked in cmbSubject. The module-level conversation state in sTempAnswer then decides between
' persuading a recruit who is not interested, answering a question, or weighing a bribe. Answers
' that reveal recruit details are written to the RecruitSkills table in the coach's save file.
' Changes to interest, bribes and budget go straight to the shared RECRUITLIST and TEAMLIST
' objects. Every path that hangs up clears the buttons, plays the hangup sound and calls EndCall.
Option Strict Off
Option Explicit On
Partial Public Class frmRecruitCard
    Inherits LoadOnceForm

#Region "Declarations"
	''' <summary>
	''' Database and recordset for the coach's save file. A click opens them and closes them again,
	''' so they are never held open between calls.
	''' </summary>
	Dim FDB as DAO.Database
	Dim FRS as DAO.Recordset
	''' <summary>
	''' Path of the save file, rebuilt on each click from the loaded team's first coach.
	''' </summary>
	Dim sPath as string
    Dim j As Short
    ''' <summary>
    ''' Conversation state. "recruit_noint" means the recruit has not agreed to talk and
    ''' "recruit_ok" means questions are allowed. While a Pitch Areas answer is built it briefly
    ''' holds the topic name.
    ''' </summary>
    Dim sTempAnswer As String
    ''' <summary>
    ''' Index into RECRUITLIST of the recruit on this card.
    ''' </summary>
    Dim PlayerLoaded As Short
#End Region
	''' <summary>
	''' Handles a click on any of the six answer buttons. The button's position becomes tempRN,
	''' which picks the answer inside the current subject: a family or ranking question, a wants
	''' category, or a bribe tier.
	''' </summary>
	Private Sub cmdNegotiate_Click(ByVal eventSender As Object, ByVal e As System.EventArgs)
        Dim i As Short
        Dim tempRN As Short
        Dim tempAns As Short
		' Finds the pressed button by comparing control names. If no name matches, tempRN stays 0
		' and the click acts as the first button.
		For i = 0 To 5
			If cmdButtons(i).Name = eventSender.name Then
				tempRN = i
			End If
		Next 
		' "End Call" sits at index 3 when the Bribes item is in the list and at index 2 when it is
		' not (see the item list built below). So picking it hangs up whichever button was
		' pressed.
		If (cmbSubject.SelectedIndex = 3 And LEAGUE.AllowIllegalRec) Or (cmbSubject.SelectedIndex = 2 And LEAGUE.AllowIllegalRec = False) Then
            labCallerResponse.Text = "Goodbye Coach, thanks for calling."
            For i = 0 To 5
                cmdButtons(i).Visible = False
                LblLabels(i).Visible = False
                LblLabels(i).Text = ""
            Next
            PlayNonLoopSound(True, "\audio\interface\hangup.wav")
            EndCall()
            Exit Sub
        End If
        ' With no questions left, the team's call ends before any state branch runs. sTempAnswer
        ' is cleared so the next call starts fresh.
        If TEAMLIST.Item(LEAGUE.TeamLoaded).QuestionsLeft <= 0 Then
            labCallerResponse.Text = "Coach, don't you have to spend some time actually coaching your team? Later."
            For i = 0 To 5
                cmdButtons(i).Visible = False
                LblLabels(i).Visible = False
                LblLabels(i).Text = ""
            Next
            PlayNonLoopSound(True, "\audio\interface\hangup.wav")
            EndCall()
            sTempAnswer = ""
            Exit Sub
        End If
        ' The recruit has not agreed to talk yet. The first button politely ends the call, and any
        ' other button is an attempt to win the recruit over.
        If sTempAnswer = "recruit_noint" Then
            If tempRN = 0 Then
                labCallerResponse.Text = "Thank you Coach. Good luck to you as well."
                For i = 0 To 5
                    cmdButtons(i).Visible = False
                    LblLabels(i).Visible = False
                    LblLabels(i).Text = ""
                Next
                PlayNonLoopSound(True, "\audio\interface\hangup.wav")
                EndCall()
                ChangePhoto(1)
            Else
                ' Roll from 1 to 100. The chance of success is half the coach's first recruiting
                ' rating minus 10. A rating of 80 gives Int(40) - 10 = 30, so a roll of 30 or less
                ' succeeds, which is 30%. A rating of 20 or less gives a threshold of 0 or below,
                ' so the attempt can never succeed.
                tempAns = Int(Rnd() * 100) + 1
                If tempAns <= Int(COACHLIST.Item(LEAGUE.CoachLoaded).GetRecruiting(1) * 0.5) - 10 Then
                    ' A successful pitch raises the recruit's interest in the loaded team by one
                    ' and moves the call into the questioning state.
                    RECRUITLIST.Item(PlayerLoaded).SetInterest(RECRUITLIST.Item(PlayerLoaded).GetInterest(LEAGUE.TeamLoaded) + 1, LEAGUE.TeamLoaded)
                    ChangePhoto(Int(Rnd() * 3) + 1)
                    sTempAnswer = "recruit_ok"
                    labCallerResponse.Text = "OK Coach, I'll give you a shot. What would you like to talk about?"
                    ' Rebuilds the subject list. Bribes is added only when illegal recruiting is
                    ' allowed, and this shifts the index of End Call that the hangup check above
                    ' relies on.
                    cmbSubject.Items.Clear()
                    cmbSubject.Items.Add("Gen. Info")
                    cmbSubject.Items.Add("Pitch Areas")
                    If LEAGUE.AllowIllegalRec Then cmbSubject.Items.Add("Bribes")
                    cmbSubject.Items.Add("End Call")
                    cmbSubject.SelectedIndex = 0
                Else
                    labCallerResponse.Text = "Coach, do me a favor and don't call me again."
                    For i = 0 To 5
                        cmdButtons(i).Visible = False
                        LblLabels(i).Visible = False
                        LblLabels(i).Text = ""
                    Next
                    PlayNonLoopSound(True, "\audio\interface\hangup.wav")
                    EndCall()
                    ChangePhoto(Int(Rnd() * 2) + 2)
                End If
            End If
        ElseIf sTempAnswer = "recruit_ok" Then
            ' Every question has to pass a skill roll first. A coach with a first recruiting
            ' rating of 70 gets a real answer on a roll of 1 to 70, which is 70%.
            tempAns = Int(Rnd() * 100) + 1
            Dim correctAns As Boolean
            If tempAns <= COACHLIST.Item(LEAGUE.CoachLoaded).GetRecruiting(1) Then
                correctAns = True
            Else
                correctAns = False
            End If
            If Not correctAns Then
                Dim i3pic As Short
                ' Picks one of five brush-offs. Results 1 to 3 keep the call open and show photo
                ' 1. Results 4 and 5 hang up and show photo 2.
                i3pic = Int(Rnd() * 5) + 1
                If i3pic = 1 Then
                    labCallerResponse.Text = "Sorry Coach, I don't have much to say about that."
                ElseIf i3pic = 2 Then
                    labCallerResponse.Text = "Huh? Sorry, I was playing Total Pro Golf 2 and wasn't paying attention."
                ElseIf i3pic = 3 Then
                    labCallerResponse.Text = "Coach, you know you kind of remind me of my math teacher. I always fall asleep in his class though."
                ElseIf i3pic = 4 Then
                    labCallerResponse.Text = "Sorry Coach but I don't feel like talking about that. I think I'm going to go shoot some hoops. Later."
                    For i = 0 To 5
                        cmdButtons(i).Visible = False
                        LblLabels(i).Visible = False
                        LblLabels(i).Text = ""
                    Next
                    PlayNonLoopSound(True, "\audio\interface\hangup.wav")
                    EndCall()
                ElseIf i3pic = 5 Then
                    labCallerResponse.Text = "Coach, I gotta run and grab something to eat. Call me back later, ok?"
                    For i = 0 To 5
                        cmdButtons(i).Visible = False
                        LblLabels(i).Visible = False
                        LblLabels(i).Text = ""
                    Next
                    PlayNonLoopSound(True, "\audio\interface\hangup.wav")
                    EndCall()
                End If
                If i3pic <= 3 Then
                    ChangePhoto(1)
                Else
                    ChangePhoto(2)
                End If
            Else
                ' The save file is named after the first and last name of the loaded team's first
                ' coach, with a .coa extension, in the saves folder.
                sPath = My.Application.Info.DirectoryPath & "\saves\" & COACHLIST.Item(TEAMLIST.Item(LEAGUE.TeamLoaded).GetCoachID(1)).GetFirstName & " " & COACHLIST.Item(TEAMLIST.Item(LEAGUE.TeamLoaded).GetCoachID(1)).GetLastName & ".coa"
                ' Opens the file with exclusive access and write access, because the branches
                ' below add or update rows.
                FDB = DAODBEngine_definst.OpenDatabase((sPath), True, False, ";pwd=YOUR_DB_PASSWORD")
                FRS = FDB.OpenRecordset("RecruitSkills")
                Dim flag As Boolean = True
                ' Scans the whole RecruitSkills table for a row with this recruit. If one is
                ' found, flag is cleared.
                Do Until FRS.EOF
                    If FRS.Fields("RecruitID").Value = PlayerLoaded Then flag = False
                    FRS.MoveNext()
                Loop
                FRS.Close()
                ' With no row yet, a new one is created with every counter at zero and the
                ' unlocked flag off. Otherwise the recruit's existing row is opened for editing.
                ' In both cases FRS is left in add or edit mode, so the subject branches can set
                ' fields and then call Update.
                If flag Then
                    FRS = FDB.OpenRecordset("RecruitSkills")
                    FRS.AddNew()
                    FRS.Fields("TimesScouted").Value = 0
                    FRS.Fields("Scoring").Value = 0
                    FRS.Fields("Passing").Value = 0
                    FRS.Fields("Handling").Value = 0
                    FRS.Fields("Rebounding").Value = 0
                    FRS.Fields("Defense").Value = 0
                    FRS.Fields("Blocking").Value = 0
                    FRS.Fields("Stealing").Value = 0
                    FRS.Fields("InShooting").Value = 0
                    FRS.Fields("OutShooting").Value = 0
                    FRS.Fields("FTShooting").Value = 0
                    FRS.Fields("Athletic").Value = 0
                    FRS.Fields("Academics").Value = 0
                    FRS.Fields("TeamPrestige").Value = 0
                    FRS.Fields("Discipline").Value = 0
                    FRS.Fields("PlayingTime").Value = 0
                    FRS.Fields("Location").Value = 0
                    FRS.Fields("ConfPrestige").Value = 0
                    FRS.Fields("Academics_PAR").Value = 0
                    FRS.Fields("TeamPrestige_PAR").Value = 0
                    FRS.Fields("Discipline_PAR").Value = 0
                    FRS.Fields("PlayingTime_PAR").Value = 0
                    FRS.Fields("Location_PAR").Value = 0
                    FRS.Fields("ConfPrestige_PAR").Value = 0
                    FRS.Fields("PARControl").Value = 0
                    FRS.Fields("TimesContacted").Value = 0
                    FRS.Fields("PARInfoUnlocked").Value = False
                    FRS.Fields("RecruitID").Value = PlayerLoaded
                Else
                    FRS = FDB.OpenRecordset("SELECT * FROM RecruitSkills WHERE RecruitID = " & CInt(PlayerLoaded))
                    FRS.Edit()
                End If
                ' General info subject. The first button asks about family and the second asks
                ' where the team ranks.
                If cmbSubject.SelectedIndex = 0 Then
                    If tempRN = 0 Then
                        ' Asking about family unlocks the parent information, counts the contact,
                        ' and counts one more sign of strong parental control when ParentInfluence
                        ' is 4 or more.
                        FRS.Fields("PARInfoUnlocked").Value = True
                        FRS.Fields("TimesContacted").Value = FRS.Fields("TimesContacted").Value + 1
                        If RECRUITLIST.Item(PlayerLoaded).ParentInfluence >= 4 Then
                            FRS.Fields("PARControl").Value = FRS.Fields("PARControl").Value + 1
                        End If
                        FRS.Update()
                        ' The reply is assembled from up to three parts. The first is household
                        ' and strictness: influence of 4 or more is strict, 2 to 3 is moderate,
                        ' and below 2 is loose.
                        If RECRUITLIST.Item(PlayerLoaded).NumParents = 1 Then
                            If RECRUITLIST.Item(PlayerLoaded).ParentInfluence >= 4 Then
                                labCallerResponse.Text = "Well, I live with only one of my parents but it is still a very strict household."
                            ElseIf RECRUITLIST.Item(PlayerLoaded).ParentInfluence >= 2 Then
                                labCallerResponse.Text = "Well, I live with only one of my parents and that's been tough but worked out ok I guess."
                            Else
                                labCallerResponse.Text = "Well, I live with only one of my parents but a lot of the time I'm sort of on my own anyway."
                            End If
                        Else
                            If RECRUITLIST.Item(PlayerLoaded).ParentInfluence >= 4 Then
                                labCallerResponse.Text = "OK, well I live with both of my parents and they're really strict and overbearing sometimes."
                            ElseIf RECRUITLIST.Item(PlayerLoaded).ParentInfluence >= 2 Then
                                labCallerResponse.Text = "OK, well I live with both of my parents and they're pretty nice people."
                            Else
                                labCallerResponse.Text = "OK, well I live with both of my parents and they're really cool - they let me do pretty much what I like."
                            End If
                        End If
                        ' The second part checks whether either of the recruit's two parent
                        ' schools is the loaded team, to describe the family's ties to it.
                        If RECRUITLIST.Item(PlayerLoaded).GetParentsSchools(1) = LEAGUE.TeamLoaded And RECRUITLIST.Item(PlayerLoaded).GetParentsSchools(2) = LEAGUE.TeamLoaded Then
                            labCallerResponse.Text = labCallerResponse.Text & " There's alot of " & TEAMLIST.Item(LEAGUE.TeamLoaded).GetSchoolName & " tradition in our house since both of my parents are alumni."
                        ElseIf RECRUITLIST.Item(PlayerLoaded).GetParentsSchools(1) = LEAGUE.TeamLoaded Or RECRUITLIST.Item(PlayerLoaded).GetParentsSchools(2) = LEAGUE.TeamLoaded Then
                            labCallerResponse.Text = labCallerResponse.Text & " There's a little bit of " & TEAMLIST.Item(LEAGUE.TeamLoaded).GetSchoolName & " tradition in our house since one of my parents graduated from there."
                        Else
                            labCallerResponse.Text = labCallerResponse.Text & " Neither of them attended your school."
                        End If
                        ' The third part describes wealth in bands: 2 or less, 3 to 5, 6 to 8, and
                        ' above 8.
                        If RECRUITLIST.Item(PlayerLoaded).ParentsWealth <= 2 Then
                            labCallerResponse.Text = labCallerResponse.Text & " We really don't have much money at all so if it were not for basketball I probably wouldn't be able to go to college."
                        ElseIf RECRUITLIST.Item(PlayerLoaded).ParentsWealth <= 5 Then
                            labCallerResponse.Text = labCallerResponse.Text & " We don't have a lot of money but we've managed to get by all these years."
                        ElseIf RECRUITLIST.Item(PlayerLoaded).ParentsWealth <= 8 Then
                            labCallerResponse.Text = labCallerResponse.Text & " I grew up in a house where there was always enough money for just about anything I wanted."
                        Else
                            labCallerResponse.Text = labCallerResponse.Text & " We're very wealthy and money was never an object in the house."
                        End If
                    ElseIf tempRN = 1 Then
                        Dim flag2 As Boolean = False
                        Dim i2, i2temp As Short
                        ' Searches the recruit's ten top schools. If the team appears more than
                        ' once, i2temp keeps the last slot found. For example, slot 2 gives the
                        ' "top three" reply and slot 5 gives "on my list".
                        For i2 = 1 To 10
                            If RECRUITLIST.Item(PlayerLoaded).GetPlayerTop(CShort(i2)) = LEAGUE.TeamLoaded Then
                                flag2 = True
                                i2temp = i2
                            End If
                        Next
                        If flag2 Then
                            If i2temp = 1 Then
                                labCallerResponse.Text = "Coach, what can I say? You guys are number one on my list!"
                            ElseIf i2temp <= 3 Then
                                labCallerResponse.Text = "Coach, it's a tough call but I can tell you this - you're definitely in the top three."
                            ElseIf i2temp <= 6 Then
                                labCallerResponse.Text = "Coach, I can definitely see playing for you. You guys are definitely on my list of candidates."
                            Else
                                labCallerResponse.Text = "Coach, I won't lie - you're on the list but there's a couple of schools ahead of you guys at this point."
                            End If
                        Else
                            labCallerResponse.Text = "Well Coach, as of right now you guys aren't in the mix. I don't know if that will change or not over time."
                        End If
                    End If
                    ChangePhoto(1)
                    FRS.Close()
                    FDB.Close()
                ElseIf cmbSubject.SelectedIndex = 1 Then
                    If tempRN = 0 Then sTempAnswer = "academics"
                    If tempRN = 0 Then FRS.Fields("Academics").Value = RECRUITLIST.Item(PlayerLoaded).GetPlayerWants(1)
                    If tempRN = 1 Then sTempAnswer = "prestige"
                    If tempRN = 1 Then FRS.Fields("TeamPrestige").Value = RECRUITLIST.Item(PlayerLoaded).GetPlayerWants(2)
                    If tempRN = 2 Then sTempAnswer = "discipline"
                    If tempRN = 2 Then FRS.Fields("Discipline").Value = RECRUITLIST.Item(PlayerLoaded).GetPlayerWants(3)
                    If tempRN = 3 Then sTempAnswer = "playing time"
                    If tempRN = 3 Then FRS.Fields("PlayingTime").Value = RECRUITLIST.Item(PlayerLoaded).GetPlayerWants(4)
                    If tempRN = 4 Then sTempAnswer = "playing close to home"
                    If tempRN = 4 Then FRS.Fields("Location").Value = RECRUITLIST.Item(PlayerLoaded).GetPlayerWants(5)
                    If tempRN = 5 Then sTempAnswer = "conference prestige"
                    If tempRN = 5 Then FRS.Fields("ConfPrestige").Value = RECRUITLIST.Item(PlayerLoaded).GetPlayerWants(6)
                    FRS.Update()
                    ' Turns the wants value into a reply: 1 is bottom priority, 2 to 3 low, 4 to 7
                    ' moderate, 8 to 9 high, and 10 top. A value of 0 or less falls into the "not
                    ' a big concern" band. A value above 10 matches no band and leaves the
                    ' previous text on screen.
                    If RECRUITLIST.Item(PlayerLoaded).GetPlayerWants(CShort(tempRN + 1)) = 1 Then
                        labCallerResponse.Text = "Coach, " & sTempAnswer & " is at the bottom of my priority list."
                    ElseIf RECRUITLIST.Item(PlayerLoaded).GetPlayerWants(CShort(tempRN + 1)) <= 3 Then
                        labCallerResponse.Text = "Coach, " & sTempAnswer & " is not a big concern to me."
                    ElseIf RECRUITLIST.Item(PlayerLoaded).GetPlayerWants(CShort(tempRN + 1)) <= 7 Then
                        labCallerResponse.Text = "Coach, " & sTempAnswer & " is going to factor into my decision but it's only one of the things I am considering."
                    ElseIf RECRUITLIST.Item(PlayerLoaded).GetPlayerWants(CShort(tempRN + 1)) <= 9 Then
                        labCallerResponse.Text = "Coach, " & sTempAnswer & " is very important to me. This is a big factor in my decision."
                    ElseIf RECRUITLIST.Item(PlayerLoaded).GetPlayerWants(CShort(tempRN + 1)) = 10 Then
                        labCallerResponse.Text = "Coach, " & sTempAnswer & " is my number one priority in looking for a school to play for."
                    End If
                    ChangePhoto(Int(Rnd() * 2) + 1)
                    ' Puts the conversation state back after it was used as the topic name, so the
                    ' next click is treated as another question.
                    sTempAnswer = "recruit_ok"
                    FRS.Close()
                    FDB.Close()
                ElseIf cmbSubject.SelectedIndex = 2 Then
                    ' The acceptance chance combines need, where lower ParentsWealth means more
                    ' need, and character, where lower Personality means more willingness. Bigger
                    ' offers give need more weight. For the third button, wealth 1 and personality
                    ' 50 give Int(10 / 10 * 50) + Int(0.5 * 50) = 50 + 25 = 75.
                    Dim BribeChance As Short = 0
                    If tempRN = 0 Then
                        BribeChance = Int((11 - RECRUITLIST.Item(PlayerLoaded).ParentsWealth) / 10 * 30) + Int(((100 - RECRUITLIST.Item(PlayerLoaded).Personality) / 100) * 70)
                    ElseIf tempRN = 1 Then
                        BribeChance = Int((11 - RECRUITLIST.Item(PlayerLoaded).ParentsWealth) / 10 * 40) + Int(((100 - RECRUITLIST.Item(PlayerLoaded).Personality) / 100) * 60)
                    ElseIf tempRN = 2 Then
                        BribeChance = Int((11 - RECRUITLIST.Item(PlayerLoaded).ParentsWealth) / 10 * 50) + Int(((100 - RECRUITLIST.Item(PlayerLoaded).Personality) / 100) * 50)
                    ElseIf tempRN = 3 Then
                        BribeChance = Int((11 - RECRUITLIST.Item(PlayerLoaded).ParentsWealth) / 10 * 60) + Int(((100 - RECRUITLIST.Item(PlayerLoaded).Personality) / 100) * 40)
                    ElseIf tempRN = 4 Then
                        BribeChance = Int((11 - RECRUITLIST.Item(PlayerLoaded).ParentsWealth) / 10 * 70) + Int(((100 - RECRUITLIST.Item(PlayerLoaded).Personality) / 100) * 30)
                    ElseIf tempRN = 5 Then
                        BribeChance = Int((11 - RECRUITLIST.Item(PlayerLoaded).ParentsWealth) / 10 * 80) + Int(((100 - RECRUITLIST.Item(PlayerLoaded).Personality) / 100) * 20)
                    End If
                    tempAns = Int(Rnd() * 100) + 1
                    ' The offer fails when the roll is above the chance. A miss by 25 or more is
                    ' taken as an insult, and a smaller miss only as discomfort. With a chance of
                    ' 75, a roll of 80 misses by 5 and costs 4 interest on the third tier, while a
                    ' roll of 100 misses by 25 and costs 10.
                    If tempAns > BribeChance Then
                        If tempAns - BribeChance >= 25 Then
                            labCallerResponse.Text = "Coach, come on man that's insulting to me. I would hope you know I'm not that kind of person and I'm sorry to find out that you recruit that way."
                            If tempRN = 0 Then
                                RECRUITLIST.Item(PlayerLoaded).SetInterest(RECRUITLIST.Item(PlayerLoaded).GetInterest(LEAGUE.TeamLoaded) - 2, LEAGUE.TeamLoaded)
                            ElseIf tempRN = 1 Then
                                RECRUITLIST.Item(PlayerLoaded).SetInterest(RECRUITLIST.Item(PlayerLoaded).GetInterest(LEAGUE.TeamLoaded) - 4, LEAGUE.TeamLoaded)
                            ElseIf tempRN = 2 Then
                                RECRUITLIST.Item(PlayerLoaded).SetInterest(RECRUITLIST.Item(PlayerLoaded).GetInterest(LEAGUE.TeamLoaded) - 10, LEAGUE.TeamLoaded)
                            ElseIf tempRN = 3 Then
                                RECRUITLIST.Item(PlayerLoaded).SetInterest(RECRUITLIST.Item(PlayerLoaded).GetInterest(LEAGUE.TeamLoaded) - 15, LEAGUE.TeamLoaded)
                            ElseIf tempRN = 4 Then
                                RECRUITLIST.Item(PlayerLoaded).SetInterest(RECRUITLIST.Item(PlayerLoaded).GetInterest(LEAGUE.TeamLoaded) - 25, LEAGUE.TeamLoaded)
                            ElseIf tempRN = 5 Then
                                RECRUITLIST.Item(PlayerLoaded).SetInterest(RECRUITLIST.Item(PlayerLoaded).GetInterest(LEAGUE.TeamLoaded) - 40, LEAGUE.TeamLoaded)
                            End If
                        Else
                            labCallerResponse.Text = "Coach, to be honest I'm not really comfortable with that. I'm not available to the highest bidder you know. I think I better go now, I don't like where this conversation went."
                            If tempRN = 0 Then
                                RECRUITLIST.Item(PlayerLoaded).SetInterest(RECRUITLIST.Item(PlayerLoaded).GetInterest(LEAGUE.TeamLoaded) - 1, LEAGUE.TeamLoaded)
                            ElseIf tempRN = 1 Then
                                RECRUITLIST.Item(PlayerLoaded).SetInterest(RECRUITLIST.Item(PlayerLoaded).GetInterest(LEAGUE.TeamLoaded) - 2, LEAGUE.TeamLoaded)
                            ElseIf tempRN = 2 Then
                                RECRUITLIST.Item(PlayerLoaded).SetInterest(RECRUITLIST.Item(PlayerLoaded).GetInterest(LEAGUE.TeamLoaded) - 4, LEAGUE.TeamLoaded)
                            ElseIf tempRN = 3 Then
                                RECRUITLIST.Item(PlayerLoaded).SetInterest(RECRUITLIST.Item(PlayerLoaded).GetInterest(LEAGUE.TeamLoaded) - 6, LEAGUE.TeamLoaded)
                            ElseIf tempRN = 4 Then
                                RECRUITLIST.Item(PlayerLoaded).SetInterest(RECRUITLIST.Item(PlayerLoaded).GetInterest(LEAGUE.TeamLoaded) - 8, LEAGUE.TeamLoaded)
                            ElseIf tempRN = 5 Then
                                RECRUITLIST.Item(PlayerLoaded).SetInterest(RECRUITLIST.Item(PlayerLoaded).GetInterest(LEAGUE.TeamLoaded) - 10, LEAGUE.TeamLoaded)
                            End If
                        End If
                        For i = 0 To 5
                            cmdButtons(i).Visible = False
                            LblLabels(i).Visible = False
                            LblLabels(i).Text = ""
                        Next
                        PlayNonLoopSound(True, "\audio\interface\hangup.wav")
                        ' The save file is closed before EndCall, because this path leaves the
                        ' click handler afterwards.
                        FRS.Close()
                        FDB.Close()
                        EndCall()
                    Else
                        ' On success the tier from 1 to 6 is recorded against the team as a bribe.
                        ' The team budget pays 1000, 2000, 5000, 10000, 20000 or 35000, and
                        ' interest rises by 1, 2, 5, 10, 20 or 35.
                        labCallerResponse.Text = "Coach, that's a tempting offer and I'll definitely factor it into my decision. I'm going to hold you to that if I sign with you guys."
                        RECRUITLIST.Item(PlayerLoaded).SetBribes(CShort(tempRN + 1), LEAGUE.TeamLoaded)
                        If tempRN = 0 Then
                            TEAMLIST.Item(LEAGUE.TeamLoaded).CurrentBudget = TEAMLIST.Item(LEAGUE.TeamLoaded).CurrentBudget - 1000
                            RECRUITLIST.Item(PlayerLoaded).SetInterest(RECRUITLIST.Item(PlayerLoaded).GetInterest(LEAGUE.TeamLoaded) + 1, LEAGUE.TeamLoaded)
                        ElseIf tempRN = 1 Then
                            TEAMLIST.Item(LEAGUE.TeamLoaded).CurrentBudget = TEAMLIST.Item(LEAGUE.TeamLoaded).CurrentBudget - 2000
                            RECRUITLIST.Item(PlayerLoaded).SetInterest(RECRUITLIST.Item(PlayerLoaded).GetInterest(LEAGUE.TeamLoaded) + 2, LEAGUE.TeamLoaded)
                        ElseIf tempRN = 2 Then
                            TEAMLIST.Item(LEAGUE.TeamLoaded).CurrentBudget = TEAMLIST.Item(LEAGUE.TeamLoaded).CurrentBudget - 5000
                            RECRUITLIST.Item(PlayerLoaded).SetInterest(RECRUITLIST.Item(PlayerLoaded).GetInterest(LEAGUE.TeamLoaded) + 5, LEAGUE.TeamLoaded)
                        ElseIf tempRN = 3 Then
                            TEAMLIST.Item(LEAGUE.TeamLoaded).CurrentBudget = TEAMLIST.Item(LEAGUE.TeamLoaded).CurrentBudget - 10000
                            RECRUITLIST.Item(PlayerLoaded).SetInterest(RECRUITLIST.Item(PlayerLoaded).GetInterest(LEAGUE.TeamLoaded) + 10, LEAGUE.TeamLoaded)
                        ElseIf tempRN = 4 Then
                            TEAMLIST.Item(LEAGUE.TeamLoaded).CurrentBudget = TEAMLIST.Item(LEAGUE.TeamLoaded).CurrentBudget - 20000
                            RECRUITLIST.Item(PlayerLoaded).SetInterest(RECRUITLIST.Item(PlayerLoaded).GetInterest(LEAGUE.TeamLoaded) + 20, LEAGUE.TeamLoaded)
                        ElseIf tempRN = 5 Then
                            TEAMLIST.Item(LEAGUE.TeamLoaded).CurrentBudget = TEAMLIST.Item(LEAGUE.TeamLoaded).CurrentBudget - 35000
                            RECRUITLIST.Item(PlayerLoaded).SetInterest(RECRUITLIST.Item(PlayerLoaded).GetInterest(LEAGUE.TeamLoaded) + 35, LEAGUE.TeamLoaded)
                        End If
                        cmbSubject.SelectedIndex = 0
                        FRS.Close()
                        FDB.Close()
                    End If
                    ChangePhoto(Int(Rnd() * 2) + 2)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Applies the selected pitch area to each of the recruiting team's four visit slots that hold
    ''' the recruit whose number is in txtPID. CDbl throws if that text is not numeric.
    ''' </summary>
    Private Sub cmbPitch_SelectedIndexChanged(ByVal eventSender As Object, ByVal e As System.EventArgs) Handles cmbPitch.SelectedIndexChanged
        Dim VisitPitch As Short
        For VisitPitch = 1 To 4
            If TEAMLIST.Item(RecruitingTeam).GetVisiting(VisitPitch) = CDbl(txtPID.Text) Then TEAMLIST.Item(RecruitingTeam).SetVisitPitch(CShort(cmbPitch.SelectedIndex), VisitPitch)
        Next VisitPitch
    End Sub
End Class
