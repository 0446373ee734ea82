' Produces one team's scouting estimate of one recruit. A random error is rolled from the scouting
' skill of the team's coaches, either all four staff slots blended by weight or the assigned coach
' alone, and that single offset shifts the recruit's skill ratings. The shifted ratings set the
' team's ScoutedCredits entry on the recruit, and separate inside, perimeter and free-throw
' estimates are worked out alongside. For a human-owned team, the estimate is added to the
' RecruitSkills table in a save file: the slot-1 coach's file if that coach is human, and the
' assigned coach's file if that coach is human and different. Each run ends by granting scout
' points to the coaches who took part.
Partial Module modRatePlayers
    ''' <summary>
    ''' Sets RecruitList.Item(iRecruit).ScoutedCredits(iRatingTeam) and, for human-owned teams,
    ''' updates the save files. With bFullStaff True it rolls once for each staff slot 1 to 4 and
    ''' weights the results. With False it rolls once for the coach in the slot given by
    ''' GetAssignedCoach(1). Both branches then run the same credit, estimate and save steps with
    ''' the resulting avgRatingError.
    ''' </summary>
    Sub RateRecruit(ByVal iRatingTeam As Short, ByVal iRecruit As Short, ByVal bFullStaff As Boolean)
        Dim r As Short
        ' Error from one roll: 0 inside the coach's accuracy band, negative below it and positive
        ' above it.
        Dim lRatingError As Short
        Dim lScoutingError As Short
        ' Starts at 0 and only accumulates the weighted errors below. It is the one offset added
        ' to every shifted skill rating in this call.
        Dim avgRatingError As Short
        Dim perimScore As Short
        Dim midScore As Short
        Dim ftScore As Short
        ' Raw credit score built from the six skill curves before it is scaled by 82.
        Dim rp As Double
        ' Stays True until the RecruitSkills scan finds a row with this RecruitID.
        Dim bNewGuy As Boolean
        Dim db As DAO.Database
        Dim rs As DAO.Recordset
        Dim sTeam As String

        If bFullStaff = True Then
            'Do full rating of this player
            For r = 1 To 4
                ' Rnd() lies in [0,1), so the roll is a whole number from 1 to 100.
                lScoutingError = CShort(Int(Rnd() * 100) + 1)
                ' A higher scouting value gives a wider zero band. At 80 or above, rolls 11 to 90
                ' give no error, rolls 1 to 10 give the negated roll (-1 to -10), and rolls 91 to
                ' 100 give 100 - roll (9 down to 0). Each lower tier widens both tails.
                If CoachList.Item(TeamList.Item(iRatingTeam).GetCoachID(r)).GetScouting(1) >= 80 Then
                    If lScoutingError > 10 And lScoutingError <= 90 Then
                        lRatingError = 0
                    ElseIf lScoutingError <= 10 Then
                        lRatingError = -(lScoutingError)
                    Else
                        lRatingError = 100 - lScoutingError
                    End If
                ElseIf CoachList.Item(TeamList.Item(iRatingTeam).GetCoachID(r)).GetScouting(1) >= 60 Then
                    ' Tier 60 to 79: zero for rolls 13 to 87, so a roll of 5 gives -5 and a roll
                    ' of 95 gives +5.
                    If lScoutingError > 12 And lScoutingError <= 87 Then
                        lRatingError = 0
                    ElseIf lScoutingError <= 12 Then
                        lRatingError = -(lScoutingError)
                    Else
                        lRatingError = 100 - lScoutingError
                    End If
                ElseIf CoachList.Item(TeamList.Item(iRatingTeam).GetCoachID(r)).GetScouting(1) >= 40 Then
                    ' Tier 40 to 59: the tails reach -17 (roll 17) and +17 (roll 83).
                    If lScoutingError > 17 And lScoutingError <= 82 Then
                        lRatingError = 0
                    ElseIf lScoutingError <= 17 Then
                        lRatingError = -(lScoutingError)
                    Else
                        lRatingError = 100 - lScoutingError
                    End If
                ElseIf CoachList.Item(TeamList.Item(iRatingTeam).GetCoachID(r)).GetScouting(1) >= 20 Then
                    ' Tier 20 to 39: zero for rolls 21 to 80, with tails down to -20 and up to
                    ' +19.
                    If lScoutingError > 20 And lScoutingError <= 80 Then
                        lRatingError = 0
                    ElseIf lScoutingError <= 20 Then
                        lRatingError = -(lScoutingError)
                    Else
                        lRatingError = 100 - lScoutingError
                    End If
                ElseIf CoachList.Item(TeamList.Item(iRatingTeam).GetCoachID(r)).GetScouting(1) >= 0 Then
                    ' Tier 0 to 19 has the widest tails and is zero only for rolls 26 to 75. For
                    ' example, a roll of 3 gives -3 and a roll of 78 gives +22.
                    If lScoutingError > 25 And lScoutingError <= 75 Then
                        lRatingError = 0
                    ElseIf lScoutingError <= 25 Then
                        lRatingError = -(lScoutingError)
                    Else
                        lRatingError = 100 - lScoutingError
                    End If
                End If
                ' Slot 1 counts for half, slot 2 a quarter, slot 3 15% and slot 4 10%, so the
                ' weights sum to 1. Int floors toward negative infinity, so a negative share
                ' rounds away from zero: -7 * 0.5 = -3.5 becomes -4, while +7 * 0.5 = 3.5 becomes
                ' 3.
                If r = 1 Then
                    avgRatingError = avgRatingError + Int(lRatingError * 0.5)
                ElseIf r = 2 Then
                    avgRatingError = avgRatingError + Int(lRatingError * 0.25)
                ElseIf r = 3 Then
                    avgRatingError = avgRatingError + Int(lRatingError * 0.15)
                Else
                    avgRatingError = avgRatingError + Int(lRatingError * 0.1)
                End If
            Next r
            ' Skill getters are read with argument 2 and shifted by avgRatingError. GetFT, GetFGJ,
            ' GetFG3 and GetFGI are read with argument 1.
            With RecruitList.Item(iRecruit)
                rp = 0
                ' Each of the six skills adds a piecewise-linear amount for its shifted rating v:
                ' 0 below 10, (v - 10) * 0.053 from 10 to 29, and (v - 29) * slope + intercept
                ' from 30 up. Each slope and intercept pair sums to 1, so every skill is worth
                ' about 1.0 at v = 29 or 30. Scoring climbs steepest after that: v = 50 adds 21 *
                ' 0.4143 + 0.5857 = 9.286.
                If .GetScoring(2) + avgRatingError >= 30 Then
                    rp = rp + ((.GetScoring(2) + avgRatingError) - 29) * 0.4143 + 0.5857
                ElseIf .GetScoring(2) + avgRatingError >= 10 Then
                    rp = rp + ((.GetScoring(2) + avgRatingError) - 10) * 0.053
                End If
                ' Passing and DReb share slope 0.1429 above 30. For example, v = 40 adds 11 *
                ' 0.1429 + 0.8571 = 2.429.
                If .GetPassing(2) + avgRatingError >= 30 Then
                    rp = rp + ((.GetPassing(2) + avgRatingError) - 29) * 0.1429 + 0.8571
                ElseIf .GetPassing(2) + avgRatingError >= 10 Then
                    rp = rp + ((.GetPassing(2) + avgRatingError) - 10) * 0.053
                End If
                ' OReb rises 0.05 per point above 29, so v = 60 adds 31 * 0.05 + 0.95 = 2.5.
                If .GetOReb(2) + avgRatingError >= 30 Then
                    rp = rp + ((.GetOReb(2) + avgRatingError) - 29) * 0.05 + 0.95
                ElseIf .GetOReb(2) + avgRatingError >= 10 Then
                    rp = rp + ((.GetOReb(2) + avgRatingError) - 10) * 0.053
                End If
                ' Below 10 a skill adds nothing at all, so a low shifted rating cannot pull rp
                ' down.
                If .GetDReb(2) + avgRatingError >= 30 Then
                    rp = rp + ((.GetDReb(2) + avgRatingError) - 29) * 0.1429 + 0.8571
                ElseIf .GetDReb(2) + avgRatingError >= 10 Then
                    rp = rp + ((.GetDReb(2) + avgRatingError) - 10) * 0.053
                End If
                ' Block and Steal add the least above 30. At v = 60 they give 2.071 and 1.642
                ' respectively.
                If .GetBlock(2) + avgRatingError >= 30 Then
                    rp = rp + ((.GetBlock(2) + avgRatingError) - 29) * 0.0357 + 0.9643
                ElseIf .GetBlock(2) + avgRatingError >= 10 Then
                    rp = rp + ((.GetBlock(2) + avgRatingError) - 10) * 0.053
                End If
                If .GetSteal(2) + avgRatingError >= 30 Then
                    rp = rp + ((.GetSteal(2) + avgRatingError) - 29) * 0.0214 + 0.9786
                ElseIf .GetSteal(2) + avgRatingError >= 10 Then
                    rp = rp + ((.GetSteal(2) + avgRatingError) - 10) * 0.053
                End If
                ' Scaling by 82 turns the curve sum into credits. Six skills at 20 give 6 * 0.53 =
                ' 3.18, which becomes 260.76.
                rp = rp * 82
                ' A shifted defender rating of 85 or more adds a flat 200 after the scaling,
                ' regardless of the other skills.
                If .GetDefender(2) + avgRatingError >= 85 Then rp = rp + 200
                ' The fraction is dropped, so 260.76 is stored as 260.
                .ScoutedCredits(iRatingTeam) = CInt(Int(rp - 0))

                ' Totals of 400 or more lose a fixed 190, and smaller ones are halved with the
                ' fraction dropped. So 260 becomes 130, 399 becomes 199 and 400 becomes 210. Six
                ' skills at exactly 30 give 6 * 82 = 492, which is stored as 302.
                If .ScoutedCredits(iRatingTeam) >= 400 Then
                    .ScoutedCredits(iRatingTeam) = .ScoutedCredits(iRatingTeam) - 190
                Else
                    .ScoutedCredits(iRatingTeam) = CInt(Int(.ScoutedCredits(iRatingTeam) * 0.5))
                End If

                ' The free-throw estimate scales the percentage by the error instead of adding it:
                ' 70 with an error of -4 gives Int(70 * 0.96) = Int(67.2) = 67.
                ftScore = CShort(Int(.GetFT(1) * ((100 + avgRatingError) / 100)))
                ' Mixes the jumper and three-point percentages by the recruit's shot preferences,
                ' with PrefDrive at half weight against the jumper percentage. avgRatingError does
                ' not enter this estimate. For example, PrefJumper 40, GetFGJ(1) 45, PrefPerim 30,
                ' GetFG3(1) 35 and PrefDrive 20 give 18 + 10.5 + 4.5 = 33.
                perimScore = CShort(Int((CDbl(.PrefJumper * .GetFGJ(1)) / 100) + (CDbl(.PrefPerim * .GetFG3(1)) / 100) + ((.PrefDrive / 2 * .GetFGJ(1)) / 100)))
                ' The inside estimate tests the unshifted scoring rating. Below 30 it uses 30 for
                ' the rating and 3 for rating / 10, so every lower rating scores as if it were 30.
                ' The PrefPost term moves the result by how far GetFGI(1) is above or below 45.
                If .GetScoring(2) >= 30 Then
                    midScore = CShort(Int((CDbl((.PrefDunk + .PrefPost) + (.PrefDrive / 2)) * .GetScoring(2)) / 100 + (.PrefPost * (.GetFGI(1) - 45)) / 100 + .GetScoring(2) / 10))
                Else
                    midScore = CShort(Int(((.PrefDunk + .PrefPost) + (.PrefDrive / 2)) * 30 / 100 + (.PrefPost * (.GetFGI(1) - 45)) / 100 + 3))
                End If

                ' Save files are written only for human-owned teams. Computer teams keep just the
                ' ScoutedCredits value set above.
                If TeamList.Item(iRatingTeam).HumanOwned = True Then
                    ' The slot-1 coach's file is updated only when that coach is human. The
                    ' assigned coach's file is checked separately further down.
                    If CoachList.Item(TeamList.Item(iRatingTeam).GetCoachID(1)).IsHuman Then
                        ' The path is the saves folder under the application directory, with the
                        ' coach's first and last names joined by a space and the .coa extension.
                        sTeam = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(iRatingTeam).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(iRatingTeam).GetCoachID(1)).GetLastName & ".coa"

                        ' Through Jet, the True argument requests exclusive access and False
                        ' leaves the file writable. If opening fails, it raises here before any
                        ' row is changed.
                        db = DAODBEngine_definst.OpenDatabase(sTeam, True, False, ";pwd=YOUR_DB_PASSWORD")

                        ' The whole table is walked only to learn whether a row for this RecruitID
                        ' already exists.
                        rs = db.OpenRecordset("RecruitSkills")
                        bNewGuy = True
                        Do While rs.EOF = False
                            If rs.Fields("RecruitID").Value = iRecruit Then
                                bNewGuy = False
                            End If
                            rs.MoveNext()
                        Loop
                        rs.Close()

                        ' A new row sets every column to 0 or False, then fills in RecruitID,
                        ' TimesScouted = 1 and the first scouted values. Columns not set
                        ' afterwards, such as the _PAR ones and TimesContacted, stay at 0.
                        If bNewGuy = True Then
                            'Add this player as a new scouting report.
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
                            ' RecruitID is what the existence scan and the filtered query match on
                            ' for later scouting runs.
                            rs.Fields("RecruitID").Value = iRecruit
                            rs.Fields("TimesScouted").Value = 1
                            ' Each stored skill is the true rating plus the same avgRatingError,
                            ' so all of them lean the same way in one run.
                            rs.Fields("Scoring").Value = CShort(.GetScoring(2) + avgRatingError)
                            rs.Fields("Passing").Value = CShort(.GetPassing(2) + avgRatingError)
                            rs.Fields("Handling").Value = CShort(.GetHandling(2) + avgRatingError)
                            ' Rebounding blends the shifted offensive and defensive ratings 30/70
                            ' and floors the result. OReb 40 and DReb 50 with error 0 give Int(12
                            ' + 35) = 47.
                            rs.Fields("Rebounding").Value = Int(((.GetOReb(2) + avgRatingError) * 0.3) + ((.GetDReb(2) + avgRatingError) * 0.7))
                            rs.Fields("Defense").Value = CShort(.GetDefender(2) + avgRatingError)
                            rs.Fields("Blocking").Value = CShort(.GetBlock(2) + avgRatingError)
                            rs.Fields("Stealing").Value = CShort(.GetSteal(2) + avgRatingError)
                            ' InShooting takes the inside estimate and OutShooting the perimeter
                            ' one, both computed above.
                            rs.Fields("InShooting").Value = midScore
                            rs.Fields("OutShooting").Value = perimScore
                            rs.Fields("FTShooting").Value = ftScore
                            ' Athletic is stored without the rating error.
                            rs.Fields("Athletic").Value = .GetAthletic(2)
                            rs.Update()
                            rs.Close()
                        Else
                            ' Reopening with a WHERE filter places the recordset on the first
                            ' matching row, which Edit then changes. If several rows share the
                            ' RecruitID, only that first one is updated.
                            rs = db.OpenRecordset("SELECT * FROM RecruitSkills WHERE RecruitID = " & CStr(iRecruit))
                            rs.Edit()
                            ' Existing rows hold running totals: each run adds one to TimesScouted
                            ' and adds the new estimate to every skill column, so repeat scouting
                            ' accumulates instead of replacing.
                            rs.Fields("TimesScouted").Value = rs.Fields("TimesScouted").Value + 1
                            rs.Fields("Scoring").Value = rs.Fields("Scoring").Value + .GetScoring(2) + avgRatingError
                            rs.Fields("Passing").Value = rs.Fields("Passing").Value + .GetPassing(2) + avgRatingError
                            rs.Fields("Handling").Value = rs.Fields("Handling").Value + .GetHandling(2) + avgRatingError
                            rs.Fields("Rebounding").Value = rs.Fields("Rebounding").Value + Int(((.GetOReb(2) + avgRatingError) * 0.3) + ((.GetDReb(2) + avgRatingError) * 0.7))
                            rs.Fields("Defense").Value = rs.Fields("Defense").Value + .GetDefender(2) + avgRatingError
                            rs.Fields("Blocking").Value = rs.Fields("Blocking").Value + .GetBlock(2) + avgRatingError
                            rs.Fields("Stealing").Value = rs.Fields("Stealing").Value + .GetSteal(2) + avgRatingError
                            rs.Fields("InShooting").Value = rs.Fields("InShooting").Value + midScore
                            rs.Fields("OutShooting").Value = rs.Fields("OutShooting").Value + perimScore
                            rs.Fields("FTShooting").Value = rs.Fields("FTShooting").Value + ftScore
                            rs.Fields("Athletic").Value = rs.Fields("Athletic").Value + .GetAthletic(2)
                            rs.Update()
                            rs.Close()
                        End If

                        ' db and rs are reused for the assigned coach's file, so this handle is
                        ' closed first.
                        db.Close()

                    End If
                    ' If the assigned coach resolves to the same coach as slot 1, that coach's
                    ' file was already written above, so it is not written again here.
                    If CoachList.Item(TeamList.Item(iRatingTeam).GetCoachID(TeamList.Item(iRatingTeam).GetAssignedCoach(1))).IsHuman AndAlso TeamList.Item(iRatingTeam).GetCoachID(TeamList.Item(iRatingTeam).GetAssignedCoach(1)) <> TeamList.Item(iRatingTeam).GetCoachID(1) Then
                        ' Same file naming as for slot 1, but for the coach in the slot given by
                        ' GetAssignedCoach(1).
                        sTeam = My.Application.Info.DirectoryPath & _
                            "\saves\" & CoachList.Item(TeamList.Item(iRatingTeam).GetCoachID(TeamList.Item(iRatingTeam).GetAssignedCoach(1))).GetFirstName & " " & CoachList.Item(TeamList.Item(iRatingTeam).GetCoachID(TeamList.Item(iRatingTeam).GetAssignedCoach(1))).GetLastName & ".coa"

                        ' Opened with the same exclusive, writable options as the slot-1 file.
                        db = DAODBEngine_definst.OpenDatabase(sTeam, True, False, ";pwd=YOUR_DB_PASSWORD")


                        ' Same existence scan, against this coach's own RecruitSkills table. The
                        ' two files are tracked separately, so one may get a new row while the
                        ' other adds to an existing one.
                        rs = db.OpenRecordset("RecruitSkills")
                        bNewGuy = True
                        Do While rs.EOF = False
                            If rs.Fields("RecruitID").Value = iRecruit Then bNewGuy = False
                            rs.MoveNext()
                        Loop
                        rs.Close()

                        ' This file receives the same estimates as the slot-1 file, since both
                        ' come from one avgRatingError with no new roll between them.
                        If bNewGuy = True Then
                            ' New-row layout matches the slot-1 file: all columns cleared, then
                            ' the first scouted values with TimesScouted = 1.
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
                            rs.Fields("RecruitID").Value = iRecruit
                            rs.Fields("TimesScouted").Value = 1
                            rs.Fields("Scoring").Value = CShort(.GetScoring(2) + avgRatingError)
                            rs.Fields("Passing").Value = CShort(.GetPassing(2) + avgRatingError)
                            rs.Fields("Handling").Value = CShort(.GetHandling(2) + avgRatingError)
                            ' Same 30/70 rebounding blend as in the slot-1 file.
                            rs.Fields("Rebounding").Value = Int(((.GetOReb(2) + avgRatingError) * 0.3) + ((.GetDReb(2) + avgRatingError) * 0.7))
                            rs.Fields("Defense").Value = CShort(.GetDefender(2) + avgRatingError)
                            rs.Fields("Blocking").Value = CShort(.GetBlock(2) + avgRatingError)
                            rs.Fields("Stealing").Value = CShort(.GetSteal(2) + avgRatingError)
                            rs.Fields("InShooting").Value = midScore
                            rs.Fields("OutShooting").Value = perimScore
                            rs.Fields("FTShooting").Value = ftScore
                            rs.Fields("Athletic").Value = .GetAthletic(2)
                            rs.Update()
                            rs.Close()
                        Else
                            ' Same running-total update as in the slot-1 file, applied to the
                            ' first row matching the RecruitID.
                            rs = db.OpenRecordset("SELECT * FROM RecruitSkills WHERE RecruitID = " & CStr(iRecruit))
                            rs.Edit()
                            rs.Fields("TimesScouted").Value = rs.Fields("TimesScouted").Value + 1
                            rs.Fields("Scoring").Value = rs.Fields("Scoring").Value + .GetScoring(2) + avgRatingError
                            rs.Fields("Passing").Value = rs.Fields("Passing").Value + .GetPassing(2) + avgRatingError
                            rs.Fields("Handling").Value = rs.Fields("Handling").Value + .GetHandling(2) + avgRatingError
                            rs.Fields("Rebounding").Value = rs.Fields("Rebounding").Value + Int(((.GetOReb(2) + avgRatingError) * 0.3) + ((.GetDReb(2) + avgRatingError) * 0.7))
                            rs.Fields("Defense").Value = rs.Fields("Defense").Value + .GetDefender(2) + avgRatingError
                            rs.Fields("Blocking").Value = rs.Fields("Blocking").Value + .GetBlock(2) + avgRatingError
                            rs.Fields("Stealing").Value = rs.Fields("Stealing").Value + .GetSteal(2) + avgRatingError
                            rs.Fields("InShooting").Value = rs.Fields("InShooting").Value + midScore
                            rs.Fields("OutShooting").Value = rs.Fields("OutShooting").Value + perimScore
                            rs.Fields("FTShooting").Value = rs.Fields("FTShooting").Value + ftScore
                            rs.Fields("Athletic").Value = rs.Fields("Athletic").Value + .GetAthletic(2)
                            rs.Update()
                            rs.Close()
                        End If

                        ' Closes the second file; nothing else is written to disk in this branch.
                        db.Close()
                    End If
                End If
            End With
            'Add scout points for using full staff
            For r = 1 To 4
                ' Each of the four staff slots gains 2 scout points, once per slot.
                CoachList.Item(TeamList.Item(iRatingTeam).GetCoachID(r)).ScoutPoints = CoachList.Item(TeamList.Item(iRatingTeam).GetCoachID(r)).ScoutPoints + 2
            Next
        Else
            'Do single generated rating of this player
            lScoutingError = CShort(Int(Rnd() * 100) + 1)
            ' Only the coach in the slot given by GetAssignedCoach(1) scouts here. The roll and
            ' the tier bands are the same as in the staff loop.
            If CoachList.Item(TeamList.Item(iRatingTeam).GetCoachID(TeamList.Item(iRatingTeam).GetAssignedCoach(1))).GetScouting(1) >= 80 Then
                If lScoutingError > 10 And lScoutingError <= 90 Then
                    lRatingError = 0
                ElseIf lScoutingError <= 10 Then
                    lRatingError = -(lScoutingError)
                Else
                    lRatingError = 100 - lScoutingError
                End If
            ElseIf CoachList.Item(TeamList.Item(iRatingTeam).GetCoachID(TeamList.Item(iRatingTeam).GetAssignedCoach(1))).GetScouting(1) >= 60 Then
                If lScoutingError > 12 And lScoutingError <= 87 Then
                    lRatingError = 0
                ElseIf lScoutingError <= 12 Then
                    lRatingError = -(lScoutingError)
                Else
                    lRatingError = 100 - lScoutingError
                End If
            ElseIf CoachList.Item(TeamList.Item(iRatingTeam).GetCoachID(TeamList.Item(iRatingTeam).GetAssignedCoach(1))).GetScouting(1) >= 40 Then
                If lScoutingError > 17 And lScoutingError <= 82 Then
                    lRatingError = 0
                ElseIf lScoutingError <= 17 Then
                    lRatingError = -(lScoutingError)
                Else
                    lRatingError = 100 - lScoutingError
                End If
            ElseIf CoachList.Item(TeamList.Item(iRatingTeam).GetCoachID(TeamList.Item(iRatingTeam).GetAssignedCoach(1))).GetScouting(1) >= 20 Then
                If lScoutingError > 20 And lScoutingError <= 80 Then
                    lRatingError = 0
                ElseIf lScoutingError <= 20 Then
                    lRatingError = -(lScoutingError)
                Else
                    lRatingError = 100 - lScoutingError
                End If
            ElseIf CoachList.Item(TeamList.Item(iRatingTeam).GetCoachID(TeamList.Item(iRatingTeam).GetAssignedCoach(1))).GetScouting(1) >= 0 Then
                If lScoutingError > 25 And lScoutingError <= 75 Then
                    lRatingError = 0
                ElseIf lScoutingError <= 25 Then
                    lRatingError = -(lScoutingError)
                Else
                    lRatingError = 100 - lScoutingError
                End If
            End If
            ' r is assigned only by the staff loops, so here it is still 0 and the final Else
            ' applies: the one roll is scaled by 0.1. For example, -25 gives Int(-2.5) = -3, so in
            ' this branch the offset stays between -3 and +2.
            If r = 1 Then
                avgRatingError = avgRatingError + Int(lRatingError * 0.5)
            ElseIf r = 2 Then
                avgRatingError = avgRatingError + Int(lRatingError * 0.25)
            ElseIf r = 3 Then
                avgRatingError = avgRatingError + Int(lRatingError * 0.15)
            Else
                avgRatingError = avgRatingError + Int(lRatingError * 0.1)
            End If
            ' From here the steps repeat the full-staff path with the single-roll error: credits,
            ' the three estimates and the same save-file updates.
            With RecruitList.Item(iRecruit)
                rp = 0
                ' Same skill curves as above. With the offset between -3 and +2, the shifted
                ' values stay close to the true ratings.
                If .GetScoring(2) + avgRatingError >= 30 Then
                    rp = rp + ((.GetScoring(2) + avgRatingError) - 29) * 0.4143 + 0.5857
                ElseIf .GetScoring(2) + avgRatingError >= 10 Then
                    rp = rp + ((.GetScoring(2) + avgRatingError) - 10) * 0.053
                End If
                If .GetPassing(2) + avgRatingError >= 30 Then
                    rp = rp + ((.GetPassing(2) + avgRatingError) - 29) * 0.1429 + 0.8571
                ElseIf .GetPassing(2) + avgRatingError >= 10 Then
                    rp = rp + ((.GetPassing(2) + avgRatingError) - 10) * 0.053
                End If
                If .GetOReb(2) + avgRatingError >= 30 Then
                    rp = rp + ((.GetOReb(2) + avgRatingError) - 29) * 0.05 + 0.95
                ElseIf .GetOReb(2) + avgRatingError >= 10 Then
                    rp = rp + ((.GetOReb(2) + avgRatingError) - 10) * 0.053
                End If
                If .GetDReb(2) + avgRatingError >= 30 Then
                    rp = rp + ((.GetDReb(2) + avgRatingError) - 29) * 0.1429 + 0.8571
                ElseIf .GetDReb(2) + avgRatingError >= 10 Then
                    rp = rp + ((.GetDReb(2) + avgRatingError) - 10) * 0.053
                End If
                If .GetBlock(2) + avgRatingError >= 30 Then
                    rp = rp + ((.GetBlock(2) + avgRatingError) - 29) * 0.0357 + 0.9643
                ElseIf .GetBlock(2) + avgRatingError >= 10 Then
                    rp = rp + ((.GetBlock(2) + avgRatingError) - 10) * 0.053
                End If
                If .GetSteal(2) + avgRatingError >= 30 Then
                    rp = rp + ((.GetSteal(2) + avgRatingError) - 29) * 0.0214 + 0.9786
                ElseIf .GetSteal(2) + avgRatingError >= 10 Then
                    rp = rp + ((.GetSteal(2) + avgRatingError) - 10) * 0.053
                End If
                ' Same scaling by 82 as in the staff path.
                rp = rp * 82
                If .GetDefender(2) + avgRatingError >= 85 Then rp = rp + 200
                ' Same conversion and threshold as the staff path: 400 or more loses 190, and
                ' anything smaller is halved.
                .ScoutedCredits(iRatingTeam) = CInt(Int(rp - 0))

                If .ScoutedCredits(iRatingTeam) >= 400 Then
                    .ScoutedCredits(iRatingTeam) = .ScoutedCredits(iRatingTeam) - 190
                Else
                    .ScoutedCredits(iRatingTeam) = CInt(Int(.ScoutedCredits(iRatingTeam) * 0.5))
                End If

                ' Scaled the same way as before, but with this smaller error: 70 with -3 gives
                ' Int(67.9) = 67.
                ftScore = CShort(Int(.GetFT(1) * ((100 + avgRatingError) / 100)))
                perimScore = CShort(Int((CDbl(.PrefJumper * .GetFGJ(1)) / 100) + (CDbl(.PrefPerim * .GetFG3(1)) / 100) + ((.PrefDrive / 2 * .GetFGJ(1)) / 100)))
                ' Tests the unshifted scoring rating, as in the staff path.
                If .GetScoring(2) >= 30 Then
                    midScore = CShort(Int((CDbl((.PrefDunk + .PrefPost) + (.PrefDrive / 2)) * .GetScoring(2)) / 100 + (.PrefPost * (.GetFGI(1) - 45)) / 100 + .GetScoring(2) / 10))
                Else
                    midScore = CShort(Int(((.PrefDunk + .PrefPost) + (.PrefDrive / 2)) * 30 / 100 + (.PrefPost * (.GetFGI(1) - 45)) / 100 + 3))
                End If

                ' Same human-owned gate. The slot-1 coach's file is written even when that coach
                ' is not the assigned scout.
                If TeamList.Item(iRatingTeam).HumanOwned = True Then
                    If CoachList.Item(TeamList.Item(iRatingTeam).GetCoachID(1)).IsHuman Then
                        sTeam = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(iRatingTeam).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(iRatingTeam).GetCoachID(1)).GetLastName & ".coa"

                        ' Same exclusive, writable open of the slot-1 coach's save file.
                        db = DAODBEngine_definst.OpenDatabase(sTeam, True, False, ";pwd=YOUR_DB_PASSWORD")

                        ' Same full-table scan for an existing row with this RecruitID.
                        rs = db.OpenRecordset("RecruitSkills")
                        bNewGuy = True
                        Do While rs.EOF = False
                            If rs.Fields("RecruitID").Value = iRecruit Then
                                bNewGuy = False
                            End If
                            rs.MoveNext()
                        Loop
                        rs.Close()

                        ' A first report for this recruit gets a fresh row with TimesScouted = 1.
                        If bNewGuy = True Then
                            'Add this player as a new scouting report.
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
                            rs.Fields("RecruitID").Value = iRecruit
                            rs.Fields("TimesScouted").Value = 1
                            rs.Fields("Scoring").Value = CShort(.GetScoring(2) + avgRatingError)
                            rs.Fields("Passing").Value = CShort(.GetPassing(2) + avgRatingError)
                            rs.Fields("Handling").Value = CShort(.GetHandling(2) + avgRatingError)
                            rs.Fields("Rebounding").Value = Int(((.GetOReb(2) + avgRatingError) * 0.3) + ((.GetDReb(2) + avgRatingError) * 0.7))
                            rs.Fields("Defense").Value = CShort(.GetDefender(2) + avgRatingError)
                            rs.Fields("Blocking").Value = CShort(.GetBlock(2) + avgRatingError)
                            rs.Fields("Stealing").Value = CShort(.GetSteal(2) + avgRatingError)
                            rs.Fields("InShooting").Value = midScore
                            rs.Fields("OutShooting").Value = perimScore
                            rs.Fields("FTShooting").Value = ftScore
                            rs.Fields("Athletic").Value = .GetAthletic(2)
                            rs.Update()
                            rs.Close()
                        Else
                            ' Later reports add onto the existing totals instead of creating a
                            ' second row.
                            rs = db.OpenRecordset("SELECT * FROM RecruitSkills WHERE RecruitID = " & CStr(iRecruit))
                            rs.Edit()
                            ' TimesScouted counts every run of either kind, full staff or single
                            ' coach, that wrote to this file.
                            rs.Fields("TimesScouted").Value = rs.Fields("TimesScouted").Value + 1
                            rs.Fields("Scoring").Value = rs.Fields("Scoring").Value + .GetScoring(2) + avgRatingError
                            rs.Fields("Passing").Value = rs.Fields("Passing").Value + .GetPassing(2) + avgRatingError
                            rs.Fields("Handling").Value = rs.Fields("Handling").Value + .GetHandling(2) + avgRatingError
                            rs.Fields("Rebounding").Value = rs.Fields("Rebounding").Value + Int(((.GetOReb(2) + avgRatingError) * 0.3) + ((.GetDReb(2) + avgRatingError) * 0.7))
                            rs.Fields("Defense").Value = rs.Fields("Defense").Value + .GetDefender(2) + avgRatingError
                            rs.Fields("Blocking").Value = rs.Fields("Blocking").Value + .GetBlock(2) + avgRatingError
                            rs.Fields("Stealing").Value = rs.Fields("Stealing").Value + .GetSteal(2) + avgRatingError
                            rs.Fields("InShooting").Value = rs.Fields("InShooting").Value + midScore
                            rs.Fields("OutShooting").Value = rs.Fields("OutShooting").Value + perimScore
                            rs.Fields("FTShooting").Value = rs.Fields("FTShooting").Value + ftScore
                            rs.Fields("Athletic").Value = rs.Fields("Athletic").Value + .GetAthletic(2)
                            rs.Update()
                            rs.Close()
                        End If

                        ' Released before the assigned coach's file may be opened with the same
                        ' variables.
                        db.Close()
                    End If
                    ' If the assigned coach resolves to the same coach as slot 1, that coach's
                    ' file was already written above, so it is not written again here.
                    If CoachList.Item(TeamList.Item(iRatingTeam).GetCoachID(TeamList.Item(iRatingTeam).GetAssignedCoach(1))).IsHuman AndAlso TeamList.Item(iRatingTeam).GetCoachID(TeamList.Item(iRatingTeam).GetAssignedCoach(1)) <> TeamList.Item(iRatingTeam).GetCoachID(1) Then
                        ' Path built the same way, for the assigned coach's slot.
                        sTeam = My.Application.Info.DirectoryPath & _
                            "\saves\" & CoachList.Item(TeamList.Item(iRatingTeam).GetCoachID(TeamList.Item(iRatingTeam).GetAssignedCoach(1))).GetFirstName & " " & CoachList.Item(TeamList.Item(iRatingTeam).GetCoachID(TeamList.Item(iRatingTeam).GetAssignedCoach(1))).GetLastName & ".coa"

                        ' Opened with the same options as above.
                        db = DAODBEngine_definst.OpenDatabase(sTeam, True, False, ";pwd=YOUR_DB_PASSWORD")


                        ' The assigned coach's own table is scanned independently of the slot-1
                        ' file.
                        rs = db.OpenRecordset("RecruitSkills")
                        bNewGuy = True
                        Do While rs.EOF = False
                            If rs.Fields("RecruitID").Value = iRecruit Then bNewGuy = False
                            rs.MoveNext()
                        Loop
                        rs.Close()

                        ' This new row gets the same values the slot-1 file received in this call.
                        If bNewGuy = True Then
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
                            rs.Fields("RecruitID").Value = iRecruit
                            rs.Fields("TimesScouted").Value = 1
                            rs.Fields("Scoring").Value = CShort(.GetScoring(2) + avgRatingError)
                            rs.Fields("Passing").Value = CShort(.GetPassing(2) + avgRatingError)
                            rs.Fields("Handling").Value = CShort(.GetHandling(2) + avgRatingError)
                            rs.Fields("Rebounding").Value = Int(((.GetOReb(2) + avgRatingError) * 0.3) + ((.GetDReb(2) + avgRatingError) * 0.7))
                            rs.Fields("Defense").Value = CShort(.GetDefender(2) + avgRatingError)
                            rs.Fields("Blocking").Value = CShort(.GetBlock(2) + avgRatingError)
                            rs.Fields("Stealing").Value = CShort(.GetSteal(2) + avgRatingError)
                            rs.Fields("InShooting").Value = midScore
                            rs.Fields("OutShooting").Value = perimScore
                            rs.Fields("FTShooting").Value = ftScore
                            rs.Fields("Athletic").Value = .GetAthletic(2)
                            rs.Update()
                            rs.Close()
                        Else
                            ' Same filtered reopen and running-total update as for the slot-1
                            ' file.
                            rs = db.OpenRecordset("SELECT * FROM RecruitSkills WHERE RecruitID = " & CStr(iRecruit))
                            rs.Edit()
                            rs.Fields("TimesScouted").Value = rs.Fields("TimesScouted").Value + 1
                            rs.Fields("Scoring").Value = rs.Fields("Scoring").Value + .GetScoring(2) + avgRatingError
                            rs.Fields("Passing").Value = rs.Fields("Passing").Value + .GetPassing(2) + avgRatingError
                            rs.Fields("Handling").Value = rs.Fields("Handling").Value + .GetHandling(2) + avgRatingError
                            rs.Fields("Rebounding").Value = rs.Fields("Rebounding").Value + Int(((.GetOReb(2) + avgRatingError) * 0.3) + ((.GetDReb(2) + avgRatingError) * 0.7))
                            rs.Fields("Defense").Value = rs.Fields("Defense").Value + .GetDefender(2) + avgRatingError
                            rs.Fields("Blocking").Value = rs.Fields("Blocking").Value + .GetBlock(2) + avgRatingError
                            rs.Fields("Stealing").Value = rs.Fields("Stealing").Value + .GetSteal(2) + avgRatingError
                            rs.Fields("InShooting").Value = rs.Fields("InShooting").Value + midScore
                            rs.Fields("OutShooting").Value = rs.Fields("OutShooting").Value + perimScore
                            rs.Fields("FTShooting").Value = rs.Fields("FTShooting").Value + ftScore
                            rs.Fields("Athletic").Value = rs.Fields("Athletic").Value + .GetAthletic(2)
                            rs.Update()
                            rs.Close()
                        End If

                        ' Last file access in this call. Only the scout point award follows.
                        db.Close()
                    End If
                End If
            End With
            'Add a scout point for the assigned coach
            CoachList.Item(TeamList.Item(iRatingTeam).GetCoachID(TeamList.Item(iRatingTeam).GetAssignedCoach(1))).ScoutPoints = CoachList.Item(TeamList.Item(iRatingTeam).GetCoachID(TeamList.Item(iRatingTeam).GetAssignedCoach(1))).ScoutPoints + 1
        End If

    End Sub

End Module
