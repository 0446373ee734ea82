' Builds the player pool for a new league. LoadPlayers first replaces PlayerList, then reads first
' names, last names and high school rows from default.dat into shared arrays, also grouping
' schools and towns by state. If the imported-roster box on frmCreate is checked, each row of the
' chosen database's Players table becomes a clsPlayer. That player is placed on its team's roster,
' gets Credits and CreditsPot derived from its ratings, and takes the next UniquePID from
' League.TotalPIDs. When no imported players exist, CreatePlayer generates fifteen players per
' team instead, so TeamList must already be filled when this runs.
Partial Class frmCreate4
	Inherits LoadOnceForm

	Private Sub LoadPlayers()
		Dim Position As Short
		Dim PlayerExists As Boolean
		Dim db As DAO.Database
		Dim Rating As Double
		Dim TempCounter As Short
		Dim Prestige As Short
		Dim Player As Short
		Dim i As Integer
		Dim ImportedPlayer As New clsPlayer
		Dim rs As DAO.Recordset
		
        '' Clear out previous league, if any, and clear out any players
		PlayerList = Nothing
		' A fresh list is made so players from any earlier league build are not carried into this
		' one.
		PlayerList = New clsPlayerList

        '' Open default.dat to get table sizes and arrays of first names/lastnames/hometowns/etc
		db = DAODBEngine_definst.OpenDatabase((My.Application.Info.DirectoryPath & "\default.dat"))
		
		rs = db.OpenRecordset("USFirstName")
		' Each count is capped at the same limit the matching fill loop below uses, so a count
		' never points past the filled part of its array; for example, 6200 first names give a
		' count of 5000 and entries 1 to 5000.
		dbFirstNameCount = rs.RecordCount
		If dbFirstNameCount > 5000 Then
			dbFirstNameCount = 5000
		End If
		rs.Close()
		
		rs = db.OpenRecordset("USLastName")
		dbLastNameCount = rs.RecordCount
		If dbLastNameCount > 5000 Then
			dbLastNameCount = 5000
		End If
		rs.Close()
		
		rs = db.OpenRecordset("HighSchools")
		dbHighSchoolCount = rs.RecordCount
		If dbHighSchoolCount > 14000 Then
			dbHighSchoolCount = 14000
		End If
		rs.Close()
		
		TempCounter = 0
        '' Read 5000 first names from USFirstName
		rs = db.OpenRecordset("USFirstName")
		' Every row is walked, but only the first 5000 are stored, starting at index 1, so index 0
		' of the array stays unused.
		Do While Not rs.EOF
			If TempCounter < 5000 Then
                TempCounter = TempCounter + 1
				dbFirstNames(TempCounter) = rs.Fields("FirstName").Value
			End If
			rs.MoveNext()
		Loop 
		rs.Close()
		
		TempCounter = 0
        '' Read 5000 last names from USLastName
		rs = db.OpenRecordset("USLastName")
		Do While Not rs.EOF
			If TempCounter < 5000 Then
                TempCounter = TempCounter + 1
				dbLastNames(TempCounter) = rs.Fields("LastName").Value
			End If
			rs.MoveNext()
		Loop 
		rs.Close()
				
		TempCounter = 0

        '' Read 14000 high schools from High Schools table
        For TempCounter = 1 To 50
            ' The per-state counters for states 1 to 50 are zeroed before filling, because each
            ' count is also the last used slot of that state's list.
            dbSplitCounts(TempCounter) = 0
        Next TempCounter
        TempCounter = 0

        rs = db.OpenRecordset("HighSchools")
        Do While Not rs.EOF
            If TempCounter < 14000 Then
                TempCounter = TempCounter + 1
                dbHighSchools(TempCounter) = rs.Fields("HighSchool").Value
                dbHometown(TempCounter) = rs.Fields("Hometown").Value
                dbState(TempCounter) = rs.Fields("State").Value
                dbRegion(TempCounter) = rs.Fields("Region").Value

                '' Fill the split arrays with data - basically a bunch of ugly linked lists by state.  This code
                '' searches rather than an actual linked-list, partially because Access is bad at linked lists
                dbSplitCounts(GetStateNumber(rs.Fields("State").Value)) = dbSplitCounts(GetStateNumber(rs.Fields("State").Value)) + 1
                ' The state's count is raised on the line above before it is used as the slot, so
                ' each state's list is dense and 1-based; the third school seen for a state lands
                ' in column 3 of that state's row, with its town in the same column of
                ' dbSplitTowns.
                dbSplitSchools(GetStateNumber(rs.Fields("State").Value), dbSplitCounts(GetStateNumber(rs.Fields("State").Value))) = rs.Fields("HighSchool").Value
                dbSplitTowns(GetStateNumber(rs.Fields("State").Value), dbSplitCounts(GetStateNumber(rs.Fields("State").Value))) = rs.Fields("HomeTown").Value
            End If
            rs.MoveNext()
        Loop
		
        rs.Close()
		' The defaults database is closed here because db is reused below for the imported roster
		' file.
		db.Close()

        '' Next, try to pull the names off the imported roster if it exists (again, may not crash when
        '' this is done as well)
        PlayerExists = False
		
		If frmCreate.chkImportedRosters.CheckState = System.Windows.Forms.CheckState.Checked Then
			'' Hey look, if you point to a database of a different version than your own, you WILL crash
			'' when it attempts to write something that version doesn't have.
			db = DAODBEngine_definst.OpenDatabase(frmCreate.txtRosterSource.Text)
			' Sorting by PlayerID means players are added, and given UniquePIDs, in PlayerID
			' order.
			rs = db.OpenRecordset("SELECT * FROM Players ORDER BY PlayerID")
			' PlayerExists is set only when rows exist, so an empty Players table still leads to
			' the generated players at the end.
			If rs.RecordCount > 0 Then
				PlayerExists = True
			End If
			
			Do While Not rs.EOF
				
                '' New player object to hold record being imported
				ImportedPlayer = New clsPlayer
				With ImportedPlayer
					.PlayerID = rs.Fields("PlayerID").Value
					.TeamID = rs.Fields("TeamID").Value
					' Destiny is not imported but rolled fresh as a whole number from 1 to 200.
					.Destiny = Int(Rnd() * 200) + 1
					
					.SetFirstName(rs.Fields("FirstName").Value)
					.SetLastName(rs.Fields("LastName").Value)
					.Position = rs.Fields("Position").Value
					.DepthPG = rs.Fields("DepthPG").Value
					.DepthSG = rs.Fields("DepthSG").Value
					.DepthSF = rs.Fields("DepthSF").Value
					.DepthPF = rs.Fields("DepthPF").Value
					.DepthC = rs.Fields("DepthC").Value
					.Age = rs.Fields("Age").Value
					.Experience = rs.Fields("Experience").Value
					.JerseyNum = rs.Fields("JerseyNum").Value
					.Height = rs.Fields("Height").Value
					.SetDisplayHeight(rs.Fields("DisplayHeight").Value)
					.Weight = rs.Fields("Weight").Value
					' Redshirt status is reset for every imported player instead of being read
					' from the roster.
					.Redshirt = False
					.RedshirtUsed = False
					.Scholarship = rs.Fields("Scholarship").Value
					.SetHighSchool(rs.Fields("HighSchool").Value)
					.SetHomeTown(rs.Fields("HomeTown").Value)
					.SetHomeState(rs.Fields("HomeState").Value)
					
                    '' Read in remaining values and potentials directly
					.SAT = rs.Fields("SAT").Value
					.GPA = rs.Fields("GPA").Value
					' Both attitude values are seeded from the single Attitude column.
					.AttitudeC = rs.Fields("Attitude").Value
					.AttitudeT = rs.Fields("Attitude").Value
					.Consistency = rs.Fields("Consistency").Value
					.PlayingTime = rs.Fields("PlayingTime").Value
					.Personality = rs.Fields("Personality").Value
					.Durability = rs.Fields("Durability").Value
					.WorkEthic = rs.Fields("WorkEthic").Value
					.Popularity = rs.Fields("Popularity").Value
					.PrefDrive = rs.Fields("Drive").Value
					.PrefDunk = rs.Fields("Dunk").Value
					.PrefPost = rs.Fields("Post").Value
					.PrefJumper = rs.Fields("Jumper").Value
					.PrefPerim = rs.Fields("Three").Value
					
					' The second argument 1 stores the current rating; the block starting at
					' SetFGJ with 2 stores the matching _POT columns as potentials.
					.SetFGJ(rs.Fields("FGJ").Value, 1)
					.SetFT(rs.Fields("FT").Value, 1)
					.SetFGI(rs.Fields("FGI").Value, 1)
					.SetFGD(rs.Fields("FGD").Value, 1)
					.SetFG3(rs.Fields("FG3").Value, 1)
					.SetScoring(rs.Fields("Scoring").Value, 1)
					.SetPassing(rs.Fields("Passing").Value, 1)
					.SetHandling(rs.Fields("Handling").Value, 1)
					.SetOReb(rs.Fields("OReb").Value, 1)
					.SetDReb(rs.Fields("DReb").Value, 1)
					.SetBlock(rs.Fields("Block").Value, 1)
					.SetSteal(rs.Fields("Steal").Value, 1)
					.SetDefender(rs.Fields("Defender").Value, 1)
					.SetDiscipline(rs.Fields("Discipline").Value, 1)
					.SetDrawFoul(rs.Fields("DrawFoul").Value, 1)
					.SetBballIQ(rs.Fields("BballIQ").Value, 1)
					.SetAthletic(rs.Fields("Athletic").Value, 1)
					.Endurance = rs.Fields("Endurance").Value
					
					.SetFGJ(rs.Fields("FGJ_POT").Value, 2)
					.SetFT(rs.Fields("FT_POT").Value, 2)
					.SetFGI(rs.Fields("FGI_POT").Value, 2)
					.SetFGD(rs.Fields("FGD_POT").Value, 2)
					.SetFG3(rs.Fields("FG3_POT").Value, 2)
					.SetScoring(rs.Fields("Scoring_POT").Value, 2)
					.SetPassing(rs.Fields("Passing_POT").Value, 2)
					.SetHandling(rs.Fields("Handling_POT").Value, 2)
					.SetOReb(rs.Fields("OReb_POT").Value, 2)
					.SetDReb(rs.Fields("DReb_POT").Value, 2)
					.SetBlock(rs.Fields("Block_POT").Value, 2)
					.SetSteal(rs.Fields("Steal_POT").Value, 2)
					.SetDefender(rs.Fields("Defender_POT").Value, 2)
					.SetDiscipline(rs.Fields("Discipline_POT").Value, 2)
					.SetDrawFoul(rs.Fields("DrawFoul_POT").Value, 2)
					.SetBballIQ(rs.Fields("BballIQ_POT").Value, 2)
					.SetAthletic(rs.Fields("Athletic_POT").Value, 2)
					
					.TimeInjured = rs.Fields("TimeInjured").Value
					.InjuryID = rs.Fields("InjuryID").Value
					
					.SetOffenseAware(rs.Fields("OffAware1").Value, 1)
					.SetOffenseAware(rs.Fields("OffAware2").Value, 2)
					.SetOffenseAware(rs.Fields("OffAware3").Value, 3)
					.SetOffenseAware(rs.Fields("OffAware4").Value, 4)
					.SetOffenseAware(rs.Fields("OffAware5").Value, 5)
					.SetOffenseAware(rs.Fields("OffAware6").Value, 6)
					.SetOffenseAware(rs.Fields("OffAware7").Value, 7)
					.SetOffenseAware(rs.Fields("OffAware8").Value, 8)
					.SetOffenseAware(rs.Fields("OffAware9").Value, 9)
					.SetOffenseAware(rs.Fields("OffAware10").Value, 10)
					
					.SetDefenseAware(rs.Fields("DefAware1").Value, 1)
					.SetDefenseAware(rs.Fields("DefAware2").Value, 2)
					.SetDefenseAware(rs.Fields("DefAware3").Value, 3)
					.SetDefenseAware(rs.Fields("DefAware4").Value, 4)
					.SetDefenseAware(rs.Fields("DefAware5").Value, 5)
					.SetDefenseAware(rs.Fields("DefAware6").Value, 6)
					.SetDefenseAware(rs.Fields("DefAware7").Value, 7)
					.SetDefenseAware(rs.Fields("DefAware8").Value, 8)
					.SetDefenseAware(rs.Fields("DefAware9").Value, 9)
					.SetDefenseAware(rs.Fields("DefAware10").Value, 10)
					
					' A roll above 20 on Rand(1, 100) picks from files 001 to BlackEnd; otherwise
					' files run from 500 to 499 + WhiteEnd, so a WhiteEnd of 30 yields 500.jpg to
					' 529.jpg. A range count of zero falls back to default.jpg, and Format pads to
					' three digits.
					If Rand(1, 100) > 20 Then
						If BlackEnd > 0 Then
							.SetPhoto(Format(Rand(1, BlackEnd), "000") & ".jpg")
						Else
							.SetPhoto("default.jpg")
						End If
					Else
						If WhiteEnd > 0 Then
							.SetPhoto(Format(Rand(500, 499 + WhiteEnd), "000") & ".jpg")
						Else
							.SetPhoto("default.jpg")
						End If
					End If
					
                    '' Set up initial roster and lineup so the computer can determine playing time and
                    '' handle recruiting base on depth chart, etc
					TeamList.Item(.TeamID).NumPlayers = TeamList.Item(.TeamID).NumPlayers + 1
					' NumPlayers is raised first and then used as the roster slot, so slots fill
					' as 1, 2, 3 in import order; TeamList is indexed by the player's TeamID here.
					TeamList.Item(.TeamID).SetCurrentPlayers(.PlayerID, TeamList.Item(.TeamID).NumPlayers)
					
                    '' Figure out how valuable the player is
					Rating = 0
					
					' Each stat adds nothing below 10 and 0.053 per point from 10 to 29. From 30
					' up it adds its own slope plus an offset that meets 1.0 at 30, since 29 gives
					' 19 × 0.053 ≈ 1.007. A Scoring of 50 adds 21 × 0.4143 + 0.5857 ≈ 9.29.
					If .GetScoring(1) >= 30 Then
						Rating = Rating + (.GetScoring(1) - 29) * 0.4143 + 0.5857
					ElseIf .GetScoring(1) >= 10 Then 
						Rating = Rating + (.GetScoring(1) - 10) * 0.053
					End If
					
					If .GetPassing(1) >= 30 Then
						Rating = Rating + (.GetPassing(1) - 29) * 0.1429 + 0.8571
					ElseIf .GetPassing(1) >= 10 Then 
						Rating = Rating + (.GetPassing(1) - 10) * 0.053
					End If
					
					If .GetOReb(1) >= 30 Then
						Rating = Rating + (.GetOReb(1) - 29) * 0.05 + 0.95
					ElseIf .GetOReb(1) >= 10 Then 
						Rating = Rating + (.GetOReb(1) - 10) * 0.053
					End If
					
					If .GetDReb(1) >= 30 Then
						Rating = Rating + (.GetDReb(1) - 29) * 0.1429 + 0.8571
					ElseIf .GetDReb(1) >= 10 Then 
						Rating = Rating + (.GetDReb(1) - 10) * 0.053
					End If
					
					If .GetBlock(1) >= 30 Then
						Rating = Rating + (.GetBlock(1) - 29) * 0.0357 + 0.9643
					ElseIf .GetBlock(1) >= 10 Then 
						Rating = Rating + (.GetBlock(1) - 10) * 0.053
					End If
					
					If .GetSteal(1) >= 30 Then
						Rating = Rating + (.GetSteal(1) - 29) * 0.0214 + 0.9786
					ElseIf .GetSteal(1) >= 10 Then 
						Rating = Rating + (.GetSteal(1) - 10) * 0.053
					End If
					
					' The summed stat value is scaled by 82, and a Defender rating of 85 or more
					' adds a flat 200.
					Rating = Rating * 82
					
					If .GetDefender(1) >= 85 Then
						Rating = Rating + 200
					End If
					
					' Int truncates the rating. Values of 400 or more lose 190 and lower values
					' are halved, so 500.3 becomes 310 and 300 becomes 150.
					.Credits = Int((Rating) - 0)
					If .Credits >= 400 Then
						.Credits = .Credits - 190
					Else
						.Credits = Int(.Credits * 0.5)
					End If
					
					Rating = 0
					
					' The same formula is applied to the potential ratings (index 2) to value the
					' player's ceiling.
					If .GetScoring(2) >= 30 Then
						Rating = Rating + (.GetScoring(2) - 29) * 0.4143 + 0.5857
					ElseIf .GetScoring(2) >= 10 Then 
						Rating = Rating + (.GetScoring(2) - 10) * 0.053
					End If
					
					If .GetPassing(2) >= 30 Then
						Rating = Rating + (.GetPassing(2) - 29) * 0.1429 + 0.8571
					ElseIf .GetPassing(2) >= 10 Then 
						Rating = Rating + (.GetPassing(2) - 10) * 0.053
					End If
					
					If .GetOReb(2) >= 30 Then
						Rating = Rating + (.GetOReb(2) - 29) * 0.05 + 0.95
					ElseIf .GetOReb(2) >= 10 Then 
						Rating = Rating + (.GetOReb(2) - 10) * 0.053
					End If
					
					If .GetDReb(2) >= 30 Then
						Rating = Rating + (.GetDReb(2) - 29) * 0.1429 + 0.8571
					ElseIf .GetDReb(2) >= 10 Then 
						Rating = Rating + (.GetDReb(2) - 10) * 0.053
					End If
					
					If .GetBlock(2) >= 30 Then
						Rating = Rating + (.GetBlock(2) - 29) * 0.0357 + 0.9643
					ElseIf .GetBlock(2) >= 10 Then 
						Rating = Rating + (.GetBlock(2) - 10) * 0.053
					End If
					
					If .GetSteal(2) >= 30 Then
						Rating = Rating + (.GetSteal(2) - 29) * 0.0214 + 0.9786
					ElseIf .GetSteal(2) >= 10 Then 
						Rating = Rating + (.GetSteal(2) - 10) * 0.053
					End If
					
					Rating = Rating * 82
					
					If .GetDefender(2) >= 85 Then
						Rating = Rating + 200
					End If
					
					' Potential credits take a flat 390 off with no halving, so low potentials
					' give a negative CreditsPot; a stat sum of zero gives -390.
					.CreditsPot = Int((Rating) - 390)
					
					' The ID is read as TotalPIDs + 1 but the counter is only raised after the
					' player is added, keeping imported IDs consecutive.
					.UniquePID = League.TotalPIDs + 1
					
				End With
				
                '' Add player to collection
				PlayerList.Add(ImportedPlayer)
				
				League.TotalPIDs = League.TotalPIDs + 1
				
				rs.MoveNext()
				
			Loop 
			rs.Close()
			db.Close()
		End If
		
        '' If there are no players, create a player for every position for every team, with some depth to it ^_^
		If PlayerExists = False Then
			
			i = 1
			For TempCounter = 1 To TeamList.Count()
				' Current and historical prestige are summed, and that total is what CreatePlayer
				' receives for the rostered players.
				Prestige = TeamList.Item(TempCounter).CurrentPrestige + TeamList.Item(TempCounter).HistoricalPrestige
				
				' Players 1 to 10 give two at each position 1 to 5. Player 11 is position 1 or 2,
				' player 12 is 3 or 4, and player 13 is any of 1 to 5, because Int(Rnd() * n)
				' yields 0 to n − 1.
				For Player = 1 To 13
					If Player <= 2 Then
						Position = 1
					ElseIf Player <= 4 Then
						Position = 2
					ElseIf Player <= 6 Then
						Position = 3
					ElseIf Player <= 8 Then
						Position = 4
					ElseIf Player <= 10 Then
						Position = 5
					ElseIf Player = 11 Then
						Position = Int(Rnd() * 2) + 1
					ElseIf Player = 12 Then
						Position = Int(Rnd() * 2) + 3
					ElseIf Player = 13 Then
						Position = Int(Rnd() * 5) + 1
					End If
					CreatePlayer(Position, Prestige, TeamList.Item(TempCounter).TeamID, True)
				Next Player
				
				' Two more players per team are created with False as the last argument. The first
				' is position 4 or 5 and the second 1 to 4. The value passed in place of prestige
				' is 20 for team prestige of 70 or more, 0 for 50 to 69, and −1 below 50.
				For Player = 1 To 2
					If Player = 1 Then
						Position = Int(Rnd() * 2) + 4
					Else
						Position = Int(Rnd() * 4) + 1
					End If
					If Prestige >= 70 Then
						CreatePlayer(Position, 20, TeamList.Item(TempCounter).TeamID, False)
					ElseIf Prestige >= 50 Then
						CreatePlayer(Position, 0, TeamList.Item(TempCounter).TeamID, False)
					Else
						CreatePlayer(Position, -1, TeamList.Item(TempCounter).TeamID, False)
					End If
				Next Player
			Next TempCounter
			
		End If
		
	End Sub
End Class
