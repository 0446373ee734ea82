' Decides what the ball handler does at each step of a possession: pass, shoot, drive or dribble.
' GetPlayerDecision works from the play state, team strategy, player ratings, clock and score.
' Whenever it leans toward a shot it calls GetShotDesire. That function writes a finer label (such
' as PassDef or ShotHt) into CurrentPlay.PlayerDecision, and GetPlayerDecision reads the label
' back as its own result. Both functions share CurrentPlay, GameClock, teams and courtPlayers.
' Several CurrentPlay flags (NewPlayStarted, PassedOffDrive, MadeRightPass, PassedOffDouble) are
' cleared here, so each one shapes only the decision that consumes it.
Option Strict Off
Option Explicit On

Partial Public Class CGameCastEngine

	''' <summary>
	''' Indexed by GameClock.Possession; each side's SelectedValue (1 to 5) picks the base
	''' shot-threshold table in GetPlayerDecision.
	''' </summary>
	Private OffFocusCombos() As System.Windows.Forms.ComboBox

	''' <summary>
	''' Returns Pass, Shot, Drive or Dribble after narrating the choice; pass results also set
	''' CurrentPlay.PassTarget through GetPassOption.
	''' </summary>
	Public Function GetPlayerDecision() As String
		Dim BizarreVar As Short
		Dim RMYesNo As Boolean
		Dim OffenseRewardCounter(5) As Short
		Dim OffenseSetCounter(5) As Short
		Dim RandVar As Short
		Dim DPCounter As Short
		Dim MyReturn As String
		Dim DoOTS As Boolean
		Dim TestPer As Short
		Dim LMonte As Short
		Dim FMonte As Short
		Dim z8 As Short
		Dim ZWovThing As Short
		Dim PlayO As Short
		MyReturn = ""
		TestPer = 0
		ZWovThing = 0
		' One 1–100 roll serves three purposes: abandoning a specific play, splitting set 12's
		' first stage, and the shot-threshold test.
		TestPer = CShort(Int(100 * Rnd()) + 1)

		' After stage 1, a specific play is dropped when the roll beats the offense's skill.
		' Matched plays use skill minus 5, so with OffSkill 70 a matched play is dropped on 66–100
		' (35%) and an unmatched one on 71–100 (30%).
		If (CurrentPlay.SpecificPlay And CurrentPlay.PlayStage > 1) Then
			If (CurrentPlay.MatchedPlay) Then
				If (TestPer > TeamStrategy(GameClock.Possession).OffSkill - 5) Then
					CurrentPlay.SpecificPlay = False
					CurrentPlay.OffenseSet = 0
				End If
			Else
				If (TestPer > TeamStrategy(GameClock.Possession).OffSkill) Then
					CurrentPlay.SpecificPlay = False
					CurrentPlay.OffenseSet = 0
				End If
			End If
		End If


		' Specific Play In Effect
		If (CurrentPlay.SpecificPlay) Then
			' Sets 11 and 13 pass on stage 1 and shoot afterwards. Set 12's stage 1 splits the
			' same roll: 1–35 Drive, 36–50 Shot, 51–100 Pass.
			If (CurrentPlay.OffenseSet = 11) Then
				If (CurrentPlay.PlayStage = 1) Then
					MyReturn = "Pass"
				Else
					MyReturn = "Shot"
				End If
			ElseIf (CurrentPlay.OffenseSet = 12) Then
				If (CurrentPlay.PlayStage = 1) Then
					If (TestPer <= 35) Then
						MyReturn = "Drive"
					ElseIf (TestPer <= 50) Then
						MyReturn = "Shot"
					Else
						MyReturn = "Pass"
					End If
				Else
					MyReturn = "Shot"
				End If
			ElseIf (CurrentPlay.OffenseSet = 13) Then
				If (CurrentPlay.PlayStage = 1) Then
					MyReturn = "Pass"
				Else
					MyReturn = "Shot"
				End If
			End If
			' Specific Play not in effect
		Else
			RMYesNo = False

			FMonte = 0
			' Slot 0 is unused; players are 1 to 5. The sum of their scoring ratings gives each
			' player's share below.
			For LMonte = 1 To 5
				OffenseSetCounter(LMonte) = courtPlayers(GameClock.Possession, LMonte).Rating_Scoring
				FMonte = CShort(FMonte + OffenseSetCounter(LMonte))
			Next LMonte

			For LMonte = 1 To 5
				' Each share is a truncated percent. Ratings 60/50/40/30/20 sum to 200, so the
				' 60-rated player gets 30.
				OffenseRewardCounter(LMonte) = CShort(Int(CDbl(OffenseSetCounter(LMonte)) / CDbl(FMonte) * 100))
			Next LMonte

			' Passing Up the Rock
			If (CurrentPlay.OffenseSet = 0) Then
				RandVar = CShort(Int(100 * Rnd()) + 1)
				If (RandVar <= (OffenseRewardCounter(GameClock.PlayerWithBall) * 0.4)) Then
					RMYesNo = True
				End If
			Else ' Passing Count when Not Passing Up the Rock
				RandVar = CShort(Int(100 * Rnd()) + 1)
				If (RandVar <= (OffenseRewardCounter(GameClock.PlayerWithBall) * 0.2)) Then
					RMYesNo = True
				End If
			End If

			' The first decision of a new play is a forced pass unless RMYesNo hit or five or
			' fewer seconds remain in the period.
			If (CurrentPlay.NewPlayStarted And RMYesNo = False And (GameClock.Minutes > 0 Or (GameClock.Minutes = 0 And GameClock.Seconds > 5))) Then
				MyReturn = "Pass"
			Else

				' BizarreVar is a percent threshold: the handler shoots when the roll is at or
				' under it. Ball positions fall into three bands (≤5, 6–11, ≥12). Focus 1 raises
				' the threshold as position number grows and focus 5 lowers it. A value that is
				' not 1 to 5 leaves the threshold at 0.
				If (OffFocusCombos(GameClock.Possession).SelectedValue = 1) Then
					If (GameClock.BallPosition <= 5) Then
						BizarreVar = 65
					ElseIf (GameClock.BallPosition <= 11) Then
						BizarreVar = 95
					Else
						BizarreVar = 105
					End If
				ElseIf (OffFocusCombos(GameClock.Possession).SelectedValue = 2) Then
					If (GameClock.BallPosition <= 5) Then
						BizarreVar = 85
					ElseIf (GameClock.BallPosition <= 11) Then
						BizarreVar = 97
					Else
						BizarreVar = 100
					End If
				ElseIf (OffFocusCombos(GameClock.Possession).SelectedValue = 3) Then
					BizarreVar = 100
				ElseIf (OffFocusCombos(GameClock.Possession).SelectedValue = 4) Then
					If (GameClock.BallPosition <= 5) Then
						BizarreVar = 105
					ElseIf (GameClock.BallPosition <= 11) Then
						BizarreVar = 100
					Else
						BizarreVar = 97
					End If
				ElseIf (OffFocusCombos(GameClock.Possession).SelectedValue = 5) Then
					If (GameClock.BallPosition <= 5) Then
						BizarreVar = 110
					ElseIf (GameClock.BallPosition <= 11) Then
						BizarreVar = 100
					Else
						BizarreVar = 90
					End If
				End If

				' Pace scales the threshold, e.g. 100 at pace 1 becomes 70. Pace 4 and any value
				' outside 1 to 5 leave it unchanged.
				If (CurrentPlay.OffensePace = 1) Then
					BizarreVar = CShort(Int(BizarreVar * 0.7))
				ElseIf (CurrentPlay.OffensePace = 2) Then
					BizarreVar = CShort(Int(BizarreVar * 0.85))
				ElseIf (CurrentPlay.OffensePace = 3) Then
					BizarreVar = CShort(Int(BizarreVar * 0.95))
				ElseIf (CurrentPlay.OffensePace = 4) Then
					BizarreVar = CShort(Int(BizarreVar * 1))
				ElseIf (CurrentPlay.OffensePace = 5) Then
					BizarreVar = CShort(Int(BizarreVar * 1.1))
				End If

				' The second stage of the ordinary sets 1–10 cuts shooting by a further 20%.
				If ((CurrentPlay.OffenseSet > 0 And CurrentPlay.OffenseSet < 11) And CurrentPlay.PlayStage = 2) Then
					BizarreVar = CShort(Int(BizarreVar * 0.8))
				End If

				' The ball handler's scoring rating scales the threshold in tiers from ×0.8 to
				' ×1.25. Because every step truncates with Int, the order of these multipliers
				' slightly changes the result.
				If (courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Scoring >= 75) Then
					BizarreVar = CShort(Int(BizarreVar * 1.25))
				ElseIf (courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Scoring >= 65) Then
					BizarreVar = CShort(Int(BizarreVar * 1.15))
				ElseIf (courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Scoring >= 55) Then
					BizarreVar = CShort(Int(BizarreVar * 1.1))
				ElseIf (courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Scoring >= 45) Then
					BizarreVar = CShort(Int(BizarreVar * 1.05))
				ElseIf (courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Scoring >= 35) Then
					BizarreVar = CShort(Int(BizarreVar * 1))
				ElseIf (courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Scoring >= 25) Then
					BizarreVar = CShort(Int(BizarreVar * 0.95))
				ElseIf (courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Scoring >= 20) Then
					BizarreVar = CShort(Int(BizarreVar * 0.9))
				ElseIf (courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Scoring >= 15) Then
					BizarreVar = CShort(Int(BizarreVar * 0.85))
				Else
					BizarreVar = CShort(Int(BizarreVar * 0.8))
				End If


				' DPCounter becomes the best scoring rating among the five players on the floor.
				DPCounter = 0

				For LMonte = 1 To 5
					If (courtPlayers(GameClock.Possession, LMonte).Rating_Scoring > DPCounter) Then
						DPCounter = courtPlayers(GameClock.Possession, LMonte).Rating_Scoring
					End If
				Next LMonte

				' The top scorer, ties included, gets ×1.75. Someone under 40% of the best gets
				' ×0.35, and under 70% gets ×0.7. With a best of 80, a 30-rated handler is under
				' Int(32) and gets ×0.35.
				If (courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Scoring = DPCounter) Then
					BizarreVar = CShort(Int(BizarreVar * 1.75))

				ElseIf (courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Scoring < CDbl(Int(DPCounter * 0.4))) Then
					BizarreVar = CShort(Int(BizarreVar * 0.35))
				ElseIf (courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Scoring < CDbl(Int(DPCounter * 0.7))) Then
					BizarreVar = CShort(Int(BizarreVar * 0.7))

				End If

				' A defense rated at least 15 or 20 above the offense shrinks the threshold, more
				' so as its own rating rises. Defenses rated under 30 never apply this.
				If (teams(GameClock.Defenders).TeamDefense - teams(GameClock.Possession).TeamOffense >= 20) Then
					If (teams(GameClock.Defenders).TeamDefense >= 50) Then
						BizarreVar = CShort(Int(BizarreVar * 0.7))
					ElseIf (teams(GameClock.Defenders).TeamDefense >= 40) Then
						BizarreVar = CShort(Int(BizarreVar * 0.8))
					ElseIf (teams(GameClock.Defenders).TeamDefense >= 30) Then
						BizarreVar = CShort(Int(BizarreVar * 0.9))
					End If
				ElseIf (teams(GameClock.Defenders).TeamDefense - teams(GameClock.Possession).TeamOffense >= 15) Then
					If (teams(GameClock.Defenders).TeamDefense >= 50) Then
						BizarreVar = CShort(Int(BizarreVar * 0.85))
					ElseIf (teams(GameClock.Defenders).TeamDefense >= 40) Then
						BizarreVar = CShort(Int(BizarreVar * 0.9))
					ElseIf (teams(GameClock.Defenders).TeamDefense >= 30) Then
						BizarreVar = CShort(Int(BizarreVar * 0.95))
					End If
				End If


				' In the final minute of any half, a side trailing by more than 3 always shoots
				' (threshold 100 against a 1–100 roll), and a side leading by more than 3 halves
				' its chance. Possession 0 is scored as the home side.
				If (GameClock.Minutes = 0) Then
					If GameClock.Possession = 0 Then
						If ((GameClock.ScoreHome - GameClock.ScoreAway) < -3) Then
							BizarreVar = 100
						ElseIf ((GameClock.ScoreHome - GameClock.ScoreAway) > 3) Then
							BizarreVar = CShort(Int(BizarreVar * 0.5))
						End If
					Else
						If ((GameClock.ScoreAway - GameClock.ScoreHome) < -3) Then
							BizarreVar = 100
						ElseIf ((GameClock.ScoreAway - GameClock.ScoreHome) > 3) Then
							BizarreVar = CShort(Int(BizarreVar * 0.5))
						End If
					End If
				End If

				' Position 16 is always a shot, whatever the threshold.
				If (TestPer <= BizarreVar Or GameClock.BallPosition = 16) Then
					MyReturn = "Shot"
				Else
					MyReturn = "Pass"
				End If

				' At positions 14 and above, an undefended spot forces a shot. So do three seconds
				' or less on either the game clock or the shot clock.
				If (GameClock.BallPosition >= 14 And GameClock.DefenseLocation(GameClock.BallPosition) = 0) Then MyReturn = "Shot"
				If (GameClock.Minutes = 0 And GameClock.Seconds <= 3) Or (GameClock.ShotClock <= 3) Then MyReturn = "Shot"
				' A pass out of a drive is followed by a shot exactly once, because the flag is
				' cleared here.
				If (CurrentPlay.PassedOffDrive) Then
					MyReturn = "Shot"
					CurrentPlay.PassedOffDrive = False
				End If
				If (CurrentPlay.PassedOffDouble) Then
					CurrentPlay.PassedOffDouble = False
				End If
				' Every path through GetShotDesire assigns CurrentPlay.PlayerDecision. The shot
				' can therefore come back as a pass variant, a drive or a shot.
				If (MyReturn = "Shot") Then
					DoOTS = GetShotDesire()

					MyReturn = CurrentPlay.PlayerDecision

				End If
				' A pass flagged as the right one overrides everything above with a shot and
				' consumes the flag.
				If (CurrentPlay.MadeRightPass) Then
					CurrentPlay.PlayerDecision = "Shot"

					MyReturn = CurrentPlay.PlayerDecision
					CurrentPlay.MadeRightPass = False
				End If
			End If

		End If

		' This repeats the three-second rule so it also covers specific plays and the forced
		' opening pass.
		If (GameClock.Minutes = 0) And GameClock.Seconds <= 3 Then MyReturn = "Shot"

		' From the second half on, with ten seconds or less left, a side trailing by 3 or more
		' shoots from positions 1–5. These are the spots GetShotDesire rates by perimeter
		' preference.
		If GameClock.Half >= 2 And GameClock.Minutes = 0 And GameClock.Seconds <= 10 Then



			If GameClock.Possession = 0 Then
				If GameClock.ScoreAway - GameClock.ScoreHome >= 3 Then
					If GameClock.BallPosition <= 5 Then MyReturn = "Shot"
				End If
			Else
				If GameClock.ScoreHome - GameClock.ScoreAway >= 3 Then
					If GameClock.BallPosition <= 5 Then MyReturn = "Shot"
				End If
			End If


		End If

		' Clearing this here means only the first decision of a play can take the forced-pass
		' branch.
		CurrentPlay.NewPlayStarted = False
		' The assist check runs with argument 2 only when the right-pass flag is still unset. It
		' is still set only on paths that skipped the override above.
		If (GameClock.PotentialAssistBy > 0) Then
			If (CurrentPlay.MadeRightPass = False) Then
				CheckPotentialAssist(2)
			Else
				z8 = CShort(0)
			End If
		End If

		' Here
		If (CurrentPlay.OffenseSet > 13 And (MyReturn = "Pass" Or MyReturn = "PassDef" Or MyReturn = "PassHt" Or MyReturn = "PassWt" Or MyReturn = "PassDoubled")) Then

			' Custom plays start above set 13, so set 14 reads PlayIDs(1). A pass-type result is
			' replaced by the play's scripted action for the current stage: 0 gives plain Pass and
			' 1 gives Dribble. Any other action keeps the variant.
			If (PlayList.Item(teams(GameClock.Possession).PlayIDs(CurrentPlay.OffenseSet - 13)).GetAction(CurrentPlay.PlayStage) = 0) Then
				MyReturn = "Pass"

			ElseIf (PlayList.Item(teams(GameClock.Possession).PlayIDs(CurrentPlay.OffenseSet - 13)).GetAction(CurrentPlay.PlayStage) = 1) Then
				MyReturn = "Dribble"
			End If
		End If


		' Each variant gets its own narration, then collapses to plain Pass or Shot. The caller
		' therefore branches on few strings while the text keeps the reason. Only pass results
		' choose a target.
		If (MyReturn = "Pass") Then
			PlayO = GetPassOption()
			CurrentPlay.PassTarget = PlayO
			doPlayText("PassNormal")
		ElseIf (MyReturn = "PassDef") Then
			PlayO = GetPassOption()
			CurrentPlay.PassTarget = PlayO
			doPlayText("PassDef")
			MyReturn = "Pass"
		ElseIf (MyReturn = "PassHt") Then
			PlayO = GetPassOption()
			CurrentPlay.PassTarget = PlayO
			doPlayText("PassHt")
			MyReturn = "Pass"

		ElseIf (MyReturn = "PassWt") Then
			PlayO = GetPassOption()
			CurrentPlay.PassTarget = PlayO
			doPlayText("PassWt")
			MyReturn = "Pass"

		ElseIf (MyReturn = "PassDoubled") Then
			PlayO = GetPassOption()
			CurrentPlay.PassTarget = PlayO
			doPlayText("PassDoubled")
			MyReturn = "Pass"
		ElseIf (MyReturn = "Shot") Then
			doPlayText("ShotNormal")
		ElseIf (MyReturn = "ShotDef") Then
			doPlayText("ShotDef")
			MyReturn = "Shot"
		ElseIf (MyReturn = "ShotHt") Then
			doPlayText("ShotHt")
			MyReturn = "Shot"

		ElseIf (MyReturn = "ShotWt") Then
			doPlayText("ShotWt")
			MyReturn = "Shot"

		ElseIf (MyReturn = "ShotOpen") Then
			doPlayText("ShotOpen")
			MyReturn = "Shot"

		ElseIf (MyReturn = "Drive") Then
			doPlayText("DriveNormal")
		ElseIf (MyReturn = "Dribble") Then
			doPlayText("Dribble")
		End If
		GetPlayerDecision = MyReturn
	End Function
	'Done Working on Decision Stuff II


	Public Function GetShotDesire() As Boolean
		' Returns True for a shot. It compares a single roll against a preference threshold that
		' is adjusted step by step. Along the way it writes the detailed label into
		' CurrentPlay.PlayerDecision.
		Dim DefenseHeightDiffMod As Short = 0
		Dim ZNo, BlnDo As Boolean
		Dim ChaseBaseRating As Short
		Dim MT2V As Short
		Dim DefenseWeightDiffMod As Short = 0
		Dim ContestMod As Short
		Dim TestPer As Short
		Dim ZIgnoreChase As Boolean = False
		ContestMod = 0
		TestPer = 0
		TestPer = CShort(Int(100 * Rnd()) + 1)
		ZNo = True
		' The base preference depends on the spot. Positions 1–5 use perimeter, 6–11 and 14 use
		' jumper, and 12, 13 and 15 up use post.
		If GameClock.BallPosition < 6 Then
			ChaseBaseRating = CShort(courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_PrefPerim)
		ElseIf (GameClock.BallPosition >= 6 And GameClock.BallPosition < 12) Or GameClock.BallPosition = 14 Then
			ChaseBaseRating = CShort(courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_PrefJumper)
		Else
			ChaseBaseRating = CShort(courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_PrefPost)
		End If
		' Defense set 1 fills MT2V, which is added to the threshold later. An undefended spot adds
		' the full base, and a doubled spot subtracts 30%. Otherwise MT2V stays 0. Sets 2–5 scale
		' the base by zone instead.
		If CurrentPlay.DefenseSet = 1 Then
			If GameClock.DefenseLocation(GameClock.BallPosition) = 0 Then
				MT2V = ChaseBaseRating
			Else
				If GameClock.DefenseLocation2(GameClock.BallPosition) > 0 Then
					MT2V = CShort(Int(ChaseBaseRating * -0.3))
				End If
			End If
		ElseIf CurrentPlay.DefenseSet = 2 Then
			If GameClock.BallPosition >= 12 Then
				ChaseBaseRating = CShort(Int(ChaseBaseRating * 0.8))
			Else
				ChaseBaseRating = CShort(Int(ChaseBaseRating * 1.3))
			End If
		ElseIf CurrentPlay.DefenseSet = 3 Then
			If GameClock.BallPosition = 10 Or GameClock.BallPosition = 11 Or GameClock.BallPosition <= 3 Then
				ChaseBaseRating = CShort(Int(ChaseBaseRating * 0.8))
			ElseIf GameClock.BallPosition <= 7 Then
				ChaseBaseRating = CShort(Int(ChaseBaseRating * 0.9))
			ElseIf GameClock.BallPosition = 8 Or GameClock.BallPosition = 9 Or GameClock.BallPosition = 12 Or GameClock.BallPosition = 13 Then
				ChaseBaseRating = CShort(Int(ChaseBaseRating * 1.3))
			End If
		ElseIf CurrentPlay.DefenseSet = 4 Then
			If GameClock.BallPosition >= 15 Then
				ChaseBaseRating = CShort(Int(ChaseBaseRating * 0.9))
			ElseIf GameClock.BallPosition <= 3 Or GameClock.BallPosition = 6 Or GameClock.BallPosition = 7 Then
				ChaseBaseRating = CShort(Int(ChaseBaseRating * 0.85))
			ElseIf GameClock.BallPosition = 4 Or GameClock.BallPosition = 5 Or GameClock.BallPosition = 8 Or GameClock.BallPosition = 9 Or GameClock.BallPosition = 10 Or GameClock.BallPosition = 11 Then
				ChaseBaseRating = CShort(Int(ChaseBaseRating * 1.3))
			End If
		ElseIf CurrentPlay.DefenseSet = 5 Then
			If GameClock.BallPosition >= 15 Then
				ChaseBaseRating = CShort(Int(ChaseBaseRating * 0.9))
			ElseIf GameClock.BallPosition = 2 Or GameClock.BallPosition = 3 Or GameClock.BallPosition = 6 Or GameClock.BallPosition = 7 Or GameClock.BallPosition = 10 Or GameClock.BallPosition = 11 Then
				ChaseBaseRating = CShort(Int(ChaseBaseRating * 0.85))
			ElseIf GameClock.BallPosition = 1 Or GameClock.BallPosition = 4 Or GameClock.BallPosition = 5 Or GameClock.BallPosition = 8 Or GameClock.BallPosition = 9 Then
				ChaseBaseRating = CShort(Int(ChaseBaseRating * 1.3))
			End If
		End If

		' A three-point-minded team triples its perimeter preference, or multiplies it by ten when
		' no minutes remain. Elsewhere that team cuts the preference to 10%, or to 0 with a minute
		' or less left. Values above 100 guarantee the roll passes.
		If GameClock.BallPosition < 6 Then
			If teams(GameClock.Possession).ShootThrees = 1 Then
				If GameClock.Minutes <= 0 Then
					ChaseBaseRating = CShort(ChaseBaseRating * 10)
				Else
					ChaseBaseRating = CShort(ChaseBaseRating * 3)
				End If
			End If
		Else
			If teams(GameClock.Possession).ShootThrees = 1 Then
				If GameClock.Minutes <= 1 Then
					ChaseBaseRating = 0
				Else
					ChaseBaseRating = CShort(Int(ChaseBaseRating * 0.1))
				End If
			End If
		End If

		' Two-for-one doubles the threshold while 45 or more seconds of the last minute remain.
		If GameClock.Minutes = 0 And GameClock.Seconds >= 45 Then
			If teams(GameClock.Possession).TwoForOne = 1 Then
				ChaseBaseRating = CShort(ChaseBaseRating * 2)
			End If
		End If

		' Last-shot teams hold the ball while more than 5 seconds remain. Near the end, when the
		' shot clock will not outlast the game clock, they keep 10% of the preference. Otherwise
		' they keep 15%, and that check reads only the Seconds field, so it applies in any minute.
		If GameClock.Minutes = 0 And GameClock.Seconds <= 35 And GameClock.ShotClock <= GameClock.Seconds Then
			If teams(GameClock.Possession).LastShot = 1 Then
				If GameClock.Seconds > 5 Then
					ChaseBaseRating = CShort(Int(ChaseBaseRating * 0.1))
					ZIgnoreChase = True
				End If
			End If
		Else
			If teams(GameClock.Possession).LastShot = 1 Then
				If GameClock.Seconds > 5 Then
					ChaseBaseRating = CShort(Int(ChaseBaseRating * 0.15))
					ZIgnoreChase = True
				End If
			End If
		End If

		' ZNo is the initial lean, and the step below adds 100 only after that lean is set. The
		' +100 therefore affects just the later modifier comparisons.
		If (TestPer > ChaseBaseRating) Then ZNo = False
		If ((GameClock.Minutes = 0 And GameClock.Seconds <= 3) Or GameClock.ShotClock <= 2) Then
			ChaseBaseRating = CShort(ChaseBaseRating + 100)
			BlnDo = True
		Else
			BlnDo = ZNo
		End If

		' The defender guarding the handler sets ContestMod: defenders rated 45 or less give +10%,
		' and defenders rated 86–100 give −10%. A rating above 100 leaves it 0.
		If courtPlayers(GameClock.Defenders, courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy).Rating_Defender <= 45 Then
			ContestMod = 10
		ElseIf courtPlayers(GameClock.Defenders, courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy).Rating_Defender <= 60 Then
			ContestMod = 5
		ElseIf courtPlayers(GameClock.Defenders, courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy).Rating_Defender <= 70 Then
			ContestMod = 0
		ElseIf courtPlayers(GameClock.Defenders, courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy).Rating_Defender <= 85 Then
			ContestMod = -5
		ElseIf courtPlayers(GameClock.Defenders, courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy).Rating_Defender <= 100 Then
			ContestMod = -10
		End If

		' Size only matters inside, at positions 12 and up. A gap of at least 4 in height or 30 in
		' weight moves the threshold by 3%.
		If (GameClock.BallPosition >= 12) Then


			If ((courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Height - courtPlayers(GameClock.Defenders, courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy).Height) >= 4) Then
				DefenseHeightDiffMod = 3
			ElseIf ((courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Height - courtPlayers(GameClock.Defenders, courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy).Height) <= -4) Then
				DefenseHeightDiffMod = -3
			End If

			If ((courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Weight - courtPlayers(GameClock.Defenders, courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy).Weight) >= 30) Then
				DefenseWeightDiffMod = 3
			ElseIf ((courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Weight - courtPlayers(GameClock.Defenders, courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy).Weight) <= -30) Then
				DefenseWeightDiffMod = -3
			End If
		End If

		' When leaning toward a shot, the modifiers are applied cumulatively, and the first one
		' that drops the threshold below the roll names the pass. Example: base 60, ContestMod −5
		' gives 57; a roll of 58 then yields PassDef.
		If ZNo Then
			CurrentPlay.PlayerDecision = "Shot"
			ChaseBaseRating = CShort(Int(ChaseBaseRating * ((100 + ContestMod) / 100)))


			If (TestPer > ChaseBaseRating) Then
				ZNo = False
				CurrentPlay.PlayerDecision = "PassDef"
			End If

			If ZNo Then
				ChaseBaseRating = CShort(Int(ChaseBaseRating * ((100 + DefenseHeightDiffMod) / 100)))
				If TestPer > ChaseBaseRating Then
					ZNo = False
					CurrentPlay.PlayerDecision = "PassHt"
				End If
			End If


			If ZNo Then
				ChaseBaseRating = CShort(Int(ChaseBaseRating * ((100 + DefenseWeightDiffMod) / 100)))
				If TestPer > ChaseBaseRating Then
					ZNo = False
					CurrentPlay.PlayerDecision = "PassWt"
				End If
			End If

			If ZNo Then
				ChaseBaseRating = CShort(ChaseBaseRating + MT2V)
				If TestPer > ChaseBaseRating Then
					ZNo = False
					CurrentPlay.PlayerDecision = "PassDoubled"
				End If
			End If

			BlnDo = ZNo
		Else
			' When leaning toward a pass, the same cumulative chain can lift the threshold to the
			' roll and turn it into a shot. Any shot label set here is replaced by plain Shot
			' further down.
			ChaseBaseRating = CShort(Int(ChaseBaseRating * ((100 + ContestMod) / 100)))
			If TestPer <= ChaseBaseRating Then
				ZNo = True
				CurrentPlay.PlayerDecision = "ShotDef"
			End If

			If Not ZNo Then
				ChaseBaseRating = CShort(Int(ChaseBaseRating * ((100 + DefenseHeightDiffMod) / 100)))
				If TestPer <= ChaseBaseRating Then
					ZNo = True
					CurrentPlay.PlayerDecision = "ShotHt"
				End If
			End If

			If Not ZNo Then
				ChaseBaseRating = CShort(Int(ChaseBaseRating * ((100 + DefenseWeightDiffMod) / 100)))
				If TestPer <= ChaseBaseRating Then
					ZNo = True
					CurrentPlay.PlayerDecision = "ShotWt"
				End If
			End If

			If Not ZNo Then
				ChaseBaseRating = CShort(ChaseBaseRating + MT2V)
				If TestPer <= ChaseBaseRating Then
					ZNo = True
					CurrentPlay.PlayerDecision = "ShotOpen"
				End If
			End If

			If ZNo Then
				BlnDo = ZNo
				CurrentPlay.PlayerDecision = "Shot"
			Else
				' No shot, so a fresh roll from 1 up to 100 minus the final threshold weighs a
				' drive. Away from the basket the drive rating is PrefDrive plus half of PrefDunk,
				' since only the dunk term is halved. Near the basket it is PrefDunk alone.
				TestPer = CShort(Int((100 - ChaseBaseRating) * Rnd()) + 1)
				ZNo = True
				If GameClock.BallPosition < 12 Or GameClock.BallPosition = 14 Then
					ChaseBaseRating = CShort(courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_PrefDrive + courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_PrefDunk / 2)
				Else
					ChaseBaseRating = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_PrefDunk
				End If

				' The same team-strategy and clock rules used for shots scale the drive preference
				' here.
				If teams(GameClock.Possession).ShootThrees = 1 Then
					ChaseBaseRating = CShort(Int(ChaseBaseRating * 0.1))
				End If

				If GameClock.Minutes = 0 And GameClock.Seconds >= 45 Then
					If teams(GameClock.Possession).TwoForOne = 1 Then
						ChaseBaseRating = CShort(ChaseBaseRating * 2)
					End If
				End If

				If GameClock.Minutes = 0 And GameClock.Seconds <= 35 And GameClock.ShotClock <= GameClock.Seconds Then
					If teams(GameClock.Possession).LastShot = 1 Then
						If GameClock.Seconds > 5 Then
							ChaseBaseRating = CShort(Int(ChaseBaseRating * 0.1))
							ZIgnoreChase = True
						End If
					End If
				End If

				' The drive gets the same contest adjustment. If the roll beats the threshold, the
				' handler passes instead.
				ChaseBaseRating = CShort(Int(ChaseBaseRating * ((100 + ContestMod) / 100)))
				If TestPer > ChaseBaseRating Then
					ZNo = False
					CurrentPlay.PlayerDecision = "Pass"
				Else
					CurrentPlay.PlayerDecision = "Drive"
				End If

				' A double team at the ball's spot always forces a pass, whatever the drive roll
				' said.
				If GameClock.DefenseLocation2(GameClock.BallPosition) > 0 Then
					CurrentPlay.PlayerDecision = "Pass"
					ZNo = False
				End If

				BlnDo = ZNo
			End If
		End If

		' True only when the final label is a shot; a drive or any pass returns False.
		GetShotDesire = BlnDo

	End Function

End Class
