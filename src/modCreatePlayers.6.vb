' Fills in randomly generated small forward ratings on CurrentPlayer: shot preferences, shooting
' percentages, rebounding and other skills, handling, foul drawing, discipline and athleticism.
' Most ratings come from a 1 to 100 roll that picks a band, then a second random draw inside that
' band. The shot preferences are scaled so that the five of them add to exactly 100. The five
' skill ratings split a random mix into percentage shares and scale them by mPerGameValue.
' PlayerStar then lowers any of those skills that sit at the floor of 30.
Option Strict Off
Option Explicit On

Partial Module modCreatePlayers
	
	Private Sub AssignSmallForwardAttributes()
		
		' r1 is reused for every band roll and always holds 1 to 100. z indexes gg, and j totals
		' the raw preferences before they are scaled.
		Dim r1, z As Short
		Dim j As Short
		Dim gg(6) As Short
		
		With CurrentPlayer
			
			'PREFERRED TENDENCIES [dunk, drive, post, perim, jumper]
			
			j = 0
			
			'PREF PROPENSITY TO DUNK
			r1 = Int(Rnd() * 100) + 1
			' Players 74 or shorter never dunk. Anyone taller has a 10% chance of 0 and a 5%
			' chance of the widest band, 11 to 20.
			If .Height <= 74 Then
				.PrefDunk = 0
			ElseIf r1 <= 10 Then 
				.PrefDunk = 0
			ElseIf r1 <= 35 Then 
				.PrefDunk = Int(Rnd() * 2) + 1
			ElseIf r1 <= 70 Then 
				.PrefDunk = Int(Rnd() * 3) + 3
			ElseIf r1 <= 90 Then 
				.PrefDunk = Int(Rnd() * 3) + 6
			ElseIf r1 <= 95 Then 
				.PrefDunk = Int(Rnd() * 2) + 9
			Else
				.PrefDunk = Int(Rnd() * 10) + 11
			End If
			
			'PREF PROPENSITY TO DRIVE
			r1 = Int(Rnd() * 100) + 1
			If r1 <= 10 Then 
				.PrefDrive = Int(Rnd() * 5) + 6
			ElseIf r1 <= 25 Then 
				.PrefDrive = Int(Rnd() * 5) + 8
			ElseIf r1 <= 40 Then 
				.PrefDrive = Int(Rnd() * 4) + 11
			ElseIf r1 <= 55 Then 
				.PrefDrive = Int(Rnd() * 3) + 15
			ElseIf r1 <= 60 Then 
				.PrefDrive = Int(Rnd() * 2) + 18
			ElseIf r1 <= 75 Then 
				.PrefDrive = Int(Rnd() * 3) + 20
			ElseIf r1 <= 85 Then 
				.PrefDrive = Int(Rnd() * 4) + 23
			ElseIf r1 <= 95 Then 
				.PrefDrive = Int(Rnd() * 4) + 27
			Else
				.PrefDrive = Int(Rnd() * 6) + 31
			End If
			' j adds up drive, post, jumper and perimeter only. Dunk is left out because it keeps
			' its raw value, and the other four share what remains of 100.
			j = j + .PrefDrive
			
			'PREF PROPENSITY TO POST
			r1 = Int(Rnd() * 100) + 1
			If r1 <= 5 Then 
				.PrefPost = Int(Rnd() * 3) + 1
			ElseIf r1 <= 35 Then 
				.PrefPost = Int(Rnd() * 5) + 1
			ElseIf r1 <= 55 Then 
				.PrefPost = Int(Rnd() * 7) + 3
			ElseIf r1 <= 70 Then 
				.PrefPost = Int(Rnd() * 4) + 8
			ElseIf r1 <= 80 Then 
				.PrefPost = Int(Rnd() * 6) + 12
			ElseIf r1 <= 85 Then 
				.PrefPost = Int(Rnd() * 5) + 18
			ElseIf r1 <= 90 Then 
				.PrefPost = Int(Rnd() * 5) + 23
			ElseIf r1 <= 95 Then 
				.PrefPost = Int(Rnd() * 10) + 28
			Else
				.PrefPost = Int(Rnd() * 10) + 38
			End If
			j = j + .PrefPost
			
			'PREF PROPENSITY TO TAKE JUMPERS
			r1 = Int(Rnd() * 100) + 1
			If r1 <= 5 Then 
				.PrefJumper = Int(Rnd() * 8) + 22
			ElseIf r1 <= 10 Then 
				.PrefJumper = Int(Rnd() * 5) + 30
			ElseIf r1 <= 20 Then 
				.PrefJumper = Int(Rnd() * 5) + 35
			ElseIf r1 <= 40 Then 
				.PrefJumper = Int(Rnd() * 6) + 40
			ElseIf r1 <= 55 Then 
				.PrefJumper = Int(Rnd() * 5) + 46
			ElseIf r1 <= 70 Then 
				.PrefJumper = Int(Rnd() * 4) + 51
			ElseIf r1 <= 80 Then 
				.PrefJumper = Int(Rnd() * 5) + 55
			ElseIf r1 <= 90 Then 
				.PrefJumper = Int(Rnd() * 4) + 60
			ElseIf r1 <= 95 Then 
				.PrefJumper = Int(Rnd() * 5) + 64
			Else
				.PrefJumper = Int(Rnd() * 4) + 69
			End If
			j = j + .PrefJumper
			
			'PREF PROPENSITY TO TAKE THREES
			r1 = Int(Rnd() * 100) + 1
			If r1 <= 15 Then 
				.PrefPerim = Int(Rnd() * 6) + 0
			ElseIf r1 <= 25 Then 
				.PrefPerim = Int(Rnd() * 4) + 6
			ElseIf r1 <= 40 Then 
				.PrefPerim = Int(Rnd() * 6) + 10
			ElseIf r1 <= 50 Then 
				.PrefPerim = Int(Rnd() * 5) + 16
			ElseIf r1 <= 60 Then 
				.PrefPerim = Int(Rnd() * 4) + 21
			ElseIf r1 <= 70 Then 
				.PrefPerim = Int(Rnd() * 8) + 24
			ElseIf r1 <= 85 Then 
				.PrefPerim = Int(Rnd() * 4) + 32
			ElseIf r1 <= 90 Then 
				.PrefPerim = Int(Rnd() * 5) + 36
			ElseIf r1 <= 98 Then 
				.PrefPerim = Int(Rnd() * 10) + 36
			Else
				.PrefPerim = Int(Rnd() * 16) + 46
			End If
			j = j + .PrefPerim
			
			' Each of these three is scaled into the room left after dunk. The jumper value takes
			' the remainder, so the total is exactly 100. For example, dunk 5, drive 10, post 5,
			' jumper 45 and perim 20 give j = 80. Drive becomes Int(10/80*95) = 11, post becomes
			' 5, perim becomes 23 and jumper becomes 56. Jumper soaks up what the truncation
			' drops.
			.PrefDrive = Int((.PrefDrive / j) * (100 - .PrefDunk))
			.PrefPost = Int((.PrefPost / j) * (100 - .PrefDunk))
			.PrefPerim = Int((.PrefPerim / j) * (100 - .PrefDunk))
			.PrefJumper = 100 - .PrefDunk - .PrefDrive - .PrefPost - .PrefPerim
			
			'close shots
			If .PrefDunk > 0 Then
				' Dunkers draw a close-shot rating of 80 to 89 or 90 to 98. Non-dunkers get a flat
				' 70.
				r1 = Int(Rnd() * 100) + 1
				If r1 <= 35 Then
					.SetFGD(Int(Rnd() * 10) + 80, 2)
				Else
					.SetFGD(Int(Rnd() * 9) + 90, 2)
				End If
			Else
				.SetFGD(70, 2)
			End If
			
			'in between shots
			r1 = Int(Rnd() * 100) + 1
			' Players roll for mid-range accuracy between 40 and 65, and most land between 45 and
			' 59.
			If r1 <= 3 Then
				.SetFGI(Int(Rnd() * 5) + 40, 2)
			ElseIf r1 <= 20 Then 
				.SetFGI(Int(Rnd() * 5) + 45, 2)
			ElseIf r1 <= 55 Then 
				.SetFGI(Int(Rnd() * 5) + 50, 2)
			ElseIf r1 <= 81 Then 
				.SetFGI(Int(Rnd() * 5) + 55, 2)
			Else
				.SetFGI(Int(Rnd() * 6) + 60, 2)
			End If
			
			'jumpers
			r1 = Int(Rnd() * 100) + 1
			' The jumper rating falls between 30 and 47, and 80% of players land between 35 and
			' 44.
			If r1 <= 10 Then 
				.SetFGJ(Int(Rnd() * 5) + 30, 2)
			ElseIf r1 <= 50 Then 
				.SetFGJ(Int(Rnd() * 5) + 35, 2)
			ElseIf r1 <= 90 Then 
				.SetFGJ(Int(Rnd() * 5) + 40, 2)
			Else
				.SetFGJ(Int(Rnd() * 6) + 42, 2)
			End If
			
			'threes
			If .PrefPerim > 0 Then
				r1 = Int(Rnd() * 100) + 1
				If r1 <= 2 Then 
					.SetFG3(Int(Rnd() * 5) + 10, 2)
				ElseIf r1 <= 4 Then 
					.SetFG3(Int(Rnd() * 5) + 15, 2)
				ElseIf r1 <= 10 Then 
					.SetFG3(Int(Rnd() * 5) + 20, 2)
				ElseIf r1 <= 25 Then 
					.SetFG3(Int(Rnd() * 5) + 25, 2)
				ElseIf r1 <= 55 Then 
					.SetFG3(Int(Rnd() * 5) + 30, 2)
				ElseIf r1 <= 95 Then 
					.SetFG3(Int(Rnd() * 5) + 35, 2)
				Else
					.SetFG3(Int(Rnd() * 5) + 38, 2)
				End If
			Else
				.SetFG3(Int(Rnd() * 3) + 1, 2)
			End If
			
			'free throw
			r1 = Int(Rnd() * 100) + 1
			' The free throw rating runs from 55 to 89, and the bands cluster between 70 and 84.
			If r1 <= 2 Then 
				.SetFT(Int(Rnd() * 5) + 55, 2)
			ElseIf r1 <= 7 Then 
				.SetFT(Int(Rnd() * 5) + 60, 2)
			ElseIf r1 <= 17 Then 
				.SetFT(Int(Rnd() * 5) + 65, 2)
			ElseIf r1 <= 36 Then 
				.SetFT(Int(Rnd() * 5) + 70, 2)
			ElseIf r1 <= 69 Then 
				.SetFT(Int(Rnd() * 5) + 75, 2)
			ElseIf r1 <= 94 Then 
				.SetFT(Int(Rnd() * 5) + 80, 2)
			Else
				.SetFT(Int(Rnd() * 5) + 85, 2)
			End If
			
			'REBOUNDING AND OTHER SKILLS
			
			For z = 1 To 6
				' gg(6) must start at 0 because it collects the total of gg(1) to gg(5) below.
				' gg(0) is never used.
				gg(z) = 0
			Next 
			' These are raw weights for offensive rebounds, defensive rebounds, blocks, steals and
			' passing, in that order. Defensive rebounds get the largest floor, 29.
			gg(1) = Int(Rnd() * 22) + 5
			gg(2) = Int(Rnd() * 28) + 29
			gg(3) = Int(Rnd() * 15) + 1
			gg(4) = Int(Rnd() * 13) + 3
			gg(5) = Int(Rnd() * 36) + 6
			
			For z = 1 To 5
				gg(6) = gg(6) + gg(z)
			Next 
			
			For z = 1 To 5
				' Each weight becomes a truncated percentage of the total. For example, weights
				' 10, 40, 5, 8 and 17 total 80, so gg(1) = Int(10/80*100) = 12.
				gg(z) = Int((gg(z) / gg(6)) * 100)
			Next 
			
			' A skill is 30 plus share times mPerGameValue over a divisor, times 70. E.g. share 20, mPerGameValue 10:
			' 0.2 * 10 / 4.5 * 70 + 30 = 61.
			.SetOReb(Int(gg(1) / 100 * mPerGameValue / 4.5 * 70 + 30), 2)
			' Each skill divides by its own constant. With the same share and mPerGameValue, the
			' skill with the smaller divisor ends up with the higher rating.
			.SetDReb(Int(gg(2) / 100 * mPerGameValue / 11 * 70 + 30), 2)
			.SetBlock(Int(gg(3) / 100 * mPerGameValue / 3.5 * 70 + 30), 2)
			.SetSteal(Int(gg(4) / 100 * mPerGameValue / 2.5 * 70 + 30), 2)
			.SetPassing(Int(gg(5) / 100 * mPerGameValue / 11 * 70 + 30), 2)
			
			' A skill reads exactly 30 when its scaled term is below 1, for example when
			' mPerGameValue is 0. The tiers replace that 30 with a lower range: 10 to 19 for
			' sub0star, 15 to 29 for 0star, and 25 to 34 for 1star. Any other PlayerStar value
			' keeps 30.
			If PlayerStar = "sub0star" Then
				If .GetOReb(2) = 30 Then .SetOReb(Int(10 * Rnd()) + 10, 2)
				If .GetDReb(2) = 30 Then .SetDReb(Int(10 * Rnd()) + 10, 2)
				If .GetBlock(2) = 30 Then .SetBlock(Int(10 * Rnd()) + 10, 2)
				If .GetSteal(2) = 30 Then .SetSteal(Int(10 * Rnd()) + 10, 2)
				If .GetPassing(2) = 30 Then .SetPassing(Int(10 * Rnd()) + 10, 2)
			ElseIf PlayerStar = "0star" Then 
				If .GetOReb(2) = 30 Then .SetOReb(Int(15 * Rnd()) + 15, 2)
				If .GetDReb(2) = 30 Then .SetDReb(Int(15 * Rnd()) + 15, 2)
				If .GetBlock(2) = 30 Then .SetBlock(Int(15 * Rnd()) + 15, 2)
				If .GetSteal(2) = 30 Then .SetSteal(Int(15 * Rnd()) + 15, 2)
				If .GetPassing(2) = 30 Then .SetPassing(Int(15 * Rnd()) + 15, 2)
			ElseIf PlayerStar = "1star" Then 
				If .GetOReb(2) = 30 Then .SetOReb(Int(10 * Rnd()) + 25, 2)
				If .GetDReb(2) = 30 Then .SetDReb(Int(10 * Rnd()) + 25, 2)
				If .GetBlock(2) = 30 Then .SetBlock(Int(10 * Rnd()) + 25, 2)
				If .GetSteal(2) = 30 Then .SetSteal(Int(10 * Rnd()) + 25, 2)
				If .GetPassing(2) = 30 Then .SetPassing(Int(10 * Rnd()) + 25, 2)
			End If
			
			'handling security
			r1 = Int(Rnd() * 100) + 1
			' Handling falls between 40 and 69. Half of all rolls land between 46 and 54.
			If r1 <= 10 Then 
				.SetHandling(Int(Rnd() * 3) + 40, 2)
			ElseIf r1 <= 20 Then 
				.SetHandling(Int(Rnd() * 3) + 43, 2)
			ElseIf r1 <= 35 Then 
				.SetHandling(Int(Rnd() * 3) + 46, 2)
			ElseIf r1 <= 55 Then 
				.SetHandling(Int(Rnd() * 2) + 49, 2)
			ElseIf r1 <= 70 Then 
				.SetHandling(Int(Rnd() * 4) + 51, 2)
			ElseIf r1 <= 85 Then 
				.SetHandling(Int(Rnd() * 4) + 55, 2)
			ElseIf r1 <= 90 Then 
				.SetHandling(Int(Rnd() * 4) + 59, 2)
			ElseIf r1 <= 95 Then 
				.SetHandling(Int(Rnd() * 4) + 63, 2)
			Else
				.SetHandling(Int(Rnd() * 3) + 67, 2)
			End If
			
			' The foul-drawing range depends on the scoring rating read back through
			' GetScoring(2). It is 9 to 15 at 80 or above, 6 to 16 at 65 or above, and 4 to 11
			' otherwise.
			If .GetScoring(2) >= 80 Then
				.SetDrawFoul(Int(Rnd() * 7) + 9, 2)
			ElseIf .GetScoring(2) >= 65 Then 
				.SetDrawFoul(Int(Rnd() * 11) + 6, 2)
			Else
				.SetDrawFoul(Int(Rnd() * 8) + 4, 2)
			End If
			
			r1 = Int(Rnd() * 100) + 1
			' Three percent of players get a wide discipline range of 30 to 99. Everyone else gets
			' 60 to 79.
			If r1 <= 3 Then
				.SetDiscipline(Int(Rnd() * 70) + 30, 2)
			Else
				.SetDiscipline(Int(Rnd() * 20) + 60, 2)
			End If
			
			'athleticism
			r1 = Int(Rnd() * 100) + 1
			' Athleticism is 90 to 99 for 8% of players, 75 to 90 for 62%, 65 to 80 for 25% and 40
			' to 65 for the last 5%.
			If r1 <= 8 Then
				.SetAthletic(Int(Rnd() * 10) + 90, 2)
			ElseIf r1 <= 70 Then 
				.SetAthletic(Int(Rnd() * 16) + 75, 2)
			ElseIf r1 <= 95 Then 
				.SetAthletic(Int(Rnd() * 16) + 65, 2)
			Else
				.SetAthletic(Int(Rnd() * 26) + 40, 2)
			End If
		End With
	End Sub
End Module
