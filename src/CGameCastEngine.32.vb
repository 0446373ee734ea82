' Holds the per-game records the game cast engine keeps for teams, the clock, players, referees,
' box-score stats, the play in progress and coaches, plus small helpers that read them. Several
' private properties forward bare names such as Possession, PlayerWithBall and PlayStage to fields
' of GameClock and CurrentPlay, so code elsewhere in the class can read and write that shared
' state without qualifying it. GetLeftCord and GetTopCord turn a half, a spot number from 1 to 16,
' a team and a possession value into a halved left or top coordinate taken from fixed tables.
' Three of the four yes/no checks find a player by PlayerID in rosterPlayers and judge foul
' trouble, fatigue or position eligibility; IsInGameAlready instead scans five SubLineup slots.
' Each structure with array fields has an Initialize method that must run before those arrays are
' indexed.
Option Strict Off
Option Explicit On
Partial Public Class CGameCastEngine

#Region "Private Structures"
	
	''' <summary>
	''' One team's setup and running figures for a game: identity, roster size, coaching options,
	''' depth chart, play lists, colours, and matchup and play-by-play summary counts. Its array
	''' fields are Nothing until Initialize runs, because declaring an array field in a structure
	''' gives it no storage.
	''' </summary>
	Private Structure TeamData
		'####################################################
		'# This contains data relevant to each game for a   #
		'# given team                                       #
		'# Total Dimensions: * changes with each game        #
		'####################################################
		Dim TeamID As Short
		Dim Rank As Short
		Dim SchoolName As String
		Dim MascotName As String
		Dim TeamAbbrev As String
		Dim Arena As String
		Dim Capacity As Long
		Dim Facilities As Short
		Dim TeamWins As Short
		Dim TeamLosses As Short
		Dim NumPlayers As Short
		Dim GameBonus As Short
		Dim IntFoul As Short
		Dim ShootThrees As Short
		Dim LastShot As Short
		Dim TwoForOne As Short
		Dim PlayerCalled() As Short
		Dim PlayCalled As Short
		Dim NumPlays As Short
		Dim PlayIDs() As Short
		Dim PlaybookUse() As Short
		Dim MotivatesUsed() As Short
		Dim Depth_C1 As Short
		Dim Depth_PF1 As Short
		Dim Depth_SF1 As Short
		Dim Depth_SG1 As Short
		Dim Depth_PG1 As Short
		Dim Depth_Bench() As Short
		Dim PressOpt As Short
		Dim TransOff As Short
		Dim NormalOff As Short
		
		Dim OffensiveSets() As Short
		Dim DefensiveSets() As Short
		
		Dim OffFocus As Short
		Dim OffPace As Short
		Dim LastDefense As Short
		Dim PrimeColor As String
		Dim SecondColor As String
		Dim LogoPath As String
		Dim JerseyPath As String
		Dim NumberColor As String
		
		Dim SubMatrix(,) As Short
		
		'######################## MATCHUP DATA #####################
		Dim TeamDefense As Short
		Dim TeamOffense As Short
		'#################### END OF MATCHUP DATA ##################

		'##################  PBP SUMMARY DATA  #####################
		Dim PointsInPaint As Short
		Dim SecondChancePoints As Short
		Dim FastBreakPoints As Short
		Dim BiggestLead As Short
		'################  END OF PBP SUMMARY DATA ################
		
		Public Sub Initialize()  'this call is to initialize our arrays
			
			' ReDim gives upper bounds on zero-based arrays, so PlayerCalled gets 3 slots (0 to
			' 2), the lists bounded at 10 get 11 slots, and SubMatrix gets 6 by 23. Calling
			' Initialize again discards whatever the arrays held.
			ReDim PlayerCalled(2)
			ReDim PlayIDs(10)
			ReDim PlaybookUse(10)
			ReDim MotivatesUsed(3)
			ReDim Depth_Bench(10)
			ReDim OffensiveSets(10)
			ReDim DefensiveSets(10)
			ReDim SubMatrix(5, 22)
			
		End Sub
	End Structure
	
	''' <summary>
	''' Shared game-state record: game and shot clocks, scores and team fouls, timeouts, bonus
	''' flags, ball ownership and location, flags for the current moment, and court location arrays.
	''' The forwarding properties further down read fields with these names from GameClock.
	''' </summary>
	Private Structure game_clock
		'####################################################
		'# This holds data for the game clock               #
		'# Total Dimensions: * changes with each game       #
		'####################################################
		Dim Half As Short
		Dim Minutes As Short
		Dim Seconds As Short
		Dim HSeconds As Short
		Dim ShotClock As Short
		Dim SecondsOff As Short
		Dim ScoreHome As Short
		Dim ScoreAway As Short
		Dim TeamFoulsHome As Short
		Dim TeamFoulsAway As Short
		Dim HomeFullTimeOuts As Short
		Dim Home30sTimeOuts As Short
		Dim AwayFullTimeOuts As Short
		Dim Away30sTimeOuts As Short
		Dim MediaTimeOut As Boolean
		Dim PossessionArrow As Short
		Dim BonusHome As Boolean
		Dim BonusAway As Boolean
		Dim Momentum As Short
		Dim HomeScore() As Short
		Dim VisitorScore() As Short
		Dim Possession As Short
		Dim Defenders As Short
		Dim BallPosition As Short
		Dim PlayerWithBall As Short
		Dim PotentialAssistBy As Short
		Dim BasketScored As Boolean
		Dim IsEndOfGame As Boolean
		Dim IsStartOfGame As Boolean
		Dim IsInbounds As Boolean
		Dim IsDeadball As Boolean
		Dim IsTimeout As Boolean
		Dim IsNewPossession As Boolean
		Dim FoulOnPlay As Boolean
		Dim EndGameCalled As Boolean
		Dim TimeOffClock As Short
		Dim OffenseLocation() As Short
		Dim DefenseLocation() As Short
		Dim DefenseLocation2() As Short
		Dim HomeTech As Boolean
		Dim VisitorTech As Boolean
		Dim FastSim As Boolean
		Dim LeadChanges As Short
		Dim Ties As Short
		
		''' <summary>
		''' HomeScore and VisitorScore get 16 slots (0 to 15), and the three location arrays get 17
		''' slots (0 to 16). All of them stay Nothing until this runs.
		''' </summary>
		Public Sub Initialize()
			ReDim HomeScore(15)
			ReDim VisitorScore(15)
			ReDim OffenseLocation(16)
			ReDim DefenseLocation(16)
			ReDim DefenseLocation2(16)
		End Sub
		
	End Structure
	
	''' <summary>
	''' One player's identity, body data, ratings, energy, injury and eligibility state for the
	''' game. Position and the five Depth flags decide CanPlayPosition. Rating_CurrentEnergy
	''' measured against SubOut decides IsPlayerTired.
	''' </summary>
	Private Structure PlayerData
		'####################################################
		'# This contains data relevant to each player for   #
		'# the given game                                   #
		'# Total Dimensions: * changes with each game       #
		'####################################################
		Dim PlayerID As Short
		Dim PlayerName As String
		Dim FirstName As String
		Dim LastName As String
		Dim Experience As Short
		Dim Position As Short
		Dim JerseyNumber As Short
		Dim DisplayHeight As String
		Dim Height As Short
		Dim Weight As Short
		Dim Consistency As Short
		Dim Durability As Short
		Dim Rating_PrefDunk As Short
		Dim Rating_PrefPost As Short
		Dim Rating_PrefDrive As Short
		Dim Rating_PrefJumper As Short
		Dim Rating_PrefPerim As Short
		Dim Rating_FGD As Short
		Dim Rating_FGI As Short
		Dim Rating_FGJ As Short
		Dim Rating_FT As Short
		Dim Rating_3PT As Short
		Dim Rating_Scoring As Short
		Dim Rating_Passing As Short
		Dim Rating_Handling As Short
		Dim Rating_OReb As Short
		Dim Rating_DReb As Short
		Dim Rating_Block As Short
		Dim Rating_Steal As Short
		Dim Rating_Defender As Short
		Dim Rating_Discipline As Short
		Dim Rating_DrawFoul As Short
		Dim Rating_Endurance As Short
		Dim Rating_IQ As Short
		Dim Rating_Athletic As Short
		Dim Rating_CurrentEnergy As Double
		Dim Rating_MaxHealth As Short
		Dim Rating_OffenseAware() As Short
		Dim Rating_DefenseAware() As Short
		Dim SubOut As Short
		Dim InjuryID As Short
		Dim DayInjured As Short
		Dim Today As Short
		Dim TimeInjured As Short
		Dim TotalInjury As Short
		Dim IsOutOfGame As Boolean
		Dim Ejected As Boolean
		Dim bBestOption As Boolean
		Dim DepthPG As Boolean
		Dim DepthSG As Boolean
		Dim DepthSF As Boolean
		Dim DepthPF As Boolean
		Dim DepthC As Boolean
		Dim Photo As String
		Dim DefendedBy As Short
		Dim Doubled As Short
		
		''' <summary>
		''' Both awareness arrays get 11 slots (0 to 10) and stay Nothing until this runs.
		''' </summary>
		Public Sub Initialize()  'this call is to initialize our arrays
			ReDim Rating_OffenseAware(10)
			ReDim Rating_DefenseAware(10)
		End Sub
	End Structure
	
	''' <summary>
	''' Per-referee figures for the game. It has no array fields, so it needs no Initialize.
	''' </summary>
	Private Structure RefereeData
		'####################################################
		'# This contains data relevant to each ref for the  #
		'# game                                             #
		'####################################################
		Dim RefID As Short
		Dim RefName As String
		Dim HomeFavor As Short
		Dim VisitorFavor As Short
		Dim Tolerance As Short
		Dim FoulRate As Short
		Dim HomeTimesWorked As Short
		Dim VisitorTimesWorked As Short
		Dim HomeTechs As Short
		Dim VisitorTechs As Short
	End Structure
	
	''' <summary>
	''' Box-score counters for one player in one game. IsInFoulTrouble reads Fouls from
	''' rosterPlayerStats at the same team and roster index as the matching rosterPlayers entry, so
	''' the two tables must stay aligned by index.
	''' </summary>
	Private Structure PlayerStats
		'####################################################
		'# This contains data relevant to each player that  #
		'# played in the game                               #
		'# Total Dimensions: dynamic based on team          #
		'####################################################
		Dim PlayerID As Long
		Dim PlayerName As String
		Dim SeasonID As Short
		Dim GamesPlayedIn As Short
		Dim GamesStarted As Short
		Dim StartingPosition As Short
		Dim SecondsPlayed As Short
		Dim FGA As Short
		Dim FGM As Short
		Dim FTA As Short
		Dim FTM As Short
		Dim FGA3 As Short
		Dim FGM3 As Short
		Dim Points As Short
		Dim Fouls As Short
		Dim Assists As Short
		Dim ORebs As Short
		Dim DRebs As Short
		Dim Steals As Short
		Dim Blocks As Short
		Dim Turnovers As Short
		Dim FGIA As Short
		Dim FGIM As Short
		Dim FGJA As Short
		Dim FGJM As Short
		Dim Touches As Short
		Dim OnFloor As Short
		Dim OffFloor As Short
		Dim DrivesFaced As Short
		Dim DrivesStopped As Short
		Dim ShotsFaced As Short
		Dim PointsAllowed As Short
		Dim TOForced As Short
		Dim Charges As Short
		Dim Techs As Short
		
	End Structure
	
	''' <summary>
	''' State of the play in progress, kept in the single CurrentPlay field. PlayStage, PlayVersion,
	''' OffenseSet, DefenseSet and MadeRightPass can also be reached through the bare-named
	''' properties below.
	''' </summary>
	Private Structure PlayData
		'##################################################
		'# This stores what is happening on the court on #
		'# the current play                               #
		'# Total Dimensions: * changes with each game       #
		'####################################################
		Dim DefenseSet As Short
		Dim DefensePressure As Short
		Dim OffensePace As Short
		Dim OffenseSet As Short
		
		Dim SpecificPlay As Boolean
		Dim MatchedPlay As Boolean
		Dim PlayStage As Short
		Dim PlayVersion As Short
		Dim PressStage As Short
		
		Dim PlayerDecision As String
		Dim DesiredLocation As String
		Dim PlayResult As String
		Dim PassTarget As Short
		
		Dim IsShootingFoul As Boolean
		Dim FoulShotsLeft As Short
		Dim PassesNeeded As Short
		Dim PlayFlag As String
		
		' These Variables are for managing the Play Description box
		Dim NewPlayStarted As Boolean
		Dim PassedOffDrive As Boolean
		Dim PassedOffDouble As Boolean
		Dim MadeRightPass As Boolean
		Dim SecondChance As Boolean
		
	End Structure
	
	''' <summary>
	''' Coach figures for one team, tied to it by TeamID. It holds plain fields only and needs no
	''' Initialize.
	''' </summary>
	Private Structure CoachData
		'####################################################
		'# This stores the coaches the ruin your players    #
		'# Total Dimensions: * 2 (eventually)               #
		'####################################################
		
		Dim TeamID As Short
		Dim CoachName As String
		Dim OffSkill As Short
		Dim DefSkill As Short
		Dim Temper As Short
		Dim CoachPhoto As String
		Dim DefIntensity As Short
		Dim CrashDefReb As Short
		Dim CrashOffReb As Short
	End Structure
#End Region

#Region "Private Data Members"
	''' <summary>
	''' PlayData is a structure held in a field, so the forwarding properties below write straight
	''' into this record and not into a copy.
	''' </summary>
	Private CurrentPlay As PlayData
	Private Referee As RefereeData
	Private gblFNBPlayerSelection As Boolean
	
	''' <summary>
	''' Names the two possession values. Home is 0 and Away is 1, which matches the coordinate
	''' functions, where the non-zero branch carries the comment about the arrow pointing to
	''' visitors.
	''' </summary>
	Private Enum PossessionArrow
		Home = 0
		Away = 1
	End Enum
	Private Enum CURRENT_POSITION
		OFFENSIVE_TEAM = 1
	End Enum
	
	' Setup_Offense_Defense_Locations and GetPassOption name the clock and play fields bare.
	Private Property Possession() As Short
		Get
			' Reads and writes go straight to GameClock.Possession with no range check, so any
			' Short can be stored. PlayerWithBall and BallPosition below forward in the same way.
			Possession = GameClock.Possession
		End Get
		Set(ByVal Value As Short)
			GameClock.Possession = Value
		End Set
	End Property
	Private Property PlayerWithBall() As Short
		Get
			PlayerWithBall = GameClock.PlayerWithBall
		End Get
		Set(ByVal Value As Short)
			GameClock.PlayerWithBall = Value
		End Set
	End Property
	Private Property BallPosition() As Short
		Get
			BallPosition = GameClock.BallPosition
		End Get
		Set(ByVal Value As Short)
			GameClock.BallPosition = Value
		End Set
	End Property
	''' <summary>
	''' Returns GameClock's array object itself. ReadOnly only stops callers from replacing the
	''' array; element writes made through this property change GameClock's data. The two
	''' DefenseLocation properties behave the same way.
	''' </summary>
	Private ReadOnly Property OffenseLocation() As Short()
		Get
			OffenseLocation = GameClock.OffenseLocation
		End Get
	End Property
	Private ReadOnly Property DefenseLocation() As Short()
		Get
			DefenseLocation = GameClock.DefenseLocation
		End Get
	End Property
	Private ReadOnly Property DefenseLocation2() As Short()
		Get
			DefenseLocation2 = GameClock.DefenseLocation2
		End Get
	End Property
	''' <summary>
	''' This property and the four after it forward to CurrentPlay fields in the same way the ones
	''' above forward to GameClock.
	''' </summary>
	Private Property PlayStage() As Short
		Get
			PlayStage = CurrentPlay.PlayStage
		End Get
		Set(ByVal Value As Short)
			CurrentPlay.PlayStage = Value
		End Set
	End Property
	Private Property PlayVersion() As Short
		Get
			PlayVersion = CurrentPlay.PlayVersion
		End Get
		Set(ByVal Value As Short)
			CurrentPlay.PlayVersion = Value
		End Set
	End Property
	Private Property OffenseSet() As Short
		Get
			OffenseSet = CurrentPlay.OffenseSet
		End Get
		Set(ByVal Value As Short)
			CurrentPlay.OffenseSet = Value
		End Set
	End Property
	Private Property DefenseSet() As Short
		Get
			DefenseSet = CurrentPlay.DefenseSet
		End Get
		Set(ByVal Value As Short)
			CurrentPlay.DefenseSet = Value
		End Set
	End Property
	Private Property MadeRightPass() As Boolean
		Get
			MadeRightPass = CurrentPlay.MadeRightPass
		End Get
		Set(ByVal Value As Boolean)
			CurrentPlay.MadeRightPass = Value
		End Set
	End Property
#End Region


	''' <summary>
	''' Looks up the left coordinate for a spot from 1 to 16 in one of four fixed tables, then
	''' halves it and rounds down with Int. In the first half, team 0 uses the first table when
	''' Possession is 0 and the second otherwise; any other team uses the third when Possession is 1
	''' and the fourth otherwise. In any other half the choice flips: team 1 takes the first two
	''' tables and every other team the last two. Inside this method the parameter Possession hides
	''' the class property of the same name.
	''' </summary>
	Public Function GetLeftCord(ByRef Half As Short, ByRef spot As Short, ByRef Team As Short, ByRef Possession As Short) As Object
		'##################################################
		'# This should spit out the left coordinate of the#
		'# point indicated                                #
		'##################################################
		
		Dim ReturnableValue As Object
		
		' Stays 0 when spot matches no case, so a spot outside 1 to 16 returns 0 rather than
		' raising an error.
		ReturnableValue = 0
		
		'place them into one of the 16 positions
		If Half = 1 Then
			' Only Team 0 takes this branch. Every other Team value, not just 1, goes to the Else
			' below.
			If Team = 0 Then
				If Possession = 0 Then
					Select Case spot
						
						Case 1
							ReturnableValue = 630
						Case 2
							ReturnableValue = 672
						Case 3
							ReturnableValue = 669
						Case 4
							ReturnableValue = 860
						Case 5
							ReturnableValue = 844
						Case 6
							ReturnableValue = 786
						Case 7
							ReturnableValue = 776
						Case 8
							ReturnableValue = 898
						Case 9
							ReturnableValue = 892
						Case 10
							ReturnableValue = 750
						Case 11
							ReturnableValue = 754
						Case 12
							ReturnableValue = 864
						Case 13
							ReturnableValue = 860
						Case 14
							ReturnableValue = 736
						Case 15
							ReturnableValue = 813
						Case 16
							ReturnableValue = 884
					End Select
					
				Else 'Arrow is pointing to visitors
					Select Case spot
						Case 1
							ReturnableValue = 339
						Case 2
							ReturnableValue = 293
						Case 3
							ReturnableValue = 301
						Case 4
							ReturnableValue = 133
						Case 5
							ReturnableValue = 163
						Case 6
							ReturnableValue = 183
						Case 7
							ReturnableValue = 197
						Case 8
							ReturnableValue = 97
						Case 9
							ReturnableValue = 107
						Case 10
							ReturnableValue = 221
						Case 11
							ReturnableValue = 217
						Case 12
							ReturnableValue = 115
						Case 13
							ReturnableValue = 115
						Case 14
							ReturnableValue = 233
						Case 15
							ReturnableValue = 157
						Case 16
							ReturnableValue = 89
					End Select
				End If
				
			Else
				' First half with a non-zero Team: Possession 1 picks the third table, and any
				' other value picks the fourth.
				If Possession = 1 Then
					Select Case spot
						Case 1
							ReturnableValue = 369
						Case 2
							ReturnableValue = 327
						Case 3
							ReturnableValue = 330
						Case 4
							ReturnableValue = 139
						Case 5
							ReturnableValue = 155
						Case 6
							ReturnableValue = 213
						Case 7
							ReturnableValue = 223
						Case 8
							ReturnableValue = 101
						Case 9
							ReturnableValue = 107
						Case 10
							ReturnableValue = 249
						Case 11
							ReturnableValue = 245
						Case 12
							ReturnableValue = 135
						Case 13
							ReturnableValue = 139
						Case 14
							ReturnableValue = 263
						Case 15
							ReturnableValue = 186
						Case 16
							ReturnableValue = 115
					End Select
				Else 'Arrow is pointing to Home team
					Select Case spot
						Case 1
							ReturnableValue = 660
						Case 2
							ReturnableValue = 706
						Case 3
							ReturnableValue = 698
						Case 4
							ReturnableValue = 866
						Case 5
							ReturnableValue = 836
						Case 6
							ReturnableValue = 816
						Case 7
							ReturnableValue = 802
						Case 8
							ReturnableValue = 902
						Case 9
							ReturnableValue = 892
						Case 10
							ReturnableValue = 778
						Case 11
							ReturnableValue = 782
						Case 12
							ReturnableValue = 884
						Case 13
							ReturnableValue = 884
						Case 14
							ReturnableValue = 766
						Case 15
							ReturnableValue = 842
						Case 16
							ReturnableValue = 910
					End Select
				End If
				
			End If
		ElseIf Team = 1 Then
			' Second half with Team 1: the first two tables, which team 0 used in the first half,
			' now serve team 1, chosen on Possession being 1.
			If Possession = 1 Then
				Select Case spot
					Case 1
						ReturnableValue = 630
					Case 2
						ReturnableValue = 672
					Case 3
						ReturnableValue = 669
					Case 4
						ReturnableValue = 860
					Case 5
						ReturnableValue = 844
					Case 6
						ReturnableValue = 786
					Case 7
						ReturnableValue = 776
					Case 8
						ReturnableValue = 898
					Case 9
						ReturnableValue = 892
					Case 10
						ReturnableValue = 750
					Case 11
						ReturnableValue = 754
					Case 12
						ReturnableValue = 864
					Case 13
						ReturnableValue = 860
					Case 14
						ReturnableValue = 736
					Case 15
						ReturnableValue = 813
					Case 16
						ReturnableValue = 884
				End Select
				
			Else 'Arrow is pointing to Visitor
				Select Case spot
					Case 1
						ReturnableValue = 339
					Case 2
						ReturnableValue = 293
					Case 3
						ReturnableValue = 301
					Case 4
						ReturnableValue = 133
					Case 5
						ReturnableValue = 163
					Case 6
						ReturnableValue = 183
					Case 7
						ReturnableValue = 197
					Case 8
						ReturnableValue = 97
					Case 9
						ReturnableValue = 107
					Case 10
						ReturnableValue = 221
					Case 11
						ReturnableValue = 217
					Case 12
						ReturnableValue = 115
					Case 13
						ReturnableValue = 115
					Case 14
						ReturnableValue = 233
					Case 15
						ReturnableValue = 157
					Case 16
						ReturnableValue = 89
				End Select
			End If
			
		Else
			' Second half with any Team other than 1, including 0: the third and fourth tables,
			' with Possession 0 picking the third.
			If Possession = 0 Then
				Select Case spot
					Case 1
						ReturnableValue = 369
					Case 2
						ReturnableValue = 327
					Case 3
						ReturnableValue = 330
					Case 4
						ReturnableValue = 139
					Case 5
						ReturnableValue = 155
					Case 6
						ReturnableValue = 213
					Case 7
						ReturnableValue = 223
					Case 8
						ReturnableValue = 101
					Case 9
						ReturnableValue = 107
					Case 10
						ReturnableValue = 249
					Case 11
						ReturnableValue = 245
					Case 12
						ReturnableValue = 135
					Case 13
						ReturnableValue = 139
					Case 14
						ReturnableValue = 263
					Case 15
						ReturnableValue = 186
					Case 16
						ReturnableValue = 115
				End Select
			Else
				Select Case spot
					Case 1
						ReturnableValue = 660
					Case 2
						ReturnableValue = 706
					Case 3
						ReturnableValue = 698
					Case 4
						ReturnableValue = 866
					Case 5
						ReturnableValue = 836
					Case 6
						ReturnableValue = 816
					Case 7
						ReturnableValue = 802
					Case 8
						ReturnableValue = 902
					Case 9
						ReturnableValue = 892
					Case 10
						ReturnableValue = 778
					Case 11
						ReturnableValue = 782
					Case 12
						ReturnableValue = 884
					Case 13
						ReturnableValue = 884
					Case 14
						ReturnableValue = 766
					Case 15
						ReturnableValue = 842
					Case 16
						ReturnableValue = 910
				End Select
			End If
			
		End If
		' Int drops the fraction of the late-bound division. Spot 3 in the first table gives 669 /
		' 2 = 334.5, returned as 334, and spot 1 gives 630 / 2 = 315. The result comes back as a
		' Double boxed in Object.
		ReturnableValue = Int(ReturnableValue / 2)
		Return ReturnableValue
		
	End Function

	''' <summary>
	''' Uses the same branch structure and table choice as GetLeftCord but returns the top
	''' coordinate, so the two calls with equal arguments give one point. Spots 14 and 16 hold 302
	''' in all four tables, so they come out as 151 whatever the half, team or possession.
	''' </summary>
	Public Function GetTopCord(ByRef Half As Short, ByRef spot As Short, ByRef Team As Short, ByRef Possession As Short) As Object
		'##################################################
		'# This should spit out the top coordinate of the #
		'# point indicated                                #
		'##################################################
		
		Dim ReturnableValue As Object
		
		ReturnableValue = 0
		
		' The nesting matches GetLeftCord exactly. A change to the table choice there must be
		' copied here, or the two coordinates stop describing the same point.
		If Half = 1 Then
			If Team = 0 Then
				If Possession = 0 Then
					Select Case spot
						Case 1
							ReturnableValue = 292
						Case 2
							ReturnableValue = 476
						Case 3
							ReturnableValue = 128
						Case 4
							ReturnableValue = 536
						Case 5
							ReturnableValue = 62
						Case 6
							ReturnableValue = 452
						Case 7
							ReturnableValue = 140
						Case 8
							ReturnableValue = 454
						Case 9
							ReturnableValue = 134
						Case 10
							ReturnableValue = 372
						Case 11
							ReturnableValue = 216
						Case 12
							ReturnableValue = 390
						Case 13
							ReturnableValue = 200
						Case 14
							ReturnableValue = 302
						Case 15
							ReturnableValue = 300
						Case 16
							ReturnableValue = 302
					End Select
				Else 'Arrow is pointing to visitors
					Select Case spot
						Case 1
							ReturnableValue = 304
						Case 2
							ReturnableValue = 148
						Case 3
							ReturnableValue = 454
						Case 4
							ReturnableValue = 106
						Case 5
							ReturnableValue = 504
						Case 6
							ReturnableValue = 170
						Case 7
							ReturnableValue = 442
						Case 8
							ReturnableValue = 190
						Case 9
							ReturnableValue = 434
						Case 10
							ReturnableValue = 238
						Case 11
							ReturnableValue = 378
						Case 12
							ReturnableValue = 236
						Case 13
							ReturnableValue = 382
						Case 14
							ReturnableValue = 302
						Case 15
							ReturnableValue = 306
						Case 16
							ReturnableValue = 302
					End Select
				End If
			Else
				If Possession = 1 Then
					Select Case spot
						Case 1
							ReturnableValue = 312
						Case 2
							ReturnableValue = 128
						Case 3
							ReturnableValue = 476
						Case 4
							ReturnableValue = 68
						Case 5
							ReturnableValue = 542
						Case 6
							ReturnableValue = 152
						Case 7
							ReturnableValue = 464
						Case 8
							ReturnableValue = 150
						Case 9
							ReturnableValue = 470
						Case 10
							ReturnableValue = 232
						Case 11
							ReturnableValue = 388
						Case 12
							ReturnableValue = 214
						Case 13
							ReturnableValue = 404
						Case 14
							ReturnableValue = 302
						Case 15
							ReturnableValue = 304
						Case 16
							ReturnableValue = 302
					End Select
				Else 'Arrow is pointing to Home team
					Select Case spot
						Case 1
							ReturnableValue = 300
						Case 2
							ReturnableValue = 456
						Case 3
							ReturnableValue = 150
						Case 4
							ReturnableValue = 498
						Case 5
							ReturnableValue = 100
						Case 6
							ReturnableValue = 434
						Case 7
							ReturnableValue = 162
						Case 8
							ReturnableValue = 414
						Case 9
							ReturnableValue = 170
						Case 10
							ReturnableValue = 366
						Case 11
							ReturnableValue = 226
						Case 12
							ReturnableValue = 368
						Case 13
							ReturnableValue = 222
						Case 14
							ReturnableValue = 302
						Case 15
							ReturnableValue = 298
						Case 16
							ReturnableValue = 302
					End Select
				End If
			End If
		ElseIf Team = 1 Then
			If Possession = 1 Then
				Select Case spot
					Case 1
						ReturnableValue = 292
					Case 2
						ReturnableValue = 476
					Case 3
						ReturnableValue = 128
					Case 4
						ReturnableValue = 536
					Case 5
						ReturnableValue = 62
					Case 6
						ReturnableValue = 452
					Case 7
						ReturnableValue = 140
					Case 8
						ReturnableValue = 454
					Case 9
						ReturnableValue = 134
					Case 10
						ReturnableValue = 372
					Case 11
						ReturnableValue = 216
					Case 12
						ReturnableValue = 390
					Case 13
						ReturnableValue = 200
					Case 14
						ReturnableValue = 302
					Case 15
						ReturnableValue = 300
					Case 16
						ReturnableValue = 302
				End Select
			Else 'Arrow is pointing to Visitor
				Select Case spot
					Case 1
						ReturnableValue = 304
					Case 2
						ReturnableValue = 148
					Case 3
						ReturnableValue = 454
					Case 4
						ReturnableValue = 106
					Case 5
						ReturnableValue = 504
					Case 6
						ReturnableValue = 170
					Case 7
						ReturnableValue = 442
					Case 8
						ReturnableValue = 190
					Case 9
						ReturnableValue = 434
					Case 10
						ReturnableValue = 238
					Case 11
						ReturnableValue = 378
					Case 12
						ReturnableValue = 236
					Case 13
						ReturnableValue = 382
					Case 14
						ReturnableValue = 302
					Case 15
						ReturnableValue = 306
					Case 16
						ReturnableValue = 302
				End Select
			End If
			
		Else
			If Possession = 0 Then
				Select Case spot
					Case 1
						ReturnableValue = 312
					Case 2
						ReturnableValue = 128
					Case 3
						ReturnableValue = 476
					Case 4
						ReturnableValue = 68
					Case 5
						ReturnableValue = 542
					Case 6
						ReturnableValue = 152
					Case 7
						ReturnableValue = 464
					Case 8
						ReturnableValue = 150
					Case 9
						ReturnableValue = 470
					Case 10
						ReturnableValue = 232
					Case 11
						ReturnableValue = 388
					Case 12
						ReturnableValue = 214
					Case 13
						ReturnableValue = 404
					Case 14
						ReturnableValue = 302
					Case 15
						ReturnableValue = 304
					Case 16
						ReturnableValue = 302
				End Select
			Else
				Select Case spot
					Case 1
						ReturnableValue = 300
					Case 2
						ReturnableValue = 456
					Case 3
						ReturnableValue = 150
					Case 4
						ReturnableValue = 498
					Case 5
						ReturnableValue = 100
					Case 6
						ReturnableValue = 434
					Case 7
						ReturnableValue = 162
					Case 8
						ReturnableValue = 414
					Case 9
						ReturnableValue = 170
					Case 10
						ReturnableValue = 366
					Case 11
						ReturnableValue = 226
					Case 12
						ReturnableValue = 368
					Case 13
						ReturnableValue = 222
					Case 14
						ReturnableValue = 302
					Case 15
						ReturnableValue = 298
					Case 16
						ReturnableValue = 302
				End Select
			End If
		End If
		' Halved and rounded down in the same way as the left coordinate. For example, spot 5 in
		' the first table is 62, which gives 31.
		ReturnableValue = Int(ReturnableValue / 2)
		Return ReturnableValue
	End Function

	''' <summary>
	''' True when intPlayer equals any of SubLineup(intTeam, 1) to SubLineup(intTeam, 5). Only those
	''' five slots are compared, and the loop keeps running after a match without changing the
	''' result.
	''' </summary>
	Public Function IsInGameAlready(ByVal intTeam As Short, ByVal intPlayer As Short) As Boolean
		Dim intCounter As Short
		
		IsInGameAlready = False
		
		For intCounter = 1 To 5
			If intPlayer = SubLineup(intTeam, intCounter) Then IsInGameAlready = True
		Next intCounter
		
	End Function

	''' <summary>
	''' Finds the player by PlayerID among roster entries 1 to NumPlayers and takes the foul count
	''' from rosterPlayerStats at the same index. If several entries match, the last one wins. A
	''' player who is not found keeps the starting count of 0, which reaches no threshold, so the
	''' result is False.
	''' </summary>
	Public Function IsInFoulTrouble(ByVal intTeam As Short, ByVal intPlayer As Short) As Boolean
		Dim intFouls As Short
		Dim intCounter As Short
		
		IsInFoulTrouble = False
		
		For intCounter = 1 To teams(intTeam).NumPlayers
			If rosterPlayers(intTeam, intCounter).PlayerID = intPlayer Then
				intFouls = rosterPlayerStats(intTeam, intCounter).Fouls
				' Being out of the game for any reason counts as 5 fouls, so the first branch
				' below returns True for such a player.
				If rosterPlayers(intTeam, intCounter).IsOutOfGame Then intFouls = 5
			End If
		Next intCounter
		
		' Only a count of exactly 5 takes this branch. Otherwise the first clock window that
		' matches sets the foul limit.
		If intFouls = 5 Then
			IsInFoulTrouble = True
		ElseIf GameClock.Half = 1 And (GameClock.Minutes > 6 Or GameClock.Minutes <= 1) Then 
			If intFouls >= 2 Then IsInFoulTrouble = True
		ElseIf GameClock.Half = 1 And GameClock.Minutes <= 6 Then 
			If intFouls >= 3 Then IsInFoulTrouble = True
		ElseIf GameClock.Half = 2 And GameClock.Minutes > 14 Then 
			If intFouls >= 3 Then IsInFoulTrouble = True
		ElseIf GameClock.Half = 2 And GameClock.Minutes > 5 Then 
			If intFouls >= 4 Then IsInFoulTrouble = True
		End If
		
	End Function

	''' <summary>
	''' Finds the player by PlayerID and returns True when current energy is at or below that
	''' player's own SubOut threshold. For example, energy 39.5 against SubOut 40 is tired, but 40.5
	''' is not. An unknown PlayerID leaves the result False.
	''' </summary>
	Public Function IsPlayerTired(ByVal intTeam As Short, ByVal intPlayer As Short) As Boolean
		Dim intCounter As Short
		IsPlayerTired = False
		
		For intCounter = 1 To teams(intTeam).NumPlayers
			If rosterPlayers(intTeam, intCounter).PlayerID = intPlayer Then
				If rosterPlayers(intTeam, intCounter).Rating_CurrentEnergy <= rosterPlayers(intTeam, intCounter).SubOut Then IsPlayerTired = True
			End If
		Next intCounter
		
	End Function

	''' <summary>
	''' True when the player's Position equals intPositionNeeded, or when the depth flag for that
	''' slot is set, with 1 to 5 mapped to DepthPG, DepthSG, DepthSF, DepthPF and DepthC. For
	''' example, a player with Position 2 and DepthSF set passes for 3 but not for 4. A needed
	''' position outside 1 to 5 can only match Position itself, and an unknown PlayerID gives False.
	''' </summary>
	Public Function CanPlayPosition(ByVal intTeam As Short, ByVal intPlayer As Short, ByVal intPositionNeeded As Short) As Boolean
		Dim intCounter As Short
		
		CanPlayPosition = False
		
		For intCounter = 1 To teams(intTeam).NumPlayers
			If rosterPlayers(intTeam, intCounter).PlayerID = intPlayer Then
				If rosterPlayers(intTeam, intCounter).Position = intPositionNeeded Then
					CanPlayPosition = True
				ElseIf rosterPlayers(intTeam, intCounter).DepthPG And intPositionNeeded = 1 Then 
					CanPlayPosition = True
				ElseIf rosterPlayers(intTeam, intCounter).DepthSG And intPositionNeeded = 2 Then 
					CanPlayPosition = True
				ElseIf rosterPlayers(intTeam, intCounter).DepthSF And intPositionNeeded = 3 Then 
					CanPlayPosition = True
				ElseIf rosterPlayers(intTeam, intCounter).DepthPF And intPositionNeeded = 4 Then 
					CanPlayPosition = True
				ElseIf rosterPlayers(intTeam, intCounter).DepthC And intPositionNeeded = 5 Then 
					CanPlayPosition = True
				End If
			End If
		Next intCounter
		
	End Function

End Class
