' Runs the computer side of one recruiting step for every team, working on the shared team list,
' recruit list and each team's 50-slot watch list. GenerateAISigningList rebuilds a computer-run
' team's watch list: it gathers eligible recruits, ranks them by scouted credits and favours
' positions the team still needs. GenerateAIBudgets reads the watch list as it stands and spends
' the team's CurrentBudget on calls, then visits, then hosted visits, before it makes scholarship
' offers and, when the league allows it, bribes. Teams that are human-owned, have a human head
' coach and have AutoOffseason off get only their own queued calls charged. Both methods move the
' popup progress bar once per team.
Option Strict Off
Option Explicit On
Partial Public Class CRecruiting
	
	''' <summary>
	''' Every cost is checked with a strict greater-than against CurrentBudget before it is
	''' deducted, and the steps run in a fixed order, so heavy early spending can starve the later
	''' steps for the same team.
	''' </summary>
	Private Sub GenerateAIBudgets()
		'Determines the amount of money (per player type) an AI team will spend on a recruit
		Dim iArrayBudget(5) As Short
		Dim SC3 As Boolean
		Dim iSkillBase, k, iSkillPoints As Short
		Dim player As Short
		Dim pos, i, j, CallListCount, CurrentIntCount As Short
		' CountPos holds, per team list index and position 1 to 5, the number of scholarship
		' offers already made; it is sized for at most 352 teams.
		Dim iTemp, iTemp2, CountPos(352, 5) As Short
		Dim CurTeam As clsTeam
		Dim TempRecruit As clsRecruit

        For pos = 1 To TeamList.Count()
            For i = 1 To 5
                CountPos(pos, i) = 0
            Next i
        Next pos

        'This determines current number of guys of position x that team has offered a scholarship
        For i = 1 To RecruitList.Count()
            TempRecruit = RecruitList.Item(i)
            For pos = 1 To TeamList.Count()
                ' These counts are taken once, before any offers are made, so offers made later in
                ' this method do not raise them.
                If TempRecruit.ScholarshipOffer(pos) = True Then CountPos(pos, TempRecruit.Position) = CountPos(pos, TempRecruit.Position) + 1
            Next pos
            TempRecruit = Nothing
        Next i

        For player = 1 To TeamList.Count
            CurTeam = TeamList.Item(player)
            ' SC3 is true only when the team's first coach slot holds a human coach; a team with
            ' no coach counts as computer-run.
            If CurTeam.GetCoachID(1) > 0 Then SC3 = CoachList.Item(CurTeam.GetCoachID(1)).IsHuman Else SC3 = False
            ' The computer logic runs unless the team is human-owned, has a human coach and
            ' AutoOffseason is off; those teams take the Else branch and only pay for their calls.
            If Not CurTeam.HumanOwned Or League.AutoOffseason = True Or SC3 = False Then
                ' On day 280, each watch-list recruit who is not Qualified is removed by shifting
                ' the later slots left and zeroing slot 50. Stepping j back rechecks the slot that
                ' just received the next entry: if slots 3 and 4 are both unqualified, both are
                ' removed.
                If League.GameDate = 280 Then
                    For j = 1 To 50
                        If CurTeam.GetWatchList(j) > 0 Then
                            If RecruitList.Item(CurTeam.GetWatchList(j)).Qualified = False Then
                                For k = j To 49
                                    CurTeam.SetWatchList(CurTeam.GetWatchList(k + 1), k)
                                Next k
                                CurTeam.SetWatchList(0, 50)
                                j = j - 1
                            End If
                        End If
                    Next j
                End If
                ' A call costs 5, and calls are queued in watch-list order, so once the budget
                ' drops to 5 or below the rest of the list gets no calls.
                iArrayBudget(1) = 5
                iArrayBudget(2) = 20

                ' All 50 call slots are cleared first so that entries from an earlier run cannot
                ' survive.
                For j = 1 To 50
                    CurTeam.SetCallList(0, j)
                Next j
                CallListCount = 0
                ' Example: with a budget of 12, the first call leaves 7, the second leaves 2, and
                ' the third is refused because 2 is not above 5.
                For j = 1 To 50
                    If CurTeam.GetWatchList(j) > 0 Then
                        If RecruitList.Item(CurTeam.GetWatchList(j)).Signed = False Then
                            If CurTeam.CurrentBudget > iArrayBudget(1) Then
                                CallListCount = CallListCount + 1
                                CurTeam.CurrentBudget = CurTeam.CurrentBudget - iArrayBudget(1)
                                CurTeam.SetCallList(CurTeam.GetWatchList(j), CallListCount)
                            End If
                        End If
                    End If
                Next j

                ' This is reached for a human team only when AutoOffseason is on; its existing
                ' visits are kept, and new visits go into the slots after the highest used slot of
                ' 4.
                If CurTeam.HumanOwned = True And SC3 = True Then
                    CurrentIntCount = 0
                    For j = 1 To 4
                        If CurTeam.GetVisiting(j) > 0 Then
                            CurrentIntCount = j
                        End If
                    Next j
                Else
                    CurrentIntCount = 0
                End If

                ' And binds tighter than Or, so visits happen on days 134 to 161, days 323 to 329,
                ' and from day 344 onward.
                If League.GameDate >= 134 And League.GameDate <= 161 Or League.GameDate >= 323 And League.GameDate <= 329 Or League.GameDate >= 344 Then
                    For j = 1 To 50
                        ' At most four visits are booked; once four are set, j is forced to 50 to
                        ' end the loop.
                        If CurrentIntCount < 4 Then
                            If CurTeam.GetWatchList(j) > 0 Then
                                ' Only unsigned recruits whose interest in this team lies between
                                ' 40 and 90 inclusive are visited.
                                If RecruitList.Item(CurTeam.GetWatchList(j)).Interest(CurTeam.TeamID) >= 40 And RecruitList.Item(CurTeam.GetWatchList(j)).Interest(CurTeam.TeamID) <= 90 And RecruitList.Item(CurTeam.GetWatchList(j)).Signed = False Then
                                    ' The visit cost depends on distance: 900 outside the team's
                                    ' region, 125 in the same state, and 700 elsewhere in the
                                    ' region. And binds before Or, so a Maryland recruit counts as
                                    ' same-state for a DC team.
                                    If GetRegionByMatch(CurTeam.GetState, RecruitList.Item(CurTeam.GetWatchList(j)).GetHomeState) = False Then
                                        iArrayBudget(5) = 900
                                    ElseIf RecruitList.Item(CurTeam.GetWatchList(j)).GetHomeState = CurTeam.GetState Or RecruitList.Item(CurTeam.GetWatchList(j)).GetHomeState = "MD" And CurTeam.GetState = "DC" Then
                                        iArrayBudget(5) = 125
                                    Else
                                        iArrayBudget(5) = 700
                                    End If
                                    ' If the budget is not strictly above the cost, this recruit
                                    ' is skipped, but later recruits with cheaper visits may still
                                    ' be booked.
                                    If CurTeam.CurrentBudget > iArrayBudget(5) Then
                                        CurrentIntCount = CurrentIntCount + 1
                                        CurTeam.CurrentBudget = CurTeam.CurrentBudget - iArrayBudget(5)
                                        CurTeam.SetVisiting(CurTeam.GetWatchList(j), CurrentIntCount)
                                        ' The roll of 1 to 100 is compared with the coach's
                                        ' GetRecruiting(1). At or under it, the pitch is the want
                                        ' with the highest GetPlayerWants value; ties keep the
                                        ' lowest k, and the pitch stays 0 if no want is above 0.
                                        ' Otherwise a random pitch from 1 to 6 is used; a rating
                                        ' of 70 picks the best pitch 70% of the time.
                                        iTemp = CShort(Int(Rnd() * 100) + 1)
                                        If TeamList.Item(player).GetCoachID(1) > 0 AndAlso iTemp <= CoachList.Item(TeamList.Item(player).GetCoachID(1)).GetRecruiting(1) Then
                                            iTemp2 = 0
                                            iTemp = 0
                                            For k = 1 To 6
                                                If RecruitList.Item(CurTeam.GetWatchList(j)).GetPlayerWants(k) > iTemp2 Then
                                                    iTemp = k
                                                    iTemp2 = RecruitList.Item(CurTeam.GetWatchList(j)).GetPlayerWants(k)
                                                End If
                                            Next k
                                            CurTeam.SetVisitPitch(iTemp, CurrentIntCount)
                                        Else
                                            CurTeam.SetVisitPitch(CShort(Int(Rnd() * 6) + 1), CurrentIntCount)
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            j = 50
                        End If
                    Next j
                End If


                ' Hosting works like visits but with 3 slots; a human team running under
                ' AutoOffseason keeps its hosted recruits and continues after the highest used
                ' slot.
                If CurTeam.HumanOwned = True And SC3 = True Then
                    CurrentIntCount = 0
                    For j = 1 To 3
                        If CurTeam.GetHosting(j) > 0 Then
                            CurrentIntCount = j
                        End If
                    Next j
                Else
                    CurrentIntCount = 0
                End If
                ' The empty Then branch leaves out hosting on days 78 to 84 and 337 to 343.
                If League.GameDate >= 78 And League.GameDate <= 84 Or League.GameDate >= 337 And League.GameDate <= 343 Then
                Else
                    For j = 1 To 50
                        If CurrentIntCount < 3 Then
                            If CurTeam.GetWatchList(j) > 0 Then
                                ' Hosting needs interest of at least 10, no earlier visit to this
                                ' team and no verbal commitment; signed status is not checked
                                ' here.
                                If RecruitList.Item(CurTeam.GetWatchList(j)).Interest(CurTeam.TeamID) >= 10 And RecruitList.Item(CurTeam.GetWatchList(j)).Visited(CurTeam.TeamID) = False And RecruitList.Item(CurTeam.GetWatchList(j)).Verbal = False Then
                                    ' Hosting costs 750 outside the region, 125 in the same state
                                    ' (the same MD/DC rule applies) and 550 elsewhere in the
                                    ' region.
                                    If GetRegionByMatch(CurTeam.GetState, RecruitList.Item(CurTeam.GetWatchList(j)).GetHomeState) = False Then
                                        iArrayBudget(4) = 750
                                    ElseIf RecruitList.Item(CurTeam.GetWatchList(j)).GetHomeState = CurTeam.GetState Or RecruitList.Item(CurTeam.GetWatchList(j)).GetHomeState = "MD" And CurTeam.GetState = "DC" Then
                                        iArrayBudget(4) = 125
                                    Else
                                        iArrayBudget(4) = 550
                                    End If
                                    If CurTeam.CurrentBudget > iArrayBudget(4) Then
                                        CurrentIntCount = CurrentIntCount + 1
                                        CurTeam.CurrentBudget = CurTeam.CurrentBudget - iArrayBudget(4)
                                        CurTeam.SetHosting(CurTeam.GetWatchList(j), CurrentIntCount)
                                    End If
                                End If
                            End If
                        Else
                            j = 50
                        End If
                    Next j
                End If
                ' Offers continue while scholarships remain; when none are left, j is set to 50 to
                ' stop.
                For j = 1 To 50
                    If CurTeam.ScholarshipsAvail > 0 Then
                        If CurTeam.GetWatchList(j) > 0 Then
                            ' An offer needs interest of 75 or more, no offer from this team yet,
                            ' and either fewer than two offers already out at that position or
                            ' CreditsPot of 650 or more. With two offers out, a recruit with
                            ' CreditsPot 600 is passed over and one with 700 gets an offer.
                            If (RecruitList.Item(CurTeam.GetWatchList(j)).Interest(CurTeam.TeamID) >= 75 And RecruitList.Item(CurTeam.GetWatchList(j)).ScholarshipOffer(CurTeam.TeamID) = False And (CountPos(player, RecruitList.Item(CurTeam.GetWatchList(j)).Position) < 2 Or RecruitList.Item(CurTeam.GetWatchList(j)).CreditsPot >= 650)) Then
                                CurTeam.ScholarshipsAvail = CurTeam.ScholarshipsAvail - 1
                                RecruitList.Item(CurTeam.GetWatchList(j)).ScholarshipOffer(CurTeam.TeamID) = True
                                ' A bribe is considered only together with a new offer, only when
                                ' the league allows it, and only if this team has no bribe
                                ' recorded for this recruit.
                                If League.AllowIllegalRec = True And RecruitList.Item(CurTeam.GetWatchList(j)).GetBribes(CurTeam.TeamID) = 0 Then
                                    ' The roll of 1 to 1000 is compared with a threshold built
                                    ' from d = 100 minus Integrity, taken as Int(d times d/20).
                                    ' Integrity 80 gives 20, a 2% chance; integrity 50 gives 125,
                                    ' a 12.5% chance. With no coach the threshold is -100, so no
                                    ' bribe happens.
                                    iTemp = CShort(Int(Rnd() * 1000) + 1)
                                    If CurTeam.GetCoachID(1) > 0 Then
                                        iTemp2 = 100 - CoachList.Item(CurTeam.GetCoachID(1)).Integrity
                                        iTemp2 = CShort(Int(iTemp2 * (iTemp2 / 20)))
                                    Else
                                        iTemp2 = -100
                                    End If
                                    If iTemp <= iTemp2 Then
                                        ' The budget tier sets the largest bribe size allowed.
                                        ' Each tier's threshold is above the cost of that size
                                        ' (70000 against 35000, 5000 against 1000), so the bribe
                                        ' cost deducted below never exceeds the budget.
                                        If CurTeam.CurrentBudget >= 70000 Then
                                            iSkillPoints = 6
                                        ElseIf CurTeam.CurrentBudget >= 40000 Then
                                            iSkillPoints = 5
                                        ElseIf CurTeam.CurrentBudget >= 15000 Then
                                            iSkillPoints = 4
                                        ElseIf CurTeam.CurrentBudget >= 7500 Then
                                            iSkillPoints = 3
                                        ElseIf CurTeam.CurrentBudget >= 6000 Then
                                            iSkillPoints = 2
                                        ElseIf CurTeam.CurrentBudget >= 5000 Then
                                            iSkillPoints = 1
                                        Else
                                            iSkillPoints = 0
                                        End If
                                        ' The size is Int(CreditsPot/600)+1, capped by the budget
                                        ' tier. CreditsPot 1300 gives 3: with a budget of 20000
                                        ' (tier 4) it stays 3, and with 6500 (tier 2) it drops to
                                        ' 2.
                                        iSkillBase = CShort(Int(RecruitList.Item(CurTeam.GetWatchList(j)).CreditsPot / 600) + 1)
                                        If iSkillPoints < iSkillBase Then iSkillBase = iSkillPoints
                                        ' The acceptance chance in percent blends lower
                                        ' ParentsWealth ((11 - ParentsWealth)/10) with lower
                                        ' Personality. The wealth weight rises from 30 to 80 as
                                        ' the size grows, and the personality weight falls to
                                        ' match. Size 3 with ParentsWealth 6 and Personality 40
                                        ' gives 25 + 30 = 55. A size of 0 leaves the chance at 0,
                                        ' so the roll always fails.
                                        iTemp2 = 0
                                        If iSkillBase = 1 Then
                                            iTemp2 = CShort(Int(((11 - RecruitList.Item(CurTeam.GetWatchList(j)).ParentsWealth) / 10) * 30) + Int(((100 - RecruitList.Item(CurTeam.GetWatchList(j)).Personality) / 100) * 70))
                                        ElseIf iSkillBase = 2 Then
                                            iTemp2 = CShort(Int(((11 - RecruitList.Item(CurTeam.GetWatchList(j)).ParentsWealth) / 10) * 40) + Int(((100 - RecruitList.Item(CurTeam.GetWatchList(j)).Personality) / 100) * 60))
                                        ElseIf iSkillBase = 3 Then
                                            iTemp2 = CShort(Int(((11 - RecruitList.Item(CurTeam.GetWatchList(j)).ParentsWealth) / 10) * 50) + Int(((100 - RecruitList.Item(CurTeam.GetWatchList(j)).Personality) / 100) * 50))
                                        ElseIf iSkillBase = 4 Then
                                            iTemp2 = CShort(Int(((11 - RecruitList.Item(CurTeam.GetWatchList(j)).ParentsWealth) / 10) * 60) + Int(((100 - RecruitList.Item(CurTeam.GetWatchList(j)).Personality) / 100) * 40))
                                        ElseIf iSkillBase = 5 Then
                                            iTemp2 = CShort(Int(((11 - RecruitList.Item(CurTeam.GetWatchList(j)).ParentsWealth) / 10) * 70) + Int(((100 - RecruitList.Item(CurTeam.GetWatchList(j)).Personality) / 100) * 30))
                                        ElseIf iSkillBase = 6 Then
                                            iTemp2 = CShort(Int(((11 - RecruitList.Item(CurTeam.GetWatchList(j)).ParentsWealth) / 10) * 80) + Int(((100 - RecruitList.Item(CurTeam.GetWatchList(j)).Personality) / 100) * 20))
                                        End If
                                        iTemp = CShort(Int(Rnd() * 100) + 1)
                                        ' When the bribe is accepted, the size is recorded for
                                        ' this team and paid for. Sizes 1 to 6 cost 1000, 2000,
                                        ' 5000, 10000, 20000 and 35000, and add 1, 3, 5, 10, 20
                                        ' and 35 interest.
                                        If iTemp <= iTemp2 Then
                                            RecruitList.Item(CurTeam.GetWatchList(j)).SetBribes(iSkillBase, CurTeam.TeamID)
                                            If iSkillBase = 1 Then
                                                CurTeam.CurrentBudget = CurTeam.CurrentBudget - 1000
                                                RecruitList.Item(CurTeam.GetWatchList(j)).Interest(CurTeam.TeamID) = RecruitList.Item(CurTeam.GetWatchList(j)).Interest(CurTeam.TeamID) + 1
                                            ElseIf iSkillBase = 2 Then
                                                CurTeam.CurrentBudget = CurTeam.CurrentBudget - 2000
                                                RecruitList.Item(CurTeam.GetWatchList(j)).Interest(CurTeam.TeamID) = RecruitList.Item(CurTeam.GetWatchList(j)).Interest(CurTeam.TeamID) + 3
                                            ElseIf iSkillBase = 3 Then
                                                CurTeam.CurrentBudget = CurTeam.CurrentBudget - 5000
                                                RecruitList.Item(CurTeam.GetWatchList(j)).Interest(CurTeam.TeamID) = RecruitList.Item(CurTeam.GetWatchList(j)).Interest(CurTeam.TeamID) + 5
                                            ElseIf iSkillBase = 4 Then
                                                CurTeam.CurrentBudget = CurTeam.CurrentBudget - 10000
                                                RecruitList.Item(CurTeam.GetWatchList(j)).Interest(CurTeam.TeamID) = RecruitList.Item(CurTeam.GetWatchList(j)).Interest(CurTeam.TeamID) + 10
                                            ElseIf iSkillBase = 5 Then
                                                CurTeam.CurrentBudget = CurTeam.CurrentBudget - 20000
                                                RecruitList.Item(CurTeam.GetWatchList(j)).Interest(CurTeam.TeamID) = RecruitList.Item(CurTeam.GetWatchList(j)).Interest(CurTeam.TeamID) + 20
                                            ElseIf iSkillBase = 6 Then
                                                CurTeam.CurrentBudget = CurTeam.CurrentBudget - 35000
                                                RecruitList.Item(CurTeam.GetWatchList(j)).Interest(CurTeam.TeamID) = RecruitList.Item(CurTeam.GetWatchList(j)).Interest(CurTeam.TeamID) + 35
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Else
                        j = 50
                    End If
                Next j

            Else

                ' For human-run teams each queued call costs 5, in slot order; a call the budget
                ' cannot cover is removed from its slot instead of charged.
                iArrayBudget(1) = 5
                For j = 1 To 50
                    If CurTeam.GetCallList(j) > 0 Then
                        If CurTeam.CurrentBudget > iArrayBudget(1) Then
                            CurTeam.CurrentBudget = CurTeam.CurrentBudget - iArrayBudget(1)
                        Else
                            CurTeam.SetCallList(0, j)
                        End If
                    End If
                Next j

            End If
            CurTeam = Nothing
            ' The progress bar advances once for every team, whichever branch ran.
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
        Next player
    End Sub


    ''' <summary>
    ''' For each team that qualifies, candidate recruit indexes are collected with a ranking credit
    ''' and sorted with the best first. Up to 50 of them are written into the watch list, with open
    ''' positions or high credits taken first.
    ''' </summary>
    Private Sub GenerateAISigningList()
        'Generates the Recruiting Priority Lists of all teams IF they are AI teams
        Dim PlayerInList(352, 1800), CreditList(352, 1800) As Short
        Dim PositionLimit(5) As Boolean
        ' NeedPositionCount counts recruits already committed to a team at each of the 5
        ' positions.
        Dim NeedPositionCount(352, 5), PlayerCount(352) As Short
        Dim PosCount, Player, Str1, Regional, HP, AnotherPos As Short
        Dim Position As Short
        Dim iTemp As Short
        Dim AcademicActive As Boolean
        Dim ShortTempN1 As Short
        Dim MatchingTeamIsHuman As Boolean
        Dim CurrentState As String
        Dim CurTeam As clsTeam
        Dim TempRecruit As clsRecruit

        For PosCount = 1 To TeamList.Count()
            For Position = 1 To 5
                NeedPositionCount(PosCount, Position) = 0
            Next Position
            PlayerCount(PosCount) = 0
        Next PosCount

        ' Position serves here as the recruit index; commitments are counted by the CommittedTeam
        ' value and read back later by team list index.
        For Position = 1 To RecruitList.Count
            TempRecruit = RecruitList.Item(Position)
            If TempRecruit.CommittedTeam > 0 Then
                NeedPositionCount(TempRecruit.CommittedTeam, TempRecruit.Position) = NeedPositionCount(TempRecruit.CommittedTeam, TempRecruit.Position) + 1
            End If
            For Player = 1 To TeamList.Count()
                ' A recruit becomes a candidate for a team when he has interest in it, is neither
                ' verbal nor signed, is in Year 0 and meets the team's minimum test score; his
                ' ranking credit is that team's scouted value.
                If (((TempRecruit.Interest(TeamList.Item(Player).TeamID) > 0) And (TempRecruit.Verbal = False) And (TempRecruit.Signed = False)) And ((TempRecruit.SAT >= GetMinTestScore(TeamList.Item(Player).TeamID)) And (TempRecruit.Year = 0))) Then
                    PlayerCount(Player) = PlayerCount(Player) + 1
                    PlayerInList(CShort(Player), PlayerCount(Player)) = Position
                    CreditList(CShort(Player), PlayerCount(Player)) = CShort(TempRecruit.ScoutedCredits(TeamList.Item(Player).TeamID))
                End If
            Next Player
            TempRecruit = Nothing
        Next Position
        For Player = 1 To TeamList.Count
            CurTeam = TeamList.Item(Player)

            ShortTempN1 = 0
            If CurTeam.GetCoachID(1) > 0 Then MatchingTeamIsHuman = CoachList.Item(CurTeam.GetCoachID(1)).IsHuman Else MatchingTeamIsHuman = False
            ' Teams that are human-owned, have a human coach and have AutoOffseason off keep their
            ' watch list untouched and only move the progress bar.
            If CurTeam.HumanOwned = False Or League.AutoOffseason = True Or MatchingTeamIsHuman = False Then
                ' A position is closed when commitments plus roster players there with Experience
                ' under 4 and Credits under 930 come to more than 3. Two commitments plus two such
                ' players make 4 and close the position; one plus two makes 3 and leaves it open.
                For Position = 1 To 5
                    ShortTempN1 = NeedPositionCount(CShort(Player), Position)
                    For HP = 1 To CurTeam.NumPlayers
                        If (PlayerList.Item(CurTeam.GetCurrentPlayers(HP)).Position = Position) And (PlayerList.Item(CurTeam.GetCurrentPlayers(HP)).Experience < 4) And (PlayerList.Item(CurTeam.GetCurrentPlayers(HP)).Credits < 930) Then
                            ShortTempN1 = ShortTempN1 + 1
                        End If
                    Next HP
                    If ShortTempN1 > 3 Then
                        PositionLimit(Position) = False
                    Else
                        PositionLimit(Position) = True
                    End If
                Next Position
                ' Whether the coach in the slot named by GetAssignedCoach(1) is human decides
                ' where the extra candidates come from below.
                If (CurTeam.GetCoachID(CurTeam.GetAssignedCoach(1)) > 0) Then
                    If CoachList.Item(CurTeam.GetCoachID(CurTeam.GetAssignedCoach(1))).IsHuman = True Then MatchingTeamIsHuman = True Else MatchingTeamIsHuman = False
                Else
                    MatchingTeamIsHuman = False
                End If

                ' For a human coach, the first old watch-list entry that matches each candidate is
                ' cleared. The remaining entries are then appended with their scouted credit while
                ' the list holds fewer than 50.
                If MatchingTeamIsHuman = True Then
                    For Position = 1 To PlayerCount(CShort(Player))
                        For ShortTempN1 = 1 To 50
                            If CurTeam.GetWatchList(ShortTempN1) = PlayerInList(CShort(Player), Position) Then
                                CurTeam.SetWatchList(0, ShortTempN1)
                                ShortTempN1 = 50
                            End If
                        Next ShortTempN1
                    Next Position
                    For Position = 1 To 50
                        If CurTeam.GetWatchList(Position) > 0 And PlayerCount(Player) < 50 Then
                            PlayerCount(Player) = PlayerCount(Player) + 1
                            PlayerInList(CShort(Player), PlayerCount(Player)) = CurTeam.GetWatchList(Position)
                            CreditList(CShort(Player), PlayerCount(Player)) = CShort(RecruitList.Item(CurTeam.GetWatchList(Position)).ScoutedCredits(CurTeam.TeamID))
                        End If
                    Next Position
                Else
                    ' For a computer coach, ShortTempN1 holds the team's current plus historical
                    ' prestige, which gates the extra recruits; the scan stops once the list
                    ' reaches 50.
                    Regional = CurTeam.TeamID
                    CurrentState = CurTeam.GetState
                    ShortTempN1 = CurTeam.CurrentPrestige + CurTeam.HistoricalPrestige
                    For Position = 1 To RecruitList.Count
                        TempRecruit = RecruitList.Item(Position)
                        If PlayerCount(Player) < 50 Then
                            AcademicActive = True
                            ' The duplicate check covers only the first 50 list slots, and Year-0
                            ' recruits below the test score are skipped as well.
                            For Str1 = 1 To 50
                                If PlayerInList(CShort(Player), Str1) = Position Then AcademicActive = False
                            Next Str1
                            If ((TempRecruit.SAT < GetMinTestScore(Regional)) And (TempRecruit.Year = 0)) Then AcademicActive = False
                            If AcademicActive = True Then
                                ' In the region, recruits with CreditsPot up to 1500 go through a
                                ' 25% roll. Those with more potential are added when prestige is
                                ' 50 or more or GameDate is 159 or later. Added recruits rank at
                                ' 85% of their scouted credits, so they sort below interested
                                ' recruits with the same scouting.
                                If GetRegionByMatch(CurrentState, TempRecruit.GetHomeState()) = True Then
                                    If TempRecruit.CreditsPot <= 1500 Then
                                        iTemp = CShort(Int((Rnd() * 100) + 1))
                                        If iTemp <= 25 Then
                                            ' The prestige cap is (Int(prestige/10)+1)*200;
                                            ' prestige 35 gives 4 times 200, which is 800.
                                            If TempRecruit.CreditsPot <= (Int(ShortTempN1 / 10) + 1.0#) * 200 And TempRecruit.Verbal = False And TempRecruit.Signed = False Then
                                                PlayerCount(Player) = PlayerCount(Player) + 1
                                                PlayerInList(CShort(Player), PlayerCount(Player)) = Position
                                                CreditList(CShort(Player), PlayerCount(Player)) = CShort(TempRecruit.ScoutedCredits(Regional) * 0.85)
                                            End If
                                        End If
                                    ElseIf ((ShortTempN1 >= 50) Or (League.GameDate >= 159)) And TempRecruit.Verbal = False And TempRecruit.Signed = False Then
                                        PlayerCount(Player) = PlayerCount(Player) + 1
                                        PlayerInList(CShort(Player), PlayerCount(Player)) = Position
                                        CreditList(CShort(Player), PlayerCount(Player)) = CShort(TempRecruit.ScoutedCredits(Regional) * 0.85)
                                    End If
                                Else
                                    ' Outside the region, only recruits with CreditsPot of 1500 or
                                    ' more are taken, under the same prestige or date rule.
                                    If (TempRecruit.CreditsPot >= 1500) Then
                                        If ((ShortTempN1 >= 50) Or (League.GameDate >= 159)) And TempRecruit.Verbal = False And TempRecruit.Signed = False Then
                                            PlayerCount(Player) = PlayerCount(Player) + 1
                                            PlayerInList(CShort(Player), PlayerCount(Player)) = Position
                                            CreditList(CShort(Player), PlayerCount(Player)) = CShort(TempRecruit.ScoutedCredits(Regional) * 0.85)
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            ' Setting Position to the recruit count ends the scan once the list is
                            ' full.
                            Position = RecruitList.Count
                        End If
                        TempRecruit = Nothing
                    Next Position
                End If

                ' A bubble sort puts the list in descending order of ranking credit, swapping both
                ' arrays together; equal credits keep their order because only a strict less-than
                ' swaps.
                For Position = 1 To PlayerCount(CShort(Player))
                    For ShortTempN1 = 1 To PlayerCount(CShort(Player)) - 1
                        If (CreditList(CShort(Player), ShortTempN1) < CreditList(CShort(Player), ShortTempN1 + 1)) Then
                            iTemp = PlayerInList(CShort(Player), ShortTempN1)
                            PlayerInList(CShort(Player), ShortTempN1) = PlayerInList(CShort(Player), ShortTempN1 + 1)
                            PlayerInList(CShort(Player), ShortTempN1 + 1) = iTemp
                            AnotherPos = CreditList(CShort(Player), ShortTempN1)
                            CreditList(CShort(Player), ShortTempN1) = CreditList(CShort(Player), ShortTempN1 + 1)
                            CreditList(CShort(Player), ShortTempN1 + 1) = AnotherPos
                        End If
                    Next ShortTempN1
                Next Position
                ' The watch list is cleared in full before it is refilled from the sorted
                ' candidates.
                For Position = 1 To 50
                    CurTeam.SetWatchList(0, Position)
                Next Position
                ShortTempN1 = 0
                ' The first pass takes candidates in rank order whose position is open, or whose
                ' credit is 930 or more, until 50 slots are used.
                For Position = 1 To PlayerCount(CShort(Player))
                    If ShortTempN1 < 50 Then
                        If (PositionLimit(RecruitList.Item(PlayerInList(CShort(Player), Position)).Position) = True Or CreditList(CShort(Player), Position) >= 930) Then
                            ShortTempN1 = ShortTempN1 + 1
                            CurTeam.SetWatchList(PlayerInList(CShort(Player), Position), ShortTempN1)
                        End If
                    Else
                        Position = PlayerCount(CShort(Player))
                    End If
                Next Position
                ' If fewer than 10 were placed, a second pass appends the skipped candidates
                ' (closed position and credit under 930) in rank order until 50 slots are used.
                If ShortTempN1 < 10 Then
                    For Position = 1 To PlayerCount(CShort(Player))
                        If ShortTempN1 < 50 Then
                            If (PositionLimit(RecruitList.Item(PlayerInList(CShort(Player), Position)).Position) = True Or CreditList(CShort(Player), Position) >= 930) Then
                            Else
                                ShortTempN1 = ShortTempN1 + 1
                                CurTeam.SetWatchList(PlayerInList(CShort(Player), Position), ShortTempN1)
                            End If
                        Else
                            Position = PlayerCount(CShort(Player))
                        End If
                    Next Position
                End If
            End If
            ' The progress bar advances for every team, including the ones whose watch list was
            ' left alone.
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
            CurTeam = Nothing
        Next Player
    End Sub
End Class
