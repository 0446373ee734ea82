' Generates random shot preferences and ratings for the player held in CurrentPlayer. Each value
' comes from a 1 to 100 roll that picks a band, then a second Rnd picks a value inside that band.
' The shot preferences are rescaled so that with PrefDunk they add up to exactly 100. Five
' per-game stats are split into percentage shares of mPerGameValue and turned into ratings with a
' floor of 30, and PlayerStar can replace a floored rating with a lower one. Every rating setter
' is given 2 as its second argument.
Option Strict Off
Option Explicit On
Partial Module modCreatePlayers
	
	
	
	''' <summary>
	''' Fills the player held in CurrentPlayer and reads mPerGameValue and PlayerStar, so all three must be
	''' set before this is called. Each roll is 1 to 100 and picks a band by cumulative percentage.
	''' </summary>
	Private Sub PopulateStandardAttributes()
		'populate with standard attributes
		Dim idx As Short
		' prefTotal sums the raw drive, post, jumper and perimeter preferences, but not PrefDunk,
		' so that those four can be rescaled to fill whatever PrefDunk leaves of 100.
		Dim roll, prefTotal As Short
		' Index 0 is unused, 1 to 5 hold per-stat shares and 6 holds their raw sum.
		Dim statShare(6) As Short
		Dim player As clsPlayer
		player = CurrentPlayer
		prefTotal = 0
		' Rnd is in [0, 1), so Int(Rnd() * 100) is 0 to 99 and the roll is 1 to 100.
		roll = Int(Rnd() * 100) + 1
		' Players 74 or shorter never get a dunk preference, and the roll drawn above goes unused
		' for them.
		If player.Height <= 74 Then
			player.PrefDunk = 0
		Else
			' Cumulative bands, for example a roll of 50 falls past 35 but not past 65, so
			' PrefDunk becomes 7 to 10, and a roll of 94 or more gives 21 to 24.
			If roll <= 5 Then
				player.PrefDunk = 0
			ElseIf roll <= 20 Then 
				player.PrefDunk = Int(Rnd() * 3) + 1
			ElseIf roll <= 35 Then 
				player.PrefDunk = Int(Rnd() * 3) + 4
			ElseIf roll <= 65 Then 
				player.PrefDunk = Int(Rnd() * 4) + 7
			ElseIf roll <= 80 Then 
				player.PrefDunk = Int(Rnd() * 5) + 11
			ElseIf roll <= 93 Then 
				player.PrefDunk = Int(Rnd() * 5) + 16
			Else
				player.PrefDunk = Int(Rnd() * 4) + 21
			End If
		End If
		
		roll = Int(Rnd() * 100) + 1
		If roll <= 10 Then
			player.PrefDrive = Int(Rnd() * 4) + 1
		ElseIf roll <= 50 Then 
			player.PrefDrive = Int(Rnd() * 2) + 5
		ElseIf roll <= 65 Then 
			player.PrefDrive = Int(Rnd() * 3) + 7
		ElseIf roll <= 85 Then 
			player.PrefDrive = Int(Rnd() * 4) + 10
		ElseIf roll <= 95 Then 
			player.PrefDrive = Int(Rnd() * 7) + 14
		Else
			player.PrefDrive = Int(Rnd() * 5) + 21
		End If
		
		prefTotal = prefTotal + player.PrefDrive
		'post
		roll = Int(Rnd() * 100) + 1
		If roll <= 5 Then
			player.PrefPost = Int(Rnd() * 9) + 1
		ElseIf roll <= 10 Then 
			player.PrefPost = Int(Rnd() * 5) + 10
		ElseIf roll <= 25 Then 
			player.PrefPost = Int(Rnd() * 6) + 15
		ElseIf roll <= 35 Then 
			player.PrefPost = Int(Rnd() * 5) + 21
		ElseIf roll <= 50 Then 
			player.PrefPost = Int(Rnd() * 4) + 26
		ElseIf roll <= 65 Then 
			player.PrefPost = Int(Rnd() * 6) + 30
		ElseIf roll <= 75 Then 
			player.PrefPost = Int(Rnd() * 5) + 36
		ElseIf roll <= 85 Then 
			player.PrefPost = Int(Rnd() * 10) + 41
		ElseIf roll <= 90 Then 
			player.PrefPost = Int(Rnd() * 10) + 51
		ElseIf roll <= 95 Then 
			player.PrefPost = Int(Rnd() * 10) + 61
		Else
			player.PrefPost = Int(Rnd() * 10) + 71
		End If
		
		' For heavy dunkers, post is capped so post plus dunk is at most 60, for example dunk 22
		' with post 45 becomes post 38.
		If player.PrefDunk >= 20 Then
			If player.PrefPost + player.PrefDunk > 60 Then
				player.PrefPost = 60 - player.PrefDunk
			End If
		End If
		prefTotal = prefTotal + player.PrefPost
		'jumper
		roll = Int(Rnd() * 100) + 1
		' Jumper is never below 10 and drive never below 1, so prefTotal is at least 11 and the
		' divisions below never divide by zero.
		If roll <= 10 Then
			player.PrefJumper = Int(Rnd() * 11) + 10
		ElseIf roll <= 20 Then 
			player.PrefJumper = Int(Rnd() * 10) + 21
		ElseIf roll <= 30 Then 
			player.PrefJumper = Int(Rnd() * 10) + 31
		ElseIf roll <= 50 Then 
			player.PrefJumper = Int(Rnd() * 10) + 41
		ElseIf roll <= 62 Then 
			player.PrefJumper = Int(Rnd() * 3) + 51
		ElseIf roll <= 73 Then 
			player.PrefJumper = Int(Rnd() * 3) + 54
		ElseIf roll <= 84 Then 
			player.PrefJumper = Int(Rnd() * 6) + 57
		ElseIf roll <= 95 Then 
			player.PrefJumper = Int(Rnd() * 8) + 63
		Else
			player.PrefJumper = Int(Rnd() * 11) + 70
		End If
		
		prefTotal = prefTotal + player.PrefJumper
		'perim
		roll = Int(Rnd() * 100) + 1
		If roll <= 50 Then
			player.PrefPerim = 0
		ElseIf roll <= 70 Then 
			player.PrefPerim = Int(Rnd() * 2) + 1
		ElseIf roll <= 85 Then 
			player.PrefPerim = Int(Rnd() * 8) + 3
		ElseIf roll <= 90 Then 
			player.PrefPerim = Int(Rnd() * 10) + 11
		ElseIf roll <= 95 Then 
			player.PrefPerim = Int(Rnd() * 10) + 21
		Else
			player.PrefPerim = Int(Rnd() * 10) + 31
		End If
		
		prefTotal = prefTotal + player.PrefPerim
		' Each share is scaled to 100 minus PrefDunk and truncated, for example dunk 10, drive 6,
		' post 30, jumper 50, perim 0 gives total 86, drive Int(6/86*90) = 6 and post
		' Int(30/86*90) = 31.
		player.PrefDrive = Int(player.PrefDrive / prefTotal * (100 - player.PrefDunk))
		player.PrefPost = Int(player.PrefPost / prefTotal * (100 - player.PrefDunk))
		player.PrefPerim = Int(player.PrefPerim / prefTotal * (100 - player.PrefDunk))
		' Jumper takes the remainder, which absorbs all truncation losses, so in the example it
		' becomes 100 - 10 - 6 - 31 - 0 = 53 instead of 52, and the five preferences sum to
		' exactly 100.
		player.PrefJumper = 100 - player.PrefDunk - player.PrefDrive - player.PrefPost - player.PrefPerim
		
		' Dunkers get a dunk percentage of 80 to 89 on 35 percent of rolls or 90 to 98 otherwise,
		' and non-dunkers are fixed at 70.
		If player.PrefDunk > 0 Then
			roll = Int(Rnd() * 100) + 1
			If roll <= 35 Then
				player.SetFGD(Int(Rnd() * 10) + 80, 2)
			Else
				player.SetFGD(Int(Rnd() * 9) + 90, 2)
			End If
		Else
			player.SetFGD(70, 2)
		End If
		
		roll = Int(Rnd() * 100) + 1
		If roll <= 1 Then
			player.SetFGI(Int(Rnd() * 5) + 35, 2)
		ElseIf roll <= 6 Then 
			player.SetFGI(Int(Rnd() * 5) + 40, 2)
		ElseIf roll <= 20 Then 
			player.SetFGI(Int(Rnd() * 5) + 45, 2)
		ElseIf roll <= 62 Then 
			player.SetFGI(Int(Rnd() * 5) + 55, 2)
		ElseIf roll <= 86 Then 
			player.SetFGI(Int(Rnd() * 5) + 57, 2)
		ElseIf roll <= 97 Then 
			player.SetFGI(Int(Rnd() * 5) + 60, 2)
		Else
			player.SetFGI(Int(Rnd() * 2) + 65, 2)
		End If
		
		roll = Int(Rnd() * 100) + 1
		If roll <= 3 Then
			player.SetFGJ(Int(Rnd() * 5) + 23, 2)
		ElseIf roll <= 15 Then 
			player.SetFGJ(Int(Rnd() * 5) + 28, 2)
		ElseIf roll <= 33 Then 
			player.SetFGJ(Int(Rnd() * 5) + 33, 2)
		ElseIf roll <= 66 Then 
			player.SetFGJ(Int(Rnd() * 5) + 38, 2)
		ElseIf roll <= 94 Then 
			player.SetFGJ(Int(Rnd() * 5) + 41, 2)
		Else
			player.SetFGJ(Int(Rnd() * 3) + 43, 2)
		End If
		
		' Only players with a perimeter preference roll through the three-point bands, and
		' everyone else gets 1 to 3.
		If player.PrefPerim > 0 Then
			roll = Int(Rnd() * 100) + 1
			If roll <= 0 Then
				player.SetFG3(Int(Rnd() * 5) + 1, 2)
			ElseIf roll <= 4 Then 
				player.SetFG3(Int(Rnd() * 5) + 5, 2)
			ElseIf roll <= 12 Then 
				player.SetFG3(Int(Rnd() * 5) + 10, 2)
			ElseIf roll <= 24 Then 
				player.SetFG3(Int(Rnd() * 5) + 15, 2)
			ElseIf roll <= 32 Then 
				player.SetFG3(Int(Rnd() * 5) + 20, 2)
			ElseIf roll <= 50 Then 
				player.SetFG3(Int(Rnd() * 5) + 25, 2)
			ElseIf roll <= 82 Then 
				player.SetFG3(Int(Rnd() * 5) + 30, 2)
			ElseIf roll <= 96 Then 
				player.SetFG3(Int(Rnd() * 5) + 35, 2)
			Else
				player.SetFG3(Int(Rnd() * 3) + 37, 2)
			End If
		Else
			player.SetFG3(Int(Rnd() * 3) + 1, 2)
		End If
		
		roll = Int(Rnd() * 100) + 1
		If roll <= 1 Then
			player.SetFT(Int(Rnd() * 5) + 40, 2)
		ElseIf roll <= 3 Then 
			player.SetFT(Int(Rnd() * 5) + 45, 2)
		ElseIf roll <= 6 Then 
			player.SetFT(Int(Rnd() * 5) + 50, 2)
		ElseIf roll <= 11 Then 
			player.SetFT(Int(Rnd() * 5) + 55, 2)
		ElseIf roll <= 21 Then 
			player.SetFT(Int(Rnd() * 5) + 60, 2)
		ElseIf roll <= 40 Then 
			player.SetFT(Int(Rnd() * 5) + 65, 2)
		ElseIf roll <= 71 Then 
			player.SetFT(Int(Rnd() * 5) + 70, 2)
		ElseIf roll <= 91 Then 
			player.SetFT(Int(Rnd() * 5) + 75, 2)
		ElseIf roll <= 96 Then 
			player.SetFT(Int(Rnd() * 5) + 80, 2)
		Else
			player.SetFT(Int(Rnd() * 5) + 85, 2)
		End If
		' Clears all six slots, including slot 6, which the loop below uses as a running sum.
		For idx = 1 To 6
			statShare(idx) = 0
		Next idx
		' Raw weights are 10 to 31, 34 to 61, 1 to 20, 3 to 13 and 3 to 37, so their sum is at
		' least 51 and never zero.
		statShare(1) = Int(Rnd() * 22) + 10
		statShare(2) = Int(Rnd() * 28) + 34
		statShare(3) = Int(Rnd() * 20) + 1
		statShare(4) = Int(Rnd() * 11) + 3
		statShare(5) = Int(Rnd() * 35) + 3
		For idx = 1 To 5
			statShare(6) = statShare(6) + statShare(idx)
		Next idx
		' Converts each weight to a truncated whole percent of the sum, so the five shares may
		' total slightly under 100, and slot 6 is not changed because the loop stops at 5.
		For idx = 1 To 5
			statShare(idx) = Int(statShare(idx) / statShare(6) * 100)
		Next idx
		' Rating = share% / 100 * mPerGameValue / divisor * 70 + 30. For example, a 20% share with
		' mPerGameValue 9 gives 0.2*9/4.5*70+30 = 58. A zero share gives exactly the floor of 30.
		player.SetOReb(Int(statShare(1) / 100 * mPerGameValue / 4.5 * 70 + 30), 2)
		' Each stat has its own divisor, so the same share yields a different rating per stat.
		player.SetDReb(Int(statShare(2) / 100 * mPerGameValue / 11 * 70 + 30), 2)
		player.SetBlock(Int(statShare(3) / 100 * mPerGameValue / 3.5 * 70 + 30), 2)
		player.SetSteal(Int(statShare(4) / 100 * mPerGameValue / 2.5 * 70 + 30), 2)
		player.SetPassing(Int(statShare(5) / 100 * mPerGameValue / 11 * 70 + 30), 2)
		' A rating of exactly 30 means the share contributed less than 1 point, for example a 1
		' percent passing share with mPerGameValue 9 gives 30.57, truncated to 30. The star tier
		' then replaces it with 10 to 19 for sub0star, 15 to 29 for 0star, or 25 to 34 for 1star,
		' and any other PlayerStar value keeps 30.
		If PlayerStar = "sub0star" Then
			If player.GetOReb(2) = 30 Then
				player.SetOReb(Int(10 * Rnd()) + 10, 2)
			End If
			If player.GetDReb(2) = 30 Then
				player.SetDReb(Int(10 * Rnd()) + 10, 2)
			End If
			If player.GetBlock(2) = 30 Then
				player.SetBlock(Int(10 * Rnd()) + 10, 2)
			End If
			If player.GetSteal(2) = 30 Then
				player.SetSteal(Int(10 * Rnd()) + 10, 2)
			End If
			If player.GetPassing(2) = 30 Then
				player.SetPassing(Int(10 * Rnd()) + 10, 2)
			End If
		ElseIf PlayerStar = "0star" Then 
			If player.GetOReb(2) = 30 Then
				player.SetOReb(Int(15 * Rnd()) + 15, 2)
			End If
			If player.GetDReb(2) = 30 Then
				player.SetDReb(Int(15 * Rnd()) + 15, 2)
			End If
			If player.GetBlock(2) = 30 Then
				player.SetBlock(Int(15 * Rnd()) + 15, 2)
			End If
			If player.GetSteal(2) = 30 Then
				player.SetSteal(Int(15 * Rnd()) + 15, 2)
			End If
			If player.GetPassing(2) = 30 Then
				player.SetPassing(Int(15 * Rnd()) + 15, 2)
			End If
		ElseIf PlayerStar = "1star" Then 
			If player.GetOReb(2) = 30 Then
				player.SetOReb(Int(10 * Rnd()) + 25, 2)
			End If
			If player.GetDReb(2) = 30 Then
				player.SetDReb(Int(10 * Rnd()) + 25, 2)
			End If
			If player.GetBlock(2) = 30 Then
				player.SetBlock(Int(10 * Rnd()) + 25, 2)
			End If
			If player.GetSteal(2) = 30 Then
				player.SetSteal(Int(10 * Rnd()) + 25, 2)
			End If
			If player.GetPassing(2) = 30 Then
				player.SetPassing(Int(10 * Rnd()) + 25, 2)
			End If
		End If
		' Handling ranges from 36 to 62, with half of all rolls landing at 46 or below.
		roll = Int(Rnd() * 100) + 1
		If roll <= 5 Then
			player.SetHandling(Int(Rnd() * 3) + 36, 2)
		ElseIf roll <= 15 Then 
			player.SetHandling(Int(Rnd() * 2) + 39, 2)
		ElseIf roll <= 20 Then 
			player.SetHandling(Int(Rnd() * 2) + 41, 2)
		ElseIf roll <= 30 Then 
			player.SetHandling(Int(Rnd() * 2) + 43, 2)
		ElseIf roll <= 50 Then 
			player.SetHandling(Int(Rnd() * 2) + 45, 2)
		ElseIf roll <= 65 Then 
			player.SetHandling(Int(Rnd() * 2) + 47, 2)
		ElseIf roll <= 80 Then 
			player.SetHandling(Int(Rnd() * 2) + 49, 2)
		ElseIf roll <= 85 Then 
			player.SetHandling(Int(Rnd() * 3) + 51, 2)
		ElseIf roll <= 90 Then 
			player.SetHandling(Int(Rnd() * 4) + 54, 2)
		Else
			player.SetHandling(Int(Rnd() * 5) + 58, 2)
		End If
		' Drawing fouls ranges from 5 to 25, weighted toward 10 to 19.
		roll = Int(Rnd() * 100) + 1
		If roll <= 25 Then
			player.SetDrawFoul(Int(Rnd() * 5) + 5, 2)
		ElseIf roll <= 60 Then 
			player.SetDrawFoul(Int(Rnd() * 5) + 10, 2)
		ElseIf roll <= 91 Then 
			player.SetDrawFoul(Int(Rnd() * 5) + 15, 2)
		Else
			player.SetDrawFoul(Int(Rnd() * 6) + 20, 2)
		End If
		' Three percent of players get a wide discipline spread of 30 to 99, and the rest fall in
		' 50 to 74.
		roll = Int(Rnd() * 100) + 1
		If roll <= 3 Then
			player.SetDiscipline(Int(Rnd() * 70) + 30, 2)
		Else
			player.SetDiscipline(Int(Rnd() * 25) + 50, 2)
		End If
		' Athletic bands are 90 to 99 on 2 percent of rolls, 75 to 90 on 33 percent, 65 to 80 on
		' 45 percent and 40 to 65 on 20 percent, so neighbouring bands share end values.
		roll = Int(Rnd() * 100) + 1
		If roll <= 2 Then
			player.SetAthletic(Int(Rnd() * 10) + 90, 2)
		ElseIf roll <= 35 Then 
			player.SetAthletic(Int(Rnd() * 16) + 75, 2)
		ElseIf roll <= 80 Then 
			player.SetAthletic(Int(Rnd() * 16) + 65, 2)
		Else
			player.SetAthletic(Int(Rnd() * 26) + 40, 2)
		End If
		' Clears only this local reference, and CurrentPlayer still holds the player.
		player = Nothing
	End Sub
	
	
End Module
