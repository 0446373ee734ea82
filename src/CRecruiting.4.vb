' Runs one recruiting step over the shared TeamList, RecruitList and CoachList data. For every
' team it applies its queued calls, game tapes, live scouting, hosted campus visits and home
' visits to each targeted recruit's per-team Interest, mostly by rolling 1..100 against a coach
' rating and then cutting visit gains for each want the school falls short of. From game day 100
' on it rebuilds each uncommitted recruit's ten-school list, which must come after the team loop
' because it reads the interests that loop just changed. Last, each human-owned team rolls again
' for every call-list recruit, and Recruit_Contact_Player handles each success. Visit results are
' written as rows in the Emails table of each human coach's .coa save file, and iIncrements and
' frmPopup.MoveBar advance once per team and once per recruit.
Partial Public Class CRecruiting

    ''' <summary>
    ''' Takes no arguments and returns nothing; everything it reads and changes is shared state,
    ''' including CoachFilePath, RecruitDb and RecruitRs, which are reassigned for every email
    ''' written. All randomness comes from VB's Rnd, so outcomes depend on the generator's state
    ''' when this is called.
    ''' </summary>
    Private Sub UpdateSchoolList()
        ' Set only during home visits: True when the team made a pitch (GetVisitPitch) and no
        ' other want slot in the judged list is higher than the pitched one, which earns +10
        ' instead of -5.
        Dim chk As Boolean
        ' x walks TeamList and later RecruitList; y walks the per-team action slots (50 calls, 10
        ' tapes, 3 live scouting, 3 hosting, 4 visits) and later team positions and top-ten ranks.
        Dim x, y As Short
        ' AAA and t are parallel arrays (indices 0..352, only 1 upward used) holding, for one
        ' recruit, the TeamID and interest value of each team with positive interest; BBB counts
        ' the filled entries and n is the swap temporary.
        Dim AAA(352) As Short
        Dim BBB, n As Short
        Dim t(352) As Short
        ' ttt1 builds up the interest change of a single hosted or home visit before it is added
        ' to the recruit; ttt2 holds the value of the want slot that a home-visit pitch targeted.
        Dim ttt1, ttt2 As Short
        ' i holds the 1..100 percentile roll that is compared against coach ratings.
        Dim i As Short
        ' x1 and x2 are inner counters over the six want slots, the ten top-school ranks and the
        ' sort passes.
        Dim x1, x2 As Short
        ' Phase one: every team, human or computer, has all of its queued actions applied before
        ' any ten-school list is rebuilt.
        For x = 1 To TeamList.Count
            With TeamList.Item(x)
                ' Each of the 50 call-list slots holds a RecruitList index, 0 meaning empty; a
                ' call only counts when the team also has an assigned coach, whose recruiting
                ' rating drives the roll.
                For y = 1 To 50 'Updates the recruits interest by calling them
                    ' VB's And does not short-circuit, so GetCoachID is evaluated even for empty
                    ' slots; both parts must hold before the recruit is touched.
                    If .GetCallList(y) > 0 And .GetCoachID(.GetAssignedCoach(1)) > 0 Then
                        ' Inside this block the bare dot refers to the called recruit, so team
                        ' values must be reached through TeamList.Item(x) in full.
                        With RecruitList.Item(.GetCallList(y))
                            ' Int(Rnd()*100) is 0..99, so i is 1..100 and a coach with recruiting
                            ' rating R succeeds R percent of the time.
                            i = CShort(Int(Rnd() * 100) + 1)
                            ' On a successful roll, a recruit who already has positive interest
                            ' gains +2 when interest is 5 or more and +1 when it is 1..4.
                            If i <= CoachList.Item(TeamList.Item(x).GetCoachID(TeamList.Item(x).GetAssignedCoach(1))).GetRecruiting(1) Then
                                If .Interest(TeamList.Item(x).TeamID) > 0 Then
                                    If .Interest(TeamList.Item(x).TeamID) >= 5 Then
                                        .Interest(TeamList.Item(x).TeamID) = .Interest(TeamList.Item(x).TeamID) + 2
                                    Else
                                        .Interest(TeamList.Item(x).TeamID) = .Interest(TeamList.Item(x).TeamID) + 1
                                    End If
                                Else 'lower chance of sparking interest on a recruit before he's called
                                    ' A recruit with interest 0 or less needs the same roll to
                                    ' fall within a third of the school's combined prestige and
                                    ' also within half the coach's rating. Example: rating 60 and
                                    ' prestige 50+40=90 give limits 30 and 30, so a roll of 25
                                    ' adds 1, but a roll of 40 adds nothing even though it passed
                                    ' the rating check.
                                    If i <= Int((TeamList.Item(x).CurrentPrestige + TeamList.Item(x).HistoricalPrestige) / 3) Then
                                        If i <= Int(CoachList.Item(TeamList.Item(x).GetCoachID(TeamList.Item(x).GetAssignedCoach(1))).GetRecruiting(1) / 2) Then
                                            .Interest(TeamList.Item(x).TeamID) = .Interest(TeamList.Item(x).TeamID) + 1
                                        End If
                                    End If
                                End If
                            Else
                                ' On a failed roll only a recruit above 5 still gains 1, so
                                ' established interest keeps creeping up while weaker interest
                                ' stays put.
                                If .Interest(TeamList.Item(x).TeamID) > 5 Then
                                    .Interest(TeamList.Item(x).TeamID) = .Interest(TeamList.Item(x).TeamID) + 1
                                End If
                            End If
                            ' PointsSpent for this team rises by 2 for every call made, whether or
                            ' not the roll succeeded.
                            .PointsSpent(TeamList.Item(x).TeamID) = .PointsSpent(TeamList.Item(x).TeamID) + 2
                        End With
                    End If
                Next y
                ' Each non-empty game-tape slot rates the recruit for this team through
                ' RateRecruit, with its third argument False, and does not change Interest here.
                For y = 1 To 10 'Updates the recruits interest by gametape
                    If .GetGameTapes(y) > 0 And .GetCoachID(.GetAssignedCoach(1)) > 0 Then
                        Call RateRecruit(.TeamID, .GetGameTapes(y), False)
                        If .HumanOwned Then
                            ' Only human-owned teams get this second roll, against the assigned
                            ' coach's scouting rating; a failed roll skips NoteScouting, although
                            ' RateRecruit has already run.
                            i = Int(Rnd() * 100) + 1
                            If i <= CoachList.Item(.GetCoachID(.GetAssignedCoach(1))).GetScouting(1) Then
                                Call NoteScouting(.TeamID, .GetGameTapes(y))
                            End If
                        End If
                    End If
                Next y
                ' Live scouting always rates the recruit, then adds 1 interest if this team
                ' appears anywhere in the recruit's current ten-school list.
                For y = 1 To 3 'Updates the recruits interest by scout live
                    If .GetScoutLive(y) > 0 And .GetCoachID(.GetAssignedCoach(1)) > 0 Then
                        Call RateRecruit(.TeamID, .GetScoutLive(y), False)
                        For x1 = 1 To 10
                            ' GetPlayerTop returns a TeamID, so the comparison is against .TeamID
                            ' and not the list position x.
                            If RecruitList.Item(.GetScoutLive(y)).GetPlayerTop(x1) = .TeamID Then
                                RecruitList.Item(.GetScoutLive(y)).Interest(.TeamID) = RecruitList.Item(.GetScoutLive(y)).Interest(.TeamID) + 1
                                ' Setting x1 to 10 on a match makes Next step it past the bound,
                                ' so the +1 is applied at most once per live-scouting slot.
                                x1 = 10
                            End If
                        Next x1
                        ' Unlike game tapes, live scouting calls NoteScouting for a human team
                        ' without any scouting roll.
                        If .HumanOwned Then
                            Call NoteScouting(.TeamID, .GetScoutLive(y))
                        End If
                    End If
                Next y
                ' Hosted campus visits: a base amount is rolled, raised by facilities, cut for
                ' each unmet want, floored at -5 and then added to the recruit's interest for this
                ' team.
                For y = 1 To 3 'Updates the recruits interest by hosting
                    If .GetHosting(y) > 0 And .GetCoachID(.GetAssignedCoach(1)) > 0 Then
                        ' The roll against the assigned coach's recruiting rating decides which
                        ' base table below applies.
                        i = CShort(Int(Rnd() * 100) + 1)
                        ' Success ranges: interest 10 or more gives 30..44, 3..9 gives 15..29,
                        ' below 3 gives 1..10 (Int(Rnd()*15) is 0..14).
                        If i <= CoachList.Item(.GetCoachID(.GetAssignedCoach(1))).GetRecruiting(1) Then
                            If RecruitList.Item(.GetHosting(y)).Interest(.TeamID) >= 10 Then
                                ttt1 = CShort(Int(Rnd() * 15) + 30)
                            ElseIf RecruitList.Item(.GetHosting(y)).Interest(.TeamID) >= 3 Then
                                ttt1 = CShort(Int(Rnd() * 15) + 15)
                            Else
                                ttt1 = CShort(Int(Rnd() * 10) + 1)
                            End If
                        Else
                            ' Failure ranges: interest 10 or more gives 10..24, 3..9 gives 5..24,
                            ' below 3 gives 1..5.
                            If RecruitList.Item(.GetHosting(y)).Interest(.TeamID) >= 10 Then
                                ttt1 = CShort(Int(Rnd() * 15) + 10)
                            ElseIf RecruitList.Item(.GetHosting(y)).Interest(.TeamID) >= 3 Then
                                ttt1 = CShort(Int(Rnd() * 20) + 5)
                            Else
                                ttt1 = CShort(Int(Rnd() * 5) + 1)
                            End If
                        End If 'End Skill Check
                        ' The facilities bonus scales Facilities/12 by 8, 4 or 2 depending on
                        ' whether interest is above 5, 1..5, or 0 or less, and truncates. Example:
                        ' Facilities 9 gives +6, +3 or +1.
                        If RecruitList.Item(.GetHosting(y)).Interest(.TeamID) > 5 Then
                            ttt1 = CShort(ttt1 + Int((.Facilities / 12) * 8))
                        ElseIf RecruitList.Item(.GetHosting(y)).Interest(.TeamID) > 0 Then
                            ttt1 = CShort(ttt1 + Int((.Facilities / 12) * 4))
                        Else
                            ttt1 = CShort(ttt1 + Int((.Facilities / 12) * 2))
                        End If
                        ' Each player-want slot rated 8 or more applies the strict thresholds and
                        ' a slot rated 6..7 the milder ones; wants of 5 or less cost nothing, and
                        ' slots 3 and 5 are never checked for a hosted visit.
                        For x1 = 1 To 6
                            ' Strict case: slot 1 costs 5 per academics point under 10, slot 2
                            ' costs 2 per combined-prestige point under 70, slot 4 costs 10 on the
                            ' depth-chart test, and slot 6 costs 1 per conference-prestige point
                            ' under 70.
                            If RecruitList.Item(.GetHosting(y)).GetPlayerWants(x1) >= 8 Then
                                If x1 = 1 Then
                                    If .Academics < 10 Then
                                        ' Example: academics 6 against a want of 8 or more costs
                                        ' 5*(10-6)=20.
                                        ttt1 = CShort(ttt1 - (5 * (10 - .Academics)))
                                    End If
                                ElseIf x1 = 2 Then
                                    If (.CurrentPrestige + .HistoricalPrestige) < 70 Then
                                        ' Example: prestige 30+25=55 against a strict want costs
                                        ' 2*(70-55)=30.
                                        ttt1 = CShort(ttt1 - Int(2 * (70 - (.CurrentPrestige + .HistoricalPrestige))))
                                    End If
                                ElseIf x1 = 4 Then
                                    ' The team must have more than 6 players before depth-chart
                                    ' position 6 is read; the check costs 10 when that player's
                                    ' CreditsPot beats the recruit's.
                                    If .NumPlayers > 6 Then
                                        If PlayerList.Item(.GetDepthChart(6)).CreditsPot > RecruitList.Item(.GetHosting(y)).CreditsPot Then
                                            ttt1 = CShort(ttt1 - 10)
                                        End If
                                    End If
                                ElseIf x1 = 6 Then
                                    If ConferenceList.Item(.ConferenceID).Prestige < 70 Then
                                        ttt1 = CShort(ttt1 - Int(70 - ConferenceList.Item(.ConferenceID).Prestige))
                                    End If
                                End If
                            ElseIf RecruitList.Item(.GetHosting(y)).GetPlayerWants(x1) >= 6 Then
                                If x1 = 1 Then
                                    If .Academics < 7 Then
                                        ttt1 = CShort(ttt1 - (5 * (7 - .Academics)))
                                    End If
                                ElseIf x1 = 2 Then
                                    If (.CurrentPrestige + .HistoricalPrestige) < 50 Then
                                        ttt1 = CShort(ttt1 - Int(2 * (50 - (.CurrentPrestige + .HistoricalPrestige))))
                                    End If
                                ElseIf x1 = 4 Then
                                    If .NumPlayers > 8 Then
                                        If PlayerList.Item(.GetDepthChart(8)).CreditsPot > RecruitList.Item(.GetHosting(y)).CreditsPot Then
                                            ttt1 = CShort(ttt1 - 10)
                                        End If
                                    End If
                                ElseIf x1 = 6 Then
                                    If ConferenceList.Item(.ConferenceID).Prestige < 50 Then
                                        ttt1 = CShort(ttt1 - Int(50 - ConferenceList.Item(.ConferenceID).Prestige))
                                    End If
                                End If
                            End If
                        Next x1
                        ' The floor means a hosted visit can lower interest by at most 5 however
                        ' many wants go unmet. Example: base 12, facilities +3 and a prestige
                        ' penalty of 40 give -25, which is clamped to -5.
                        If ttt1 < -5 Then ttt1 = -5
                        ' Interest is added to, not replaced, so repeated visits accumulate.
                        RecruitList.Item(.GetHosting(y)).Interest(.TeamID) = RecruitList.Item(.GetHosting(y)).Interest(.TeamID) + ttt1
                        ' Visited is flagged for this team whatever the outcome, and the assigned
                        ' coach's RecPoints rises by 1 per hosted visit.
                        RecruitList.Item(.GetHosting(y)).Visited(.TeamID) = True
                        CoachList.Item(.GetCoachID(.GetAssignedCoach(1))).RecPoints = CoachList.Item(.GetCoachID(.GetAssignedCoach(1))).RecPoints + 1
                        ' For human-owned teams the result is mailed to the slot-1 coach when that
                        ' coach exists and is human, and separately to the assigned coach when
                        ' that coach is human.
                        If .HumanOwned Then
                            If .GetCoachID(1) > 0 AndAlso CoachList.Item(.GetCoachID(1)).IsHuman Then
                                ' The save-file path is the coach's first and last name with a
                                ' .coa extension under the saves folder next to the application;
                                ' the database is opened with a password connect string for this
                                ' one insert.
                                CoachFilePath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(.GetCoachID(1)).GetFirstName & " " & CoachList.Item(.GetCoachID(1)).GetLastName & ".coa"
                                ' RecruitDb and RecruitRs are shared fields reused for every
                                ' email, so each open here is paired with the Close calls further
                                ' down before the next email reuses them.
                                RecruitDb = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
                                RecruitRs = RecruitDb.OpenRecordset("Emails")
                                RecruitRs.AddNew()
                                ' The row is attributed to the recruit by first and last name.
                                RecruitRs.Fields("From").Value = RecruitList.Item(.GetHosting(y)).GetFirstName & " " & RecruitList.Item(.GetHosting(y)).GetLastName
                                RecruitRs.Fields("Subject").Value = "My Visit"
                                ' The message tier follows the final ttt1: 40 or more, 20..39,
                                ' 10..19, 0..9, and negative, which after the floor can only be
                                ' -5..-1.
                                If ttt1 >= 40 Then
                                    RecruitRs.Fields("Message").Value = "Coach - I just wanted to let you know that I had an awesome time on my visit. I could definitely see myself on that campus. Talk to you soon."
                                ElseIf ttt1 >= 20 Then
                                    RecruitRs.Fields("Message").Value = "Coach - I just wanted to let you know that I enjoyed my visit. Your staff and players showed me a good time and you got a nice program going there. Talk to you soon."
                                ElseIf ttt1 >= 10 Then
                                    RecruitRs.Fields("Message").Value = "Coach - I just wanted to let you know that it was a cool visit. I like the campus and the people - it will be tough for me to make up my mind but I'll let you know when I do."
                                ElseIf ttt1 >= 0 Then
                                    RecruitRs.Fields("Message").Value = "Coach - I just wanted to let you know that I appreciate the time your staff gave me on my visit. I've got some more schools to check out before I make my decision though."
                                ElseIf ttt1 < 0 Then
                                    RecruitRs.Fields("Message").Value = "Coach - I just wanted to let you know that I didn't think the visit was worthwhile. Nothing personal but I think I'll look around some more before I make a decision."
                                End If
                                ' Each email row is stamped with the current game day and the
                                ' receiving coach's CoachID and TeamID, has its action, read and
                                ' player flags set to 0, and uses Type to mark the kind of visit.
                                RecruitRs.Fields("Day").Value = League.GameDate
                                RecruitRs.Fields("CoachID").Value = CoachList.Item(.GetCoachID(1)).CoachID
                                RecruitRs.Fields("ActionNeeded").Value = 0
                                RecruitRs.Fields("ActionTaken").Value = 0
                                RecruitRs.Fields("Read").Value = 0
                                RecruitRs.Fields("Player").Value = 0
                                RecruitRs.Fields("TeamID").Value = CoachList.Item(.GetCoachID(1)).TeamID
                                RecruitRs.Fields("Type").Value = "campusvisit"
                                ' Update commits the row started by AddNew; the recordset is
                                ' closed first and then the database.
                                RecruitRs.Update(1, False)
                                RecruitRs.Close()
                                RecruitDb.Close()
                                ' The notification sound plays only when the receiving coach is
                                ' the one currently loaded.
                                If CoachList.Item(.GetCoachID(1)).CoachID = League.CoachLoaded Then Call PlayNonLoopSound(True, "\audio\interface\email.wav")
                            End If
                            ' No CoachID > 0 test is needed here because the enclosing slot
                            ' condition already required GetCoachID(GetAssignedCoach(1)) > 0.
                            If CoachList.Item(.GetCoachID(.GetAssignedCoach(1))).IsHuman Then
                                ' This is the same record as above, addressed to the assigned
                                ' coach's save file and IDs.
                                CoachFilePath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(.GetCoachID(.GetAssignedCoach(1))).GetFirstName & " " & CoachList.Item(.GetCoachID(.GetAssignedCoach(1))).GetLastName & ".coa"
                                RecruitDb = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
                                RecruitRs = RecruitDb.OpenRecordset("Emails")
                                RecruitRs.AddNew()
                                RecruitRs.Fields("From").Value = RecruitList.Item(.GetHosting(y)).GetFirstName & " " & RecruitList.Item(.GetHosting(y)).GetLastName
                                RecruitRs.Fields("Subject").Value = "My Visit"
                                If ttt1 >= 40 Then
                                    RecruitRs.Fields("Message").Value = "Coach - I just wanted to let you know that I had an awesome time on my visit. I could definitely see myself on that campus. Talk to you soon."
                                ElseIf ttt1 >= 20 Then
                                    RecruitRs.Fields("Message").Value = "Coach - I just wanted to let you know that I enjoyed my visit. Your staff and players showed me a good time and you got a nice program going there. Talk to you soon."
                                ElseIf ttt1 >= 10 Then
                                    RecruitRs.Fields("Message").Value = "Coach - I just wanted to let you know that it was a cool visit. I like the campus and the people - it will be tough for me to make up my mind but I'll let you know when I do."
                                ElseIf ttt1 >= 0 Then
                                    RecruitRs.Fields("Message").Value = "Coach - I just wanted to let you know that I appreciate the time your staff gave me on my visit. I've got some more schools to check out before I make my decision though."
                                ElseIf ttt1 < 0 Then
                                    RecruitRs.Fields("Message").Value = "Coach - I just wanted to let you know that I didn't think the visit was worthwhile. Nothing personal but I think I'll look around some more before I make a decision."
                                End If
                                RecruitRs.Fields("Day").Value = League.GameDate
                                RecruitRs.Fields("CoachID").Value = CoachList.Item(.GetCoachID(.GetAssignedCoach(1))).CoachID
                                RecruitRs.Fields("ActionNeeded").Value = 0
                                RecruitRs.Fields("ActionTaken").Value = 0
                                RecruitRs.Fields("Read").Value = 0
                                RecruitRs.Fields("Player").Value = 0
                                RecruitRs.Fields("TeamID").Value = CoachList.Item(.GetCoachID(.GetAssignedCoach(1))).TeamID
                                RecruitRs.Fields("Type").Value = "campusvisit"
                                RecruitRs.Update(1, False)
                                RecruitRs.Close()
                                RecruitDb.Close()
                                If CoachList.Item(.GetCoachID(.GetAssignedCoach(1))).CoachID = League.CoachLoaded Then Call PlayNonLoopSound(True, "\audio\interface\email.wav")
                            End If
                        End If
                    End If
                Next y
                ' Home visits are driven by the slot-1 coach rather than the assigned one: that
                ' coach's recruiting rating is rolled and that coach's Discipline and Temper are
                ' judged.
                For y = 1 To 4 'Updates the recruits interest by recruit visits
                    If .GetVisiting(y) > 0 And .GetCoachID(1) > 0 Then
                        ' Success ranges: interest above 5 gives 50..64, 1..5 gives 40..54, 0 or
                        ' less gives 15..29.
                        i = CShort(Int(Rnd() * 100) + 1)
                        If i <= CoachList.Item(.GetCoachID(1)).GetRecruiting(1) Then
                            If RecruitList.Item(.GetVisiting(y)).Interest(.TeamID) > 5 Then
                                ttt1 = CShort(Int(Rnd() * 15) + 50)
                            ElseIf RecruitList.Item(.GetVisiting(y)).Interest(.TeamID) > 0 Then
                                ttt1 = CShort(Int(Rnd() * 15) + 40)
                            Else
                                ttt1 = CShort(Int(Rnd() * 15) + 15)
                            End If
                        Else
                            ' Failure ranges: interest above 5 gives 15..34, 1..5 gives 10..29, 0
                            ' or less gives 1..15.
                            If RecruitList.Item(.GetVisiting(y)).Interest(.TeamID) > 5 Then
                                ttt1 = CShort(Int(Rnd() * 20) + 15)
                            ElseIf RecruitList.Item(.GetVisiting(y)).Interest(.TeamID) > 0 Then
                                ttt1 = CShort(Int(Rnd() * 20) + 10)
                            Else
                                ttt1 = CShort(Int(Rnd() * 15) + 1)
                            End If
                        End If
                        ' ParentInfluence picks whose wants are judged. A value of 4 applies the
                        ' parents' wants and then the player's, 5 applies only the parents', and
                        ' any other value applies only the player's. Each matching parent school
                        ' adds 3, 5 or 1 respectively.
                        If RecruitList.Item(.GetVisiting(y)).ParentInfluence = 4 Then
                            For x1 = 1 To 6
                                ' Home-visit penalties are harsher than hosting: 10 per academics
                                ' point short, 2 per prestige point, 20 per Discipline point below
                                ' 4 (strict) or 3 (moderate), 20 on the depth-chart test, and 1
                                ' per conference-prestige point.
                                If RecruitList.Item(.GetVisiting(y)).GetParentWants(x1) >= 8 Then
                                    If x1 = 1 Then
                                        If .Academics < 10 Then
                                            ttt1 = CShort(ttt1 - (10 * (10 - .Academics)))
                                        End If
                                    ElseIf x1 = 2 Then
                                        If (.CurrentPrestige + .HistoricalPrestige) < 70 Then
                                            ttt1 = CShort(ttt1 - (2 * (70 - (.CurrentPrestige + .HistoricalPrestige))))
                                        End If
                                    ElseIf x1 = 3 Then
                                        If CoachList.Item(.GetCoachID(1)).Discipline < 4 Then
                                            ' Slot 3 is judged only on home visits. Example:
                                            ' Discipline 1 against a strict want costs
                                            ' 20*(4-1)=60, nearly the whole top success roll of
                                            ' 64.
                                            ttt1 = CShort(ttt1 - (20 * (4 - CoachList.Item(.GetCoachID(1)).Discipline)))
                                        End If
                                    ElseIf x1 = 4 Then
                                        If .NumPlayers > 6 Then
                                            If PlayerList.Item(.GetDepthChart(6)).CreditsPot > RecruitList.Item(.GetVisiting(y)).CreditsPot Then
                                                ttt1 = CShort(ttt1 - 20)
                                            End If
                                        End If
                                    ElseIf x1 = 6 Then
                                        If ConferenceList.Item(.ConferenceID).Prestige < 70 Then
                                            ttt1 = CShort(ttt1 - Int(70 - ConferenceList.Item(.ConferenceID).Prestige))
                                        End If
                                    End If
                                ElseIf RecruitList.Item(.GetVisiting(y)).GetParentWants(x1) >= 6 Then
                                    If x1 = 1 Then
                                        If .Academics < 7 Then
                                            ttt1 = CShort(ttt1 - (10 * (7 - .Academics)))
                                        End If
                                    ElseIf x1 = 2 Then
                                        If (.CurrentPrestige + .HistoricalPrestige) < 50 Then
                                            ttt1 = CShort(ttt1 - (2 * (50 - (.CurrentPrestige + .HistoricalPrestige))))
                                        End If
                                    ElseIf x1 = 3 Then
                                        If CoachList.Item(.GetCoachID(1)).Discipline < 3 Then
                                            ttt1 = CShort(ttt1 - (20 * (3 - CoachList.Item(.GetCoachID(1)).Discipline)))
                                        End If
                                    ElseIf x1 = 4 Then
                                        If .NumPlayers > 8 Then
                                            If PlayerList.Item(.GetDepthChart(8)).CreditsPot > RecruitList.Item(.GetVisiting(y)).CreditsPot Then
                                                ttt1 = CShort(ttt1 - 20)
                                            End If
                                        End If
                                    ElseIf x1 = 6 Then
                                        If ConferenceList.Item(.ConferenceID).Prestige < 50 Then
                                            ttt1 = CShort(ttt1 - Int(50 - ConferenceList.Item(.ConferenceID).Prestige))
                                        End If
                                    End If
                                ElseIf RecruitList.Item(.GetVisiting(y)).GetParentWants(x1) <= 2 Then
                                    If x1 = 3 Then
                                        If CoachList.Item(.GetCoachID(1)).Discipline > 3 Then
                                            ttt1 = CShort(ttt1 - (20 * (CoachList.Item(.GetCoachID(1)).Discipline - 3)))
                                        ElseIf CoachList.Item(.GetCoachID(1)).Temper > 7 Then
                                            ttt1 = CShort(ttt1 - (20 * (CoachList.Item(.GetCoachID(1)).Temper - 7)))
                                        End If
                                    End If
                                End If
                            Next x1
                            'Parent School
                            If RecruitList.Item(.GetVisiting(y)).GetParentsSchools(1) = .TeamID Then ttt1 = CShort(ttt1 + 3)
                            ' Each of the two parent-school slots that equals this TeamID adds 3,
                            ' so a school listed in both slots gets +6.
                            If RecruitList.Item(.GetVisiting(y)).GetParentsSchools(2) = .TeamID Then ttt1 = CShort(ttt1 + 3)
                            ' With ParentInfluence 4 the player's own wants are applied next with
                            ' the same penalties, so a shortfall that both player and parents care
                            ' about is charged twice.
                            For x1 = 1 To 6
                                If RecruitList.Item(.GetVisiting(y)).GetPlayerWants(x1) >= 8 Then
                                    If x1 = 1 Then
                                        If .Academics < 10 Then
                                            ttt1 = CShort(ttt1 - (10 * (10 - .Academics)))
                                        End If
                                    ElseIf x1 = 2 Then
                                        If (.CurrentPrestige + .HistoricalPrestige) < 70 Then
                                            ttt1 = CShort(ttt1 - (2 * (70 - (.CurrentPrestige + .HistoricalPrestige))))
                                        End If
                                    ElseIf x1 = 3 Then
                                        If CoachList.Item(.GetCoachID(1)).Discipline < 4 Then
                                            ttt1 = CShort(ttt1 - (20 * (4 - CoachList.Item(.GetCoachID(1)).Discipline)))
                                        End If
                                    ElseIf x1 = 4 Then
                                        If .NumPlayers > 6 Then
                                            If PlayerList.Item(.GetDepthChart(6)).CreditsPot > RecruitList.Item(.GetVisiting(y)).CreditsPot Then
                                                ttt1 = CShort(ttt1 - 20)
                                            End If
                                        End If
                                    ElseIf x1 = 6 Then
                                        If ConferenceList.Item(.ConferenceID).Prestige < 70 Then
                                            ttt1 = CShort(ttt1 - Int(70 - ConferenceList.Item(.ConferenceID).Prestige))
                                        End If
                                    End If
                                ElseIf RecruitList.Item(.GetVisiting(y)).GetPlayerWants(x1) >= 6 Then
                                    If x1 = 1 Then
                                        If .Academics < 7 Then
                                            ttt1 = CShort(ttt1 - (10 * (7 - .Academics)))
                                        End If
                                    ElseIf x1 = 2 Then
                                        If (.CurrentPrestige + .HistoricalPrestige) < 50 Then
                                            ttt1 = CShort(ttt1 - (2 * (50 - (.CurrentPrestige + .HistoricalPrestige))))
                                        End If
                                    ElseIf x1 = 3 Then
                                        If CoachList.Item(.GetCoachID(1)).Discipline < 3 Then
                                            ttt1 = CShort(ttt1 - (20 * (3 - CoachList.Item(.GetCoachID(1)).Discipline)))
                                        End If
                                    ElseIf x1 = 4 Then
                                        If .NumPlayers > 8 Then
                                            If PlayerList.Item(.GetDepthChart(8)).CreditsPot > RecruitList.Item(.GetVisiting(y)).CreditsPot Then
                                                ttt1 = CShort(ttt1 - 20)
                                            End If
                                        End If
                                    ElseIf x1 = 6 Then
                                        If ConferenceList.Item(.ConferenceID).Prestige < 50 Then
                                            ttt1 = CShort(ttt1 - Int(50 - ConferenceList.Item(.ConferenceID).Prestige))
                                        End If
                                    End If
                                ElseIf RecruitList.Item(.GetVisiting(y)).GetPlayerWants(x1) <= 2 Then
                                    If x1 = 3 Then
                                        If CoachList.Item(.GetCoachID(1)).Discipline > 3 Then
                                            ttt1 = CShort(ttt1 - (20 * (CoachList.Item(.GetCoachID(1)).Discipline - 3)))
                                        ElseIf CoachList.Item(.GetCoachID(1)).Temper > 7 Then
                                            ttt1 = CShort(ttt1 - (20 * (CoachList.Item(.GetCoachID(1)).Temper - 7)))
                                        End If
                                    End If
                                End If
                            Next x1
                        ElseIf RecruitList.Item(.GetVisiting(y)).ParentInfluence = 5 Then
                            ' ParentInfluence 5 judges only the parents' wants; the player's wants
                            ' are not consulted here.
                            For x1 = 1 To 6
                                If RecruitList.Item(.GetVisiting(y)).GetParentWants(x1) >= 8 Then
                                    If x1 = 1 Then
                                        If .Academics < 10 Then
                                            ttt1 = CShort(ttt1 - (10 * (10 - .Academics)))
                                        End If
                                    ElseIf x1 = 2 Then
                                        If (.CurrentPrestige + .HistoricalPrestige) < 70 Then
                                            ttt1 = CShort(ttt1 - (2 * (70 - (.CurrentPrestige + .HistoricalPrestige))))
                                        End If
                                    ElseIf x1 = 3 Then
                                        If CoachList.Item(.GetCoachID(1)).Discipline < 4 Then
                                            ttt1 = CShort(ttt1 - (20 * (4 - CoachList.Item(.GetCoachID(1)).Discipline)))
                                        End If
                                    ElseIf x1 = 4 Then
                                        If .NumPlayers > 6 Then
                                            If PlayerList.Item(.GetDepthChart(6)).CreditsPot > RecruitList.Item(.GetVisiting(y)).CreditsPot Then
                                                ttt1 = CShort(ttt1 - 20)
                                            End If
                                        End If
                                    ElseIf x1 = 6 Then
                                        If ConferenceList.Item(.ConferenceID).Prestige < 70 Then
                                            ttt1 = CShort(ttt1 - Int(70 - ConferenceList.Item(.ConferenceID).Prestige))
                                        End If
                                    End If
                                ElseIf RecruitList.Item(.GetVisiting(y)).GetParentWants(x1) >= 6 Then
                                    If x1 = 1 Then
                                        If .Academics < 7 Then
                                            ttt1 = CShort(ttt1 - (10 * (7 - .Academics)))
                                        End If
                                    ElseIf x1 = 2 Then
                                        If (.CurrentPrestige + .HistoricalPrestige) < 50 Then
                                            ttt1 = CShort(ttt1 - (2 * (50 - (.CurrentPrestige + .HistoricalPrestige))))
                                        End If
                                    ElseIf x1 = 3 Then
                                        If CoachList.Item(.GetCoachID(1)).Discipline < 3 Then
                                            ttt1 = CShort(ttt1 - (20 * (3 - CoachList.Item(.GetCoachID(1)).Discipline)))
                                        End If
                                    ElseIf x1 = 4 Then
                                        If .NumPlayers > 8 Then
                                            If PlayerList.Item(.GetDepthChart(8)).CreditsPot > RecruitList.Item(.GetVisiting(y)).CreditsPot Then
                                                ttt1 = CShort(ttt1 - 20)
                                            End If
                                        End If
                                    ElseIf x1 = 6 Then
                                        If ConferenceList.Item(.ConferenceID).Prestige < 50 Then
                                            ttt1 = CShort(ttt1 - Int(50 - ConferenceList.Item(.ConferenceID).Prestige))
                                        End If
                                    End If
                                ElseIf RecruitList.Item(.GetVisiting(y)).GetParentWants(x1) <= 2 Then
                                    If x1 = 3 Then
                                        If CoachList.Item(.GetCoachID(1)).Discipline > 3 Then
                                            ttt1 = CShort(ttt1 - (20 * (CoachList.Item(.GetCoachID(1)).Discipline - 3)))
                                        ElseIf CoachList.Item(.GetCoachID(1)).Temper > 7 Then
                                            ttt1 = CShort(ttt1 - (20 * (CoachList.Item(.GetCoachID(1)).Temper - 7)))
                                        End If
                                    End If
                                End If
                            Next x1
                            'Parent School
                            If RecruitList.Item(.GetVisiting(y)).GetParentsSchools(1) = .TeamID Then ttt1 = CShort(ttt1 + 5)
                            ' Parent schools count +5 each in this branch, the largest bonus of
                            ' the three branches.
                            If RecruitList.Item(.GetVisiting(y)).GetParentsSchools(2) = .TeamID Then ttt1 = CShort(ttt1 + 5)
                        Else
                            ' Any other ParentInfluence judges only the player's wants, and a
                            ' parent school adds just 1.
                            For x1 = 1 To 6
                                If RecruitList.Item(.GetVisiting(y)).GetPlayerWants(x1) >= 8 Then
                                    If x1 = 1 Then
                                        If .Academics < 10 Then
                                            ttt1 = CShort(ttt1 - (10 * (10 - .Academics)))
                                        End If
                                    ElseIf x1 = 2 Then
                                        If (.CurrentPrestige + .HistoricalPrestige) < 70 Then
                                            ttt1 = CShort(ttt1 - (2 * (70 - (.CurrentPrestige + .HistoricalPrestige))))
                                        End If
                                    ElseIf x1 = 3 Then
                                        If CoachList.Item(.GetCoachID(1)).Discipline < 4 Then
                                            ttt1 = CShort(ttt1 - (20 * (4 - CoachList.Item(.GetCoachID(1)).Discipline)))
                                        End If
                                    ElseIf x1 = 4 Then
                                        If .NumPlayers > 6 Then
                                            If PlayerList.Item(.GetDepthChart(6)).CreditsPot > RecruitList.Item(.GetVisiting(y)).CreditsPot Then
                                                ttt1 = CShort(ttt1 - 20)
                                            End If
                                        End If
                                    ElseIf x1 = 6 Then
                                        If ConferenceList.Item(.ConferenceID).Prestige < 70 Then
                                            ttt1 = CShort(ttt1 - Int(70 - ConferenceList.Item(.ConferenceID).Prestige))
                                        End If
                                    End If
                                ElseIf RecruitList.Item(.GetVisiting(y)).GetPlayerWants(x1) >= 6 Then
                                    If x1 = 1 Then
                                        If .Academics < 7 Then
                                            ttt1 = CShort(ttt1 - (10 * (7 - .Academics)))
                                        End If
                                    ElseIf x1 = 2 Then
                                        If (.CurrentPrestige + .HistoricalPrestige) < 50 Then
                                            ttt1 = CShort(ttt1 - (2 * (50 - (.CurrentPrestige + .HistoricalPrestige))))
                                        End If
                                    ElseIf x1 = 3 Then
                                        If CoachList.Item(.GetCoachID(1)).Discipline < 3 Then
                                            ttt1 = CShort(ttt1 - (20 * (3 - CoachList.Item(.GetCoachID(1)).Discipline)))
                                        End If
                                    ElseIf x1 = 4 Then
                                        If .NumPlayers > 8 Then
                                            If PlayerList.Item(.GetDepthChart(8)).CreditsPot > RecruitList.Item(.GetVisiting(y)).CreditsPot Then
                                                ttt1 = CShort(ttt1 - 20)
                                            End If
                                        End If
                                    ElseIf x1 = 6 Then
                                        If ConferenceList.Item(.ConferenceID).Prestige < 50 Then
                                            ttt1 = CShort(ttt1 - Int(50 - ConferenceList.Item(.ConferenceID).Prestige))
                                        End If
                                    End If
                                ElseIf RecruitList.Item(.GetVisiting(y)).GetPlayerWants(x1) <= 2 Then
                                    If x1 = 3 Then
                                        If CoachList.Item(.GetCoachID(1)).Discipline > 3 Then
                                            ttt1 = CShort(ttt1 - (20 * (CoachList.Item(.GetCoachID(1)).Discipline - 3)))
                                        ElseIf CoachList.Item(.GetCoachID(1)).Temper > 7 Then
                                            ttt1 = CShort(ttt1 - (20 * (CoachList.Item(.GetCoachID(1)).Temper - 7)))
                                        End If
                                    End If
                                End If
                            Next x1
                            'Parent School
                            If RecruitList.Item(.GetVisiting(y)).GetParentsSchools(1) = .TeamID Then ttt1 = CShort(ttt1 + 1)
                            ' +1 per matching parent-school slot, so a school listed in both slots
                            ' gets +2.
                            If RecruitList.Item(.GetVisiting(y)).GetParentsSchools(2) = .TeamID Then ttt1 = CShort(ttt1 + 1)
                        End If
                        'Adding in Pitch
                        If .GetVisitPitch(y) > 0 Then
                            ' A pitch counts only when no other slot of the judged list is
                            ' strictly higher than the pitched one, so ties keep chk True.
                            ' Example: wants 5,9,3,9,2,4 with pitch 2 give +10, while pitch 1
                            ' gives -5.
                            chk = True
                            If RecruitList.Item(.GetVisiting(y)).ParentInfluence = 5 Then
                                ' With ParentInfluence 5 the pitch is checked against the parents'
                                ' wants; every other influence, including 4, checks it against the
                                ' player's wants.
                                ttt2 = CShort(RecruitList.Item(.GetVisiting(y)).GetParentWants(.GetVisitPitch(y)))
                                For x2 = 1 To 6
                                    If x2 <> .GetVisitPitch(y) Then 'It has to be higher than any other player wants(if not only one)
                                        If RecruitList.Item(.GetVisiting(y)).GetParentWants(x2) > ttt2 Then chk = False
                                    End If
                                Next x2
                            Else
                                ttt2 = CShort(RecruitList.Item(.GetVisiting(y)).GetPlayerWants(.GetVisitPitch(y)))
                                For x2 = 1 To 6
                                    If x2 <> .GetVisitPitch(y) Then 'It has to be higher than any other player wants(if not only one)
                                        If RecruitList.Item(.GetVisiting(y)).GetPlayerWants(x2) > ttt2 Then chk = False
                                    End If
                                Next x2
                            End If
                        Else
                            ' No pitch (slot value 0) is treated like a wrong pitch and costs 5.
                            chk = False
                        End If
                        If chk Then
                            ttt1 = CShort(ttt1 + 10)
                        Else
                            ttt1 = CShort(ttt1 - 5)
                        End If
                        ' Unlike a hosted visit, no floor is applied, so a home visit can lower
                        ' interest by any amount. Example: base 45, academics 6 under a strict
                        ' want costing 40, and a correct pitch adding 10 give ttt1 = 15.
                        RecruitList.Item(.GetVisiting(y)).Interest(.TeamID) = RecruitList.Item(.GetVisiting(y)).Interest(.TeamID) + ttt1
                        ' The slot-1 coach's RecPoints rises by 2 per home visit, twice the
                        ' hosting charge.
                        CoachList.Item(.GetCoachID(1)).RecPoints = CoachList.Item(.GetCoachID(1)).RecPoints + 2
                        'Player Team Coach Email
                        If .HumanOwned Then
                            If .GetCoachID(1) > 0 Then
                                If CoachList.Item(.GetCoachID(1)).IsHuman Then
                                    CoachFilePath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(.GetCoachID(1)).GetFirstName & " " & CoachList.Item(.GetCoachID(1)).GetLastName & ".coa"
                                    RecruitDb = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
                                    RecruitRs = RecruitDb.OpenRecordset("Emails")
                                    RecruitRs.AddNew()
                                    RecruitRs.Fields("From").Value = RecruitList.Item(.GetVisiting(y)).GetFirstName & " " & RecruitList.Item(.GetVisiting(y)).GetLastName
                                    RecruitRs.Fields("Subject").Value = "Your Visit"
                                    ' Tiers are 50 or more, 25..49, 10..24 and 0..9; a negative
                                    ' result picks the player's or the parents' rejection text.
                                    If ttt1 >= 50 Then
                                        RecruitRs.Fields("Message").Value = "Coach - I just wanted to let you know that you really impressed us when you came to visit. You'll definitely be hearing from me soon. Hope to be on the court with you next season!"
                                    ElseIf ttt1 >= 25 Then
                                        RecruitRs.Fields("Message").Value = "Coach - I just wanted to let you know that both my family and I thought your visit went really well. We like you and the school and I'm definitely going to be giving you some consideration. Talk to you soon."
                                    ElseIf ttt1 >= 10 Then
                                        RecruitRs.Fields("Message").Value = "Coach - I just wanted to let you know that you said some things in your visit that really hit home and gave me something to think about. Who knows, maybe I'll end up going with you but you're definitely in the running."
                                    ElseIf ttt1 >= 0 Then
                                        RecruitRs.Fields("Message").Value = "Coach - I just wanted to let you know that it was cool of you to come meet me and my family. I'll be in touch."
                                    ElseIf ttt1 < 0 Then
                                        ' ParentInfluence 4 and above gets the parents' rejection
                                        ' text; lower values get the player's own.
                                        If RecruitList.Item(.GetVisiting(y)).ParentInfluence < 4 Then
                                            RecruitRs.Fields("Message").Value = "Coach - Thanks for coming to visit but I just can't see myself playing for you. Nothing personal but this is a big decision and I want to spend the next four years at the right place for me. Thanks anyways."
                                        Else
                                            RecruitRs.Fields("Message").Value = "Coach - Thanks for coming to visit but my parents weren't too impressed. They think there are better options for me and I'll be meeting some other coaches. Thanks anyways though and good luck."
                                        End If
                                    End If
                                    RecruitRs.Fields("Day").Value = League.GameDate
                                    RecruitRs.Fields("CoachID").Value = CoachList.Item(.GetCoachID(1)).CoachID
                                    RecruitRs.Fields("ActionNeeded").Value = 0
                                    RecruitRs.Fields("ActionTaken").Value = 0
                                    RecruitRs.Fields("Read").Value = 0
                                    RecruitRs.Fields("Player").Value = 0
                                    RecruitRs.Fields("TeamID").Value = CoachList.Item(.GetCoachID(1)).TeamID
                                    ' Type homevisit distinguishes these rows from the campusvisit
                                    ' rows written for hosted visits.
                                    RecruitRs.Fields("Type").Value = "homevisit"
                                    RecruitRs.Update(1, False)
                                    RecruitRs.Close()
                                    RecruitDb.Close()
                                    If CoachList.Item(.GetCoachID(1)).CoachID = League.CoachLoaded Then Call PlayNonLoopSound(True, "\audio\interface\email.wav")
                                End If
                            End If
                            ' Unlike the hosting mail, this block tests
                            ' GetCoachID(GetAssignedCoach(1)) > 0 itself, because the enclosing
                            ' slot condition only required the slot-1 coach.
                            If .GetCoachID(.GetAssignedCoach(1)) > 0 Then
                                If CoachList.Item(.GetCoachID(.GetAssignedCoach(1))).IsHuman Then
                                    ' The path and IDs use the assigned coach, so this row lands
                                    ' in that coach's save file.
                                    CoachFilePath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(.GetCoachID(.GetAssignedCoach(1))).GetFirstName & " " & CoachList.Item(.GetCoachID(.GetAssignedCoach(1))).GetLastName & ".coa"
                                    RecruitDb = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
                                    RecruitRs = RecruitDb.OpenRecordset("Emails")
                                    RecruitRs.AddNew()
                                    RecruitRs.Fields("From").Value = RecruitList.Item(.GetVisiting(y)).GetFirstName & " " & RecruitList.Item(.GetVisiting(y)).GetLastName
                                    RecruitRs.Fields("Subject").Value = "Your Visit"
                                    If ttt1 >= 50 Then
                                        RecruitRs.Fields("Message").Value = "Coach - I just wanted to let you know that you really impressed us when you came to visit. You'll definitely be hearing from me soon. Hope to be on the court with you next season!"
                                    ElseIf ttt1 >= 25 Then
                                        RecruitRs.Fields("Message").Value = "Coach - I just wanted to let you know that both my family and I thought your visit went really well. We like you and the school and I'm definitely going to be giving you some consideration. Talk to you soon."
                                    ElseIf ttt1 >= 10 Then
                                        RecruitRs.Fields("Message").Value = "Coach - I just wanted to let you know that you said some things in your visit that really hit home and gave me something to think about. Who knows, maybe I'll end up going with you but you're definitely in the running."
                                    ElseIf ttt1 >= 0 Then
                                        RecruitRs.Fields("Message").Value = "Coach - I just wanted to let you know that it was cool of you to come meet me and my family. I'll be in touch."
                                    ElseIf ttt1 < 0 Then
                                        If RecruitList.Item(.GetVisiting(y)).ParentInfluence < 4 Then
                                            RecruitRs.Fields("Message").Value = "Coach - Thanks for coming to visit but I just can't see myself playing for you. Nothing personal but this is a big decision and I want to spend the next four years at the right place for me. Thanks anyways."
                                        Else
                                            RecruitRs.Fields("Message").Value = "Coach - Thanks for coming to visit but my parents weren't too impressed. They think there are better options for me and I'll be meeting some other coaches. Thanks anyways though and good luck."
                                        End If
                                    End If
                                    RecruitRs.Fields("Day").Value = League.GameDate
                                    RecruitRs.Fields("CoachID").Value = CoachList.Item(.GetCoachID(.GetAssignedCoach(1))).CoachID
                                    RecruitRs.Fields("ActionNeeded").Value = 0
                                    RecruitRs.Fields("ActionTaken").Value = 0
                                    RecruitRs.Fields("Read").Value = 0
                                    RecruitRs.Fields("Player").Value = 0
                                    RecruitRs.Fields("TeamID").Value = CoachList.Item(.GetCoachID(.GetAssignedCoach(1))).TeamID
                                    RecruitRs.Fields("Type").Value = "homevisit"
                                    RecruitRs.Update(1, False)
                                    RecruitRs.Close()
                                    RecruitDb.Close()
                                    If CoachList.Item(.GetCoachID(.GetAssignedCoach(1))).CoachID = League.CoachLoaded Then Call PlayNonLoopSound(True, "\audio\interface\email.wav")
                                End If
                            End If
                        End If
                    End If
                Next y
            End With
            ' The progress counter and popup bar advance once per team, after all five kinds of
            ' action for it are done.
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
        Next x
        'Updates the recruits top 10 based on all interests
        If League.GameDate >= 100 Then
            ' From game day 100 on, each recruit's ten-school list is rebuilt here; before that
            ' day the lists keep whatever they held, and live scouting above reads them as they
            ' are.
            For x = 1 To RecruitList.Count
                With RecruitList.Item(x)
                    BBB = 0
                    ' Recruits with Verbal or Signed set keep their list untouched.
                    If Not .Verbal And Not .Signed Then
                        ' Interest is read by TeamList position y while AAA records that team's
                        ' TeamID; only teams with interest above 0 are collected, so BBB can be 0.
                        For y = 1 To TeamList.Count
                            If .Interest(y) > 0 Then
                                BBB = BBB + 1
                                t(BBB) = .Interest(y)
                                AAA(BBB) = TeamList.Item(y).TeamID
                            End If
                        Next y
                        ' A bubble sort in descending interest makes BBB passes of adjacent swaps,
                        ' moving TeamID and interest together; the strict < keeps tied teams in
                        ' TeamList order. Example: interests 12, 30 and 5 for teams A, B and C end
                        ' as B, A, C.
                        For y = 1 To BBB
                            For x1 = 1 To (BBB - 1)
                                If t(x1) < t(x1 + 1) Then
                                    n = AAA(x1)
                                    AAA(x1) = AAA(x1 + 1)
                                    AAA(x1 + 1) = n
                                    n = t(x1)
                                    t(x1) = t(x1 + 1)
                                    t(x1 + 1) = n
                                End If
                            Next x1
                        Next y
                        ' Ranks after the last interested team up to 10 are zeroed so that TeamIDs
                        ' left in the shared AAA array by an earlier recruit do not leak into this
                        ' list; when BBB is 10 or more this loop does not run.
                        For y = BBB + 1 To 10
                            AAA(y) = 0
                        Next y
                        ' Only the first ten sorted entries are stored; SetPlayerTop takes the
                        ' TeamID first and the rank second.
                        For y = 1 To 10
                            .SetPlayerTop((AAA(y)), y)
                        Next y
                    End If
                    ' Progress advances for every recruit, including verbal and signed ones that
                    ' were skipped.
                    iIncrements = iIncrements + 1
                    frmPopup.MoveBar()
                End With
            Next x
        End If
        'Human owned teams call the recruits on their call list
        For x = 1 To TeamList.Count
            ' Phase three: human-owned teams roll again for each call-list recruit, separately
            ' from phase one; on success Recruit_Contact_Player is told whether that recruit
            ' already has positive interest, and a failed roll does nothing here.
            With TeamList.Item(x)
                If .HumanOwned Then
                    For y = 1 To 50
                        ' This is the same slot and assigned-coach test as in phase one.
                        If .GetCallList(y) > 0 And .GetCoachID(.GetAssignedCoach(1)) > 0 Then
                            i = CShort(Int(Rnd() * 100) + 1)
                            ' A fresh roll is made against the assigned coach's recruiting rating;
                            ' phase one's roll is not reused.
                            If i <= CoachList.Item(.GetCoachID(.GetAssignedCoach(1))).GetRecruiting(1) Then
                                ' Interest is read after phase one's changes, so a call that
                                ' sparked interest earlier in this pass is passed True here.
                                If RecruitList.Item(.GetCallList(y)).Interest(.TeamID) > 0 Then
                                    Call Recruit_Contact_Player(True, .TeamID, .GetCallList(y))
                                Else
                                    Call Recruit_Contact_Player(False, .TeamID, .GetCallList(y))
                                End If
                            End If
                        End If
                    Next y
                End If
            End With
        Next x
    End Sub

End Class
