' Simulates a fast break on the CSimEngine game state. FastBreak picks the defender who stays
' back, maybe passes ahead to a teammate, rebuilds the court location arrays with the ball at
' location 16, and sets PlayFlag to "FastBreakShot". FastBreakShot then resolves an offensive
' foul, a shooting foul, a make, a miss or a block; it updates box-score and plus/minus stats and
' the score, and sets the next PlayFlag. Both read and write the shared GameStatus, CurrentPlay,
' OnCourtStats, FastBreakDefender and HelpNeeded. FastBreakShot uses FastBreakDefender and
' PotentialAssistBy as FastBreak left them.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Color
Imports System.Math
Imports Microsoft.VisualBasic.FileIO
Imports System.Data.OleDb
Imports System.Windows.Forms

Partial Public Class CSimEngine

	''' <summary>
	''' Resolves the shot that FastBreak set up, using FastBreakDefender as the sole defender, and
	''' leaves CurrentPlay.PlayFlag set to "ContinuePossession", "ReboundBall" or "ShootFreeThrow".
	''' </summary>
	Private Sub FastBreakShot()
		Dim IsOnFloor As Boolean
		Dim BlockChance, BlockRoll, Counter, i, PointsScoredThisPlay, Secs, k, FoulRoll As Short
		'UPGRADE_NOTE: ShotType was upgraded to ShotType_Renamed. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
		Dim ShotType_Renamed As String

		' Time comes off the clock before anything is decided, so the clock runs even when the
		' play ends in an offensive foul.
		Secs = CShort(GetTimeOffClock(4, 7))
		TakeTimeOff(Secs)

		' FoulRoll is 1 to 10, so when FastBreakDefender is slot 1 CheckForOffFoul runs only on
		' rolls of 5 to 10 (6 in 10). For any higher slot it always runs.
		FoulRoll = Int(Rnd() * 10) + 1
		If FoulRoll >= 5 Or FastBreakDefender > 1 Then
			GameStatus.FoulOnPlay = CheckForOffFoul()
		Else
			GameStatus.FoulOnPlay = False
		End If

		PointsScoredThisPlay = 0
		' Offensive foul: HandleCharge sees FoulOnPlay True and books the charge, then the
		' possession ends with no shot and no game log phrase.
		If GameStatus.FoulOnPlay = True Then
			HandleCharge()
			EndPossession()
			CheckForSubs()
			CurrentPlay.PlayFlag = "ContinuePossession"
		Else
			Counter = Int(100 * Rnd()) + 1
			' Rating_DrawFoul works as a percent chance against a 1 to 100 roll. A defender with 5
			' or more fouls in OnCourtStats cannot be called here, and the new foul is added to
			' FloorStats.
			If Counter <= OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_DrawFoul And OnCourtStats(GameStatus.Defenders, FastBreakDefender).Fouls < 5 Then
				GameStatus.FoulOnPlay = True
				HandleCharge()
				GameStatus.IsDeadball = True
				GameStatus.IsInbounds = False
				GameStatus.IsTimeout = False
				GameStatus.IsNewPossession = True
				CurrentPlay.NewPlayStarted = True
				' Foul counts are tracked per on-court slot, so the 5-foul test above reads the
				' same counter that is raised here.
				OnCourtStats(GameStatus.Defenders, FastBreakDefender).Fouls = OnCourtStats(GameStatus.Defenders, FastBreakDefender).Fouls + 1

				' Defenders 0 means the home team is defending, so the foul goes to the home total
				' and any bonus goes to the away team. The total is capped at 10; from the 7th
				' foul on, the bonus flag is set again on each foul.
				If GameStatus.Defenders = 0 Then
					GameStatus.TeamFoulsHome = GameStatus.TeamFoulsHome + 1
					If GameStatus.TeamFoulsHome > 10 Then
						GameStatus.TeamFoulsHome = 10
					End If
					If GameStatus.TeamFoulsHome >= 7 Then
						GameStatus.BonusAway = True
						ShootingPlayer = GameStatus.PlayerWithBall
						ShootingTeam = GameStatus.Possession
					End If
				Else
					GameStatus.TeamFoulsAway = GameStatus.TeamFoulsAway + 1
					If GameStatus.TeamFoulsAway > 10 Then
						GameStatus.TeamFoulsAway = 10
					End If
					If GameStatus.TeamFoulsAway >= 7 Then
						GameStatus.BonusHome = True
						ShootingPlayer = GameStatus.PlayerWithBall
						ShootingTeam = GameStatus.Possession
					End If
				End If

				' A fouled layup still scores on a 1 to 25 roll (25 in 100). A make leads to one
				' free throw and a miss leads to two, as set further down.
				Counter = Int(100 * Rnd()) + 1
				If Counter <= 25 Then
					GameStatus.BasketScored = True
					OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGA = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGA + 1
					OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGM = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGM + 1
					OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGIA = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGIA + 1
					OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGIM = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGIM + 1
					OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Points = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Points + 2
					If GameStatus.Possession = 0 Then
						GameStatus.ScoreHome = GameStatus.ScoreHome + 2
					Else
						GameStatus.ScoreAway = GameStatus.ScoreAway + 2
					End If
					GameTeams(GameStatus.Possession).FastBreakPoints = GameTeams(GameStatus.Possession).FastBreakPoints + 2
					RecordPointsScored(2)
					ShotType_Renamed = "FBMake"
					PointsScoredThisPlay = 2
				Else
					'layup missed
					OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGA = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGA + 1
					OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGIA = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGIA + 1
					GameStatus.BasketScored = False
					' A fouled miss is left not inbounds. Because FoulOnPlay is True, play goes to
					' free throws rather than a rebound.
					GameStatus.IsInbounds = False
					ShotType_Renamed = "FBMiss"
				End If
			Else
				GameStatus.FoulOnPlay = False
				Counter = Int(100 * Rnd()) + 1
				' Block chance is 30 percent of the defender's block rating above 30. For example,
				' rating 80 gives Int(50 * 0.3) = 15, a 15 in 100 chance. A rating of 30 or less
				' gives 0 or below, which no roll of 1 to 100 can meet.
				BlockChance = Int((OnCourt(GameStatus.Defenders, FastBreakDefender).Rating_Block - 30) * 0.3)
				BlockRoll = Int(Rnd() * 100) + 1
				' Setting Counter to 500 pushes a blocked shot past both the make and the miss
				' tests into the block branch.
				If BlockRoll <= BlockChance Then
					Counter = 500
				End If

				' Without a block, rolls 1 to 95 make the layup and 96 to 100 miss it.
				If Counter <= 95 Then
					'if basket made
					GameStatus.BasketScored = True
					GameStatus.IsInbounds = False
					OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGA = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGA + 1
					OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGM = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGM + 1
					OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGIA = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGIA + 1
					OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGIM = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGIM + 1
					OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Points = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Points + 2
					If GameStatus.Possession = 0 Then
						GameStatus.ScoreHome = GameStatus.ScoreHome + 2
					Else
						GameStatus.ScoreAway = GameStatus.ScoreAway + 2
					End If
					GameTeams(GameStatus.Possession).FastBreakPoints = GameTeams(GameStatus.Possession).FastBreakPoints + 2
					RecordPointsScored(2)
					ShotType_Renamed = "FBMake"
					PointsScoredThisPlay = 2
				ElseIf Counter <= 100 Then
					'layup missed
					OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGA = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGA + 1
					OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGIA = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGIA + 1
					GameStatus.BasketScored = False
					GameStatus.IsInbounds = True
					ShotType_Renamed = "FBMiss"
				Else
					'layup blocked
					OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGA = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGA + 1
					OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGIA = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGIA + 1
					OnCourtStats(GameStatus.Defenders, FastBreakDefender).Blocks = OnCourtStats(GameStatus.Defenders, FastBreakDefender).Blocks + 1
					GameStatus.BasketScored = False
					GameStatus.IsInbounds = True
					' HelpNeeded is pointed at the blocker only here, after any HandleCharge call
					' in this method has already read it.
					HelpNeeded = FastBreakDefender
					ShotType_Renamed = "Blocked"
				End If
			End If

			' PotentialAssistBy is nonzero only when FastBreak made a pass. The passer gets an
			' assist on any made basket, including an and-one.
			If GameStatus.PotentialAssistBy > 0 Then

				If GameStatus.BasketScored = True Then
					OnCourtStats(GameStatus.Possession, GameStatus.PotentialAssistBy).Assists = OnCourtStats(GameStatus.Possession, GameStatus.PotentialAssistBy).Assists + 1
				End If

				' The "wPass" suffix selects a different log phrase. "Blocked" keeps its key
				' whether or not a pass came first.
				If ShotType_Renamed = "FBMiss" Then
					ShotType_Renamed = "FBMisswPass"
				ElseIf ShotType_Renamed = "FBMake" Then
					ShotType_Renamed = "FBMakewPass"
				End If

			End If

			WriteGameLogPhrase(ShotType_Renamed)

			' Plus/minus: the five on-court slots of each side move by the points scored, the
			' scorers up and the defenders down.
			If PointsScoredThisPlay > 0 Then
				For i = 1 To 5
					OnCourtStats(GameStatus.Possession, i).OnFloor = OnCourtStats(GameStatus.Possession, i).OnFloor + PointsScoredThisPlay
					OnCourtStats(GameStatus.Defenders, i).OnFloor = OnCourtStats(GameStatus.Defenders, i).OnFloor - PointsScoredThisPlay
				Next i

				' Roster entries 1 to 12 are matched to on-court players by PlayerID. Only those
				' not on the floor get the off-floor credit, which is indexed by roster position
				' rather than court slot.
				For i = 1 To 12
					IsOnFloor = False
					For k = 1 To 5
						If GamePlayers(GameStatus.Possession, i).PlayerID = OnCourt(GameStatus.Possession, k).PlayerID Then
							IsOnFloor = True
						End If
					Next k
					If IsOnFloor = False Then
						GamePlayerStats(GameStatus.Possession, i).OffFloor = GamePlayerStats(GameStatus.Possession, i).OffFloor + PointsScoredThisPlay
					End If

					IsOnFloor = False
					For k = 1 To 5
						If GamePlayers(GameStatus.Defenders, i).PlayerID = OnCourt(GameStatus.Defenders, k).PlayerID Then
							IsOnFloor = True
						End If
					Next k
					If IsOnFloor = False Then
						GamePlayerStats(GameStatus.Defenders, i).OffFloor = GamePlayerStats(GameStatus.Defenders, i).OffFloor - PointsScoredThisPlay
					End If
				Next i
			End If

			' A missed or blocked shot without a foul goes to a rebound. Any foul goes to free
			' throws. A clean make ends the possession.
			If GameStatus.BasketScored = False And GameStatus.FoulOnPlay = False Then
				CurrentPlay.PlayFlag = "ReboundBall"

			ElseIf GameStatus.FoulOnPlay = True Then

				ShootingPlayer = GameStatus.PlayerWithBall
				ShootingTeam = GameStatus.Possession
				CheckForSubs()
				' A made and-one gives 1 free throw; a fouled miss gives 2.
				If GameStatus.BasketScored = True Then
					CurrentPlay.IsShootingFoul = True
					CurrentPlay.FoulShotsLeft = 1
					CurrentPlay.PlayFlag = "ShootFreeThrow"
				Else
					CurrentPlay.IsShootingFoul = True
					CurrentPlay.FoulShotsLeft = 2
					CurrentPlay.PlayFlag = "ShootFreeThrow"
				End If
			Else
				CurrentPlay.PlayResult = "2 Points"
				EndPossession()
				CurrentPlay.PlayFlag = "ContinuePossession"
			End If
		End If
	End Sub

	''' <summary>
	''' Sets up a fast break: it chooses the lone defender from the defensive set, maybe passes
	''' ahead, then rewrites every court location for both teams. Location 16 is where the ball goes
	''' and where FastBreakShot is resolved.
	''' </summary>
	Private Sub FastBreak()
		Dim valid As Boolean
		Dim UsedPositions(5) As Boolean
		Dim Swap, Counter, i, ValHolder, G As Short
		Dim NewPositions_Renamed(4) As Short
		Dim NewDefensePositions_Renamed(4) As Short

		' Both are cleared first, so a value left over from an earlier play cannot count as a pass
		' or a defender.
		GameStatus.PotentialAssistBy = 0
		FastBreakDefender = 0

		'First determine who is defending under the basket
		If CurrentPlay.DefenseSet <= 6 Then
			' For sets 1 to 6, the defender is the slot number in the first nonzero
			' OffenseLocation entry, scanning 1 to 16.
			For i = 1 To 16
				If GameStatus.OffenseLocation(i) > 0 AndAlso FastBreakDefender = 0 Then
					FastBreakDefender = GameStatus.OffenseLocation(i)
				End If
			Next i
			' If every entry is empty, slot 1 is used.
			If FastBreakDefender = 0 Then
				FastBreakDefender = 1
			End If
		ElseIf CurrentPlay.DefenseSet = 7 Or CurrentPlay.DefenseSet = 9 Or CurrentPlay.DefenseSet = 10 Then
			FastBreakDefender = 5
		ElseIf CurrentPlay.DefenseSet = 8 Then
			If GameStatus.PlayerWithBall = 1 Then
				FastBreakDefender = 4
			Else
				FastBreakDefender = 5
			End If
		End If

		' BallPosition 16 matches OffenseLocation(16), which is set to the ball handler below.
		GameStatus.BallPosition = 16
		CurrentPlay.PlayFlag = "FastBreakShot"
		' A pass happens when Counter is below 85, that is 84 in 100 rolls.
		Counter = Int(100 * Rnd()) + 1
		'Don't allow for passing in the fullcourt trapping defenseset
		If CurrentPlay.DefenseSet = 10 Then Counter = 1
		If Counter < 85 Then

			valid = False
			'Get the next players name that can receive the pass
			If CurrentPlay.DefenseSet <= 6 Then
				' Rerolls 1 to 5 until the pick differs from the ball handler.
				While valid = False
					ValHolder = Int(5 * Rnd()) + 1
					If ValHolder <> GameStatus.PlayerWithBall Then valid = True
				End While

			ElseIf CurrentPlay.DefenseSet <= 9 Then    'New Half Court Trap Defenses
				' Gives slot 4 or 5. This is not checked against the current ball handler.
				ValHolder = Int(2 * Rnd()) + 4

			ElseIf CurrentPlay.DefenseSet = 10 Then 'New Full Court Trap Defense
				' A roll of 1 maps to slot 3 and a roll of 2 maps to slot 5.
				ValHolder = Int(2 * Rnd()) + 1
				If ValHolder = 1 Then ValHolder = 3 Else ValHolder = 5
			End If

			' The passer is kept so FastBreakShot can credit an assist. HandleCharge also charges
			' the turnover to the passer when PlayerDecision is "Pass".
			GameStatus.PotentialAssistBy = GameStatus.PlayerWithBall
			GameStatus.PlayerWithBall = ValHolder
			OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Touches = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Touches + 1

		End If

		' Only indexes 1 to 4 are used, one for each player other than the ball handler and the
		' lone defender.
		For i = 1 To 4
			NewPositions_Renamed(i) = 0
			NewDefensePositions_Renamed(i) = 0
		Next i

		If CurrentPlay.DefenseSet <= 6 Then
			' Both teams are rebuilt in one loop. For the defending team (i = Defenders), slots
			' come from OffenseLocation without FastBreakDefender. For the attacking team, they
			' come from DefenseLocation without the ball handler. UsedPositions keeps each slot
			' once, and Swap counts how many are filled, in location order 1 to 15.
			For i = 0 To 1
				For G = 1 To 5
					UsedPositions(G) = False
				Next G
				Swap = 0

				For G = 1 To 15
					If GameStatus.Defenders = i Then
						If GameStatus.OffenseLocation(G) > 0 And GameStatus.OffenseLocation(G) <> FastBreakDefender Then
							If UsedPositions(GameStatus.OffenseLocation(G)) = False Then
								UsedPositions(GameStatus.OffenseLocation(G)) = True
								Swap = Swap + 1
								NewDefensePositions_Renamed(Swap) = GameStatus.OffenseLocation(G)
							End If
						End If
					Else
						If GameStatus.DefenseLocation(G) > 0 And GameStatus.DefenseLocation(G) <> GameStatus.PlayerWithBall Then
							If UsedPositions(GameStatus.DefenseLocation(G)) = False Then
								UsedPositions(GameStatus.DefenseLocation(G)) = True
								Swap = Swap + 1
								NewPositions_Renamed(Swap) = GameStatus.DefenseLocation(G)
							End If
						End If
					End If
				Next G
			Next i
		ElseIf CurrentPlay.DefenseSet = 7 Then
			' Each case lists the other four slots. If slot 3 has the ball, no case matches and
			' the list stays all zeros.
			If GameStatus.PlayerWithBall = 1 Then
				NewPositions_Renamed(1) = 5
				NewPositions_Renamed(2) = 4
				NewPositions_Renamed(3) = 2
				NewPositions_Renamed(4) = 3
			ElseIf GameStatus.PlayerWithBall = 2 Then
				NewPositions_Renamed(1) = 5
				NewPositions_Renamed(2) = 4
				NewPositions_Renamed(3) = 1
				NewPositions_Renamed(4) = 3
			ElseIf GameStatus.PlayerWithBall = 4 Then
				NewPositions_Renamed(1) = 5
				NewPositions_Renamed(2) = 1
				NewPositions_Renamed(3) = 2
				NewPositions_Renamed(4) = 3
			ElseIf GameStatus.PlayerWithBall = 5 Then
				NewPositions_Renamed(1) = 4
				NewPositions_Renamed(2) = 1
				NewPositions_Renamed(3) = 2
				NewPositions_Renamed(4) = 3
			End If

			NewDefensePositions_Renamed(1) = 1
			NewDefensePositions_Renamed(2) = 3
			NewDefensePositions_Renamed(3) = 2
			NewDefensePositions_Renamed(4) = 4

		ElseIf CurrentPlay.DefenseSet <= 9 Then     ' New Half Court Trap Defense
			If GameStatus.PlayerWithBall = 1 Then
				NewPositions_Renamed(1) = 5
				NewPositions_Renamed(2) = 4
				NewPositions_Renamed(3) = 2
				NewPositions_Renamed(4) = 3
			ElseIf GameStatus.PlayerWithBall = 2 Then
				NewPositions_Renamed(1) = 5
				NewPositions_Renamed(2) = 4
				NewPositions_Renamed(3) = 1
				NewPositions_Renamed(4) = 3
			ElseIf GameStatus.PlayerWithBall = 4 Then
				NewPositions_Renamed(1) = 5
				NewPositions_Renamed(2) = 1
				NewPositions_Renamed(3) = 2
				NewPositions_Renamed(4) = 3
			ElseIf GameStatus.PlayerWithBall = 5 Then
				NewPositions_Renamed(1) = 4
				NewPositions_Renamed(2) = 1
				NewPositions_Renamed(3) = 2
				NewPositions_Renamed(4) = 3
			End If

			' The first defensive entry is whichever of slots 4 and 5 is not FastBreakDefender.
			' This entry goes to location 15.
			If FastBreakDefender = 4 Then
				NewDefensePositions_Renamed(1) = 5
			Else
				NewDefensePositions_Renamed(1) = 4
			End If
			NewDefensePositions_Renamed(2) = 2
			NewDefensePositions_Renamed(3) = 3
			NewDefensePositions_Renamed(4) = 1

		ElseIf CurrentPlay.DefenseSet = 10 Then ' New Full Court Trap Defense
			' Only slots 3 and 5 can receive in set 10, so only those two ball handlers fill the
			' offensive list.
			If GameStatus.PlayerWithBall = 3 Then
				NewPositions_Renamed(1) = 5
				NewPositions_Renamed(2) = 4
				NewPositions_Renamed(3) = 2
				NewPositions_Renamed(4) = 1
			ElseIf GameStatus.PlayerWithBall = 5 Then
				NewPositions_Renamed(1) = 3
				NewPositions_Renamed(2) = 4
				NewPositions_Renamed(3) = 2
				NewPositions_Renamed(4) = 1
			End If
			If GameStatus.PlayerWithBall = 3 Then
				NewDefensePositions_Renamed(1) = 3
				NewDefensePositions_Renamed(2) = 4
			Else
				NewDefensePositions_Renamed(1) = 4
				NewDefensePositions_Renamed(2) = 3
			End If
			NewDefensePositions_Renamed(3) = 2
			NewDefensePositions_Renamed(4) = 1
		End If

		'Record the position of all of the players
		For i = 1 To 16
			' All three arrays are cleared, so only the five locations written below hold players;
			' DefenseLocation2 stays empty.
			GameStatus.OffenseLocation(i) = 0
			GameStatus.DefenseLocation(i) = 0
			GameStatus.DefenseLocation2(i) = 0
		Next i

		' Lists map to court locations in a fixed order: entry 1 to location 15, entry 2 to 6,
		' entry 3 to 11 and entry 4 to 1.
		GameStatus.OffenseLocation(16) = GameStatus.PlayerWithBall
		GameStatus.DefenseLocation(16) = FastBreakDefender

		GameStatus.OffenseLocation(15) = NewPositions_Renamed(1)
		GameStatus.OffenseLocation(6) = NewPositions_Renamed(2)
		GameStatus.OffenseLocation(11) = NewPositions_Renamed(3)
		GameStatus.OffenseLocation(1) = NewPositions_Renamed(4)

		GameStatus.DefenseLocation(15) = NewDefensePositions_Renamed(1)
		GameStatus.DefenseLocation(6) = NewDefensePositions_Renamed(2)
		GameStatus.DefenseLocation(11) = NewDefensePositions_Renamed(3)
		GameStatus.DefenseLocation(1) = NewDefensePositions_Renamed(4)

	End Sub
	''CHARGE CALL FUNCTION

	Private Sub HandleCharge()
		'****************CREDIT FOUL AGAINST PLAYER WHO HAS BALL CREDIT PLAYER WHO HAS BALL WITH A CHARGE***********************************************************
		'**************************CREDIT TURNOVER TO PLAYER WHO HAD BALL *********************************************************
		If GameStatus.FoulOnPlay = False Then

			' Without a foul this books a turnover: it goes to the passer when PlayerDecision is
			' "Pass", otherwise to the ball handler. The HelpNeeded defender gets a forced
			' turnover and a touch. Both branches mark a new possession, and HelpNeeded is used as
			' it stands on entry.
			If CurrentPlay.PlayerDecision = "Pass" Then
				OnCourtStats(GameStatus.Possession, GameStatus.PotentialAssistBy).Turnovers = OnCourtStats(GameStatus.Possession, GameStatus.PotentialAssistBy).Turnovers + 1
				OnCourtStats(GameStatus.Defenders, HelpNeeded).TOForced = OnCourtStats(GameStatus.Defenders, HelpNeeded).TOForced + 1
				OnCourtStats(GameStatus.Defenders, HelpNeeded).Touches = OnCourtStats(GameStatus.Defenders, HelpNeeded).Touches + 1
			Else
				OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Turnovers = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Turnovers + 1
				OnCourtStats(GameStatus.Defenders, HelpNeeded).TOForced = OnCourtStats(GameStatus.Defenders, HelpNeeded).TOForced + 1
				OnCourtStats(GameStatus.Defenders, HelpNeeded).Touches = OnCourtStats(GameStatus.Defenders, HelpNeeded).Touches + 1
			End If


			GameStatus.IsNewPossession = True
		Else
			'**************************CREDIT CHARGE AND TURNOVER TO PLAYER HAS BALL *********************************************************

			OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Turnovers = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Turnovers + 1
			' With FoulOnPlay True, the HelpNeeded defender gets a forced turnover and a charge,
			' but no touch.
			OnCourtStats(GameStatus.Defenders, HelpNeeded).TOForced = OnCourtStats(GameStatus.Defenders, HelpNeeded).TOForced + 1
			OnCourtStats(GameStatus.Defenders, HelpNeeded).Charges = OnCourtStats(GameStatus.Defenders, HelpNeeded).Charges + 1
			GameStatus.IsNewPossession = True
		End If

	End Sub
End Class
