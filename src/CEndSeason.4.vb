' Runs the end-of-season conference changes and mails a summary of them to each human coach. In
' leagues that allow conference moves and have no relegation, strong teams move up to more
' prestigious conferences in their region. When a source conference is too small to lose a team,
' the move becomes a swap with the best same-region team from the "Ind" conference. A last pass
' may place the strongest "Ind" team in a conference. In relegation leagues, each conference is
' ranked by conference wins with tie-breaks, and the top and bottom four teams change conferences.
' The popup progress bar advances once at the end, whichever branch ran.
Partial Public Class CEndSeason
    Private Sub ConferenceMovement()
        Dim found, found2, found3, found4, confmove As Boolean
        Dim j, j2, i, i2, i3, i4 As Short
        ' k holds a conference's team IDs in standing order and k2 holds their conference wins, in
        ' slots 1 to 16, so a conference can hold at most 16 teams.
        Dim k(16) As Short
        Dim k2(16) As Short
        ' temp stages each team's new ConferenceID by team position, so every conference is ranked
        ' against the old assignments before any team moves.
        Dim temp(352) As Short
        Dim TempString As String = ""
        Dim Dis As DAO.Database
        Dim rst As DAO.Recordset
        Dim TempString2 As String
        ' Conf2ID is the "Ind" conference or 0. Loc1 is the working size of the source conference.
        ' Loc4 and Loc5 are the best combined prestige and its team. Loc6 and Loc7 are the best
        ' target conference's prestige and ID. Loc8 is first a region count, then the tournament
        ' champion.
        Dim TeamID, Champ, TempRegion, Conf2ID, Loc1, Loc2, Loc3, Loc4, Loc5, Loc6, Loc7, Loc8, thwins As Short
        Dim thbeat, thlost As Short
        ' confmove becomes true when any team changes conference. Only then are the emails sent.
        confmove = False
        ' Moves by prestige run only outside relegation leagues, so confmove stays False in a
        ' relegation league and the ElseIf below handles it.
        If League.AllowConfMove = True And League.IsRelegationLeague = False Then

            ' If several conferences use the "Ind" abbreviation, the last one wins. If none does,
            ' Conf2ID stays 0, and both the swap branch and the final pass are skipped.
            For i = 1 To ConferenceList.Count
                If ConferenceList.Item(i).GetConfAbbrev = "Ind" Then
                    Conf2ID = ConferenceList.Item(i).ConferenceID
                End If
            Next

            For i = 1 To ConferenceList.Count
                ' Only conferences of 12 or fewer teams, other than "Ind", "Ivy" and "Academia",
                ' can lose a team upward.
                If ConferenceList.Item(i).GetConfAbbrev <> "Ind" And ConferenceList.Item(i).GetConfAbbrev <> "Ivy" And ConferenceList.Item(i).GetConfAbbrev <> "Academia" And ConferenceList.Item(i).NumTeams <= 12 Then
                    Loc1 = ConferenceList.Item(i).NumTeams
                    'find a good team to move upward
                    For j = 1 To Loc1
                        found = False
                        If (j <= Loc1) Then
                            ' A team qualifies when its current plus historical prestige is at
                            ' least twice its conference's prestige. For example, conference
                            ' prestige 5 needs a combined 10, so 6 + 5 = 11 qualifies.
                            If (TeamList.Item(ConferenceList.Item(i).GetTeams(j)).CurrentPrestige + TeamList.Item(ConferenceList.Item(i).GetTeams(j)).HistoricalPrestige) >= ConferenceList.Item(i).Prestige * 2 Then
                                found = True
                            End If
                        End If
                        If found Then
                            TeamID = TeamList.Item(ConferenceList.Item(i).GetTeams(j)).TeamID
                            TempRegion = GetRegionByGroup(TeamList.Item(ConferenceList.Item(i).GetTeams(j)).GetState)
                            ' The search is seeded with the team's own conference, so only a
                            ' strictly more prestigious target can replace it. If none qualifies,
                            ' Loc7 stays the source ID and no move follows.
                            Loc6 = ConferenceList.Item(i).Prestige
                            Loc7 = ConferenceList.Item(i).ConferenceID
                            For j2 = 1 To ConferenceList.Count
                                found2 = False
                                found3 = False
                                ' A target must be more prestigious than the best found so far,
                                ' have room (fewer than 12 teams), and not be "Ivy" or "Academia".
                                ' "Ind" is not excluded here.
                                If ConferenceList.Item(j2).Prestige > Loc6 And ConferenceList.Item(j2).NumTeams < 12 And ConferenceList.Item(j2).GetConfAbbrev <> "Ivy" And ConferenceList.Item(j2).GetConfAbbrev <> "Academia" Then
                                    ' The team must reach three quarters of the target's prestige.
                                    ' For example, target prestige 12 needs a combined 9 or more.
                                    If (TeamList.Item(ConferenceList.Item(i).GetTeams(j)).CurrentPrestige + TeamList.Item(ConferenceList.Item(i).GetTeams(j)).HistoricalPrestige) >= ConferenceList.Item(j2).Prestige * 0.75 Then
                                        found2 = True
                                    End If
                                    Loc8 = 0
                                    For i3 = 1 To ConferenceList.Item(j2).NumTeams
                                        If GetRegionByGroup(TeamList.Item(ConferenceList.Item(j2).GetTeams(i3)).GetState) = TempRegion Then
                                            Loc8 = Loc8 + 1
                                        End If
                                    Next
                                    ' The target needs at least three members in the mover's
                                    ' region.
                                    If Loc8 >= 3 Then
                                        found3 = True
                                    End If
                                End If
                                ' Because Loc6 only rises, the loop ends on the most prestigious
                                ' eligible conference. On a tie, the first one in list order is
                                ' kept.
                                If found2 And found3 Then
                                    Loc6 = ConferenceList.Item(j2).Prestige
                                    Loc7 = ConferenceList.Item(j2).ConferenceID
                                End If
                            Next j2
                            ' Loc7 holds a ConferenceID and is used directly as a ConferenceList
                            ' index from here on.
                            If Not Loc7 = TeamList.Item(TeamID).ConferenceID Then
                                'move a team up from lower conf
                                If ConferenceList.Item(i).NumTeams > 8 Then
                                    confmove = True
                                    ' Slots after the mover shift left by one, and the freed last
                                    ' slot is zeroed, so the team list stays packed from slot 1.
                                    For i2 = j To Loc1 - 1
                                        ConferenceList.Item(i).SetTeams(ConferenceList.Item(i).GetTeams(i2 + 1), i2)
                                    Next i2
                                    ConferenceList.Item(i).SetTeams(0, Loc1)

                                    ' The mover is appended at NumTeams + 1 before NumTeams is
                                    ' raised below. Raising the count first would skip a slot.
                                    ConferenceList.Item(Loc7).SetTeams(TeamID, ConferenceList.Item(Loc7).NumTeams + 1)
                                    TeamList.Item(TeamID).ConferenceID = Loc7
                                    ' A two-division target places the newcomer in division 1.
                                    ' Otherwise division 0 is used.
                                    If ConferenceList.Item(Loc7).NumDiv = 2 Then
                                        TeamList.Item(TeamID).DivisionID = 1
                                    Else
                                        TeamList.Item(TeamID).DivisionID = 0
                                    End If

                                    ' Each move adds one line to the summary that is later
                                    ' emailed.
                                    TempString = TempString & TeamList.Item(TeamID).GetSchoolName & " has joined the " & ConferenceList.Item(Loc7).GetConfName & vbNewLine
                                    ConferenceList.Item(i).NumTeams = ConferenceList.Item(i).NumTeams - 1
                                    ConferenceList.Item(Loc7).NumTeams = ConferenceList.Item(Loc7).NumTeams + 1
                                    ' The source conference loses any division split: every
                                    ' remaining team goes to division 0 and NumDiv becomes 1.
                                    For i3 = 1 To ConferenceList.Item(i).NumTeams
                                        TeamList.Item(ConferenceList.Item(i).GetTeams(i3)).DivisionID = 0
                                    Next i3
                                    ConferenceList.Item(i).NumDiv = 1
                                    ' The schedule and tournament codes follow the new size. A
                                    ' size outside 8 to 11 keeps the old codes.
                                    If ConferenceList.Item(i).NumTeams = 11 Then
                                        ConferenceList.Item(i).SetConfType("11a")
                                        ConferenceList.Item(i).SetTournType("11a")
                                    ElseIf ConferenceList.Item(i).NumTeams = 10 Then
                                        ConferenceList.Item(i).SetConfType("10a")
                                        ConferenceList.Item(i).SetTournType("10b")
                                    ElseIf ConferenceList.Item(i).NumTeams = 9 Then
                                        ConferenceList.Item(i).SetConfType("9a")
                                        ConferenceList.Item(i).SetTournType("9a")
                                    ElseIf ConferenceList.Item(i).NumTeams = 8 Then
                                        ConferenceList.Item(i).SetConfType("8a")
                                        ConferenceList.Item(i).SetTournType("8a")
                                    End If
                                    ' A two-division target always gets the "12e"/"12b" pair,
                                    ' whatever its count. Otherwise the codes follow its size from
                                    ' 12 down to 8.
                                    If ConferenceList.Item(Loc7).NumDiv = 2 Then
                                        ConferenceList.Item(Loc7).SetConfType("12e")
                                        ConferenceList.Item(Loc7).SetTournType("12b")
                                    ElseIf ConferenceList.Item(Loc7).NumTeams = 12 Then
                                        ConferenceList.Item(Loc7).SetConfType("12b")
                                        ConferenceList.Item(Loc7).SetTournType("12a")
                                    ElseIf ConferenceList.Item(Loc7).NumTeams = 11 Then
                                        ConferenceList.Item(Loc7).SetConfType("11a")
                                        ConferenceList.Item(Loc7).SetTournType("11a")
                                    ElseIf ConferenceList.Item(Loc7).NumTeams = 10 Then
                                        ConferenceList.Item(Loc7).SetConfType("10a")
                                        ConferenceList.Item(Loc7).SetTournType("10b")
                                    ElseIf ConferenceList.Item(Loc7).NumTeams = 9 Then
                                        ConferenceList.Item(Loc7).SetConfType("9a")
                                        ConferenceList.Item(Loc7).SetTournType("9a")
                                    ElseIf ConferenceList.Item(Loc7).NumTeams = 8 Then
                                        ConferenceList.Item(Loc7).SetConfType("8a")
                                        ConferenceList.Item(Loc7).SetTournType("8a")
                                    End If
                                    ' The working size shrinks, and j steps back so the team that
                                    ' slid into slot j is examined next.
                                    Loc1 = Loc1 - 1
                                    j = j - 1
                                ElseIf Conf2ID > 0 Then
                                    ' "Ind" must keep more than 8 teams to give one up.
                                    If ConferenceList.Item(Conf2ID).NumTeams > 8 Then
                                        Loc5 = 0
                                        Loc4 = 0
                                        ' This picks the highest combined prestige among "Ind"
                                        ' teams in the mover's region. The strict comparison keeps
                                        ' the earlier team on a tie.
                                        For j2 = 1 To ConferenceList.Item(Conf2ID).NumTeams
                                            If GetRegionByGroup(TeamList.Item(ConferenceList.Item(Conf2ID).GetTeams(j2)).GetState) = TempRegion Then
                                                found2 = True
                                            Else
                                                found2 = False
                                            End If
                                            If found2 Then
                                                If (TeamList.Item(ConferenceList.Item(Conf2ID).GetTeams(j2)).CurrentPrestige + TeamList.Item(ConferenceList.Item(Conf2ID).GetTeams(j2)).HistoricalPrestige) > Loc4 Then
                                                    Loc4 = TeamList.Item(ConferenceList.Item(Conf2ID).GetTeams(j2)).CurrentPrestige + TeamList.Item(ConferenceList.Item(Conf2ID).GetTeams(j2)).HistoricalPrestige
                                                    Loc5 = TeamList.Item(ConferenceList.Item(Conf2ID).GetTeams(j2)).TeamID
                                                End If
                                            End If
                                        Next j2
                                        ' Without a same-region "Ind" team, Loc5 stays 0 and the
                                        ' qualifying team stays where it is.
                                        If Loc5 > 0 Then
                                            confmove = True
                                            ' The "Ind" team takes the departing team's exact
                                            ' slot, so the source conference keeps its size and
                                            ' order.
                                            For j2 = 1 To ConferenceList.Item(i).NumTeams
                                                If ConferenceList.Item(i).GetTeams(j2) = TeamID Then
                                                    ConferenceList.Item(i).SetTeams(Loc5, j2)
                                                End If
                                            Next j2
                                            ConferenceList.Item(Loc7).SetTeams(TeamID, ConferenceList.Item(Loc7).NumTeams + 1)
                                            ' The "Ind" team is removed by shifting the later
                                            ' slots left. Setting j2 to the count ends the scan
                                            ' once it is found.
                                            For j2 = 1 To ConferenceList.Item(Conf2ID).NumTeams
                                                If ConferenceList.Item(Conf2ID).GetTeams(j2) = Loc5 Then
                                                    For i3 = j2 To ConferenceList.Item(Conf2ID).NumTeams - 1
                                                        ConferenceList.Item(Conf2ID).SetTeams(ConferenceList.Item(Conf2ID).GetTeams(i3 + 1), i3)
                                                    Next i3
                                                    ConferenceList.Item(Conf2ID).SetTeams(0, ConferenceList.Item(Conf2ID).NumTeams)
                                                    j2 = ConferenceList.Item(Conf2ID).NumTeams
                                                End If
                                            Next j2
                                            TeamList.Item(TeamID).ConferenceID = Loc7
                                            If ConferenceList.Item(Loc7).NumDiv = 2 Then
                                                TeamList.Item(TeamID).DivisionID = 1
                                            Else
                                                TeamList.Item(TeamID).DivisionID = 0
                                            End If
                                            ' Only the "Ind" team's ConferenceID is set here. Its
                                            ' DivisionID is set by the reset loop below, since it
                                            ' now sits in the source conference.
                                            TeamList.Item(Loc5).ConferenceID = ConferenceList.Item(i).ConferenceID

                                            TempString = TempString & TeamList.Item(TeamID).GetSchoolName & " has joined the " & ConferenceList.Item(Loc7).GetConfName & vbNewLine
                                            TempString = TempString & TeamList.Item(Loc5).GetSchoolName & " has joined the " & ConferenceList.Item(i).GetConfName & vbNewLine

                                            ConferenceList.Item(i).NumTeams = ConferenceList.Item(i).NumTeams + 0
                                            ' The target gains one team and "Ind" loses one, while
                                            ' the source count is unchanged because of the swap.
                                            ConferenceList.Item(Loc7).NumTeams = ConferenceList.Item(Loc7).NumTeams + 1
                                            ConferenceList.Item(Conf2ID).NumTeams = ConferenceList.Item(Conf2ID).NumTeams - 1
                                            ' As in a plain move, the source conference collapses
                                            ' to a single division.
                                            For j2 = 1 To ConferenceList.Item(i).NumTeams
                                                TeamList.Item(ConferenceList.Item(i).GetTeams(j2)).DivisionID = 0
                                            Next j2
                                            ConferenceList.Item(i).NumDiv = 1
                                            If ConferenceList.Item(i).NumTeams = 11 Then
                                                ConferenceList.Item(i).SetConfType("11a")
                                                ConferenceList.Item(i).SetTournType("11a")
                                            ElseIf ConferenceList.Item(i).NumTeams = 10 Then
                                                ConferenceList.Item(i).SetConfType("10a")
                                                ConferenceList.Item(i).SetTournType("10b")
                                            ElseIf ConferenceList.Item(i).NumTeams = 9 Then
                                                ConferenceList.Item(i).SetConfType("9a")
                                                ConferenceList.Item(i).SetTournType("9a")
                                            ElseIf ConferenceList.Item(i).NumTeams = 8 Then
                                                ConferenceList.Item(i).SetConfType("8a")
                                                ConferenceList.Item(i).SetTournType("8a")
                                            End If
                                            If ConferenceList.Item(Loc7).NumDiv = 2 Then
                                                ConferenceList.Item(Loc7).SetConfType("12e")
                                                ConferenceList.Item(Loc7).SetTournType("12b")
                                            ElseIf ConferenceList.Item(Loc7).NumTeams = 12 Then
                                                ConferenceList.Item(Loc7).SetConfType("12b")
                                                ConferenceList.Item(Loc7).SetTournType("12a")
                                            ElseIf ConferenceList.Item(Loc7).NumTeams = 11 Then
                                                ConferenceList.Item(Loc7).SetConfType("11a")
                                                ConferenceList.Item(Loc7).SetTournType("11a")
                                            ElseIf ConferenceList.Item(Loc7).NumTeams = 10 Then
                                                ConferenceList.Item(Loc7).SetConfType("10a")
                                                ConferenceList.Item(Loc7).SetTournType("10b")
                                            ElseIf ConferenceList.Item(Loc7).NumTeams = 9 Then
                                                ConferenceList.Item(Loc7).SetConfType("9a")
                                                ConferenceList.Item(Loc7).SetTournType("9a")
                                            ElseIf ConferenceList.Item(Loc7).NumTeams = 8 Then
                                                ConferenceList.Item(Loc7).SetConfType("8a")
                                                ConferenceList.Item(Loc7).SetTournType("8a")
                                            End If

                                            ' "Ind" also gets codes matching its reduced size.
                                            If ConferenceList.Item(Conf2ID).NumTeams = 11 Then
                                                ConferenceList.Item(Conf2ID).SetConfType("11a")
                                                ConferenceList.Item(Conf2ID).SetTournType("11a")
                                            ElseIf ConferenceList.Item(Conf2ID).NumTeams = 10 Then
                                                ConferenceList.Item(Conf2ID).SetConfType("10a")
                                                ConferenceList.Item(Conf2ID).SetTournType("10b")
                                            ElseIf ConferenceList.Item(Conf2ID).NumTeams = 9 Then
                                                ConferenceList.Item(Conf2ID).SetConfType("9a")
                                                ConferenceList.Item(Conf2ID).SetTournType("9a")
                                            ElseIf ConferenceList.Item(Conf2ID).NumTeams = 8 Then
                                                ConferenceList.Item(Conf2ID).SetConfType("8a")
                                                ConferenceList.Item(Conf2ID).SetTournType("8a")
                                            End If

                                        End If
                                    End If
                                End If

                            End If
                        End If
                    Next j
                End If
            Next i
            ' After all conferences are processed, the strongest remaining "Ind" team may also
            ' join a conference, if "Ind" still has more than 8 teams.
            If Conf2ID > 0 Then
                If ConferenceList.Item(Conf2ID).NumTeams > 8 Then
                    Loc5 = 0
                    Loc4 = 0
                    ' This scan looks at every "Ind" team, with no region filter, and keeps the
                    ' first team with the highest combined prestige.
                    For j = 1 To ConferenceList.Item(Conf2ID).NumTeams
                        If (TeamList.Item(ConferenceList.Item(Conf2ID).GetTeams(j)).CurrentPrestige + TeamList.Item(ConferenceList.Item(Conf2ID).GetTeams(j)).HistoricalPrestige) > Loc4 Then
                            Loc4 = TeamList.Item(ConferenceList.Item(Conf2ID).GetTeams(j)).CurrentPrestige + TeamList.Item(ConferenceList.Item(Conf2ID).GetTeams(j)).HistoricalPrestige
                            Loc5 = TeamList.Item(ConferenceList.Item(Conf2ID).GetTeams(j)).TeamID
                        End If
                    Next j
                    ' The candidate needs a combined prestige of at least 15, for example 8
                    ' current plus 7 historical.
                    If Loc5 > 0 And Loc4 >= 15 Then
                        TeamID = Loc5
                        TempRegion = GetRegionByGroup(TeamList.Item(TeamID).GetState)
                        ' Starting from prestige 0 lets any conference with positive prestige
                        ' qualify. Loc7 starts at "Ind", so no qualifying target means no move.
                        Loc6 = 0
                        Loc7 = Conf2ID
                        For j2 = 1 To ConferenceList.Count
                            found2 = False
                            found3 = False
                            ' Unlike the first pass, "Ivy" and "Academia" are not excluded here. A
                            ' single member from the same region is enough, because found3 is set
                            ' on the first match.
                            If ConferenceList.Item(j2).Prestige > Loc6 And ConferenceList.Item(j2).NumTeams < 12 Then
                                If (TeamList.Item(TeamID).CurrentPrestige + TeamList.Item(TeamID).HistoricalPrestige) >= ConferenceList.Item(j2).Prestige * 0.75 Then
                                    found2 = True
                                End If
                                For i3 = 1 To ConferenceList.Item(j2).NumTeams
                                    If GetRegionByGroup(TeamList.Item(ConferenceList.Item(j2).GetTeams(i3)).GetState) = TempRegion Then
                                        found3 = True
                                    End If
                                Next
                            End If
                            If found2 And found3 Then
                                Loc6 = ConferenceList.Item(j2).Prestige
                                Loc7 = ConferenceList.Item(j2).ConferenceID
                            End If
                        Next j2
                        If Not Loc7 = TeamList.Item(TeamID).ConferenceID Then
                            confmove = True
                            ' The team is removed from "Ind" by shifting the later slots left, and
                            ' the scan ends once it is found.
                            For j2 = 1 To ConferenceList.Item(Conf2ID).NumTeams
                                If ConferenceList.Item(Conf2ID).GetTeams(j2) = Loc5 Then
                                    For i3 = j2 To ConferenceList.Item(Conf2ID).NumTeams - 1
                                        ConferenceList.Item(Conf2ID).SetTeams(ConferenceList.Item(Conf2ID).GetTeams(i3 + 1), i3)
                                    Next i3
                                    ConferenceList.Item(Conf2ID).SetTeams(0, ConferenceList.Item(Conf2ID).NumTeams)
                                    j2 = ConferenceList.Item(Conf2ID).NumTeams
                                End If
                            Next j2

                            ConferenceList.Item(Loc7).SetTeams(TeamID, ConferenceList.Item(Loc7).NumTeams + 1)
                            TeamList.Item(TeamID).ConferenceID = Loc7
                            If ConferenceList.Item(Loc7).NumDiv = 2 Then
                                TeamList.Item(TeamID).DivisionID = 1
                            Else
                                TeamList.Item(TeamID).DivisionID = 0
                            End If

                            TempString = TempString & TeamList.Item(TeamID).GetSchoolName & " has joined the " & ConferenceList.Item(Loc7).GetConfName & vbNewLine

                            ' "Ind" shrinks and the target grows before their codes are recomputed
                            ' from the new counts.
                            ConferenceList.Item(Conf2ID).NumTeams = ConferenceList.Item(Conf2ID).NumTeams - 1
                            ConferenceList.Item(Loc7).NumTeams = ConferenceList.Item(Loc7).NumTeams + 1
                            If ConferenceList.Item(Conf2ID).NumTeams = 11 Then
                                ConferenceList.Item(Conf2ID).SetConfType("11a")
                                ConferenceList.Item(Conf2ID).SetTournType("11a")
                            ElseIf ConferenceList.Item(Conf2ID).NumTeams = 10 Then
                                ConferenceList.Item(Conf2ID).SetConfType("10a")
                                ConferenceList.Item(Conf2ID).SetTournType("10b")
                            ElseIf ConferenceList.Item(Conf2ID).NumTeams = 9 Then
                                ConferenceList.Item(Conf2ID).SetConfType("9a")
                                ConferenceList.Item(Conf2ID).SetTournType("9a")
                            ElseIf ConferenceList.Item(Conf2ID).NumTeams = 8 Then
                                ConferenceList.Item(Conf2ID).SetConfType("8a")
                                ConferenceList.Item(Conf2ID).SetTournType("8a")
                            End If
                            If ConferenceList.Item(Loc7).NumDiv = 2 Then
                                ConferenceList.Item(Loc7).SetConfType("12e")
                                ConferenceList.Item(Loc7).SetTournType("12b")
                            ElseIf ConferenceList.Item(Loc7).NumTeams = 12 Then
                                ConferenceList.Item(Loc7).SetConfType("12b")
                                ConferenceList.Item(Loc7).SetTournType("12a")
                            ElseIf ConferenceList.Item(Loc7).NumTeams = 11 Then
                                ConferenceList.Item(Loc7).SetConfType("11a")
                                ConferenceList.Item(Loc7).SetTournType("11a")
                            ElseIf ConferenceList.Item(Loc7).NumTeams = 10 Then
                                ConferenceList.Item(Loc7).SetConfType("10a")
                                ConferenceList.Item(Loc7).SetTournType("10b")
                            ElseIf ConferenceList.Item(Loc7).NumTeams = 9 Then
                                ConferenceList.Item(Loc7).SetConfType("9a")
                                ConferenceList.Item(Loc7).SetTournType("9a")
                            ElseIf ConferenceList.Item(Loc7).NumTeams = 8 Then
                                ConferenceList.Item(Loc7).SetConfType("8a")
                                ConferenceList.Item(Loc7).SetTournType("8a")
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' One "Conference Movement" email, holding all the move lines, goes to every human coach.
        If confmove Then
            For j = 1 To CoachList.Count
                If CoachList.Item(j).IsHuman Then
                    ' Each human coach's save file is found by first and last name under the
                    ' application's saves folder.
                    TempString2 = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(j).GetFirstName & " " & CoachList.Item(j).GetLastName & ".coa"
                    ' The coach's save database is opened, and a new row is added to its Emails
                    ' table.
                    Dis = DAODBEngine_definst.OpenDatabase(TempString2, True, False, ";pwd=tcbenter")
                    rst = Dis.OpenRecordset("Emails")
                    rst.AddNew()
                    rst.Fields.Item("From").Value = "Assn. Commissioner"
                    rst.Fields.Item("Subject").Value = "Conference Movement"
                    rst.Fields.Item("Message").Value = TempString
                    ' The email is dated day 1 and stored as unread, with no action needed.
                    rst.Fields.Item("Day").Value = 1
                    rst.Fields.Item("CoachID").Value = CoachList.Item(j).CoachID
                    rst.Fields.Item("ActionNeeded").Value = 0
                    rst.Fields.Item("ActionTaken").Value = 0
                    rst.Fields.Item("Read").Value = 0
                    rst.Fields.Item("Player").Value = 0
                    rst.Fields.Item("TeamID").Value = CoachList.Item(j).TeamID
                    rst.Fields.Item("Type").Value = "confmove"
                    rst.Update()
                    rst.Close()
                    Dis.Close()
                End If
            Next j
        ElseIf League.IsRelegationLeague Then

            ' The current assignments are copied so that every conference is ranked before any
            ' team changes conference.
            For j = 1 To TeamList.Count
                temp(j) = TeamList.Item(j).ConferenceID
            Next

            For j = 1 To ConferenceList.Count
                ' The slots are cleared so that a smaller conference leaves 0 in its unused
                ' places.
                For j2 = 1 To 16
                    k(j2) = 0
                    k2(j2) = 0
                Next

                For j2 = 1 To ConferenceList.Item(j).NumTeams
                    k(j2) = ConferenceList.Item(j).GetTeams(j2)
                    k2(j2) = TeamList.Item(k(j2)).ConfWins
                Next

                ' This is a bubble sort by conference wins, most first, with one pass per team.
                ' Team IDs in k move together with their wins in k2.
                For i = 1 To ConferenceList.Item(j).NumTeams
                    For j2 = 1 To ConferenceList.Item(j).NumTeams - 1
                        If k2(j2) < k2(j2 + 1) Then
                            Champ = k2(j2)
                            k2(j2) = k2(j2 + 1)
                            k2(j2 + 1) = Champ

                            Loc1 = k(j2)
                            k(j2) = k(j2 + 1)
                            k(j2 + 1) = Loc1
                        End If
                    Next j2
                Next i

                ' Adjacent teams with equal wins are then reordered by head-to-head results, then
                ' head-to-head points, then RPI.
                For i = 1 To ConferenceList.Item(j).NumTeams
                    For j2 = 1 To ConferenceList.Item(j).NumTeams - 1
                        If k2(j2) = k2(j2 + 1) Then
                            thwins = 0 : thbeat = 0 : Loc5 = 0 : Loc4 = 0
                            ' Days 43 to 106 are scanned for games between the two teams. thwins
                            ' counts wins by the upper team k(j2), and thbeat counts wins by the
                            ' lower team.
                            For i3 = 43 To 106
                                For i4 = 1 To ScheduleList(i3).Count
                                    If ScheduleList(i3).Item(i4).Home = k(j2) And ScheduleList(i3).Item(i4).Visitor = k(j2 + 1) Then
                                        ' Only a strictly higher home score counts as a home win,
                                        ' so an equal score is credited to the visitor.
                                        If ScheduleList(i3).Item(i4).HomeScore > ScheduleList(i3).Item(i4).VisitorScore Then
                                            thwins = thwins + 1
                                        Else
                                            thbeat = thbeat + 1
                                        End If
                                        ' Loc5 totals the upper team's points and Loc4 the lower
                                        ' team's points across their meetings.
                                        Loc5 = Loc5 + ScheduleList(i3).Item(i4).HomeScore
                                        Loc4 = Loc4 + ScheduleList(i3).Item(i4).VisitorScore
                                    ElseIf ScheduleList(i3).Item(i4).Visitor = k(j2) And ScheduleList(i3).Item(i4).Home = k(j2 + 1) Then
                                        If ScheduleList(i3).Item(i4).HomeScore > ScheduleList(i3).Item(i4).VisitorScore Then
                                            thbeat = thbeat + 1
                                        Else
                                            thwins = thwins + 1
                                        End If
                                        Loc4 = Loc4 + ScheduleList(i3).Item(i4).HomeScore
                                        Loc5 = Loc5 + ScheduleList(i3).Item(i4).VisitorScore
                                    End If
                                Next i4
                            Next i3

                            ' The teams swap when the lower team won more meetings. For example,
                            ' if B beat A twice and lost none, B moves above A. With equal
                            ' head-to-head wins, more points decide, and with equal points too,
                            ' the higher RPI decides.
                            If thwins <= thbeat Then
                                If thbeat > thwins Then
                                    Champ = k2(j2)
                                    k2(j2) = k2(j2 + 1)
                                    k2(j2 + 1) = Champ

                                    Loc1 = k(j2)
                                    k(j2) = k(j2 + 1)
                                    k(j2 + 1) = Loc1
                                ElseIf Loc5 <= Loc4 Then
                                    If Loc4 > Loc5 Then
                                        Champ = k2(j2)
                                        k2(j2) = k2(j2 + 1)
                                        k2(j2 + 1) = Champ

                                        Loc1 = k(j2)
                                        k(j2) = k(j2 + 1)
                                        k(j2 + 1) = Loc1
                                    ElseIf TeamList.Item(k(j2 + 1)).RPI > TeamList.Item(k(j2)).RPI Then
                                        Champ = k2(j2)
                                        k2(j2) = k2(j2 + 1)
                                        k2(j2 + 1) = Champ

                                        Loc1 = k(j2)
                                        k(j2) = k(j2 + 1)
                                        k(j2 + 1) = Loc1
                                    End If
                                End If
                            End If
                        End If
                    Next j2
                Next i

                ' Days 109 to 120 are searched for this conference's tournament, which is numbered
                ' ConferenceID + 10. The last day with such a game is kept.
                For i = 109 To 120
                    For i4 = 1 To ScheduleList(i).Count
                        If ScheduleList(i).Item(i4).TournamentNumber = ConferenceList.Item(j).ConferenceID + 10 Then
                            Loc7 = i
                        End If
                    Next i4
                Next i
                ' The champion is the winner of the last matching game that day, with an equal
                ' score credited to the visitor.
                For i = 1 To ScheduleList(Loc7).Count
                    If ScheduleList(Loc7).Item(i).TournamentNumber = ConferenceList.Item(j).ConferenceID + 10 Then
                        If ScheduleList(Loc7).Item(i).HomeScore > ScheduleList(Loc7).Item(i).VisitorScore Then
                            Loc8 = ScheduleList(Loc7).Item(i).Home
                        Else
                            Loc8 = ScheduleList(Loc7).Item(i).Visitor
                        End If
                    End If
                Next i
                ' The tournament champion is guaranteed a top-four place. If it is not already
                ' there, it takes fourth place and the teams it passes move down one place.
                found = False
                For i = 1 To 4
                    If k(i) = Loc8 Then
                        found = True
                    End If
                Next
                If Not found Then
                    ' For example, a champion in 9th place: slots 5 to 9 take the teams from slots
                    ' 4 to 8, overwriting the champion's old slot. The champion is then written
                    ' into slot 4, and the old 4th-place team drops to 5th.
                    For i = 16 To 5 Step -1
                        If k(i) = Loc8 Then
                            For i2 = i To 5 Step -1
                                k(i2) = k(i2 - 1)
                            Next i2
                        End If
                    Next
                    k(4) = Loc8
                End If

                ' The first conference in the list only sends its places 13 to 16 to ConferenceID
                ' + 1. The 22nd only sends its top four to ConferenceID - 1. Every other
                ' conference does both.
                If j = 1 Then
                    For i = 13 To 16
                        temp(k(i)) = TeamList.Item(k(i)).ConferenceID + 1
                    Next

                ElseIf j = 22 Then
                    For i = 1 To 4
                        temp(k(i)) = TeamList.Item(k(i)).ConferenceID - 1
                    Next

                Else
                    For i = 1 To 4
                        temp(k(i)) = TeamList.Item(k(i)).ConferenceID - 1
                    Next
                    For i = 13 To 16
                        temp(k(i)) = TeamList.Item(k(i)).ConferenceID + 1
                    Next
                End If

            Next

            ' The new IDs are applied only after every conference has been ranked.
            For j = 1 To TeamList.Count
                TeamList.Item(j).ConferenceID = temp(j)
            Next

            ' Every conference's slots 1 to 16 are cleared and refilled with its teams in TeamList
            ' order.
            For j = 1 To ConferenceList.Count
                For i = 1 To 16
                    ConferenceList.Item(j).SetTeams(0, i)
                Next

                i2 = 0
                For i = 1 To TeamList.Count
                    If TeamList.Item(i).ConferenceID = ConferenceList.Item(j).ConferenceID Then
                        i2 = i2 + 1
                        ConferenceList.Item(j).SetTeams(TeamList.Item(i).TeamID, i2)
                    End If
                Next

            Next

            ' Teams in conferences 1 to 5 get a prestige floor of (6 - ConferenceID) * 2: 10 for
            ' conference 1 and 2 for conference 5. For example, a team in conference 2 with
            ' prestige 5 is raised to 8.
            For j = 1 To TeamList.Count
                If TeamList.Item(j).ConferenceID <= 5 Then
                    If TeamList.Item(j).CurrentPrestige < ((6 - TeamList.Item(j).ConferenceID) * 2) Then
                        TeamList.Item(j).CurrentPrestige = (6 - TeamList.Item(j).ConferenceID) * 2
                    End If
                End If
            Next

        End If

        ' The progress counter and bar advance once, whether or not any conference changed.
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()
    End Sub

End Class
