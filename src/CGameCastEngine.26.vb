' Places the five players of the team in possession into numbered slots 1 to 16 for the current
' play stage, then places the defenders. OffenseLocation is indexed by slot and holds the player
' index 1 to 5, and OffenseSet picks how it is filled: rating-weighted random spots, fixed tables
' keyed by PlayVersion and PlayStage, tables keyed by the ball's previous slot, layouts built
' around called players, or a stored playbook play. Once the offense is placed, BallPosition is
' reset to whichever slot holds PlayerWithBall. Only after that does DefenseSet fill
' DefenseLocation, either by putting each attacker's defender in the same slot or from fixed
' tables keyed by that new BallPosition. The method depends on the state left by its previous
' call, because earlier offense and defense slots and the last BallPosition steer several of the
' layouts.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class CGameCastEngine
	
	''' <summary>
	''' Reads OffenseSet, DefenseSet, PlayVersion, PlayStage, Possession, PlayerWithBall and
	''' BallPosition. It rewrites OffenseLocation, DefenseLocation, DefenseLocation2 and
	''' BallPosition, and can set OffenseSet back to 0 before any placement happens. All slot arrays
	''' are used from index 1 to 16, and index 0 is never read or written here.
	''' </summary>
	Private Sub Setup_Offense_Defense_Locations()
		Dim k As Integer
		' For free play after stage 1, this maps each slot to the player who stood there last
		' stage, or holds 0. It is declared fresh on each call, so it starts all zero and is only
		' filled by the clearing loop below.
		Dim Used_Locations(16) As Integer
		Dim roll As Integer
		Dim roll2 As Integer
		' Despite its name, this receives the previous DefenseLocation values, not offense values.
		' It is read only by the DefenseSet 3 fallback, which puts the defense back where it stood
		' before this call.
		Dim Last_Offense_Locations() As Integer
		ReDim Last_Offense_Locations(16)
		
		'If Using A Multi-Stage Play, 1st look for New Offense Set
		If OffenseSet > 13 Then
			' OffenseSet values above 13 point at playbook entry OffenseSet - 13 in the team's
			' PlayIDs. Once PlayStage has reached that play's TotalStages, the play is dropped and
			' free play (set 0) takes over for this and later stages.
			If PlayStage >= PlayList.Item(teams(Possession).PlayIDs(OffenseSet - 13)).TotalStages Then
				OffenseSet = 0
			Else
				' The roll is 2 to 16, and the play is dropped when the roll is below PlaybookUse
				' for this entry, so a higher PlaybookUse ends the play sooner. For example, with
				' PlaybookUse 5 only the rolls 2, 3 and 4 drop it, a 3 in 15 chance. A value of 2
				' or less never drops it, and 17 or more always does.
				roll = Int(Rnd() * 15) + 2
				If roll < teams(Possession).PlaybookUse(OffenseSet - 13) Then OffenseSet = 0
			End If
		End If
		
		' Runs before any placement, so an OffenseSet that was just reset to 0 above already takes
		' the free-play clearing path. The previous defense is saved first, because every branch
		' except the stage-2 keep case for sets 11 to 13 zeroes DefenseLocation in the same pass.
		For k = 1 To 16
			'Store Last Locations
			Last_Offense_Locations(k) = DefenseLocation(k)
			
			'if OffenseSet 11 to 13 and playstage = 2, keep locations
			If OffenseSet > 10 And OffenseSet <= 13 And PlayStage = 2 Then
				' Sets 11 to 13 skip all placement at stage 2, because their branches test
				' PlayStage <> 2. Keeping the arrays here is what holds the stage-1 layout on
				' court. A playbook set over 13 is cleared below like any other set.
				OffenseLocation(k) = OffenseLocation(k)
				DefenseLocation(k) = DefenseLocation(k)
				DefenseLocation2(k) = DefenseLocation2(k)
				'If OffenseSet = 0 (Check Play That Was Just Called On),
				'   and On Play Over 1, Keep Last Locations, Then
				'   At End, Must Find Those Not Used, and re-assign
			ElseIf OffenseSet = 0 And PlayStage >= 2 Then
				' Free play at a later stage remembers who stood in each slot before clearing it.
				' The placement below uses this to keep a player in place when his old slot fits
				' the kind of spot he rolls for.
				Used_Locations(k) = OffenseLocation(k)
				OffenseLocation(k) = 0
				DefenseLocation(k) = 0
				DefenseLocation2(k) = 0
				
			Else
				' DefenseLocation2 is cleared here but never written again in this method, so
				' after this call it stays zero except in the stage-2 keep case for sets 11 to 13.
				OffenseLocation(k) = 0
				DefenseLocation(k) = 0
				DefenseLocation2(k) = 0
			End If
		Next k
		
		' In free play each non-ball player rolls 1 to 100 and is banded by his cumulative
		' preference ratings: Post plus Dunk first, then Jumper, then Drive, with the rest falling
		' into a final band. Each band has its own set of candidate slots.
		If OffenseSet = 0 Then
			If PlayStage = 1 Then
				' At stage 1 the ball handler always starts in slot 1. This is why the final
				' band's random pick over 1 to 5 can never land there.
				OffenseLocation(1) = PlayerWithBall
				For k = 1 To 5
					If k = PlayerWithBall Then
						'Pass
						'Pick A Spot For Those Unassigned
					Else
						'Player Wants To Shoot Threes First Half Of a Game
						If teams(Possession).ShootThrees = 1 And Minutes <= 1 Then
							' With ShootThrees set to 1 and Minutes at most 1, the roll is fixed
							' at 95 instead of random. The player then falls into the last band
							' (slots 1 to 5) unless his Post, Dunk, Jumper and Drive ratings add
							' up to at least 95.
							roll = 95
						Else
							' Int(Rnd() * 100) + 1 gives a value from 1 to 100, so ratings that
							' sum to 100 or more across the bands make the final band unreachable.
							roll = Int(Rnd() * 100) + 1
						End If
						
						' A Dim with an initializer inside a loop body is run again on each pass,
						' so Found starts False for every player k.
						Dim Found As Boolean = False
						' Worked example: with Post 20, Dunk 10, Jumper 30 and Drive 25, rolls 1
						' to 30 land here, 31 to 60 go to slots 6 to 11, 61 to 85 go to slots 2 to
						' 9, and 86 to 100 go to slots 1 to 5.
						If roll <= courtPlayers(Possession, k).Rating_PrefPost + courtPlayers(Possession, k).Rating_PrefDunk Then
							Dim tlc As Short = 0
							' Slots are tried in the fixed order 12, 13, 15, 8, 9, and the first
							' empty one is taken. Only the four players other than the ball
							' handler are placed here and slot 1 is not on the list, so at most
							' four of these five slots can be taken before the search.
							Do While Found = False
								tlc = tlc + 1
								If tlc = 1 Then
									If OffenseLocation(12) = 0 Then
										OffenseLocation(12) = k
										Found = True
									End If
								ElseIf tlc = 2 Then
									If OffenseLocation(13) = 0 Then
										OffenseLocation(13) = k
										Found = True
									End If
								ElseIf tlc = 3 Then
									If OffenseLocation(15) = 0 Then
										OffenseLocation(15) = k
										Found = True
									End If
								ElseIf tlc = 4 Then
									If OffenseLocation(8) = 0 Then
										OffenseLocation(8) = k
										Found = True
									End If
								ElseIf tlc = 5 Then
									If OffenseLocation(9) = 0 Then
										OffenseLocation(9) = k
										Found = True
									End If
								End If
							Loop
							
						ElseIf roll <= (courtPlayers(Possession, k).Rating_PrefPost + courtPlayers(Possession, k).Rating_PrefDunk + courtPlayers(Possession, k).Rating_PrefJumper) Then
							
							' Int(6 * Rnd()) + 6 gives slots 6 to 11. The pick is repeated until
							' an empty slot comes up, so the chosen slot is uniform over the free
							' slots in that range.
							Do While Not Found
								roll2 = Int(6 * Rnd()) + 6
								If OffenseLocation(roll2) = 0 Then
									OffenseLocation(roll2) = k
									Found = True
								End If
							Loop
							
						ElseIf roll <= (courtPlayers(Possession, k).Rating_PrefPost + courtPlayers(Possession, k).Rating_PrefDunk + courtPlayers(Possession, k).Rating_PrefJumper + courtPlayers(Possession, k).Rating_PrefDrive) Then
							' Drive-band slots are 2 to 9, drawn again and again until one is
							' empty. This range overlaps both the jumper range and the post list,
							' so players from different bands compete for slots 6 to 9.
							Do While Not Found
								roll2 = Int(8 * Rnd()) + 2
								If OffenseLocation(roll2) = 0 Then
									OffenseLocation(roll2) = k
									Found = True
								End If
							Loop
						Else
							' Last band: slots 1 to 5. Slot 1 already holds the ball handler at
							' stage 1, so only slots 2 to 5 can actually be taken here.
							Do While Not Found
								roll2 = Int(5 * Rnd()) + 1
								If OffenseLocation(roll2) = 0 Then
									OffenseLocation(roll2) = k
									Found = True
								End If
							Loop
						End If
					End If
				Next k
			Else
				' Stage 2 and later of free play: the ball handler stays at the BallPosition left
				' by the previous call. Every other player is only moved if his old slot does not
				' fit the band he rolls into this time.
				OffenseLocation(BallPosition) = PlayerWithBall
				For k = 1 To 5
					If k = PlayerWithBall Then
						'Pass
						'Pick A Spot For Those Unassigned
					Else
						' No ShootThrees override applies after stage 1, so the band is always
						' picked by a fresh roll from 1 to 100.
						roll = Int(Rnd() * 100) + 1
						
						Dim Found As Boolean = False
						Dim m As Integer
						Dim n As Integer
						If roll <= courtPlayers(Possession, k).Rating_PrefPost + courtPlayers(Possession, k).Rating_PrefDunk Then
							
							' Looks up the slot this player held last stage. A player with no
							' entry in Used_Locations is skipped in every band, so he gets no slot
							' at this stage.
							For n = 1 To 16
								If Used_Locations(n) = k Then
									' If his old slot is one of the post slots 8, 9, 12, 13 or 15,
									' he simply stays there. His mark in Used_Locations is left in
									' place, so that slot stays closed to anyone who is
									' relocating.
									If n = 8 Or n = 9 Or n = 12 Or n = 13 Or n = 15 Then
										OffenseLocation(n) = k
									Else
										' Otherwise he takes the first slot in the order 12, 13,
										' 15, 8, 9 that is both empty now and not still marked as
										' someone else's previous slot.
										Dim tlc As Short = 0
										Do While Found = False
											tlc = tlc + 1
											If tlc = 1 Then
												If OffenseLocation(12) = 0 And Used_Locations(12) = 0 Then
													OffenseLocation(12) = k
													For m = 1 To 16
														' Once he has moved, his old mark is erased so that
														' his previous slot opens up to players placed after
														' him in this loop.
														If Used_Locations(m) = k Then Used_Locations(m) = 0
													Next m
													Found = True
												End If
											ElseIf tlc = 2 Then
												If OffenseLocation(13) = 0 And Used_Locations(13) = 0 Then
													OffenseLocation(13) = k
													For m = 1 To 16
														If Used_Locations(m) = k Then Used_Locations(m) = 0
													Next m
													Found = True
												End If
											ElseIf tlc = 3 Then
												If OffenseLocation(15) = 0 And Used_Locations(15) = 0 Then
													OffenseLocation(15) = k
													For m = 1 To 16
														If Used_Locations(m) = k Then Used_Locations(m) = 0
													Next m
													Found = True
												End If
											ElseIf tlc = 4 Then
												If OffenseLocation(8) = 0 And Used_Locations(8) = 0 Then
													OffenseLocation(8) = k
													For m = 1 To 16
														If Used_Locations(m) = k Then Used_Locations(m) = 0
													Next m
													Found = True
												End If
											ElseIf tlc = 5 Then
												If OffenseLocation(9) = 0 And Used_Locations(9) = 0 Then
													OffenseLocation(9) = k
													For m = 1 To 16
														If Used_Locations(m) = k Then Used_Locations(m) = 0
													Next m
													Found = True
												End If
											End If
										Loop
									End If
									' Setting the loop variable to 16 makes Next n end the scan
									' after the first slot found for player k.
									n = 16
								End If
							Next n
							
						ElseIf roll <= (courtPlayers(Possession, k).Rating_PrefPost + courtPlayers(Possession, k).Rating_PrefDunk + courtPlayers(Possession, k).Rating_PrefJumper) Then
							
							' Jumper band after stage 1: he stays put if his old slot is 6 to 11,
							' and otherwise he draws from 6 to 11 until a slot turns up that is
							' empty and unmarked.
							For n = 1 To 16
								If Used_Locations(n) = k Then
									If n >= 6 And n <= 11 Then
										OffenseLocation(n) = k
									Else
										
										Do While Not Found
											' The same 6 to 11 draw as at stage 1, plus the
											' Used_Locations check. Each player still marked in
											' that range cuts down the slots that are open to him.
											roll2 = Int(6 * Rnd()) + 6
											If OffenseLocation(roll2) = 0 And Used_Locations(roll2) = 0 Then
												OffenseLocation(roll2) = k
												For m = 1 To 16
													If Used_Locations(m) = k Then Used_Locations(m) = 0
												Next m
												Found = True
											End If
										Loop
										
									End If
									' Ends the scan after his own slot, the same way as in the
									' post band.
									n = 16
								End If
							Next n
							
						ElseIf roll <= (courtPlayers(Possession, k).Rating_PrefPost + courtPlayers(Possession, k).Rating_PrefDunk + courtPlayers(Possession, k).Rating_PrefJumper + courtPlayers(Possession, k).Rating_PrefDrive) Then
							' Drive band after stage 1: he keeps an old slot from 2 to 9, and
							' otherwise he draws from 2 to 9 for an empty, unmarked slot.
							For n = 1 To 16
								If Used_Locations(n) = k Then
									If n >= 2 And n <= 9 Then
										OffenseLocation(n) = k
									Else
										
										Do While Not Found
											' The draw repeats until a fit is found. Marks are
											' only cleared by players who move, so players who
											' stay keep their slots reserved for the whole loop.
											roll2 = Int(8 * Rnd()) + 2
											If OffenseLocation(roll2) = 0 And Used_Locations(roll2) = 0 Then
												OffenseLocation(roll2) = k
												For m = 1 To 16
													If Used_Locations(m) = k Then Used_Locations(m) = 0
												Next m
												Found = True
											End If
										Loop
										
									End If
									n = 16
								End If
							Next n
						Else
							' Final band after stage 1: he keeps an old slot from 1 to 5, and
							' otherwise he draws from 1 to 5.
							For n = 1 To 16
								If Used_Locations(n) = k Then
									If n >= 1 And n <= 5 Then
										OffenseLocation(n) = k
									Else
										
										Do While Not Found
											' Slot BallPosition already holds the ball handler, so
											' if the ball sits in 1 to 5 that slot is always
											' skipped by this draw.
											roll2 = Int(5 * Rnd()) + 1
											If OffenseLocation(roll2) = 0 And Used_Locations(roll2) = 0 Then
												OffenseLocation(roll2) = k
												For m = 1 To 16
													If Used_Locations(m) = k Then Used_Locations(m) = 0
												Next m
												Found = True
											End If
										Loop
										
									End If
									n = 16
								End If
							Next n
						End If
					End If
				Next k
			End If
		ElseIf OffenseSet = 1 Then
			' Sets 1 to 7 are fixed layouts: each PlayVersion and PlayStage pair writes all five
			' players, player index as the value, into set slots. The ball handler's slot is not
			' set here; it is found by the scan after the set tables.
			If PlayVersion = 1 Then
				If PlayStage = 1 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(8) = 2
					OffenseLocation(9) = 3
					OffenseLocation(12) = 4
					OffenseLocation(13) = 5
				ElseIf PlayStage = 2 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(15) = 3
					OffenseLocation(12) = 4
					OffenseLocation(13) = 5
				ElseIf PlayStage >= 3 Then
					' For set 1, any stage from 3 on repeats the stage-3 layout. Sets whose last
					' case is an exact stage match assign nothing past it, so every slot stays 0
					' after the clearing loop.
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(2) = 3
					OffenseLocation(12) = 4
					OffenseLocation(13) = 5
				End If
			ElseIf PlayVersion = 2 Then
				If PlayStage = 1 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(8) = 2
					OffenseLocation(9) = 3
					OffenseLocation(12) = 4
					OffenseLocation(13) = 5
				ElseIf PlayStage = 2 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(15) = 2
					OffenseLocation(2) = 3
					OffenseLocation(12) = 4
					OffenseLocation(13) = 5
				ElseIf PlayStage >= 3 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(2) = 3
					OffenseLocation(12) = 4
					OffenseLocation(13) = 5
				End If
			ElseIf PlayVersion = 3 Then
				If PlayStage = 1 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(8) = 2
					OffenseLocation(9) = 3
					OffenseLocation(12) = 4
					OffenseLocation(13) = 5
				ElseIf PlayStage = 2 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(2) = 2
					OffenseLocation(7) = 3
					OffenseLocation(12) = 4
					OffenseLocation(13) = 5
				ElseIf PlayStage >= 3 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(6) = 2
					OffenseLocation(7) = 3
					OffenseLocation(14) = 4
					OffenseLocation(12) = 5
				End If
			ElseIf PlayVersion = 4 Then
				If PlayStage = 1 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(8) = 2
					OffenseLocation(9) = 3
					OffenseLocation(12) = 4
					OffenseLocation(13) = 5
					
				ElseIf PlayStage = 2 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(2) = 2
					OffenseLocation(15) = 3
					OffenseLocation(12) = 4
					OffenseLocation(13) = 5
				ElseIf PlayStage >= 3 Then
					OffenseLocation(11) = 1 'Pass
					OffenseLocation(10) = 2
					OffenseLocation(4) = 3
					OffenseLocation(12) = 4
					OffenseLocation(13) = 5
				End If
			End If
		ElseIf OffenseSet = 2 Then
			' Set 2 has five stages in every version. At stage 6 or above nothing is written, so
			' the offense array is left empty.
			If PlayVersion = 1 Then
				If PlayStage = 1 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(4) = 2
					OffenseLocation(5) = 3
					OffenseLocation(12) = 4
					OffenseLocation(11) = 5
				ElseIf PlayStage = 2 Then
					OffenseLocation(4) = 1 'Pass
					OffenseLocation(13) = 2
					OffenseLocation(5) = 3
					OffenseLocation(10) = 4
					OffenseLocation(11) = 5
				ElseIf PlayStage = 3 Then
					OffenseLocation(4) = 1 'Pass
					OffenseLocation(11) = 2
					OffenseLocation(12) = 3
					OffenseLocation(10) = 4
					OffenseLocation(5) = 5
				ElseIf PlayStage = 4 Then
					OffenseLocation(13) = 1 'Pass
					OffenseLocation(11) = 2
					OffenseLocation(10) = 3
					OffenseLocation(4) = 4
					OffenseLocation(5) = 5
				ElseIf PlayStage = 5 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(5) = 2
					OffenseLocation(10) = 3
					OffenseLocation(4) = 4
					OffenseLocation(12) = 5
				End If
			ElseIf PlayVersion = 2 Then
				If PlayStage = 1 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(5) = 2
					OffenseLocation(4) = 3
					OffenseLocation(11) = 4
					OffenseLocation(12) = 5
				ElseIf PlayStage = 2 Then
					OffenseLocation(4) = 1 'Pass
					OffenseLocation(5) = 2
					OffenseLocation(13) = 3
					OffenseLocation(11) = 4
					OffenseLocation(10) = 5
				ElseIf PlayStage = 3 Then
					OffenseLocation(4) = 1 'Pass
					OffenseLocation(12) = 2
					OffenseLocation(11) = 3
					OffenseLocation(5) = 4
					OffenseLocation(10) = 5
				ElseIf PlayStage = 4 Then
					OffenseLocation(13) = 1 'Pass
					OffenseLocation(10) = 2
					OffenseLocation(11) = 3
					OffenseLocation(5) = 4
					OffenseLocation(4) = 5
				ElseIf PlayStage = 5 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(10) = 2
					OffenseLocation(5) = 3
					OffenseLocation(12) = 4
					OffenseLocation(4) = 5
				End If
			ElseIf PlayVersion = 3 Then
				If PlayStage = 1 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(2) = 2
					OffenseLocation(5) = 3
					OffenseLocation(13) = 4
					OffenseLocation(12) = 5
				ElseIf PlayStage = 2 Then
					OffenseLocation(12) = 1 'Pass
					OffenseLocation(2) = 2
					OffenseLocation(5) = 3
					OffenseLocation(1) = 4
					OffenseLocation(10) = 5
				ElseIf PlayStage = 3 Then
					OffenseLocation(12) = 1 'Pass
					OffenseLocation(13) = 2
					OffenseLocation(5) = 3
					OffenseLocation(1) = 4
					OffenseLocation(10) = 5
				ElseIf PlayStage = 4 Then
					OffenseLocation(2) = 1 'Pass
					OffenseLocation(13) = 2
					OffenseLocation(5) = 3
					OffenseLocation(1) = 4
					OffenseLocation(4) = 5
				ElseIf PlayStage = 5 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(12) = 3
					OffenseLocation(13) = 4
					OffenseLocation(4) = 5
				End If
			ElseIf PlayVersion = 4 Then
				If PlayStage = 1 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(12) = 3
					OffenseLocation(13) = 4
					OffenseLocation(4) = 5
				ElseIf PlayStage = 2 Then
					OffenseLocation(13) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(1) = 3
					OffenseLocation(11) = 4
					OffenseLocation(4) = 5
				ElseIf PlayStage = 3 Then
					OffenseLocation(13) = 1 'Pass
					OffenseLocation(12) = 2
					OffenseLocation(1) = 3
					OffenseLocation(11) = 4
					OffenseLocation(4) = 5
				ElseIf PlayStage = 4 Then
					OffenseLocation(3) = 1 'Pass
					OffenseLocation(12) = 2
					OffenseLocation(1) = 3
					OffenseLocation(5) = 4
					OffenseLocation(4) = 5
				ElseIf PlayStage = 5 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(2) = 2
					OffenseLocation(12) = 3
					OffenseLocation(5) = 4
					OffenseLocation(13) = 5
				End If
			End If
		ElseIf OffenseSet = 3 Then
			' Set 3, versions 1 and 2, list five exact stages. Versions 3 and 4 use ">= 4" for
			' their last case, so later stages keep the stage-4 layout.
			If PlayVersion = 1 Then
				If PlayStage = 1 Then
					OffenseLocation(3) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(2) = 3
					OffenseLocation(7) = 4
					OffenseLocation(14) = 5
				ElseIf PlayStage = 2 Then
					OffenseLocation(2) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(12) = 3
					OffenseLocation(3) = 4
					OffenseLocation(11) = 5
				ElseIf PlayStage = 3 Then
					OffenseLocation(2) = 1 'Pass
					OffenseLocation(13) = 2
					OffenseLocation(12) = 3
					OffenseLocation(3) = 4
					OffenseLocation(1) = 5
				ElseIf PlayStage = 4 Then
					OffenseLocation(2) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(15) = 3
					OffenseLocation(13) = 4
					OffenseLocation(1) = 5
				ElseIf PlayStage = 5 Then
					OffenseLocation(2) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(1) = 3
					OffenseLocation(6) = 4
					OffenseLocation(14) = 5
				End If
			ElseIf PlayVersion = 2 Then
				If PlayStage = 1 Then
					OffenseLocation(2) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(1) = 3
					OffenseLocation(6) = 4
					OffenseLocation(14) = 5
				ElseIf PlayStage = 2 Then
					OffenseLocation(3) = 1 'Pass
					OffenseLocation(13) = 2
					OffenseLocation(1) = 3
					OffenseLocation(2) = 4
					OffenseLocation(10) = 5
				ElseIf PlayStage = 3 Then
					OffenseLocation(3) = 1 'Pass
					OffenseLocation(13) = 2
					OffenseLocation(12) = 3
					OffenseLocation(2) = 4
					OffenseLocation(1) = 5
				ElseIf PlayStage = 4 Then
					OffenseLocation(3) = 1 'Pass
					OffenseLocation(2) = 2
					OffenseLocation(15) = 3
					OffenseLocation(12) = 4
					OffenseLocation(1) = 5
				ElseIf PlayStage = 5 Then
					OffenseLocation(3) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(2) = 3
					OffenseLocation(7) = 4
					OffenseLocation(14) = 5
				End If
			ElseIf PlayVersion = 3 Then
				If PlayStage = 1 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(2) = 3
					OffenseLocation(7) = 4
					OffenseLocation(14) = 5
				ElseIf PlayStage = 2 Then
					OffenseLocation(2) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(5) = 3
					OffenseLocation(1) = 4
					OffenseLocation(11) = 5
				ElseIf PlayStage = 3 Then
					OffenseLocation(2) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(5) = 3
					OffenseLocation(13) = 4
					OffenseLocation(7) = 5
				ElseIf PlayStage >= 4 Then
					OffenseLocation(2) = 1 'Pass
					OffenseLocation(15) = 2
					OffenseLocation(5) = 3
					OffenseLocation(13) = 4
					OffenseLocation(7) = 5
				End If
			ElseIf PlayVersion = 4 Then
				If PlayStage = 1 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(2) = 3
					OffenseLocation(6) = 4
					OffenseLocation(14) = 5
				ElseIf PlayStage = 2 Then
					OffenseLocation(3) = 1 'Pass
					OffenseLocation(4) = 2
					OffenseLocation(2) = 3
					OffenseLocation(1) = 4
					OffenseLocation(10) = 5
				ElseIf PlayStage = 3 Then
					OffenseLocation(3) = 1 'Pass
					OffenseLocation(4) = 2
					OffenseLocation(2) = 3
					OffenseLocation(12) = 4
					OffenseLocation(6) = 5
				ElseIf PlayStage >= 4 Then
					OffenseLocation(3) = 1 'Pass
					OffenseLocation(4) = 2
					OffenseLocation(15) = 3
					OffenseLocation(12) = 4
					OffenseLocation(6) = 5
				End If
			End If
		ElseIf OffenseSet = 4 Then
			' Set 4, versions 2 and 4, run to six stages, while versions 1 and 3 stop at five.
			If PlayVersion = 1 Then
				If PlayStage = 1 Then
					OffenseLocation(3) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(9) = 3
					OffenseLocation(12) = 4
					OffenseLocation(11) = 5
				ElseIf PlayStage = 2 Then
					OffenseLocation(3) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(9) = 3
					OffenseLocation(2) = 4
					OffenseLocation(11) = 5
				ElseIf PlayStage = 3 Then
					OffenseLocation(12) = 1 'Pass
					OffenseLocation(13) = 2
					OffenseLocation(10) = 3
					OffenseLocation(2) = 4
					OffenseLocation(1) = 5
				ElseIf PlayStage = 4 Then
					OffenseLocation(8) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(10) = 3
					OffenseLocation(2) = 4
					OffenseLocation(1) = 5
				ElseIf PlayStage = 5 Then
					OffenseLocation(11) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(1) = 3
					OffenseLocation(13) = 4
					OffenseLocation(12) = 5
				End If
			ElseIf PlayVersion = 2 Then
				If PlayStage = 1 Then
					OffenseLocation(11) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(1) = 3
					OffenseLocation(9) = 4
					OffenseLocation(2) = 5
				ElseIf PlayStage = 2 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(12) = 2
					OffenseLocation(13) = 3
					OffenseLocation(10) = 4
					OffenseLocation(2) = 5
				ElseIf PlayStage = 3 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(8) = 2
					OffenseLocation(3) = 3
					OffenseLocation(10) = 4
					OffenseLocation(2) = 5
				ElseIf PlayStage = 4 Then
					OffenseLocation(12) = 1 'Pass
					OffenseLocation(11) = 2
					OffenseLocation(3) = 3
					OffenseLocation(1) = 4
					OffenseLocation(13) = 5
				ElseIf PlayStage = 5 Then
					OffenseLocation(2) = 1 'Pass
					OffenseLocation(11) = 2
					OffenseLocation(3) = 3
					OffenseLocation(1) = 4
					OffenseLocation(9) = 5
				ElseIf PlayStage = 6 Then
					OffenseLocation(2) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(12) = 3
					OffenseLocation(13) = 4
					OffenseLocation(10) = 5
				End If
			ElseIf PlayVersion = 3 Then
				If PlayStage = 1 Then
					OffenseLocation(2) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(8) = 3
					OffenseLocation(13) = 4
					OffenseLocation(10) = 5
				ElseIf PlayStage = 2 Then
					OffenseLocation(2) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(8) = 3
					OffenseLocation(3) = 4
					OffenseLocation(10) = 5
				ElseIf PlayStage = 3 Then
					OffenseLocation(13) = 1 'Pass
					OffenseLocation(12) = 2
					OffenseLocation(11) = 3
					OffenseLocation(3) = 4
					OffenseLocation(1) = 5
				ElseIf PlayStage = 4 Then
					OffenseLocation(9) = 1 'Pass
					OffenseLocation(2) = 2
					OffenseLocation(11) = 3
					OffenseLocation(3) = 4
					OffenseLocation(1) = 5
				ElseIf PlayStage = 5 Then
					OffenseLocation(10) = 1 'Pass
					OffenseLocation(2) = 2
					OffenseLocation(1) = 3
					OffenseLocation(12) = 4
					OffenseLocation(13) = 5
				End If
			ElseIf PlayVersion = 4 Then
				If PlayStage = 1 Then
					OffenseLocation(10) = 1 'Pass
					OffenseLocation(2) = 2
					OffenseLocation(1) = 3
					OffenseLocation(8) = 4
					OffenseLocation(3) = 5
				ElseIf PlayStage = 2 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(13) = 2
					OffenseLocation(12) = 3
					OffenseLocation(11) = 4
					OffenseLocation(3) = 5
				ElseIf PlayStage = 3 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(9) = 2
					OffenseLocation(2) = 3
					OffenseLocation(11) = 4
					OffenseLocation(3) = 5
				ElseIf PlayStage = 4 Then
					OffenseLocation(13) = 1 'Pass
					OffenseLocation(10) = 2
					OffenseLocation(2) = 3
					OffenseLocation(1) = 4
					OffenseLocation(12) = 5
				ElseIf PlayStage = 5 Then
					OffenseLocation(3) = 1 'Pass
					OffenseLocation(10) = 2
					OffenseLocation(2) = 3
					OffenseLocation(1) = 4
					OffenseLocation(8) = 5
				ElseIf PlayStage = 6 Then
					OffenseLocation(3) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(13) = 3
					OffenseLocation(12) = 4
					OffenseLocation(11) = 5
				End If
			End If
		ElseIf OffenseSet = 5 Then
			' Set 5, versions 1 and 2, have six stages and versions 3 and 4 have seven, which
			' makes it the longest of the fixed tables.
			If PlayVersion = 1 Then
				If PlayStage = 1 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(2) = 2
					OffenseLocation(3) = 3
					OffenseLocation(4) = 4
					OffenseLocation(13) = 5
				ElseIf PlayStage = 2 Then
					OffenseLocation(4) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(3) = 3
					OffenseLocation(2) = 4
					OffenseLocation(13) = 5
				ElseIf PlayStage = 3 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(12) = 2
					OffenseLocation(5) = 3
					OffenseLocation(2) = 4
					OffenseLocation(13) = 5
				ElseIf PlayStage = 4 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(2) = 2
					OffenseLocation(3) = 3
					OffenseLocation(12) = 4
					OffenseLocation(13) = 5
				ElseIf PlayStage = 5 Then
					OffenseLocation(5) = 1 'Pass
					OffenseLocation(2) = 2
					OffenseLocation(1) = 3
					OffenseLocation(3) = 4
					OffenseLocation(12) = 5
				ElseIf PlayStage = 6 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(4) = 2
					OffenseLocation(13) = 3
					OffenseLocation(3) = 4
					OffenseLocation(12) = 5
				End If
			ElseIf PlayVersion = 2 Then
				If PlayStage = 1 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(2) = 2
					OffenseLocation(3) = 3
					OffenseLocation(5) = 4
					OffenseLocation(12) = 5
				ElseIf PlayStage = 2 Then
					OffenseLocation(5) = 1 'Pass
					OffenseLocation(2) = 2
					OffenseLocation(1) = 3
					OffenseLocation(3) = 4
					OffenseLocation(12) = 5
				ElseIf PlayStage = 3 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(4) = 2
					OffenseLocation(13) = 3
					OffenseLocation(3) = 4
					OffenseLocation(12) = 5
				ElseIf PlayStage = 4 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(2) = 2
					OffenseLocation(3) = 3
					OffenseLocation(13) = 4
					OffenseLocation(12) = 5
				ElseIf PlayStage = 5 Then
					OffenseLocation(4) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(3) = 3
					OffenseLocation(2) = 4
					OffenseLocation(13) = 5
				ElseIf PlayStage = 6 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(12) = 2
					OffenseLocation(5) = 3
					OffenseLocation(2) = 4
					OffenseLocation(13) = 5
				End If
			ElseIf PlayVersion = 3 Then
				If PlayStage = 1 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(7) = 2
					OffenseLocation(2) = 3
					OffenseLocation(3) = 4
					OffenseLocation(12) = 5
				ElseIf PlayStage = 2 Then
					OffenseLocation(5) = 1 'Pass
					OffenseLocation(7) = 2
					OffenseLocation(2) = 3
					OffenseLocation(3) = 4
					OffenseLocation(10) = 5
				ElseIf PlayStage = 3 Then
					OffenseLocation(5) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(12) = 3
					OffenseLocation(13) = 4
					OffenseLocation(10) = 5
				ElseIf PlayStage = 4 Then
					OffenseLocation(5) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(4) = 3
					OffenseLocation(2) = 4
					OffenseLocation(10) = 5
				ElseIf PlayStage = 5 Then
					OffenseLocation(3) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(12) = 3
					OffenseLocation(2) = 4
					OffenseLocation(11) = 5
				ElseIf PlayStage = 6 Then
					OffenseLocation(3) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(4) = 3
					OffenseLocation(12) = 4
					OffenseLocation(11) = 5
				ElseIf PlayStage = 7 Then
					OffenseLocation(13) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(4) = 3
					OffenseLocation(6) = 4
					OffenseLocation(11) = 5
				End If
			ElseIf PlayVersion = 4 Then
				If PlayStage = 1 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(6) = 2
					OffenseLocation(2) = 3
					OffenseLocation(3) = 4
					OffenseLocation(13) = 5
				ElseIf PlayStage = 2 Then
					OffenseLocation(4) = 1 'Pass
					OffenseLocation(6) = 2
					OffenseLocation(2) = 3
					OffenseLocation(3) = 4
					OffenseLocation(11) = 5
				ElseIf PlayStage = 3 Then
					OffenseLocation(4) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(12) = 3
					OffenseLocation(13) = 4
					OffenseLocation(11) = 5
				ElseIf PlayStage = 4 Then
					OffenseLocation(4) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(3) = 3
					OffenseLocation(5) = 4
					OffenseLocation(11) = 5
				ElseIf PlayStage = 5 Then
					OffenseLocation(2) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(3) = 3
					OffenseLocation(13) = 4
					OffenseLocation(10) = 5
				ElseIf PlayStage = 6 Then
					OffenseLocation(2) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(13) = 3
					OffenseLocation(5) = 4
					OffenseLocation(10) = 5
				ElseIf PlayStage = 7 Then
					OffenseLocation(12) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(7) = 3
					OffenseLocation(5) = 4
					OffenseLocation(10) = 5
				End If
			End If
		ElseIf OffenseSet = 6 Then
			' Set 6 has six exact stages in each version. Some pairs repeat the same layout, for
			' example version 1 stages 3 and 4.
			If PlayVersion = 1 Then
				If PlayStage = 1 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(2) = 3
					OffenseLocation(13) = 4
					OffenseLocation(12) = 5
				ElseIf PlayStage = 2 Then
					OffenseLocation(4) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(2) = 3
					OffenseLocation(13) = 4
					OffenseLocation(12) = 5
				ElseIf PlayStage = 3 Then
					OffenseLocation(2) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(4) = 3
					OffenseLocation(13) = 4
					OffenseLocation(12) = 5
				ElseIf PlayStage = 4 Then
					OffenseLocation(2) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(4) = 3
					OffenseLocation(13) = 4
					OffenseLocation(12) = 5
				ElseIf PlayStage = 5 Then
					OffenseLocation(2) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(4) = 3
					OffenseLocation(11) = 4
					OffenseLocation(15) = 5
				ElseIf PlayStage = 6 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(2) = 3
					OffenseLocation(11) = 4
					OffenseLocation(12) = 5
				End If
			ElseIf PlayVersion = 2 Then
				If PlayStage = 1 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(2) = 3
					OffenseLocation(13) = 4
					OffenseLocation(12) = 5
				ElseIf PlayStage = 2 Then
					OffenseLocation(5) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(1) = 3
					OffenseLocation(13) = 4
					OffenseLocation(12) = 5
				ElseIf PlayStage = 3 Then
					OffenseLocation(3) = 1 'Pass
					OffenseLocation(5) = 2
					OffenseLocation(1) = 3
					OffenseLocation(13) = 4
					OffenseLocation(12) = 5
				ElseIf PlayStage = 4 Then
					OffenseLocation(3) = 1 'Pass
					OffenseLocation(5) = 2
					OffenseLocation(1) = 3
					OffenseLocation(13) = 4
					OffenseLocation(12) = 5
				ElseIf PlayStage = 5 Then
					OffenseLocation(3) = 1 'Pass
					OffenseLocation(5) = 2
					OffenseLocation(1) = 3
					OffenseLocation(15) = 4
					OffenseLocation(10) = 5
				ElseIf PlayStage = 6 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(2) = 3
					OffenseLocation(13) = 4
					OffenseLocation(10) = 5
				End If
			ElseIf PlayVersion = 3 Then
				If PlayStage = 1 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(2) = 3
					OffenseLocation(13) = 4
					OffenseLocation(12) = 5
				ElseIf PlayStage = 2 Then
					OffenseLocation(4) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(2) = 3
					OffenseLocation(13) = 4
					OffenseLocation(12) = 5
				ElseIf PlayStage = 3 Then
					OffenseLocation(3) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(6) = 3
					OffenseLocation(11) = 4
					OffenseLocation(12) = 5
				ElseIf PlayStage = 4 Then
					OffenseLocation(2) = 1 'Pass
					OffenseLocation(5) = 2
					OffenseLocation(1) = 3
					OffenseLocation(13) = 4
					OffenseLocation(14) = 5
				ElseIf PlayStage = 5 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(2) = 3
					OffenseLocation(13) = 4
					OffenseLocation(14) = 5
				ElseIf PlayStage = 6 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(2) = 3
					OffenseLocation(13) = 4
					OffenseLocation(12) = 5
				End If
			ElseIf PlayVersion = 4 Then
				If PlayStage = 1 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(2) = 3
					OffenseLocation(13) = 4
					OffenseLocation(12) = 5
				ElseIf PlayStage = 2 Then
					OffenseLocation(5) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(1) = 3
					OffenseLocation(13) = 4
					OffenseLocation(12) = 5
				ElseIf PlayStage = 3 Then
					OffenseLocation(2) = 1 'Pass
					OffenseLocation(7) = 2
					OffenseLocation(1) = 3
					OffenseLocation(13) = 4
					OffenseLocation(10) = 5
				ElseIf PlayStage = 4 Then
					OffenseLocation(3) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(4) = 3
					OffenseLocation(14) = 4
					OffenseLocation(12) = 5
				ElseIf PlayStage = 5 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(2) = 3
					OffenseLocation(14) = 4
					OffenseLocation(12) = 5
				ElseIf PlayStage = 6 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(2) = 3
					OffenseLocation(13) = 4
					OffenseLocation(12) = 5
				End If
			End If
		ElseIf OffenseSet = 7 Then
			' Set 7 has six exact stages per version. Version 3 and version 4 share the same
			' stage-1 layout.
			If PlayVersion = 1 Then
				If PlayStage = 1 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(2) = 3
					OffenseLocation(13) = 4
					OffenseLocation(12) = 5
				ElseIf PlayStage = 2 Then
					OffenseLocation(3) = 1 'Pass
					OffenseLocation(12) = 2
					OffenseLocation(2) = 3
					OffenseLocation(1) = 4
					OffenseLocation(4) = 5
				ElseIf PlayStage = 3 Then
					OffenseLocation(3) = 1 'Pass
					OffenseLocation(6) = 2
					OffenseLocation(2) = 3
					OffenseLocation(1) = 4
					OffenseLocation(4) = 5
				ElseIf PlayStage = 4 Then
					OffenseLocation(3) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(13) = 3
					OffenseLocation(6) = 4
					OffenseLocation(2) = 5
				ElseIf PlayStage = 5 Then
					OffenseLocation(3) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(13) = 3
					OffenseLocation(4) = 4
					OffenseLocation(2) = 5
				ElseIf PlayStage = 6 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(12) = 3
					OffenseLocation(4) = 4
					OffenseLocation(2) = 5
				End If
			ElseIf PlayVersion = 2 Then
				If PlayStage = 1 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(2) = 3
					OffenseLocation(13) = 4
					OffenseLocation(12) = 5
				ElseIf PlayStage = 2 Then
					OffenseLocation(2) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(13) = 3
					OffenseLocation(5) = 4
					OffenseLocation(1) = 5
				ElseIf PlayStage = 3 Then
					OffenseLocation(2) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(7) = 3
					OffenseLocation(5) = 4
					OffenseLocation(1) = 5
				ElseIf PlayStage = 4 Then
					OffenseLocation(2) = 1 'Pass
					OffenseLocation(12) = 2
					OffenseLocation(1) = 3
					OffenseLocation(3) = 4
					OffenseLocation(7) = 5
				ElseIf PlayStage = 5 Then
					OffenseLocation(2) = 1 'Pass
					OffenseLocation(12) = 2
					OffenseLocation(1) = 3
					OffenseLocation(4) = 4
					OffenseLocation(5) = 5
				ElseIf PlayStage = 6 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(13) = 2
					OffenseLocation(2) = 3
					OffenseLocation(3) = 4
					OffenseLocation(5) = 5
				End If
			ElseIf PlayVersion = 3 Then
				If PlayStage = 1 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(10) = 2
					OffenseLocation(3) = 3
					OffenseLocation(2) = 4
					OffenseLocation(11) = 5
				ElseIf PlayStage = 2 Then
					OffenseLocation(13) = 1 'Pass
					OffenseLocation(2) = 2
					OffenseLocation(3) = 3
					OffenseLocation(10) = 4
					OffenseLocation(1) = 5
				ElseIf PlayStage = 3 Then
					OffenseLocation(13) = 1 'Pass
					OffenseLocation(2) = 2
					OffenseLocation(9) = 3
					OffenseLocation(10) = 4
					OffenseLocation(1) = 5
				ElseIf PlayStage = 4 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(2) = 2
					OffenseLocation(12) = 3
					OffenseLocation(13) = 4
					OffenseLocation(9) = 5
				ElseIf PlayStage = 5 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(2) = 2
					OffenseLocation(10) = 3
					OffenseLocation(3) = 4
					OffenseLocation(11) = 5
				ElseIf PlayStage = 6 Then
					OffenseLocation(13) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(2) = 3
					OffenseLocation(3) = 4
					OffenseLocation(11) = 5
				End If
			ElseIf PlayVersion = 4 Then
				If PlayStage = 1 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(10) = 2
					OffenseLocation(3) = 3
					OffenseLocation(2) = 4
					OffenseLocation(11) = 5
				ElseIf PlayStage = 2 Then
					OffenseLocation(12) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(11) = 3
					OffenseLocation(2) = 4
					OffenseLocation(3) = 5
				ElseIf PlayStage = 3 Then
					OffenseLocation(12) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(11) = 3
					OffenseLocation(8) = 4
					OffenseLocation(3) = 5
				ElseIf PlayStage = 4 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(8) = 2
					OffenseLocation(12) = 3
					OffenseLocation(13) = 4
					OffenseLocation(3) = 5
				ElseIf PlayStage = 5 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(10) = 2
					OffenseLocation(2) = 3
					OffenseLocation(11) = 4
					OffenseLocation(3) = 5
				ElseIf PlayStage = 6 Then
					OffenseLocation(12) = 1 'Pass
					OffenseLocation(1) = 2
					OffenseLocation(2) = 3
					OffenseLocation(3) = 4
					OffenseLocation(10) = 5
				End If
			End If
		ElseIf OffenseSet = 8 Then
			' A single roll from 1 to 100 is shared by every perimeter choice in set 8. Versions 1
			' and 2 share one table and versions 3 and 4 share another.
			roll = Int(Rnd() * 100) + 1
			
			If PlayVersion = 1 Or PlayVersion = 2 Then
				If PlayStage = 1 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(4) = 2
					OffenseLocation(3) = 3
					OffenseLocation(12) = 4
					OffenseLocation(13) = 5
				ElseIf BallPosition = 2 Then
					OffenseLocation(2) = 1
					' Player 2 goes to slot 4 when the roll is at most his PrefPerim plus 20, and
					' to slot 8 otherwise. For example, PrefPerim 40 gives slot 4 on rolls 1 to
					' 60, a 60 percent chance.
					If roll <= (courtPlayers(Possession, 2).Rating_PrefPerim + 20) Then
						OffenseLocation(4) = 2
					Else
						OffenseLocation(8) = 2
					End If
					OffenseLocation(3) = 3
					OffenseLocation(12) = 4
					OffenseLocation(10) = 5
				ElseIf BallPosition = 3 Then
					OffenseLocation(2) = 1
					If roll <= (courtPlayers(Possession, 2).Rating_PrefPerim + 20) Then
						OffenseLocation(5) = 2
					Else
						OffenseLocation(9) = 2
					End If
					OffenseLocation(3) = 3
					OffenseLocation(11) = 4
					OffenseLocation(13) = 5
				ElseIf BallPosition = 4 Or BallPosition = 8 Or BallPosition = 10 Then
					OffenseLocation(2) = 1
					If BallPosition = 4 Or BallPosition = 10 Then
						OffenseLocation(4) = 2
					ElseIf BallPosition = 8 Then
						OffenseLocation(8) = 2
					End If
					OffenseLocation(13) = 3
					OffenseLocation(12) = 4
					OffenseLocation(10) = 5
				ElseIf BallPosition = 5 Or BallPosition = 9 Or BallPosition = 11 Then
					OffenseLocation(12) = 1
					If BallPosition = 5 Or BallPosition = 11 Then
						OffenseLocation(5) = 2
					ElseIf BallPosition = 9 Then
						OffenseLocation(9) = 2
					End If
					OffenseLocation(3) = 3
					OffenseLocation(11) = 4
					OffenseLocation(13) = 5
				ElseIf BallPosition = 12 Then
					' With the ball at 12 or 13, the layout depends on who holds it. A
					' PlayerWithBall that matches none of the listed cases leaves the array empty
					' at this stage.
					If PlayerWithBall = 1 Then
						OffenseLocation(12) = 1
						OffenseLocation(1) = 2
						OffenseLocation(3) = 3
						OffenseLocation(11) = 4
						OffenseLocation(13) = 5
					ElseIf PlayerWithBall = 2 Then
						OffenseLocation(2) = 1
						OffenseLocation(12) = 2
						OffenseLocation(3) = 3
						OffenseLocation(11) = 4
						OffenseLocation(13) = 5
					ElseIf PlayerWithBall = 4 Then
						OffenseLocation(2) = 1
						OffenseLocation(4) = 2
						OffenseLocation(13) = 3
						OffenseLocation(12) = 4
						OffenseLocation(10) = 5
					ElseIf PlayerWithBall = 5 Then
						OffenseLocation(2) = 1
						OffenseLocation(4) = 2
						OffenseLocation(13) = 3
						OffenseLocation(12) = 5
						OffenseLocation(10) = 4
					End If
				ElseIf BallPosition = 13 Then
					If PlayerWithBall = 3 Then
						OffenseLocation(2) = 1
						OffenseLocation(4) = 2
						OffenseLocation(13) = 3
						OffenseLocation(12) = 4
						OffenseLocation(10) = 5
					ElseIf PlayerWithBall = 5 Then
						OffenseLocation(12) = 1
						OffenseLocation(5) = 2
						OffenseLocation(3) = 3
						OffenseLocation(11) = 4
						OffenseLocation(13) = 5
					End If
				Else
					' Any other ball slot keeps the handler in place and puts each other player in
					' a default slot by index: 1 to 2, 2 to 4, 3 to 3, 4 to 12, 5 to 13. None of
					' these clash with the ball slots that reach this branch.
					OffenseLocation(BallPosition) = PlayerWithBall
					For k = 1 To 5
						If PlayerWithBall = k Then
							'Pass
						Else
							If k = 1 Then
								OffenseLocation(2) = k
							ElseIf k = 2 Then
								OffenseLocation(4) = k
							ElseIf k = 3 Then
								OffenseLocation(3) = k
							ElseIf k = 4 Then
								OffenseLocation(12) = k
							ElseIf k = 5 Then
								OffenseLocation(13) = k
							End If
						End If
					Next k
				End If
			ElseIf PlayVersion = 3 Or PlayVersion = 4 Then
				If PlayStage = 1 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(13) = 3
					OffenseLocation(12) = 4
					OffenseLocation(14) = 5
				ElseIf BallPosition = 2 Then
					OffenseLocation(2) = 1
					OffenseLocation(3) = 2
					OffenseLocation(13) = 3
					' Versions 3 and 4 use the rating of the player being moved with no +20 bonus.
					' Here player 4 goes to slot 4 only if the roll is at most his PrefPerim.
					If roll <= courtPlayers(Possession, 4).Rating_PrefPerim Then
						OffenseLocation(4) = 4
					Else
						OffenseLocation(8) = 4
					End If
					OffenseLocation(14) = 5
				ElseIf BallPosition = 3 Then
					OffenseLocation(2) = 1
					OffenseLocation(3) = 2
					' At ball slot 3 it is player 3's PrefPerim that chooses between slot 5 and
					' slot 9.
					If roll <= courtPlayers(Possession, 3).Rating_PrefPerim Then
						OffenseLocation(5) = 3
					Else
						OffenseLocation(9) = 3
					End If
					OffenseLocation(12) = 4
					OffenseLocation(14) = 5
				ElseIf BallPosition = 4 Then
					OffenseLocation(2) = 1
					OffenseLocation(3) = 2
					OffenseLocation(13) = 3
					OffenseLocation(4) = 4
					OffenseLocation(12) = 5
				ElseIf BallPosition = 5 Then
					OffenseLocation(2) = 1
					OffenseLocation(3) = 2
					OffenseLocation(5) = 3
					OffenseLocation(12) = 4
					OffenseLocation(13) = 5
				ElseIf BallPosition = 8 Then
					OffenseLocation(2) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(13) = 3
					OffenseLocation(8) = 4
					OffenseLocation(12) = 5
				ElseIf BallPosition = 9 Then
					OffenseLocation(2) = 1 'Pass
					OffenseLocation(3) = 2
					OffenseLocation(9) = 3
					OffenseLocation(12) = 4
					OffenseLocation(13) = 5
				ElseIf BallPosition = 12 Then
					If PlayerWithBall = 4 Then
						OffenseLocation(2) = 1 'Pass
						OffenseLocation(3) = 2
						OffenseLocation(5) = 3
						OffenseLocation(12) = 4
						OffenseLocation(13) = 5
					ElseIf PlayerWithBall = 5 Then
						OffenseLocation(2) = 1 'Pass
						OffenseLocation(3) = 2
						OffenseLocation(13) = 3
						OffenseLocation(4) = 4
						OffenseLocation(12) = 5
					End If
				ElseIf BallPosition = 13 Then
					If PlayerWithBall = 3 Then
						OffenseLocation(2) = 1
						OffenseLocation(3) = 2
						OffenseLocation(13) = 3
						OffenseLocation(4) = 4
						OffenseLocation(12) = 5
					ElseIf PlayerWithBall = 5 Then
						OffenseLocation(2) = 1
						OffenseLocation(3) = 2
						OffenseLocation(5) = 3
						OffenseLocation(12) = 4
						OffenseLocation(13) = 5
					End If
				ElseIf BallPosition = 14 Then
					OffenseLocation(2) = 1
					OffenseLocation(3) = 2
					OffenseLocation(13) = 3
					OffenseLocation(12) = 4
					OffenseLocation(14) = 5
				Else
					OffenseLocation(BallPosition) = PlayerWithBall
					For k = 1 To 5
						If PlayerWithBall = k Then
							'Pass
						Else
							If k = 1 Then
								OffenseLocation(2) = k
							ElseIf k = 2 Then
								OffenseLocation(4) = k
							ElseIf k = 3 Then
								OffenseLocation(3) = k
							ElseIf k = 4 Then
								OffenseLocation(12) = k
							ElseIf k = 5 Then
								OffenseLocation(13) = k
							End If
						End If
					Next k
				End If
			End If
		ElseIf OffenseSet = 9 Then
			' Set 9 draws the same kind of 1 to 100 roll. Unlike set 8, it has no stage-1 case:
			' every stage is keyed only by BallPosition.
			roll = Int(Rnd() * 100) + 1
			
			If PlayVersion = 1 Or PlayVersion = 2 Then
				If BallPosition = 1 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(2) = 2
					OffenseLocation(3) = 3
					OffenseLocation(13) = 4
					OffenseLocation(14) = 5
				ElseIf BallPosition = 2 Then
					OffenseLocation(1) = 1
					OffenseLocation(2) = 2
					OffenseLocation(7) = 3
					' Player 4's PrefPerim decides both splits in this version: slot 4 or 8 when
					' the ball is at 2, and slot 5 or 9 when it is at 3.
					If roll <= courtPlayers(Possession, 4).Rating_PrefPerim Then
						OffenseLocation(4) = 4
					Else
						OffenseLocation(8) = 4
					End If
					OffenseLocation(10) = 5
				ElseIf BallPosition = 3 Then
					OffenseLocation(1) = 1
					OffenseLocation(6) = 2
					OffenseLocation(3) = 3
					If roll <= courtPlayers(Possession, 4).Rating_PrefPerim Then
						OffenseLocation(5) = 4
					Else
						OffenseLocation(9) = 4
					End If
					OffenseLocation(11) = 5
				ElseIf BallPosition = 4 Or BallPosition = 12 Then
					OffenseLocation(1) = 1
					OffenseLocation(2) = 2
					OffenseLocation(10) = 3
					OffenseLocation(4) = 4
					OffenseLocation(12) = 5
				ElseIf BallPosition = 5 Then
					OffenseLocation(1) = 1
					OffenseLocation(11) = 2
					OffenseLocation(3) = 3
					OffenseLocation(5) = 4
					OffenseLocation(13) = 5
				ElseIf BallPosition = 6 Or BallPosition = 9 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(6) = 2
					OffenseLocation(3) = 3
					OffenseLocation(9) = 4
					OffenseLocation(11) = 5
				ElseIf BallPosition = 7 Or BallPosition = 8 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(2) = 2
					OffenseLocation(7) = 3
					OffenseLocation(8) = 4
					OffenseLocation(10) = 5
				ElseIf BallPosition = 10 Then
					' At ball slots 10, 11 and 13 the layout depends on the current
					' PlayerWithBall. Any other handler leaves the array empty.
					If PlayerWithBall = 3 Then
						OffenseLocation(1) = 1
						OffenseLocation(2) = 2
						OffenseLocation(10) = 3
						OffenseLocation(4) = 4
						OffenseLocation(12) = 5
					ElseIf PlayerWithBall = 5 Then
						OffenseLocation(1) = 1
						OffenseLocation(2) = 2
						OffenseLocation(7) = 3
						OffenseLocation(8) = 4
						OffenseLocation(10) = 5
					End If
				ElseIf BallPosition = 11 Then
					If PlayerWithBall = 2 Then
						OffenseLocation(1) = 1
						OffenseLocation(11) = 2
						OffenseLocation(3) = 3
						OffenseLocation(5) = 4
						OffenseLocation(13) = 5
					ElseIf PlayerWithBall = 5 Then
						OffenseLocation(1) = 1
						OffenseLocation(6) = 2
						OffenseLocation(3) = 3
						OffenseLocation(9) = 4
						OffenseLocation(11) = 5
					End If
				ElseIf BallPosition = 13 Then
					If PlayerWithBall = 4 Then
						OffenseLocation(1) = 1
						OffenseLocation(2) = 2
						OffenseLocation(3) = 3
						OffenseLocation(13) = 4
						OffenseLocation(14) = 5
					ElseIf PlayerWithBall = 5 Then
						OffenseLocation(1) = 1
						OffenseLocation(11) = 2
						OffenseLocation(3) = 3
						OffenseLocation(5) = 4
						OffenseLocation(13) = 5
					End If
				ElseIf BallPosition = 14 Then
					OffenseLocation(1) = 1
					OffenseLocation(2) = 2
					OffenseLocation(3) = 3
					OffenseLocation(13) = 4
					OffenseLocation(14) = 5
				Else
					' Fallback for unlisted ball slots: the handler stays put and the others take
					' 1, 2, 3, 13, 14 by index 1 to 5.
					OffenseLocation(BallPosition) = PlayerWithBall
					For k = 1 To 5
						If PlayerWithBall = k Then
							'Pass
						Else
							If k = 1 Then
								OffenseLocation(1) = k
							ElseIf k = 2 Then
								OffenseLocation(2) = k
							ElseIf k = 3 Then
								OffenseLocation(3) = k
							ElseIf k = 4 Then
								OffenseLocation(13) = k
							ElseIf k = 5 Then
								OffenseLocation(14) = k
							End If
						End If
					Next k
				End If
			ElseIf PlayVersion = 3 Or PlayVersion = 4 Then
				' Versions 3 and 4 of set 9 use no perimeter split. Ball slots 1, 12 and 13 all
				' reset to the base layout.
				If BallPosition = 1 Or BallPosition = 12 Or BallPosition = 13 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(2) = 2
					OffenseLocation(3) = 3
					OffenseLocation(13) = 4
					OffenseLocation(14) = 5
				ElseIf BallPosition = 2 Then
					OffenseLocation(1) = 1
					OffenseLocation(2) = 2
					OffenseLocation(14) = 3
					OffenseLocation(13) = 4
					OffenseLocation(12) = 5
				ElseIf BallPosition = 3 Then
					OffenseLocation(1) = 1
					OffenseLocation(14) = 2
					OffenseLocation(3) = 3
					OffenseLocation(13) = 4
					OffenseLocation(12) = 5
				ElseIf BallPosition = 14 Then
					' Player 1 always takes slot 1 and player 4 slot 13. Players 2, 3 and 5 are
					' spread over 2, 3, 12 and 14 by who holds the ball. If the handler is 1 or 4,
					' only slots 1 and 13 are filled.
					OffenseLocation(1) = 1
					If PlayerWithBall = 2 Then
						OffenseLocation(14) = 2
						OffenseLocation(3) = 3
						OffenseLocation(12) = 5
					ElseIf PlayerWithBall = 3 Then
						OffenseLocation(2) = 2
						OffenseLocation(14) = 3
						OffenseLocation(12) = 5
					ElseIf PlayerWithBall = 5 Then
						OffenseLocation(2) = 2
						OffenseLocation(3) = 3
						OffenseLocation(14) = 5
					End If
					OffenseLocation(13) = 4
				Else
					OffenseLocation(BallPosition) = PlayerWithBall
					For k = 1 To 5
						If PlayerWithBall = k Then
							'Pass
						Else
							If k = 1 Then
								OffenseLocation(1) = k
							ElseIf k = 2 Then
								OffenseLocation(2) = k
							ElseIf k = 3 Then
								OffenseLocation(3) = k
							ElseIf k = 4 Then
								OffenseLocation(13) = k
							ElseIf k = 5 Then
								OffenseLocation(14) = k
							End If
						End If
					Next k
				End If
			End If
		ElseIf OffenseSet = 10 Then
			' Set 10, versions 1 and 2, use player 2's PrefPerim plus 20 for the inside or outside
			' split, in the same way as set 8.
			roll = Int(Rnd() * 100) + 1
			
			If PlayVersion = 1 Or PlayVersion = 2 Then
				If BallPosition = 1 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(2) = 2
					OffenseLocation(3) = 3
					OffenseLocation(12) = 4
					OffenseLocation(13) = 5
				ElseIf BallPosition = 2 Or BallPosition = 12 Then
					OffenseLocation(2) = 1
					' Ball slots 2 and 12 share this case. With PrefPerim 50, rolls 1 to 70 put
					' player 2 at slot 4 and rolls 71 to 100 put him at 8.
					If roll <= courtPlayers(Possession, 2).Rating_PrefPerim + 20 Then
						OffenseLocation(4) = 2
					Else
						OffenseLocation(8) = 2
					End If
					OffenseLocation(3) = 3
					OffenseLocation(12) = 4
					OffenseLocation(13) = 5
				ElseIf BallPosition = 3 Or BallPosition = 13 Then
					OffenseLocation(2) = 1
					If roll <= courtPlayers(Possession, 2).Rating_PrefPerim + 20 Then
						OffenseLocation(5) = 2
					Else
						OffenseLocation(9) = 2
					End If
					OffenseLocation(3) = 3
					OffenseLocation(12) = 4
					OffenseLocation(13) = 5
				ElseIf BallPosition = 4 Then
					OffenseLocation(1) = 1
					OffenseLocation(4) = 2
					OffenseLocation(3) = 3
					OffenseLocation(12) = 4
					OffenseLocation(13) = 5
				ElseIf BallPosition = 5 Then
					OffenseLocation(1) = 1
					OffenseLocation(5) = 2
					OffenseLocation(3) = 3
					OffenseLocation(12) = 4
					OffenseLocation(13) = 5
				ElseIf BallPosition = 8 Then
					OffenseLocation(1) = 1
					OffenseLocation(8) = 2
					OffenseLocation(3) = 3
					OffenseLocation(12) = 4
					OffenseLocation(13) = 5
				ElseIf BallPosition = 9 Then
					OffenseLocation(1) = 1
					OffenseLocation(9) = 2
					OffenseLocation(3) = 3
					OffenseLocation(12) = 4
					OffenseLocation(13) = 5
				Else
					' Unlisted ball slots keep the handler where he is. The others go to 1, 2, 3,
					' 12, 13 by index.
					OffenseLocation(BallPosition) = PlayerWithBall
					For k = 1 To 5
						If PlayerWithBall = k Then
							'Pass
						Else
							If k = 1 Then
								OffenseLocation(1) = k
							ElseIf k = 2 Then
								OffenseLocation(2) = k
							ElseIf k = 3 Then
								OffenseLocation(3) = k
							ElseIf k = 4 Then
								OffenseLocation(12) = k
							ElseIf k = 5 Then
								OffenseLocation(13) = k
							End If
						End If
					Next k
				End If
			ElseIf PlayVersion = 3 Or PlayVersion = 4 Then
				' Versions 3 and 4 of set 10 have no random split. Player 1 moves to 4 or 5 on the
				' side of the ball and comes back to 1 when the ball is at 1 or 14.
				If BallPosition = 1 Or BallPosition = 14 Then
					OffenseLocation(1) = 1 'Pass
					OffenseLocation(2) = 2
					OffenseLocation(3) = 3
					OffenseLocation(13) = 4
					OffenseLocation(14) = 5
				ElseIf BallPosition = 2 Then
					OffenseLocation(4) = 1
					OffenseLocation(2) = 2
					OffenseLocation(3) = 3
					OffenseLocation(13) = 4
					OffenseLocation(14) = 5
				ElseIf BallPosition = 3 Then
					OffenseLocation(5) = 1
					OffenseLocation(2) = 2
					OffenseLocation(3) = 3
					OffenseLocation(13) = 4
					OffenseLocation(14) = 5
				ElseIf BallPosition = 4 Then
					OffenseLocation(4) = 1
					OffenseLocation(2) = 2
					OffenseLocation(3) = 3
					OffenseLocation(13) = 4
					OffenseLocation(12) = 5
				ElseIf BallPosition = 5 Then
					OffenseLocation(5) = 1
					OffenseLocation(2) = 2
					OffenseLocation(3) = 3
					OffenseLocation(13) = 4
					OffenseLocation(12) = 5
				ElseIf BallPosition = 12 Then
					OffenseLocation(4) = 1
					OffenseLocation(2) = 2
					OffenseLocation(3) = 3
					OffenseLocation(13) = 4
					OffenseLocation(12) = 5
				ElseIf BallPosition = 13 Then
					OffenseLocation(5) = 1
					OffenseLocation(2) = 2
					OffenseLocation(3) = 3
					OffenseLocation(13) = 4
					OffenseLocation(12) = 5
				Else
					OffenseLocation(BallPosition) = PlayerWithBall
					For k = 1 To 5
						If PlayerWithBall = k Then
							'Pass
						Else
							If k = 1 Then
								OffenseLocation(1) = k
							ElseIf k = 2 Then
								OffenseLocation(2) = k
							ElseIf k = 3 Then
								OffenseLocation(3) = k
							ElseIf k = 4 Then
								OffenseLocation(12) = k
							ElseIf k = 5 Then
								OffenseLocation(13) = k
							End If
						End If
					Next k
				End If
			End If
		ElseIf OffenseSet = 11 Then
			' Sets 11 to 13 are built around the two IDs in the team's PlayerCalled list, matched
			' against each court player's PlayerID. If an ID matches no one on court, that role is
			' left unfilled.
			If PlayStage <> 2 Then
				For k = 1 To 5
					' The first called player always takes slot 1. Nothing checks that he holds
					' the ball, so BallPosition still comes from the scan after the tables.
					If courtPlayers(Possession, k).PlayerID = teams(Possession).PlayerCalled(1) Then
						OffenseLocation(1) = k
					End If
				Next k
				' The second called player is placed before everyone else, so his band's slots are
				' all free when he is placed, apart from slot 1.
				For k = 1 To 5
					If courtPlayers(Possession, k).PlayerID = teams(Possession).PlayerCalled(2) Then
						roll = Int(Rnd() * 100) + 1
						
						Dim Found As Boolean = False
						' His bands are simpler than in free play: Post plus Dunk, then Jumper and
						' Drive together as one band, then the rest.
						If roll <= courtPlayers(Possession, k).Rating_PrefPost + courtPlayers(Possession, k).Rating_PrefDunk Then
							
							Do While Not Found
								' A draw from 1 to 5 is mapped onto the post slots 8, 9, 12, 13
								' and 15, giving each the same chance.
								roll2 = Int(5 * Rnd()) + 1
								If roll2 = 1 Then
									roll2 = 8
								ElseIf roll2 = 2 Then
									roll2 = 9
								ElseIf roll2 = 3 Then
									roll2 = 12
								ElseIf roll2 = 4 Then
									roll2 = 13
								ElseIf roll2 = 5 Then
									roll2 = 15
								End If
								If OffenseLocation(roll2) = 0 Then
									OffenseLocation(roll2) = k
									Found = True
								End If
							Loop
							
						ElseIf roll <= (courtPlayers(Possession, k).Rating_PrefPost + courtPlayers(Possession, k).Rating_PrefDunk + courtPlayers(Possession, k).Rating_PrefJumper + courtPlayers(Possession, k).Rating_PrefDrive) Then
							
							' The combined jumper and drive band maps a draw from 1 to 5 onto
							' slots 6, 7, 10, 11 and 14, one fifth each.
							Do While Not Found
								roll2 = Int(5 * Rnd()) + 1
								If roll2 = 1 Then
									roll2 = 6
								ElseIf roll2 = 2 Then
									roll2 = 7
								ElseIf roll2 = 3 Then
									roll2 = 10
								ElseIf roll2 = 4 Then
									roll2 = 11
								ElseIf roll2 = 5 Then
									roll2 = 14
								End If
								If OffenseLocation(roll2) = 0 Then
									OffenseLocation(roll2) = k
									Found = True
								End If
							Loop
						Else
							Do While Not Found
								' Int(4 * Rnd()) + 2 gives slots 2 to 5.
								roll2 = Int(4 * Rnd()) + 2
								If OffenseLocation(roll2) = 0 Then
									OffenseLocation(roll2) = k
									Found = True
								End If
							Loop
						End If
					End If
				Next k
				' Every player who is neither called player is placed last, each by his own roll,
				' into whatever his band still has free.
				For k = 1 To 5
					If (courtPlayers(Possession, k).PlayerID <> teams(Possession).PlayerCalled(1)) And (courtPlayers(Possession, k).PlayerID <> teams(Possession).PlayerCalled(2)) Then
						roll = Int(Rnd() * 100) + 1
						
						Dim Found As Boolean = False
						If roll <= courtPlayers(Possession, k).Rating_PrefPost + courtPlayers(Possession, k).Rating_PrefDunk Then
							
							Do While Not Found
								' Int(7 * Rnd()) + 8 gives slots 8 to 14. This range can also hold
								' the called player's slot, in which case the draw repeats until
								' it finds a free one.
								roll2 = Int(7 * Rnd()) + 8
								If OffenseLocation(roll2) = 0 Then
									OffenseLocation(roll2) = k
									Found = True
								End If
							Loop
						ElseIf roll <= (courtPlayers(Possession, k).Rating_PrefPost + courtPlayers(Possession, k).Rating_PrefDunk + courtPlayers(Possession, k).Rating_PrefJumper + courtPlayers(Possession, k).Rating_PrefDrive) Then
							
							Do While Not Found
								' Slots 2 to 9, redrawn until one is empty.
								roll2 = Int(8 * Rnd()) + 2
								If OffenseLocation(roll2) = 0 Then
									OffenseLocation(roll2) = k
									Found = True
								End If
							Loop
						Else
							Do While Not Found
								' Slots 2 to 5. The draw has no way out when all four are full, so
								' it relies on some of the four being open for each player who
								' lands in this band.
								roll2 = Int(4 * Rnd()) + 2
								If OffenseLocation(roll2) = 0 Then
									OffenseLocation(roll2) = k
									Found = True
								End If
							Loop
						End If
					End If
				Next k
			End If
		ElseIf OffenseSet = 12 Then
			' Set 12 puts the first called player at slot 6 and the second at slot 10, and gives
			' everyone else a fixed slot by index.
			If PlayStage <> 2 Then
				For k = 1 To 5
					If courtPlayers(Possession, k).PlayerID = teams(Possession).PlayerCalled(1) Then
						OffenseLocation(6) = k
						' The scan after the tables overwrites BallPosition whenever
						' PlayerWithBall is found in any slot, so this 6 only stands when he is
						' not.
						BallPosition = 6
					End If
					If courtPlayers(Possession, k).PlayerID = teams(Possession).PlayerCalled(2) Then
						OffenseLocation(10) = k
					End If
				Next k
				' Fixed slots by index: 1 to 3, 2 to 5, 3 to 7, 4 to 11, 5 to 13. A called
				' player's index is skipped, so his slot in this list stays empty.
				For k = 1 To 5
					If (courtPlayers(Possession, k).PlayerID <> teams(Possession).PlayerCalled(1)) And (courtPlayers(Possession, k).PlayerID <> teams(Possession).PlayerCalled(2)) Then
						If k = 1 Then
							OffenseLocation(3) = 1
						ElseIf k = 2 Then
							OffenseLocation(5) = 2
						ElseIf k = 3 Then
							OffenseLocation(7) = 3
						ElseIf k = 4 Then
							OffenseLocation(11) = 4
						ElseIf k = 5 Then
							OffenseLocation(13) = 5
						End If
					End If
				Next k
			End If
		ElseIf OffenseSet = 13 Then
			' Set 13 puts the first called player at slot 1 and the second at random at slot 2 or
			' 3.
			If PlayStage <> 2 Then
				For k = 1 To 5
					If courtPlayers(Possession, k).PlayerID = teams(Possession).PlayerCalled(1) Then
						OffenseLocation(1) = k
					End If
					If courtPlayers(Possession, k).PlayerID = teams(Possession).PlayerCalled(2) Then
						' Int(2 * Rnd()) + 2 gives 2 or 3 with equal chance. No emptiness check is
						' made, because the other placements in this set never use those slots.
						roll2 = Int(2 * Rnd()) + 2
						OffenseLocation(roll2) = k
					End If
				Next k
				' The remaining players go by index: 1 to 4, 2 to 5, 3 to 7, 4 to 14, 5 to 13.
				For k = 1 To 5
					If (courtPlayers(Possession, k).PlayerID <> teams(Possession).PlayerCalled(1)) And (courtPlayers(Possession, k).PlayerID <> teams(Possession).PlayerCalled(2)) Then
						If k = 1 Then
							OffenseLocation(4) = 1
						ElseIf k = 2 Then
							OffenseLocation(5) = 2
						ElseIf k = 3 Then
							OffenseLocation(7) = 3
						ElseIf k = 4 Then
							OffenseLocation(14) = 4
						ElseIf k = 5 Then
							OffenseLocation(13) = 5
						End If
					End If
				Next k
			End If
		ElseIf OffenseSet > 13 Then
			' A playbook play that survived the drop check above asks the stored play, via
			' GetLocation, for each player's slot at this stage. That slot is written with the
			' player's index.
			For k = 1 To 5
				OffenseLocation(PlayList.Item(teams(Possession).PlayIDs(OffenseSet - 13)).GetLocation(CShort(k), PlayStage)) = CShort(k)
			Next k
		End If
		
		' The loop does not stop at a match, so if PlayerWithBall appears in more than one slot
		' the highest one wins. If he appears in none, BallPosition keeps its earlier value.
		For k = 1 To 16
			If PlayerWithBall = OffenseLocation(k) Then
				BallPosition = k
			End If
		Next k
		
		'Setup Defense Locations Or Assign Them
		If DefenseSet = 1 Then
			' DefenseSet 1 puts each attacker's assigned defender, his DefendedBy value, in the
			' same slot as the attacker. Slots with no attacker are left as the clearing loop set
			' them.
			For k = 1 To 16
				If OffenseLocation(k) > 0 Then
					DefenseLocation(k) = courtPlayers(Possession, OffenseLocation(k)).DefendedBy
				End If
			Next k
			' Called only after every defender has been written into DefenseLocation, so it runs
			' on the complete set of pairings.
			ApplyDoubleTeam()
		ElseIf DefenseSet = 2 Then
			' DefenseSets 2, 4 and 5 choose a five-defender layout by the ball's slot. There are
			' explicit cases for slots 1 to 5, and every other slot falls back on whether it is
			' even or odd.
			If BallPosition = 1 Then
				DefenseLocation(11) = 1
				DefenseLocation(10) = 2
				DefenseLocation(13) = 3
				DefenseLocation(12) = 4
				DefenseLocation(15) = 5
			ElseIf BallPosition = 2 Then
				DefenseLocation(10) = 1
				DefenseLocation(2) = 2
				DefenseLocation(15) = 3
				DefenseLocation(8) = 4
				DefenseLocation(12) = 5
			ElseIf BallPosition = 3 Then
				DefenseLocation(3) = 1
				DefenseLocation(11) = 2
				DefenseLocation(9) = 3
				DefenseLocation(15) = 4
				DefenseLocation(13) = 5
			ElseIf BallPosition = 4 Then
				DefenseLocation(10) = 1
				DefenseLocation(6) = 2
				DefenseLocation(15) = 3
				DefenseLocation(4) = 4
				DefenseLocation(12) = 5
			ElseIf BallPosition = 5 Then
				DefenseLocation(7) = 1
				DefenseLocation(11) = 2
				DefenseLocation(5) = 3
				DefenseLocation(15) = 4
				DefenseLocation(13) = 5
			ElseIf BallPosition Mod 2 <> 1 Then
				DefenseLocation(14) = 1
				DefenseLocation(6) = 2
				DefenseLocation(15) = 3
				DefenseLocation(8) = 4
				DefenseLocation(12) = 5
			Else
				DefenseLocation(7) = 1
				DefenseLocation(14) = 2
				DefenseLocation(9) = 3
				DefenseLocation(15) = 4
				DefenseLocation(13) = 5
			End If
		ElseIf DefenseSet = 3 Then
			' DefenseSet 3 has its own layout for each ball slot from 1 to 11 and for 14.
			If BallPosition = 1 Then
				DefenseLocation(1) = 1
				DefenseLocation(2) = 2
				DefenseLocation(3) = 3
				DefenseLocation(14) = 4
				DefenseLocation(15) = 5
			ElseIf BallPosition = 2 Then
				DefenseLocation(1) = 1
				DefenseLocation(2) = 2
				DefenseLocation(13) = 3
				DefenseLocation(10) = 4
				DefenseLocation(12) = 5
			ElseIf BallPosition = 3 Then
				DefenseLocation(1) = 1
				DefenseLocation(12) = 2
				DefenseLocation(3) = 3
				DefenseLocation(11) = 4
				DefenseLocation(13) = 5
			ElseIf BallPosition = 4 Then
				DefenseLocation(14) = 1
				DefenseLocation(6) = 2
				DefenseLocation(15) = 3
				DefenseLocation(12) = 4
				DefenseLocation(4) = 5
			ElseIf BallPosition = 5 Then
				DefenseLocation(14) = 1
				DefenseLocation(15) = 2
				DefenseLocation(7) = 3
				DefenseLocation(13) = 4
				DefenseLocation(5) = 5
			ElseIf BallPosition = 6 Then
				DefenseLocation(1) = 1
				DefenseLocation(6) = 2
				DefenseLocation(7) = 3
				DefenseLocation(15) = 4
				DefenseLocation(12) = 5
			ElseIf BallPosition = 7 Then
				DefenseLocation(1) = 1
				DefenseLocation(6) = 2
				DefenseLocation(7) = 3
				DefenseLocation(15) = 4
				DefenseLocation(13) = 5
			ElseIf BallPosition = 8 Then
				DefenseLocation(14) = 1
				DefenseLocation(6) = 2
				DefenseLocation(15) = 3
				DefenseLocation(12) = 4
				DefenseLocation(8) = 5
			ElseIf BallPosition = 9 Then
				DefenseLocation(14) = 1
				DefenseLocation(15) = 2
				DefenseLocation(7) = 3
				DefenseLocation(13) = 4
				DefenseLocation(9) = 5
			ElseIf BallPosition = 10 Then
				DefenseLocation(1) = 1
				DefenseLocation(2) = 2
				DefenseLocation(7) = 3
				DefenseLocation(10) = 4
				DefenseLocation(12) = 5
			ElseIf BallPosition = 11 Then
				DefenseLocation(1) = 1
				DefenseLocation(6) = 2
				DefenseLocation(3) = 3
				DefenseLocation(11) = 4
				DefenseLocation(13) = 5
			ElseIf BallPosition = 14 Then
				DefenseLocation(1) = 1
				DefenseLocation(6) = 2
				DefenseLocation(7) = 3
				DefenseLocation(14) = 4
				DefenseLocation(15) = 5
			Else
				' Ball slots 12, 13, 15 and 16 reach this branch and put back the DefenseLocation
				' saved before clearing. In other words, the defense holds its previous positions.
				For k = 1 To 16
					DefenseLocation(k) = Last_Offense_Locations(k)
				Next k
			End If
		ElseIf DefenseSet = 4 Then
			' DefenseSet 4 shares DefenseSet 2's layouts for ball slots 4 and 8 and for the other
			' even slots. It differs at slots 1, 2, 3, 5 and at the odd slots.
			If BallPosition = 1 Then
				DefenseLocation(1) = 1
				DefenseLocation(10) = 2
				DefenseLocation(11) = 3
				DefenseLocation(12) = 4
				DefenseLocation(13) = 5
			ElseIf BallPosition = 2 Then
				DefenseLocation(1) = 1
				DefenseLocation(2) = 2
				DefenseLocation(14) = 3
				DefenseLocation(8) = 4
				DefenseLocation(15) = 5
			ElseIf BallPosition = 3 Then
				DefenseLocation(1) = 1
				DefenseLocation(14) = 2
				DefenseLocation(3) = 3
				DefenseLocation(15) = 4
				DefenseLocation(9) = 5
			ElseIf BallPosition = 4 Then
				DefenseLocation(10) = 1
				DefenseLocation(6) = 2
				DefenseLocation(15) = 3
				DefenseLocation(4) = 4
				DefenseLocation(12) = 5
			ElseIf BallPosition = 5 Then
				DefenseLocation(11) = 1
				DefenseLocation(15) = 2
				DefenseLocation(7) = 3
				DefenseLocation(13) = 4
				DefenseLocation(5) = 5
			ElseIf BallPosition Mod 2 <> 1 Then
				DefenseLocation(14) = 1
				DefenseLocation(6) = 2
				DefenseLocation(15) = 3
				DefenseLocation(8) = 4
				DefenseLocation(12) = 5
			Else
				DefenseLocation(14) = 1
				DefenseLocation(15) = 2
				DefenseLocation(7) = 3
				DefenseLocation(13) = 4
				DefenseLocation(9) = 5
			End If
		ElseIf DefenseSet = 5 Then
			' DefenseSet 5 matches DefenseSet 4 at ball slots 2 to 5. It differs at slot 1 and in
			' both parity fallbacks.
			If BallPosition = 1 Then
				DefenseLocation(14) = 1
				DefenseLocation(10) = 2
				DefenseLocation(11) = 3
				DefenseLocation(12) = 4
				DefenseLocation(13) = 5
			ElseIf BallPosition = 2 Then
				DefenseLocation(10) = 1
				DefenseLocation(2) = 2
				DefenseLocation(14) = 3
				DefenseLocation(8) = 4
				DefenseLocation(15) = 5
			ElseIf BallPosition = 3 Then
				DefenseLocation(11) = 1
				DefenseLocation(14) = 2
				DefenseLocation(3) = 3
				DefenseLocation(15) = 4
				DefenseLocation(9) = 5
			ElseIf BallPosition = 4 Then
				DefenseLocation(10) = 1
				DefenseLocation(6) = 2
				DefenseLocation(15) = 3
				DefenseLocation(4) = 4
				DefenseLocation(12) = 5
			ElseIf BallPosition = 5 Then
				DefenseLocation(11) = 1
				DefenseLocation(15) = 2
				DefenseLocation(7) = 3
				DefenseLocation(13) = 4
				DefenseLocation(5) = 5
			ElseIf BallPosition Mod 2 <> 1 Then
				DefenseLocation(10) = 1
				DefenseLocation(6) = 2
				DefenseLocation(15) = 3
				DefenseLocation(8) = 4
				DefenseLocation(12) = 5
			Else
				DefenseLocation(11) = 1
				DefenseLocation(15) = 2
				DefenseLocation(7) = 3
				DefenseLocation(13) = 4
				DefenseLocation(9) = 5
			End If
		End If
	End Sub
End Class
