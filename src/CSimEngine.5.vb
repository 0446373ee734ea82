' Runs a full-court press for the defending team one stage at a time, as a state machine keyed on
' CurrentPlay.DefenseSet (press sets 6 to 10) and CurrentPlay.PressStage. A stage either leaves
' PlayFlag at "RunPress" with the next PressStage stored, so the press continues on a later step,
' or hands off by setting PlayFlag to "DetermineAction", "FastBreak", "ContinuePossession",
' "PassStealFastBreak" or "ShootFreeThrow". Every random test rolls 1 to 100 against a percentage
' built from the defenders' Rating_DefenseAware values. Shared state is GameStatus, CurrentPlay,
' OnCourt, GameTeams and PressActive. When the ball gets past the press, new defense and offense
' sets are chosen before the method returns.
Option Strict Off
Option Explicit On
Partial Public Class CSimEngine
	
	Private Sub RunPressDefense()
		
		Dim Stolen, OffenseMistake As Boolean
		' Set True only by branches where the offense beats the press; it gates the set-selection
		' block near the end, which runs for every press set.
		Dim BallUp As Boolean = False
		
		' A foul is rolled only when the defending team's IntFoul is 1; otherwise FoulOnPlay is
		' forced False, so a value left over from an earlier play can't send the press into the
		' foul branch.
		If GameTeams(GameStatus.Defenders).IntFoul = 1 Then
			GameStatus.FoulOnPlay = CheckForFoul()
		Else
			GameStatus.FoulOnPlay = False
		End If
		
		Dim TenSeconds As Boolean
		Dim DefenseAware, BreakRoll, Roll, StealOdds, PlayerIndex, PassOdds, TimeOff As Short
		Dim PressResult As String
		
		' With no foul, the press runs for sets 6 to 10; any other DefenseSet value falls through,
		' and the stage and flag are left unchanged. A foul skips the press entirely and goes to
		' the free-throw handling in the Else branch.
		If Not GameStatus.FoulOnPlay Then
			' Set 6 traps the ball handler with a double team and has two stages. Stage 1 only
			' arms the press. Any later stage resolves the whole trap in one pass.
			If CurrentPlay.DefenseSet = 6 Then
				If CurrentPlay.PressStage = 1 Then
					GameStatus.FoulOnPlay = False
					Stolen = False
					OffenseMistake = False
					CurrentPlay.PlayFlag = "RunPress"
					CurrentPlay.PressStage = 2
				Else
					' Awareness here comes from the single defender guarding the ball handler,
					' plus 10, with no upper cap. A rating of 85 gives 95, and a rating of 90 or
					' more makes the trap succeed on every roll.
					DefenseAware = OnCourt(GameStatus.Defenders, OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy).Rating_DefenseAware(CurrentPlay.DefenseSet) + 10
					' Rnd() returns a value from 0 up to but not including 1, so this roll is an
					' integer from 1 to 100, and "Roll <= X" succeeds X percent of the time.
					Roll = CShort(Int(Rnd() * 100) + 1)
					If Roll <= DefenseAware Then
						TimeOff = CShort(GetTimeOffClock(5, 7))
						TakeTimeOff(TimeOff)
						' The trap is on. It costs 5 to 7 seconds, and GetDoubleSteal decides the
						' outcome. Only the result "Offense" lets the ball handler split the trap;
						' any other string goes on to the steal, mistake and ten-second checks.
						PressResult = GetDoubleSteal()
						If PressResult = "Offense" Then
							GameStatus.BallPosition = 1
							CurrentPlay.PlayFlag = "DetermineAction"
							WriteGameLogPhrase("BallUp")
							BallUp = True
							PressActive = False
						Else
							' The checks run in a fixed order: steal, then offensive mistake, then
							' ten seconds. A later check runs only if the earlier ones failed, so
							' at most one of Stolen, OffenseMistake and TenSeconds can be True
							' when the outcome is chosen below.
							Stolen = CheckForDribbleSteal()
							CurrentPlay.PlayerDecision = "Drive"
							' FoulOnPlay was False when this branch was entered. It can be True
							' here only if a method called since that test set it.
							If Not Stolen And Not GameStatus.FoulOnPlay Then
								OffenseMistake = CheckForOffenseMistake()
								If Not OffenseMistake Then
									TenSeconds = CheckForTenSeconds()
								End If
							End If
							If Stolen And Not GameStatus.FoulOnPlay Then
								HandleCharge()
								' After a steal, BreakRoll above 10 (90 of 100 values) gives a
								' fast break. Otherwise the ball is set back to position 1 as a
								' normal possession.
								BreakRoll = CShort(Int(100 * Rnd()) + 1)
								If BreakRoll > 10 Then
									CurrentPlay.PlayFlag = "FastBreak"
								Else
									GameStatus.BallPosition = 1
									CurrentPlay.PlayFlag = "ContinuePossession"
								End If
								EndPossession()
							ElseIf Not Stolen And OffenseMistake And Not GameStatus.FoulOnPlay Then
								HandleCharge()
								EndPossession()
								GameStatus.BallPosition = 1
								CurrentPlay.PlayFlag = "ContinuePossession"
							ElseIf Not Stolen And TenSeconds And Not GameStatus.FoulOnPlay Then
								HandleCharge()
								EndPossession()
								GameStatus.BallPosition = 1
								CurrentPlay.PlayFlag = "ContinuePossession"
							ElseIf Not Stolen And Not OffenseMistake And Not TenSeconds And Not GameStatus.FoulOnPlay Then
								GameStatus.BallPosition = 1
								CurrentPlay.PlayFlag = "DetermineAction"
								WriteGameLogPhrase("BallUp")
								BallUp = True
								PressActive = False
							ElseIf GameStatus.FoulOnPlay Then
								If GameStatus.Defenders = 0 And GameStatus.TeamFoulsHome >= 7 Then
									CurrentPlay.IsShootingFoul = True
									If GameStatus.TeamFoulsHome < 10 Then
										CurrentPlay.FoulShotsLeft = 11
									Else
										CurrentPlay.FoulShotsLeft = 2
									End If
									CurrentPlay.PlayFlag = "ShootFreeThrow"
								ElseIf GameStatus.Defenders = 0 And GameStatus.TeamFoulsHome < 7 Then
									CurrentPlay.PlayFlag = "ContinuePossession"
								End If
								If GameStatus.Defenders = 1 And GameStatus.TeamFoulsAway >= 7 Then
									CurrentPlay.IsShootingFoul = True
									If GameStatus.TeamFoulsAway < 10 Then
										CurrentPlay.FoulShotsLeft = 11
									Else
										CurrentPlay.FoulShotsLeft = 2
									End If
									CurrentPlay.PlayFlag = "ShootFreeThrow"
								ElseIf GameStatus.Defenders = 1 And GameStatus.TeamFoulsAway < 7 Then
									CurrentPlay.PlayFlag = "ContinuePossession"
								End If
							End If
						End If
					Else
						' The defense did not trap (the roll was above the awareness value). The
						' offense spends 3 to 5 seconds bringing the ball up, and the press ends
						' with no steal chance.
						TimeOff = CShort(GetTimeOffClock(3, 5))
						TakeTimeOff(TimeOff)
						GameStatus.BallPosition = 1
						CurrentPlay.PlayFlag = "DetermineAction"
						WriteGameLogPhrase("BallUp")
						BallUp = True
						PressActive = False
					End If
				End If
			ElseIf CurrentPlay.DefenseSet = 7 Then
				' Stage 7 comes back here after the pass out of player 3 and is sent on to stage
				' 4, not 2. Because stage 4 can't take the 40 percent pass to player 3 below, the
				' press passes through player 3 at most once.
				If CurrentPlay.PressStage = 1 Or CurrentPlay.PressStage = 7 Then
					GameStatus.FoulOnPlay = False
					Stolen = False
					OffenseMistake = False
					CurrentPlay.PlayFlag = "RunPress"
					If CurrentPlay.PressStage = 1 Then
						CurrentPlay.PressStage = 2
					Else
						CurrentPlay.PressStage = 4
					End If
				ElseIf CurrentPlay.PressStage = 2 Or CurrentPlay.PressStage = 4 Then
					' Team awareness is the average of all five defenders' ratings for this set,
					' plus 10, capped at 90. Ratings that sum to 300 give Int(300 / 5) + 10 = 70.
					' The cap leaves at least a 10 percent chance that the roll fails.
					DefenseAware = 0
					For PlayerIndex = 1 To 5
						DefenseAware = DefenseAware + OnCourt(GameStatus.Defenders, PlayerIndex).Rating_DefenseAware(CurrentPlay.DefenseSet)
					Next PlayerIndex
					DefenseAware = CShort(Int(DefenseAware / 5) + 10)
					If DefenseAware > 90 Then
						DefenseAware = 90
					End If
					Roll = CShort(Int(Rnd() * 100) + 1)
					' A roll at or below the awareness value means the defense is well placed.
					' Then PassOdds, half of awareness (35 when awareness is 70), is the chance
					' the ball handler makes a riskier pass that a defender can steal.
					If Roll <= DefenseAware Then
						PassOdds = CShort(Int(DefenseAware / 2))
						Roll = CShort(Int(Rnd() * 100) + 1)
						If Roll <= PassOdds Then
							Roll = CShort(Int(Rnd() * 100) + 1)
							TimeOff = CShort(GetTimeOffClock(1, 2))
							TakeTimeOff(TimeOff)
							' The ball handler is player 1 or 2. Any PlayerWithBall other than 1
							' is treated as player 2 here and in the similar swaps below. For set
							' 7, the inner roll sends the pass deep (to 4 from player 1, to 5 from
							' player 2) 20 percent of the time; otherwise the two guards swap.
							If GameStatus.PlayerWithBall = 1 Then
								If Roll <= 20 Then
									GameStatus.PotentialAssistBy = 1
									GameStatus.PlayerWithBall = 4
									Stolen = CheckForPostScreenSteal(1, 1)
									If Stolen Then
										HandleCharge()
										EndPossession()
										CurrentPlay.PlayResult = "PassStolen"
										' In set 7, a stolen press pass becomes a fast break when
										' BreakRoll is 30 or more (71 of 100 values). Otherwise
										' the new offense sets up at position 1.
										BreakRoll = CShort(Int(100 * Rnd()) + 1)
										If BreakRoll >= 30 Then
											CurrentPlay.PlayFlag = "FastBreak"
										Else
											GameStatus.BallPosition = 1
											CurrentPlay.PlayFlag = "ContinuePossession"
										End If
									Else
										' The pass gets through and the press goes to stage 5,
										' which brings the ball up on the next step.
										WriteGameLogPhrase("PressPass")
										CurrentPlay.PlayFlag = "RunPress"
										CurrentPlay.PressStage = 5
									End If
								Else
									GameStatus.PotentialAssistBy = 1
									GameStatus.PlayerWithBall = 2
									Stolen = CheckForPostScreenSteal(1, 2)
									If Stolen Then
										HandleCharge()
										EndPossession()
										CurrentPlay.PlayResult = "PassStolen"
										BreakRoll = CShort(Int(100 * Rnd()) + 1)
										If BreakRoll >= 30 Then
											CurrentPlay.PlayFlag = "FastBreak"
										Else
											GameStatus.BallPosition = 1
											CurrentPlay.PlayFlag = "ContinuePossession"
										End If
									Else
										WriteGameLogPhrase("PressPass")
										CurrentPlay.PlayFlag = "RunPress"
										CurrentPlay.PressStage = 5
									End If
								End If
							ElseIf Roll <= 20 Then
								GameStatus.PotentialAssistBy = 2
								GameStatus.PlayerWithBall = 5
								Stolen = CheckForPostScreenSteal(2, 1)
								If Stolen Then
									HandleCharge()
									EndPossession()
									CurrentPlay.PlayResult = "PassStolen"
									BreakRoll = CShort(Int(100 * Rnd()) + 1)
									If BreakRoll >= 30 Then
										CurrentPlay.PlayFlag = "FastBreak"
									Else
										GameStatus.BallPosition = 1
										CurrentPlay.PlayFlag = "ContinuePossession"
									End If
								Else
									WriteGameLogPhrase("PressPass")
									CurrentPlay.PlayFlag = "RunPress"
									CurrentPlay.PressStage = 5
								End If
							Else
								GameStatus.PotentialAssistBy = 2
								GameStatus.PlayerWithBall = 1
								Stolen = CheckForPostScreenSteal(2, 3)
								If Stolen Then
									HandleCharge()
									EndPossession()
									CurrentPlay.PlayResult = "PassStolen"
									BreakRoll = CShort(Int(100 * Rnd()) + 1)
									If BreakRoll >= 30 Then
										CurrentPlay.PlayFlag = "FastBreak"
									Else
										GameStatus.BallPosition = 1
										CurrentPlay.PlayFlag = "ContinuePossession"
									End If
								Else
									WriteGameLogPhrase("PressPass")
									CurrentPlay.PlayFlag = "RunPress"
									CurrentPlay.PressStage = 5
								End If
							End If
						Else
							' No risky pass, so the guards move the ball safely. Only at stage 2,
							' 40 percent of the time, the ball goes to player 3 and the stage
							' becomes 3. The passer is stored in PotentialAssistBy so stage 3 can
							' return the ball to the other guard.
							Roll = CShort(Int(Rnd() * 100) + 1)
							If Roll <= 40 And CurrentPlay.PressStage = 2 Then
								TimeOff = CShort(GetTimeOffClock(1, 2))
								TakeTimeOff(TimeOff)
								GameStatus.PotentialAssistBy = GameStatus.PlayerWithBall
								GameStatus.PlayerWithBall = 3
								WriteGameLogPhrase("PressPass")
								CurrentPlay.PlayFlag = "RunPress"
								CurrentPlay.PressStage = 3
							Else
								TimeOff = CShort(GetTimeOffClock(1, 2))
								TakeTimeOff(TimeOff)
								If GameStatus.PlayerWithBall = 1 Then
									GameStatus.PotentialAssistBy = 1
									GameStatus.PlayerWithBall = 2
								Else
									GameStatus.PotentialAssistBy = 2
									GameStatus.PlayerWithBall = 1
								End If
								WriteGameLogPhrase("PressPass")
								CurrentPlay.PlayFlag = "RunPress"
								CurrentPlay.PressStage = 5
							End If
						End If
					Else
						' The defense was caught out of position, so the offense may beat it with
						' a pass for an easy basket. In set 7 the chance is half the shortfall:
						' awareness 70 gives Int(30 / 2) = 15 percent, and the cap of 90 keeps at
						' least 5 percent.
						StealOdds = CShort(Int((100 - DefenseAware) / 2))
						Roll = CShort(Int(Rnd() * 100) + 1)
						If Roll <= StealOdds Then
							TimeOff = CShort(GetTimeOffClock(1, 2))
							TakeTimeOff(TimeOff)
							If GameStatus.PlayerWithBall = 1 Then
								GameStatus.PotentialAssistBy = 1
								GameStatus.PlayerWithBall = 2
							Else
								GameStatus.PotentialAssistBy = 2
								GameStatus.PlayerWithBall = 1
							End If
							WriteGameLogPhrase("PressPass")
							' The guards still swap the ball and a pass is logged, but the play
							' goes to PassStealFastBreak instead of continuing the press.
							CurrentPlay.PlayFlag = "PassStealFastBreak"
						Else
							TimeOff = CShort(GetTimeOffClock(1, 2))
							TakeTimeOff(TimeOff)
							If GameStatus.PlayerWithBall = 1 Then
								GameStatus.PotentialAssistBy = 1
								GameStatus.PlayerWithBall = 2
							Else
								GameStatus.PotentialAssistBy = 2
								GameStatus.PlayerWithBall = 1
							End If
							WriteGameLogPhrase("PressPass")
							CurrentPlay.PlayFlag = "RunPress"
							CurrentPlay.PressStage = 5
						End If
					End If
				ElseIf CurrentPlay.PressStage = 3 Then
					TimeOff = CShort(GetTimeOffClock(1, 2))
					TakeTimeOff(TimeOff)
					' Player 3 passes to whichever guard did not pass in. For example, if player 1
					' passed to 3, player 2 gets the ball. Player 3 is then stored as the
					' potential assister, and stage 7 sends the press back through stage 4.
					If GameStatus.PotentialAssistBy = 1 Then
						GameStatus.PlayerWithBall = 2
					Else
						GameStatus.PlayerWithBall = 1
					End If
					GameStatus.PotentialAssistBy = 3
					WriteGameLogPhrase("PressPass")
					CurrentPlay.PlayFlag = "RunPress"
					CurrentPlay.PressStage = 7
				ElseIf CurrentPlay.PressStage = 5 Then
					TimeOff = CShort(GetTimeOffClock(2, 4))
					TakeTimeOff(TimeOff)
					GameStatus.BallPosition = 1
					CurrentPlay.PlayFlag = "DetermineAction"
					WriteGameLogPhrase("BallUp")
					BallUp = True
					PressActive = False
				End If
			ElseIf CurrentPlay.DefenseSet = 8 Then
				If CurrentPlay.PressStage = 1 Or CurrentPlay.PressStage = 7 Then
					GameStatus.FoulOnPlay = False
					Stolen = False
					OffenseMistake = False
					CurrentPlay.PlayFlag = "RunPress"
					If CurrentPlay.PressStage = 1 Then
						CurrentPlay.PressStage = 2
					Else
						CurrentPlay.PressStage = 4
					End If
				ElseIf CurrentPlay.PressStage = 2 Or CurrentPlay.PressStage = 4 Then
					DefenseAware = 0
					For PlayerIndex = 1 To 5
						DefenseAware = DefenseAware + OnCourt(GameStatus.Defenders, PlayerIndex).Rating_DefenseAware(CurrentPlay.DefenseSet)
					Next PlayerIndex
					DefenseAware = CShort(Int(DefenseAware / 5) + 10)
					If DefenseAware > 90 Then
						DefenseAware = 90
					End If
					Roll = CShort(Int(Rnd() * 100) + 1)
					If Roll <= DefenseAware Then
						PassOdds = CShort(Int(DefenseAware / 2))
						Roll = CShort(Int(Rnd() * 100) + 1)
						If Roll <= PassOdds Then
							' The CheckForPostScreenSteal arguments differ from set 7 for the same
							' receivers. For example, the pass from 1 to 4 uses (1, 4) here but
							' (1, 1) in set 7, so the two sets resolve steals differently.
							Roll = CShort(Int(Rnd() * 100) + 1)
							TimeOff = CShort(GetTimeOffClock(1, 2))
							TakeTimeOff(TimeOff)
							If GameStatus.PlayerWithBall = 1 Then
								If Roll <= 30 Then
									GameStatus.PotentialAssistBy = 1
									GameStatus.PlayerWithBall = 4
									Stolen = CheckForPostScreenSteal(1, 4)
									If Stolen Then
										HandleCharge()
										EndPossession()
										CurrentPlay.PlayResult = "PassStolen"
										BreakRoll = CShort(Int(100 * Rnd()) + 1)
										' A fast break after a steal on the pass to player 4 needs
										' BreakRoll of 60 or more (41 of 100 values) and player 4
										' of GameStatus.Possession rated 60 or better for
										' Rating_Athletic. Possession is read after EndPossession,
										' so whatever value EndPossession left there is used.
										If BreakRoll >= 60 And OnCourt(GameStatus.Possession, 4).Rating_Athletic >= 60 Then
											CurrentPlay.PlayFlag = "FastBreak"
										Else
											GameStatus.BallPosition = 1
											CurrentPlay.PlayFlag = "ContinuePossession"
										End If
									Else
										WriteGameLogPhrase("PressPass")
										CurrentPlay.PlayFlag = "RunPress"
										CurrentPlay.PressStage = 5
									End If
								Else
									GameStatus.PotentialAssistBy = 1
									GameStatus.PlayerWithBall = 2
									Stolen = CheckForPostScreenSteal(1, 3)
									If Stolen Then
										HandleCharge()
										EndPossession()
										CurrentPlay.PlayResult = "PassStolen"
										BreakRoll = CShort(Int(100 * Rnd()) + 1)
										' For the short pass between the guards, only BreakRoll of
										' 60 or more is needed, with no athletic test.
										If BreakRoll >= 60 Then
											CurrentPlay.PlayFlag = "FastBreak"
										Else
											GameStatus.BallPosition = 1
											CurrentPlay.PlayFlag = "ContinuePossession"
										End If
									Else
										WriteGameLogPhrase("PressPass")
										CurrentPlay.PlayFlag = "RunPress"
										CurrentPlay.PressStage = 5
									End If
								End If
							ElseIf Roll <= 30 Then
								GameStatus.PotentialAssistBy = 2
								GameStatus.PlayerWithBall = 5
								Stolen = CheckForPostScreenSteal(2, 5)
								If Stolen Then
									HandleCharge()
									EndPossession()
									CurrentPlay.PlayResult = "PassStolen"
									BreakRoll = CShort(Int(100 * Rnd()) + 1)
									If BreakRoll >= 60 And OnCourt(GameStatus.Possession, 5).Rating_Athletic >= 60 Then
										CurrentPlay.PlayFlag = "FastBreak"
									Else
										GameStatus.BallPosition = 1
										CurrentPlay.PlayFlag = "ContinuePossession"
									End If
								Else
									WriteGameLogPhrase("PressPass")
									CurrentPlay.PlayFlag = "RunPress"
									CurrentPlay.PressStage = 5
								End If
							Else
								GameStatus.PotentialAssistBy = 2
								GameStatus.PlayerWithBall = 1
								Stolen = CheckForPostScreenSteal(2, 2)
								If Stolen Then
									HandleCharge()
									EndPossession()
									CurrentPlay.PlayResult = "PassStolen"
									BreakRoll = CShort(Int(100 * Rnd()) + 1)
									If BreakRoll >= 60 Then
										CurrentPlay.PlayFlag = "FastBreak"
									Else
										GameStatus.BallPosition = 1
										CurrentPlay.PlayFlag = "ContinuePossession"
									End If
								Else
									WriteGameLogPhrase("PressPass")
									CurrentPlay.PlayFlag = "RunPress"
									CurrentPlay.PressStage = 5
								End If
							End If
						Else
							Roll = CShort(Int(Rnd() * 100) + 1)
							If Roll <= 40 And CurrentPlay.PressStage = 2 Then
								TimeOff = CShort(GetTimeOffClock(1, 2))
								TakeTimeOff(TimeOff)
								GameStatus.PotentialAssistBy = GameStatus.PlayerWithBall
								GameStatus.PlayerWithBall = 3
								WriteGameLogPhrase("PressPass")
								CurrentPlay.PlayFlag = "RunPress"
								CurrentPlay.PressStage = 3
							Else
								TimeOff = CShort(GetTimeOffClock(1, 2))
								TakeTimeOff(TimeOff)
								If GameStatus.PlayerWithBall = 1 Then
									GameStatus.PotentialAssistBy = 1
									GameStatus.PlayerWithBall = 2
								Else
									GameStatus.PotentialAssistBy = 2
									GameStatus.PlayerWithBall = 1
								End If
								WriteGameLogPhrase("PressPass")
								CurrentPlay.PlayFlag = "RunPress"
								CurrentPlay.PressStage = 5
							End If
						End If
					Else
						' Set 8 gives the offense 30 percent of the shortfall. Awareness 70 gives
						' Int(30 * 0.3) = 9 percent for PassStealFastBreak, compared with 15
						' percent under set 7.
						StealOdds = CShort(Int((100 - DefenseAware) * 0.3))
						Roll = CShort(Int(Rnd() * 100) + 1)
						If Roll <= StealOdds Then
							TimeOff = CShort(GetTimeOffClock(1, 2))
							TakeTimeOff(TimeOff)
							If GameStatus.PlayerWithBall = 1 Then
								GameStatus.PotentialAssistBy = 1
								GameStatus.PlayerWithBall = 2
							Else
								GameStatus.PotentialAssistBy = 2
								GameStatus.PlayerWithBall = 1
							End If
							WriteGameLogPhrase("PressPass")
							CurrentPlay.PlayFlag = "PassStealFastBreak"
						Else
							TimeOff = CShort(GetTimeOffClock(1, 2))
							TakeTimeOff(TimeOff)
							If GameStatus.PlayerWithBall = 1 Then
								GameStatus.PotentialAssistBy = 1
								GameStatus.PlayerWithBall = 2
							Else
								GameStatus.PotentialAssistBy = 2
								GameStatus.PlayerWithBall = 1
							End If
							WriteGameLogPhrase("PressPass")
							CurrentPlay.PlayFlag = "RunPress"
							CurrentPlay.PressStage = 5
						End If
					End If
				ElseIf CurrentPlay.PressStage = 3 Then
					TimeOff = CShort(GetTimeOffClock(1, 2))
					TakeTimeOff(TimeOff)
					If GameStatus.PotentialAssistBy = 1 Then
						GameStatus.PlayerWithBall = 2
					Else
						GameStatus.PlayerWithBall = 1
					End If
					GameStatus.PotentialAssistBy = 3
					WriteGameLogPhrase("PressPass")
					CurrentPlay.PlayFlag = "RunPress"
					CurrentPlay.PressStage = 7
				ElseIf CurrentPlay.PressStage = 5 Then
					TimeOff = CShort(GetTimeOffClock(2, 4))
					TakeTimeOff(TimeOff)
					GameStatus.BallPosition = 1
					CurrentPlay.PlayFlag = "DetermineAction"
					WriteGameLogPhrase("BallUp")
					BallUp = True
					PressActive = False
				End If
			ElseIf CurrentPlay.DefenseSet = 9 Then
				If CurrentPlay.PressStage = 1 Or CurrentPlay.PressStage = 7 Then
					GameStatus.FoulOnPlay = False
					Stolen = False
					OffenseMistake = False
					CurrentPlay.PlayFlag = "RunPress"
					If CurrentPlay.PressStage = 1 Then
						CurrentPlay.PressStage = 2
					Else
						CurrentPlay.PressStage = 4
					End If
				ElseIf CurrentPlay.PressStage = 2 Or CurrentPlay.PressStage = 4 Then
					DefenseAware = 0
					For PlayerIndex = 1 To 5
						DefenseAware = DefenseAware + OnCourt(GameStatus.Defenders, PlayerIndex).Rating_DefenseAware(CurrentPlay.DefenseSet)
					Next PlayerIndex
					DefenseAware = CShort(Int(DefenseAware / 5) + 10)
					If DefenseAware > 90 Then
						DefenseAware = 90
					End If
					Roll = CShort(Int(Rnd() * 100) + 1)
					If Roll <= DefenseAware Then
						PassOdds = CShort(Int(DefenseAware / 2))
						Roll = CShort(Int(Rnd() * 100) + 1)
						If Roll <= PassOdds Then
							Roll = CShort(Int(Rnd() * 100) + 1)
							TimeOff = CShort(GetTimeOffClock(1, 2))
							TakeTimeOff(TimeOff)
							If GameStatus.PlayerWithBall = 1 Then
								If Roll <= 30 Then
									GameStatus.PotentialAssistBy = 1
									GameStatus.PlayerWithBall = 4
									WriteGameLogPhrase("PressPass")
									CurrentPlay.PlayFlag = "RunPress"
									CurrentPlay.PressStage = 5
								Else
									GameStatus.PotentialAssistBy = 1
									GameStatus.PlayerWithBall = 2
									Stolen = CheckForPostScreenSteal(1, 2)
									If Stolen Then
										HandleCharge()
										EndPossession()
										CurrentPlay.PlayResult = "PassStolen"
										BreakRoll = CShort(Int(100 * Rnd()) + 1)
										If BreakRoll >= 90 Then
											CurrentPlay.PlayFlag = "FastBreak"
										Else
											GameStatus.BallPosition = 1
											CurrentPlay.PlayFlag = "ContinuePossession"
										End If
									Else
										' A completed pass from 1 to 2 moves straight to stage 5.
										' Unlike the other completed passes, it does not call
										' WriteGameLogPhrase.
										CurrentPlay.PlayFlag = "RunPress"
										CurrentPlay.PressStage = 5
									End If
								End If
							ElseIf Roll <= 30 Then
								GameStatus.PotentialAssistBy = 2
								GameStatus.PlayerWithBall = 5
								WriteGameLogPhrase("PressPass")
								CurrentPlay.PlayFlag = "RunPress"
								CurrentPlay.PressStage = 5
							Else
								GameStatus.PotentialAssistBy = 2
								GameStatus.PlayerWithBall = 1
								Stolen = CheckForPostScreenSteal(2, 1)
								If Stolen Then
									HandleCharge()
									EndPossession()
									CurrentPlay.PlayResult = "PassStolen"
									BreakRoll = CShort(Int(100 * Rnd()) + 1)
									If BreakRoll >= 90 Then
										CurrentPlay.PlayFlag = "FastBreak"
									Else
										GameStatus.BallPosition = 1
										CurrentPlay.PlayFlag = "ContinuePossession"
									End If
								Else
									WriteGameLogPhrase("PressPass")
									CurrentPlay.PlayFlag = "RunPress"
									CurrentPlay.PressStage = 5
								End If
							End If
						Else
							Roll = CShort(Int(Rnd() * 100) + 1)
							If Roll <= 40 And CurrentPlay.PressStage = 2 Then
								TimeOff = CShort(GetTimeOffClock(1, 2))
								TakeTimeOff(TimeOff)
								GameStatus.PotentialAssistBy = GameStatus.PlayerWithBall
								GameStatus.PlayerWithBall = 3
								WriteGameLogPhrase("PressPass")
								CurrentPlay.PlayFlag = "RunPress"
								CurrentPlay.PressStage = 3
							Else
								TimeOff = CShort(GetTimeOffClock(1, 2))
								TakeTimeOff(TimeOff)
								If GameStatus.PlayerWithBall = 1 Then
									GameStatus.PotentialAssistBy = 1
									GameStatus.PlayerWithBall = 2
								Else
									GameStatus.PotentialAssistBy = 2
									GameStatus.PlayerWithBall = 1
								End If
								WriteGameLogPhrase("PressPass")
								CurrentPlay.PlayFlag = "RunPress"
								CurrentPlay.PressStage = 5
							End If
						End If
					Else
						' In set 9 the offense gets only 10 percent of the shortfall. Awareness 70
						' gives Int(30 * 0.1) = 3 percent, and at the cap of 90 this is 1 percent.
						StealOdds = CShort(Int((100 - DefenseAware) * 0.1))
						Roll = CShort(Int(Rnd() * 100) + 1)
						If Roll <= StealOdds Then
							TimeOff = CShort(GetTimeOffClock(1, 2))
							TakeTimeOff(TimeOff)
							If GameStatus.PlayerWithBall = 1 Then
								GameStatus.PotentialAssistBy = 1
								GameStatus.PlayerWithBall = 2
							Else
								GameStatus.PotentialAssistBy = 2
								GameStatus.PlayerWithBall = 1
							End If
							WriteGameLogPhrase("PressPass")
							CurrentPlay.PlayFlag = "PassStealFastBreak"
						Else
							TimeOff = CShort(GetTimeOffClock(1, 2))
							TakeTimeOff(TimeOff)
							If GameStatus.PlayerWithBall = 1 Then
								GameStatus.PotentialAssistBy = 1
								GameStatus.PlayerWithBall = 2
							Else
								GameStatus.PotentialAssistBy = 2
								GameStatus.PlayerWithBall = 1
							End If
							WriteGameLogPhrase("PressPass")
							CurrentPlay.PlayFlag = "RunPress"
							CurrentPlay.PressStage = 5
						End If
					End If
				ElseIf CurrentPlay.PressStage = 3 Then
					TimeOff = CShort(GetTimeOffClock(1, 2))
					TakeTimeOff(TimeOff)
					If GameStatus.PotentialAssistBy = 1 Then
						GameStatus.PlayerWithBall = 2
					Else
						GameStatus.PlayerWithBall = 1
					End If
					GameStatus.PotentialAssistBy = 3
					WriteGameLogPhrase("PressPass")
					CurrentPlay.PlayFlag = "RunPress"
					CurrentPlay.PressStage = 7
				ElseIf CurrentPlay.PressStage = 5 Then
					TimeOff = CShort(GetTimeOffClock(2, 4))
					TakeTimeOff(TimeOff)
					GameStatus.BallPosition = 1
					CurrentPlay.PlayFlag = "DetermineAction"
					WriteGameLogPhrase("BallUp")
					BallUp = True
					PressActive = False
				End If
			ElseIf CurrentPlay.DefenseSet = 10 Then
				If CurrentPlay.PressStage = 1 Then
					GameStatus.FoulOnPlay = False
					Stolen = False
					OffenseMistake = False
					CurrentPlay.PlayFlag = "RunPress"
					' Inside this branch PressStage is always 1, so this inner test always passes.
					If CurrentPlay.PressStage = 1 Then
						CurrentPlay.PressStage = 2
					End If
					TimeOff = CShort(GetTimeOffClock(4, 6))
					TakeTimeOff(TimeOff)
					WriteGameLogPhrase("BallUp")
				ElseIf CurrentPlay.PressStage = 2 Then
					' The awareness calculation and cap are the same as in the other sets. No
					' stage leads to 3 or 7 here, so the ball is never passed to player 3.
					DefenseAware = 0
					For PlayerIndex = 1 To 5
						DefenseAware = DefenseAware + OnCourt(GameStatus.Defenders, PlayerIndex).Rating_DefenseAware(CurrentPlay.DefenseSet)
					Next PlayerIndex
					DefenseAware = CShort(Int(DefenseAware / 5) + 10)
					If DefenseAware > 90 Then
						DefenseAware = 90
					End If
					Roll = CShort(Int(Rnd() * 100) + 1)
					If Roll <= DefenseAware Then
						PassOdds = CShort(Int(DefenseAware / 2))
						Roll = CShort(Int(Rnd() * 100) + 1)
						If Roll <= PassOdds Then
							Roll = CShort(Int(Rnd() * 100) + 1)
							TimeOff = CShort(GetTimeOffClock(1, 2))
							TakeTimeOff(TimeOff)
							If GameStatus.PlayerWithBall = 1 Then
								' Here the 30 percent case is the safe one: a guard-to-guard pass
								' with no steal check. The other 70 percent sends the ball to
								' player 4, which is tested with CheckForPostScreenSteal.
								If Roll <= 30 Then
									GameStatus.PotentialAssistBy = 1
									GameStatus.PlayerWithBall = 2
									WriteGameLogPhrase("PressPass")
									CurrentPlay.PlayFlag = "RunPress"
									CurrentPlay.PressStage = 5
								Else
									GameStatus.PotentialAssistBy = 1
									GameStatus.PlayerWithBall = 4
									Stolen = CheckForPostScreenSteal(1, 2)
									If Stolen Then
										HandleCharge()
										EndPossession()
										CurrentPlay.PlayResult = "PassStolen"
										BreakRoll = CShort(Int(100 * Rnd()) + 1)
										If BreakRoll >= 90 Then
											CurrentPlay.PlayFlag = "FastBreak"
										Else
											' After a stolen pass with no fast break, set 10 puts
											' the ball at position 0. Sets 6 to 9 use position 1
											' in this case.
											GameStatus.BallPosition = 0
											CurrentPlay.PlayFlag = "ContinuePossession"
										End If
									Else
										WriteGameLogPhrase("PressPass")
										CurrentPlay.PlayFlag = "RunPress"
										CurrentPlay.PressStage = 5
									End If
								End If
							ElseIf Roll <= 30 Then
								GameStatus.PotentialAssistBy = 2
								GameStatus.PlayerWithBall = 1
								WriteGameLogPhrase("PressPass")
								CurrentPlay.PlayFlag = "RunPress"
								CurrentPlay.PressStage = 5
							Else
								GameStatus.PotentialAssistBy = 2
								GameStatus.PlayerWithBall = 4
								Stolen = CheckForPostScreenSteal(2, 1)
								If Stolen Then
									HandleCharge()
									EndPossession()
									CurrentPlay.PlayResult = "PassStolen"
									BreakRoll = CShort(Int(100 * Rnd()) + 1)
									If BreakRoll >= 90 Then
										CurrentPlay.PlayFlag = "FastBreak"
									Else
										GameStatus.BallPosition = 0
										CurrentPlay.PlayFlag = "ContinuePossession"
									End If
								Else
									WriteGameLogPhrase("PressPass")
									CurrentPlay.PlayFlag = "RunPress"
									CurrentPlay.PressStage = 5
								End If
							End If
						Else
							' The defense is well placed but the risky pass is not tried. The
							' guards swap the ball, and there is no 40 percent chance of a pass to
							' player 3 as in sets 7 to 9.
							TimeOff = CShort(GetTimeOffClock(1, 2))
							TakeTimeOff(TimeOff)
							If GameStatus.PlayerWithBall = 1 Then
								GameStatus.PotentialAssistBy = 1
								GameStatus.PlayerWithBall = 2
							Else
								GameStatus.PotentialAssistBy = 2
								GameStatus.PlayerWithBall = 1
							End If
							WriteGameLogPhrase("PressPass")
							CurrentPlay.PlayFlag = "RunPress"
							CurrentPlay.PressStage = 5
						End If
					Else
						' The chance of beating the press is the same 10 percent of the shortfall
						' as set 9. On a success the ball goes to player 4 from either guard
						' before PassStealFastBreak.
						StealOdds = CShort(Int((100 - DefenseAware) * 0.1))
						Roll = CShort(Int(Rnd() * 100) + 1)
						If Roll <= StealOdds Then
							TimeOff = CShort(GetTimeOffClock(1, 2))
							TakeTimeOff(TimeOff)
							If GameStatus.PlayerWithBall = 1 Then
								GameStatus.PotentialAssistBy = 1
								GameStatus.PlayerWithBall = 4
							Else
								GameStatus.PotentialAssistBy = 2
								GameStatus.PlayerWithBall = 4
							End If
							WriteGameLogPhrase("PressPass")
							CurrentPlay.PlayFlag = "PassStealFastBreak"
						Else
							TimeOff = CShort(GetTimeOffClock(1, 2))
							TakeTimeOff(TimeOff)
							If GameStatus.PlayerWithBall = 1 Then
								GameStatus.PotentialAssistBy = 1
								GameStatus.PlayerWithBall = 2
							Else
								GameStatus.PotentialAssistBy = 2
								GameStatus.PlayerWithBall = 1
							End If
							WriteGameLogPhrase("PressPass")
							CurrentPlay.PlayFlag = "RunPress"
							CurrentPlay.PressStage = 5
						End If
					End If
				ElseIf CurrentPlay.PressStage = 5 Then
					GameStatus.BallPosition = 1
					CurrentPlay.PlayFlag = "DetermineAction"
					BallUp = True
					PressActive = False
				End If
			End If
			
			' BallUp is True only if a branch ended the press in this call. A new defense set is
			' then chosen first, so the tests below compare the offense against the new defense.
			If BallUp Then
				CurrentPlay.DefenseSet = GetDefenseSet()
				' If a player other than 1 has the ball and OffenseSet is 7 or lower, OffenseSet
				' is cleared to 0 and PlayStage reset to 1, and no new set is drawn. For example,
				' after the guards swap at stage 5, player 2 brings the ball up and this branch
				' applies.
				If GameStatus.PlayerWithBall > 1 And CurrentPlay.OffenseSet <= 7 Then
					CurrentPlay.OffenseSet = 0
					CurrentPlay.PlayStage = 1
				ElseIf CurrentPlay.DefenseSet > 1 Then
					CurrentPlay.OffenseSet = GetOffenseSet()
				ElseIf CurrentPlay.OffenseSet > 7 And CurrentPlay.DefenseSet = 1 Then
					CurrentPlay.OffenseSet = GetOffenseSet()
				End If
			End If
		Else
			' A foul on the press takes 1 to 2 seconds, makes the ball dead and gives CheckForSubs
			' a chance to change players before the foul is resolved.
			TimeOff = CShort(GetTimeOffClock(1, 2))
			TakeTimeOff(TimeOff)
			GameStatus.IsDeadball = True
			CheckForSubs()
			' The bonus rules match the foul branch of set 6. When the home team defends
			' (Defenders 0) with 7 to 9 fouls, FoulShotsLeft is 11. With 10 or more it is 2, and
			' under 7 the possession continues with no shots. The away team (Defenders 1) follows
			' the same rules using TeamFoulsAway.
			If GameStatus.Defenders = 0 And GameStatus.TeamFoulsHome >= 7 Then
				CurrentPlay.IsShootingFoul = True
				If GameStatus.TeamFoulsHome < 10 Then
					CurrentPlay.FoulShotsLeft = 11
				Else
					CurrentPlay.FoulShotsLeft = 2
				End If
				CurrentPlay.PlayFlag = "ShootFreeThrow"
			ElseIf GameStatus.Defenders = 0 And GameStatus.TeamFoulsHome < 7 Then
				CurrentPlay.PlayFlag = "ContinuePossession"
			End If
			If GameStatus.Defenders = 1 And GameStatus.TeamFoulsAway >= 7 Then
				CurrentPlay.IsShootingFoul = True
				If GameStatus.TeamFoulsAway < 10 Then
					CurrentPlay.FoulShotsLeft = 11
				Else
					CurrentPlay.FoulShotsLeft = 2
				End If
				CurrentPlay.PlayFlag = "ShootFreeThrow"
			ElseIf GameStatus.Defenders = 1 And GameStatus.TeamFoulsAway < 7 Then
				CurrentPlay.PlayFlag = "ContinuePossession"
			End If
		End If
		
	End Sub
End Class
