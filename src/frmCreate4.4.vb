' Generates computer-run coaches for a new league when the default roster is in use: it fills
' every empty coach slot, 1 to 4, on each team in TeamList, then creates 100 coaches with no team.
' Each coach is a clsCoach built from a prestige figure returned by CalculateCoachPrestige. That
' figure sets the reputation values and a team coach's salary, and the part above 100 becomes a
' pool of skill points spread over five level-1 skills, from which higher level-2 values are
' derived. Names come at random from the USFirstName and USLastName tables of default.dat, which
' stays open through both passes and is closed in the Finally block. Every coach is appended to
' CoachList with CoachList.Count()+1 as CoachID and League.TotalCIDs+1 as UniqueCID, and the
' counter is bumped after each add.
Partial Public Class frmCreate4
    Inherits LoadOnceForm

    ''' <summary>
    ''' Team slots are filled in the order 1 to 4 for each team, and later slots depend on earlier
    ''' ones. A slot-3 salary is checked against the slot-2 coach and a slot-4 salary against the
    ''' slot-3 coach, both looked up in CoachList. Contract length for slots 2 to 4 is copied from
    ''' the slot-1 coach. So when a later slot is built, the earlier slots must already point at
    ''' coaches in CoachList, whether those coaches already existed or were just made in this pass.
    ''' </summary>
    Private Sub CreateNewCoaches()

        Dim db As DAO.Database
        Dim rs As DAO.Recordset
        Dim i As Short
        ' Record count of a name table, read afresh for first names and then for last names; it
        ' bounds the random Id picked for each lookup.
        Dim CoachCount As Integer
        ' Scratch Short reused for every random draw: percent rolls of 1 to 100, share
        ' percentages, the photo number and the name Id.
        Dim RandPortion As Short
        ' Prestige starts as the coach's prestige figure, which sets reputation and salary. After
        ' 100 is subtracted it is the remaining skill-point pool, and it ends at 0, or stays
        ' negative when the pool started below zero.
        Dim CID, Prestige As Short
        Dim r, K As Short
        ' DList(1) to DList(5) hold the percentage of the remaining pool given to recruiting,
        ' offense, defense, player development and scouting, in that order.
        Dim DList(5) As Short
        ' A fresh clsCoach is created for each generated coach before its fields are set, so each
        ' CoachList entry is its own object.
        Dim M As New clsCoach

        'Check to see if we are working with the default roster or the imported roster
        If frmCreate.chkImportedRosters.CheckState <> CheckState.Checked Then
            ' default.dat is opened only to read the name tables. The Try starts after this open,
            ' so if the open throws, the Finally block does not run.
            db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\default.dat")
            Try
            ' TeamList is walked from index 1 to Count(), the same 1-based indexing this code uses
            ' for CoachList.
            For i = 1 To TeamList.Count()
                For r = 1 To 4
                    ' A slot holding 0 has no coach, and only such slots get one. Filled slots
                    ' keep their coach, so teams with complete staffs add nothing.
                    If TeamList.Item(i).GetCoachID(r) = 0 Then
                        ' The coach's prestige comes from the team's historical prestige and the
                        ' slot number r, so the same team can yield different figures for its four
                        ' slots.
                        Prestige = CalculateCoachPrestige(TeamList.Item(i).HistoricalPrestige, r)
                        ' The new ID is the index the coach will take once appended at the end of
                        ' CoachList. It is written into the team's slot at once, before the coach
                        ' exists, and later slots of the same team read it back through
                        ' CoachList.Item.
                        CID = CoachList.Count() + 1
                        TeamList.Item(i).SetCoachID(CID, r)
                        M = New clsCoach
                        With M
                            ' A team academics rating of 10 or more gives an academics value of 5,
                            ' and 7 to 9 gives 4. Below 7 the value is a random 1 to 3, so a
                            ' low-academics team never gets a 4 or 5.
                            If TeamList.Item(i).Academics >= 10 Then
                                .Academics = 5
                            ElseIf TeamList.Item(i).Academics >= 7 Then
                                .Academics = 4
                            Else
                                .Academics = Int(Rnd() * 3) + 1
                            End If
                            .AllAmericanPlayers = 0
                            .AlmaMater = 0
                            .AllConfPlayers = 0
                            ' Slot-1 coaches get ambition 4 or 5; every other slot gets 1 to 5.
                            If r = 1 Then
                                .Ambition = Int(Rnd() * 2) + 4
                            Else
                                .Ambition = Int(Rnd() * 5) + 1
                            End If
                            .CareerEarnings = 0
                            .Championships = 0
                            ' Age is 35 to 64 inclusive, since Int(Rnd()*30) yields 0 to 29.
                            .CoachAge = Int(Rnd() * 30) + 35
                            .CoachExperience = 0
                            .CoachID = CID
                            .CoachLosses = 0
                            .CoachWins = 0
                            .ConfChamps = 0
                            .ConfCOY = 0
                            'small wiggle room for each rank to allow slightly different contracts
                            If r = 1 Then
                                ' The salary tier is set by the team's current plus historical
                                ' prestige, and the base pay by the coach's Prestige. The L suffix
                                ' makes the product a Long, because Prestige*3375 far exceeds the
                                ' Short range. For example, Prestige 400 gives
                                ' Int(1,350,000/1000)*1000 = 1,350,000. The random part runs from
                                ' -10,000 to +39,000 in whole thousands: Int(Rnd()*50000)-10000
                                ' lies in -10,000 to 39,999, and Int floors after dividing by
                                ' 1000.
                                If TeamList.Item(i).CurrentPrestige + TeamList.Item(i).HistoricalPrestige >= 80 Then
                                    .ContractPerYear = Int(Prestige * 3375L / 1000) * 1000 + Int((Int(Rnd() * 50000) - 10000) / 1000) * 1000
                                ElseIf TeamList.Item(i).CurrentPrestige + TeamList.Item(i).HistoricalPrestige >= 70 Then
                                    ' Same pattern at a lower rate. The random part here runs from
                                    ' -5,000 to +24,000 in thousands.
                                    .ContractPerYear = Int(Prestige * 2500L / 1000) * 1000 + Int((Int(Rnd() * 30000) - 5000) / 1000) * 1000
                                ElseIf TeamList.Item(i).CurrentPrestige + TeamList.Item(i).HistoricalPrestige >= 60 Then
                                    ' Base is Prestige*1.9 rounded down to the thousand. The
                                    ' adjustment spans -4,000 to +13,000, because
                                    ' Int(Rnd()*17500)-4000 lies in -4,000 to 13,499.
                                    .ContractPerYear = Int(Prestige * 1900L / 1000) * 1000 + Int((Int(Rnd() * 17500) - 4000) / 1000) * 1000
                                ElseIf TeamList.Item(i).CurrentPrestige + TeamList.Item(i).HistoricalPrestige >= 50 Then
                                    .ContractPerYear = Int(Prestige * 1250L / 1000) * 1000 + Int((Int(Rnd() * 14000) - 3000) / 1000) * 1000
                                ElseIf TeamList.Item(i).CurrentPrestige + TeamList.Item(i).HistoricalPrestige >= 35 Then
                                    ' Each lower tier keeps the thousand-step rounding. From this
                                    ' tier down the adjustment is -2,000 to +7,000.
                                    .ContractPerYear = Int(Prestige * 800L / 1000) * 1000 + Int((Int(Rnd() * 10000) - 2000) / 1000) * 1000
                                ElseIf TeamList.Item(i).CurrentPrestige + TeamList.Item(i).HistoricalPrestige >= 20 Then
                                    .ContractPerYear = Int(Prestige * 600L / 1000) * 1000 + Int((Int(Rnd() * 10000) - 2000) / 1000) * 1000
                                Else
                                    .ContractPerYear = Int(Prestige * 400L / 1000) * 1000 + Int((Int(Rnd() * 10000) - 2000) / 1000) * 1000
                                End If
                                ' Slot-1 contracts last 2 to 5 years.
                                .ContractYears = Int(Rnd() * 4) + 2
                            Else
                                If r = 2 Then
                                    ' Slot-2 pay has three tiers. The 80 threshold matches slot 1,
                                    ' but anything from 30 up falls in the middle tier. For
                                    ' example, Prestige 300 at a top team gives 150,000 plus
                                    ' -2,000 to +7,000.
                                    If TeamList.Item(i).CurrentPrestige + TeamList.Item(i).HistoricalPrestige >= 80 Then
                                        .ContractPerYear = Int(Prestige * 500L / 1000) * 1000 + Int((Int(Rnd() * 10000) - 2000) / 1000) * 1000
                                    ElseIf TeamList.Item(i).CurrentPrestige + TeamList.Item(i).HistoricalPrestige >= 30 Then
                                        ' Adjustment here is -2,000 to +3,000, since
                                        ' Int(Rnd()*6000)-2000 lies in -2,000 to 3,999.
                                        .ContractPerYear = Int(Prestige * 350L / 1000) * 1000 + Int((Int(Rnd() * 6000) - 2000) / 1000) * 1000
                                    Else
                                        ' Adjustment is -2,000 to +2,000, since
                                        ' Int(Rnd()*5000)-2000 lies in -2,000 to 2,999.
                                        .ContractPerYear = Int(Prestige * 250L / 1000) * 1000 + Int((Int(Rnd() * 5000) - 2000) / 1000) * 1000
                                    End If
                                ElseIf r = 3 Then
                                    ' Slot-3 pay has no tier and depends only on Prestige. The
                                    ' adjustment is -2,000 to +7,000.
                                    .ContractPerYear = Int(Prestige * 250L / 1000) * 1000 + Int((Int(Rnd() * 10000) - 2000) / 1000) * 1000
                                    ' If the slot-3 coach would earn more than the team's slot-2
                                    ' coach, the pay drops to 15,000 below that coach's pay. For
                                    ' example, a slot-2 salary of 100,000 against a drawn 120,000
                                    ' leaves 85,000. This is why slot 2 must already be filled.
                                    If .ContractPerYear > CoachList.Item(TeamList.Item(i).GetCoachID(2)).ContractPerYear Then .ContractPerYear = CoachList.Item(TeamList.Item(i).GetCoachID(2)).ContractPerYear - 15000
                                Else
                                    ' Slot-4 base is Prestige*100L/1000, rounded down to the
                                    ' thousand, plus -2,000 to +7,000.
                                    .ContractPerYear = Int(Prestige * 100L / 1000) * 1000 + Int((Int(Rnd() * 10000) - 2000) / 1000) * 1000
                                    ' A slot-4 salary above the slot-3 coach's is cut to 5,000
                                    ' below it, so pay never rises from slot 3 to slot 4.
                                    If .ContractPerYear > CoachList.Item(TeamList.Item(i).GetCoachID(3)).ContractPerYear Then .ContractPerYear = CoachList.Item(TeamList.Item(i).GetCoachID(3)).ContractPerYear - 5000
                                End If
                                ' Slots 2 to 4 share the slot-1 coach's contract length, read from
                                ' CoachList through the team's slot-1 ID.
                                .ContractYears = CoachList.Item(TeamList.Item(i).GetCoachID(1)).ContractYears
                            End If
                            ' The reputation values must be set here, before Prestige is turned
                            ' into the skill pool below. Prestige 300 gives Int(0.6*20) = 12 for
                            ' CurrentRep, and 300 falls in the 276 to 325 step, giving 37 for
                            ' HistoricalRep.
                            .CurrentRep = Int((Prestige / 500) * 20)
                            ' These ratings are 2 to 9, 2 to 9, 1 to 10, 1 to 200 and 1 to 5 in
                            ' turn, each from an independent Rnd draw.
                            .CrashDefReb = Int(Rnd() * 8) + 2
                            .CrashOffReb = Int(Rnd() * 8) + 2
                            .DefIntesity = Int(Rnd() * 10) + 1
                            .Destiny = Int(Rnd() * 200) + 1
                            .DevPoints = 0
                            .Discipline = Int(Rnd() * 5) + 1
                            .DraftedPlayers = 0
                            .Final4s = 0
                            .FireRating = 10
                            ' HistoricalRep is a step table on Prestige: up to 150 gives 4, then
                            ' 12, 29, 37, 50 and 63, and anything above 425 gives 70.
                            If Prestige <= 150 Then
                                .HistoricalRep = 4
                            ElseIf Prestige <= 200 Then
                                .HistoricalRep = 12
                            ElseIf Prestige <= 275 Then
                                .HistoricalRep = 29
                            ElseIf Prestige <= 325 Then
                                .HistoricalRep = 37
                            ElseIf Prestige <= 375 Then
                                .HistoricalRep = 50
                            ElseIf Prestige <= 425 Then
                                .HistoricalRep = 63
                            Else
                                .HistoricalRep = 70
                            End If
                            ' A roll of 1 to 100 gives integrity 1 at 2%, 2 at 5%, 3 at 63%, 4 at
                            ' 20% and 5 at 10%.
                            RandPortion = Int(Rnd() * 100) + 1
                            If RandPortion <= 2 Then
                                .Integrity = 1
                            ElseIf RandPortion <= 7 Then
                                .Integrity = 2
                            ElseIf RandPortion <= 70 Then
                                .Integrity = 3
                            ElseIf RandPortion <= 90 Then
                                .Integrity = 4
                            Else
                                .Integrity = 5
                            End If
                            .IsHuman = False
                            .Level = r
                            ' Defense 1 comes 80% of the time, with a zone value of 1 to 4.
                            ' Defenses 2 to 5 come at 10%, 4%, 3% and 3%, each with a zone value
                            ' of 4 to 10, so a zone value of 4 can occur under any defense. The
                            ' last test, <= 100, always holds for a 1-to-100 roll.
                            RandPortion = Int(Rnd() * 100) + 1
                            If RandPortion <= 80 Then
                                .MainDef = 1
                                .ZoneD = Int(Rnd() * 4) + 1
                            ElseIf RandPortion <= 90 Then
                                .MainDef = 2
                                .ZoneD = Int(Rnd() * 7) + 4
                            ElseIf RandPortion <= 94 Then
                                .MainDef = 3
                                .ZoneD = Int(Rnd() * 7) + 4
                            ElseIf RandPortion <= 97 Then
                                .MainDef = 4
                                .ZoneD = Int(Rnd() * 7) + 4
                            ElseIf RandPortion <= 100 Then
                                .MainDef = 5
                                .ZoneD = Int(Rnd() * 7) + 4
                            End If
                            ' MainPress uses the same 80/10/4/3/3 split as MainDef, with no
                            ' matching secondary value.
                            RandPortion = Int(Rnd() * 100) + 1
                            If RandPortion <= 80 Then
                                .MainPress = 1
                            ElseIf RandPortion <= 90 Then
                                .MainPress = 2
                            ElseIf RandPortion <= 94 Then
                                .MainPress = 3
                            ElseIf RandPortion <= 97 Then
                                .MainPress = 4
                            ElseIf RandPortion <= 100 Then
                                .MainPress = 5
                            End If
                            .MainTournAppear = 0
                            .Mentor = 0
                            .NationalCOY = 0
                            .NationalPOYs = 0
                            ' The offense value comes from four bands: 70 to 89 at 80%, 40 to 69
                            ' at 10%, 80 to 99 at 5% and 20 to 39 at 5%. The first and third bands
                            ' overlap, so 80 to 89 can come from either.
                            RandPortion = Int(Rnd() * 100) + 1
                            If RandPortion <= 80 Then
                                .NormalOff = Int(Rnd() * 20) + 70
                            ElseIf RandPortion <= 90 Then
                                .NormalOff = Int(Rnd() * 30) + 40
                            ElseIf RandPortion <= 95 Then
                                .NormalOff = Int(Rnd() * 20) + 80
                            ElseIf RandPortion <= 100 Then
                                .NormalOff = Int(Rnd() * 20) + 20
                            End If
                            ' The value is rounded down to a multiple of 5: 87 becomes Int(17.4)*5
                            ' = 85, and 99 becomes 95. It is read back through the property, which
                            ' is why this step comes after the band draw.
                            .NormalOff = Int(.NormalOff / 100 * 20) * 5
                            ' OffFocus is 3 at 70%, 4 at 10%, 2 at 10%, 1 at 5% and 5 at 5%.
                            RandPortion = Int(Rnd() * 100) + 1
                            If RandPortion <= 70 Then
                                .OffFocus = 3
                            ElseIf RandPortion <= 80 Then
                                .OffFocus = 4
                            ElseIf RandPortion <= 90 Then
                                .OffFocus = 2
                            ElseIf RandPortion <= 95 Then
                                .OffFocus = 1
                            Else
                                .OffFocus = 5
                            End If
                            ' Pace and player preference are 2 to 9.
                            .OffPace = Int(Rnd() * 8) + 2
                            .PlayerPref = Int(Rnd() * 8) + 2
                            ' FullCtD falls mostly at 3 or 4, with 55% of rolls. The tail is 10 at
                            ' 1%, 9 and 8 at 2% each, 7 and 6 at 5% each, 5 at 10%, 2 at 15% and 1
                            ' at 5%.
                            RandPortion = Int(Rnd() * 100) + 1
                            If RandPortion <= 1 Then
                                .FullCtD = 10
                            ElseIf RandPortion <= 3 Then
                                .FullCtD = 9
                            ElseIf RandPortion <= 5 Then
                                .FullCtD = 8
                            ElseIf RandPortion <= 10 Then
                                .FullCtD = 7
                            ElseIf RandPortion <= 15 Then
                                .FullCtD = 6
                            ElseIf RandPortion <= 25 Then
                                .FullCtD = 5
                            ElseIf RandPortion <= 50 Then
                                .FullCtD = 4
                            ElseIf RandPortion <= 80 Then
                                .FullCtD = 3
                            ElseIf RandPortion <= 95 Then
                                .FullCtD = 2
                            Else
                                .FullCtD = 1
                            End If
                            .RecPoints = 0
                            .SecondTournAppear = 0
                            .SecondTournChamps = 0
                            'First Name
                            rs = db.OpenRecordset("USFirstName")
                            ' The table is opened once just to count its rows, then closed. The
                            ' count is taken again for every coach.
                            CoachCount = rs.RecordCount
                            rs.Close()
                            ' The Id is drawn from 1 to the row count, so the lookup assumes the
                            ' table's Id values run without gaps from 1. Field access on an empty
                            ' result would fail.
                            RandPortion = Int(CoachCount * Rnd()) + 1
                            rs = db.OpenRecordset("SELECT FirstName FROM USFirstName WHERE Id = " & RandPortion)
                            .SetFirstName(rs.Fields("FirstName").Value)
                            rs.Close()
                            'Last Name
                            rs = db.OpenRecordset("USLastName")
                            ' Last names follow the same count-then-select pattern against
                            ' USLastName.
                            CoachCount = rs.RecordCount
                            rs.Close()
                            RandPortion = Int(CoachCount * Rnd()) + 1
                            rs = db.OpenRecordset("SELECT LastName FROM USLastName WHERE Id = " & RandPortion)
                            .SetLastName(rs.Fields("LastName").Value)
                            rs.Close()
                            .SetCoachPassword("password")
                            ' The photo file name is a number from 1 to 122 plus ".jpg", because
                            ' Int(Rnd()*121) yields 0 to 120 before the +1.
                            RandPortion = Int(Rnd() * 121) + 1
                            .SetCoachPhoto(RandPortion & ".jpg")
                            ' Every level-1 skill starts at 20 before any prestige points are
                            ' added.
                            .SetDefSkill(20, 1)
                            .SetDevPlayer(20, 1)
                            .SetOffSkill(20, 1)
                            .SetRecruiting(20, 1)
                            .SetScouting(20, 1)
                            ' The pool is the prestige above 100. For example, 300 leaves 200
                            ' points. A figure below 100 gives a negative pool, and the steps
                            ' below then subtract from skills instead.
                            Prestige = Prestige - 100
                            'Determine Where to Randomly Place A Portion of Points
                            RandPortion = Int(Rnd() * 100) + 1
                            ' The first step spends part of the pool by a 1-to-100 roll. Rolls of
                            ' 1 to 5 split 20% of the pool into every skill and end the pool.
                            ' Rolls of 6 to 30 put up to 40 points into one skill, each skill
                            ' taking a 5% band. Any other roll spreads points evenly.
                            If RandPortion <= 5 Then
                                ' With a pool of 200, each skill gains 40 and ends at 60. Setting
                                ' the pool to 0 means the share step below adds nothing.
                                .SetDefSkill(.GetDefSkill(1) + Int(Prestige * 0.2), 1)
                                .SetDevPlayer(.GetDevPlayer(1) + Int(Prestige * 0.2), 1)
                                .SetOffSkill(.GetOffSkill(1) + Int(Prestige * 0.2), 1)
                                .SetRecruiting(.GetRecruiting(1) + Int(Prestige * 0.2), 1)
                                .SetScouting(.GetScouting(1) + Int(Prestige * 0.2), 1)
                                Prestige = 0
                            ElseIf RandPortion <= 10 Then
                                ' When fewer than 40 points remain, the whole pool, even a
                                ' negative one, goes into this skill and the pool ends at 0.
                                If Prestige >= 40 Then
                                    .SetDefSkill(.GetDefSkill(1) + 40, 1)
                                    Prestige = Prestige - 40
                                Else
                                    .SetDefSkill(.GetDefSkill(1) + Prestige, 1)
                                    Prestige = 0
                                End If
                            ElseIf RandPortion <= 15 Then
                                If Prestige >= 40 Then
                                    .SetDevPlayer(.GetDevPlayer(1) + 40, 1)
                                    Prestige = Prestige - 40
                                Else
                                    .SetDevPlayer(.GetDevPlayer(1) + Prestige, 1)
                                    Prestige = 0
                                End If
                            ElseIf RandPortion <= 20 Then
                                If Prestige >= 40 Then
                                    .SetOffSkill(.GetOffSkill(1) + 40, 1)
                                    Prestige = Prestige - 40
                                Else
                                    .SetOffSkill(.GetOffSkill(1) + Prestige, 1)
                                    Prestige = 0
                                End If
                            ElseIf RandPortion <= 25 Then
                                If Prestige >= 40 Then
                                    .SetRecruiting(.GetRecruiting(1) + 40, 1)
                                    Prestige = Prestige - 40
                                Else
                                    .SetRecruiting(.GetRecruiting(1) + Prestige, 1)
                                    Prestige = 0
                                End If
                            ElseIf RandPortion <= 30 Then
                                If Prestige >= 40 Then
                                    .SetScouting(.GetScouting(1) + 40, 1)
                                    Prestige = Prestige - 40
                                Else
                                    .SetScouting(.GetScouting(1) + Prestige, 1)
                                    Prestige = 0
                                End If
                            Else
                                ' In the spread branch, a pool of 50 or more gives 10 to each
                                ' skill and keeps the rest. A smaller pool gives 10% of it to each
                                ' skill and keeps half: a pool of 40 adds 4 to each skill and
                                ' leaves 20.
                                If Prestige >= 50 Then
                                    .SetDefSkill(.GetDefSkill(1) + 10, 1)
                                    .SetDevPlayer(.GetDevPlayer(1) + 10, 1)
                                    .SetOffSkill(.GetOffSkill(1) + 10, 1)
                                    .SetRecruiting(.GetRecruiting(1) + 10, 1)
                                    .SetScouting(.GetScouting(1) + 10, 1)
                                    Prestige = Prestige - 50
                                Else
                                    .SetDefSkill(.GetDefSkill(1) + Int(Prestige * 0.1), 1)
                                    .SetDevPlayer(.GetDevPlayer(1) + Int(Prestige * 0.1), 1)
                                    .SetOffSkill(.GetOffSkill(1) + Int(Prestige * 0.1), 1)
                                    .SetRecruiting(.GetRecruiting(1) + Int(Prestige * 0.1), 1)
                                    .SetScouting(.GetScouting(1) + Int(Prestige * 0.1), 1)
                                    ' Int floors, so a negative pool stays negative after halving,
                                    ' and that skips the share step below.
                                    Prestige = Int(Prestige * 0.5)
                                End If
                            End If
                            'Randomly Place Remaining Points
                            If Prestige >= 0 Then
                                For K = 1 To 5
                                    DList(K) = 0
                                Next K
                                ' Recruiting gets 15% to 45% of the pool, since Int(Rnd()*31)
                                ' gives 0 to 30.
                                RandPortion = Int(Rnd() * 31) + 15
                                ' If the share would push recruiting past 95, it shrinks to what
                                ' reaches 95. For example, recruiting 60 with a pool of 200 and a
                                ' 40% draw would reach 140, so the share becomes Int(35/200*100) =
                                ' 17%, which adds 34 for a total of 94.
                                If .GetRecruiting(1) + Int(RandPortion / 100 * Prestige) <= 95 Then
                                    DList(1) = RandPortion
                                Else
                                    DList(1) = Int((95 - .GetRecruiting(1)) / Prestige * 100)
                                End If
                                ' A fair coin decides whether offense or defense draws its share
                                ' first. The first draw has the wider range, so neither skill is
                                ' always favored.
                                RandPortion = Int(Rnd() * 100) + 1
                                If RandPortion <= 50 Then
                                    ' The first of the two draws gets 1 to (80 - recruiting share)
                                    ' percent. This holds back at least 20 points of the 100 for
                                    ' the later shares.
                                    RandPortion = Int(Rnd() * (100 - DList(1) - 20)) + 1
                                    If .GetOffSkill(1) + Int(RandPortion / 100 * Prestige) <= 95 Then
                                        DList(2) = RandPortion
                                    Else
                                        DList(2) = Int((95 - .GetOffSkill(1)) / Prestige * 100)
                                    End If
                                    ' The second draw gets 1 to (90 - the two earlier shares)
                                    ' percent. For example, shares of 30 and 20 allow 1 to 40.
                                    RandPortion = Int(Rnd() * (100 - DList(1) - DList(2) - 10)) + 1
                                    If .GetDefSkill(1) + Int(RandPortion / 100 * Prestige) <= 95 Then
                                        DList(3) = RandPortion
                                    Else
                                        DList(3) = Int((95 - .GetDefSkill(1)) / Prestige * 100)
                                    End If
                                Else
                                    RandPortion = Int(Rnd() * (100 - DList(1) - 20)) + 1
                                    If .GetDefSkill(1) + Int(RandPortion / 100 * Prestige) <= 95 Then
                                        DList(3) = RandPortion
                                    Else
                                        DList(3) = Int((95 - .GetDefSkill(1)) / Prestige * 100)
                                    End If
                                    RandPortion = Int(Rnd() * (100 - DList(1) - DList(3) - 10)) + 1
                                    If .GetOffSkill(1) + Int(RandPortion / 100 * Prestige) <= 95 Then
                                        DList(2) = RandPortion
                                    Else
                                        DList(2) = Int((95 - .GetOffSkill(1)) / Prestige * 100)
                                    End If
                                End If
                                ' Development gets 1 to (100 - the three earlier shares) percent,
                                ' and the same 95 limit applies.
                                RandPortion = Int(Rnd() * (100 - DList(1) - DList(2) - DList(3))) + 1
                                If .GetDevPlayer(1) + Int(RandPortion / 100 * Prestige) <= 95 Then
                                    DList(4) = RandPortion
                                Else
                                    DList(4) = Int((95 - .GetDevPlayer(1)) / Prestige * 100)
                                End If
                                ' Scouting gets whatever percentage remains, so before any cuts
                                ' the five shares total exactly 100.
                                RandPortion = 100 - DList(1) - DList(2) - DList(3) - DList(4)
                                If .GetScouting(1) + Int(RandPortion / 100 * Prestige) <= 95 Then
                                    DList(5) = RandPortion
                                Else
                                    DList(5) = Int((95 - .GetScouting(1)) / Prestige * 100)
                                End If
                                ' Percentage freed by the 95 cuts is handed back evenly: each
                                ' skill gets Int(left*0.2). With 23 left, each gains 4, and 3 go
                                ' unused; with fewer than 5 left, nothing changes. The extra can
                                ' push a skill past 95.
                                RandPortion = 100 - DList(1) - DList(2) - DList(3) - DList(4) - DList(5)
                                If RandPortion > 0 Then
                                    DList(1) = DList(1) + Int(RandPortion * 0.2)
                                    DList(2) = DList(2) + Int(RandPortion * 0.2)
                                    DList(3) = DList(3) + Int(RandPortion * 0.2)
                                    DList(4) = DList(4) + Int(RandPortion * 0.2)
                                    DList(5) = DList(5) + Int(RandPortion * 0.2)
                                End If
                                ' Shares become points, floored separately for each skill. With a
                                ' pool of 150, skills at 30, and shares of 30, 20, 25, 10 and 15,
                                ' the skills end at recruiting 75, offense 60, defense 67,
                                ' development 45 and scouting 52.
                                .SetDefSkill(.GetDefSkill(1) + Int(Prestige * (DList(3) / 100)), 1)
                                .SetDevPlayer(.GetDevPlayer(1) + Int(Prestige * (DList(4) / 100)), 1)
                                .SetOffSkill(.GetOffSkill(1) + Int(Prestige * (DList(2) / 100)), 1)
                                .SetRecruiting(.GetRecruiting(1) + Int(Prestige * (DList(1) / 100)), 1)
                                .SetScouting(.GetScouting(1) + Int(Prestige * (DList(5) / 100)), 1)
                                Prestige = 0
                            End If
                            'Cap placement for each skill rating
                            If .GetDefSkill(1) > 100 Then .SetDefSkill(100, 1)
                            If .GetDevPlayer(1) > 100 Then .SetDevPlayer(100, 1)
                            If .GetOffSkill(1) > 100 Then .SetOffSkill(100, 1)
                            If .GetRecruiting(1) > 100 Then .SetRecruiting(100, 1)
                            If .GetScouting(1) > 100 Then .SetScouting(100, 1)
                            'Sub coach variability
                            If r = 1 Then
                                ' Level 2 of each skill is the level-1 value raised by a
                                ' percentage drawn separately for each skill. Slot 1 draws 0% to
                                ' 10%, slot 2 draws 5% to 15%, and other slots draw 0% to 15%. For
                                ' example, 67 raised by 12% gives Int(75.04) = 75. Level 2 is
                                ' therefore never below level 1 before capping.
                                RandPortion = Int(Rnd() * 11) + 0
                                .SetDefSkill(Int(.GetDefSkill(1) * (1 + (RandPortion / 100))), 2)
                                RandPortion = Int(Rnd() * 11) + 0
                                .SetDevPlayer(Int(.GetDevPlayer(1) * (1 + (RandPortion / 100))), 2)
                                RandPortion = Int(Rnd() * 11) + 0
                                .SetOffSkill(Int(.GetOffSkill(1) * (1 + (RandPortion / 100))), 2)
                                RandPortion = Int(Rnd() * 11) + 0
                                .SetRecruiting(Int(.GetRecruiting(1) * (1 + (RandPortion / 100))), 2)
                                RandPortion = Int(Rnd() * 11) + 0
                                .SetScouting(Int(.GetScouting(1) * (1 + (RandPortion / 100))), 2)

                            ElseIf r = 2 Then
                                ' Slot 2 always gets at least a 5% rise; for example, a level-1
                                ' value of 20 becomes 21 to 23.
                                RandPortion = Int(Rnd() * 11) + 5
                                .SetDefSkill(Int(.GetDefSkill(1) * (1 + (RandPortion / 100))), 2)
                                RandPortion = Int(Rnd() * 11) + 5
                                .SetDevPlayer(Int(.GetDevPlayer(1) * (1 + (RandPortion / 100))), 2)
                                RandPortion = Int(Rnd() * 11) + 5
                                .SetOffSkill(Int(.GetOffSkill(1) * (1 + (RandPortion / 100))), 2)
                                RandPortion = Int(Rnd() * 11) + 5
                                .SetRecruiting(Int(.GetRecruiting(1) * (1 + (RandPortion / 100))), 2)
                                RandPortion = Int(Rnd() * 11) + 5
                                .SetScouting(Int(.GetScouting(1) * (1 + (RandPortion / 100))), 2)
                            Else
                                ' Slots 3 and 4 draw from 0% to 15%, the widest spread.
                                RandPortion = Int(Rnd() * 16) + 0
                                .SetDefSkill(Int(.GetDefSkill(1) * (1 + (RandPortion / 100))), 2)
                                RandPortion = Int(Rnd() * 16) + 0
                                .SetDevPlayer(Int(.GetDevPlayer(1) * (1 + (RandPortion / 100))), 2)
                                RandPortion = Int(Rnd() * 16) + 0
                                .SetOffSkill(Int(.GetOffSkill(1) * (1 + (RandPortion / 100))), 2)
                                RandPortion = Int(Rnd() * 16) + 0
                                .SetRecruiting(Int(.GetRecruiting(1) * (1 + (RandPortion / 100))), 2)
                                RandPortion = Int(Rnd() * 16) + 0
                                .SetScouting(Int(.GetScouting(1) * (1 + (RandPortion / 100))), 2)
                            End If
                            'Cap subcoach ratings
                            If .GetDefSkill(2) > 100 Then .SetDefSkill(100, 2)
                            ' A level-1 value of 100 can give up to 115 at level 2, which this cap
                            ' brings back to 100.
                            If .GetDevPlayer(2) > 100 Then .SetDevPlayer(100, 2)
                            If .GetOffSkill(2) > 100 Then .SetOffSkill(100, 2)
                            If .GetRecruiting(2) > 100 Then .SetRecruiting(100, 2)
                            If .GetScouting(2) > 100 Then .SetScouting(100, 2)
                            ' Rotation is 2 to 9.
                            .Rotation = Int(Rnd() * 8) + 2
                            .ScoutPoints = 0
                            .Sweet16s = 0
                            ' The coach takes the team's TeamID, matching the team slot that
                            ' already holds its CoachID.
                            .TeamID = TeamList.Item(i).TeamID
                            ' Temper is 5 or 6 on 40% of rolls. The rest split as 10 at 1%, 9 at
                            ' 3%, 8 at 6%, 7 at 10%, 4 at 15%, 3 and 2 at 10% each, and 1 at 5%.
                            RandPortion = Int(Rnd() * 100) + 1
                            If RandPortion <= 1 Then
                                .Temper = 10
                            ElseIf RandPortion <= 4 Then
                                .Temper = 9
                            ElseIf RandPortion <= 10 Then
                                .Temper = 8
                            ElseIf RandPortion <= 20 Then
                                .Temper = 7
                            ElseIf RandPortion <= 40 Then
                                .Temper = 6
                            ElseIf RandPortion <= 60 Then
                                .Temper = 5
                            ElseIf RandPortion <= 75 Then
                                .Temper = 4
                            ElseIf RandPortion <= 85 Then
                                .Temper = 3
                            ElseIf RandPortion <= 95 Then
                                .Temper = 2
                            Else
                                .Temper = 1
                            End If
                            ' Transition offense is the remainder of the 100 points, so NormalOff
                            ' 85 gives 15. Both always stay multiples of 5.
                            .TransOff = 100 - .NormalOff
                            .TwentyWinSeasons = 0
                            ' UniqueCID is read from the league counter before the add. The
                            ' counter is bumped only after the add, so each coach gets the next
                            ' number.
                            .UniqueCID = League.TotalCIDs + 1
                        End With
                        ' After this add, CoachList.Item(CID) returns this coach, which the slot-3
                        ' and slot-4 salary checks for the same team rely on.
                        CoachList.Add(M)
                        League.TotalCIDs = League.TotalCIDs + 1
                    End If
                Next r
            Next i
            'FREE AGENT COACHES
            r = 4
            ' The free-agent pass runs exactly 100 times. r now holds the generated level,
            ' starting at 4 and rotating through the levels at the end of each pass.
            i = 1
            Do Until i > 100
                ' The prestige input for a free agent is a random -9 to 70, in place of a team's
                ' historical prestige.
                RandPortion = Int(Rnd() * 80) + 1 - 10
                Prestige = CalculateCoachPrestige(RandPortion, r)
                ' Free agents take the next list position as CoachID just as team coaches do, but
                ' no team slot is given this ID.
                CID = CoachList.Count() + 1
                M = New clsCoach
                With M
                    ' With no team, academics is 1 to 5 and ambition 1 to 5 for every level.
                    .Academics = Int(Rnd() * 5) + 1
                    .AllAmericanPlayers = 0
                    .AllConfPlayers = 0
                    .AlmaMater = 0
                    .Ambition = Int(Rnd() * 5) + 1
                    .CareerEarnings = 0
                    .Championships = 0
                    .CoachAge = Int(Rnd() * 30) + 35
                    .CoachExperience = 0
                    .CoachID = CID
                    .CoachLosses = 0
                    .CoachWins = 0
                    .ConfChamps = 0
                    .ConfCOY = 0
                    ' A free agent starts with no salary and no contract years.
                    .ContractPerYear = 0
                    .ContractYears = 0
                    ' As with team coaches, both reputation values are taken from Prestige here,
                    ' before it becomes the skill pool.
                    .CurrentRep = Int((Prestige / 500) * 20)
                    .CrashDefReb = Int(Rnd() * 8) + 2
                    .CrashOffReb = Int(Rnd() * 8) + 2
                    .DefIntesity = Int(Rnd() * 10) + 1
                    .DevPoints = 0
                    .Discipline = Int(Rnd() * 5) + 1
                    .DraftedPlayers = 0
                    .Final4s = 0
                    .FireRating = 10
                    ' Same HistoricalRep step table as for team coaches.
                    If Prestige <= 150 Then
                        .HistoricalRep = 4
                    ElseIf Prestige <= 200 Then
                        .HistoricalRep = 12
                    ElseIf Prestige <= 275 Then
                        .HistoricalRep = 29
                    ElseIf Prestige <= 325 Then
                        .HistoricalRep = 37
                    ElseIf Prestige <= 375 Then
                        .HistoricalRep = 50
                    ElseIf Prestige <= 425 Then
                        .HistoricalRep = 63
                    Else
                        .HistoricalRep = 70
                    End If
                    ' Integrity, defense, press, offense, focus and FullCtD use the same roll
                    ' tables as for team coaches.
                    RandPortion = Int(Rnd() * 100) + 1
                    If RandPortion <= 2 Then
                        .Integrity = 1
                    ElseIf RandPortion <= 7 Then
                        .Integrity = 2
                    ElseIf RandPortion <= 70 Then
                        .Integrity = 3
                    ElseIf RandPortion <= 90 Then
                        .Integrity = 4
                    Else
                        .Integrity = 5
                    End If
                    .IsHuman = False
                    ' Level is the rotating r, so free agents cycle through levels 4, 2 and 3.
                    .Level = r
                    RandPortion = Int(Rnd() * 100) + 1
                    If RandPortion <= 80 Then
                        .MainDef = 1
                        .ZoneD = Int(Rnd() * 4) + 1
                    ElseIf RandPortion <= 90 Then
                        .MainDef = 2
                        .ZoneD = Int(Rnd() * 7) + 4
                    ElseIf RandPortion <= 94 Then
                        .MainDef = 3
                        .ZoneD = Int(Rnd() * 7) + 4
                    ElseIf RandPortion <= 97 Then
                        .MainDef = 4
                        .ZoneD = Int(Rnd() * 7) + 4
                    ElseIf RandPortion <= 100 Then
                        .MainDef = 5
                        .ZoneD = Int(Rnd() * 7) + 4
                    End If
                    RandPortion = Int(Rnd() * 100) + 1
                    If RandPortion <= 80 Then
                        .MainPress = 1
                    ElseIf RandPortion <= 90 Then
                        .MainPress = 2
                    ElseIf RandPortion <= 94 Then
                        .MainPress = 3
                    ElseIf RandPortion <= 97 Then
                        .MainPress = 4
                    ElseIf RandPortion <= 100 Then
                        .MainPress = 5
                    End If
                    .MainTournAppear = 0
                    .Mentor = 0
                    .NationalCOY = 0
                    .NationalPOYs = 0
                    RandPortion = Int(Rnd() * 100) + 1
                    If RandPortion <= 80 Then
                        .NormalOff = Int(Rnd() * 20) + 70
                    ElseIf RandPortion <= 90 Then
                        .NormalOff = Int(Rnd() * 30) + 40
                    ElseIf RandPortion <= 95 Then
                        .NormalOff = Int(Rnd() * 20) + 80
                    ElseIf RandPortion <= 100 Then
                        .NormalOff = Int(Rnd() * 20) + 20
                    End If
                    ' Offense is rounded down to a multiple of 5 here as well, so the TransOff
                    ' line below also gives a multiple of 5.
                    .NormalOff = Int(.NormalOff / 100 * 20) * 5
                    RandPortion = Int(Rnd() * 100) + 1
                    If RandPortion <= 70 Then
                        .OffFocus = 3
                    ElseIf RandPortion <= 80 Then
                        .OffFocus = 4
                    ElseIf RandPortion <= 90 Then
                        .OffFocus = 2
                    ElseIf RandPortion <= 95 Then
                        .OffFocus = 1
                    Else
                        .OffFocus = 5
                    End If
                    .OffPace = Int(Rnd() * 8) + 2
                    .PlayerPref = Int(Rnd() * 8) + 2
                    RandPortion = Int(Rnd() * 100) + 1
                    If RandPortion <= 1 Then
                        .FullCtD = 10
                    ElseIf RandPortion <= 3 Then
                        .FullCtD = 9
                    ElseIf RandPortion <= 5 Then
                        .FullCtD = 8
                    ElseIf RandPortion <= 10 Then
                        .FullCtD = 7
                    ElseIf RandPortion <= 15 Then
                        .FullCtD = 6
                    ElseIf RandPortion <= 25 Then
                        .FullCtD = 5
                    ElseIf RandPortion <= 50 Then
                        .FullCtD = 4
                    ElseIf RandPortion <= 80 Then
                        .FullCtD = 3
                    ElseIf RandPortion <= 95 Then
                        .FullCtD = 2
                    Else
                        .FullCtD = 1
                    End If
                    .RecPoints = 0
                    .SecondTournAppear = 0
                    .SecondTournChamps = 0
                    'First Name
                    rs = db.OpenRecordset("USFirstName")
                    ' Names come from the same tables and follow the same Id rule: Ids from 1 to
                    ' the row count, re-counted for each coach.
                    CoachCount = rs.RecordCount
                    rs.Close()
                    RandPortion = Int(CoachCount * Rnd()) + 1
                    rs = db.OpenRecordset("SELECT FirstName FROM USFirstName WHERE Id = " & RandPortion)
                    .SetFirstName(rs.Fields("FirstName").Value)
                    rs.Close()
                    'Last Name
                    rs = db.OpenRecordset("USLastName")
                    CoachCount = rs.RecordCount
                    rs.Close()
                    RandPortion = Int(CoachCount * Rnd()) + 1
                    rs = db.OpenRecordset("SELECT LastName FROM USLastName WHERE Id = " & RandPortion)
                    .SetLastName(rs.Fields("LastName").Value)
                    rs.Close()
                    .SetCoachPassword("password")
                    ' Photo numbers span 1 to 121 plus ".jpg", as for team coaches.
                    RandPortion = Int(Rnd() * 121) + 1
                    .SetCoachPhoto(RandPortion & ".jpg")
                    .SetDefSkill(20, 1)
                    .SetDevPlayer(20, 1)
                    .SetOffSkill(20, 1)
                    .SetRecruiting(20, 1)
                    .SetScouting(20, 1)
                    ' The pool is the prestige above 100. A free agent whose prestige falls below
                    ' 100 starts with a negative pool, which lowers its skills from 20.
                    Prestige = Prestige - 100
                    'Determine Where to Randomly Place A Portion of Points
                    RandPortion = Int(Rnd() * 100) + 1
                    ' The first spend uses the same roll bands as for team coaches: 5% spread 20%
                    ' of the pool to every skill, 5% each add up to 40 to one skill, and 70%
                    ' spread evenly.
                    If RandPortion <= 5 Then
                        .SetDefSkill(.GetDefSkill(1) + Int(Prestige * 0.2), 1)
                        .SetDevPlayer(.GetDevPlayer(1) + Int(Prestige * 0.2), 1)
                        .SetOffSkill(.GetOffSkill(1) + Int(Prestige * 0.2), 1)
                        .SetRecruiting(.GetRecruiting(1) + Int(Prestige * 0.2), 1)
                        .SetScouting(.GetScouting(1) + Int(Prestige * 0.2), 1)
                        Prestige = 0
                    ElseIf RandPortion <= 10 Then
                        If Prestige >= 40 Then
                            .SetDefSkill(.GetDefSkill(1) + 40, 1)
                            Prestige = Prestige - 40
                        Else
                            .SetDefSkill(.GetDefSkill(1) + Prestige, 1)
                            Prestige = 0
                        End If
                    ElseIf RandPortion <= 15 Then
                        If Prestige >= 40 Then
                            .SetDevPlayer(.GetDevPlayer(1) + 40, 1)
                            Prestige = Prestige - 40
                        Else
                            .SetDevPlayer(.GetDevPlayer(1) + Prestige, 1)
                            Prestige = 0
                        End If
                    ElseIf RandPortion <= 20 Then
                        If Prestige >= 40 Then
                            .SetOffSkill(.GetOffSkill(1) + 40, 1)
                            Prestige = Prestige - 40
                        Else
                            .SetOffSkill(.GetOffSkill(1) + Prestige, 1)
                            Prestige = 0
                        End If
                    ElseIf RandPortion <= 25 Then
                        If Prestige >= 40 Then
                            .SetRecruiting(.GetRecruiting(1) + 40, 1)
                            Prestige = Prestige - 40
                        Else
                            .SetRecruiting(.GetRecruiting(1) + Prestige, 1)
                            Prestige = 0
                        End If
                    ElseIf RandPortion <= 30 Then
                        If Prestige >= 40 Then
                            .SetScouting(.GetScouting(1) + 40, 1)
                            Prestige = Prestige - 40
                        Else
                            .SetScouting(.GetScouting(1) + Prestige, 1)
                            Prestige = 0
                        End If
                    Else
                        If Prestige >= 50 Then
                            .SetDefSkill(.GetDefSkill(1) + 10, 1)
                            .SetDevPlayer(.GetDevPlayer(1) + 10, 1)
                            .SetOffSkill(.GetOffSkill(1) + 10, 1)
                            .SetRecruiting(.GetRecruiting(1) + 10, 1)
                            .SetScouting(.GetScouting(1) + 10, 1)
                            Prestige = Prestige - 50
                        Else
                            .SetDefSkill(.GetDefSkill(1) + Int(Prestige * 0.1), 1)
                            .SetDevPlayer(.GetDevPlayer(1) + Int(Prestige * 0.1), 1)
                            .SetOffSkill(.GetOffSkill(1) + Int(Prestige * 0.1), 1)
                            .SetRecruiting(.GetRecruiting(1) + Int(Prestige * 0.1), 1)
                            .SetScouting(.GetScouting(1) + Int(Prestige * 0.1), 1)
                            Prestige = Int(Prestige * 0.5)
                        End If
                    End If
                    'Randomly Place Remaining Points
                    If Prestige >= 0 Then
                        ' The share split is the same: recruiting first, then offense and defense
                        ' in random order, then development and scouting. Each share is cut so its
                        ' skill stays at 95 or below, and freed percentage is handed back in
                        ' fifths.
                        For K = 1 To 5
                            DList(K) = 0
                        Next K
                        RandPortion = Int(Rnd() * 31) + 15
                        If .GetRecruiting(1) + Int(RandPortion / 100 * Prestige) <= 95 Then
                            DList(1) = RandPortion
                        Else
                            DList(1) = Int((95 - .GetRecruiting(1)) / Prestige * 100)
                        End If
                        RandPortion = Int(Rnd() * 100) + 1
                        If RandPortion <= 50 Then
                            RandPortion = Int(Rnd() * (100 - DList(1) - 20)) + 1
                            If .GetOffSkill(1) + Int(RandPortion / 100 * Prestige) <= 95 Then
                                DList(2) = RandPortion
                            Else
                                DList(2) = Int((95 - .GetOffSkill(1)) / Prestige * 100)
                            End If
                            RandPortion = Int(Rnd() * (100 - DList(1) - DList(2) - 10)) + 1
                            If .GetDefSkill(1) + Int(RandPortion / 100 * Prestige) <= 95 Then
                                DList(3) = RandPortion
                            Else
                                DList(3) = Int((95 - .GetDefSkill(1)) / Prestige * 100)
                            End If
                        Else
                            RandPortion = Int(Rnd() * (100 - DList(1) - 20)) + 1
                            If .GetDefSkill(1) + Int(RandPortion / 100 * Prestige) <= 95 Then
                                DList(3) = RandPortion
                            Else
                                DList(3) = Int((95 - .GetDefSkill(1)) / Prestige * 100)
                            End If
                            RandPortion = Int(Rnd() * (100 - DList(1) - DList(3) - 10)) + 1
                            If .GetOffSkill(1) + Int(RandPortion / 100 * Prestige) <= 95 Then
                                DList(2) = RandPortion
                            Else
                                DList(2) = Int((95 - .GetOffSkill(1)) / Prestige * 100)
                            End If
                        End If
                        RandPortion = Int(Rnd() * (100 - DList(1) - DList(2) - DList(3))) + 1
                        If .GetDevPlayer(1) + Int(RandPortion / 100 * Prestige) <= 95 Then
                            DList(4) = RandPortion
                        Else
                            DList(4) = Int((95 - .GetDevPlayer(1)) / Prestige * 100)
                        End If
                        RandPortion = 100 - DList(1) - DList(2) - DList(3) - DList(4)
                        If .GetScouting(1) + Int(RandPortion / 100 * Prestige) <= 95 Then
                            DList(5) = RandPortion
                        Else
                            DList(5) = Int((95 - .GetScouting(1)) / Prestige * 100)
                        End If
                        RandPortion = 100 - DList(1) - DList(2) - DList(3) - DList(4) - DList(5)
                        If RandPortion > 0 Then
                            DList(1) = DList(1) + Int(RandPortion * 0.2)
                            DList(2) = DList(2) + Int(RandPortion * 0.2)
                            DList(3) = DList(3) + Int(RandPortion * 0.2)
                            DList(4) = DList(4) + Int(RandPortion * 0.2)
                            DList(5) = DList(5) + Int(RandPortion * 0.2)
                        End If
                        ' Shares are turned into points and floored per skill, then the pool is
                        ' set to 0.
                        .SetDefSkill(.GetDefSkill(1) + Int(Prestige * (DList(3) / 100)), 1)
                        .SetDevPlayer(.GetDevPlayer(1) + Int(Prestige * (DList(4) / 100)), 1)
                        .SetOffSkill(.GetOffSkill(1) + Int(Prestige * (DList(2) / 100)), 1)
                        .SetRecruiting(.GetRecruiting(1) + Int(Prestige * (DList(1) / 100)), 1)
                        .SetScouting(.GetScouting(1) + Int(Prestige * (DList(5) / 100)), 1)
                        Prestige = 0
                    End If
                    'Cap placement for each skill rating
                    If .GetDefSkill(1) > 100 Then .SetDefSkill(100, 1)
                    If .GetDevPlayer(1) > 100 Then .SetDevPlayer(100, 1)
                    If .GetOffSkill(1) > 100 Then .SetOffSkill(100, 1)
                    If .GetRecruiting(1) > 100 Then .SetRecruiting(100, 1)
                    If .GetScouting(1) > 100 Then .SetScouting(100, 1)
                    'Sub coach variability
                    If r = 1 Then
                        ' Level 2 is derived with the same per-level percentage ranges. The level
                        ' comes from the rotating r.
                        RandPortion = Int(Rnd() * 11) + 0
                        .SetDefSkill(Int(.GetDefSkill(1) * (1 + (RandPortion / 100))), 2)
                        RandPortion = Int(Rnd() * 11) + 0
                        .SetDevPlayer(Int(.GetDevPlayer(1) * (1 + (RandPortion / 100))), 2)
                        RandPortion = Int(Rnd() * 11) + 0
                        .SetOffSkill(Int(.GetOffSkill(1) * (1 + (RandPortion / 100))), 2)
                        RandPortion = Int(Rnd() * 11) + 0
                        .SetRecruiting(Int(.GetRecruiting(1) * (1 + (RandPortion / 100))), 2)
                        RandPortion = Int(Rnd() * 11) + 0
                        .SetScouting(Int(.GetScouting(1) * (1 + (RandPortion / 100))), 2)

                    ElseIf r = 2 Then
                        RandPortion = Int(Rnd() * 11) + 5
                        .SetDefSkill(Int(.GetDefSkill(1) * (1 + (RandPortion / 100))), 2)
                        RandPortion = Int(Rnd() * 11) + 5
                        .SetDevPlayer(Int(.GetDevPlayer(1) * (1 + (RandPortion / 100))), 2)
                        RandPortion = Int(Rnd() * 11) + 5
                        .SetOffSkill(Int(.GetOffSkill(1) * (1 + (RandPortion / 100))), 2)
                        RandPortion = Int(Rnd() * 11) + 5
                        .SetRecruiting(Int(.GetRecruiting(1) * (1 + (RandPortion / 100))), 2)
                        RandPortion = Int(Rnd() * 11) + 5
                        .SetScouting(Int(.GetScouting(1) * (1 + (RandPortion / 100))), 2)
                    Else
                        RandPortion = Int(Rnd() * 16) + 0
                        .SetDefSkill(Int(.GetDefSkill(1) * (1 + (RandPortion / 100))), 2)
                        RandPortion = Int(Rnd() * 16) + 0
                        .SetDevPlayer(Int(.GetDevPlayer(1) * (1 + (RandPortion / 100))), 2)
                        RandPortion = Int(Rnd() * 16) + 0
                        .SetOffSkill(Int(.GetOffSkill(1) * (1 + (RandPortion / 100))), 2)
                        RandPortion = Int(Rnd() * 16) + 0
                        .SetRecruiting(Int(.GetRecruiting(1) * (1 + (RandPortion / 100))), 2)
                        RandPortion = Int(Rnd() * 16) + 0
                        .SetScouting(Int(.GetScouting(1) * (1 + (RandPortion / 100))), 2)
                    End If
                    'Cap subcoach ratings
                    If .GetDefSkill(2) > 100 Then .SetDefSkill(100, 2)
                    ' Level-2 values are capped at 100, as for team coaches.
                    If .GetDevPlayer(2) > 100 Then .SetDevPlayer(100, 2)
                    If .GetOffSkill(2) > 100 Then .SetOffSkill(100, 2)
                    If .GetRecruiting(2) > 100 Then .SetRecruiting(100, 2)
                    If .GetScouting(2) > 100 Then .SetScouting(100, 2)
                    .ScoutPoints = 0
                    .Sweet16s = 0
                    ' TeamID 0, together with no team slot holding this CoachID, leaves the coach
                    ' without a team.
                    .TeamID = 0
                    RandPortion = Int(Rnd() * 100) + 1
                    If RandPortion <= 1 Then
                        .Temper = 10
                    ElseIf RandPortion <= 4 Then
                        .Temper = 9
                    ElseIf RandPortion <= 10 Then
                        .Temper = 8
                    ElseIf RandPortion <= 20 Then
                        .Temper = 7
                    ElseIf RandPortion <= 40 Then
                        .Temper = 6
                    ElseIf RandPortion <= 60 Then
                        .Temper = 5
                    ElseIf RandPortion <= 75 Then
                        .Temper = 4
                    ElseIf RandPortion <= 85 Then
                        .Temper = 3
                    ElseIf RandPortion <= 95 Then
                        .Temper = 2
                    Else
                        .Temper = 1
                    End If
                    .Rotation = Int(Rnd() * 8) + 2
                    .TransOff = 100 - .NormalOff
                    .TwentyWinSeasons = 0
                    ' UniqueCID is taken before the counter is bumped after the add, keeping
                    ' free-agent IDs in one sequence with the team coaches created above.
                    .UniqueCID = League.TotalCIDs + 1
                End With
                CoachList.Add(M)
                League.TotalCIDs = League.TotalCIDs + 1
                ' After 4 the level goes back to 2, so the 100 free agents split 34 at level 4 (i
                ' = 1, 4, ..., 100), 33 at level 2 and 33 at level 3.
                If r = 4 Then r = 2 Else r = r + 1
                i = i + 1
            Loop
            ' The database is closed after every free agent has been named, or when generation
            ' stops early with an error.
            Finally
                ' rs stays Nothing only if an error strikes before the first name lookup. Any
                ' error from this Close is discarded, so it cannot replace the exception that
                ' ended the Try or keep db.Close from running.
                If rs IsNot Nothing Then
                    Try
                        rs.Close()
                    Catch
                    End Try
                End If
                ' Runs after both passes finish or after any failure inside the Try, so
                ' default.dat is not left open by this method.
                db.Close()
            End Try
        End If
    End Sub

End Class
