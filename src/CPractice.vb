''' <summary>
''' Runs the weekly practice pass for every team: rolls for team and coach chemistry, raises or
''' adjusts each player's offensive and defensive awareness from the team's practice settings, and
''' hands out coach development points. On the GameDate values 183 and 190 it also rates scheduled
''' opponents for human-run teams, and on 190 it redshirts players, rebuilds computer rosters and
''' runs player development. InitializePractice is the only public entry. It calls ProcessActions1
''' for each team before awareness training, and calls getStrategy for every skill already at or
''' above a player's cap. Changes go straight into the shared TeamList, PlayerList and CoachList
''' collections. Messages for human coaches are added to the Emails table of each coach's save file
''' through the dbData and rs fields.
''' </summary>
Public Class CPractice

    ''' <summary>
    ''' Shared by every email write in this class. Each write opens the coach's save database into
    ''' dbData and the Emails table into rs, adds one row, and closes both again, so nothing stays
    ''' open between writes.
    ''' </summary>
    Dim dbData As DAO.Database
    Dim rs As DAO.Recordset
    ''' <summary>
    ''' Rebuilt before every email from the application folder, the saves subfolder, and the head
    ''' coach's first and last name joined by a space, plus .coa. Two coaches with the same name
    ''' would resolve to the same file.
    ''' </summary>
    Dim sCoachPath As String

    Public Sub InitializePractice()

        Dim i As Short
        Dim j As Short
        Dim k As Short
        Dim Val1 As Short
        Dim sSkill As String
        Dim Roll As Short
        Dim Val2 As Short
        Dim Val3 As Short
        Dim Confirm1 As Boolean
        Dim Confirm2 As Boolean
        Dim bContinue As Boolean
        Dim bCounted As Boolean()
        Dim TempInc(15) As Short
        Dim TempPer(15) As Short
        Dim TempInj(15) As Boolean
        Dim sStorage As String
        Dim sMessage As String
        Dim iTemp As Short
        Dim iChance As Short
        Dim l As Short
        Dim iRoll As Short

        Dim Coach As New CRecruiting
        Dim ProcessAIRoster As New CRosterSetup
        Dim playerDev As New CPlayerDev

        Dim iAIMax As Short

        ' The popup stays open for the whole pass. Its bar starts at zero width and moves after
        ' each increment of iIncrements, and the popup is closed as the last step of this method.
        frmPopup.Show()
        frmPopup.imgProgressBar.Width = 0
        frmPopup.imgProgressBar.Visible = True

        ' The GameDate 190 path moves iIncrements once more for every team and once after
        ' development, and it is the path that gets the larger iProgress value.
        If League.GameDate = 190 Then
            iProgress = 705
        Else
            iProgress = 352
        End If

        iIncrements = 0
        PSDoevents()

        frmPopup.labMessage.Text = "Running Practice..."

        ' For each team the steps run in this order: chemistry rolls, then the optional human
        ' practice screen, then awareness training, then development points. The practice screen
        ' therefore finishes before GetPracticeSet is read for that team.
        For i = 1 To TeamList.Count
            ' ProcessActions1 receives the loop index, not the TeamID. From GameDate 197 on it is
            ' skipped, so later weeks train awareness without any chemistry rolls.
            If League.GameDate < 197 Then
                ProcessActions1(i)
            End If
            ' When the coach found through GetAssignedCoach(3) is human, QuizHold is set to 1 and
            ' the practice form is loaded for this team. The loop then keeps pumping events until
            ' other code sets QuizHold to something other than 1.
            If CoachList.Item(TeamList.Item(i).GetCoachID(TeamList.Item(i).GetAssignedCoach(3))).IsHuman = True Then
                QuizHold = 1
                frmPracticeCoach.LoadPractice(TeamList.Item(i).TeamID)
                While QuizHold = 1
                    PSDoevents()
                End While

            End If
            For j = 1 To TeamList.Item(i).NumPlayers
                ' GetCurrentPlayers(j) gives an index into PlayerList, so every awareness write in
                ' this block lands on the shared player object.
                With PlayerList.Item(TeamList.Item(i).GetCurrentPlayers(j))
                    ' Only players with InjuryID of 30 or lower, or exactly 56, are trained. Every
                    ' other player keeps all twenty awareness values unchanged this week.
                    If (.InjuryID <= 30 Or .InjuryID = 56) Then
                        ' iChance is the cap below which practice raises a skill directly. It
                        ' climbs with basketball IQ in steps, from 20 below IQ 50 up to 40 at IQ
                        ' 90 or more.
                        If .GetBballIQ(1) >= 90 Then
                            iChance = 40
                        ElseIf .GetBballIQ(1) >= 80 Then
                            iChance = 35
                        ElseIf .GetBballIQ(1) >= 65 Then
                            iChance = 30
                        ElseIf .GetBballIQ(1) >= 50 Then
                            iChance = 25
                        Else
                            iChance = 20
                        End If
                        ' k from 1 to 10 addresses offensive awareness slot k, and k from 11 to 20
                        ' addresses defensive slot k - 10. GetPracticeSet and getStrategy both
                        ' take the full k.
                        For k = 1 To 20
                            Confirm1 = False
                            If k <= 10 Then
                                If .GetOffenseAware(k) < iChance Then Confirm1 = True Else Confirm1 = False
                            Else
                                If .GetDefenseAware(k - 10) < iChance Then Confirm1 = True Else Confirm1 = False
                            End If
                            ' Below the cap the gain is twice the practice setting, at most 10,
                            ' and trimmed so the skill lands exactly on the cap. For example,
                            ' awareness 28 with cap 30 and setting 4 gives 8, which is cut to 2,
                            ' so the skill ends at 30.
                            If Confirm1 = True Then
                                Val2 = TeamList.Item(i).GetPracticeSet(k) * 2
                                If Val2 > 10 Then Val2 = 10
                                If k <= 10 Then
                                    If .GetOffenseAware(k) + Val2 > iChance Then
                                        Val2 = iChance - .GetOffenseAware(k)
                                    End If
                                Else
                                    If .GetDefenseAware(k - 10) + Val2 > iChance Then
                                        Val2 = iChance - .GetDefenseAware(k - 10)
                                    End If
                                End If
                            Else
                                ' At or above the cap, the change comes from getStrategy's roll on
                                ' coach grade, practice setting and IQ. The result can be
                                ' negative, so well-trained skills can drop.
                                Val2 = getStrategy(TeamList.Item(i).TeamID, k, .PlayerID)
                                If k <= 10 Then
                                    ' From awareness 80 up, a change of 1 survives only on a roll
                                    ' of 1 to 5 out of 10. Any other value is halved with Int,
                                    ' which floors: 2 and 3 become 1, and -1 stays -1 because
                                    ' Int(-0.5) is -1.
                                    If .GetOffenseAware(k) >= 80 Then
                                        If Val2 = 1 Then
                                            Roll = Int((10 * Rnd()) + 1)
                                            If Roll <= 5 Then Val2 = 1 Else Val2 = 0
                                        Else
                                            Val2 = Int(Val2 / 2)
                                        End If
                                    End If
                                Else
                                    If .GetDefenseAware(k - 10) >= 80 Then
                                        If Val2 = 1 Then
                                            Roll = Int((10 * Rnd()) + 1)
                                            If Roll <= 5 Then Val2 = 1 Else Val2 = 0
                                        Else
                                            Val2 = Int(Val2 / 2)
                                        End If
                                    End If
                                End If
                            End If
                            ' Any suggestion with SuggestionID 52 for this player whose Length
                            ' still exceeds TimeExpired halves the change for every skill. Several
                            ' such entries still halve it only once.
                            Confirm2 = False
                            For l = 1 To SuggestionList.Count
                                If SuggestionList.Item(l).SuggestionID = 52 And SuggestionList.Item(l).Player = .PlayerID And SuggestionList.Item(l).Length > SuggestionList.Item(l).TimeExpired Then Confirm2 = True
                            Next l
                            If Confirm2 = True Then
                                Val2 = Int(Val2 / 2)
                            End If
                            ' The new value is capped at 100 after it is written.
                            If k <= 10 Then
                                .SetOffenseAware(.GetOffenseAware(k) + Val2, k)
                                If .GetOffenseAware(k) > 100 Then .SetOffenseAware(100, k)
                            Else
                                .SetDefenseAware(.GetDefenseAware(k - 10) + Val2, k - 10)
                                If .GetDefenseAware(k - 10) > 100 Then .SetDefenseAware(100, k - 10)
                            End If
                        Next k

                    End If
                End With
            Next j
            ' Coach slot 1 gets 2 development points per practice and the coach from
            ' GetAssignedCoach(3) gets 1. If both resolve to the same coach, that coach gains 3.
            CoachList.Item(TeamList.Item(i).GetCoachID(1)).DevPoints = CoachList.Item(TeamList.Item(i).GetCoachID(1)).DevPoints + 2
            CoachList.Item(TeamList.Item(i).GetCoachID(TeamList.Item(i).GetAssignedCoach(3))).DevPoints = CoachList.Item(TeamList.Item(i).GetCoachID(TeamList.Item(i).GetAssignedCoach(3))).DevPoints + 1
            ' One increment per team in the main loop.
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
        Next i
        ' GameDate 183 covers schedule weeks 1 to 7 and sends the reminder email. GameDate 190
        ' covers weeks 8 to 14 and does the redshirting itself.
        If League.GameDate = 183 Then
            For i = 1 To TeamList.Count
                ' Only teams whose slot 1 coach or GetAssignedCoach(2) coach is human get ratings.
                ' For every game in the given ScheduleList weeks where the team is home or
                ' visitor, RatePlayers is called with the other side's TeamID. A game that
                ' involves neither side leaves Val1 at 0 and is skipped.
                If CoachList.Item(TeamList.Item(i).GetCoachID(1)).IsHuman Or CoachList.Item(TeamList.Item(i).GetCoachID(TeamList.Item(i).GetAssignedCoach(2))).IsHuman Then
                    For j = 1 To 7
                        For k = 1 To ScheduleList(j).Count
                            If ScheduleList(j).Item(k).Home = TeamList.Item(i).TeamID Then
                                Val1 = ScheduleList(j).Item(k).Visitor
                            ElseIf ScheduleList(j).Item(k).Visitor = TeamList.Item(i).TeamID Then
                                Val1 = ScheduleList(j).Item(k).Home
                            Else
                                Val1 = 0
                            End If
                            If Val1 > 0 Then RatePlayers(TeamList.Item(i).TeamID, Val1)
                        Next k
                    Next j
                End If
            Next i
            ' Each human slot 1 coach gets one Athletic Director email of type redshirtnotice. It
            ' is dated day 190 rather than GameDate + 7 and needs no action.
            For i = 1 To TeamList.Count
                If CoachList.Item(TeamList.Item(i).GetCoachID(1)).IsHuman Then

                    sCoachPath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(i).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(i).GetCoachID(1)).GetLastName & ".coa"
                    dbData = DAODBEngine_definst.OpenDatabase(sCoachPath, True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
                    rs = dbData.OpenRecordset("Emails")
                    rs.AddNew()
                    rs.Fields("From").Value = "Athletic Director"
                    rs.Fields("Subject").Value = "Redshirt Reminder"
                    rs.Fields("Message").Value = "Coach - just a quick reminder that this is your last chance to redshirt players for this season. To redshirt a player go to your team roster."
                    rs.Fields("Day").Value = 190
                    rs.Fields("CoachID").Value = CoachList.Item(TeamList.Item(i).GetCoachID(1)).CoachID
                    rs.Fields("ActionNeeded").Value = 0
                    rs.Fields("ActionTaken").Value = 0
                    rs.Fields("Read").Value = 0
                    rs.Fields("Player").Value = 0
                    rs.Fields("TeamID").Value = CoachList.Item(TeamList.Item(i).GetCoachID(1)).TeamID
                    rs.Fields("Type").Value = "redshirtnotice"
                    rs.Update(1)
                    rs.Close()
                    dbData.Close()

                    ' The email sound plays only when the email goes to the coach currently
                    ' loaded.
                    If CoachList.Item(TeamList.Item(i).GetCoachID(1)).CoachID = League.CoachLoaded Then
                        PlayNonLoopSound(True, "\audio\interface\email.wav")
                    End If
                End If
            Next i
        ElseIf League.GameDate = 190 Then
            ' The same opponent rating as on GameDate 183, over schedule weeks 8 to 14.
            For i = 1 To TeamList.Count
                If CoachList.Item(TeamList.Item(i).GetCoachID(1)).IsHuman Or CoachList.Item(TeamList.Item(i).GetCoachID(TeamList.Item(i).GetAssignedCoach(2))).IsHuman Then
                    For j = 8 To 14
                        For k = 1 To ScheduleList(j).Count
                            If ScheduleList(j).Item(k).Home = TeamList.Item(i).TeamID Then
                                Val1 = ScheduleList(j).Item(k).Visitor
                            ElseIf ScheduleList(j).Item(k).Visitor = TeamList.Item(i).TeamID Then
                                Val1 = ScheduleList(j).Item(k).Home
                            Else
                                Val1 = 0
                            End If
                            If Val1 > 0 Then RatePlayers(TeamList.Item(i).TeamID, Val1)
                        Next k
                    Next j
                End If
            Next i
            PSDoevents()
            frmPopup.labMessage.Text = "Redshirting Players..."
            ' Redshirts are assigned automatically for computer-owned teams, for teams whose slot
            ' 1 coach is not human, and for every team when League.AutoDepth is on. Human choices
            ' are overwritten in the last case.
            For i = 1 To TeamList.Count
                If TeamList.Item(i).HumanOwned = False Or League.AutoDepth = True Or CoachList.Item(TeamList.Item(i).GetCoachID(1)).IsHuman = False Then
                    ' The depth chart is walked from its last slot up to slot 13, so only the
                    ' bottom of the roster is considered. Players with Experience 1 and no earlier
                    ' redshirt are flagged until the team holds 2. For example, with 15 players,
                    ' slots 15, 14 and 13 are checked in that order.
                    For j = TeamList.Item(i).NumPlayers To 13 Step -1
                        If TeamList.Item(i).NumRedshirt < 2 Then
                            With PlayerList.Item(TeamList.Item(i).GetDepthChart(j))
                                If .Experience = 1 And .RedshirtUsed = False Then
                                    .Redshirt = True
                                    .RedshirtUsed = True
                                    TeamList.Item(i).NumRedshirt = TeamList.Item(i).NumRedshirt + 1
                                End If
                            End With
                        End If
                    Next j
                    ' After redshirting, the roster setup runs for the same team with False as its
                    ' second argument.
                    ProcessAIRoster.Initialize(TeamList.Item(i).TeamID, False)
                End If
                ' This increment counts every team, whether or not it was auto-redshirted.
                iIncrements = iIncrements + 1
                frmPopup.MoveBar()
            Next i
            ' Player development runs once for the whole league, after every team's redshirts are
            ' set.
            playerDev.InitializeDevelopment()
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
        End If

        ' Recruiting runs after practice only up to GameDate 190. After that it is skipped here.
        If League.GameDate <= 190 Then
            Coach.InitializeRecruiting(True)
        End If

        frmPopup.Close()

    End Sub

    ''' <summary>
    ''' Gives the awareness change for a skill already at or above the player's cap. It grades the
    ''' slot 1 coach from the offensive or defensive skill, snaps the practice setting onto 30, 20
    ''' or 10 with random splits, and picks 2, 1, 0 or -1 from a grade table. A positive result can
    ''' then move by one through an IQ roll, so the final range is -1 to 3. iTeam is used directly
    ''' as a TeamList index.
    ''' </summary>
    Private Function getStrategy(ByVal iTeam As Short, ByVal iSkill As Short, ByVal iPlayer As Short) As Short

        Dim iRoll As Short
        Dim sOff As String

        Dim iTemp As Short

        ' The coach grade comes from GetOffSkill(1) for skills 1 to 10 and GetDefSkill(1) for 11
        ' to 20. The cut points are 90, 70, 50 and 30, with anything lower graded F.
        If iSkill <= 10 Then
            With CoachList.Item(TeamList.Item(iTeam).GetCoachID(1))
                If .GetOffSkill(1) >= 90 Then
                    sOff = "A"
                ElseIf .GetOffSkill(1) >= 70 Then
                    sOff = "B"
                ElseIf .GetOffSkill(1) >= 50 Then
                    sOff = "C"
                ElseIf .GetOffSkill(1) >= 30 Then
                    sOff = "D"
                Else
                    sOff = "F"
                End If
            End With
        Else
            With CoachList.Item(TeamList.Item(iTeam).GetCoachID(1))
                If .GetDefSkill(1) >= 90 Then
                    sOff = "A"
                ElseIf .GetDefSkill(1) >= 70 Then
                    sOff = "B"
                ElseIf .GetDefSkill(1) >= 50 Then
                    sOff = "C"
                ElseIf .GetDefSkill(1) >= 30 Then
                    sOff = "D"
                Else
                    sOff = "F"
                End If
            End With
        End If

        ' The same iRoll from here drives both 50/50 splits below. A fresh roll is drawn for the
        ' grade table.
        iTemp = TeamList.Item(iTeam).GetPracticeSet(iSkill)
        iRoll = Int((100 * Rnd()) + 1)

        ' For skills 1 to 7 and 11 to 20, settings above 30 become 30. A setting of 25 becomes 30
        ' or 20, and 15 becomes 20 or 10, each half the time. Other values pass through unchanged,
        ' so a setting of 25 with roll 40 becomes 30.
        If iSkill <= 7 Or iSkill > 10 Then
            If iTemp > 30 Then
                iTemp = 30
            ElseIf iTemp = 25 Then
                If iRoll <= 50 Then
                    iTemp = 30
                Else
                    iTemp = 20
                End If
            ElseIf iTemp = 15 Then
                If iRoll <= 50 Then
                    iTemp = 20
                Else
                    iTemp = 10
                End If
            End If
        Else
            ' Skills 8 to 10 use a scale half as large. Any setting from 15 up counts as 30, 10
            ' splits to 30 or 20, and 5 splits to 20 or 10.
            If iTemp >= 15 Then
                iTemp = 30
            ElseIf iTemp = 10 Then
                If iRoll <= 50 Then
                    iTemp = 30
                Else
                    iTemp = 20
                End If
            ElseIf iTemp = 5 Then
                If iRoll <= 50 Then
                    iTemp = 20
                Else
                    iTemp = 10
                End If
            End If
        End If

        ' Only the snapped values 30, 20 and 10 are assigned in this table. Any other value above
        ' 5 leaves the function at its default of 0. For example, grade B with setting 30 gives 1
        ' on a roll of 25 or less and 2 otherwise. Grades C and below with setting 10 or 20 can
        ' give 0.
        If iTemp > 5 Then
            iRoll = Int((100 * Rnd()) + 1)
            If sOff = "A" Then
                If iTemp = 30 Then
                    getStrategy = 2
                ElseIf iTemp = 20 Then
                    If iRoll <= 85 Then
                        getStrategy = 1
                    Else
                        getStrategy = 2
                    End If
                ElseIf iTemp = 10 Then
                    getStrategy = 1
                End If
            ElseIf sOff = "B" Then
                If iTemp = 30 Then
                    If iRoll <= 25 Then
                        getStrategy = 1
                    Else
                        getStrategy = 2
                    End If
                ElseIf iTemp = 20 Then
                    If iRoll <= 90 Then
                        getStrategy = 1
                    Else
                        getStrategy = 2
                    End If
                ElseIf iTemp = 10 Then
                    getStrategy = 1
                End If
            ElseIf sOff = "C" Then
                If iTemp = 30 Then
                    If iRoll <= 50 Then
                        getStrategy = 1
                    Else
                        getStrategy = 2
                    End If
                ElseIf iTemp = 20 Then
                    getStrategy = 1
                ElseIf iTemp = 10 Then
                    If iRoll <= 90 Then
                        getStrategy = 1
                    Else
                        getStrategy = 0
                    End If
                End If
            ElseIf sOff = "D" Then
                If iTemp = 30 Then
                    If iRoll <= 75 Then
                        getStrategy = 1
                    Else
                        getStrategy = 2
                    End If
                ElseIf iTemp = 20 Then
                    If iRoll <= 90 Then
                        getStrategy = 1
                    Else
                        getStrategy = 0
                    End If
                ElseIf iTemp = 10 Then
                    If iRoll <= 85 Then
                        getStrategy = 1
                    Else
                        getStrategy = 0
                    End If
                End If
            Else
                If iTemp = 30 Then
                    If iRoll <= 85 Then
                        getStrategy = 1
                    Else
                        getStrategy = 2
                    End If
                ElseIf iTemp = 20 Then
                    If iRoll <= 85 Then
                        getStrategy = 1
                    Else
                        getStrategy = 0
                    End If
                ElseIf iTemp = 10 Then
                    If iRoll <= 75 Then
                        getStrategy = 1
                    Else
                        getStrategy = 0
                    End If
                End If
            End If
        ElseIf iTemp = 0 Then
            iRoll = Int((100 * Rnd()) + 1)
            If sOff = "A" Then
                If iRoll <= 40 Then
                    getStrategy = -1
                Else
                    getStrategy = 0
                End If
            ElseIf sOff = "B" Then
                If iRoll <= 50 Then
                    getStrategy = -1
                Else
                    getStrategy = 0
                End If
            ElseIf sOff = "C" Then
                If iRoll <= 65 Then
                    getStrategy = -1
                Else
                    getStrategy = 0
                End If
            ElseIf sOff = "D" Then
                If iRoll <= 80 Then
                    getStrategy = -1
                Else
                    getStrategy = 0
                End If
            Else
                getStrategy = -1
            End If
        Else
            getStrategy = 0
        End If

        'Check if Practice set adjusted for IQ
        If getStrategy > 0 Then
            iRoll = Int((100 * Rnd()) + 1)
            With PlayerList.Item(iPlayer)
                If .GetBballIQ(1) >= 90 Then
                    If iRoll <= 10 Then
                        getStrategy = getStrategy + 1
                    End If
                ElseIf .GetBballIQ(1) >= 80 Then
                    If iRoll <= 5 Then
                        getStrategy = getStrategy + 1
                    End If
                ElseIf .GetBballIQ(1) >= 70 Then
                    getStrategy = getStrategy
                ElseIf .GetBballIQ(1) >= 60 Then
                    If iRoll <= 5 Then
                        getStrategy = getStrategy - 1
                    End If
                ElseIf .GetBballIQ(1) >= 50 Then
                    If iRoll <= 10 Then
                        getStrategy = getStrategy - 1
                    End If
                ElseIf .GetBballIQ(1) >= 40 Then
                    If iRoll <= 20 Then
                        getStrategy = getStrategy - 1
                    End If
                ElseIf .GetBballIQ(1) >= 30 Then
                    If iRoll <= 30 Then
                        getStrategy = getStrategy - 1
                    End If
                ElseIf .GetBballIQ(1) >= 15 Then
                    If iRoll <= 40 Then
                        getStrategy = getStrategy - 1
                    End If
                Else
                    If iRoll <= 50 Then
                        getStrategy = getStrategy - 1
                    End If
                End If
            End With
        End If

    End Function

    ''' <summary>
    ''' Runs one team's weekly chemistry. Every pair of players rolls for arguments, fights or
    ''' ordinary rapport, and the result feeds each player's AttitudeT. Each player then rolls
    ''' against the slot 1 coach's destiny, temper and discipline for AttitudeC. When the head coach
    ''' is human, incident emails are written to the coach's save file, dated GameDate + 7.
    ''' </summary>
    Private Sub ProcessActions1(ByVal TeamIndex As Short)

        Dim bInjury As Boolean
        Dim i As Short
        Dim j As Short
        Dim k As Short
        Dim iRoll As Short
        Dim bHit As Boolean

        ' These arrays hold indexes 0 to 15, and the loops use 1 to NumPlayers. The roster loops
        ' therefore depend on NumPlayers being at most 15.
        Dim bCounted(15) As Boolean
        Dim sStorage As String
        Dim sMessage As String
        Dim bSendMessage As Boolean
        Dim TempInc(15) As Short
        Dim TempPer(15) As Short
        Dim TempAtCoach(15) As Short
        Dim TempInj(15) As Boolean
        Dim sPersonality As String

        Dim iVal As Short
        Dim iSend As Short

        Dim PersTempA As Short
        Dim PersTempB As Short
        Dim DisTempB As Short

        ' Every player starts counted, with no pending attitude change and no incidents. Players
        ' in an argument or fight are uncounted later.
        For i = 1 To 15
            TempAtCoach(i) = 0
            TempInc(i) = 0
            bCounted(i) = True
        Next i

        sMessage = ""

        ' Each unordered pair is visited once, since j always starts above i.
        For i = 1 To TeamList.Item(TeamIndex).NumPlayers - 1
            For j = i + 1 To TeamList.Item(TeamIndex).NumPlayers
                bInjury = False
                ' A pair is skipped when either player's InjuryID is from 42 to 55.
                If PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(i)).InjuryID >= 42 And PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(i)).InjuryID <= 55 Then
                    bInjury = True
                ElseIf PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(j)).InjuryID >= 42 And PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(j)).InjuryID <= 55 Then
                    bInjury = True
                End If

                If bInjury = False Then

                    bHit = False
                    With PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(i))
                        ' Players with equal Destiny argue on a 1 in 30 roll. If that roll misses,
                        ' they fight on a 1 in 100 roll. Both outcomes lower AttitudeT, spill onto
                        ' teammates, and uncount the pair.
                        If .Destiny = PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(j)).Destiny Then
                            iRoll = Int((Rnd() * 30) + 1)
                            If iRoll = 1 Then
                                ' The argument cuts each player to 97% (floored) minus 3. For
                                ' example, 80 becomes Int(77.6) - 3 = 74.
                                .AttitudeT = (Int(.AttitudeT * 0.97)) - 3
                                PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(j)).AttitudeT = (Int(PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(j)).AttitudeT * 0.97)) - 3
                                ' For every other teammate, a 1 to 200 roll above the combined
                                ' Personality of the teammate and the arguing player costs both of
                                ' them 1. This is rolled separately for player i and player j.
                                For k = 1 To TeamList.Item(TeamIndex).NumPlayers
                                    If k <> i And k <> j Then
                                        PersTempB = .Personality + PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(k)).Personality
                                        iRoll = Int((Rnd() * 200) + 1)
                                        If iRoll > PersTempB Then .AttitudeT = .AttitudeT - 1 : PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(k)).AttitudeT = PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(k)).AttitudeT - 1
                                        PersTempB = PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(j)).Personality + PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(k)).Personality
                                        iRoll = Int((Rnd() * 200) + 1)
                                        If iRoll > PersTempB Then
                                            PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(j)).AttitudeT = PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(j)).AttitudeT - 1
                                            PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(k)).AttitudeT = PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(k)).AttitudeT - 1
                                        End If
                                    End If
                                Next k
                                ' The email goes only when the team is human-owned and its slot 1
                                ' coach is human. It is signed with the slot 2 coach's last name.
                                If TeamList.Item(TeamIndex).HumanOwned = True Then
                                    If CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).IsHuman = True Then
                                        'Add email concerning incidents
                                        sCoachPath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).GetLastName & ".coa"
                                        dbData = DAODBEngine_definst.OpenDatabase(sCoachPath, True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
                                        rs = dbData.OpenRecordset("Emails")
                                        rs.AddNew()
                                        rs.Fields("From").Value = "Coach " & CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(2)).GetLastName
                                        rs.Fields("Subject").Value = "Team Incident Report"
                                        rs.Fields("Message").Value = "Coach - I just wanted to bring this to your attention but I was told by one of our players that " & .GetFirstName & " " & .GetLastName & " and " & PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(j)).GetFirstName & " " & PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(j)).GetLastName & " got into a bit of an argument after practice one day this week. I don't know how serious it was but I figured it was best to bring it to your attention. You may want to see how the team relationship stands with our players based on this incident."
                                        rs.Fields("Day").Value = League.GameDate + 7
                                        rs.Fields("CoachID").Value = TeamList.Item(TeamIndex).GetCoachID(1)
                                        rs.Fields("ActionNeeded").Value = 0
                                        rs.Fields("ActionTaken").Value = 0
                                        rs.Fields("Read").Value = 0
                                        rs.Fields("Player").Value = 0
                                        rs.Fields("TeamID").Value = CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).TeamID
                                        rs.Fields("Type").Value = "incident"
                                        rs.Update(1)
                                        rs.Close()
                                        dbData.Close()

                                        If CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).CoachID = League.CoachLoaded Then
                                            PlayNonLoopSound(True, "\audio\interface\email.wav")
                                        End If
                                    End If
                                End If
                                ' Uncounted players still take part in later pairs, but their
                                ' TempAtCoach total is never applied.
                                bCounted(i) = False
                                bCounted(j) = False
                            Else
                                ' A fight uses 93% minus 5. For example, 80 becomes Int(74.4) - 5
                                ' = 69. Teammates lose 2 instead of 1 on each failed roll.
                                iRoll = Int((Rnd() * 100) + 1)
                                If iRoll = 1 Then
                                    .AttitudeT = (Int(.AttitudeT * 0.93)) - 5
                                    PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(j)).AttitudeT = (Int(PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(j)).AttitudeT * 0.93)) - 5
                                    For k = 1 To TeamList.Item(TeamIndex).NumPlayers
                                        If k <> i And k <> j Then
                                            PersTempB = .Personality + PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(k)).Personality
                                            iRoll = Int((Rnd() * 200) + 1)
                                            If iRoll > PersTempB Then .AttitudeT = .AttitudeT - 2 : PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(k)).AttitudeT = PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(k)).AttitudeT - 2
                                            PersTempB = PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(j)).Personality + PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(k)).Personality
                                            iRoll = Int((Rnd() * 200) + 1)
                                            If iRoll > PersTempB Then
                                                PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(j)).AttitudeT = PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(j)).AttitudeT - 2
                                                PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(k)).AttitudeT = PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(k)).AttitudeT - 2
                                            End If
                                        End If
                                    Next k
                                    If TeamList.Item(TeamIndex).HumanOwned = True Then
                                        If CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).IsHuman = True Then
                                            'Add email concerning incidents
                                            sCoachPath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).GetLastName & ".coa"
                                            dbData = DAODBEngine_definst.OpenDatabase(sCoachPath, True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
                                            rs = dbData.OpenRecordset("Emails")
                                            rs.AddNew()
                                            rs.Fields("From").Value = "Coach " & CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(2)).GetLastName
                                            rs.Fields("Subject").Value = "Team Incident Report"
                                            rs.Fields("Message").Value = "Coach - I think you need to know about something that happened after practice one day this week. Apparently " & .GetFirstName & " " & .GetLastName & " and " & PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(j)).GetFirstName & " " & PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(j)).GetLastName & " were arguing about something and it turned into a fight. Obviously I don't think it's a good idea to let this go so you might want to consider talking to the guys about their attitudes."
                                            rs.Fields("Day").Value = League.GameDate + 7
                                            rs.Fields("CoachID").Value = TeamList.Item(TeamIndex).GetCoachID(1)
                                            rs.Fields("ActionNeeded").Value = 0
                                            rs.Fields("ActionTaken").Value = 0
                                            rs.Fields("Read").Value = 0
                                            rs.Fields("Player").Value = 0
                                            rs.Fields("TeamID").Value = CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).TeamID
                                            rs.Fields("Type").Value = "incident"
                                            rs.Update(1)
                                            rs.Close()
                                            dbData.Close()

                                            If CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).CoachID = League.CoachLoaded Then
                                                PlayNonLoopSound(True, "\audio\interface\email.wav")
                                            End If
                                        End If
                                    End If
                                    bCounted(i) = False
                                    bCounted(j) = False
                                End If
                            End If
                        ElseIf Math.Abs(.Destiny - PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(j)).Destiny) <= 5 Then
                            iRoll = Int((Rnd() * 100) + 1)
                            If iRoll < 10 Then bHit = True
                        End If
                    End With

                    ' The rapport roll runs when at least one of the pair is still counted. A 1 to
                    ' 170 roll at or below their combined Personality raises both pending changes
                    ' by 1.
                    If (bCounted(i) = True Or bCounted(j) = True) And bHit = False Then
                        PersTempB = PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(i)).Personality + PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(j)).Personality
                        iRoll = Int((Rnd() * 170) + 1)
                        If iRoll <= PersTempB Then
                            TempAtCoach(i) = TempAtCoach(i) + 1
                            TempAtCoach(j) = TempAtCoach(j) + 1
                        ElseIf iRoll > PersTempB Then
                            ' A failed rapport roll turns into an incident only 5% of the time.
                            ' Each player whose Personality is below half the roll gets an
                            ' incident: iSend is 1 for i, 2 for j, and 3 for both. For example,
                            ' Personality 60 and 50 with roll 140 gives half of 70, so both
                            ' players count and iSend is 3.
                            iVal = Int((Rnd() * 100) + 1)
                            If iVal <= 5 Then
                                iSend = 0
                                If (iRoll / 2) > PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(i)).Personality Then
                                    TempInc(i) = TempInc(i) + 1
                                    iSend = 1
                                End If
                                If (iRoll / 2) > PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(j)).Personality Then
                                    TempInc(j) = TempInc(j) + 1
                                    If iSend = 1 Then
                                        iSend = 3
                                    Else
                                        iSend = 2
                                    End If
                                End If
                                If iSend > 0 Then
                                    sMessage = sMessage & GetIncident(iSend, PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(i)).PlayerID, PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(j)).PlayerID) & vbCrLf & vbCrLf
                                End If
                                ' An incident lowers both pending changes even when neither
                                ' player's Personality was low enough to be named in it.
                                TempAtCoach(i) = TempAtCoach(i) - 1
                                TempAtCoach(j) = TempAtCoach(j) - 1
                            End If
                        End If
                    End If
                End If
            Next j
        Next i

        ' The weekly report is built only for human-owned teams. It is sent only when some player
        ' has two or more incidents and the slot 1 coach is human, and it then includes every
        ' incident text gathered this week.
        If TeamList.Item(TeamIndex).HumanOwned = True Then
            bSendMessage = False
            sStorage = "Coach, I know you have so much to do in running the team that sometimes you're not aware of the little things. I thought I would take a few minutes to bring to your attention some things from this week of practices." & vbCrLf & vbCrLf
            For i = 1 To TeamList.Item(TeamIndex).NumPlayers
                If TempInc(i) > 1 Then bSendMessage = True
            Next i
            If bSendMessage = True And CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).IsHuman = True Then
                sStorage = sStorage & sMessage
                'Add email concerning incidents
                sCoachPath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).GetLastName & ".coa"
                dbData = DAODBEngine_definst.OpenDatabase(sCoachPath, True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
                rs = dbData.OpenRecordset("Emails")
                rs.AddNew()
                rs.Fields("From").Value = "Coach " & CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(2)).GetLastName
                rs.Fields("Subject").Value = "Weekly Incident Report"
                rs.Fields("Message").Value = sStorage
                rs.Fields("Day").Value = League.GameDate + 7
                rs.Fields("CoachID").Value = TeamList.Item(TeamIndex).GetCoachID(1)
                rs.Fields("ActionNeeded").Value = 0
                rs.Fields("ActionTaken").Value = 0
                rs.Fields("Read").Value = 0
                rs.Fields("Player").Value = 0
                rs.Fields("TeamID").Value = CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).TeamID
                rs.Fields("Type").Value = "incident2"
                rs.Update(1)
                rs.Close()
                dbData.Close()

                If CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).CoachID = League.CoachLoaded Then
                    PlayNonLoopSound(True, "\audio\interface\email.wav")
                End If
            End If

        End If

        ' Pending rapport changes go into AttitudeT only for counted players. Players with
        ' Experience 1 or InjuryID 56 take the full total, and others are limited to between -5
        ' and 5.
        For i = 1 To TeamList.Item(TeamIndex).NumPlayers
            With PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(i))
                If bCounted(i) = True Then
                    If .Experience = 1 Or .InjuryID = 56 Then
                        .AttitudeT = .AttitudeT + TempAtCoach(i)
                    Else
                        If TempAtCoach(i) > 5 Then
                            TempAtCoach(i) = 5
                        ElseIf TempAtCoach(i) < -5 Then
                            TempAtCoach(i) = -5
                        End If
                        .AttitudeT = .AttitudeT + TempAtCoach(i)
                    End If
                End If
                ' Every player, counted or not, ends with AttitudeT between 1 and 100.
                If .AttitudeT <= 0 Then .AttitudeT = 1 Else If .AttitudeT > 100 Then .AttitudeT = 100
            End With
        Next i

        ' The player-coach pass skips the same injury range, 42 to 55, as the pair loop.
        For i = 1 To TeamList.Item(TeamIndex).NumPlayers
            With PlayerList.Item(TeamList.Item(TeamIndex).GetCurrentPlayers(i))
                bInjury = False
                If .InjuryID >= 42 And .InjuryID <= 55 Then bInjury = True
                If bInjury = False Then
                    bHit = False
                    ' A player sharing the slot 1 coach's Destiny clashes with the coach on a 1 in
                    ' 14 roll. If that misses, a second 1 in 50 roll can bring a harsher clash.
                    ' Either clash sends an email that needs action. bHit stays false here, so the
                    ' discipline roll below still follows.
                    If .Destiny = CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).Destiny Then
                        iRoll = Int((Rnd() * 14) + 1)
                        If iRoll = 1 Then
                            ' The mild clash removes a quarter of the coach's Temper plus 1. For
                            ' example, Temper 10 costs Int(2.5) + 1 = 3.
                            .AttitudeC = .AttitudeC - (Int(CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).Temper / 4) + 1)
                            If TeamList.Item(TeamIndex).HumanOwned = True Then
                                If CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).IsHuman = True Then
                                    'Add email concerning incidents
                                    sCoachPath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).GetLastName & ".coa"
                                    dbData = DAODBEngine_definst.OpenDatabase(sCoachPath, True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
                                    rs = dbData.OpenRecordset("Emails")
                                    rs.AddNew()
                                    rs.Fields("From").Value = .GetFirstName & " " & .GetLastName
                                    rs.Fields("Subject").Value = "Practice Problems"
                                    rs.Fields("Message").Value = "Coach - you dogged me pretty hard in practice this week. I know that I did some things wrong but you're too hard on me and it seems like you're picking on me. Maybe we need to have a talk about things."
                                    rs.Fields("Day").Value = League.GameDate + 7
                                    rs.Fields("CoachID").Value = TeamList.Item(TeamIndex).GetCoachID(1)
                                    rs.Fields("ActionNeeded").Value = 1
                                    rs.Fields("ActionTaken").Value = 0
                                    rs.Fields("Read").Value = 0
                                    rs.Fields("Player").Value = .PlayerID
                                    rs.Fields("TeamID").Value = CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).TeamID
                                    rs.Fields("Type").Value = "player_incident1"
                                    rs.Update(1)
                                    rs.Close()
                                    dbData.Close()

                                    If CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).CoachID = League.CoachLoaded Then
                                        PlayNonLoopSound(True, "\audio\interface\email.wav")
                                    End If
                                End If
                            End If
                        Else
                            ' The harsher clash removes half the Temper plus 1. For example,
                            ' Temper 10 costs 6.
                            iRoll = Int((Rnd() * 50) + 1)
                            If iRoll = 1 Then
                                .AttitudeC = .AttitudeC - (Int(CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).Temper / 2) + 1)
                                If TeamList.Item(TeamIndex).HumanOwned = True Then
                                    If CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).IsHuman = True Then
                                        'Add email concerning incidents
                                        sCoachPath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).GetLastName & ".coa"
                                        dbData = DAODBEngine_definst.OpenDatabase(sCoachPath, True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
                                        rs = dbData.OpenRecordset("Emails")
                                        rs.AddNew()
                                        rs.Fields("From").Value = .GetFirstName & " " & .GetLastName
                                        rs.Fields("Subject").Value = "Practice Problems"
                                        rs.Fields("Message").Value = "Coach - you really humiliated me in practice this week. I'm willing to take criticism but I'm not going to just put up with you saying that kind of stuff to me."
                                        rs.Fields("Day").Value = League.GameDate + 7
                                        rs.Fields("CoachID").Value = TeamList.Item(TeamIndex).GetCoachID(1)
                                        rs.Fields("ActionNeeded").Value = 1
                                        rs.Fields("ActionTaken").Value = 0
                                        rs.Fields("Read").Value = 0
                                        rs.Fields("Player").Value = .PlayerID
                                        rs.Fields("TeamID").Value = CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).TeamID
                                        rs.Fields("Type").Value = "player_incident2"
                                        rs.Update(1)
                                        rs.Close()
                                        dbData.Close()

                                        If CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).CoachID = League.CoachLoaded Then
                                            PlayNonLoopSound(True, "\audio\interface\email.wav")
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    ElseIf Math.Abs(.Destiny - CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).Destiny) <= 5 Then
                        iRoll = Int((Rnd() * 100) + 1)
                        If iRoll < 20 Then bHit = True
                    End If

                    ' The discipline roll compares Personality with the coach's Discipline. A low
                    ' Personality can only lose attitude. A high Personality can lose or gain, and
                    ' every change is 1 to 5 points.
                    If bHit = False Then
                        iRoll = Int((Rnd() * 100) + 1)
                        ' When Personality is at most Discipline × 8, the chance of a loss is the
                        ' gap between them. For example, Discipline 5 and Personality 30 gives a
                        ' 10% chance.
                        If .Personality <= CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).Discipline * 8 Then
                            DisTempB = CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).Discipline * 8 - .Personality
                            If iRoll <= DisTempB Then
                                .AttitudeC = .AttitudeC - (Int(Rnd() * 5) + 1)
                            End If
                        Else
                            ' Above that threshold, the chance of a loss is 40 + (Discipline - 1)
                            ' × 10 - Personality, but never below 1%. For example, Discipline 5
                            ' and Personality 70 gives 10%.
                            DisTempB = 40 + ((CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).Discipline - 1) * 10) - .Personality
                            If DisTempB < 1 Then DisTempB = 1
                            If iRoll <= DisTempB Then
                                .AttitudeC = .AttitudeC - (Int(Rnd() * 5) + 1)
                            Else
                                ' When no loss is rolled, a fresh roll can give a gain with chance
                                ' Personality + 20 - (Discipline - 1) × 10. In the same example
                                ' that is 50%.
                                iRoll = Int((Rnd() * 100) + 1)
                                DisTempB = .Personality + 20 - ((CoachList.Item(TeamList.Item(TeamIndex).GetCoachID(1)).Discipline - 1) * 10)
                                If iRoll <= DisTempB Then
                                    .AttitudeC = .AttitudeC + Int(Rnd() * 5) + 1
                                End If
                            End If
                        End If
                    End If

                    ' AttitudeC ends between 1 and 100 for every player not skipped as injured.
                    If .AttitudeC <= 0 Then .AttitudeC = 1 Else If .AttitudeC > 100 Then .AttitudeC = 100
                End If
            End With
        Next i

    End Sub

End Class
