' Builds news and preview records for a basketball league from the in-memory league lists and the
' DAO save databases. MakeGameStory first calls BuildGameStruct, which fills the module-level
' team, winner and loser arrays and nGameStoryScore for one game. MakeGameStory then reads that
' shared state to choose a headline and appends a MediaNews row to the working save. ConfPreview
' and SeasonPreview both order teams by PowerRankTeam and rank teams on last season's points
' scored and allowed from TeamsLast. They write one preview row per team, with up to twelve
' depth-chart players' last-season averages, into a coach or commissioner save file. PowerRankTeam
' turns a roster's sorted Credits into one weighted strength number.
Option Strict Off
Option Explicit On

Module modNewsGen
	
	''' <summary>
	''' One candidate star: the player's key, last name and the internal game score used to rank
	''' him. A Score of 1000 marks a player with three or more double-figure categories.
	''' </summary>
	Private Structure tStarPerform
		Dim PID As Short
		Dim LastName As String
		Dim Score As Short
	End Structure
	
	''' <summary>
	''' After BuildGameStruct, slot 1 of tStarTeams holds the team with the higher score (the
	''' visitor on a tie) and slot 2 the other team. Rank is the team's rank, or 100 when unranked,
	''' so comparisons place unranked teams below any ranked one.
	''' </summary>
	Private Structure tStarTeam
		Dim TeamID As Short
		Dim TeamName As String
		Dim Score As Short
		Dim Rank As Short
	End Structure
	
	''' <summary>
	''' Newsworthiness of the last game built. BuildGameStruct resets it to 0 on each build, and
	''' MakeGameStory saves it as StoryValue.
	''' </summary>
	Private nGameStoryScore As Short
	
	''' <summary>
	''' Top three performers per side, kept sorted by Score in descending order in indexes 1 to 3;
	''' index 0 is never used. These are module-level, so they persist between calls and only
	''' describe a game right after BuildGameStruct has run.
	''' </summary>
	Private tStarWinner(3) As tStarPerform
	Private tStarLoser(3) As tStarPerform
	''' <summary>
	''' Index 1 is the higher-scoring side and index 2 the other side; index 0 is unused.
	''' </summary>
	Private tStarTeams(2) As tStarTeam
	
	''' <summary>
	''' Appends one MediaNews row for GameID to the working save. The headline depends on
	''' triple-doubles first, then on relative rank, then on the winning margin.
	''' </summary>
	Public Sub MakeGameStory(ByVal Day As Short, ByVal GameID As String)
		Dim tDBStories As DAO.Database
		Dim tNSet As DAO.Recordset
		Dim i As Short
		Dim tWinner As Short
		
		' BuildGameStruct must run first, because everything below reads the module arrays it
		' fills. Day is shifted down by 196 before it is used as the ScheduleList index.
		BuildGameStruct((Day - 196), GameID)
		
		' Only slot 1 is checked, because a 1000 score always sorts to the top of its side. A
		' winner's triple-double takes the headline over a loser's, and tWinner 3 means neither
		' side had one.
		If (tStarWinner(1).Score = 1000) Then
			tWinner = 1
		ElseIf (tStarLoser(1).Score = 1000) Then 
			tWinner = 2
		Else
			tWinner = 3
		End If
		
		DAODBEngine_definst.SetOption(62, 15000) ' Default = 4000 (4MB)
		
		' The second argument True opens working.cbb exclusively, and the third argument False
		' allows writes.
		tDBStories = DAODBEngine_definst.OpenDatabase((My.Application.Info.DirectoryPath & ("\saves\working.cbb")), True, False)
		tNSet = tDBStories.OpenRecordset("MediaNews")
		tNSet.AddNew()
		' The story is dated one day after the league's current game date.
		tNSet.Fields("Day").Value = (League.GameDate + 1)
		tNSet.Fields("StoryType").Value = 5
		If (tWinner = 1) Then
			tNSet.Fields("Title").Value = tStarWinner(1).LastName & "'s triple double leads " & tStarTeams(1).TeamName & " to victory"
		ElseIf (tWinner = 2) Then 
			tNSet.Fields("Title").Value = tStarLoser(1).LastName & "'s triple double not enough in loss"
		Else
			' Select Case True runs the first branch whose condition holds. A lower Rank number is
			' better, so a loser with a smaller Rank than the winner is an upset. For example, an
			' unranked winner (100) over a #8 team gives 8 < 100 and an upset title. Otherwise a
			' margin of 12 or less, such as 70-58, is a plain defeat, and 75-60 (15) is a blowout.
			' Team names already carry any '#n ' prefix.
			Select Case True
				Case tStarTeams(2).Rank < tStarTeams(1).Rank
					tNSet.Fields("Title").Value = tStarTeams(1).TeamName & " " & GetSynonym("upset") & " " & tStarTeams(2).TeamName & " " & tStarTeams(1).Score & "-" & tStarTeams(2).Score
				Case (tStarTeams(1).Score - tStarTeams(2).Score) <= 12
					tNSet.Fields("Title").Value = tStarTeams(1).TeamName & " " & GetSynonym("defeat") & " " & tStarTeams(2).TeamName & " " & tStarTeams(1).Score & "-" & tStarTeams(2).Score
				Case Else
					tNSet.Fields("Title").Value = tStarTeams(1).TeamName & " " & GetSynonym("blowout") & " " & tStarTeams(2).TeamName & " " & tStarTeams(1).Score & "-" & tStarTeams(2).Score
			End Select
			
			
		End If
		
		tNSet.Fields("Story").Value = ""
		tNSet.Fields("RefID").Value = GameID
		' Both teams' conference IDs are stored, so the story can be linked to either conference.
		tNSet.Fields("Conf").Value = TeamList.Item(tStarTeams(1).TeamID).ConferenceID
		tNSet.Fields("Conf2").Value = TeamList.Item(tStarTeams(2).TeamID).ConferenceID
		tNSet.Fields("StoryValue").Value = nGameStoryScore
		' Update commits the AddNew row, and the recordset is closed before its database.
		tNSet.Update()
		tNSet.Close()
		tDBStories.Close()
		
	End Sub
	
	''' <summary>
	''' Fills tStarTeams, tStarWinner, tStarLoser and nGameStoryScore for GameID on the given
	''' ScheduleList day. If no schedule entry matches, tStarTeams keeps what the previous call
	''' left, and the player passes then score those teams.
	''' </summary>
	Private Sub BuildGameStruct(ByVal Day As Short, ByVal GameID As String)
		Dim i As Short
		Dim k As Short
		Dim tScore As Short 'an internal score to use for determining which players are the stars of this game
		Dim tPointsLead As Short
		Dim w As Short
		
		' Only PID and Score are cleared, so LastName from an earlier game remains. A zero Score
		' lets any player with a positive score displace the slot.
		For i = 1 To 3
			tStarWinner(i).PID = 0
			tStarWinner(i).Score = 0
			tStarLoser(i).PID = 0
			tStarLoser(i).Score = 0
		Next i
		
		' Every game of the day is scanned. If more than one entry matches GameNo, the last match
		' decides the teams.
		For i = 1 To ScheduleList(Day).Count
			If ScheduleList(Day).Item(i).GameNo = GameID Then
				
				' A strictly higher home score makes the home team slot 1. A tie falls to Else and
				' puts the visitor in slot 1.
				If ScheduleList(Day).Item(i).HomeScore > ScheduleList(Day).Item(i).VisitorScore Then
					tStarTeams(1).TeamID = ScheduleList(Day).Item(i).Home
					tStarTeams(1).Score = ScheduleList(Day).Item(i).HomeScore
					tStarTeams(1).TeamName = TeamList.Item(tStarTeams(1).TeamID).GetSchoolName
					tStarTeams(2).TeamID = ScheduleList(Day).Item(i).Visitor
					tStarTeams(2).Score = ScheduleList(Day).Item(i).VisitorScore
					tStarTeams(2).TeamName = TeamList.Item(tStarTeams(2).TeamID).GetSchoolName
				Else
					tStarTeams(2).TeamID = ScheduleList(Day).Item(i).Home
					tStarTeams(2).Score = ScheduleList(Day).Item(i).HomeScore
					tStarTeams(2).TeamName = TeamList.Item(tStarTeams(2).TeamID).GetSchoolName
					tStarTeams(1).TeamID = ScheduleList(Day).Item(i).Visitor
					tStarTeams(1).Score = ScheduleList(Day).Item(i).VisitorScore
					tStarTeams(1).TeamName = TeamList.Item(tStarTeams(1).TeamID).GetSchoolName
				End If
				
				' A ranked team takes its rank and a '#n ' name prefix, so rank 7 gives '#7 Name'.
				' An unranked team gets 100, which the scoring below treats as outside the top 25.
				If TeamList.Item(tStarTeams(1).TeamID).Rank > 0 Then
					tStarTeams(1).Rank = TeamList.Item(tStarTeams(1).TeamID).Rank
					tStarTeams(1).TeamName = "#" & tStarTeams(1).Rank & " " & tStarTeams(1).TeamName
				Else
					tStarTeams(1).Rank = 100
				End If
				
				If TeamList.Item(tStarTeams(2).TeamID).Rank > 0 Then
					tStarTeams(2).Rank = TeamList.Item(tStarTeams(2).TeamID).Rank
					tStarTeams(2).TeamName = "#" & tStarTeams(2).Rank & " " & tStarTeams(2).TeamName
				Else
					tStarTeams(2).Rank = 100
				End If
				
			End If
		Next i
		
		nGameStoryScore = 0
		
		' Each team adds 4 for #1, 3 for ranks 2-10, 2 for ranks 11-25 and 1 otherwise. Take #1 in
		' a 90-prestige conference against an unranked team in a 50-prestige one: 4 + Int(90/40)=2
		' + 1 + Int(50/40)=1 = 8 before the player bonus.
		For i = 1 To 2
			If tStarTeams(i).Rank = 1 Then
				nGameStoryScore = nGameStoryScore + 4
			ElseIf tStarTeams(i).Rank <= 10 Then 
				nGameStoryScore = nGameStoryScore + 3
			ElseIf tStarTeams(i).Rank <= 25 Then 
				nGameStoryScore = nGameStoryScore + 2
			Else
				nGameStoryScore = nGameStoryScore + 1
			End If
			' Prestige is reached through the team's ConferenceID. Int truncates, so a prestige
			' below 40 adds nothing.
			nGameStoryScore = nGameStoryScore + Int(ConferenceList.Item(TeamList.Item(tStarTeams(i).TeamID).ConferenceID).Prestige / 40)
		Next i
		
		' tPointsLead is shared by both rosters and adds 0, 1 or 2 at the end. Each player who
		' reaches a threshold reassigns it, so the value left comes from the last such player
		' scanned.
		tPointsLead = 0
		
		' Walks the winning side's current roster. GetCurrentPlayers(i) supplies the PlayerList
		' key of the i-th player.
		For i = 1 To TeamList.Item(tStarTeams(1).TeamID).NumPlayers
			tScore = 0
			
			With PlayerList.Item(TeamList.Item(tStarTeams(1).TeamID).GetCurrentPlayers(i))
				
				' Redshirts and players with no stats entry for this game are skipped, so they can
				' never become stars.
				If .Redshirt = False Then
					If .clsGameStatsList.Item(GameID) Is Nothing = False Then
						' Points, blocks and steals count double, while assists and both rebound
						' types count once. For example, 20 points, 5 assists, 10 rebounds, 2
						' blocks and 1 steal give 40 + 5 + 10 + 4 + 2 = 61.
						tScore = (.clsGameStatsList.Item(GameID).Points * 2) + .clsGameStatsList.Item(GameID).Assists + .clsGameStatsList.Item(GameID).ORebs + .clsGameStatsList.Item(GameID).DRebs + (.clsGameStatsList.Item(GameID).Blocks * 2) + (.clsGameStatsList.Item(GameID).Steals * 2)
						
						' w counts the categories in double figures (points, total rebounds,
						' assists, steals and blocks). The same variable is then reused as the
						' insertion loop index below.
						w = 0
						If .clsGameStatsList.Item(GameID).Points >= 10 Then
							w = w + 1
						End If
						If (.clsGameStatsList.Item(GameID).ORebs + .clsGameStatsList.Item(GameID).DRebs) >= 10 Then
							w = w + 1
						End If
						If .clsGameStatsList.Item(GameID).Assists >= 10 Then
							w = w + 1
						End If
						If .clsGameStatsList.Item(GameID).Steals >= 10 Then
							w = w + 1
						End If
						If .clsGameStatsList.Item(GameID).Blocks >= 10 Then
							w = w + 1
						End If
						
						' A score of 80 or more, or three double-figure categories, sets the bonus
						' to 2, and a score of 60-79 sets it to 1. The 61 example sets 1, and
						' because its w is 2 it keeps its normal score.
						If ((tScore >= 80) Or (w >= 3)) Then
							tPointsLead = 2
						ElseIf tScore >= 60 Then 
							tPointsLead = 1
						End If
						' Three or more double-figure categories replace the score with 1000,
						' which is the value MakeGameStory looks for in slot 1.
						If w >= 3 Then
							tScore = 1000
						End If
						
						' Inserts the player into the top three. The first slot with a strictly
						' lower score takes the player after the slots below it shift down one;
						' with w = 1, slot 2 is copied to 3 and slot 1 to 2. Setting w to 3 ends
						' the loop after this pass. Ties keep the earlier player ahead, and
						' structure assignment copies values, so the shifted slots stay
						' independent.
						For w = 1 To 3
							If tScore > tStarWinner(w).Score Then
								For k = 3 To w + 1 Step -1
									tStarWinner(k) = tStarWinner(k - 1)
								Next k
								tStarWinner(w).LastName = .GetLastName
								tStarWinner(w).PID = .PlayerID
								tStarWinner(w).Score = tScore
								w = 3
							End If
						Next w
						
					End If
				End If
			End With
		Next i
		
		' Same scoring as the winner's pass, applied to the losing roster and filling tStarLoser.
		' It shares tPointsLead with the winner's pass.
		For i = 1 To TeamList.Item(tStarTeams(2).TeamID).NumPlayers
			tScore = 0
			
			With PlayerList.Item(TeamList.Item(tStarTeams(2).TeamID).GetCurrentPlayers(i))
				
				If .Redshirt = False Then
					If .clsGameStatsList.Item(GameID) Is Nothing = False Then
						tScore = (.clsGameStatsList.Item(GameID).Points * 2) + .clsGameStatsList.Item(GameID).Assists + .clsGameStatsList.Item(GameID).ORebs + .clsGameStatsList.Item(GameID).DRebs + (.clsGameStatsList.Item(GameID).Blocks * 2) + (.clsGameStatsList.Item(GameID).Steals * 2)
						
						w = 0
						If .clsGameStatsList.Item(GameID).Points >= 10 Then
							w = w + 1
						End If
						If (.clsGameStatsList.Item(GameID).ORebs + .clsGameStatsList.Item(GameID).DRebs) >= 10 Then
							w = w + 1
						End If
						If .clsGameStatsList.Item(GameID).Assists >= 10 Then
							w = w + 1
						End If
						If .clsGameStatsList.Item(GameID).Steals >= 10 Then
							w = w + 1
						End If
						If .clsGameStatsList.Item(GameID).Blocks >= 10 Then
							w = w + 1
						End If
						
						If ((tScore >= 80) Or (w >= 3)) Then
							tPointsLead = 2
						ElseIf tScore >= 60 Then 
							tPointsLead = 1
						End If
						' A loser's 1000 produces the loss headline only when the winner's slot 1
						' has no 1000.
						If w >= 3 Then
							tScore = 1000
						End If
						
						For w = 1 To 3
							If tScore > tStarLoser(w).Score Then
								For k = 3 To w + 1 Step -1
									tStarLoser(k) = tStarLoser(k - 1)
								Next k
								tStarLoser(w).LastName = .GetLastName
								tStarLoser(w).PID = .PlayerID
								tStarLoser(w).Score = tScore
								w = 3
							End If
						Next w
						
					End If
				End If
			End With
		Next i
		
		' The player bonus is added once, after both rosters have been scanned.
		nGameStoryScore = nGameStoryScore + tPointsLead
		
	End Sub
	
	''' <summary>
	''' Writes one ConfPrev row for each team of conference iConf into the coach's save file. Teams
	''' are ordered by PowerRankTeam, and each row also ranks the team within the conference on last
	''' season's points scored and allowed. The arrays are sized for at most 16 teams.
	''' </summary>
	Public Sub ConfPreview(ByVal iConf As Short, ByVal iCoachID As Short)
		Dim dbTemp, dbSave As DAO.Database
		Dim nCount As Short
		Dim DivCount(2) As Short
		Dim i, iDiv As Short
		Dim TNum(16) As Short
		Dim TeamRank(16) As Object
		Dim OPPNum(16) As Short
		Dim tSet As DAO.Recordset
		Dim tSet2 As DAO.Recordset
		Dim tTeam As clsTeam
		Dim tPlayer As clsPlayer
		Dim tScore, tScoreTeam(16), tTeamNum(16), tScoreOPP(16), tOPPNum(16) As Short
		Dim TempVar As Object
		Dim tSerTeam As Short
		Dim tSerOPP As Short
		Dim TempConf As Short
		
		For i = 1 To 2
			DivCount(i) = 0
		Next i
		
		nCount = 0
		
		' These are parallel arrays: TeamRank(i) holds the power value and TNum(i) the team ID, so
		' every swap below moves both.
		For i = 1 To ConferenceList.Item(iConf).NumTeams
			TeamRank(i) = PowerRankTeam(ConferenceList.Item(iConf).GetTeams(i))
			TNum(i) = ConferenceList.Item(iConf).GetTeams(i)
		Next i
		
		' Bubble sort in descending order of power. NumTeams passes of adjacent swaps leave
		' TNum(1) as the strongest roster, and equal powers keep their conference order.
		For i = 1 To ConferenceList.Item(iConf).NumTeams
			For iDiv = 1 To ConferenceList.Item(iConf).NumTeams - 1
				If TeamRank(iDiv) < TeamRank(iDiv + 1) Then
					TempVar = TeamRank(iDiv)
					TeamRank(iDiv) = TeamRank(iDiv + 1)
					TeamRank(iDiv + 1) = TempVar
					TempConf = TNum(iDiv)
					TNum(iDiv) = TNum(iDiv + 1)
					TNum(iDiv + 1) = TempConf
				End If
			Next iDiv
		Next i
		
		' Opened exclusively and read-only. This database supplies TeamsLast and LastSeason for
		' every lookup below.
		dbTemp = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & ("\saves\working.cbb"), True, True)
		
		'Now to find out out who scored how many points
		For i = 1 To ConferenceList.Item(iConf).NumTeams
			' A team with no TeamsLast row counts as 0 points scored, which sorts it to the bottom
			' of the scoring order.
			tSet = dbTemp.OpenRecordset("SELECT * FROM TeamsLast WHERE TeamID = " & ConferenceList.Item(iConf).GetTeams(i))
			If Not tSet.EOF Then
				tScoreTeam(i) = tSet.Fields("PtsScored").Value
			Else
				tScoreTeam(i) = 0
			End If
			' tTeamNum starts in conference order, and the sort below permutes it so that each
			' position becomes PtsScoredRank.
			tTeamNum(i) = ConferenceList.Item(iConf).GetTeams(i)
			tSet.Close()
		Next i
		
		'loop the search again to rank the teams
		For i = 1 To ConferenceList.Item(iConf).NumTeams
			' Sorts in descending order of points scored, so position 1 is the highest-scoring
			' team. tTeamNum moves together with its score.
			For iDiv = 1 To ConferenceList.Item(iConf).NumTeams - 1
				If tScoreTeam(iDiv) < tScoreTeam(iDiv + 1) Then
					TempVar = tScoreTeam(iDiv)
					tScoreTeam(iDiv) = tScoreTeam(iDiv + 1)
					tScoreTeam(iDiv + 1) = TempVar
					tSerTeam = tTeamNum(iDiv)
					tTeamNum(iDiv) = tTeamNum(iDiv + 1)
					tTeamNum(iDiv + 1) = tSerTeam
				End If
			Next iDiv
		Next i
		
		' Points allowed are collected in a separate pass. A missing row gives 0, which the
		' ascending sort below places at position 1.
		For i = 1 To ConferenceList.Item(iConf).NumTeams
			tSet = dbTemp.OpenRecordset("SELECT * FROM TeamsLast WHERE TeamID = " & ConferenceList.Item(iConf).GetTeams(i))
			If Not tSet.EOF Then
				tScoreOPP(i) = tSet.Fields("PtsAllowed").Value
			Else
				tScoreOPP(i) = 0
			End If
			tOPPNum(i) = ConferenceList.Item(iConf).GetTeams(i)
			tSet.Close()
		Next i
		
		For i = 1 To ConferenceList.Item(iConf).NumTeams
			For iDiv = 1 To ConferenceList.Item(iConf).NumTeams - 1
				' Sorts in ascending order, so the fewest points allowed ranks first.
				If tScoreOPP(iDiv) > tScoreOPP(iDiv + 1) Then
					TempVar = tScoreOPP(iDiv)
					tScoreOPP(iDiv) = tScoreOPP(iDiv + 1)
					tScoreOPP(iDiv + 1) = TempVar
					tSerOPP = tOPPNum(iDiv)
					tOPPNum(iDiv) = tOPPNum(iDiv + 1)
					tOPPNum(iDiv + 1) = tSerOPP
				End If
			Next iDiv
		Next i
		
		' The file name is '<first> <last>.coa' in the saves folder, built from the coach's names.
		' OpenDatabase fails if that file does not exist.
		dbSave = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(iCoachID).GetFirstName & " " & CoachList.Item(iCoachID).GetLastName & ".coa", True, False, ";pwd=YOUR_DB_PASSWORD")
		
		tSet = dbSave.OpenRecordset("ConfPrev")
		' Rows are written in power order, so ConfRank is 1 for the strongest roster.
		For i = 1 To ConferenceList.Item(iConf).NumTeams
			tTeam = TeamList.Item(TNum(i))
			nCount = nCount + 1
			
			DivCount(tTeam.DivisionID) = DivCount(tTeam.DivisionID) + 1
			tSet.AddNew()
			tSet.Fields("TeamID").Value = tTeam.TeamID
			tSet.Fields("ConfID").Value = tTeam.ConferenceID
			tSet.Fields("DivID").Value = tTeam.DivisionID
			tSet.Fields("ConfRank").Value = nCount
			' DivRank receives the team's Rank value exactly as stored on the team.
			tSet.Fields("DivRank").Value = tTeam.Rank
			
			' One TeamsLast row feeds the scored, record and allowed fields. Format with '0.0'
			' keeps one decimal place.
			tSet2 = dbTemp.OpenRecordset("SELECT * FROM TeamsLast WHERE TeamID = " & tTeam.TeamID)
			If Not tSet2.EOF Then
				tSet.Fields("PtsScored").Value = Format(tSet2.Fields("PtsScored").Value, "0.0")
				tSet.Fields("Wins").Value = tSet2.Fields("Wins").Value
				tSet.Fields("Losses").Value = tSet2.Fields("Losses").Value
			Else
				tSet.Fields("PtsScored").Value = 0
				tSet.Fields("Wins").Value = 0
				tSet.Fields("Losses").Value = 0
			End If
			' A linear search finds the team's position in the scoring order, and that position is
			' stored as PtsScoredRank.
			For iDiv = 1 To ConferenceList.Item(iConf).NumTeams
				If tTeamNum(iDiv) = tTeam.TeamID Then
					tSet.Fields("PtsScoredRank").Value = iDiv
				End If
			Next iDiv
			
			
			' tSet2 still holds the TeamsLast row at this point. It is closed only after CoachID
			' is written.
			If Not tSet2.EOF Then
				tSet.Fields("PtsAllowed").Value = Format(tSet2.Fields("PtsAllowed").Value, "0.0")
			Else
				tSet.Fields("PtsAllowed").Value = "0.0"
			End If
			For iDiv = 1 To ConferenceList.Item(iConf).NumTeams
				If tOPPNum(iDiv) = tTeam.TeamID Then
					tSet.Fields("PtsAllowedRank").Value = iDiv
				End If
			Next iDiv
			
			tSet.Fields("CoachID").Value = tTeam.GetCoachID(1)
			' Closed here because the depth-chart slots below reuse tSet2 for LastSeason queries.
			tSet2.Close()
			
			' All twelve depth-chart slots follow this pattern. A positive entry is a PlayerList
			' key, stored in PlayerIDn, with averages from LastSeason matched on UniquePID. An
			' empty slot (0 or less) leaves that slot's fields unset.
			If tTeam.GetDepthChart(1) > 0 Then
				tSet.Fields("PlayerID1").Value = tTeam.GetDepthChart(1)
				tSet2 = dbTemp.OpenRecordset("SELECT * FROM LastSeason WHERE PlayerID = " & PlayerList.Item(tTeam.GetDepthChart(1)).UniquePID)
				' Stats are copied only when Experience is above 1 and a LastSeason row exists.
				' Otherwise all seven fields are set to 0.
				If PlayerList.Item(tTeam.GetDepthChart(1)).Experience > 1 And tSet2.EOF = False Then
					tSet.Fields("PPG1").Value = tSet2.Fields("PPG").Value
					tSet.Fields("APG1").Value = tSet2.Fields("APG").Value
					tSet.Fields("RPG1").Value = tSet2.Fields("RPG").Value
					tSet.Fields("BPG1").Value = tSet2.Fields("BPG").Value
					tSet.Fields("SPG1").Value = tSet2.Fields("SPG").Value
					tSet.Fields("FG1").Value = tSet2.Fields("FGPct").Value
					tSet.Fields("FT1").Value = tSet2.Fields("FTPct").Value
				Else
					tSet.Fields("PPG1").Value = 0
					tSet.Fields("APG1").Value = 0
					tSet.Fields("RPG1").Value = 0
					tSet.Fields("BPG1").Value = 0
					tSet.Fields("SPG1").Value = 0
					tSet.Fields("FG1").Value = 0
					tSet.Fields("FT1").Value = 0
				End If
				tSet2.Close()
				
			End If
			
			If tTeam.GetDepthChart(2) > 0 Then
				tSet.Fields("PlayerID2").Value = tTeam.GetDepthChart(2)
				tSet2 = dbTemp.OpenRecordset("SELECT * FROM LastSeason WHERE PlayerID = " & PlayerList.Item(tTeam.GetDepthChart(2)).UniquePID)
				If PlayerList.Item(tTeam.GetDepthChart(2)).Experience > 1 And tSet2.EOF = False Then
					tSet.Fields("PPG2").Value = tSet2.Fields("PPG").Value
					tSet.Fields("APG2").Value = tSet2.Fields("APG").Value
					tSet.Fields("RPG2").Value = tSet2.Fields("RPG").Value
					tSet.Fields("BPG2").Value = tSet2.Fields("BPG").Value
					tSet.Fields("SPG2").Value = tSet2.Fields("SPG").Value
					tSet.Fields("FG2").Value = tSet2.Fields("FGPct").Value
					tSet.Fields("FT2").Value = tSet2.Fields("FTPct").Value
				Else
					tSet.Fields("PPG2").Value = 0
					tSet.Fields("APG2").Value = 0
					tSet.Fields("RPG2").Value = 0
					tSet.Fields("BPG2").Value = 0
					tSet.Fields("SPG2").Value = 0
					tSet.Fields("FG2").Value = 0
					tSet.Fields("FT2").Value = 0
				End If
				tSet2.Close()
				
			End If
			
			If tTeam.GetDepthChart(3) > 0 Then
				tSet.Fields("PlayerID3").Value = tTeam.GetDepthChart(3)
				tSet2 = dbTemp.OpenRecordset("SELECT * FROM LastSeason WHERE PlayerID = " & PlayerList.Item(tTeam.GetDepthChart(3)).UniquePID)
				If PlayerList.Item(tTeam.GetDepthChart(3)).Experience > 1 And tSet2.EOF = False Then
					tSet.Fields("PPG3").Value = tSet2.Fields("PPG").Value
					tSet.Fields("APG3").Value = tSet2.Fields("APG").Value
					tSet.Fields("RPG3").Value = tSet2.Fields("RPG").Value
					tSet.Fields("BPG3").Value = tSet2.Fields("BPG").Value
					tSet.Fields("SPG3").Value = tSet2.Fields("SPG").Value
					tSet.Fields("FG3").Value = tSet2.Fields("FGPct").Value
					tSet.Fields("FT3").Value = tSet2.Fields("FTPct").Value
				Else
					tSet.Fields("PPG3").Value = 0
					tSet.Fields("APG3").Value = 0
					tSet.Fields("RPG3").Value = 0
					tSet.Fields("BPG3").Value = 0
					tSet.Fields("SPG3").Value = 0
					tSet.Fields("FG3").Value = 0
					tSet.Fields("FT3").Value = 0
				End If
				tSet2.Close()
				
			End If
			
			If tTeam.GetDepthChart(4) > 0 Then
				tSet.Fields("PlayerID4").Value = tTeam.GetDepthChart(4)
				tSet2 = dbTemp.OpenRecordset("SELECT * FROM LastSeason WHERE PlayerID = " & PlayerList.Item(tTeam.GetDepthChart(4)).UniquePID)
				If PlayerList.Item(tTeam.GetDepthChart(4)).Experience > 1 And tSet2.EOF = False Then
					tSet.Fields("PPG4").Value = tSet2.Fields("PPG").Value
					tSet.Fields("APG4").Value = tSet2.Fields("APG").Value
					tSet.Fields("RPG4").Value = tSet2.Fields("RPG").Value
					tSet.Fields("BPG4").Value = tSet2.Fields("BPG").Value
					tSet.Fields("SPG4").Value = tSet2.Fields("SPG").Value
					tSet.Fields("FG4").Value = tSet2.Fields("FGPct").Value
					tSet.Fields("FT4").Value = tSet2.Fields("FTPct").Value
				Else
					tSet.Fields("PPG4").Value = 0
					tSet.Fields("APG4").Value = 0
					tSet.Fields("RPG4").Value = 0
					tSet.Fields("BPG4").Value = 0
					tSet.Fields("SPG4").Value = 0
					tSet.Fields("FG4").Value = 0
					tSet.Fields("FT4").Value = 0
				End If
				tSet2.Close()
				
			End If
			
			If tTeam.GetDepthChart(5) > 0 Then
				tSet.Fields("PlayerID5").Value = tTeam.GetDepthChart(5)
				tSet2 = dbTemp.OpenRecordset("SELECT * FROM LastSeason WHERE PlayerID = " & PlayerList.Item(tTeam.GetDepthChart(5)).UniquePID)
				If PlayerList.Item(tTeam.GetDepthChart(5)).Experience > 1 And tSet2.EOF = False Then
					tSet.Fields("PPG5").Value = tSet2.Fields("PPG").Value
					tSet.Fields("APG5").Value = tSet2.Fields("APG").Value
					tSet.Fields("RPG5").Value = tSet2.Fields("RPG").Value
					tSet.Fields("BPG5").Value = tSet2.Fields("BPG").Value
					tSet.Fields("SPG5").Value = tSet2.Fields("SPG").Value
					tSet.Fields("FG5").Value = tSet2.Fields("FGPct").Value
					tSet.Fields("FT5").Value = tSet2.Fields("FTPct").Value
				Else
					tSet.Fields("PPG5").Value = 0
					tSet.Fields("APG5").Value = 0
					tSet.Fields("RPG5").Value = 0
					tSet.Fields("BPG5").Value = 0
					tSet.Fields("SPG5").Value = 0
					tSet.Fields("FG5").Value = 0
					tSet.Fields("FT5").Value = 0
				End If
				tSet2.Close()
				
			End If
			
			
			If tTeam.GetDepthChart(6) > 0 Then
				tSet.Fields("PlayerID6").Value = tTeam.GetDepthChart(6)
				tSet2 = dbTemp.OpenRecordset("SELECT * FROM LastSeason WHERE PlayerID = " & PlayerList.Item(tTeam.GetDepthChart(6)).UniquePID)
				If PlayerList.Item(tTeam.GetDepthChart(6)).Experience > 1 And tSet2.EOF = False Then
					tSet.Fields("PPG6").Value = tSet2.Fields("PPG").Value
					tSet.Fields("APG6").Value = tSet2.Fields("APG").Value
					tSet.Fields("RPG6").Value = tSet2.Fields("RPG").Value
					tSet.Fields("BPG6").Value = tSet2.Fields("BPG").Value
					tSet.Fields("SPG6").Value = tSet2.Fields("SPG").Value
					tSet.Fields("FG6").Value = tSet2.Fields("FGPct").Value
					tSet.Fields("FT6").Value = tSet2.Fields("FTPct").Value
				Else
					tSet.Fields("PPG6").Value = 0
					tSet.Fields("APG6").Value = 0
					tSet.Fields("RPG6").Value = 0
					tSet.Fields("BPG6").Value = 0
					tSet.Fields("SPG6").Value = 0
					tSet.Fields("FG6").Value = 0
					tSet.Fields("FT6").Value = 0
				End If
				tSet2.Close()
				
			End If
			
			If tTeam.GetDepthChart(7) > 0 Then
				tSet.Fields("PlayerID7").Value = tTeam.GetDepthChart(7)
				tSet2 = dbTemp.OpenRecordset("SELECT * FROM LastSeason WHERE PlayerID = " & PlayerList.Item(tTeam.GetDepthChart(7)).UniquePID)
				If PlayerList.Item(tTeam.GetDepthChart(7)).Experience > 1 And tSet2.EOF = False Then
					tSet.Fields("PPG7").Value = tSet2.Fields("PPG").Value
					tSet.Fields("APG7").Value = tSet2.Fields("APG").Value
					tSet.Fields("RPG7").Value = tSet2.Fields("RPG").Value
					tSet.Fields("BPG7").Value = tSet2.Fields("BPG").Value
					tSet.Fields("SPG7").Value = tSet2.Fields("SPG").Value
					tSet.Fields("FG7").Value = tSet2.Fields("FGPct").Value
					tSet.Fields("FT7").Value = tSet2.Fields("FTPct").Value
				Else
					tSet.Fields("PPG7").Value = 0
					tSet.Fields("APG7").Value = 0
					tSet.Fields("RPG7").Value = 0
					tSet.Fields("BPG7").Value = 0
					tSet.Fields("SPG7").Value = 0
					tSet.Fields("FG7").Value = 0
					tSet.Fields("FT7").Value = 0
				End If
				tSet2.Close()
				
			End If
			
			If tTeam.GetDepthChart(8) > 0 Then
				tSet.Fields("PlayerID8").Value = tTeam.GetDepthChart(8)
				tSet2 = dbTemp.OpenRecordset("SELECT * FROM LastSeason WHERE PlayerID = " & PlayerList.Item(tTeam.GetDepthChart(8)).UniquePID)
				If PlayerList.Item(tTeam.GetDepthChart(8)).Experience > 1 And tSet2.EOF = False Then
					tSet.Fields("PPG8").Value = tSet2.Fields("PPG").Value
					tSet.Fields("APG8").Value = tSet2.Fields("APG").Value
					tSet.Fields("RPG8").Value = tSet2.Fields("RPG").Value
					tSet.Fields("BPG8").Value = tSet2.Fields("BPG").Value
					tSet.Fields("SPG8").Value = tSet2.Fields("SPG").Value
					tSet.Fields("FG8").Value = tSet2.Fields("FGPct").Value
					tSet.Fields("FT8").Value = tSet2.Fields("FTPct").Value
				Else
					tSet.Fields("PPG8").Value = 0
					tSet.Fields("APG8").Value = 0
					tSet.Fields("RPG8").Value = 0
					tSet.Fields("BPG8").Value = 0
					tSet.Fields("SPG8").Value = 0
					tSet.Fields("FG8").Value = 0
					tSet.Fields("FT8").Value = 0
				End If
				tSet2.Close()
				
			End If
			
			If tTeam.GetDepthChart(9) > 0 Then
				tSet.Fields("PlayerID9").Value = tTeam.GetDepthChart(9)
				tSet2 = dbTemp.OpenRecordset("SELECT * FROM LastSeason WHERE PlayerID = " & PlayerList.Item(tTeam.GetDepthChart(9)).UniquePID)
				If PlayerList.Item(tTeam.GetDepthChart(9)).Experience > 1 And tSet2.EOF = False Then
					tSet.Fields("PPG9").Value = tSet2.Fields("PPG").Value
					tSet.Fields("APG9").Value = tSet2.Fields("APG").Value
					tSet.Fields("RPG9").Value = tSet2.Fields("RPG").Value
					tSet.Fields("BPG9").Value = tSet2.Fields("BPG").Value
					tSet.Fields("SPG9").Value = tSet2.Fields("SPG").Value
					tSet.Fields("FG9").Value = tSet2.Fields("FGPct").Value
					tSet.Fields("FT9").Value = tSet2.Fields("FTPct").Value
				Else
					tSet.Fields("PPG9").Value = 0
					tSet.Fields("APG9").Value = 0
					tSet.Fields("RPG9").Value = 0
					tSet.Fields("BPG9").Value = 0
					tSet.Fields("SPG9").Value = 0
					tSet.Fields("FG9").Value = 0
					tSet.Fields("FT9").Value = 0
				End If
				tSet2.Close()
				
			End If
			
			If tTeam.GetDepthChart(10) > 0 Then
				tSet.Fields("PlayerID10").Value = tTeam.GetDepthChart(10)
				tSet2 = dbTemp.OpenRecordset("SELECT * FROM LastSeason WHERE PlayerID = " & PlayerList.Item(tTeam.GetDepthChart(10)).UniquePID)
				If PlayerList.Item(tTeam.GetDepthChart(10)).Experience > 1 And tSet2.EOF = False Then
					tSet.Fields("PPG10").Value = tSet2.Fields("PPG").Value
					tSet.Fields("APG10").Value = tSet2.Fields("APG").Value
					tSet.Fields("RPG10").Value = tSet2.Fields("RPG").Value
					tSet.Fields("BPG10").Value = tSet2.Fields("BPG").Value
					tSet.Fields("SPG10").Value = tSet2.Fields("SPG").Value
					tSet.Fields("FG10").Value = tSet2.Fields("FGPct").Value
					tSet.Fields("FT10").Value = tSet2.Fields("FTPct").Value
				Else
					tSet.Fields("PPG10").Value = 0
					tSet.Fields("APG10").Value = 0
					tSet.Fields("RPG10").Value = 0
					tSet.Fields("BPG10").Value = 0
					tSet.Fields("SPG10").Value = 0
					tSet.Fields("FG10").Value = 0
					tSet.Fields("FT10").Value = 0
				End If
				tSet2.Close()
				
			End If
			
			If tTeam.GetDepthChart(11) > 0 Then
				tSet.Fields("PlayerID11").Value = tTeam.GetDepthChart(11)
				tSet2 = dbTemp.OpenRecordset("SELECT * FROM LastSeason WHERE PlayerID = " & PlayerList.Item(tTeam.GetDepthChart(11)).UniquePID)
				If PlayerList.Item(tTeam.GetDepthChart(11)).Experience > 1 And tSet2.EOF = False Then
					tSet.Fields("PPG11").Value = tSet2.Fields("PPG").Value
					tSet.Fields("APG11").Value = tSet2.Fields("APG").Value
					tSet.Fields("RPG11").Value = tSet2.Fields("RPG").Value
					tSet.Fields("BPG11").Value = tSet2.Fields("BPG").Value
					tSet.Fields("SPG11").Value = tSet2.Fields("SPG").Value
					tSet.Fields("FG11").Value = tSet2.Fields("FGPct").Value
					tSet.Fields("FT11").Value = tSet2.Fields("FTPct").Value
				Else
					tSet.Fields("PPG11").Value = 0
					tSet.Fields("APG11").Value = 0
					tSet.Fields("RPG11").Value = 0
					tSet.Fields("BPG11").Value = 0
					tSet.Fields("SPG11").Value = 0
					tSet.Fields("FG11").Value = 0
					tSet.Fields("FT11").Value = 0
				End If
				tSet2.Close()
				
			End If
			
			If tTeam.GetDepthChart(12) > 0 Then
				tSet.Fields("PlayerID12").Value = tTeam.GetDepthChart(12)
				tSet2 = dbTemp.OpenRecordset("SELECT * FROM LastSeason WHERE PlayerID = " & PlayerList.Item(tTeam.GetDepthChart(12)).UniquePID)
				If PlayerList.Item(tTeam.GetDepthChart(12)).Experience > 1 And tSet2.EOF = False Then
					tSet.Fields("PPG12").Value = tSet2.Fields("PPG").Value
					tSet.Fields("APG12").Value = tSet2.Fields("APG").Value
					tSet.Fields("RPG12").Value = tSet2.Fields("RPG").Value
					tSet.Fields("BPG12").Value = tSet2.Fields("BPG").Value
					tSet.Fields("SPG12").Value = tSet2.Fields("SPG").Value
					tSet.Fields("FG12").Value = tSet2.Fields("FGPct").Value
					tSet.Fields("FT12").Value = tSet2.Fields("FTPct").Value
				Else
					tSet.Fields("PPG12").Value = 0
					tSet.Fields("APG12").Value = 0
					tSet.Fields("RPG12").Value = 0
					tSet.Fields("BPG12").Value = 0
					tSet.Fields("SPG12").Value = 0
					tSet.Fields("FG12").Value = 0
					tSet.Fields("FT12").Value = 0
				End If
				tSet2.Close()
				
			End If
			
			' Commits this team's row before the next AddNew starts.
			tSet.Update()
			
		Next i
		tSet.Close()
		
		dbTemp.Close()
		dbSave.Close()
	End Sub
	
	''' <summary>
	''' Writes 25 rows to the commissioner save's SeasonPrev table. Each team ID from 1 to 352 is
	''' ranked nationally on last season's points scored and allowed. Ranked teams enter by rank
	''' slot and are then reordered by PowerRankTeam.
	''' </summary>
	Public Sub SeasonPreview()
		Dim nCount As Short
		Dim i, iTeam As Short
		Dim TNum(352) As Short
		Dim TeamRank(352) As Object
		Dim OPPNum(352) As Short
		Dim dbTemp, dbSave As DAO.Database
		Dim tSet As DAO.Recordset
		Dim tSet2 As DAO.Recordset
		Dim tTeam As clsTeam
		Dim tPlayer As clsPlayer
		Dim tScore(352), tTeamNum(352), tScoreOPP(352), tOPPNum(352) As Short
		Dim TempVar As Object
		Dim tSerTeam As Short
		Dim tSerOPP As Short
		
		nCount = 0
		' Rank is used as the array index, so a team ranked n lands in slot n. Teams with Rank 0
		' or below are left out.
		For i = 1 To TeamList.Count
			If TeamList.Item(i).Rank > 0 Then
				TeamRank(TeamList.Item(i).Rank) = PowerRankTeam(TeamList.Item(i).TeamID)
				TNum(TeamList.Item(i).Rank) = TeamList.Item(i).TeamID
			End If
		Next i
		
		'Order teams by rank
		For i = 1 To 25
			' Only slots 1 to 25 are sorted, in descending order of power, so the written order
			' follows roster strength rather than rank.
			For iTeam = 1 To 24
				If TeamRank(iTeam) < TeamRank(iTeam + 1) Then
					TempVar = TeamRank(iTeam)
					TeamRank(iTeam) = TeamRank(iTeam + 1)
					TeamRank(iTeam + 1) = TempVar
					tSerTeam = TNum(iTeam)
					TNum(iTeam) = TNum(iTeam + 1)
					TNum(iTeam + 1) = tSerTeam
				End If
			Next iTeam
		Next i
		
		'Now to find out out who scored how many points
		dbTemp = DAODBEngine_definst.OpenDatabase((My.Application.Info.DirectoryPath & ("\saves\working.cbb")), True, True)
		
		'Order teams by points with sort
		For i = 1 To 352
			' Every ID from 1 to 352 is queried. A missing TeamsLast row scores 0 and falls to the
			' bottom of the scoring order.
			tSet = dbTemp.OpenRecordset("SELECT * FROM TeamsLast WHERE TeamID = " & i)
			If Not tSet.EOF Then
				tScore(i) = tSet.Fields("PtsScored").Value
			Else
				tScore(i) = 0
			End If
			tTeamNum(i) = i
			tSet.Close()
		Next i
		
		'loop the search again to rank the teams
		For i = 1 To 352
			' Full bubble sort of 352 entries, with 352 passes of 351 comparisons each. Afterwards
			' tTeamNum(k) holds the team with the k-th most points scored.
			For iTeam = 1 To 351
				If tScore(iTeam) < tScore(iTeam + 1) Then
					TempVar = tScore(iTeam)
					tScore(iTeam) = tScore(iTeam + 1)
					tScore(iTeam + 1) = TempVar
					tSerTeam = tTeamNum(iTeam)
					tTeamNum(iTeam) = tTeamNum(iTeam + 1)
					tTeamNum(iTeam + 1) = tSerTeam
				End If
			Next iTeam
		Next i
		
		'Sort again for teams allowed
		For i = 1 To 352
			tSet = dbTemp.OpenRecordset("SELECT * FROM TeamsLast WHERE TeamID = " & i)
			If Not tSet.EOF Then
				tScoreOPP(i) = tSet.Fields("PtsAllowed").Value
			Else
				tScoreOPP(i) = 0
			End If
			tOPPNum(i) = i
			tSet.Close()
		Next i
		
		'loop the search again to rank the teams
		For i = 1 To 352
			For iTeam = 1 To 351
				' Sorts in ascending order, so the fewest points allowed is rank 1 and missing
				' rows (0) sort first.
				If tScoreOPP(iTeam) > tScoreOPP(iTeam + 1) Then
					TempVar = tScoreOPP(iTeam)
					tScoreOPP(iTeam) = tScoreOPP(iTeam + 1)
					tScoreOPP(iTeam + 1) = TempVar
					tSerOPP = tOPPNum(iTeam)
					tOPPNum(iTeam) = tOPPNum(iTeam + 1)
					tOPPNum(iTeam + 1) = tSerOPP
				End If
			Next iTeam
		Next i
		
		dbSave = DAODBEngine_definst.OpenDatabase((My.Application.Info.DirectoryPath & ("\saves\commish.coa")), True, False, ";pwd=YOUR_DB_PASSWORD")
		tSet = dbSave.OpenRecordset("SeasonPrev")
		' Writes exactly 25 rows. ConfRank and DivRank both hold the team's position in power
		' order.
		For i = 1 To 25
			' TNum(i) is a team ID and is used directly as the TeamList key.
			tTeam = TeamList.Item(TNum(i))
			nCount = nCount + 1
			
			tSet.AddNew()
			tSet.Fields("TeamID").Value = tTeam.TeamID
			tSet.Fields("ConfID").Value = tTeam.ConferenceID
			tSet.Fields("DivID").Value = tTeam.DivisionID
			tSet.Fields("ConfRank").Value = nCount
			tSet.Fields("DivRank").Value = nCount
			
			tSet2 = dbTemp.OpenRecordset("SELECT * FROM TeamsLast WHERE TeamID = " & tTeam.TeamID)
			If Not tSet2.EOF Then
				tSet.Fields("PtsScored").Value = Format(tSet2.Fields("PtsScored").Value, "0.0")
				tSet.Fields("Wins").Value = tSet2.Fields("Wins").Value
				tSet.Fields("Losses").Value = tSet2.Fields("Losses").Value
			Else
				tSet.Fields("PtsScored").Value = 0
				tSet.Fields("Wins").Value = 0
				tSet.Fields("Losses").Value = 0
			End If
			'loop the search again to rank the teams
			For iTeam = 1 To 352
				' Searching all 352 positions gives the team's national scoring rank.
				If tTeamNum(iTeam) = tTeam.TeamID Then
					tSet.Fields("PtsScoredRank").Value = iTeam
				End If
			Next iTeam
			
			If Not tSet2.EOF Then
				tSet.Fields("PtsAllowed").Value = Format(tSet2.Fields("PtsAllowed").Value, "0.0")
			Else
				tSet.Fields("PtsAllowed").Value = "0.0"
			End If
			'loop the search again to rank the teams
			For iTeam = 1 To 352
				' Gives the team's national rank for points allowed, with the fewest allowed
				' ranked 1.
				If tOPPNum(iTeam) = tTeam.TeamID Then
					tSet.Fields("PtsAllowedRank").Value = iTeam
				End If
			Next iTeam
			
			tSet.Fields("CoachID").Value = tTeam.GetCoachID(1)
			tSet2.Close()
			
			' Depth-chart slots are copied as in ConfPreview. Stats are copied only for Experience
			' above 1 with a LastSeason row, zeros are written otherwise, and nothing is written
			' for an empty slot.
			If tTeam.GetDepthChart(1) > 0 Then
				tSet.Fields("PlayerID1").Value = tTeam.GetDepthChart(1)
				tSet2 = dbTemp.OpenRecordset("SELECT * FROM LastSeason WHERE PlayerID = " & PlayerList.Item(tTeam.GetDepthChart(1)).UniquePID)
				If PlayerList.Item(tTeam.GetDepthChart(1)).Experience > 1 And tSet2.EOF = False Then
					tSet.Fields("PPG1").Value = tSet2.Fields("PPG").Value
					tSet.Fields("APG1").Value = tSet2.Fields("APG").Value
					tSet.Fields("RPG1").Value = tSet2.Fields("RPG").Value
					tSet.Fields("BPG1").Value = tSet2.Fields("BPG").Value
					tSet.Fields("SPG1").Value = tSet2.Fields("SPG").Value
					tSet.Fields("FG1").Value = tSet2.Fields("FGPct").Value
					tSet.Fields("FT1").Value = tSet2.Fields("FTPct").Value
				Else
					tSet.Fields("PPG1").Value = 0
					tSet.Fields("APG1").Value = 0
					tSet.Fields("RPG1").Value = 0
					tSet.Fields("BPG1").Value = 0
					tSet.Fields("SPG1").Value = 0
					tSet.Fields("FG1").Value = 0
					tSet.Fields("FT1").Value = 0
				End If
				tSet2.Close()
				
			End If
			
			If tTeam.GetDepthChart(2) > 0 Then
				tSet.Fields("PlayerID2").Value = tTeam.GetDepthChart(2)
				tSet2 = dbTemp.OpenRecordset("SELECT * FROM LastSeason WHERE PlayerID = " & PlayerList.Item(tTeam.GetDepthChart(2)).UniquePID)
				If PlayerList.Item(tTeam.GetDepthChart(2)).Experience > 1 And tSet2.EOF = False Then
					tSet.Fields("PPG2").Value = tSet2.Fields("PPG").Value
					tSet.Fields("APG2").Value = tSet2.Fields("APG").Value
					tSet.Fields("RPG2").Value = tSet2.Fields("RPG").Value
					tSet.Fields("BPG2").Value = tSet2.Fields("BPG").Value
					tSet.Fields("SPG2").Value = tSet2.Fields("SPG").Value
					tSet.Fields("FG2").Value = tSet2.Fields("FGPct").Value
					tSet.Fields("FT2").Value = tSet2.Fields("FTPct").Value
				Else
					tSet.Fields("PPG2").Value = 0
					tSet.Fields("APG2").Value = 0
					tSet.Fields("RPG2").Value = 0
					tSet.Fields("BPG2").Value = 0
					tSet.Fields("SPG2").Value = 0
					tSet.Fields("FG2").Value = 0
					tSet.Fields("FT2").Value = 0
				End If
				tSet2.Close()
				
			End If
			
			If tTeam.GetDepthChart(3) > 0 Then
				tSet.Fields("PlayerID3").Value = tTeam.GetDepthChart(3)
				tSet2 = dbTemp.OpenRecordset("SELECT * FROM LastSeason WHERE PlayerID = " & PlayerList.Item(tTeam.GetDepthChart(3)).UniquePID)
				If PlayerList.Item(tTeam.GetDepthChart(3)).Experience > 1 And tSet2.EOF = False Then
					tSet.Fields("PPG3").Value = tSet2.Fields("PPG").Value
					tSet.Fields("APG3").Value = tSet2.Fields("APG").Value
					tSet.Fields("RPG3").Value = tSet2.Fields("RPG").Value
					tSet.Fields("BPG3").Value = tSet2.Fields("BPG").Value
					tSet.Fields("SPG3").Value = tSet2.Fields("SPG").Value
					tSet.Fields("FG3").Value = tSet2.Fields("FGPct").Value
					tSet.Fields("FT3").Value = tSet2.Fields("FTPct").Value
				Else
					tSet.Fields("PPG3").Value = 0
					tSet.Fields("APG3").Value = 0
					tSet.Fields("RPG3").Value = 0
					tSet.Fields("BPG3").Value = 0
					tSet.Fields("SPG3").Value = 0
					tSet.Fields("FG3").Value = 0
					tSet.Fields("FT3").Value = 0
				End If
				tSet2.Close()
				
			End If
			
			If tTeam.GetDepthChart(4) > 0 Then
				tSet.Fields("PlayerID4").Value = tTeam.GetDepthChart(4)
				tSet2 = dbTemp.OpenRecordset("SELECT * FROM LastSeason WHERE PlayerID = " & PlayerList.Item(tTeam.GetDepthChart(4)).UniquePID)
				If PlayerList.Item(tTeam.GetDepthChart(4)).Experience > 1 And tSet2.EOF = False Then
					tSet.Fields("PPG4").Value = tSet2.Fields("PPG").Value
					tSet.Fields("APG4").Value = tSet2.Fields("APG").Value
					tSet.Fields("RPG4").Value = tSet2.Fields("RPG").Value
					tSet.Fields("BPG4").Value = tSet2.Fields("BPG").Value
					tSet.Fields("SPG4").Value = tSet2.Fields("SPG").Value
					tSet.Fields("FG4").Value = tSet2.Fields("FGPct").Value
					tSet.Fields("FT4").Value = tSet2.Fields("FTPct").Value
				Else
					tSet.Fields("PPG4").Value = 0
					tSet.Fields("APG4").Value = 0
					tSet.Fields("RPG4").Value = 0
					tSet.Fields("BPG4").Value = 0
					tSet.Fields("SPG4").Value = 0
					tSet.Fields("FG4").Value = 0
					tSet.Fields("FT4").Value = 0
				End If
				tSet2.Close()
				
			End If
			
			If tTeam.GetDepthChart(5) > 0 Then
				tSet.Fields("PlayerID5").Value = tTeam.GetDepthChart(5)
				tSet2 = dbTemp.OpenRecordset("SELECT * FROM LastSeason WHERE PlayerID = " & PlayerList.Item(tTeam.GetDepthChart(5)).UniquePID)
				If PlayerList.Item(tTeam.GetDepthChart(5)).Experience > 1 And tSet2.EOF = False Then
					tSet.Fields("PPG5").Value = tSet2.Fields("PPG").Value
					tSet.Fields("APG5").Value = tSet2.Fields("APG").Value
					tSet.Fields("RPG5").Value = tSet2.Fields("RPG").Value
					tSet.Fields("BPG5").Value = tSet2.Fields("BPG").Value
					tSet.Fields("SPG5").Value = tSet2.Fields("SPG").Value
					tSet.Fields("FG5").Value = tSet2.Fields("FGPct").Value
					tSet.Fields("FT5").Value = tSet2.Fields("FTPct").Value
				Else
					tSet.Fields("PPG5").Value = 0
					tSet.Fields("APG5").Value = 0
					tSet.Fields("RPG5").Value = 0
					tSet.Fields("BPG5").Value = 0
					tSet.Fields("SPG5").Value = 0
					tSet.Fields("FG5").Value = 0
					tSet.Fields("FT5").Value = 0
				End If
				tSet2.Close()
				
			End If
			
			
			If tTeam.GetDepthChart(6) > 0 Then
				tSet.Fields("PlayerID6").Value = tTeam.GetDepthChart(6)
				tSet2 = dbTemp.OpenRecordset("SELECT * FROM LastSeason WHERE PlayerID = " & PlayerList.Item(tTeam.GetDepthChart(6)).UniquePID)
				If PlayerList.Item(tTeam.GetDepthChart(6)).Experience > 1 And tSet2.EOF = False Then
					tSet.Fields("PPG6").Value = tSet2.Fields("PPG").Value
					tSet.Fields("APG6").Value = tSet2.Fields("APG").Value
					tSet.Fields("RPG6").Value = tSet2.Fields("RPG").Value
					tSet.Fields("BPG6").Value = tSet2.Fields("BPG").Value
					tSet.Fields("SPG6").Value = tSet2.Fields("SPG").Value
					tSet.Fields("FG6").Value = tSet2.Fields("FGPct").Value
					tSet.Fields("FT6").Value = tSet2.Fields("FTPct").Value
				Else
					tSet.Fields("PPG6").Value = 0
					tSet.Fields("APG6").Value = 0
					tSet.Fields("RPG6").Value = 0
					tSet.Fields("BPG6").Value = 0
					tSet.Fields("SPG6").Value = 0
					tSet.Fields("FG6").Value = 0
					tSet.Fields("FT6").Value = 0
				End If
				tSet2.Close()
				
			End If
			
			If tTeam.GetDepthChart(7) > 0 Then
				tSet.Fields("PlayerID7").Value = tTeam.GetDepthChart(7)
				tSet2 = dbTemp.OpenRecordset("SELECT * FROM LastSeason WHERE PlayerID = " & PlayerList.Item(tTeam.GetDepthChart(7)).UniquePID)
				If PlayerList.Item(tTeam.GetDepthChart(7)).Experience > 1 And tSet2.EOF = False Then
					tSet.Fields("PPG7").Value = tSet2.Fields("PPG").Value
					tSet.Fields("APG7").Value = tSet2.Fields("APG").Value
					tSet.Fields("RPG7").Value = tSet2.Fields("RPG").Value
					tSet.Fields("BPG7").Value = tSet2.Fields("BPG").Value
					tSet.Fields("SPG7").Value = tSet2.Fields("SPG").Value
					tSet.Fields("FG7").Value = tSet2.Fields("FGPct").Value
					tSet.Fields("FT7").Value = tSet2.Fields("FTPct").Value
				Else
					tSet.Fields("PPG7").Value = 0
					tSet.Fields("APG7").Value = 0
					tSet.Fields("RPG7").Value = 0
					tSet.Fields("BPG7").Value = 0
					tSet.Fields("SPG7").Value = 0
					tSet.Fields("FG7").Value = 0
					tSet.Fields("FT7").Value = 0
				End If
				tSet2.Close()
				
			End If
			
			If tTeam.GetDepthChart(8) > 0 Then
				tSet.Fields("PlayerID8").Value = tTeam.GetDepthChart(8)
				tSet2 = dbTemp.OpenRecordset("SELECT * FROM LastSeason WHERE PlayerID = " & PlayerList.Item(tTeam.GetDepthChart(8)).UniquePID)
				If PlayerList.Item(tTeam.GetDepthChart(8)).Experience > 1 And tSet2.EOF = False Then
					tSet.Fields("PPG8").Value = tSet2.Fields("PPG").Value
					tSet.Fields("APG8").Value = tSet2.Fields("APG").Value
					tSet.Fields("RPG8").Value = tSet2.Fields("RPG").Value
					tSet.Fields("BPG8").Value = tSet2.Fields("BPG").Value
					tSet.Fields("SPG8").Value = tSet2.Fields("SPG").Value
					tSet.Fields("FG8").Value = tSet2.Fields("FGPct").Value
					tSet.Fields("FT8").Value = tSet2.Fields("FTPct").Value
				Else
					tSet.Fields("PPG8").Value = 0
					tSet.Fields("APG8").Value = 0
					tSet.Fields("RPG8").Value = 0
					tSet.Fields("BPG8").Value = 0
					tSet.Fields("SPG8").Value = 0
					tSet.Fields("FG8").Value = 0
					tSet.Fields("FT8").Value = 0
				End If
				tSet2.Close()
				
			End If
			
			If tTeam.GetDepthChart(9) > 0 Then
				tSet.Fields("PlayerID9").Value = tTeam.GetDepthChart(9)
				tSet2 = dbTemp.OpenRecordset("SELECT * FROM LastSeason WHERE PlayerID = " & PlayerList.Item(tTeam.GetDepthChart(9)).UniquePID)
				If PlayerList.Item(tTeam.GetDepthChart(9)).Experience > 1 And tSet2.EOF = False Then
					tSet.Fields("PPG9").Value = tSet2.Fields("PPG").Value
					tSet.Fields("APG9").Value = tSet2.Fields("APG").Value
					tSet.Fields("RPG9").Value = tSet2.Fields("RPG").Value
					tSet.Fields("BPG9").Value = tSet2.Fields("BPG").Value
					tSet.Fields("SPG9").Value = tSet2.Fields("SPG").Value
					tSet.Fields("FG9").Value = tSet2.Fields("FGPct").Value
					tSet.Fields("FT9").Value = tSet2.Fields("FTPct").Value
				Else
					tSet.Fields("PPG9").Value = 0
					tSet.Fields("APG9").Value = 0
					tSet.Fields("RPG9").Value = 0
					tSet.Fields("BPG9").Value = 0
					tSet.Fields("SPG9").Value = 0
					tSet.Fields("FG9").Value = 0
					tSet.Fields("FT9").Value = 0
				End If
				tSet2.Close()
				
			End If
			
			If tTeam.GetDepthChart(10) > 0 Then
				tSet.Fields("PlayerID10").Value = tTeam.GetDepthChart(10)
				tSet2 = dbTemp.OpenRecordset("SELECT * FROM LastSeason WHERE PlayerID = " & PlayerList.Item(tTeam.GetDepthChart(10)).UniquePID)
				If PlayerList.Item(tTeam.GetDepthChart(10)).Experience > 1 And tSet2.EOF = False Then
					tSet.Fields("PPG10").Value = tSet2.Fields("PPG").Value
					tSet.Fields("APG10").Value = tSet2.Fields("APG").Value
					tSet.Fields("RPG10").Value = tSet2.Fields("RPG").Value
					tSet.Fields("BPG10").Value = tSet2.Fields("BPG").Value
					tSet.Fields("SPG10").Value = tSet2.Fields("SPG").Value
					tSet.Fields("FG10").Value = tSet2.Fields("FGPct").Value
					tSet.Fields("FT10").Value = tSet2.Fields("FTPct").Value
				Else
					tSet.Fields("PPG10").Value = 0
					tSet.Fields("APG10").Value = 0
					tSet.Fields("RPG10").Value = 0
					tSet.Fields("BPG10").Value = 0
					tSet.Fields("SPG10").Value = 0
					tSet.Fields("FG10").Value = 0
					tSet.Fields("FT10").Value = 0
				End If
				tSet2.Close()
				
			End If
			
			If tTeam.GetDepthChart(11) > 0 Then
				tSet.Fields("PlayerID11").Value = tTeam.GetDepthChart(11)
				tSet2 = dbTemp.OpenRecordset("SELECT * FROM LastSeason WHERE PlayerID = " & PlayerList.Item(tTeam.GetDepthChart(11)).UniquePID)
				If PlayerList.Item(tTeam.GetDepthChart(11)).Experience > 1 And tSet2.EOF = False Then
					tSet.Fields("PPG11").Value = tSet2.Fields("PPG").Value
					tSet.Fields("APG11").Value = tSet2.Fields("APG").Value
					tSet.Fields("RPG11").Value = tSet2.Fields("RPG").Value
					tSet.Fields("BPG11").Value = tSet2.Fields("BPG").Value
					tSet.Fields("SPG11").Value = tSet2.Fields("SPG").Value
					tSet.Fields("FG11").Value = tSet2.Fields("FGPct").Value
					tSet.Fields("FT11").Value = tSet2.Fields("FTPct").Value
				Else
					tSet.Fields("PPG11").Value = 0
					tSet.Fields("APG11").Value = 0
					tSet.Fields("RPG11").Value = 0
					tSet.Fields("BPG11").Value = 0
					tSet.Fields("SPG11").Value = 0
					tSet.Fields("FG11").Value = 0
					tSet.Fields("FT11").Value = 0
				End If
				tSet2.Close()
				
			End If
			
			If tTeam.GetDepthChart(12) > 0 Then
				tSet.Fields("PlayerID12").Value = tTeam.GetDepthChart(12)
				tSet2 = dbTemp.OpenRecordset("SELECT * FROM LastSeason WHERE PlayerID = " & PlayerList.Item(tTeam.GetDepthChart(12)).UniquePID)
				If PlayerList.Item(tTeam.GetDepthChart(12)).Experience > 1 And tSet2.EOF = False Then
					tSet.Fields("PPG12").Value = tSet2.Fields("PPG").Value
					tSet.Fields("APG12").Value = tSet2.Fields("APG").Value
					tSet.Fields("RPG12").Value = tSet2.Fields("RPG").Value
					tSet.Fields("BPG12").Value = tSet2.Fields("BPG").Value
					tSet.Fields("SPG12").Value = tSet2.Fields("SPG").Value
					tSet.Fields("FG12").Value = tSet2.Fields("FGPct").Value
					tSet.Fields("FT12").Value = tSet2.Fields("FTPct").Value
				Else
					tSet.Fields("PPG12").Value = 0
					tSet.Fields("APG12").Value = 0
					tSet.Fields("RPG12").Value = 0
					tSet.Fields("BPG12").Value = 0
					tSet.Fields("SPG12").Value = 0
					tSet.Fields("FG12").Value = 0
					tSet.Fields("FT12").Value = 0
				End If
				tSet2.Close()
				
			End If
			
			tSet.Update()
			
		Next i
		tSet.Close()
		
		dbTemp.Close()
		dbSave.Close()
	End Sub
	
	''' <summary>
	''' Estimates roster strength from player Credits. The values are sorted in descending order,
	''' the top nine are weighted by position and then summed. A team with no players returns 0.
	''' </summary>
	Function PowerRankTeam(ByVal iTeam As Short) As Integer
		Dim tSal(20) As Short
		Dim PR1, i, tempVar As Short
		Dim PR2, PR3 As Integer
		
		For i = 1 To 15
			tSal(i) = 0
		Next i
		
		' tSal ends at index 20, so the roster must have at most 20 players. Entries beyond
		' NumPlayers stay 0 and add nothing.
		For i = 1 To TeamList.Item(iTeam).NumPlayers
			tSal(i) = PlayerList.Item(TeamList.Item(iTeam).GetCurrentPlayers(i)).Credits
		Next i
		
		' Bubble sort in descending order over slots 1 to 20; index 0 is not part of the sort.
		For i = 1 To 20
			For PR1 = 1 To 19
				If tSal(PR1) < tSal(PR1 + 1) Then
					tempVar = tSal(PR1)
					tSal(PR1) = tSal(PR1 + 1)
					tSal(PR1 + 1) = tempVar
				End If
			Next PR1
		Next i
		
		' Weights by sorted position: the top two are multiplied by 1.25, the next two by 1.1, the
		' fifth is unchanged, the sixth and seventh by 0.9 and the eighth and ninth by 0.75. Int
		' truncates each product. Credits of 100, 90, 80, 70, 60, 50, 40, 30 and 20 give
		' 125+112+88+77+60+45+36+22+15 = 580.
		For i = 1 To 2
			tSal(i) = Int(tSal(i) * 1.25)
		Next i
		For i = 3 To 4
			tSal(i) = Int(tSal(i) * 1.1)
		Next i
		For i = 6 To 7
			tSal(i) = Int(tSal(i) * 0.9)
		Next i
		For i = 8 To 9
			tSal(i) = Int(tSal(i) * 0.75)
		Next i
		
		' The result is a plain sum, so a larger value means a stronger roster, and the callers
		' sort in descending order on it.
		PR2 = 0
		For i = 1 To 9
			PR2 = PR2 + tSal(i)
		Next i
		PowerRankTeam = PR2
	End Function
End Module
