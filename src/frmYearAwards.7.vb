Partial Public Class frmYearAwards
    Inherits LoadOnceForm

    ''' <summary>
    ''' Runs the season rollover in a fixed order: undo last year's coach bonus and rescale
    ''' prestige, award season prestige and reputation, rebuild conference prestige, reapply the
    ''' coach bonus, review goals, set new goals, then contracts, firings, retirements and lineage
    ''' offers. Later steps read values written by earlier ones, so the loops must keep this order.
    ''' </summary>
    Private Sub gxs()
        ' Set per team from the sign of HistoricalPrestige before that loop changes it. A negative
        ' value marks a program that is still below full standing, and such a program is exempt
        ' from the 0 clamps and from the conference floor.
        Dim newProgram As Boolean
        ' Becomes True only when the lineage branch finds a listed coach who is still flagged
        ' IsProtege. It decides whether a human coach receives the lineage offer.
        Dim hasProteges As Boolean
        ' A general true/false flag that is reset before each use. It records whether a team
        ' reached the TournamentNumber 10 games, passed a roster-wide check, or was picked by the
        ' firing roll.
        Dim teamnum2 As Boolean
        ' Holds the TeamID of the winner of the single game on schedule day 142. It is written
        ' only inside the first-place branches and is then read by goal 1.
        Dim hibid As Short
        ' A scratch Short reused for percentile rolls (1–100), for name-table row ids and for the
        ' photo number when a retired coach's slot is refilled.
        Dim hiscore As Short
        Dim biggame() As Short
        ' biggame is indexed by ConferenceID, so conference IDs must stay within 0–33.
        ReDim biggame(33)
        ' CoachAward is indexed by conference position and holds at most 16 members.
        Dim CoachAward(0 To 16) As Short
        ' teamhp is indexed by the TeamList position, so there can be at most 352 teams.
        Dim teamhp(0 To 352) As Short
        ' Holds the sum of a coach's five slot-1 skills when reputations are computed. The firing
        ' and retirement steps reuse it for their 1–100 rolls.
        Dim TSC As Short
        ' The schedule day on which a conference's tournament game was last found within days
        ' 109–120. The biggame scan reads it.
        Dim tid As Short
        ' First holds a combined reputation, then the 1–5 band that results from it. The first
        ' loop takes this band off HistoricalPrestige and the third loop adds it back.
        Dim CoachExp As Short
        ' ConfSort collects each member's combined prestige for one conference. It is sorted in
        ' descending order so the top five can be read from indices 1–5.
        Dim ConfSort(0 To 16) As Short
        ' A Short accumulator. It holds the top-five sum and then the sum of the rest during the
        ' conference rebuild, and it holds combined prestige in the review step.
        Dim temp1 As Short
        Dim temp2 As Short
        Dim newcoach As Boolean
        ' Holds how many staff slots an extension covers: 1 for a human head coach and 4
        ' otherwise.
        Dim numteams As Short
        ' Reused three times. It holds the goal review score, then combined prestige in the
        ' contract loop, then the retirement threshold.
        Dim tempinj As Short
        ' A Long so the name-table row count can be read without limit. It is narrowed to the
        ' Short hiscore when a row id is drawn.
        Dim namecount As Long
        ' A temporary parameterized query used to fetch one name row by its Id.
        Dim nameQuery As DAO.QueryDef
        ' Builds the text of the season review message, one goal at a time.
        Dim cnewsread As String
        ' A 1-based loop index. Each loop below uses it to walk TeamList, ConferenceList or
        ' CoachList through Item(cnum).
        Dim cnum As Short
        Dim x As Short
        Dim y As Short
        Dim z As Short

        ' First pass, run before any of this season's awards. It removes last season's coach bonus
        ' so that the awards below start from the program's own prestige.
        For cnum = 1 To TeamList.Count
            ' Only a team with a head coach and a non-negative HistoricalPrestige gets a band
            ' above 1. The band is computed the same way as in the third loop, which makes the two
            ' loops cancel out for a coach whose reputation hasn't changed.
            If TeamList.Item(cnum).GetCoachID(1) > 0 And TeamList.Item(cnum).HistoricalPrestige >= 0 Then
                ' Bands the head coach's combined reputation into a 1–5 bonus. Example: CurrentRep
                ' 15 plus HistoricalRep 62 is 77, which gives 4. Teams with no head coach or with
                ' negative HistoricalPrestige get 1.
                CoachExp = CoachList.Item(TeamList.Item(cnum).GetCoachID(1)).CurrentRep + CoachList.Item(TeamList.Item(cnum).GetCoachID(1)).HistoricalRep
                ' The bands are tested from the top, so the first threshold met wins. Example: a
                ' sum of 85 or more gives 5, and 39 gives 1.
                If CoachExp >= 85 Then
                    CoachExp = 5
                ElseIf CoachExp >= 75 Then
                    CoachExp = 4
                ElseIf CoachExp >= 60 Then
                    CoachExp = 3
                ElseIf CoachExp >= 40 Then
                    CoachExp = 2
                Else
                    CoachExp = 1
                End If
            Else
                CoachExp = 1
            End If
            ' This takes back the coach bonus that the loop further down added last season. It
            ' then stretches HistoricalPrestige from the 0–75 scale to 0–80. Example: 60 with
            ' CoachExp 4 gives 56, and Int(56 / 75 * 80) = 59.
            newProgram = TeamList.Item(cnum).HistoricalPrestige < 0
            TeamList.Item(cnum).HistoricalPrestige = TeamList.Item(cnum).HistoricalPrestige - CoachExp
            ' Int rounds toward negative infinity, so negative values move further down. Example:
            ' a new program at -3 gets CoachExp 1, which makes -4, and Int(-4 / 75 * 80) =
            ' Int(-4.27) = -5.
            TeamList.Item(cnum).HistoricalPrestige = Int(TeamList.Item(cnum).HistoricalPrestige / 75 * 80)
            ' Programs flagged new keep their negative value. That sign is what marks them as new
            ' in the next loop and in the third loop.
            If TeamList.Item(cnum).HistoricalPrestige < 0 And newProgram = False Then
                TeamList.Item(cnum).HistoricalPrestige = 0
            End If
        Next
        ' Second pass. It awards this season's prestige and reputation by how far each team went,
        ' then applies the floors and caps.
        For cnum = 1 To TeamList.Count
            Dim tempTeam As clsTeam = TeamList.Item(cnum)
            ' newProgram is re-derived from the value left by the first loop, before any award is
            ' applied.
            If tempTeam.HistoricalPrestige < 0 Then
                newProgram = True
            Else
                newProgram = False
            End If
            ' This snapshot is taken after the rescale but before this season's awards. Goals 16
            ' and 17 compare the reviewed values against it.
            teamhp(cnum) = tempTeam.HistoricalPrestige + tempTeam.CurrentPrestige
            ' The result branches run deepest round first, and ElseIf means each team gets only
            ' its highest tier. On a tied score the visitor branch counts as the winner. hibid
            ' records the winner's TeamID, which goal 1 later treats as the champion.
            If tempTeam.TeamID = ScheduleList(142).Item(1).Home Or tempTeam.TeamID = ScheduleList(142).Item(1).Visitor Then
                ' The home team wins only on a strictly higher score. An equal score drops into
                ' the Else branch, where the visitor takes the title values.
                If ScheduleList(142).Item(1).HomeScore > ScheduleList(142).Item(1).VisitorScore Then
                    If tempTeam.TeamID = ScheduleList(142).Item(1).Home Then
                        hibid = tempTeam.TeamID
                        ' CurrentPrestige is overwritten, not added to. Each tier sets this
                        ' season's value outright, from 20 for the title winner down to 1 for the
                        ' weakest finish.
                        tempTeam.CurrentPrestige = 20
                        ' The top tiers add HistoricalPrestige with no threshold, and only the cap
                        ' at 80 further down bounds it. Example: 78 + 5 = 83, which the cap brings
                        ' to 80.
                        tempTeam.HistoricalPrestige = tempTeam.HistoricalPrestige + 5
                        If tempTeam.GetCoachID(1) > 0 Then
                            CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep = CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep + 10
                            CoachList.Item(tempTeam.GetCoachID(2)).HistoricalRep = CoachList.Item(tempTeam.GetCoachID(2)).HistoricalRep + 4
                            ' FireRating is raised here for the home title winner. Higher ratings
                            ' keep a head coach clear of the firing check and earn longer contract
                            ' extensions further down.
                            CoachList.Item(tempTeam.GetCoachID(1)).FireRating = CoachList.Item(tempTeam.GetCoachID(1)).FireRating + 10
                        End If
                    Else
                        ' The losing finalist gets one point less CurrentPrestige and one less
                        ' HistoricalPrestige than the winner. The head coach gains 5 reputation
                        ' instead of 10, and the FireRating bonus is halved.
                        tempTeam.CurrentPrestige = 19
                        tempTeam.HistoricalPrestige = tempTeam.HistoricalPrestige + 4
                        If tempTeam.GetCoachID(1) > 0 Then
                            CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep = CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep + 5
                            CoachList.Item(tempTeam.GetCoachID(2)).HistoricalRep = CoachList.Item(tempTeam.GetCoachID(2)).HistoricalRep + 3
                            CoachList.Item(tempTeam.GetCoachID(1)).FireRating = CoachList.Item(tempTeam.GetCoachID(1)).FireRating + 5
                        End If
                    End If
                Else
                    ' This branch is reached when the home score is not strictly greater, so ties
                    ' go to the visitor branch here as well.
                    If tempTeam.TeamID = ScheduleList(142).Item(1).Visitor Then
                        hibid = tempTeam.TeamID
                        tempTeam.CurrentPrestige = 20
                        tempTeam.HistoricalPrestige = tempTeam.HistoricalPrestige + 5
                        If tempTeam.GetCoachID(1) > 0 Then
                            CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep = CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep + 10
                            CoachList.Item(tempTeam.GetCoachID(2)).HistoricalRep = CoachList.Item(tempTeam.GetCoachID(2)).HistoricalRep + 4
                        End If
                    Else
                        tempTeam.CurrentPrestige = 19
                        tempTeam.HistoricalPrestige = tempTeam.HistoricalPrestige + 4
                        If tempTeam.GetCoachID(1) > 0 Then
                            CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep = CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep + 4
                            CoachList.Item(tempTeam.GetCoachID(2)).HistoricalRep = CoachList.Item(tempTeam.GetCoachID(2)).HistoricalRep + 3
                        End If
                    End If
                End If
            ElseIf tempTeam.TeamID = ScheduleList(140).Item(1).Home Or tempTeam.TeamID = ScheduleList(140).Item(1).Visitor Or tempTeam.TeamID = ScheduleList(140).Item(2).Home Or tempTeam.TeamID = ScheduleList(140).Item(2).Visitor Then
                tempTeam.CurrentPrestige = 18
                tempTeam.HistoricalPrestige = tempTeam.HistoricalPrestige + 4
                If tempTeam.GetCoachID(1) > 0 Then
                    CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep = CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep + 8
                    CoachList.Item(tempTeam.GetCoachID(2)).HistoricalRep = CoachList.Item(tempTeam.GetCoachID(2)).HistoricalRep + 3
                End If
            ElseIf tempTeam.TeamID = ScheduleList(133).Item(1).Home Or tempTeam.TeamID = ScheduleList(133).Item(1).Visitor Or tempTeam.TeamID = ScheduleList(133).Item(2).Home Or tempTeam.TeamID = ScheduleList(133).Item(2).Visitor Or tempTeam.TeamID = ScheduleList(134).Item(1).Home Or tempTeam.TeamID = ScheduleList(134).Item(1).Visitor Or tempTeam.TeamID = ScheduleList(134).Item(2).Home Or tempTeam.TeamID = ScheduleList(134).Item(2).Visitor Then
                tempTeam.CurrentPrestige = 16
                ' HistoricalPrestige gains in the lower tiers stop above a threshold. Only weaker
                ' programs climb this way, and the gain in these branches can't pass 80 before the
                ' cap below.
                If tempTeam.HistoricalPrestige <= 70 Then
                    tempTeam.HistoricalPrestige = tempTeam.HistoricalPrestige + 3
                End If
                If tempTeam.GetCoachID(1) > 0 Then
                    CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep = CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep + 6
                    CoachList.Item(tempTeam.GetCoachID(2)).HistoricalRep = CoachList.Item(tempTeam.GetCoachID(2)).HistoricalRep + 3
                End If
            ElseIf tempTeam.TeamID = ScheduleList(131).Item(1).Home Or tempTeam.TeamID = ScheduleList(131).Item(1).Visitor Or tempTeam.TeamID = ScheduleList(131).Item(2).Home Or tempTeam.TeamID = ScheduleList(131).Item(2).Visitor Or tempTeam.TeamID = ScheduleList(131).Item(3).Home Or tempTeam.TeamID = ScheduleList(131).Item(3).Visitor Or tempTeam.TeamID = ScheduleList(131).Item(4).Home Or tempTeam.TeamID = ScheduleList(131).Item(4).Visitor Or tempTeam.TeamID = ScheduleList(132).Item(1).Home Or tempTeam.TeamID = ScheduleList(132).Item(1).Visitor Or tempTeam.TeamID = ScheduleList(132).Item(2).Home Or tempTeam.TeamID = ScheduleList(132).Item(2).Visitor Or tempTeam.TeamID = ScheduleList(132).Item(3).Home Or tempTeam.TeamID = ScheduleList(132).Item(3).Visitor Or tempTeam.TeamID = ScheduleList(132).Item(4).Home Or tempTeam.TeamID = ScheduleList(132).Item(4).Visitor Then
                tempTeam.CurrentPrestige = 14
                If tempTeam.HistoricalPrestige <= 70 Then
                    tempTeam.HistoricalPrestige = tempTeam.HistoricalPrestige + 3
                End If
                If tempTeam.GetCoachID(1) > 0 Then
                    CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep = CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep + 4
                    CoachList.Item(tempTeam.GetCoachID(2)).HistoricalRep = CoachList.Item(tempTeam.GetCoachID(2)).HistoricalRep + 2
                End If
            ElseIf tempTeam.Wins >= 20 Then
                If ConferenceList.Item(tempTeam.ConferenceID).Prestige >= 60 Then
                    tempTeam.CurrentPrestige = 12
                    ' The HistoricalPrestige threshold falls along with the tier: 70 in the game
                    ' tiers, 65 and 60 for 20 wins, and 60 and 55 for a winning record. Only
                    ' weaker programs keep climbing.
                    If tempTeam.HistoricalPrestige <= 65 Then
                        tempTeam.HistoricalPrestige = tempTeam.HistoricalPrestige + 2
                    End If
                    If tempTeam.GetCoachID(1) > 0 Then
                        CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep = CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep + 3
                        CoachList.Item(tempTeam.GetCoachID(2)).HistoricalRep = CoachList.Item(tempTeam.GetCoachID(2)).HistoricalRep + 2
                    End If
                Else
                    tempTeam.CurrentPrestige = 10
                    If tempTeam.HistoricalPrestige <= 60 Then
                        tempTeam.HistoricalPrestige = tempTeam.HistoricalPrestige + 2
                    End If
                    If tempTeam.GetCoachID(1) > 0 Then
                        CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep = CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep + 3
                        CoachList.Item(tempTeam.GetCoachID(2)).HistoricalRep = CoachList.Item(tempTeam.GetCoachID(2)).HistoricalRep + 2
                    End If
                End If
            ElseIf tempTeam.Wins > tempTeam.Losses Then
                If ConferenceList.Item(tempTeam.ConferenceID).Prestige >= 60 Then
                    tempTeam.CurrentPrestige = 7
                    If tempTeam.HistoricalPrestige <= 60 Then
                        tempTeam.HistoricalPrestige = tempTeam.HistoricalPrestige + 1
                    End If
                    If tempTeam.GetCoachID(1) > 0 Then
                        CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep = CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep + 1
                    End If
                Else
                    tempTeam.CurrentPrestige = 5
                    If tempTeam.HistoricalPrestige <= 55 Then
                        tempTeam.HistoricalPrestige = tempTeam.HistoricalPrestige + 1
                    End If
                    If tempTeam.GetCoachID(1) > 0 Then
                        CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep = CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep + 1
                    End If
                End If
            ElseIf tempTeam.WinPct >= 450 Then
                If ConferenceList.Item(tempTeam.ConferenceID).Prestige >= 60 Then
                    tempTeam.CurrentPrestige = 5
                Else
                    tempTeam.CurrentPrestige = 3
                End If
            ElseIf tempTeam.WinPct >= 200 Then
                If ConferenceList.Item(tempTeam.ConferenceID).Prestige >= 60 Then
                    tempTeam.CurrentPrestige = 4
                Else
                    tempTeam.CurrentPrestige = 2
                End If
                ' An established program at 10 or below stops losing here. A new program always
                ' loses, so one at -2 drops to -3 before the -10 clamp below.
                If tempTeam.HistoricalPrestige > 10 Or newProgram = True Then
                    tempTeam.HistoricalPrestige = tempTeam.HistoricalPrestige - 1
                End If
                If tempTeam.GetCoachID(1) > 0 Then
                    If ConferenceList.Item(tempTeam.ConferenceID).Prestige >= 60 Then
                        CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep = CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep - 1
                    Else
                        CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep = CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep - 0
                    End If
                End If
            Else
                If ConferenceList.Item(tempTeam.ConferenceID).Prestige >= 60 Then
                    tempTeam.CurrentPrestige = 3
                Else
                    tempTeam.CurrentPrestige = 1
                End If
                ' In the lowest tier, a team in a conference of 60 or more loses 2 and any other
                ' team loses 1. The same split applies to the head coach's reputation.
                If tempTeam.HistoricalPrestige > 10 Or newProgram = True Then
                    If ConferenceList.Item(tempTeam.ConferenceID).Prestige >= 60 Then
                        tempTeam.HistoricalPrestige = tempTeam.HistoricalPrestige - 2
                    Else
                        tempTeam.HistoricalPrestige = tempTeam.HistoricalPrestige - 1
                    End If
                End If
                If tempTeam.GetCoachID(1) > 0 Then
                    If ConferenceList.Item(tempTeam.ConferenceID).Prestige >= 60 Then
                        CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep = CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep - 2
                    Else
                        CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep = CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep - 1
                    End If
                End If
            End If
            ' CurrentRep comes from the sum of the five current skills scaled onto 0–20. Example:
            ' TSC 375 gives Int(375 / 500 * 20) = 15.
            For x = 1 To 4
                ' All four staff slots get a new CurrentRep from their slot-1 skills. The third
                ' loop's CoachExp is built from this value, so this step has to run first.
                If tempTeam.GetCoachID(x) > 0 Then
                    With CoachList.Item(tempTeam.GetCoachID(x))
                        TSC = .GetOffSkill(1) + .GetDefSkill(1) + .GetRecruiting(1) + .GetScouting(1) + .GetDevPlayer(1)
                        ' Int drops the fraction. Example: TSC 499 gives 19.96, which becomes 19,
                        ' so 20 needs a TSC of 500.
                        .CurrentRep = Int(TSC / 500 * 20)
                    End With
                End If
            Next
            ' Established programs can't fall below half their conference's prestige minus 10.
            ' Example: conference 70 gives Int(35 - 10) = 25. Below a conference prestige of 20
            ' the floor is negative and the 0 clamp below takes over.
            If tempTeam.HistoricalPrestige < Int(ConferenceList.Item(tempTeam.ConferenceID).Prestige / 2 - 10) And newProgram = False Then
                ' Because the floor is applied before the cap, the cap still wins. The floor could
                ' only pass 80 if the conference prestige were above 180.
                tempTeam.HistoricalPrestige = Int(ConferenceList.Item(tempTeam.ConferenceID).Prestige / 2 - 10)
            End If
            ' Caps HistoricalPrestige at 80. Established programs stop at 0. Programs flagged new
            ' may sit as low as -10.
            If tempTeam.HistoricalPrestige > 80 Then
                tempTeam.HistoricalPrestige = 80
            ElseIf tempTeam.HistoricalPrestige < 0 And newProgram = False Then
                tempTeam.HistoricalPrestige = 0
            ElseIf tempTeam.HistoricalPrestige < -10 Then
                tempTeam.HistoricalPrestige = -10
            End If

            If tempTeam.GetCoachID(1) > 0 Then
                ' Head coach HistoricalRep is clamped to 1–80. Slot 2 is clamped below, and slots
                ' 3 and 4 are not clamped here.
                If CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep > 80 Then
                    CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep = 80
                ElseIf CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep < 1 Then
                    ' Losses can push the reputation under 1. Example: 1 minus 2 gives -1, which
                    ' is raised back to 1.
                    CoachList.Item(tempTeam.GetCoachID(1)).HistoricalRep = 1
                End If
                ' This message goes only to a human head coach of a program flagged new whose
                ' HistoricalPrestige has reached 0 or more.
                If CoachList.Item(tempTeam.GetCoachID(1)).IsHuman = True And newProgram = True And tempTeam.HistoricalPrestige >= 0 Then
                    'new program built
                    C8AA1 = My.Application.Info.DirectoryPath + "\saves\" + CoachList.Item(tempTeam.GetCoachID(1)).GetFirstName + " " + CoachList.Item(tempTeam.GetCoachID(1)).GetLastName + ".coa"
                    ' The save file name is built from the coach's first and last name, and the
                    ' file is opened exclusive and writable. Each message opens and closes its own
                    ' connection.
                    mstDBREAL = DAODBEngine_definst.OpenDatabase(C8AA1, True, False, ";pwd=tcbenter")
                    ' The Emails table gets one new row. AddNew starts it, the fields are filled,
                    ' and Update writes it. The recordset is closed before the database.
                    B8AAA = mstDBREAL.OpenRecordset("Emails")
                    B8AAA.AddNew()
                    B8AAA.Fields("From").Value = "Athletic Director"
                    B8AAA.Fields("Subject").Value = "Congratulations Coach!"
                    B8AAA.Fields("Message").Value = "Coach - congratulations are in order for you! You've built our team into a respectable enough program to join the ranks of the other D1 teams. Next year and beyond we will be a full fleged D1 member. Great Job!"
                    ' Every message written by this routine uses Day 344.
                    B8AAA.Fields("Day").Value = 344
                    B8AAA.Fields("CoachID").Value = CoachList.Item(tempTeam.GetCoachID(1)).CoachID
                    ' ActionNeeded 0 marks a message that only informs. Only the lineage offer
                    ' further down sets it to 1.
                    B8AAA.Fields("ActionNeeded").Value = 0
                    B8AAA.Fields("ActionTaken").Value = 0
                    B8AAA.Fields("Read").Value = 0
                    B8AAA.Fields("Player").Value = 0
                    B8AAA.Fields("TeamID").Value = CoachList.Item(tempTeam.GetCoachID(1)).TeamID
                    ' Type tags the kind of message. Each message in this routine uses its own
                    ' tag: wond2, seasonreview, headcoachfired, coachextension, coachretire and
                    ' lineageoption.
                    B8AAA.Fields("Type").Value = "wond2"
                    B8AAA.Update()
                    B8AAA.Close()
                    mstDBREAL.Close()
                    ' The sound plays only for the coach who is loaded.
                    If CoachList.Item(tempTeam.GetCoachID(1)).CoachID = League.CoachLoaded Then
                        PlayNonLoopSound(True, "\audio\interface\email.wav")
                    End If
                End If
            End If
            ' The second staff slot gets the same 1–80 clamp as the head coach.
            If tempTeam.GetCoachID(2) > 0 Then
                If CoachList.Item(tempTeam.GetCoachID(2)).HistoricalRep > 80 Then
                    CoachList.Item(tempTeam.GetCoachID(2)).HistoricalRep = 80
                ElseIf CoachList.Item(tempTeam.GetCoachID(2)).HistoricalRep < 1 Then
                    CoachList.Item(tempTeam.GetCoachID(2)).HistoricalRep = 1
                End If
            End If
        Next
        ' Third step. Conference prestige is rebuilt from the team values that the second loop
        ' just wrote.
        For cnum = 1 To ConferenceList.Count
            ' Conferences abbreviated "Ind" always have prestige 0.
            If ConferenceList.Item(cnum).GetConfAbbrev = "Ind" Then
                ConferenceList.Item(cnum).Prestige = 0
            Else
                ' The array is reused across conferences. Clearing all 16 stops a larger previous
                ' conference from leaking values into a smaller one's top-five sum. A conference
                ' with fewer than five teams averages its empty places as 0.
                For y = 1 To 16
                    ConfSort(y) = 0
                Next
                ' ConfSort holds 16 entries, so a conference can have at most 16 members.
                For y = 1 To ConferenceList.Item(cnum).NumTeams
                    ' GetTeams(y) returns a TeamList index. Each member's CurrentPrestige plus
                    ' HistoricalPrestige is stored at this point, and the most it can be is 20 +
                    ' 80 = 100.
                    ConfSort(y) = TeamList.Item(ConferenceList.Item(cnum).GetTeams(y)).CurrentPrestige + TeamList.Item(ConferenceList.Item(cnum).GetTeams(y)).HistoricalPrestige
                Next
                ' A descending bubble sort. NumTeams passes of adjacent swaps leave the largest
                ' values at the lowest indices.
                For x = 1 To ConferenceList.Item(cnum).NumTeams
                    For y = 1 To ConferenceList.Item(cnum).NumTeams - 1
                        If ConfSort(y) < ConfSort(y + 1) Then
                            temp1 = ConfSort(y)
                            ConfSort(y) = ConfSort(y + 1)
                            ConfSort(y + 1) = temp1
                        End If
                    Next
                Next
                ' The top five teams' combined prestige makes up 80% and the rest 20%, then the
                ' total is scaled by 1.1. Example: a top-five average of 90 gives 72, and a rest
                ' average of 50 gives 10. Int(82 * 1.1) = 90.
                temp1 = 0
                ' Five members at 100 at most keep this sum at 500 or less, which fits in a Short.
                For y = 1 To 5
                    temp1 = temp1 + ConfSort(y)
                Next
                temp1 = Int(((temp1 / 5) / 100) * 80)
                ConferenceList.Item(cnum).Prestige = temp1
                temp1 = 0
                ' When NumTeams is 5 or fewer this loop doesn't run, and temp1 stays 0.
                For y = 6 To ConferenceList.Item(cnum).NumTeams
                    temp1 = temp1 + ConfSort(y)
                Next
                ' The divisor is the number of teams beyond the top five, so this is only
                ' computed when the conference has more than five members.
                If ConferenceList.Item(cnum).NumTeams > 5 Then
                    temp1 = Int(((temp1 / (ConferenceList.Item(cnum).NumTeams - 5)) / 100) * 20)
                End If
                ' Example for a small conference: four members at 100 give a top-five sum of 400,
                ' so 80 * 0.8 = 64. The rest is 0, and Int(64 * 1.1) = 70.
                ConferenceList.Item(cnum).Prestige = ConferenceList.Item(cnum).Prestige + temp1
                ' The 1.1 scale lets conference prestige reach 110. Example: every member at 100
                ' gives 80 + 20 = 100, and 100 * 1.1 = 110.
                ConferenceList.Item(cnum).Prestige = Int(ConferenceList.Item(cnum).Prestige * 1.1)
            End If
        Next
        ' Fourth pass. It reapplies the coach bonus and converts prestige back to the scales used
        ' between seasons, ready for next year's first loop to undo.
        For cnum = 1 To TeamList.Count
            ' A team with no head coach or with negative HistoricalPrestige gets a bonus of 1, as
            ' in the first loop.
            If TeamList.Item(cnum).GetCoachID(1) > 0 And TeamList.Item(cnum).HistoricalPrestige >= 0 Then
                ' CoachExp comes from the reputations recomputed during this run, so it can differ
                ' from the amount taken off in the first loop.
                CoachExp = CoachList.Item(TeamList.Item(cnum).GetCoachID(1)).CurrentRep + CoachList.Item(TeamList.Item(cnum).GetCoachID(1)).HistoricalRep
                If CoachExp >= 85 Then
                    CoachExp = 5
                ElseIf CoachExp >= 75 Then
                    CoachExp = 4
                ElseIf CoachExp >= 60 Then
                    CoachExp = 3
                ElseIf CoachExp >= 40 Then
                    CoachExp = 2
                Else
                    CoachExp = 1
                End If
            Else
                CoachExp = 1
            End If
            ' This is the inverse of the rescale at the top, on the values as they are after this
            ' season. HistoricalPrestige goes back to 0–75 and CurrentPrestige from 0–20 to 0–15,
            ' and the new CoachExp (1–5) is added to both. Example: 80 and 20 with CoachExp 5 give
            ' 75 + 5 = 80 and 15 + 5 = 20, so the ceilings hold.
            newProgram = TeamList.Item(cnum).HistoricalPrestige < 0
            ' Example: 59 with CoachExp 3 gives Int(59 / 80 * 75) = Int(55.31) = 55, and 55 + 3 =
            ' 58.
            TeamList.Item(cnum).HistoricalPrestige = Int(TeamList.Item(cnum).HistoricalPrestige / 80 * 75) + CoachExp
            ' Example: CurrentPrestige 14 gives Int(14 / 20 * 15) = Int(10.5) = 10, and with
            ' CoachExp 2 it becomes 12.
            TeamList.Item(cnum).CurrentPrestige = Int(TeamList.Item(cnum).CurrentPrestige / 20 * 15) + CoachExp
            If TeamList.Item(cnum).HistoricalPrestige < 0 And newProgram = False Then
                TeamList.Item(cnum).HistoricalPrestige = 0
            End If
        Next
        ' Fifth pass. For each conference it finds the winner of the last conference tournament
        ' game, for goal 6.
        For cnum = 1 To ConferenceList.Count
            ' Conferences without a tournament skip the schedule scan entirely.
            If ConferenceList.Item(cnum).ConfTourn = True Then
                ' Only schedule days 109 to 120 are searched for conference tournament games.
                For x = 109 To 120
                    For y = 1 To ScheduleList(x).Count
                        ' A conference tournament game is one with TournamentNumber equal to
                        ' ConferenceID + 10. tid ends on the last schedule day from 109 to 120
                        ' that holds one. The last matching game on that day decides biggame, and
                        ' a tie goes to the visitor.
                        If ScheduleList(x).Item(y).TournamentNumber = ConferenceList.Item(cnum).ConferenceID + 10 Then
                            tid = x
                        End If
                    Next
                Next
                For y = 1 To ScheduleList(tid).Count
                    If ScheduleList(tid).Item(y).TournamentNumber = ConferenceList.Item(cnum).ConferenceID + 10 Then
                        If ScheduleList(tid).Item(y).HomeScore > ScheduleList(tid).Item(y).VisitorScore Then
                            ' biggame stores a TeamID, the same value the goal 6 test compares
                            ' with tempTeam.TeamID.
                            biggame(ConferenceList.Item(cnum).ConferenceID) = ScheduleList(tid).Item(y).Home
                        Else
                            biggame(ConferenceList.Item(cnum).ConferenceID) = ScheduleList(tid).Item(y).Visitor
                        End If
                    End If
                Next
            Else
                ' With no conference tournament the slot is 0, so goal 6 can only pass for a team
                ' whose TeamID equals 0.
                biggame(ConferenceList.Item(cnum).ConferenceID) = 0
            End If
        Next
        ' Sixth pass. Each team's five goals are reviewed, the result is sent to a human head
        ' coach, and the score feeds FireRating.
        For cnum = 1 To TeamList.Count
            Dim tempTeam As clsTeam = TeamList.Item(cnum)
            ' tempinj is this team's review score: +1 for each goal met and -1 or -2 for each goal
            ' missed. It is later added to the head coach's FireRating.
            tempinj = 0
            ' Each goal adds its text, " : ", a verdict and a blank line to this opening.
            cnewsread = "Now that we've reached the end of the season let's review how you did on your goals." + vbCrLf + vbCrLf
            ' CoachAward holds the conference members' conference wins, sorted high to low. Index
            ' 1 is the leader, index 3 is third place, NumTeams / 2 is the middle and NumTeams is
            ' last. It isn't cleared between teams, but only indices up to NumTeams are read.
            For y = 1 To ConferenceList.Item(tempTeam.ConferenceID).NumTeams
                ' GetTeams(y) returns a TeamList index, so this collects every member's ConfWins,
                ' including this team's own.
                CoachAward(y) = TeamList.Item(ConferenceList.Item(tempTeam.ConferenceID).GetTeams(y)).ConfWins
            Next
            ' A descending bubble sort, as in the conference rebuild, so higher indices hold fewer
            ' conference wins.
            For x = 1 To ConferenceList.Item(tempTeam.ConferenceID).NumTeams
                For y = 1 To ConferenceList.Item(tempTeam.ConferenceID).NumTeams - 1
                    If CoachAward(y) < CoachAward(y + 1) Then
                        temp2 = CoachAward(y)
                        CoachAward(y) = CoachAward(y + 1)
                        CoachAward(y + 1) = temp2
                    End If
                Next
            Next
            For x = 1 To 5
                ' There are five goal slots, and 0 marks an empty one. An unknown code appends the
                ' goal text but leaves the score alone.
                If tempTeam.GetTeamGoals(x) > 0 Then
                    ' ShowGoal supplies the goal's wording for the code in this slot.
                    cnewsread = cnewsread + ShowGoal(tempTeam.GetTeamGoals(x)) + " : "
                    If tempTeam.GetTeamGoals(x) = 1 Then
                        ' Goal 1 passes only for the team whose TeamID was recorded from the day
                        ' 142 game.
                        If tempTeam.TeamID = hibid Then
                            tempinj = tempinj + 1
                            cnewsread = cnewsread + "Succeeded - Congrats on the championship coach!" + vbCrLf + vbCrLf
                        Else
                            teamnum2 = False
                            ' When the goal is missed, a team that still played a TournamentNumber
                            ' 10 game on schedule days 122–125 loses 1 instead of 2.
                            For y = 122 To 125
                                For z = 1 To ScheduleList(y).Count
                                    ' A team counts as reaching the event if it played as home or
                                    ' visitor in any TournamentNumber 10 game over those four
                                    ' days.
                                    If (ScheduleList(y).Item(z).Home = tempTeam.TeamID Or ScheduleList(y).Item(z).Visitor = tempTeam.TeamID) And ScheduleList(y).Item(z).TournamentNumber = 10 Then
                                        teamnum2 = True
                                    End If
                                Next
                            Next
                            If teamnum2 = True Then
                                tempinj = tempinj - 1
                                cnewsread = cnewsread + "Failed - Where's our title coach?" + vbCrLf + vbCrLf
                            Else
                                tempinj = tempinj - 2
                                cnewsread = cnewsread + "Failed - And horribly at that!" + vbCrLf + vbCrLf
                            End If
                        End If
                    ElseIf tempTeam.GetTeamGoals(x) = 2 Then
                        ' Goal 2 passes for any of the four teams in the two games on day 140. A
                        ' miss costs 1 or 2, in the same way as goal 1.
                        If tempTeam.TeamID = ScheduleList(140).Item(1).Home Or tempTeam.TeamID = ScheduleList(140).Item(1).Visitor Or tempTeam.TeamID = ScheduleList(140).Item(2).Home Or tempTeam.TeamID = ScheduleList(140).Item(2).Visitor Then
                            tempinj = tempinj + 1
                            cnewsread = cnewsread + "Succeeded - Nice season coach!" + vbCrLf + vbCrLf
                        Else
                            teamnum2 = False
                            For y = 122 To 125
                                For z = 1 To ScheduleList(y).Count
                                    If (ScheduleList(y).Item(z).Home = tempTeam.TeamID Or ScheduleList(y).Item(z).Visitor = tempTeam.TeamID) And ScheduleList(y).Item(z).TournamentNumber = 10 Then
                                        teamnum2 = True
                                    End If
                                Next
                            Next
                            If teamnum2 = True Then
                                tempinj = tempinj - 1
                                cnewsread = cnewsread + "Failed - We expected better from you coach!" + vbCrLf + vbCrLf
                            Else
                                tempinj = tempinj - 2
                                cnewsread = cnewsread + "Failed - And horribly at that!" + vbCrLf + vbCrLf
                            End If
                        End If
                    ElseIf tempTeam.GetTeamGoals(x) = 3 Then
                        ' Goal 3 passes for any of the sixteen teams in the day 131 and 132 games.
                        If tempTeam.TeamID = ScheduleList(131).Item(1).Home Or tempTeam.TeamID = ScheduleList(131).Item(1).Visitor Or tempTeam.TeamID = ScheduleList(131).Item(2).Home Or tempTeam.TeamID = ScheduleList(131).Item(2).Visitor Or tempTeam.TeamID = ScheduleList(131).Item(3).Home Or tempTeam.TeamID = ScheduleList(131).Item(3).Visitor Or tempTeam.TeamID = ScheduleList(131).Item(4).Home Or tempTeam.TeamID = ScheduleList(131).Item(4).Visitor Or tempTeam.TeamID = ScheduleList(132).Item(1).Home Or tempTeam.TeamID = ScheduleList(132).Item(1).Visitor Or tempTeam.TeamID = ScheduleList(132).Item(2).Home Or tempTeam.TeamID = ScheduleList(132).Item(2).Visitor Or tempTeam.TeamID = ScheduleList(132).Item(3).Home Or tempTeam.TeamID = ScheduleList(132).Item(3).Visitor Or tempTeam.TeamID = ScheduleList(132).Item(4).Home Or tempTeam.TeamID = ScheduleList(132).Item(4).Visitor Then
                            tempinj = tempinj + 1
                            cnewsread = cnewsread + "Succeeded - Nice season coach!" + vbCrLf + vbCrLf
                        Else
                            teamnum2 = False
                            For y = 122 To 125
                                For z = 1 To ScheduleList(y).Count
                                    If (ScheduleList(y).Item(z).Home = tempTeam.TeamID Or ScheduleList(y).Item(z).Visitor = tempTeam.TeamID) And ScheduleList(y).Item(z).TournamentNumber = 10 Then
                                        teamnum2 = True
                                    End If
                                Next
                            Next
                            If teamnum2 = True Then
                                tempinj = tempinj - 1
                                cnewsread = cnewsread + "Failed - We expected better from you coach!" + vbCrLf + vbCrLf
                            Else
                                tempinj = tempinj - 2
                                cnewsread = cnewsread + "Failed - And horribly at that!" + vbCrLf + vbCrLf
                            End If
                        End If
                    ElseIf tempTeam.GetTeamGoals(x) = 4 Then
                        ' Goal 4 only asks for a TournamentNumber 10 game on days 122–125. A miss
                        ' costs 1, not 2.
                        teamnum2 = False
                        For y = 122 To 125
                            For z = 1 To ScheduleList(y).Count
                                If (ScheduleList(y).Item(z).Home = tempTeam.TeamID Or ScheduleList(y).Item(z).Visitor = tempTeam.TeamID) And ScheduleList(y).Item(z).TournamentNumber = 10 Then
                                    teamnum2 = True
                                End If
                            Next
                        Next
                        If teamnum2 = True Then
                            tempinj = tempinj + 1
                            cnewsread = cnewsread + "Succeeded - Nice season coach!" + vbCrLf + vbCrLf
                        Else
                            tempinj = tempinj - 1
                            cnewsread = cnewsread + "Failed - Hopefully we'll be there next season" + vbCrLf + vbCrLf
                        End If
                    ElseIf tempTeam.GetTeamGoals(x) = 5 Then
                        ' Either scan below can set the flag, and once set it stays True.
                        teamnum2 = False
                        ' Goal 5 also counts a TournamentNumber 91 game on days 121–123 as
                        ' reaching the target.
                        For y = 121 To 123
                            For z = 1 To ScheduleList(y).Count
                                If (ScheduleList(y).Item(z).Home = tempTeam.TeamID Or ScheduleList(y).Item(z).Visitor = tempTeam.TeamID) And ScheduleList(y).Item(z).TournamentNumber = 91 Then
                                    teamnum2 = True
                                End If
                            Next
                        Next
                        For y = 122 To 125
                            For z = 1 To ScheduleList(y).Count
                                If (ScheduleList(y).Item(z).Home = tempTeam.TeamID Or ScheduleList(y).Item(z).Visitor = tempTeam.TeamID) And ScheduleList(y).Item(z).TournamentNumber = 10 Then
                                    teamnum2 = True
                                End If
                            Next
                        Next
                        If teamnum2 = True Then
                            tempinj = tempinj + 1
                            cnewsread = cnewsread + "Succeeded - Nice season coach!" + vbCrLf + vbCrLf
                        Else
                            tempinj = tempinj - 1
                            cnewsread = cnewsread + "Failed - Hopefully we'll be there next season" + vbCrLf + vbCrLf
                        End If
                    ElseIf tempTeam.GetTeamGoals(x) = 6 Then
                        ' A conference with no tournament stores 0 in biggame, so its teams fail
                        ' this goal.
                        If tempTeam.TeamID = biggame(tempTeam.ConferenceID) Then
                            tempinj = tempinj + 1
                            cnewsread = cnewsread + "Succeeded - Another banner to hang for us!" + vbCrLf + vbCrLf
                        Else
                            tempinj = tempinj - 1
                            cnewsread = cnewsread + "Failed - Let's get that automatic bid next year" + vbCrLf + vbCrLf
                        End If
                    ElseIf tempTeam.GetTeamGoals(x) = 7 Then
                        ' Ties for the most conference wins pass. Example: two teams at 14 with 14
                        ' as the leader's total both succeed.
                        If tempTeam.ConfWins >= CoachAward(1) Then
                            tempinj = tempinj + 1
                            cnewsread = cnewsread + "Succeeded - It's great to finish first!" + vbCrLf + vbCrLf
                        Else
                            tempinj = tempinj - 1
                            cnewsread = cnewsread + "Failed - Try to get 'em next year, coach" + vbCrLf + vbCrLf
                        End If
                    ElseIf tempTeam.GetTeamGoals(x) = 8 Then
                        ' Ties with third place pass. Example: top totals of 14, 13 and 13 let
                        ' every team at 13 succeed.
                        If tempTeam.ConfWins >= CoachAward(3) Then
                            tempinj = tempinj + 1
                            cnewsread = cnewsread + "Succeeded - Nice job, coach!" + vbCrLf + vbCrLf
                        Else
                            tempinj = tempinj - 1
                            cnewsread = cnewsread + "Failed - Try to get 'em next year, coach" + vbCrLf + vbCrLf
                        End If
                    ElseIf tempTeam.GetTeamGoals(x) = 9 Then
                        ' Ties with the middle place pass. Example: an 11-team conference compares
                        ' against CoachAward(Int(5.5)), which is 5th place.
                        If tempTeam.ConfWins >= CoachAward(Int(ConferenceList.Item(tempTeam.ConferenceID).NumTeams / 2)) Then
                            cnewsread = cnewsread + "Succeeded - Well done, coach" + vbCrLf + vbCrLf
                            tempinj = tempinj + 1
                        Else
                            tempinj = tempinj - 1
                            cnewsread = cnewsread + "Failed - Come on coach, we don't want to be in the bottom half" + vbCrLf + vbCrLf
                        End If
                    ElseIf tempTeam.GetTeamGoals(x) = 10 Then
                        ' The test is strict, so a team tied on wins with the last-place record
                        ' fails.
                        If tempTeam.ConfWins > CoachAward(ConferenceList.Item(tempTeam.ConferenceID).NumTeams) Then
                            tempinj = tempinj + 1
                            cnewsread = cnewsread + "Succeeded - We'll be expecting more now" + vbCrLf + vbCrLf
                        Else
                            tempinj = tempinj - 1
                            cnewsread = cnewsread + "Failed - Last place coach. Tsk, tsk, tsk." + vbCrLf + vbCrLf
                        End If
                    ElseIf tempTeam.GetTeamGoals(x) = 11 Then
                        ' Goal 11 passes at 20 wins. Between 10 and 19 wins costs 1, and under 10
                        ' costs 2.
                        If tempTeam.Wins >= 20 Then
                            tempinj = tempinj + 1
                            cnewsread = cnewsread + "Succeeded - Great job, coach!" + vbCrLf + vbCrLf
                        ElseIf tempTeam.Wins >= 10 Then
                            tempinj = tempinj - 1
                            cnewsread = cnewsread + "Failed - Would have really liked to get to 20, coach" + vbCrLf + vbCrLf
                        Else
                            tempinj = tempinj - 2
                            cnewsread = cnewsread + "Failed - Horrible, just plain horrible" + vbCrLf + vbCrLf
                        End If
                    ElseIf tempTeam.GetTeamGoals(x) = 12 Then
                        ' Goal 12 uses 15 and 5 as its lines, scored the same way as goal 11.
                        If tempTeam.Wins >= 15 Then
                            tempinj = tempinj + 1
                            cnewsread = cnewsread + "Succeeded - Good job, coach!" + vbCrLf + vbCrLf
                        ElseIf tempTeam.Wins >= 5 Then
                            tempinj = tempinj - 1
                            cnewsread = cnewsread + "Failed - Would have really liked to get to 15, coach" + vbCrLf + vbCrLf
                        Else
                            tempinj = tempinj - 2
                            cnewsread = cnewsread + "Failed - Horrible, just plain horrible" + vbCrLf + vbCrLf
                        End If
                    ElseIf tempTeam.GetTeamGoals(x) = 13 Then
                        ' A strict test, so an even record such as 15–15 fails.
                        If tempTeam.Wins > tempTeam.Losses Then
                            tempinj = tempinj + 1
                            cnewsread = cnewsread + "Succeeded - Can't ask for much more than that" + vbCrLf + vbCrLf
                        Else
                            tempinj = tempinj - 1
                            cnewsread = cnewsread + "Failed - I want to see a winning program here, coach!" + vbCrLf + vbCrLf
                        End If
                    ElseIf tempTeam.GetTeamGoals(x) = 14 Then
                        If tempTeam.Wins >= 10 Then
                            tempinj = tempinj + 1
                            cnewsread = cnewsread + "Succeeded - Now let's do better next season!" + vbCrLf + vbCrLf
                        Else
                            tempinj = tempinj - 1
                            cnewsread = cnewsread + "Failed - Can't even win 10 for us coach?" + vbCrLf + vbCrLf
                        End If
                    ElseIf tempTeam.GetTeamGoals(x) = 15 Then
                        teamnum2 = True
                        ' Every player on the roster must have a GPA of at least 2. An empty
                        ' roster passes.
                        For y = 1 To tempTeam.NumPlayers
                            ' GetCurrentPlayers(y) returns a PlayerList index. One player under 2
                            ' is enough to fail.
                            If PlayerList.Item(tempTeam.GetCurrentPlayers(y)).GPA < 2 Then
                                teamnum2 = False
                            End If
                        Next
                        If teamnum2 = True Then
                            tempinj = tempinj + 1
                            cnewsread = cnewsread + "Succeeded - You're a fine mentor, coach" + vbCrLf + vbCrLf
                        Else
                            tempinj = tempinj - 1
                            cnewsread = cnewsread + "Failed - Get those kids hitting the books too coach!" + vbCrLf + vbCrLf
                        End If
                    ElseIf tempTeam.GetTeamGoals(x) = 16 Then
                        ' Goal 16 needs a strict rise over the snapshot. Goal 17 below also
                        ' accepts no change.
                        If tempTeam.CurrentPrestige + tempTeam.HistoricalPrestige > teamhp(cnum) Then
                            tempinj = tempinj + 1
                            cnewsread = cnewsread + "Succeeded - Let's keep up the good work" + vbCrLf + vbCrLf
                        Else
                            tempinj = tempinj - 1
                            cnewsread = cnewsread + "Failed - Coach, you're moving us in the wrong direction!" + vbCrLf + vbCrLf
                        End If
                    ElseIf tempTeam.GetTeamGoals(x) = 17 Then
                        If tempTeam.CurrentPrestige + tempTeam.HistoricalPrestige >= teamhp(cnum) Then
                            tempinj = tempinj + 1
                            cnewsread = cnewsread + "Succeeded - Now lets really start building this thing" + vbCrLf + vbCrLf
                        Else
                            tempinj = tempinj - 1
                            cnewsread = cnewsread + "Failed - Coach, you're moving us in the wrong direction!" + vbCrLf + vbCrLf
                        End If
                    ElseIf tempTeam.GetTeamGoals(x) = 18 Then
                        teamnum2 = False
                        ' The scan covers every recruit. AndAlso reads CreditsPot only for
                        ' recruits committed to this team.
                        For y = 1 To RecruitList.Count
                            ' One committed recruit at or above the CreditsPot line is enough.
                            If RecruitList.Item(y).CommittedTeam = tempTeam.TeamID AndAlso RecruitList.Item(y).CreditsPot >= 1600 Then
                                teamnum2 = True
                            End If
                        Next
                        If teamnum2 = True Then
                            tempinj = tempinj + 1
                            cnewsread = cnewsread + "Succeeded - Can't wait to see our team next year!" + vbCrLf + vbCrLf
                        Else
                            tempinj = tempinj - 1
                            cnewsread = cnewsread + "Failed - Coach, we need those marquee players here!" + vbCrLf + vbCrLf
                        End If
                    ElseIf tempTeam.GetTeamGoals(x) = 19 Then
                        teamnum2 = False
                        For y = 1 To RecruitList.Count
                            ' Goal 19 uses a lower CreditsPot line, so any recruit that meets goal
                            ' 18 also meets this one.
                            If RecruitList.Item(y).CommittedTeam = tempTeam.TeamID AndAlso RecruitList.Item(y).CreditsPot >= 930 Then
                                teamnum2 = True
                            End If
                        Next
                        If teamnum2 = True Then
                            tempinj = tempinj + 1
                            cnewsread = cnewsread + "Succeeded - Can't wait to see our team next year!" + vbCrLf + vbCrLf
                        Else
                            tempinj = tempinj - 1
                            cnewsread = cnewsread + "Failed - Coach, we need those calibur players here!" + vbCrLf + vbCrLf
                        End If
                    ElseIf tempTeam.GetTeamGoals(x) = 20 Then
                        ' Rank 0 counts as unranked, so the test needs Rank above 0.
                        If tempTeam.Rank > 0 And tempTeam.Rank <= 10 Then
                            tempinj = tempinj + 1
                            cnewsread = cnewsread + "Succeeded - Love being ranked in the top ten!" + vbCrLf + vbCrLf
                        Else
                            tempinj = tempinj - 1
                            cnewsread = cnewsread + "Failed - The polls don't lie coach!" + vbCrLf + vbCrLf
                        End If
                    ElseIf tempTeam.GetTeamGoals(x) = 21 Then
                        ' Goal 21 accepts any rank from 1 to 25 and, like goal 20, treats 0 as
                        ' unranked.
                        If tempTeam.Rank > 0 And tempTeam.Rank <= 25 Then
                            tempinj = tempinj + 1
                            cnewsread = cnewsread + "Succeeded - Way to go coach!" + vbCrLf + vbCrLf
                        Else
                            tempinj = tempinj - 1
                            cnewsread = cnewsread + "Failed - The polls don't lie coach!" + vbCrLf + vbCrLf
                        End If
                    ElseIf tempTeam.GetTeamGoals(x) = 22 Then
                        teamnum2 = True
                        ' Every player must have AttitudeC of at least 80. An empty roster passes.
                        For y = 1 To tempTeam.NumPlayers
                            If PlayerList.Item(tempTeam.GetCurrentPlayers(y)).AttitudeC < 80 Then
                                teamnum2 = False
                            End If
                        Next
                        If teamnum2 = True Then
                            tempinj = tempinj + 1
                            cnewsread = cnewsread + "Succeeded - I'm proud of the program, coach!" + vbCrLf + vbCrLf
                        Else
                            tempinj = tempinj - 1
                            cnewsread = cnewsread + "Failed - Better start putting the hammer down coach!" + vbCrLf + vbCrLf
                        End If
                    End If
                End If
            Next
            ' Every team with a head coach is scored, but only human head coaches get the review
            ' message.
            If tempTeam.GetCoachID(1) > 0 Then
                If CoachList.Item(tempTeam.GetCoachID(1)).IsHuman = True Then
                    ' The message goes to the save file named after the head coach, the same
                    ' naming used by the other messages.
                    C8AA1 = My.Application.Info.DirectoryPath + "\saves\" + CoachList.Item(tempTeam.GetCoachID(1)).GetFirstName + " " + CoachList.Item(tempTeam.GetCoachID(1)).GetLastName + ".coa"
                    mstDBREAL = DAODBEngine_definst.OpenDatabase(C8AA1, True, False, ";pwd=tcbenter")
                    B8AAA = mstDBREAL.OpenRecordset("Emails")
                    B8AAA.AddNew()
                    B8AAA.Fields("From").Value = "Athletic Director"
                    B8AAA.Fields("Subject").Value = "Season Review"
                    B8AAA.Fields("Message").Value = cnewsread
                    B8AAA.Fields("Day").Value = 344
                    B8AAA.Fields("CoachID").Value = tempTeam.GetCoachID(1)
                    B8AAA.Fields("ActionNeeded").Value = 0
                    B8AAA.Fields("ActionTaken").Value = 0
                    B8AAA.Fields("Read").Value = 0
                    B8AAA.Fields("Player").Value = 0
                    B8AAA.Fields("TeamID").Value = CoachList.Item(tempTeam.GetCoachID(1)).TeamID
                    B8AAA.Fields("Type").Value = "seasonreview"
                    B8AAA.Update()
                    B8AAA.Close()
                    mstDBREAL.Close()
                End If
                ' Combined prestige under 25 softens a negative review by 1. Example: -3 becomes
                ' -2.
                temp1 = tempTeam.CurrentPrestige + tempTeam.HistoricalPrestige
                ' Example: a score of -1 at combined prestige 20 becomes 0. Positive scores are
                ' left as they are.
                If tempinj < 0 And temp1 < 25 Then
                    tempinj = tempinj + 1
                End If
                ' Example: three goals met and two missed by 1 each give +1. The same result with
                ' two misses of 2 gives -1.
                CoachList.Item(tempTeam.GetCoachID(1)).FireRating = CoachList.Item(tempTeam.GetCoachID(1)).FireRating + tempinj
                ' Checks whether any goal slot holds a code of 4 or lower. An empty slot (0) also
                ' counts, so the bonus below applies only when all five slots hold codes above 4.
                teamnum2 = False
                For x = 1 To 5
                    If tempTeam.GetTeamGoals(x) <= 4 Then
                        teamnum2 = True
                    End If
                Next
                If teamnum2 = False Then
                    teamnum2 = False
                    For y = 122 To 125
                        For z = 1 To ScheduleList(y).Count
                            If (ScheduleList(y).Item(z).Home = tempTeam.TeamID Or ScheduleList(y).Item(z).Visitor = tempTeam.TeamID) And ScheduleList(y).Item(z).TournamentNumber = 10 Then
                                teamnum2 = True
                            End If
                        Next
                    Next
                    If teamnum2 = True Then
                        ' A team that played a TournamentNumber 10 game without such a goal gets
                        ' its FireRating raised. Below 3 it is set to 5, otherwise it gains 3.
                        If CoachList.Item(tempTeam.GetCoachID(1)).FireRating < 3 Then
                            ' Example: a rating of 1 is raised to 5, and a rating of 7 becomes 10.
                            CoachList.Item(tempTeam.GetCoachID(1)).FireRating = 5
                        Else
                            CoachList.Item(tempTeam.GetCoachID(1)).FireRating = CoachList.Item(tempTeam.GetCoachID(1)).FireRating + 3
                        End If
                    End If
                End If
                ' FireRating is capped at 100 here but has no lower bound.
                If CoachList.Item(tempTeam.GetCoachID(1)).FireRating > 100 Then
                    CoachList.Item(tempTeam.GetCoachID(1)).FireRating = 100
                End If
            End If
        Next
        ' New goals are set only after the review, which reads the goals that are current at that
        ' point.
        SetGoals()
        ' Seventh pass. It runs down contracts, then handles firing, extension and release of
        ' staff.
        For cnum = 1 To TeamList.Count
            For x = 1 To 4
                If TeamList.Item(cnum).GetCoachID(x) > 0 Then
                    ' Every staff slot uses up a contract year and is paid its yearly salary,
                    ' before the firing and extension checks read ContractYears.
                    CoachList.Item(TeamList.Item(cnum).GetCoachID(x)).ContractYears = CoachList.Item(TeamList.Item(cnum).GetCoachID(x)).ContractYears - 1
                    ' Pay is added from ContractPerYear before any extension raises it, so this
                    ' season is paid at the old rate.
                    CoachList.Item(TeamList.Item(cnum).GetCoachID(x)).CareerEarnings = CoachList.Item(TeamList.Item(cnum).GetCoachID(x)).CareerEarnings + CoachList.Item(TeamList.Item(cnum).GetCoachID(x)).ContractPerYear
                End If
            Next
            ' tempinj is reused here to hold combined prestige.
            tempinj = TeamList.Item(cnum).CurrentPrestige + TeamList.Item(cnum).HistoricalPrestige
            ' Only teams with a head coach reach the firing or extension checks. The release loop
            ' further down still runs for every slot.
            If TeamList.Item(cnum).GetCoachID(1) > 0 Then
                ' A head coach is at risk only when FireRating is 4 or less at combined prestige
                ' 25 or more, or 2 or less below 25. The NoFire option turns this check off.
                If ((tempinj >= 25 And CoachList.Item(TeamList.Item(cnum).GetCoachID(1)).FireRating <= 4) Or (tempinj < 25 And CoachList.Item(TeamList.Item(cnum).GetCoachID(1)).FireRating <= 2)) And League.NoFire = False Then
                    ' TSC is 1–100. The firing chance is 11% at rating 4, 29% at 3, 47% at 2, 65%
                    ' at 1 and 83% at 0. A negative rating always fires.
                    TSC = CShort(Int(Rnd() * 100) + 1)
                    ' Each FireRating from 4 down to 0 has its own cutoff on the roll, and the
                    ' roll must reach that cutoff.
                    teamnum2 = False
                    If CoachList.Item(TeamList.Item(cnum).GetCoachID(1)).FireRating = 4 Then
                        If TSC >= 90 Then
                            teamnum2 = True
                        End If
                    ElseIf CoachList.Item(TeamList.Item(cnum).GetCoachID(1)).FireRating = 3 Then
                        If TSC >= 72 Then
                            teamnum2 = True
                        End If
                    ElseIf CoachList.Item(TeamList.Item(cnum).GetCoachID(1)).FireRating = 2 Then
                        If TSC >= 54 Then
                            teamnum2 = True
                        End If
                    ElseIf CoachList.Item(TeamList.Item(cnum).GetCoachID(1)).FireRating = 1 Then
                        If TSC >= 36 Then
                            teamnum2 = True
                        End If
                    ElseIf CoachList.Item(TeamList.Item(cnum).GetCoachID(1)).FireRating = 0 Then
                        If TSC >= 18 Then
                            teamnum2 = True
                        End If
                    Else
                        teamnum2 = True
                    End If
                    ' A fired head coach loses TeamID, ContractYears and FireRating. The team's
                    ' head slot is emptied below.
                    If teamnum2 = True Then
                        ' TeamID is cleared before the message is written, so the message's TeamID
                        ' field records 0.
                        CoachList.Item(TeamList.Item(cnum).GetCoachID(1)).TeamID = 0
                        ' Setting ContractYears to 0 matches the state of a coach released by the
                        ' release loop.
                        CoachList.Item(TeamList.Item(cnum).GetCoachID(1)).ContractYears = 0
                        CoachList.Item(TeamList.Item(cnum).GetCoachID(1)).FireRating = 0
                        If CoachList.Item(TeamList.Item(cnum).GetCoachID(1)).IsHuman = True Then
                            C8AA1 = My.Application.Info.DirectoryPath + "\saves\" + CoachList.Item(TeamList.Item(cnum).GetCoachID(1)).GetFirstName + " " + CoachList.Item(TeamList.Item(cnum).GetCoachID(1)).GetLastName + ".coa"
                            mstDBREAL = DAODBEngine_definst.OpenDatabase(C8AA1, True, False, ";pwd=tcbenter")
                            B8AAA = mstDBREAL.OpenRecordset("Emails")
                            B8AAA.AddNew()
                            B8AAA.Fields("From").Value = "Athletic Director"
                            B8AAA.Fields("Subject").Value = "Removal as Head Basketball Coach"
                            B8AAA.Fields("Message").Value = "Coach - I'm sorry to have to do this but the board feels that it is time for our school to go in another direction so I regret to inform you that as of today you are no longer our head basketball coach. Good luck to you and I'm sure you will be able to find another job."
                            B8AAA.Fields("Day").Value = 344
                            B8AAA.Fields("CoachID").Value = CoachList.Item(TeamList.Item(cnum).GetCoachID(1)).CoachID
                            B8AAA.Fields("ActionNeeded").Value = 0
                            B8AAA.Fields("ActionTaken").Value = 0
                            B8AAA.Fields("Read").Value = 0
                            B8AAA.Fields("Player").Value = 0
                            B8AAA.Fields("TeamID").Value = CoachList.Item(TeamList.Item(cnum).GetCoachID(1)).TeamID
                            B8AAA.Fields("Type").Value = "headcoachfired"
                            B8AAA.Update()
                            B8AAA.Close()
                            mstDBREAL.Close()
                            If CoachList.Item(TeamList.Item(cnum).GetCoachID(1)).CoachID = League.CoachLoaded Then
                                PlayNonLoopSound(True, "\audio\interface\email.wav")
                                ' The loaded human coach loses their team, so the loaded team is
                                ' reset to -1.
                                League.TeamLoaded = -1
                            End If
                        End If
                        ' After the head slot is cleared, HumanOwned is rebuilt from assistant
                        ' slots 2–4 only.
                        TeamList.Item(cnum).SetCoachID(0, 1)
                        ' HumanOwned is cleared first, so it stays False unless an assistant in
                        ' slots 2–4 is human.
                        TeamList.Item(cnum).HumanOwned = False
                        For x = 2 To 4
                            If TeamList.Item(cnum).GetCoachID(x) > 0 Then
                                If CoachList.Item(TeamList.Item(cnum).GetCoachID(x)).IsHuman = True Then
                                    TeamList.Item(cnum).HumanOwned = True
                                End If
                            End If
                        Next
                    End If
                ElseIf CoachList.Item(TeamList.Item(cnum).GetCoachID(1)).ContractYears <= 1 Then
                    newcoach = False
                    ' numteams limits which slots are extended. For a human head coach only slot 1
                    ' is extended, while an AI head coach extends all four slots.
                    If CoachList.Item(TeamList.Item(cnum).GetCoachID(1)).IsHuman = True Then
                        numteams = 1
                    Else
                        numteams = 4
                    End If
                    ' Exactly 6 gives 2 years at +3%. Any other value of 8 or less, including
                    ' those below 6, gives 3 years. Higher ratings give 4, 5 or 6 years at +5%.
                    If CoachList.Item(TeamList.Item(cnum).GetCoachID(1)).FireRating = 6 Then
                        ' Example at +3%: 250000 * 1.03 = 257500, and Int(257.5) * 1000 = 257000.
                        For y = 1 To numteams
                            If TeamList.Item(cnum).GetCoachID(y) > 0 Then
                                CoachList.Item(TeamList.Item(cnum).GetCoachID(y)).ContractYears = 2
                                ' Pay is rounded down to a whole thousand. Example: 250000 * 1.05
                                ' = 262500, and Int(262.5) * 1000 = 262000.
                                CoachList.Item(TeamList.Item(cnum).GetCoachID(y)).ContractPerYear = Int(CoachList.Item(TeamList.Item(cnum).GetCoachID(y)).ContractPerYear * 1.03 / 1000) * 1000
                            End If
                        Next
                    ElseIf CoachList.Item(TeamList.Item(cnum).GetCoachID(1)).FireRating <= 8 Then
                        For y = 1 To numteams
                            If TeamList.Item(cnum).GetCoachID(y) > 0 Then
                                CoachList.Item(TeamList.Item(cnum).GetCoachID(y)).ContractYears = 3
                                CoachList.Item(TeamList.Item(cnum).GetCoachID(y)).ContractPerYear = Int(CoachList.Item(TeamList.Item(cnum).GetCoachID(y)).ContractPerYear * 1.05 / 1000) * 1000
                            End If
                        Next
                    ElseIf CoachList.Item(TeamList.Item(cnum).GetCoachID(1)).FireRating <= 10 Then
                        For y = 1 To numteams
                            If TeamList.Item(cnum).GetCoachID(y) > 0 Then
                                CoachList.Item(TeamList.Item(cnum).GetCoachID(y)).ContractYears = 4
                                CoachList.Item(TeamList.Item(cnum).GetCoachID(y)).ContractPerYear = Int(CoachList.Item(TeamList.Item(cnum).GetCoachID(y)).ContractPerYear * 1.05 / 1000) * 1000
                            End If
                        Next
                    ElseIf CoachList.Item(TeamList.Item(cnum).GetCoachID(1)).FireRating <= 12 Then
                        For y = 1 To numteams
                            If TeamList.Item(cnum).GetCoachID(y) > 0 Then
                                CoachList.Item(TeamList.Item(cnum).GetCoachID(y)).ContractYears = 5
                                CoachList.Item(TeamList.Item(cnum).GetCoachID(y)).ContractPerYear = Int(CoachList.Item(TeamList.Item(cnum).GetCoachID(y)).ContractPerYear * 1.05 / 1000) * 1000
                            End If
                        Next
                    ElseIf CoachList.Item(TeamList.Item(cnum).GetCoachID(1)).FireRating > 12 Then
                        For y = 1 To numteams
                            If TeamList.Item(cnum).GetCoachID(y) > 0 Then
                                CoachList.Item(TeamList.Item(cnum).GetCoachID(y)).ContractYears = 6
                                CoachList.Item(TeamList.Item(cnum).GetCoachID(y)).ContractPerYear = Int(CoachList.Item(TeamList.Item(cnum).GetCoachID(y)).ContractPerYear * 1.05 / 1000) * 1000
                            End If
                        Next
                    End If
                    ' The extension message goes out only when NoFire is set. The contract changes
                    ' above apply either way.
                    If League.NoFire = True Then
                        newcoach = True
                    End If
                    If newcoach = True Then
                        ' Every human in the four slots gets the message, even when numteams
                        ' covered only slot 1.
                        For x = 1 To 4
                            If TeamList.Item(cnum).GetCoachID(x) > 0 Then
                                If CoachList.Item(TeamList.Item(cnum).GetCoachID(x)).IsHuman = True Then
                                    C8AA1 = My.Application.Info.DirectoryPath + "\saves\" + CoachList.Item(TeamList.Item(cnum).GetCoachID(x)).GetFirstName + " " + CoachList.Item(TeamList.Item(cnum).GetCoachID(x)).GetLastName + ".coa"
                                    mstDBREAL = DAODBEngine_definst.OpenDatabase(C8AA1, True, False, ";pwd=tcbenter")
                                    B8AAA = mstDBREAL.OpenRecordset("Emails")
                                    B8AAA.AddNew()
                                    B8AAA.Fields("From").Value = "Athletic Director"
                                    B8AAA.Fields("Subject").Value = "Contract Extension"
                                    B8AAA.Fields("Message").Value = "Coach - the board and I have reviewed your performance to date as coach here and we've decided to offer you and the rest of the staff an extension. Congratulations and keep up the good work."
                                    B8AAA.Fields("Day").Value = 344
                                    B8AAA.Fields("CoachID").Value = CoachList.Item(TeamList.Item(cnum).GetCoachID(x)).CoachID
                                    B8AAA.Fields("ActionNeeded").Value = 0
                                    B8AAA.Fields("ActionTaken").Value = 0
                                    B8AAA.Fields("Read").Value = 0
                                    B8AAA.Fields("Player").Value = 0
                                    B8AAA.Fields("TeamID").Value = CoachList.Item(TeamList.Item(cnum).GetCoachID(x)).TeamID
                                    B8AAA.Fields("Type").Value = "coachextension"
                                    B8AAA.Update()
                                    B8AAA.Close()
                                    mstDBREAL.Close()
                                    If CoachList.Item(TeamList.Item(cnum).GetCoachID(x)).CoachID = League.CoachLoaded Then
                                        PlayNonLoopSound(True, "\audio\interface\email.wav")
                                    End If
                                End If
                            End If
                        Next
                    End If
                End If
            End If
            ' Any staff member whose contract has run out leaves the team, including slots the
            ' extension above didn't cover.
            For x = 1 To 4
                ' This loop catches coaches left at 0 or fewer years after the decrement, and
                ' anyone not extended above. A fired head coach's slot is already 0 and is
                ' skipped.
                If TeamList.Item(cnum).GetCoachID(x) > 0 Then
                    If CoachList.Item(TeamList.Item(cnum).GetCoachID(x)).ContractYears <= 0 Then
                        ' The coach becomes unattached, and their slot on the team is emptied
                        ' below.
                        CoachList.Item(TeamList.Item(cnum).GetCoachID(x)).TeamID = 0
                        If CoachList.Item(TeamList.Item(cnum).GetCoachID(x)).IsHuman Then
                            TeamList.Item(cnum).HumanOwned = False
                        End If
                        TeamList.Item(cnum).SetCoachID(0, x)
                    End If
                End If
            Next
            ' This must run after the release loop. A departing human clears HumanOwned, and any
            ' human who remains sets it again.
            For x = 1 To 4
                If TeamList.Item(cnum).GetCoachID(x) > 0 Then
                    If CoachList.Item(TeamList.Item(cnum).GetCoachID(x)).IsHuman Then
                        TeamList.Item(cnum).HumanOwned = True
                    End If
                End If
            Next
        Next
        ' Eighth pass. AI coaches may retire and be replaced in place, while human coaches with
        ' lineage entries may get an offer.
        For cnum = 1 To CoachList.Count
            ' Only AI coaches aged 65 or over can retire here. Human coaches are handled in the
            ' lineage branch below.
            If CoachList.Item(cnum).CoachAge >= 65 And CoachList.Item(cnum).IsHuman = False Then
                ' TSC is a 1–100 roll compared against the age-based threshold below.
                TSC = CInt(Int(Rnd() * 100) + 1)
                If CoachList.Item(cnum).CoachAge < 75 Then
                    ' The coach retires when TSC (1–100) is below this threshold. Age 65 gives 1,
                    ' so never. Age 70 gives 51, about 50%. Age 74 gives 91, about 90%. From 75 on
                    ' it is always.
                    tempinj = 101 - (75 - CoachList.Item(cnum).CoachAge) * 10
                Else
                    tempinj = 101
                End If
                ' Example: at age 72 the threshold is 101 - 30 = 71, so rolls of 1–70 retire the
                ' coach, a 70% chance.
                If TSC < tempinj Then
                    With CoachList.Item(cnum)
                        ' Only coaches with at least one game coached are recorded in
                        ' RetiredCoaches, keyed by their current UniqueCID.
                        If .CoachWins + .CoachLosses > 0 Then
                            'lets keep this info
                            mstDBREAL = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath + "\saves\working.cbb", True, False)
                            B8AAA = mstDBREAL.OpenRecordset("RetiredCoaches")
                            B8AAA.AddNew()
                            ' The record is keyed by UniqueCID, because the CoachList entry and
                            ' its CoachID are about to be reused.
                            B8AAA.Fields("CoachID").Value = .UniqueCID
                            B8AAA.Fields("FirstName").Value = .GetFirstName
                            B8AAA.Fields("LastName").Value = .GetLastName
                            B8AAA.Fields("Mentor").Value = .Mentor
                            B8AAA.Fields("Wins").Value = .CoachWins
                            B8AAA.Fields("Losses").Value = .CoachLosses
                            B8AAA.Fields("ConfChamps").Value = .ConfChamps
                            B8AAA.Fields("MainAppear").Value = .MainTournAppear
                            B8AAA.Fields("MainChamps").Value = .Championships
                            B8AAA.Fields("Sweet16s").Value = .Sweet16s
                            B8AAA.Fields("Final4s").Value = .Final4s
                            B8AAA.Fields("SecondAppear").Value = .SecondTournAppear
                            B8AAA.Fields("SecondChamps").Value = .SecondTournChamps
                            B8AAA.Fields("ThirdAppear").Value = .ThirdTournAppear
                            B8AAA.Fields("ThirdChamps").Value = .ThirdTournChamps
                            B8AAA.Fields("TwentyWins").Value = .TwentyWinSeasons
                            B8AAA.Update()
                            B8AAA.Close()
                            mstDBREAL.Close()
                        End If
                    End With
                    ' The retiring coach is taken out of every staff slot first. If they held the
                    ' head slot, that slot is now 0 and no retirement message is sent.
                    If CoachList.Item(cnum).TeamID > 0 Then
                        For y = 1 To 4
                            ' Staff slots hold CoachIDs, so the retiring coach is found by
                            ' comparing each slot with their CoachID.
                            If TeamList.Item(CoachList.Item(cnum).TeamID).GetCoachID(y) = CoachList.Item(cnum).CoachID Then
                                TeamList.Item(CoachList.Item(cnum).TeamID).SetCoachID(0, y)
                            End If
                        Next
                        ' The retirement notice goes only to a team flagged HumanOwned whose
                        ' remaining head coach is human.
                        If TeamList.Item(CoachList.Item(cnum).TeamID).HumanOwned = True Then
                            If TeamList.Item(CoachList.Item(cnum).TeamID).GetCoachID(1) > 0 Then
                                If CoachList.Item(TeamList.Item(CoachList.Item(cnum).TeamID).GetCoachID(1)).IsHuman = True Then
                                    C8AA1 = My.Application.Info.DirectoryPath + "\saves\" + CoachList.Item(TeamList.Item(CoachList.Item(cnum).TeamID).GetCoachID(1)).GetFirstName + " " + CoachList.Item(TeamList.Item(CoachList.Item(cnum).TeamID).GetCoachID(1)).GetLastName + ".coa"
                                    mstDBREAL = DAODBEngine_definst.OpenDatabase(C8AA1, True, False, ";pwd=tcbenter")
                                    B8AAA = mstDBREAL.OpenRecordset("Emails")
                                    B8AAA.AddNew()
                                    ' Unlike the other messages, this one is sent in the retiring
                                    ' coach's own name.
                                    B8AAA.Fields("From").Value = CoachList.Item(cnum).GetFirstName + " " + CoachList.Item(cnum).GetLastName
                                    B8AAA.Fields("Subject").Value = "Retirement"
                                    B8AAA.Fields("Message").Value = "Coach - I want to thank you for the opportunity to be a part of your staff but I've decided its time for me to retire. Thanks again and good luck with your career."
                                    B8AAA.Fields("Day").Value = 344
                                    B8AAA.Fields("CoachID").Value = CoachList.Item(TeamList.Item(CoachList.Item(cnum).TeamID).GetCoachID(1)).CoachID
                                    B8AAA.Fields("ActionNeeded").Value = 0
                                    B8AAA.Fields("ActionTaken").Value = 0
                                    B8AAA.Fields("Read").Value = 0
                                    B8AAA.Fields("Player").Value = 0
                                    B8AAA.Fields("TeamID").Value = CoachList.Item(TeamList.Item(CoachList.Item(cnum).TeamID).GetCoachID(1)).TeamID
                                    B8AAA.Fields("Type").Value = "coachretire"
                                    B8AAA.Update()
                                    B8AAA.Close()
                                    mstDBREAL.Close()
                                    If CoachList.Item(TeamList.Item(CoachList.Item(cnum).TeamID).GetCoachID(1)).CoachID = League.CoachLoaded Then
                                        PlayNonLoopSound(True, "\audio\interface\email.wav")
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' The retiring coach's CoachList entry is reused as a brand-new AI coach.
                    ' CoachID stays the same, and every career stat is reset.
                    With CoachList.Item(cnum)
                        ' Academics and Ambition are drawn evenly from 1 to 5, like Discipline
                        ' below.
                        .Academics = CShort(Int(Rnd() * 5) + 1)
                        .AllAmericanPlayers = 0
                        .AllConfPlayers = 0
                        .AlmaMater = 0
                        .Ambition = CShort(Int(Rnd() * 5) + 1)
                        .CareerEarnings = 0
                        .Championships = 0
                        ' The new coach's age is 35–64.
                        .CoachAge = CShort(Int(Rnd() * 30) + 35)
                        .CoachExperience = 0
                        .CoachLosses = 0
                        .CoachWins = 0
                        .ConfChamps = 0
                        .ConfCOY = 0
                        .ContractPerYear = 0
                        .ContractYears = 0
                        ' The rebound settings are drawn evenly from 2 to 9.
                        .CrashDefReb = CShort(Int(Rnd() * 8) + 2)
                        .CrashOffReb = CShort(Int(Rnd() * 8) + 2)
                        ' DefIntesity is drawn from 1 to 10.
                        .DefIntesity = CShort(Int(Rnd() * 10) + 1)
                        ' Destiny is drawn from 1 to 200.
                        .Destiny = CShort(Int(Rnd() * 200) + 1)
                        .DevPoints = 0
                        .Discipline = CShort(Int(Rnd() * 5) + 1)
                        .DraftedPlayers = 0
                        .Final4s = 0
                        ' A new coach starts with FireRating 10 but no team and no contract.
                        .FireRating = 10
                        ' Integrity is 1 at 2%, 2 at 5%, 3 at 63%, 4 at 20% and 5 at 10%.
                        hiscore = CShort(Int(Rnd() * 100) + 1)
                        If hiscore <= 2 Then
                            .Integrity = 1
                        ElseIf hiscore <= 7 Then
                            .Integrity = 2
                        ElseIf hiscore <= 70 Then
                            .Integrity = 3
                        ElseIf hiscore <= 90 Then
                            .Integrity = 4
                        Else
                            .Integrity = 5
                        End If
                        .IsHuman = False
                        .Level = 4
                        hiscore = CShort(Int(Rnd() * 100) + 1)
                        ' MainDef is 1 80% of the time, with ZoneD 1–4. Any other MainDef draws
                        ' ZoneD from 4–10.
                        If hiscore <= 80 Then
                            .MainDef = 1
                            .ZoneD = CShort(Int(Rnd() * 4) + 1)
                        ElseIf hiscore <= 90 Then
                            .MainDef = 2
                            ' The other MainDef values all draw ZoneD the same way, Int(Rnd * 7) +
                            ' 4, which gives 4–10.
                            .ZoneD = CShort(Int(Rnd() * 7) + 4)
                        ElseIf hiscore <= 94 Then
                            .MainDef = 3
                            .ZoneD = CShort(Int(Rnd() * 7) + 4)
                        ElseIf hiscore <= 97 Then
                            .MainDef = 4
                            .ZoneD = CShort(Int(Rnd() * 7) + 4)
                        ElseIf hiscore <= 100 Then
                            .MainDef = 5
                            .ZoneD = CShort(Int(Rnd() * 7) + 4)
                        End If
                        ' MainPress is 1 at 80%, 2 at 10%, 3 at 4%, 4 at 3% and 5 at 3%.
                        hiscore = CShort(Int(Rnd() * 100) + 1)
                        If hiscore <= 80 Then
                            .MainPress = 1
                        ElseIf hiscore <= 90 Then
                            .MainPress = 2
                        ElseIf hiscore <= 94 Then
                            .MainPress = 3
                        ElseIf hiscore <= 97 Then
                            .MainPress = 4
                        ElseIf hiscore <= 100 Then
                            .MainPress = 5
                        End If
                        .MainTournAppear = 0
                        .Mentor = 0
                        .NationalCOY = 0
                        .NationalPOYs = 0
                        ' NormalOff is drawn from 70–89 at 80%, 40–69 at 10%, 80–99 at 5% and
                        ' 20–39 at 5%.
                        hiscore = CShort(Int(Rnd() * 100) + 1)
                        If hiscore <= 80 Then
                            .NormalOff = CShort(Int(Rnd() * 20) + 70)
                        ElseIf hiscore <= 90 Then
                            .NormalOff = CShort(Int(Rnd() * 30) + 40)
                        ElseIf hiscore <= 95 Then
                            .NormalOff = CShort(Int(Rnd() * 20) + 80)
                        ElseIf hiscore <= 100 Then
                            .NormalOff = CShort(Int(Rnd() * 20) + 20)
                        End If
                        ' Rounds NormalOff down to a multiple of 5. Example: 87 gives Int(17.4) *
                        ' 5 = 85. TransOff below is set so that the two add up to 100.
                        .NormalOff = CShort(Int(.NormalOff / 100 * 20) * 5)
                        ' OffFocus is 3 at 70%, 4 at 10%, 2 at 10%, 1 at 5% and 5 at 5%.
                        hiscore = CShort(Int(Rnd() * 100) + 1)
                        If hiscore <= 70 Then
                            .OffFocus = 3
                        ElseIf hiscore <= 80 Then
                            .OffFocus = 4
                        ElseIf hiscore <= 90 Then
                            .OffFocus = 2
                        ElseIf hiscore <= 95 Then
                            .OffFocus = 1
                        Else
                            .OffFocus = 5
                        End If
                        ' OffPace and PlayerPref are both drawn from 2 to 9.
                        .OffPace = CShort(Int(Rnd() * 8) + 2)
                        .PlayerPref = CShort(Int(Rnd() * 8) + 2)
                        ' FullCtD is 10 at 1%, 9 and 8 at 2% each, 7 and 6 at 5% each, 5 at 10%, 4
                        ' at 25%, 3 at 30%, 2 at 15% and 1 at 5%.
                        hiscore = CShort(Int(Rnd() * 100) + 1)
                        If hiscore <= 1 Then
                            .FullCtD = 10
                        ElseIf hiscore <= 3 Then
                            .FullCtD = 9
                        ElseIf hiscore <= 5 Then
                            .FullCtD = 8
                        ElseIf hiscore <= 10 Then
                            .FullCtD = 7
                        ElseIf hiscore <= 15 Then
                            .FullCtD = 6
                        ElseIf hiscore <= 25 Then
                            .FullCtD = 5
                        ElseIf hiscore <= 50 Then
                            .FullCtD = 4
                        ElseIf hiscore <= 80 Then
                            .FullCtD = 3
                        ElseIf hiscore <= 95 Then
                            .FullCtD = 2
                        Else
                            .FullCtD = 1
                        End If
                        For x = 1 To 100
                            ' All 100 protege entries are cleared. The value comes first and the
                            ' index second, the same order as SetCoachID and the skill setters.
                            .SetProteges(0, x)
                        Next
                        .IsProtege = False
                        .RecPoints = 0
                        .SecondTournAppear = 0
                        .SecondTournChamps = 0
                        .ThirdTournAppear = 0
                        .ThirdTournChamps = 0
                        ' default.dat supplies the name tables and stays open until the skills are
                        ' set.
                        mstDBREAL = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath + "\default.dat")
                        B8AAA = mstDBREAL.OpenRecordset("USFirstName")
                        ' Ids are drawn from 1 to the row count, so each name table's Id column
                        ' must run without gaps from 1. hiscore is a Short, so tables over 32,767
                        ' rows would overflow it.
                        namecount = B8AAA.RecordCount
                        B8AAA.Close()
                        ' Int(namecount * Rnd()) gives 0 to namecount - 1, and the + 1 shifts that
                        ' to 1 to namecount. Example: 500 rows give ids 1–500.
                        hiscore = CShort(Int(namecount * Rnd()) + 1)
                        ' An empty name gives a temporary QueryDef that isn't saved to
                        ' default.dat. The id is passed as a parameter.
                        nameQuery = mstDBREAL.CreateQueryDef("", "PARAMETERS pId Long; SELECT FirstName FROM USFirstName WHERE Id = pId")
                        nameQuery.Parameters("pId").Value = hiscore
                        B8AAA = nameQuery.OpenRecordset()
                        .SetFirstName(B8AAA.Fields("FirstName").Value)
                        B8AAA.Close()
                        B8AAA = mstDBREAL.OpenRecordset("USLastName")
                        namecount = B8AAA.RecordCount
                        B8AAA.Close()
                        ' The last name is drawn the same way, from the separate USLastName table.
                        hiscore = CShort(Int(namecount * Rnd()) + 1)
                        nameQuery = mstDBREAL.CreateQueryDef("", "PARAMETERS pId Long; SELECT LastName FROM USLastName WHERE Id = pId")
                        nameQuery.Parameters("pId").Value = hiscore
                        B8AAA = nameQuery.OpenRecordset()
                        .SetLastName(B8AAA.Fields("LastName").Value)
                        B8AAA.Close()
                        .SetCoachPassword("password")
                        ' The photo file is drawn from 1.jpg to 121.jpg.
                        hiscore = CShort(Int(Rnd() * 121) + 1)
                        .SetCoachPhoto(CStr(hiscore) + ".jpg")
                        ' Rotation is drawn from 2 to 9.
                        .Rotation = CShort(Int(Rnd() * 8) + 2)
                        .ScoutPoints = 0
                        .Sweet16s = 0
                        ' The new coach starts unattached, so only a later hire can place them on
                        ' a team.
                        .TeamID = 0
                        ' Temper is 10 at 1%, 9 at 3%, 8 at 6%, 7 at 10%, 6 and 5 at 20% each, 4
                        ' at 15%, 3 and 2 at 10% each, and 1 at 5%.
                        hiscore = CShort(Int(Rnd() * 100) + 1)
                        If hiscore <= 1 Then
                            .Temper = 10
                        ElseIf hiscore <= 4 Then
                            .Temper = 9
                        ElseIf hiscore <= 10 Then
                            .Temper = 8
                        ElseIf hiscore <= 20 Then
                            .Temper = 7
                        ElseIf hiscore <= 40 Then
                            .Temper = 6
                        ElseIf hiscore <= 60 Then
                            .Temper = 5
                        ElseIf hiscore <= 75 Then
                            .Temper = 4
                        ElseIf hiscore <= 85 Then
                            .Temper = 3
                        ElseIf hiscore <= 95 Then
                            .Temper = 2
                        Else
                            .Temper = 1
                        End If
                        .TransOff = 100 - .NormalOff
                        .TwentyWinSeasons = 0
                        ' Each current skill (slot 1) is 11–50% of the slot 2 value, with a floor
                        ' of 20 below. Example: slot 2 at 80 with a roll of 30 gives 24.
                        hiscore = CShort(Int(Rnd() * 40) + 11)
                        ' Skills are written to slot 1, and the slot 2 values are only read.
                        .SetDefSkill(CShort(Int(.GetDefSkill(2) * (hiscore / 100))), 1)
                        hiscore = CShort(Int(Rnd() * 40) + 11)
                        .SetDevPlayer(CShort(Int(.GetDevPlayer(2) * (hiscore / 100))), 1)
                        hiscore = CShort(Int(Rnd() * 40) + 11)
                        .SetOffSkill(CShort(Int(.GetOffSkill(2) * (hiscore / 100))), 1)
                        hiscore = CShort(Int(Rnd() * 40) + 11)
                        .SetRecruiting(CShort(Int(.GetRecruiting(2) * (hiscore / 100))), 1)
                        hiscore = CShort(Int(Rnd() * 40) + 11)
                        .SetScouting(CShort(Int(.GetScouting(2) * (hiscore / 100))), 1)
                        ' Each slot-1 skill is raised to at least 20, so TSC below starts at 100
                        ' or more.
                        If .GetDefSkill(1) < 20 Then
                            .SetDefSkill(20, 1)
                        End If
                        If .GetDevPlayer(1) < 20 Then
                            .SetDevPlayer(20, 1)
                        End If
                        If .GetOffSkill(1) < 20 Then
                            .SetOffSkill(20, 1)
                        End If
                        If .GetRecruiting(1) < 20 Then
                            .SetRecruiting(20, 1)
                        End If
                        If .GetScouting(1) < 20 Then
                            .SetScouting(20, 1)
                        End If
                        mstDBREAL.Close()

                        ' The reputation starts from the new skills. Example: all five skills at
                        ' the 20 floor give TSC 100, which makes CurrentRep 4 and HistoricalRep 4.
                        TSC = .GetOffSkill(1) + .GetDefSkill(1) + .GetRecruiting(1) + .GetScouting(1) + .GetDevPlayer(1)
                        .CurrentRep = Int(TSC / 500 * 20)
                        ' Example: TSC 300 falls in the 276–325 band and gives HistoricalRep 37.
                        ' Anything above 425 gives 70.
                        If TSC <= 150 Then
                            .HistoricalRep = 4
                        ElseIf TSC <= 200 Then
                            .HistoricalRep = 12
                        ElseIf TSC <= 275 Then
                            .HistoricalRep = 29
                        ElseIf TSC <= 325 Then
                            .HistoricalRep = 37
                        ElseIf TSC <= 375 Then
                            .HistoricalRep = 50
                        ElseIf TSC <= 425 Then
                            .HistoricalRep = 63
                        Else
                            .HistoricalRep = 70
                        End If
                        ' A fresh UniqueCID is issued so the retired record's ID isn't reused.
                        ' TotalCIDs must move with it.
                        .UniqueCID = League.TotalCIDs + 1
                        League.TotalCIDs = League.TotalCIDs + 1
                    End With
                End If
            ElseIf CoachList.Item(cnum).IsHuman = True And CoachList.Item(cnum).GetProteges(1) > 0 Then
                hasProteges = False
                ' Lineage entries are UniqueCIDs and are read in order, up to all 100 slots.
                For x = 1 To 100
                    If CoachList.Item(cnum).GetProteges(x) > 0 Then
                        For y = 1 To CoachList.Count
                            ' The match is made on UniqueCID, not CoachID, so an entry that points
                            ' at a coach recycled by a retirement won't match.
                            If CoachList.Item(y).UniqueCID = CoachList.Item(cnum).GetProteges(x) Then
                                ' The offer is made only when a listed coach is still flagged
                                ' IsProtege.
                                If CoachList.Item(y).IsProtege Then
                                    hasProteges = True
                                End If
                                ' Setting the loop variable to its last value makes this the final
                                ' pass, so the search ends at the first UniqueCID match.
                                y = CoachList.Count
                            End If
                        Next
                    Else
                        ' An empty entry ends the list, and setting x to 100 makes this the last
                        ' pass of the outer loop.
                        x = 100
                    End If
                Next
                ' The offer goes out at most once per human coach per run, however many lineage
                ' coaches qualify.
                If hasProteges = True Then
                    'player has proteges
                    'send the player an email
                    C8AA1 = My.Application.Info.DirectoryPath + "\saves\" + CoachList.Item(cnum).GetFirstName + " " + CoachList.Item(cnum).GetLastName + ".coa"
                    mstDBREAL = DAODBEngine_definst.OpenDatabase(C8AA1, True, False, ";pwd=tcbenter")
                    B8AAA = mstDBREAL.OpenRecordset("Emails")
                    B8AAA.AddNew()
                    B8AAA.Fields("From").Value = "DDS:CB2 Developer"
                    B8AAA.Fields("Subject").Value = "Lineage Option"
                    B8AAA.Fields("Message").Value = "Coach - you have the option of retiring now and taking over as one of your lineage coaches. If you wish to retire and promote a lineage coach to the head coaching position click 'retire' otherwise you can click 'continue' to continue as head coach."
                    B8AAA.Fields("Day").Value = 344
                    B8AAA.Fields("CoachID").Value = CoachList.Item(cnum).CoachID
                    ' ActionNeeded 1 marks a message that waits for the player to choose retire or
                    ' continue.
                    B8AAA.Fields("ActionNeeded").Value = 1
                    B8AAA.Fields("ActionTaken").Value = 0
                    B8AAA.Fields("Read").Value = 0
                    B8AAA.Fields("Player").Value = 0
                    ' TeamID records the coach's current team, which is 0 if they were fired or
                    ' released earlier in this run.
                    B8AAA.Fields("TeamID").Value = CoachList.Item(cnum).TeamID
                    B8AAA.Fields("Type").Value = "lineageoption"
                    B8AAA.Update()
                    B8AAA.Close()
                    mstDBREAL.Close()
                    ' The sound plays only when the coach receiving the offer is the one loaded.
                    If CoachList.Item(cnum).CoachID = League.CoachLoaded Then
                        PlayNonLoopSound(True, "\audio\interface\email.wav")
                    End If
                End If
            End If
        Next

    End Sub
End Class
