' Builds locked conference-tournament games for every conference whose ConfTourn flag is set,
' appends them to ScheduleList, and then calls RatePlayers for tournament pairings that involve a
' team with a human coach. For each conference, bfd fills the shared CCAA1 and bdu arrays with its
' teams and their conference wins. It orders them into seeds by wins, breaking ties by
' head-to-head results, then points, then RPI, and does this per division when there is more than
' one division. It then lays out the first-round games and later-round slots according to
' GetTournType. Game numbers continue upward from the highest GameNo already scheduled. The
' starting day comes from the conference's Prestige. bfd finishes by setting g_iProgress to 1.
Option Strict Off
Option Explicit On
Partial Public Class frmDaySchedule
	Inherits LoadOnceForm
	' Teams of the conference being seeded, and their conference wins, slots 1 to 16.
	Dim CCAA1(16) As Short
	Dim bdu(16) As Short
	
	''' <summary>
	''' Runs over all conferences in one pass, and CCAA1 and bdu are reset for each conference
	''' before use. After seeding, CCAA1(n) holds the team for seed n, and the game-creation branch
	''' reads seeds straight from it. Tournament games are tagged with TournamentNumber =
	''' ConferenceID + 10, which the human-coach loop at the end relies on to find them again.
	''' </summary>
	Private Sub bfd()
		'20152-built tournament games
		Dim i, j, k, tempi, RR, qq, tempc, Date1 As Short
		Dim cv(13) As Short
		Dim team1, team2 As Short
		Dim dd As Boolean
		Dim ff As Short
		Dim gg, ii, jj As Short
		Dim NewGame As clsSchedule
		'set game number first:
		Dim Game2 As Long
		' Scans ScheduleList slots 1 to 142 for the largest GameNo, so every new game gets a
		' higher, unused number. Game2 starts at 0, so with an empty schedule the first new game
		' is numbered 1.
		For jj = 1 To 142
			For RR = 1 To ScheduleList(jj).Count
				If ScheduleList(jj).Item(RR).GameNo > Game2 Then
					Game2 = ScheduleList(jj).Item(RR).GameNo
				End If
			Next RR
		Next jj
		For jj = 1 To ConferenceList.Count
			If ConferenceList.Item(jj).ConfTourn = True Then
				' Picks the ScheduleList index of the tournament's first day from Prestige. For
				' example, Prestige 45 fails the 23 and 39 tests, passes the 59 test, and gives
				' day 114. The human-coach loop repeats this exact mapping, so the two must change
				' together.
				If ConferenceList.Item(jj).Prestige <= 23 Then
					Date1 = 109
				ElseIf ConferenceList.Item(jj).Prestige <= 39 Then 
					Date1 = 111
				ElseIf ConferenceList.Item(jj).Prestige <= 59 Then 
					Date1 = 114
				Else
					Date1 = 117
				End If
				' Clears all 16 slots, so seeds beyond NumTeams read as team 0 with 0 wins and
				' cannot keep a team left over from the previous conference.
				For qq = 1 To 16
					CCAA1(qq) = 0
					bdu(qq) = 0
				Next qq
				' With a single division, every team is seeded together. Otherwise the Else branch
				' seeds division 2 and division 1 separately.
				If ConferenceList.Item(jj).NumDiv = 1 Then
					For RR = 1 To ConferenceList.Item(jj).NumTeams
						CCAA1(RR) = ConferenceList.Item(jj).GetTeams(RR)
						bdu(RR) = TeamList.Item(CCAA1(RR)).ConfWins
					Next RR
					' Bubble sort by conference wins, highest first, that moves the team in CCAA1
					' together with its win count in bdu. NumTeams passes over NumTeams - 1
					' adjacent pairs are enough to finish the sort.
					For qq = 1 To ConferenceList.Item(jj).NumTeams
						For RR = 1 To ConferenceList.Item(jj).NumTeams - 1
							If bdu(RR) < bdu(RR + 1) Then
								
								tempi = bdu(RR)
								bdu(RR) = bdu(RR + 1)
								bdu(RR + 1) = tempi
								
								tempc = CCAA1(RR)
								CCAA1(RR) = CCAA1(RR + 1)
								CCAA1(RR + 1) = tempc
							End If
						Next RR
					Next qq
					' Tiebreak passes that only compare neighbours with equal wins. Swapping them
					' keeps the win order intact. For example, wins 9,11,11,7 sort to 11,11,9,7,
					' and only slots 1 and 2 are examined here.
					For qq = 1 To ConferenceList.Item(jj).NumTeams
						For RR = 1 To ConferenceList.Item(jj).NumTeams - 1
							If bdu(RR) = bdu(RR + 1) Then
								
								' team1 and team2 count head-to-head wins for slots RR and RR+1,
								' and ff and gg count the points each of them scored in those
								' games. All four restart at zero for each pair.
								team1 = 0
								team2 = 0
								ff = 0
								gg = 0
								
								For ii = 43 To 106 'first 7 weeks only
									For k = 1 To ScheduleList(ii).Count
										' Game where slot RR was home. A game whose scores are
										' level is not a home win, so it counts toward the visitor
										' (team2).
										If ScheduleList(ii).Item(k).Home = CCAA1(RR) And ScheduleList(ii).Item(k).Visitor = CCAA1(RR + 1) Then
											If ScheduleList(ii).Item(k).HomeScore > ScheduleList(ii).Item(k).VisitorScore Then
												team1 = team1 + 1
											Else
												team2 = team2 + 1
											End If
											ff = ff + ScheduleList(ii).Item(k).HomeScore
											gg = gg + ScheduleList(ii).Item(k).VisitorScore
										ElseIf ScheduleList(ii).Item(k).Visitor = CCAA1(RR) And ScheduleList(ii).Item(k).Home = CCAA1(RR + 1) Then 
											If ScheduleList(ii).Item(k).HomeScore > ScheduleList(ii).Item(k).VisitorScore Then
												team2 = team2 + 1
											Else
												team1 = team1 + 1
											End If
											gg = gg + ScheduleList(ii).Item(k).HomeScore
											ff = ff + ScheduleList(ii).Item(k).VisitorScore
										End If
									Next k
								Next ii
								' Swap only when the lower slot comes out ahead. First it must
								' have more head-to-head wins. If those are level, it must have
								' more points. If points are also level, it must have the higher
								' RPI. Two teams that never met reach the RPI test with all counts
								' at 0.
								If team1 <= team2 Then
									If team2 > team1 Then
										tempi = bdu(RR)
										bdu(RR) = bdu(RR + 1)
										bdu(RR + 1) = tempi
										
										tempc = CCAA1(RR)
										CCAA1(RR) = CCAA1(RR + 1)
										CCAA1(RR + 1) = tempc
									ElseIf ff <= gg Then 
										If gg > ff Then
											tempi = bdu(RR)
											bdu(RR) = bdu(RR + 1)
											bdu(RR + 1) = tempi
											
											tempc = CCAA1(RR)
											CCAA1(RR) = CCAA1(RR + 1)
											CCAA1(RR + 1) = tempc
										ElseIf TeamList.Item(CCAA1(RR + 1)).RPI > TeamList.Item(CCAA1(RR)).RPI Then 
											tempi = bdu(RR)
											bdu(RR) = bdu(RR + 1)
											bdu(RR + 1) = tempi
											
											tempc = CCAA1(RR)
											CCAA1(RR) = CCAA1(RR + 1)
											CCAA1(RR + 1) = tempc
										End If
									End If
								End If
							End If
						Next RR
					Next qq
				Else
					'set conf teams into DvId = 2 (CCaaff) first
					'then all Dv1 teams
					j = 0
					' Division 2 teams fill slots 1 to i and division 1 teams follow from i+1.
					' Teams with any other DivisionID are not placed. If there are no division 2
					' teams, i is 0 and the division 2 sort and tiebreak loops do nothing.
					For RR = 1 To ConferenceList.Item(jj).NumTeams
						If TeamList.Item((ConferenceList.Item(jj).GetTeams(RR))).DivisionID = 2 Then
							j = j + 1
							CCAA1(j) = ConferenceList.Item(jj).GetTeams(RR)
							bdu(j) = TeamList.Item(CCAA1((j))).ConfWins
						End If
					Next RR
					i = j
					For RR = 1 To ConferenceList.Item(jj).NumTeams
						If TeamList.Item((ConferenceList.Item(jj).GetTeams(RR))).DivisionID = 1 Then
							j = j + 1
							CCAA1(j) = ConferenceList.Item(jj).GetTeams(RR)
							bdu(j) = TeamList.Item(CCAA1((j))).ConfWins
						End If
					Next RR
					' Sorts only the division 2 block, slots 1 to i, so no division 1 team can
					' move above it here.
					For qq = 1 To i
						For RR = 1 To i - 1
							If bdu(RR) < bdu(RR + 1) Then
								tempi = bdu(RR)
								bdu(RR) = bdu(RR + 1)
								bdu(RR + 1) = tempi
								
								tempc = CCAA1(RR)
								CCAA1(RR) = CCAA1(RR + 1)
								CCAA1(RR + 1) = tempc
							End If
						Next RR
					Next qq
					' Same head-to-head, points and RPI tiebreak as the single-division branch,
					' restricted to the division 2 block.
					For qq = 1 To i
						For RR = 1 To i - 1
							If bdu(RR) = bdu(RR + 1) Then
								
								team1 = 0
								team2 = 0
								ff = 0
								gg = 0
								
								For ii = 43 To 106 'first 7 weeks only
									For k = 1 To ScheduleList(ii).Count
										If ScheduleList(ii).Item(k).Home = CCAA1(RR) And ScheduleList(ii).Item(k).Visitor = CCAA1(RR + 1) Then
											If ScheduleList(ii).Item(k).HomeScore > ScheduleList(ii).Item(k).VisitorScore Then
												team1 = team1 + 1
											Else
												team2 = team2 + 1
											End If
											ff = ff + ScheduleList(ii).Item(k).HomeScore
											gg = gg + ScheduleList(ii).Item(k).VisitorScore
										ElseIf ScheduleList(ii).Item(k).Visitor = CCAA1(RR) And ScheduleList(ii).Item(k).Home = CCAA1(RR + 1) Then 
											If ScheduleList(ii).Item(k).HomeScore > ScheduleList(ii).Item(k).VisitorScore Then
												team2 = team2 + 1
											Else
												team1 = team1 + 1
											End If
											gg = gg + ScheduleList(ii).Item(k).HomeScore
											ff = ff + ScheduleList(ii).Item(k).VisitorScore
										End If
									Next k
								Next ii
								If team1 <= team2 Then
									If team2 > team1 Then
										tempi = bdu(RR)
										bdu(RR) = bdu(RR + 1)
										bdu(RR + 1) = tempi
										
										tempc = CCAA1(RR)
										CCAA1(RR) = CCAA1(RR + 1)
										CCAA1(RR + 1) = tempc
									ElseIf ff <= gg Then 
										If gg > ff Then
											tempi = bdu(RR)
											bdu(RR) = bdu(RR + 1)
											bdu(RR + 1) = tempi
											
											tempc = CCAA1(RR)
											CCAA1(RR) = CCAA1(RR + 1)
											CCAA1(RR + 1) = tempc
										ElseIf TeamList.Item(CCAA1(RR + 1)).RPI > TeamList.Item(CCAA1(RR)).RPI Then 
											tempi = bdu(RR)
											bdu(RR) = bdu(RR + 1)
											bdu(RR + 1) = tempi
											
											tempc = CCAA1(RR)
											CCAA1(RR) = CCAA1(RR + 1)
											CCAA1(RR + 1) = tempc
										End If
									End If
								End If
							End If
						Next RR
					Next qq
					'now use dv1 teams
					For qq = i + 1 To ConferenceList.Item(jj).NumTeams
						' Sorts and tiebreaks the division 1 block, slots i+1 to NumTeams, using
						' the same rules as the block above.
						For RR = i + 1 To ConferenceList.Item(jj).NumTeams - 1
							If bdu(RR) < bdu(RR + 1) Then
								tempi = bdu(RR)
								bdu(RR) = bdu(RR + 1)
								bdu(RR + 1) = tempi
								
								tempc = CCAA1(RR)
								CCAA1(RR) = CCAA1(RR + 1)
								CCAA1(RR + 1) = tempc
							End If
						Next RR
					Next qq
					'use tiebreaker strategy
					For qq = i + 1 To ConferenceList.Item(jj).NumTeams
						For RR = i + 1 To ConferenceList.Item(jj).NumTeams - 1
							If bdu(RR) = bdu(RR + 1) Then
								
								team1 = 0
								team2 = 0
								ff = 0
								gg = 0
								
								For ii = 43 To 106 'first 7 weeks only
									For k = 1 To ScheduleList(ii).Count
										If ScheduleList(ii).Item(k).Home = CCAA1(RR) And ScheduleList(ii).Item(k).Visitor = CCAA1(RR + 1) Then
											If ScheduleList(ii).Item(k).HomeScore > ScheduleList(ii).Item(k).VisitorScore Then
												team1 = team1 + 1
											Else
												team2 = team2 + 1
											End If
											ff = ff + ScheduleList(ii).Item(k).HomeScore
											gg = gg + ScheduleList(ii).Item(k).VisitorScore
										ElseIf ScheduleList(ii).Item(k).Visitor = CCAA1(RR) And ScheduleList(ii).Item(k).Home = CCAA1(RR + 1) Then 
											If ScheduleList(ii).Item(k).HomeScore > ScheduleList(ii).Item(k).VisitorScore Then
												team2 = team2 + 1
											Else
												team1 = team1 + 1
											End If
											gg = gg + ScheduleList(ii).Item(k).HomeScore
											ff = ff + ScheduleList(ii).Item(k).VisitorScore
										End If
									Next k
								Next ii
								If team1 <= team2 Then
									If team2 > team1 Then
										tempi = bdu(RR)
										bdu(RR) = bdu(RR + 1)
										bdu(RR + 1) = tempi
										
										tempc = CCAA1(RR)
										CCAA1(RR) = CCAA1(RR + 1)
										CCAA1(RR + 1) = tempc
									ElseIf ff <= gg Then 
										If gg > ff Then
											tempi = bdu(RR)
											bdu(RR) = bdu(RR + 1)
											bdu(RR + 1) = tempi
											
											tempc = CCAA1(RR)
											CCAA1(RR) = CCAA1(RR + 1)
											CCAA1(RR + 1) = tempc
										ElseIf TeamList.Item(CCAA1(RR + 1)).RPI > TeamList.Item(CCAA1(RR)).RPI Then 
											tempi = bdu(RR)
											bdu(RR) = bdu(RR + 1)
											bdu(RR + 1) = tempi
											
											tempc = CCAA1(RR)
											CCAA1(RR) = CCAA1(RR + 1)
											CCAA1(RR + 1) = tempc
										End If
									End If
								End If
							End If
						Next RR
					Next qq
					
					'RULES MODIFY 7/30/06
					'if conf tourn with byes, then set up pairings now
					If ConferenceList.Item(jj).GetTournType = "8a" Or ConferenceList.Item(jj).GetTournType = "11b" Or ConferenceList.Item(jj).GetTournType = "12a" Or ConferenceList.Item(jj).GetTournType = "12b" Or ConferenceList.Item(jj).GetTournType = "13a" Then
						' For "8a" the two division blocks are merged again by a plain win sort
						' over slots 1 to 12. This step applies no tiebreak, and any slots past
						' NumTeams keep 0 wins and sink to the bottom.
						If ConferenceList.Item((jj)).GetTournType = "8a" Then
							For qq = 1 To 12
								For RR = 1 To 11
									If bdu(RR) < bdu(RR + 1) Then
										tempi = bdu(RR)
										bdu(RR) = bdu(RR + 1)
										bdu(RR + 1) = tempi
										
										tempc = CCAA1(RR)
										CCAA1(RR) = CCAA1(RR + 1)
										CCAA1(RR + 1) = tempc
									End If
								Next RR
							Next qq
						ElseIf ConferenceList.Item((jj)).GetTournType = "11b" Then 
							' For "11b" the seeds alternate between the blocks. Slots 1 to 6 go to
							' odd seeds and slots 7 to 11 go to even seeds, so cv(12) stays 0. bdu
							' is not rearranged to match and is not read again for this
							' conference.
							For RR = 1 To 12
								cv(RR) = 0
							Next RR
							'now set it up
							For RR = 1 To 6
								cv(RR * 2 - 1) = CCAA1(RR)
							Next RR
							For RR = 1 To 5
								cv(RR * 2) = CCAA1(RR + 6)
							Next RR
							For RR = 1 To 12
								CCAA1(RR) = cv(RR)
							Next RR
						ElseIf ConferenceList.Item((jj)).GetTournType = "13a" Then 
							' For "13a" the divisions are merged by a plain win sort over slots 1
							' to 13, with no tiebreak.
							For qq = 1 To 13
								For RR = 1 To 12
									If bdu(RR) < bdu(RR + 1) Then
										tempi = bdu(RR)
										bdu(RR) = bdu(RR + 1)
										bdu(RR + 1) = tempi
										
										tempc = CCAA1(RR)
										CCAA1(RR) = CCAA1(RR + 1)
										CCAA1(RR + 1) = tempc
									End If
								Next RR
							Next qq
						Else
							' The remaining types, "12a" and "12b", alternate six and six. For
							' example, slots A1..A6 and B1..B6 become seeds A1,B1,A2,B2,...,A6,B6,
							' so seed 1 comes from the first block.
							For RR = 1 To 12
								cv(RR) = 0
							Next RR
							'now set it up
							For RR = 1 To 6
								cv(RR * 2 - 1) = CCAA1(RR)
							Next RR
							For RR = 1 To 6
								cv(RR * 2) = CCAA1(RR + 6)
							Next RR
							For RR = 1 To 12
								CCAA1(RR) = cv(RR)
							Next RR
						End If
					End If
				End If
				
				'create games
				If ConferenceList.Item(jj).GetTournType = "4a" Then
					' "4a": on the first day, seed 1 hosts seed 4 and seed 2 hosts seed 3, because
					' visitor seed = 5 - RR.
					For RR = 1 To 2
						team1 = CCAA1(RR)
						team2 = CCAA1(5 - RR)
						tempi = Date1
						NewGame = New clsSchedule
						NewGame.GameDate = Date1
						NewGame.Home = team1
						NewGame.HomeSeed = RR
						NewGame.Locked = True
						NewGame.Tournament = True
						NewGame.TournamentNumber = ConferenceList.Item(jj).ConferenceID + 10
						NewGame.Visitor = team2
						NewGame.VisitorSeed = 5 - RR
						Game2 = Game2 + 1
						NewGame.GameNo = Game2
						ScheduleList(tempi).Add(NewGame)
					Next RR
					' A single game with no teams (Home and Visitor 0) is added on the next day.
					tempi = Date1 + 1
					NewGame = New clsSchedule
					NewGame.GameDate = tempi
					NewGame.Home = 0
					NewGame.HomeSeed = 0
					NewGame.Locked = True
					NewGame.Tournament = True
					NewGame.TournamentNumber = ConferenceList.Item(jj).ConferenceID + 10
					NewGame.Visitor = 0
					NewGame.VisitorSeed = 0
					Game2 = Game2 + 1
					NewGame.GameNo = Game2
					ScheduleList(tempi).Add(NewGame)
				ElseIf ConferenceList.Item(jj).GetTournType = "6a" Then 
					' "6a": seed 3 hosts seed 6 and seed 4 hosts seed 5, from 9 - RR.
					For RR = 3 To 4
						team1 = CCAA1(RR)
						team2 = CCAA1(9 - RR)
						tempi = Date1
						NewGame = New clsSchedule
						NewGame.GameDate = Date1
						NewGame.Home = team1
						NewGame.HomeSeed = RR
						NewGame.Locked = True
						NewGame.Tournament = True
						NewGame.TournamentNumber = ConferenceList.Item(jj).ConferenceID + 10
						NewGame.Visitor = team2
						NewGame.VisitorSeed = 9 - RR
						Game2 = Game2 + 1
						NewGame.GameNo = Game2
						ScheduleList(tempi).Add(NewGame)
					Next RR
					' On day two, seeds 1 and 2 are home with visitor 0. On day three, one game is
					' added with no teams.
					For RR = 1 To 3
						If RR <= 2 Then
							tempi = Date1 + 1
						Else
							tempi = Date1 + 2
						End If
						NewGame = New clsSchedule
						NewGame.GameDate = tempi
						If RR < 3 Then
							NewGame.Home = CCAA1(RR)
							NewGame.HomeSeed = RR
						Else
							NewGame.Home = 0
							NewGame.HomeSeed = 0
						End If
						NewGame.Locked = True
						NewGame.Tournament = True
						NewGame.TournamentNumber = ConferenceList.Item(jj).ConferenceID + 10
						NewGame.Visitor = 0
						NewGame.VisitorSeed = 0
						Game2 = Game2 + 1
						NewGame.GameNo = Game2
						ScheduleList(tempi).Add(NewGame)
					Next RR
				ElseIf ConferenceList.Item(jj).GetTournType = "8a" Then 
					' "8a": the first day holds all four games, 1v8, 2v7, 3v6 and 4v5.
					For RR = 1 To 4
						team1 = CCAA1(RR)
						team2 = CCAA1(9 - RR)
						tempi = Date1
						NewGame = New clsSchedule
						NewGame.GameDate = Date1
						NewGame.Home = team1
						NewGame.HomeSeed = RR
						NewGame.Locked = True
						NewGame.Tournament = True
						NewGame.TournamentNumber = ConferenceList.Item(jj).ConferenceID + 10
						NewGame.Visitor = team2
						NewGame.VisitorSeed = 9 - RR
						Game2 = Game2 + 1
						NewGame.GameNo = Game2
						ScheduleList(tempi).Add(NewGame)
					Next RR
					' Two games with no teams are added on day two and one on day three.
					For RR = 1 To 3
						If RR <= 2 Then
							tempi = Date1 + 1
						Else
							tempi = Date1 + 2
						End If
						NewGame = New clsSchedule
						NewGame.GameDate = tempi
						NewGame.Home = 0
						NewGame.HomeSeed = 0
						NewGame.Locked = True
						NewGame.Tournament = True
						NewGame.TournamentNumber = ConferenceList.Item(jj).ConferenceID + 10
						NewGame.Visitor = 0
						NewGame.VisitorSeed = 0
						Game2 = Game2 + 1
						NewGame.GameNo = Game2
						ScheduleList(tempi).Add(NewGame)
					Next RR
				ElseIf ConferenceList.Item(jj).GetTournType = "8b" Then 
					' "8b": seed 5 hosts seed 8 and seed 6 hosts seed 7, from 13 - RR.
					For RR = 5 To 6
						team1 = CCAA1(RR)
						team2 = CCAA1(13 - RR)
						tempi = Date1
						NewGame = New clsSchedule
						NewGame.GameDate = Date1
						NewGame.Home = team1
						NewGame.HomeSeed = RR
						NewGame.Locked = True
						NewGame.Tournament = True
						NewGame.TournamentNumber = ConferenceList.Item(jj).ConferenceID + 10
						NewGame.Visitor = team2
						NewGame.VisitorSeed = 13 - RR
						Game2 = Game2 + 1
						NewGame.GameNo = Game2
						ScheduleList(tempi).Add(NewGame)
					Next RR
					' On day two, seeds 3 and 4 are home (RR + 2). On day three, seeds 1 and 2 are
					' home (RR - 2). Every visitor is 0, and the last game on day four has no
					' teams.
					For RR = 1 To 5
						If RR <= 2 Then
							tempi = Date1 + 1
						ElseIf RR <= 4 Then 
							tempi = Date1 + 2
						Else
							tempi = Date1 + 3
						End If
						NewGame = New clsSchedule
						NewGame.GameDate = tempi
						If RR < 3 Then
							NewGame.Home = CCAA1(RR + 2)
							NewGame.HomeSeed = RR + 2
						ElseIf RR < 5 Then 
							NewGame.Home = CCAA1(RR - 2)
							NewGame.HomeSeed = RR - 2
						Else
							NewGame.Home = 0
							NewGame.HomeSeed = 0
						End If
						NewGame.Locked = True
						NewGame.Tournament = True
						NewGame.TournamentNumber = ConferenceList.Item(jj).ConferenceID + 10
						NewGame.Visitor = 0
						NewGame.VisitorSeed = 0
						Game2 = Game2 + 1
						NewGame.GameNo = Game2
						ScheduleList(tempi).Add(NewGame)
					Next RR
				ElseIf ConferenceList.Item(jj).GetTournType = "9a" Then 
					' "9a": only seeds 8 and 9 play on the first day.
					team1 = CCAA1(8)
					team2 = CCAA1(9)
					tempi = Date1
					NewGame = New clsSchedule
					NewGame.GameDate = Date1
					NewGame.Home = team1
					NewGame.HomeSeed = 8
					NewGame.Locked = True
					NewGame.Tournament = True
					NewGame.TournamentNumber = ConferenceList.Item(jj).ConferenceID + 10
					NewGame.Visitor = team2
					NewGame.VisitorSeed = 9
					Game2 = Game2 + 1
					NewGame.GameNo = Game2
					ScheduleList(tempi).Add(NewGame)
					' On day two, seed 1 is home with visitor 0, and the pairings 2v7, 3v6 and 4v5
					' come from 9 - RR. Days three and four hold two games and then one game with
					' no teams.
					For RR = 1 To 7
						If RR <= 4 Then
							tempi = Date1 + 1
						ElseIf RR <= 6 Then 
							tempi = Date1 + 2
						Else
							tempi = Date1 + 3
						End If
						NewGame = New clsSchedule
						NewGame.GameDate = tempi
						If RR = 1 Then
							NewGame.Home = CCAA1(RR)
							NewGame.HomeSeed = RR
							NewGame.Visitor = 0
							NewGame.VisitorSeed = 0
						ElseIf RR < 5 Then 
							NewGame.Home = CCAA1(RR)
							NewGame.HomeSeed = RR
							NewGame.Visitor = CCAA1(9 - RR)
							NewGame.VisitorSeed = 9 - RR
						Else
							NewGame.Home = 0
							NewGame.HomeSeed = 0
							NewGame.Visitor = 0
							NewGame.VisitorSeed = 0
						End If
						NewGame.Locked = True
						NewGame.Tournament = True
						NewGame.TournamentNumber = ConferenceList.Item(jj).ConferenceID + 10
						Game2 = Game2 + 1
						NewGame.GameNo = Game2
						ScheduleList(tempi).Add(NewGame)
					Next RR
				ElseIf ConferenceList.Item(jj).GetTournType = "9b" Then 
					' "9b": 4v9, 5v8 and 6v7 on the first day, from 13 - RR.
					For RR = 4 To 6
						team1 = CCAA1(RR)
						team2 = CCAA1(13 - RR)
						tempi = Date1
						NewGame = New clsSchedule
						NewGame.GameDate = Date1
						NewGame.Home = team1
						NewGame.HomeSeed = RR
						NewGame.Locked = True
						NewGame.Tournament = True
						NewGame.TournamentNumber = ConferenceList.Item(jj).ConferenceID + 10
						NewGame.Visitor = team2
						NewGame.VisitorSeed = 13 - RR
						Game2 = Game2 + 1
						NewGame.GameNo = Game2
						ScheduleList(tempi).Add(NewGame)
					Next RR
					' On day two, seed 3 is home in the first game and the second game has no
					' teams. On day three, seeds 1 and 2 are home (RR - 2). Day four holds one
					' game with no teams, and every visitor is 0.
					For RR = 1 To 5
						If RR <= 2 Then
							tempi = Date1 + 1
						ElseIf RR <= 4 Then 
							tempi = Date1 + 2
						Else
							tempi = Date1 + 3
						End If
						NewGame = New clsSchedule
						NewGame.GameDate = tempi
						If RR = 1 Then
							NewGame.Home = CCAA1(3)
							NewGame.HomeSeed = 3
						ElseIf RR = 3 Or RR = 4 Then 
							NewGame.Home = CCAA1(RR - 2)
							NewGame.HomeSeed = RR - 2
						Else
							NewGame.Home = 0
							NewGame.HomeSeed = 0
						End If
						NewGame.Locked = True
						NewGame.Tournament = True
						NewGame.TournamentNumber = ConferenceList.Item(jj).ConferenceID + 10
						NewGame.Visitor = 0
						NewGame.VisitorSeed = 0
						Game2 = Game2 + 1
						NewGame.GameNo = Game2
						ScheduleList(tempi).Add(NewGame)
					Next RR
				ElseIf ConferenceList.Item(jj).GetTournType = "10a" Then 
					' "10a": 5v10, 6v9 and 7v8 on the first day, from 15 - RR.
					For RR = 5 To 7
						team1 = CCAA1(RR)
						team2 = CCAA1(15 - RR)
						tempi = Date1
						NewGame = New clsSchedule
						NewGame.GameDate = Date1
						NewGame.Home = team1
						NewGame.HomeSeed = RR
						NewGame.Locked = True
						NewGame.Tournament = True
						NewGame.TournamentNumber = ConferenceList.Item(jj).ConferenceID + 10
						NewGame.Visitor = team2
						NewGame.VisitorSeed = 15 - RR
						Game2 = Game2 + 1
						NewGame.GameNo = Game2
						ScheduleList(tempi).Add(NewGame)
					Next RR
					' On day two, seeds 2, 3 and 4 are home (RR + 1). On day three, seed 1 is home
					' and the other game has no teams. Day four holds one game with no teams, and
					' every visitor is 0.
					For RR = 1 To 6
						If RR <= 3 Then
							tempi = Date1 + 1
						ElseIf RR <= 5 Then 
							tempi = Date1 + 2
						Else
							tempi = Date1 + 3
						End If
						NewGame = New clsSchedule
						NewGame.GameDate = tempi
						If RR <= 3 Then
							NewGame.Home = CCAA1(RR + 1)
							NewGame.HomeSeed = RR + 1
						ElseIf RR = 4 Then 
							NewGame.Home = CCAA1(1)
							NewGame.HomeSeed = 1
						Else
							NewGame.Home = 0
							NewGame.HomeSeed = 0
						End If
						NewGame.Locked = True
						NewGame.Tournament = True
						NewGame.TournamentNumber = ConferenceList.Item(jj).ConferenceID + 10
						NewGame.Visitor = 0
						NewGame.VisitorSeed = 0
						Game2 = Game2 + 1
						NewGame.GameNo = Game2
						ScheduleList(tempi).Add(NewGame)
					Next RR
				ElseIf ConferenceList.Item(jj).GetTournType = "10b" Then 
					' "10b": 7v10 and 8v9 on the first day, from 17 - RR.
					For RR = 7 To 8
						team1 = CCAA1(RR)
						team2 = CCAA1(17 - RR)
						tempi = Date1
						NewGame = New clsSchedule
						NewGame.GameDate = Date1
						NewGame.Home = team1
						NewGame.HomeSeed = RR
						NewGame.Locked = True
						NewGame.Tournament = True
						NewGame.TournamentNumber = ConferenceList.Item(jj).ConferenceID + 10
						NewGame.Visitor = team2
						NewGame.VisitorSeed = 17 - RR
						Game2 = Game2 + 1
						NewGame.GameNo = Game2
						ScheduleList(tempi).Add(NewGame)
					Next RR
					' On day two, seeds 1 and 2 are home with visitor 0, and 3v6 and 4v5 are fully
					' paired. Days three and four hold two games and then one game with no teams.
					For RR = 1 To 7
						If RR <= 4 Then
							tempi = Date1 + 1
						ElseIf RR <= 6 Then 
							tempi = Date1 + 2
						Else
							tempi = Date1 + 3
						End If
						NewGame = New clsSchedule
						NewGame.GameDate = tempi
						If RR <= 2 Then
							NewGame.Home = CCAA1(RR)
							NewGame.HomeSeed = RR
							NewGame.Visitor = 0
							NewGame.VisitorSeed = 0
						ElseIf RR <= 4 Then 
							NewGame.Home = CCAA1(RR)
							NewGame.HomeSeed = RR
							NewGame.Visitor = CCAA1(9 - RR)
							NewGame.VisitorSeed = 9 - RR
						Else
							NewGame.Home = 0
							NewGame.HomeSeed = 0
							NewGame.Visitor = 0
							NewGame.VisitorSeed = 0
						End If
						NewGame.Locked = True
						NewGame.Tournament = True
						NewGame.TournamentNumber = ConferenceList.Item(jj).ConferenceID + 10
						Game2 = Game2 + 1
						NewGame.GameNo = Game2
						ScheduleList(tempi).Add(NewGame)
					Next RR
				ElseIf ConferenceList.Item(jj).GetTournType = "11a" Or ConferenceList.Item(jj).GetTournType = "11b" Then 
					' "11a" and "11b": 6v11, 7v10 and 8v9 on the first day. For "11b" the seeds
					' are the interleaved order built above.
					For RR = 6 To 8
						team1 = CCAA1(RR)
						team2 = CCAA1(17 - RR)
						tempi = Date1
						NewGame = New clsSchedule
						NewGame.GameDate = Date1
						NewGame.Home = team1
						NewGame.HomeSeed = RR
						NewGame.Locked = True
						NewGame.Tournament = True
						NewGame.TournamentNumber = ConferenceList.Item(jj).ConferenceID + 10
						NewGame.Visitor = team2
						NewGame.VisitorSeed = 17 - RR
						Game2 = Game2 + 1
						NewGame.GameNo = Game2
						ScheduleList(tempi).Add(NewGame)
					Next RR
					' On day two, seeds 1 to 3 are home with visitor 0 and seed 4 hosts seed 5.
					' Days three and four hold two games and then one game with no teams.
					For RR = 1 To 7
						If RR <= 4 Then
							tempi = Date1 + 1
						ElseIf RR <= 6 Then 
							tempi = Date1 + 2
						Else
							tempi = Date1 + 3
						End If
						NewGame = New clsSchedule
						NewGame.GameDate = tempi
						If RR <= 3 Then
							NewGame.Home = CCAA1(RR)
							NewGame.HomeSeed = RR
							NewGame.Visitor = 0
							NewGame.VisitorSeed = 0
						ElseIf RR = 4 Then 
							NewGame.Home = CCAA1(RR)
							NewGame.HomeSeed = RR
							NewGame.Visitor = CCAA1(9 - RR)
							NewGame.VisitorSeed = 9 - RR
						Else
							NewGame.Home = 0
							NewGame.HomeSeed = 0
							NewGame.Visitor = 0
							NewGame.VisitorSeed = 0
						End If
						NewGame.Locked = True
						NewGame.Tournament = True
						NewGame.TournamentNumber = ConferenceList.Item(jj).ConferenceID + 10
						Game2 = Game2 + 1
						NewGame.GameNo = Game2
						ScheduleList(tempi).Add(NewGame)
					Next RR
				ElseIf ConferenceList.Item(jj).GetTournType = "12a" Or ConferenceList.Item(jj).GetTournType = "12b" Then 
					' "12a" and "12b": 5v12, 6v11, 7v10 and 8v9 on the first day, from 17 - RR.
					For RR = 5 To 8
						team1 = CCAA1(RR)
						team2 = CCAA1(17 - RR)
						tempi = Date1
						NewGame = New clsSchedule
						NewGame.GameDate = Date1
						NewGame.Home = team1
						NewGame.HomeSeed = RR
						NewGame.Locked = True
						NewGame.Tournament = True
						NewGame.TournamentNumber = ConferenceList.Item(jj).ConferenceID + 10
						NewGame.Visitor = team2
						NewGame.VisitorSeed = 17 - RR
						Game2 = Game2 + 1
						NewGame.GameNo = Game2
						ScheduleList(tempi).Add(NewGame)
					Next RR
					' On day two, seeds 1 to 4 are home with visitor 0. Days three and four hold
					' two games and then one game with no teams.
					For RR = 1 To 7
						If RR <= 4 Then
							tempi = Date1 + 1
						ElseIf RR <= 6 Then 
							tempi = Date1 + 2
						Else
							tempi = Date1 + 3
						End If
						NewGame = New clsSchedule
						NewGame.GameDate = tempi
						If RR <= 4 Then
							NewGame.Home = CCAA1(RR)
							NewGame.HomeSeed = RR
						Else
							NewGame.Home = 0
							NewGame.HomeSeed = 0
						End If
						NewGame.Locked = True
						NewGame.Tournament = True
						NewGame.TournamentNumber = ConferenceList.Item(jj).ConferenceID + 10
						NewGame.Visitor = 0
						NewGame.VisitorSeed = 0
						Game2 = Game2 + 1
						NewGame.GameNo = Game2
						ScheduleList(tempi).Add(NewGame)
					Next RR
				ElseIf ConferenceList.Item(jj).GetTournType = "13a" Then 
					' "13a": five first-day games, 4v13 through 8v9.
					For RR = 4 To 8
						team1 = CCAA1(RR)
						team2 = CCAA1(17 - RR)
						tempi = Date1
						NewGame = New clsSchedule
						NewGame.GameDate = Date1
						NewGame.Home = team1
						NewGame.HomeSeed = RR
						NewGame.Locked = True
						NewGame.Tournament = True
						NewGame.TournamentNumber = ConferenceList.Item(jj).ConferenceID + 10
						NewGame.Visitor = team2
						NewGame.VisitorSeed = 17 - RR
						Game2 = Game2 + 1
						NewGame.GameNo = Game2
						ScheduleList(tempi).Add(NewGame)
					Next RR
					' On day two, seeds 1 to 3 are home and the fourth game has no home team. Days
					' three and four hold two games and then one game. This branch never assigns
					' Visitor.
					For RR = 1 To 7
						If RR <= 4 Then
							tempi = Date1 + 1
						ElseIf RR <= 6 Then 
							tempi = Date1 + 2
						Else
							tempi = Date1 + 3
						End If
						NewGame = New clsSchedule
						NewGame.GameDate = tempi
						If RR <= 3 Then
							NewGame.Home = CCAA1(RR)
							NewGame.HomeSeed = RR
						Else
							NewGame.Home = 0
							NewGame.HomeSeed = 0
						End If
						NewGame.Locked = True
						NewGame.Tournament = True
						NewGame.TournamentNumber = ConferenceList.Item(jj).ConferenceID + 10
						Game2 = Game2 + 1
						NewGame.GameNo = Game2
						ScheduleList(tempi).Add(NewGame)
					Next RR
				End If
			End If
		Next jj
		'if either coach is human, call an update
		For jj = 1 To TeamList.Count
			' A team qualifies if the coach from GetCoachID(1) is human, or if the coach from the
			' GetAssignedCoach(2) slot is human.
			If CoachList.Item(TeamList.Item(jj).GetCoachID(1)).IsHuman = True Or CoachList.Item(TeamList.Item(jj).GetCoachID(TeamList.Item(jj).GetAssignedCoach(2))).IsHuman = True Then
				If ConferenceList.Item(TeamList.Item(jj).ConferenceID).Prestige <= 23 Then
					Date1 = 109
				ElseIf ConferenceList.Item(TeamList.Item(jj).ConferenceID).Prestige <= 39 Then 
					Date1 = 111
				ElseIf ConferenceList.Item(TeamList.Item(jj).ConferenceID).Prestige <= 59 Then 
					Date1 = 114
				Else
					Date1 = 117
				End If
				' Only the first three tournament days, Date1 to Date1 + 2, are scanned for this
				' team's games.
				For RR = Date1 To Date1 + 2
					For k = 1 To ScheduleList(RR).Count
						If ScheduleList(RR).Item(k).Tournament = True Then
							' dd and ff are reset for every game, so an opponent from an earlier
							' game can never be carried into this check.
							dd = False
							ff = 0
							' Matches on the team's own conference TournamentNumber, so another
							' conference's games on the same day are skipped.
							If ScheduleList(RR).Item(k).TournamentNumber = (ConferenceList.Item(TeamList.Item(jj).ConferenceID).ConferenceID + 10) Then
								If ScheduleList(RR).Item(k).Home = (TeamList.Item(jj).TeamID) Then
									' A game where the other side is 0 has no opponent, so
									' RatePlayers is not called for it.
									If ScheduleList(RR).Item(k).Visitor > 0 Then 'if NOT a bye
										ff = ScheduleList(RR).Item(k).Visitor
										dd = True
									End If 'not a bye
								ElseIf ScheduleList(RR).Item(k).Visitor = (TeamList.Item(jj).TeamID) Then 
									If ScheduleList(RR).Item(k).Home > 0 Then 'if NOT a bye
										ff = ScheduleList(RR).Item(k).Home
										dd = True
									End If
								End If
							End If
						Else
							dd = False
						End If
						If dd = True Then
							' Called once for each matching game with an opponent, passing the
							' team's ID and the opponent's ID.
							If ff > 0 Then RatePlayers((TeamList.Item(jj).TeamID), ff)
						End If
					Next k
				Next RR
			End If
		Next jj
		' Set once after every conference and every qualifying team has been processed.
		g_iProgress = 1
	End Sub
End Class
