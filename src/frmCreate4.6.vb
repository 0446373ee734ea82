' Builds the opening state of a new game from the shared RecruitList, TeamList, CoachList,
' PlayerList and Config objects. CreateRecruitList fills a fresh recruit pool. CreateTSO then
' works through every team: it sets the budget, copies the head coach's style, picks defense and
' offense sets and their practice shares, raises player awareness from that practice, and assigns
' assistant duties. Because CreateTSO reads each team's coaches and roster, those must already be
' filled before it runs. CreateAttendance returns a random attendance figure for a prestige tier
' and rank, and every random step uses Rnd.
Partial Class frmCreate4
    Inherits LoadOnceForm

    ''' <summary>
    ''' Replaces the recruit pool with 1800 new recruits, numbered 1 to 1800 in creation order.
    ''' </summary>
    Private Sub CreateRecruitList()

        Dim ctr, posCtr, rtr As Int16

        ' Any earlier pool is dropped, and numbering restarts at 1 in the new clsRecruitList.
        RecruitList = Nothing

        RecruitList = New clsRecruitList

        ctr = 0

        ' The inner loop cycles positions 1 to 5, so this pass makes 300 recruits per position
        ' with ids 1 to 1500.
        For rtr = 1 To 300
            For posCtr = 1 To 5
                ctr = ctr + 1
                CreateRecruit(posCtr, ctr)
            Next
        Next

        ' A second pass adds 60 more per position with ids 1501 to 1800, giving 360 per position
        ' overall.
        For rtr = 1 To 60
            For posCtr = 1 To 5
                ctr = ctr + 1
                CreateRecruit(posCtr, ctr)
            Next
        Next

        ' This stored pool size must match the number of CreateRecruit calls above, so change both
        ' together.
        Config.iRecruitPool = 1800

    End Sub

    ''' <summary>
    ''' For each team, sets the budget, the head coach's strategy, weighted defense and offense
    ''' sets, practice time, each player's set awareness, assistant coach duties, and cleared
    ''' records and playbook.
    ''' </summary>
    Private Sub CreateTSO()

        Dim tflag As Boolean
        Dim trtr, ttr, tttr, tqtr, ammount As Int16
        ' Only indices 1 to 3 are used. A tSetsNum entry of 0 marks an unused slot, and the
        ' practice loops skip it.
        Dim tPrac(3) As Int16
        Dim tSetsNum(3) As Int16
        Dim tPres, Counter As Int16
        Dim num As Int16
        Dim num2 As Int16
        Dim tvalue As Int16

        For trtr = 1 To TeamList.Count
            tPres = TeamList.Item(trtr).HistoricalPrestige

            ' Budget grows with prestige in bands. For example, 10 gives 10*2000+125000=145000, 30
            ' gives 15*2250+155000=188750, 60 gives 10*5000+223100=273100, and 80 gives
            ' 10*10000+400000=500000.
            If tPres < 15 And tPres >= 0 Then
                TeamList.Item(trtr).OrigBudget = tPres * 2000 + 125000
            ElseIf tPres < 0 Then
                ' With a negative prestige of -3, the result is (11-3)*1500+100000=112000.
                TeamList.Item(trtr).OrigBudget = (11 - (tPres * -1)) * 1500 + 100000
            ElseIf tPres < 50 Then
                TeamList.Item(trtr).OrigBudget = (tPres - 15) * 2250 + 155000
            ElseIf tPres < 70 Then
                TeamList.Item(trtr).OrigBudget = (tPres - 50) * 5000 + 223100
            Else
                TeamList.Item(trtr).OrigBudget = (tPres - 70) * 10000 + 400000
            End If

            TeamList.Item(trtr).CurrentBudget = TeamList.Item(trtr).OrigBudget

            ' Contracts for coach slots 2 to 4 are subtracted from the spendable budget, but the
            ' head coach in slot 1 is not.
            Counter = 2

            Do While Counter <= 4
                TeamList.Item(trtr).CurrentBudget = TeamList.Item(trtr).CurrentBudget - CoachList.Item(TeamList.Item(trtr).GetCoachID(Counter)).ContractPerYear
                Counter = Counter + 1
            Loop

            ' The team's press, transition, normal offense, focus and pace settings are copied
            ' straight from the head coach in slot 1.
            TeamList.Item(trtr).PressOpt = CoachList.Item(TeamList.Item(trtr).GetCoachID(1)).FullCtD
            TeamList.Item(trtr).TransOff = CoachList.Item(TeamList.Item(trtr).GetCoachID(1)).TransOff
            TeamList.Item(trtr).NormalOff = CoachList.Item(TeamList.Item(trtr).GetCoachID(1)).NormalOff
            TeamList.Item(trtr).OffFocus = CoachList.Item(TeamList.Item(trtr).GetCoachID(1)).OffFocus
            TeamList.Item(trtr).OffPace = CoachList.Item(TeamList.Item(trtr).GetCoachID(1)).OffPace

            'defense sets type, practice sets
            If CoachList.Item(TeamList.Item(trtr).GetCoachID(1)).FullCtD >= 5 Then
                ' When the head coach's FullCtD is 5 or more, defense practice is split 20/15/10.
                ' The main defense is weighted 70 to 89, the press set (MainPress+5) gets 100, and
                ' a third set gets the remainder.
                tPrac(1) = 20
                tPrac(2) = 15
                tPrac(3) = 10
                tSetsNum(1) = CoachList.Item(TeamList.Item(trtr).GetCoachID(1)).MainDef
                tSetsNum(2) = CoachList.Item(TeamList.Item(trtr).GetCoachID(1)).MainPress + 5
                num = Int(20 * Rnd) + 70
                TeamList.Item(trtr).SetDefenseSets(num, tSetsNum(1))
                TeamList.Item(trtr).SetDefenseSets(100, tSetsNum(2))
                ' The third set is 1 when MainDef is above 1. Otherwise it is a random set from 2
                ' to 5.
                If CoachList.Item(TeamList.Item(trtr).GetCoachID(1)).MainDef > 1 Then
                    tSetsNum(3) = 1
                Else
                    tSetsNum(3) = Int(Rnd * 4) + 2
                End If
                TeamList.Item(trtr).SetDefenseSets(100 - num, tSetsNum(3))
            ElseIf CoachList.Item(TeamList.Item(trtr).GetCoachID(1)).FullCtD >= 3 Then
                tPrac(1) = 25
                tPrac(2) = 10
                tPrac(3) = 10
                tSetsNum(1) = CoachList.Item(TeamList.Item(trtr).GetCoachID(1)).MainDef
                tSetsNum(2) = CoachList.Item(TeamList.Item(trtr).GetCoachID(1)).MainPress + 5
                num = Int(20 * Rnd) + 80
                TeamList.Item(trtr).SetDefenseSets(num, tSetsNum(1))
                TeamList.Item(trtr).SetDefenseSets(100, tSetsNum(2))
                If CoachList.Item(TeamList.Item(trtr).GetCoachID(1)).MainDef > 1 Then
                    tSetsNum(3) = 1
                Else
                    tSetsNum(3) = Int(Rnd * 4) + 2
                End If
                TeamList.Item(trtr).SetDefenseSets(100 - num, tSetsNum(3))
            ElseIf CoachList.Item(TeamList.Item(trtr).GetCoachID(1)).FullCtD <= 2 Then
                tPrac(1) = 30
                tPrac(2) = 15
                tPrac(3) = 0
                tSetsNum(1) = CoachList.Item(TeamList.Item(trtr).GetCoachID(1)).MainDef
                tSetsNum(3) = 0
                num = Int(20 * Rnd) + 75
                TeamList.Item(trtr).SetDefenseSets(num, tSetsNum(1))
                If CoachList.Item(TeamList.Item(trtr).GetCoachID(1)).MainDef > 1 Then
                    tSetsNum(2) = 1
                Else
                    tSetsNum(2) = Int(Rnd * 4) + 2
                End If
                TeamList.Item(trtr).SetDefenseSets(100 - num, tSetsNum(2))
            End If

            ' Defense practice entries are stored at set number plus 10, which keeps them apart
            ' from the offense set numbers 1 to 10 used later.
            tttr = 1

            Do While tttr <= 3
                If tSetsNum(tttr) > 0 Then
                    TeamList.Item(trtr).SetPracticeSet(tPrac(tttr), tSetsNum(tttr) + 10)
                End If

                tttr = tttr + 1
            Loop

            ' Each rostered player starts at awareness 10 on defense set 1, on one random set from
            ' 2 to 5, and on set 6. Practiced sets are then raised.
            For ttr = 1 To TeamList.Item(trtr).NumPlayers
                With PlayerList.Item(TeamList.Item(trtr).GetCurrentPlayers(ttr))
                    .SetDefenseAware(10, 1)

                    .SetDefenseAware(10, Int(4 * Rnd) + 2)

                    .SetDefenseAware(10, 6)

                    ' The basketball IQ modifier runs from +2 at 90 or more down to -5 below 40,
                    ' and it is added to each practice gain.
                    If .GetBballIQ(1) >= 90 Then
                        ammount = 2
                    ElseIf .GetBballIQ(1) >= 80 Then
                        ammount = 1
                    ElseIf .GetBballIQ(1) >= 70 Then
                        ammount = 0
                    ElseIf .GetBballIQ(1) >= 60 Then
                        ammount = -1
                    ElseIf .GetBballIQ(1) >= 50 Then
                        ammount = -2
                    ElseIf .GetBballIQ(1) >= 40 Then
                        ammount = -3
                    Else
                        ammount = -5
                    End If

                    ' A player with Experience 1 or less gets no practice gain, because the gain
                    ' is multiplied by Experience-1.
                    If .Experience > 1 Then
                        tqtr = 1
                        Do While tqtr <= 3
                            If tPrac(tqtr) > 0 Then
                                tvalue = 0
                                ' The per-set gain depends on the head coach's defensive skill
                                ' tier and the set's practice share. A share of 30 takes the top
                                ' value, 20 to 25 the middle, and 10 to 15 the low value.
                                If CoachList.Item(TeamList.Item(trtr).GetCoachID(1)).GetDefSkill(1) >= 90 Then
                                    If tPrac(tqtr) = 30 Then
                                        tvalue = 52
                                    ElseIf tPrac(tqtr) >= 20 Then
                                        tvalue = 30
                                    ElseIf tPrac(tqtr) >= 10 Then
                                        tvalue = 26
                                    End If
                                ElseIf CoachList.Item(TeamList.Item(trtr).GetCoachID(1)).GetDefSkill(1) >= 70 Then
                                    If tPrac(tqtr) = 30 Then
                                        tvalue = 45
                                    ElseIf tPrac(tqtr) >= 20 Then
                                        tvalue = 29
                                    ElseIf tPrac(tqtr) >= 10 Then
                                        tvalue = 26
                                    End If
                                ElseIf CoachList.Item(TeamList.Item(trtr).GetCoachID(1)).GetDefSkill(1) >= 50 Then
                                    If tPrac(tqtr) = 30 Then
                                        tvalue = 39
                                    ElseIf tPrac(tqtr) >= 20 Then
                                        tvalue = 26
                                    ElseIf tPrac(tqtr) >= 10 Then
                                        tvalue = 25
                                    End If
                                ElseIf CoachList.Item(TeamList.Item(trtr).GetCoachID(1)).GetDefSkill(1) >= 30 Then
                                    If tPrac(tqtr) = 30 Then
                                        tvalue = 33
                                    ElseIf tPrac(tqtr) >= 20 Then
                                        tvalue = 23
                                    ElseIf tPrac(tqtr) >= 10 Then
                                        tvalue = 22
                                    End If
                                Else
                                    If tPrac(tqtr) = 30 Then
                                        tvalue = 30
                                    ElseIf tPrac(tqtr) >= 20 Then
                                        tvalue = 22
                                    ElseIf tPrac(tqtr) >= 10 Then
                                        tvalue = 19
                                    End If
                                End If
                                ' Example: coach defensive skill 75 and share 25 give 29; IQ 85
                                ' adds 1; Experience 3 multiplies by 2. That is +60, so a set
                                ' starting at 10 reaches 70.
                                .SetDefenseAware(.GetDefenseAware(tSetsNum(tqtr)) + (tvalue + ammount) * (.Experience - 1), tSetsNum(tqtr))
                                ' Awareness is capped at 100 after the gain.
                                If .GetDefenseAware(tSetsNum(tqtr)) > 100 Then
                                    .SetDefenseAware(100, tSetsNum(tqtr))
                                End If
                            End If
                            tqtr = tqtr + 1
                        Loop
                    End If
                End With
            Next

            'offense sets type, then practice sets
            If CoachList.Item(TeamList.Item(trtr).GetCoachID(1)).TransOff >= 70 Then
                ' When the head coach's TransOff is 70 or more, the team uses two offense sets
                ' chosen from 1 to 7. They are weighted 70 to 89 and the remainder, with practice
                ' 25/15.
                tPrac(1) = 25
                tPrac(2) = 15
                tPrac(3) = 0
                tflag = False
                num = Int(20 * Rnd) + 70
                ' The second set is redrawn until it differs from the first, so no set is chosen
                ' twice.
                tSetsNum(1) = Int(Rnd * 7) + 1
                Do While tflag = False
                    tSetsNum(2) = Int(Rnd * 7) + 1
                    If tSetsNum(2) = tSetsNum(1) Then
                        tflag = False
                    Else
                        tflag = True
                    End If
                Loop
                tSetsNum(3) = 0
                TeamList.Item(trtr).SetOffenseSets(num, tSetsNum(1))
                TeamList.Item(trtr).SetOffenseSets(100 - num, tSetsNum(2))
            ElseIf CoachList.Item(TeamList.Item(trtr).GetCoachID(1)).TransOff >= 30 Then
                tPrac(1) = 20
                tPrac(2) = 10
                tPrac(3) = 10
                tflag = False
                num = Int(20 * Rnd) + 60
                ' The second weight is 65% of what is left, rounded down. For example, num 70
                ' gives Int(19.5)=19, which leaves 11 for the third set.
                num2 = Int((100 - num) * 0.65)
                tSetsNum(1) = Int(Rnd * 7) + 1
                Do While tflag = False
                    tSetsNum(2) = Int(Rnd * 7) + 1
                    If tSetsNum(2) = tSetsNum(1) Then
                        tflag = False
                    Else
                        tflag = True
                    End If
                Loop
                tflag = False
                Do While tflag = False
                    tSetsNum(3) = Int(Rnd * 7) + 1
                    ' The third set is redrawn until it differs from both earlier sets.
                    If tSetsNum(3) = tSetsNum(1) Or tSetsNum(3) = tSetsNum(2) Then
                        tflag = False
                    Else
                        tflag = True
                    End If
                Loop
                TeamList.Item(trtr).SetOffenseSets(num, tSetsNum(1))
                TeamList.Item(trtr).SetOffenseSets(num2, tSetsNum(2))
                ' The third weight takes the remainder, so the offense weights always add up to
                ' 100.
                TeamList.Item(trtr).SetOffenseSets(100 - num - num2, tSetsNum(3))
            Else
                ' When TransOff is below 30, three sets are used with a flatter split: the main
                ' weight is 50 to 64, and practice is 20/15/5.
                tPrac(1) = 20
                tPrac(2) = 15
                tPrac(3) = 5
                tflag = False
                ' Example: num 50 gives num2 = Int(32.5) = 32 and a third weight of 18.
                num = Int(15 * Rnd) + 50
                num2 = Int((100 - num) * 0.65)
                tSetsNum(1) = Int(Rnd * 7) + 1
                Do While tflag = False
                    tSetsNum(2) = Int(Rnd * 7) + 1
                    If tSetsNum(2) = tSetsNum(1) Then
                        tflag = False
                    Else
                        tflag = True
                    End If
                Loop
                tflag = False
                Do While tflag = False
                    tSetsNum(3) = Int(Rnd * 7) + 1
                    If tSetsNum(3) = tSetsNum(1) Or tSetsNum(3) = tSetsNum(2) Then
                        tflag = False
                    Else
                        tflag = True
                    End If
                Loop
                TeamList.Item(trtr).SetOffenseSets(num, tSetsNum(1))
                TeamList.Item(trtr).SetOffenseSets(num2, tSetsNum(2))
                TeamList.Item(trtr).SetOffenseSets(100 - num - num2, tSetsNum(3))
            End If

            tttr = 1

            ' Offense practice entries use the set number as it is, with no offset, unlike the
            ' defense entries.
            Do While tttr <= 3
                If tSetsNum(tttr) > 0 Then
                    TeamList.Item(trtr).SetPracticeSet(tPrac(tttr), tSetsNum(tttr))
                End If
                tttr = tttr + 1
            Loop

            ' Sets 8, 9 and 10 get 5 each. With defense totals of 45 and offense totals of 40 in
            ' every branch, the team's practice always adds up to 100.
            TeamList.Item(trtr).SetPracticeSet(5, 8)
            TeamList.Item(trtr).SetPracticeSet(5, 9)
            TeamList.Item(trtr).SetPracticeSet(5, 10)

            For ttr = 1 To TeamList.Item(trtr).NumPlayers
                With PlayerList.Item(TeamList.Item(trtr).GetCurrentPlayers(ttr))
                    ' Each player starts at 10 on offense set 1 and on one random set from 2 to 7.
                    .SetOffenseAware(10, 1)

                    .SetOffenseAware(10, Int(6 * Rnd) + 2)

                    If .GetBballIQ(1) >= 90 Then
                        ammount = 2
                    ElseIf .GetBballIQ(1) >= 80 Then
                        ammount = 1
                    ElseIf .GetBballIQ(1) >= 70 Then
                        ammount = 0
                    ElseIf .GetBballIQ(1) >= 60 Then
                        ammount = -1
                    ElseIf .GetBballIQ(1) >= 50 Then
                        ammount = -2
                    ElseIf .GetBballIQ(1) >= 40 Then
                        ammount = -3
                    Else
                        ammount = -5
                    End If

                    ' Sets 8 to 10 scale with Experience, and each draws its own random 10 to 19.
                    ' Example: IQ modifier 0, Experience 2 and a draw of 15 give 20+15=35. These
                    ' three sets are not capped here.
                    .SetOffenseAware(Int((10 + ammount) * .Experience + (.Experience - 1) * (Int(Rnd * 10) + 10)), 8)
                    .SetOffenseAware(Int((10 + ammount) * .Experience + (.Experience - 1) * (Int(Rnd * 10) + 10)), 9)
                    .SetOffenseAware(Int((10 + ammount) * .Experience + (.Experience - 1) * (Int(Rnd * 10) + 10)), 10)

                    If .Experience > 1 Then
                        tqtr = 1
                        Do While tqtr <= 3
                            If tPrac(tqtr) > 0 Then
                                tvalue = 0
                                ' Offense gains use the coach's offensive skill tier. Share 25
                                ' gets the top value, then 20, then 15, and shares of 5 or 10 both
                                ' fall into the lowest step.
                                If CoachList.Item(TeamList.Item(trtr).GetCoachID(1)).GetOffSkill(1) >= 90 Then
                                    If tPrac(tqtr) = 25 Then
                                        tvalue = 52
                                    ElseIf tPrac(tqtr) = 20 Then
                                        tvalue = 30
                                    ElseIf tPrac(tqtr) = 15 Then
                                        tvalue = 28
                                    ElseIf tPrac(tqtr) >= 5 Then
                                        tvalue = 26
                                    End If
                                ElseIf CoachList.Item(TeamList.Item(trtr).GetCoachID(1)).GetOffSkill(1) >= 70 Then
                                    If tPrac(tqtr) = 25 Then
                                        tvalue = 45
                                    ElseIf tPrac(tqtr) = 20 Then
                                        tvalue = 29
                                    ElseIf tPrac(tqtr) = 15 Then
                                        tvalue = 28
                                    ElseIf tPrac(tqtr) >= 5 Then
                                        tvalue = 26
                                    End If
                                ElseIf CoachList.Item(TeamList.Item(trtr).GetCoachID(1)).GetOffSkill(1) >= 50 Then
                                    If tPrac(tqtr) = 25 Then
                                        tvalue = 39
                                    ElseIf tPrac(tqtr) = 20 Then
                                        tvalue = 27
                                    ElseIf tPrac(tqtr) = 15 Then
                                        tvalue = 26
                                    ElseIf tPrac(tqtr) >= 5 Then
                                        tvalue = 25
                                    End If
                                ElseIf CoachList.Item(TeamList.Item(trtr).GetCoachID(1)).GetOffSkill(1) >= 30 Then
                                    If tPrac(tqtr) = 25 Then
                                        tvalue = 33
                                    ElseIf tPrac(tqtr) = 20 Then
                                        tvalue = 23
                                    ElseIf tPrac(tqtr) = 15 Then
                                        tvalue = 22
                                    ElseIf tPrac(tqtr) >= 5 Then
                                        tvalue = 21
                                    End If
                                Else
                                    If tPrac(tqtr) = 25 Then
                                        tvalue = 30
                                    ElseIf tPrac(tqtr) = 20 Then
                                        tvalue = 22
                                    ElseIf tPrac(tqtr) = 15 Then
                                        tvalue = 20
                                    ElseIf tPrac(tqtr) >= 5 Then
                                        tvalue = 19
                                    End If
                                End If
                                ' The gain is added to the set's current awareness. For a set in 8
                                ' to 10, that is the value just computed above.
                                .SetOffenseAware(.GetOffenseAware(tSetsNum(tqtr)) + (tvalue + ammount) * (.Experience - 1), tSetsNum(tqtr))
                                ' Awareness is capped at 100.
                                If .GetOffenseAware(tSetsNum(tqtr)) > 100 Then
                                    .SetOffenseAware(100, tSetsNum(tqtr))
                                End If
                            End If
                            tqtr = tqtr + 1
                        Loop
                    End If
                End With
            Next

            'assigned coaches
            Counter = 0
            ' Assistants in slots 2 to 4 are compared to pick duties. Comparisons are strict and
            ' start from 0, so ties go to the lower slot.
            ammount = 0
            tqtr = 0

            For ttr = 1 To 3
                ' If no assistant's recruiting value is above 0, Counter stays 0 and the call
                ' below passes slot 1.
                If CoachList.Item(TeamList.Item(trtr).GetCoachID(ttr + 1)).GetRecruiting(1) > ammount Then
                    ammount = CoachList.Item(TeamList.Item(trtr).GetCoachID(ttr + 1)).GetRecruiting(1)
                    Counter = ttr
                End If
            Next

            tqtr = Counter

            ' Duty 1 goes to the slot of the best recruiter, offset by one to match GetCoachID
            ' numbering.
            TeamList.Item(trtr).SetAssignedCoach(tqtr + 1, 1)

            Counter = 0
            ammount = 0

            ' Duty 2 goes to the best scout among the assistants not already given duty 1.
            For ttr = 1 To 3
                If ttr <> tqtr Then
                    If CoachList.Item(TeamList.Item(trtr).GetCoachID(ttr + 1)).GetScouting(1) > ammount Then
                        ammount = CoachList.Item(TeamList.Item(trtr).GetCoachID(ttr + 1)).GetScouting(1)
                        Counter = ttr
                    End If
                End If
            Next

            TeamList.Item(trtr).SetAssignedCoach(Counter + 1, 2)

            ' Every assistant slot not picked above gets duty 3.
            For ttr = 1 To 3
                If ttr <> tqtr And ttr <> Counter Then
                    TeamList.Item(trtr).SetAssignedCoach(ttr + 1, 3)
                End If
            Next

            'set playbook to false
            'set team vs team win and loss records to 0
            For ttr = 1 To TeamList.Count
                ' Head-to-head wins and losses are cleared for every team index, including the
                ' team's own.
                TeamList.Item(trtr).SetvsTeamW(0, ttr)
                TeamList.Item(trtr).SetvsTeamL(0, ttr)
            Next

            For ttr = 1 To 10
                ' Playbook entries 1 to 10 are all set to 0.
                TeamList.Item(trtr).SetPlaybook(0, ttr)
            Next
        Next

    End Sub

    ''' <summary>
    ''' Returns a random attendance value from a range chosen by prestige tier (70, 60, 45, 30 and
    ''' 15 are the lower bounds) and by rank. Rank 1 gets the highest range, ranks 2 and 3 lower
    ''' ones, and any other rank the lowest.
    ''' </summary>
    Private Function CreateAttendance(Prest As Int16, rank As Int16) As Int16

        Dim tatt As Int16

        If Prest >= 70 Then
            If rank = 1 Then
                ' Rnd is below 1, so Int(Rnd*76)+400 gives 400 to 475. In the same way,
                ' Int(Rnd*N)+B gives B to B+N-1 in every branch.
                tatt = Int(Rnd * 76) + 400
            ElseIf rank = 2 Then
                tatt = Int(Rnd * 61) + 275
            ElseIf rank = 3 Then
                tatt = Int(Rnd * 61) + 225
            Else
                ' This branch covers any rank other than 1 to 3, including 0 or negative values.
                tatt = Int(Rnd * 51) + 175
            End If
        ElseIf Prest >= 60 Then
            If rank = 1 Then
                tatt = Int(Rnd * 51) + 350
            ElseIf rank = 2 Then
                ' Example: prestige 65 and rank 2 give a value from 250 to 300.
                tatt = Int(Rnd * 51) + 250
            ElseIf rank = 3 Then
                tatt = Int(Rnd * 51) + 200
            Else
                tatt = Int(Rnd * 51) + 150
            End If
        ElseIf Prest >= 45 Then
            If rank = 1 Then
                tatt = Int(Rnd * 51) + 300
            ElseIf rank = 2 Then
                tatt = Int(Rnd * 41) + 225
            ElseIf rank = 3 Then
                tatt = Int(Rnd * 41) + 175
            Else
                tatt = Int(Rnd * 41) + 150
            End If
        ElseIf Prest >= 30 Then
            If rank = 1 Then
                tatt = Int(Rnd * 51) + 250
            ElseIf rank = 2 Then
                tatt = Int(Rnd * 41) + 200
            ElseIf rank = 3 Then
                tatt = Int(Rnd * 41) + 150
            Else
                tatt = Int(Rnd * 41) + 130
            End If
        ElseIf Prest >= 15 Then
            If rank = 1 Then
                tatt = Int(Rnd * 51) + 200
            ElseIf rank = 2 Then
                tatt = Int(Rnd * 26) + 165
            ElseIf rank = 3 Then
                tatt = Int(Rnd * 26) + 130
            Else
                tatt = Int(Rnd * 26) + 125
            End If
        Else
            ' Prestige below 15, including negative values, lands here, and rank 1 keeps the same
            ' 200 to 250 range as the tier above.
            If rank = 1 Then
                tatt = Int(Rnd * 51) + 200
            ElseIf rank = 2 Then
                tatt = Int(Rnd * 26) + 125
            ElseIf rank = 3 Then
                tatt = Int(Rnd * 26) + 115
            Else
                tatt = Int(Rnd * 26) + 100
            End If
        End If

        Return tatt

    End Function


End Class
