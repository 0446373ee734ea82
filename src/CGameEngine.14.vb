' Resolves dead-ball events for the engine: turnovers from fouls that end a play, timeouts, label
' placement after substitutions, the chance that a pending assist is withheld, and per-possession
' energy drain and recovery. The procedures share engine state. Game holds clock, score,
' possession and momentum. CourtPlayers and CourtStats hold the five players on court per side,
' and TeamRosters and BoxScores hold every roster entry. Index 0 is the home side and 1 the
' visitor. TimeOut copies court records back into the roster arrays before it raises energy, and
' it leaves TimeOutTeam at -1 for the next call.
Option Strict Off
Option Explicit On

Partial Public Class CGameEngine
	''' <summary>
	''' One checkbox per side, 0 home and 1 visitor; when checked, TimeOut forces play 3 for that
	''' side in the last 30 seconds whatever the score.
	''' </summary>
	Private RiskyShot() As CheckBox

    ''' <summary>
    ''' Runs when play is dead after a foul; every path sets IsNewPossession, and the defender at
    ''' DefSpot is always credited with a forced turnover.
    ''' </summary>
    Private Sub HandleFoulOnPlay()
        'Handles what happens when play is deadball and a foul occured during the play
        'Charging, being called for riding the dots in the lane, intentional walking into screener, etc
        'Player called for foul, gets Turnover

        If Game.FoulOnPlay = False Then

            'Not a Player-to-Player foul, Defense can get a Turnover
            If PlayCall.PlayerDecision = "Pass" Then
                ' On a pass the turnover is charged to the passer held in PotentialAssistBy, not
                ' to the receiver; the defender is also given a touch.
                CourtStats(Game.Possession, Game.PotentialAssistBy).Turnovers = CourtStats(Game.Possession, Game.PotentialAssistBy).Turnovers + 1
                CourtStats(Game.Defenders, DefSpot).TOForced = CourtStats(Game.Defenders, DefSpot).TOForced + 1
                CourtStats(Game.Defenders, DefSpot).Touches = CourtStats(Game.Defenders, DefSpot).Touches + 1
                ' The popup reads the count after the increment above, so a player's third
                ' turnover shows as 3 TOs.
                frmGameScreen.labPopUp1.Text = CourtPlayers(Game.Possession, Game.PotentialAssistBy).PlayerName & " (" & Teams(Game.Possession).TeamAbbrev & ") - " & CourtStats(Game.Possession, Game.PotentialAssistBy).Turnovers & " TOs"
                ' The path is the league logo folder joined to the team's LogoPath by plain
                ' concatenation, so any separator has to come from one of the two strings.
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & Teams(Game.Possession).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True
            Else
                ' Any other decision charges the player currently holding the ball.
                CourtStats(Game.Possession, Game.PlayerWithBall).Turnovers = CourtStats(Game.Possession, Game.PlayerWithBall).Turnovers + 1
                CourtStats(Game.Defenders, DefSpot).TOForced = CourtStats(Game.Defenders, DefSpot).TOForced + 1
                CourtStats(Game.Defenders, DefSpot).Touches = CourtStats(Game.Defenders, DefSpot).Touches + 1
                frmGameScreen.labPopUp1.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " (" & Teams(Game.Possession).TeamAbbrev & ") - " & CourtStats(Game.Possession, Game.PlayerWithBall).Turnovers & " TOs"
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & Teams(Game.Possession).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True
            End If
            'Set flag so possession changes to defense team
            Game.IsNewPossession = True
        Else
            'Player to player foul (charging is the only one I can think of)
            'Defense gets Charge and Turnover on Charger

            CourtStats(Game.Possession, Game.PlayerWithBall).Turnovers = CourtStats(Game.Possession, Game.PlayerWithBall).Turnovers + 1
            ' The player-to-player branch shows no popup and awards Charges instead of Touches.
            CourtStats(Game.Defenders, DefSpot).TOForced = CourtStats(Game.Defenders, DefSpot).TOForced + 1
            CourtStats(Game.Defenders, DefSpot).Charges = CourtStats(Game.Defenders, DefSpot).Charges + 1

            'Set flag so possession changes to defense team
            Game.IsNewPossession = True

        End If

    End Sub
	''' <summary>
	''' Runs once per timeout, with the kind taken from TimeOutTeam: -1 media, 0 home coach, 1
	''' visitor coach. It adjusts momentum and timeout counts, logs play-by-play, syncs and restores
	''' energy, and re-rolls play calls only for coach timeouts with no foul on the play.
	''' </summary>
	Public Sub TimeOut()

		'Handles what happens during a timeout
		'Free timeout, They reach the set number of player timeouts
		'They reach the game limit timeout


		Dim x As Short
		Dim i As Short
		Dim j As Short

		' Indexed 1 to 5 by court slot; element 0 is never used.
		Dim lRatings(5) As Short
		Dim lRatings2(5) As Short
		Dim lRoll, lBestRating, lBestRatingSpot, lRatingTotal As Short

        playSound("whistle")

        frmGameScreen.imgRef.Image = frmGameScreen.imgRef_timeout.Image
        frmGameScreen.imgRef.Visible = True

        ' Every kind of timeout starts a new possession.
        Game.IsNewPossession = True

        ' Media timeout: momentum moves toward zero but is not clamped, so -2 becomes +2, and +1
        ' becomes -2 in a tournament or 0 otherwise.
        If TimeOutTeam = -1 Then
			'Home media timeout, only Onj momentum changes

			If Game.Momentum < 0 Then
				Game.Momentum = Game.Momentum + 4
			ElseIf Game.Momentum > 0 Then
				If Tournament = True Then
					Game.Momentum = Game.Momentum - 3
				Else
					Game.Momentum = Game.Momentum - 2
				End If
			End If

			' Append the line, then move the caret to the end so the play-by-play box scrolls to
			' the newest text; each branch repeats these three steps.
			frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & vbNewLine & "Media Timeout"
			frmGameScreen.txtPBP.Select(frmGameScreen.txtPBP.Text.Length, 0)
			frmGameScreen.txtPBP.ScrollToCaret()

			' Defined as a coach's timeout so it can be called during deadball
			Game.IsDeadball = True

		ElseIf TimeOutTeam = 0 Then
			'Home coach timeout

			'Reset home timeout length
			HomeCoachTimeoutLength = 0

			' Any length other than 60 is charged against the 30-second timeouts.
			If TimeOutLength = 60 Then
				Game.HomeFullTimeOuts = Game.HomeFullTimeOuts - 1
			Else
				Game.Home30sTimeOuts = Game.Home30sTimeOuts - 1
			End If

			'Momentum changes
			If Game.Momentum < 0 Then
				' Defense called timeout; offense call timeout

				If TimeOutLength = 60 Then
					' Only negative momentum is raised, by 7 for a full timeout and 3 for a short
					' one; the check below then caps it at zero, so -5 after a full timeout ends
					' at 0 rather than +2.
					Game.Momentum = Game.Momentum + 7
				Else
					Game.Momentum = Game.Momentum + 3
				End If
			End If
			' After a home timeout momentum is never positive.
			If Game.Momentum > 0 Then
				Game.Momentum = 0
			End If

			'Defined as a coach's timeout so it can be called during deadball
			Game.IsDeadball = True

			' Update PBP
			frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & vbNewLine & "Timeout called by " & Teams(0).SchoolName & "."
			frmGameScreen.txtPBP.Select(frmGameScreen.txtPBP.Text.Length, 0)
			frmGameScreen.txtPBP.ScrollToCaret()
		ElseIf TimeOutTeam = 1 Then
			'Away coach timeout

			'Reset visitor timeout length
			VisitorCoachTimeoutLength = 0

			If TimeOutLength = 60 Then
				Game.AwayFullTimeOuts = Game.AwayFullTimeOuts - 1
			Else
				Game.Away30sTimeOuts = Game.Away30sTimeOuts - 1
			End If
			'Momentum changes
			If Game.Momentum > 0 Then
				' Visitor timeouts mirror the home case: positive momentum drops by 6 or 3 in a
				' tournament and by 5 or 2 otherwise, then is floored at zero below, so +4 after a
				' full tournament timeout ends at 0.
				If Tournament = True Then

					If TimeOutLength = 60 Then
						Game.Momentum = Game.Momentum - 6
					Else
						Game.Momentum = Game.Momentum - 3
					End If

				Else

					If TimeOutLength = 60 Then
						Game.Momentum = Game.Momentum - 5
					Else
						Game.Momentum = Game.Momentum - 2
					End If

				End If
			End If
			If Game.Momentum < 0 Then
				Game.Momentum = 0
			End If

			'Defined as a coach's timeout so it can be called during deadball
			Game.IsDeadball = True

			' Update PBP
			frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & vbNewLine & "Timeout called by " & Teams(1).SchoolName & "."
			frmGameScreen.txtPBP.Select(frmGameScreen.txtPBP.Text.Length, 0)
			frmGameScreen.txtPBP.ScrollToCaret()

		End If

        ' Play is enabled and all four timeout buttons are disabled, whatever kind of timeout ran.
        frmTopBar.butPlay.Enabled = True
        frmTopBar.butFullTimeout0.Enabled = False
        frmTopBar.but30Timeout0.Enabled = False
        frmTopBar.butFullTimeout1.Enabled = False
        frmTopBar.but30Timeout1.Enabled = False

		'Reset all energy ratings
		'Code to reset the energy ratings on the screen due to a foul out or injury
		For x = 0 To 1
			' Matches roster entries to court slots by PlayerID and copies the court player and
			' stat records over them, so court fatigue and stats are kept before the recovery
			' below.
			For i = 1 To Teams(x).NumPlayers

				For j = 1 To 5

					If TeamRosters(x, i).PlayerID = CourtPlayers(x, j).PlayerID Then
						TeamRosters(x, i) = CourtPlayers(x, j)
						BoxScores(x, i) = CourtStats(x, j)
					End If

				Next j
			Next i
		Next x


		'Calc next block energy
		For x = 0 To 1
			For i = 1 To 5
				' Court energy grows by 3% and is truncated, so 80 becomes Int(82.4) = 82; it is
				' then capped at MaxHealth.
				CourtPlayers(x, i).Rating_CurrentEnergy = Int(CourtPlayers(x, i).Rating_CurrentEnergy * 1.03)
				' Just in case someone has maxed out at 496...

				If CourtPlayers(x, i).Rating_CurrentEnergy > CourtPlayers(x, i).Rating_MaxHealth Then CourtPlayers(x, i).Rating_CurrentEnergy = CourtPlayers(x, i).Rating_MaxHealth
			Next i


		Next x


		'Calc next block energy
		For x = 0 To 1
			For i = 1 To Teams(x).NumPlayers
				' The same 3% boost and MaxHealth cap are applied to every roster entry, bench
				' included.
				TeamRosters(x, i).Rating_CurrentEnergy = Int(TeamRosters(x, i).Rating_CurrentEnergy * 1.03)
				' Just in case someone has maxed out at 496...

				If TeamRosters(x, i).Rating_CurrentEnergy > TeamRosters(x, i).Rating_MaxHealth Then TeamRosters(x, i).Rating_CurrentEnergy = TeamRosters(x, i).Rating_MaxHealth
			Next i
		Next x


		' Injured court players are capped at MaxHealth; the 0 to 100 clamp in the same loop
		' covers roster slots 1 to 5 only.
		For x = 0 To 1

			For i = 1 To 5
				If CourtPlayers(x, i).InjuryID > 0 Then
					If CourtPlayers(x, i).Rating_CurrentEnergy > CourtPlayers(x, i).Rating_MaxHealth Then
						CourtPlayers(x, i).Rating_CurrentEnergy = CourtPlayers(x, i).Rating_MaxHealth
					End If
				End If


				If TeamRosters(x, i).Rating_CurrentEnergy > 100 Then
					TeamRosters(x, i).Rating_CurrentEnergy = 100
				ElseIf TeamRosters(x, i).Rating_CurrentEnergy < 0 Then 
					TeamRosters(x, i).Rating_CurrentEnergy = 0
				End If
			Next i
		Next x
		' The injury cap repeated over the whole roster, 1 to NumPlayers.
		For x = 0 To 1

			For i = 1 To Teams(x).NumPlayers
				If TeamRosters(x, i).InjuryID > 0 Then
					If TeamRosters(x, i).Rating_CurrentEnergy > TeamRosters(x, i).Rating_MaxHealth Then
						TeamRosters(x, i).Rating_CurrentEnergy = TeamRosters(x, i).Rating_MaxHealth
					End If
				End If

			Next i
		Next x


		' Play calls are re-rolled only after a coach timeout (TimeOutTeam 0 or 1) with no foul on
		' the play; a media timeout keeps the current calls.
		If TimeOutTeam >= 0 And Game.FoulOnPlay = False Then
			'Redo playercalled for both teams

			lRoll = Int(100 * Rnd()) + 1

			'Home team
			If HomeControl = 0 Then


				' In both branches the margin tested is the team with the ball trailing: 3 down or
				' a checked RiskyShot forces play 3, and 2 down splits 50/50 between plays 1 and
				' 2.
				If Game.Possession = 0 Then
					If Game.Minutes = 0 And Game.Seconds < 30 Then
						If Game.ScoreAway - Game.ScoreHome = 3 Or RiskyShot(0).CheckState = System.Windows.Forms.CheckState.Checked Then
							Teams(0).PlayCalled = 3
						ElseIf Game.ScoreAway - Game.ScoreHome = 2 Then 
							' A roll of 51 to 100 gives play 1, and 1 to 50 gives play 2.
							If lRoll > 50 Then
								Teams(0).PlayCalled = 1
							Else
								Teams(0).PlayCalled = 2
							End If
						ElseIf lRoll > 60 Then 
							' Default split on the 1 to 100 roll: 61 to 100 gives play 1 (40%), 21
							' to 60 play 2 (40%), and 1 to 20 play 3 (20%).
							Teams(0).PlayCalled = 1
						ElseIf lRoll > 20 Then 
							Teams(0).PlayCalled = 2
						Else
							Teams(0).PlayCalled = 3
						End If
					Else
						If lRoll > 60 Then
							Teams(0).PlayCalled = 1
						ElseIf lRoll > 20 Then 
							Teams(0).PlayCalled = 2
						Else
							Teams(0).PlayCalled = 3
						End If
					End If
				Else
					If Game.Minutes = 0 And Game.Seconds < 30 Then
						If Game.ScoreHome - Game.ScoreAway = 3 Or RiskyShot(0).CheckState = System.Windows.Forms.CheckState.Checked Then
							Teams(0).PlayCalled = 3
						ElseIf Game.ScoreHome - Game.ScoreAway = 2 Then 
							If lRoll > 50 Then
								Teams(0).PlayCalled = 1
							Else
								Teams(0).PlayCalled = 2
							End If
						ElseIf lRoll > 60 Then 
							Teams(0).PlayCalled = 1
						ElseIf lRoll > 20 Then 
							Teams(0).PlayCalled = 2
						Else
							Teams(0).PlayCalled = 3
						End If
					Else
						If lRoll > 60 Then
							Teams(0).PlayCalled = 1
						ElseIf lRoll > 20 Then 
							Teams(0).PlayCalled = 2
						Else
							Teams(0).PlayCalled = 3
						End If
					End If
				End If


				lRatingTotal = 0

				' A fresh roll picks the shooter, separate from the roll that picked the play.
				lRoll = Int(100 * Rnd()) + 1


				' Shooter weights come from the team with the ball: Rating_Scoring for plays 1 and
				' 2, Rating_PrefPerim for play 3.
				If Teams(0).PlayCalled < 3 Then
					For x = 1 To 5
                        lRatings(x) = CourtPlayers(Game.Possession, x).Rating_Scoring
                        lRatingTotal = lRatingTotal + lRatings(x)
                    Next x
				Else
					For x = 1 To 5
						lRatings(x) = CourtPlayers(Game.Possession, x).Rating_PrefPerim
						lRatingTotal = lRatingTotal + lRatings(x)
					Next x
				End If

				' Guards the division below when all five weights are zero; every share is then 0,
				' so the shooter falls to slot 5.
				If lRatingTotal = 0 Then
					lRatingTotal = 1
				End If

				For x = 1 To 5

					' Each share is a truncated percentage, so weights 80, 60, 40, 20, 0 give 40,
					' 30, 20, 10, 0; truncation can leave the shares summing below 100, and that
					' remainder goes to slot 5.
					lRatings2(x) = Int((lRatings(x) / lRatingTotal) * 100)

				Next x

				' Walks the cumulative shares: with 40, 30, 20, 10, 0 a roll of 75 passes 40 and
				' 70 but not 90, so slot 3 shoots. For now PlayerCalled(2) holds a court slot, not
				' an ID.
				If lRoll <= lRatings2(1) Then
					Teams(0).PlayerCalled(2) = 1
				ElseIf lRoll <= lRatings2(1) + lRatings2(2) Then 
					Teams(0).PlayerCalled(2) = 2
				ElseIf lRoll <= lRatings2(1) + lRatings2(2) + lRatings2(3) Then 
					Teams(0).PlayerCalled(2) = 3
				ElseIf lRoll <= lRatings2(1) + lRatings2(2) + lRatings2(3) + lRatings2(4) Then 
					Teams(0).PlayerCalled(2) = 4
				Else
					Teams(0).PlayerCalled(2) = 5
				End If

				' The passer is the highest Rating_Passing among the other four; ties keep the
				' earlier slot because the test is strictly greater than.
				lBestRating = 0
				lBestRatingSpot = 0

                For x = 1 To 5
                    If CourtPlayers(Game.Possession, x).Rating_Passing > lBestRating And x <> Teams(0).PlayerCalled(2) Then
                        lBestRating = CourtPlayers(Game.Possession, x).Rating_Passing
                        lBestRatingSpot = x
                    End If
                Next x

                ' Both picks are converted from court slots to PlayerIDs; the shooter conversion
                ' has to come after the passer loop, which compares against the slot number.
                Teams(0).PlayerCalled(1) = CourtPlayers(Game.Possession, lBestRatingSpot).PlayerID
				Teams(0).PlayerCalled(2) = CourtPlayers(Game.Possession, Teams(0).PlayerCalled(2)).PlayerID

			End If

			'AWAY TEAM
			If VisitorControl = 0 Then

				If Game.Possession = 0 Then
					If Game.Minutes = 0 And Game.Seconds < 30 Then
						' The visitor block repeats the home logic for Teams(1) with RiskyShot(1);
						' its play roll is whatever lRoll holds, which is the home shooter roll
						' when the home block ran.
						If Game.ScoreAway - Game.ScoreHome = 3 Or RiskyShot(1).CheckState = System.Windows.Forms.CheckState.Checked Then
							Teams(1).PlayCalled = 3
						ElseIf Game.ScoreAway - Game.ScoreHome = 2 Then 
							If lRoll > 50 Then
								Teams(1).PlayCalled = 1
							Else
								Teams(1).PlayCalled = 2
							End If
						ElseIf lRoll > 60 Then 
							Teams(1).PlayCalled = 1
						ElseIf lRoll > 20 Then 
							Teams(1).PlayCalled = 2
						Else
							Teams(1).PlayCalled = 3
						End If
					Else
						If lRoll > 60 Then
							Teams(1).PlayCalled = 1
						ElseIf lRoll > 20 Then 
							Teams(1).PlayCalled = 2
						Else
							Teams(1).PlayCalled = 3
						End If
					End If
				Else
					If Game.Minutes = 0 And Game.Seconds < 30 Then
						If Game.ScoreHome - Game.ScoreAway = 3 Or RiskyShot(1).CheckState = System.Windows.Forms.CheckState.Checked Then
							Teams(1).PlayCalled = 3
						ElseIf Game.ScoreHome - Game.ScoreAway = 2 Then 
							If lRoll > 50 Then
								Teams(1).PlayCalled = 1
							Else
								Teams(1).PlayCalled = 2
							End If
						ElseIf lRoll > 60 Then 
							Teams(1).PlayCalled = 1
						ElseIf lRoll > 20 Then 
							Teams(1).PlayCalled = 2
						Else
							Teams(1).PlayCalled = 3
						End If
					Else
						If lRoll > 60 Then
							Teams(1).PlayCalled = 1
						ElseIf lRoll > 20 Then 
							Teams(1).PlayCalled = 2
						Else
							Teams(1).PlayCalled = 3
						End If
					End If
				End If


				lRatingTotal = 0

				lRoll = Int(100 * Rnd()) + 1


				If Teams(1).PlayCalled < 3 Then
					For x = 1 To 5
                        lRatings(x) = CourtPlayers(Game.Possession, x).Rating_Scoring
                        lRatingTotal = lRatingTotal + lRatings(x)
                    Next x
				Else
					For x = 1 To 5
						lRatings(x) = CourtPlayers(Game.Possession, x).Rating_PrefPerim
						lRatingTotal = lRatingTotal + lRatings(x)
					Next x
				End If

				If lRatingTotal = 0 Then
					lRatingTotal = 1
				End If

				For x = 1 To 5
					lRatings2(x) = Int((lRatings(x) / lRatingTotal) * 100)
				Next x


				If lRoll <= lRatings2(1) Then
					Teams(1).PlayerCalled(2) = 1
				ElseIf lRoll <= lRatings2(1) + lRatings2(2) Then 
					Teams(1).PlayerCalled(2) = 2
				ElseIf lRoll <= lRatings2(1) + lRatings2(2) + lRatings2(3) Then 
					Teams(1).PlayerCalled(2) = 3
				ElseIf lRoll <= lRatings2(1) + lRatings2(2) + lRatings2(3) + lRatings2(4) Then 
					Teams(1).PlayerCalled(2) = 4
				Else
					Teams(1).PlayerCalled(2) = 5
				End If

                lBestRating = 0
                lBestRatingSpot = 0


                For x = 1 To 5
                    If CourtPlayers(Game.Possession, x).Rating_Passing > lBestRating And x <> Teams(1).PlayerCalled(2) Then
                        lBestRating = CourtPlayers(Game.Possession, x).Rating_Passing
                        lBestRatingSpot = x
                    End If
                Next x

                ' As in the home block, both visitor picks are drawn from the CourtPlayers of the
                ' team with the ball.
                Teams(1).PlayerCalled(1) = CourtPlayers(Game.Possession, lBestRatingSpot).PlayerID
                Teams(1).PlayerCalled(2) = CourtPlayers(Game.Possession, Teams(1).PlayerCalled(2)).PlayerID

            End If
		End If


		' Reset so that a later call with no team set takes the media branch, and the pending flag
		' is cleared.
		TimeOutTeam = -1
		TimeOutFlag = False

	End Sub
	''' <summary>
	''' Re-anchors each name label 8 units right of and 68 below its player image, for all five
	''' slots on both sides.
	''' </summary>
	Private Sub MovePlayerLabels()

		' This moves the player labels on a substitution.

		Dim i As Short

		For i = 1 To 5
			LabelVisitor(i).Left = PlayerImagesAway(i).Left + 8
			LabelVisitor(i).Top = PlayerImagesAway(i).Top + 68
			LabelHome(i).Left = PlayerImagesHome(i).Left + 8
			LabelHome(i).Top = PlayerImagesHome(i).Top + 68
		Next i

	End Sub
	''' <summary>
	''' Decides whether the pending assist survives. The shot type picks a table, and better passers
	''' get a lower cutoff; a 1 to 100 roll at or under the cutoff sets PotentialAssistBy to 0. The
	''' parameter is passed ByRef but never changed.
	''' </summary>
	Private Sub AssistCheck(ByRef ThreesOrTwos As Short)

        ' added a player group variable to generate assist, the higher the passing rating, the less chance that no one will get assist
        Dim lPlayerGroup As Short
        Dim lRoll As Short

        ' With value 1 a passer rated 65 falls in the 60s band, so 25 of 100 rolls cancel the
        ' assist; any other value uses the gentler table below, where the same passer loses it on
        ' 8.
        If ThreesOrTwos = 1 Then
            If CourtPlayers(Game.Possession, Game.PotentialAssistBy).Rating_Passing >= 90 Then
                lPlayerGroup = 0 'perennial assists leader
            ElseIf CourtPlayers(Game.Possession, Game.PotentialAssistBy).Rating_Passing >= 80 Then
                lPlayerGroup = 15
            ElseIf CourtPlayers(Game.Possession, Game.PotentialAssistBy).Rating_Passing >= 70 Then
                lPlayerGroup = 20
            ElseIf CourtPlayers(Game.Possession, Game.PotentialAssistBy).Rating_Passing >= 60 Then
                lPlayerGroup = 25
            ElseIf CourtPlayers(Game.Possession, Game.PotentialAssistBy).Rating_Passing >= 50 Then
                lPlayerGroup = 30
            ElseIf CourtPlayers(Game.Possession, Game.PotentialAssistBy).Rating_Passing >= 40 Then
                lPlayerGroup = 35
            Else
                lPlayerGroup = 40
            End If

        Else
            ' Ratings of 80 and up never lose the assist here, since the cutoff is 0 and rolls
            ' start at 1.
            If CourtPlayers(Game.Possession, Game.PotentialAssistBy).Rating_Passing >= 90 Then
                lPlayerGroup = 0 'perennial assists leader
            ElseIf CourtPlayers(Game.Possession, Game.PotentialAssistBy).Rating_Passing >= 80 Then
                lPlayerGroup = 0
            ElseIf CourtPlayers(Game.Possession, Game.PotentialAssistBy).Rating_Passing >= 70 Then
                lPlayerGroup = 4
            ElseIf CourtPlayers(Game.Possession, Game.PotentialAssistBy).Rating_Passing >= 60 Then
                lPlayerGroup = 8
            ElseIf CourtPlayers(Game.Possession, Game.PotentialAssistBy).Rating_Passing >= 50 Then
                lPlayerGroup = 13
            ElseIf CourtPlayers(Game.Possession, Game.PotentialAssistBy).Rating_Passing >= 40 Then
                lPlayerGroup = 17
            Else
                lPlayerGroup = 26
            End If

        End If
        lRoll = CShort(Int(Rnd() * 100) + 1)

        ' Setting 0 removes the passer slot that an assist would be credited to.
        If lRoll <= lPlayerGroup Then Game.PotentialAssistBy = 0

    End Sub
	''' <summary>
	''' Applies one possession of fatigue to the ten court players and recovery to roster entries,
	''' then clamps energy. The drain is 9 x (0.075 - energy x endurance / 150000) x factor, so
	''' tired or low-endurance players lose more. For example, energy 100 and endurance 60 give
	''' 0.075 - 0.04 = 0.035, and times 1.15 and 9 that is about 0.36.
	''' </summary>
	Private Sub PlayerLeavesCourt()

        Dim x, i As Short


        For x = 0 To 1

            ' And binds before Or, so this branch takes the side with the ball, plus the defenders
            ' when DefensePressure is under 4; defenders under heavier pressure use the larger
            ' factors in the Else branch.
            If Game.Possession = x Or Game.Defenders = x And PlayCall.DefensePressure < 4 Then
                For i = 1 To 5
                    ' All players on court tire more quickly

                    If CourtPlayers(x, i).Rating_Scoring > 30 Then
                        ' DefenseSet 6 to 9 raises the factor: 1.66 against 1.15 for players with
                        ' Rating_Scoring above 30, and 1.92 against 1.41 for the rest.
                        If PlayCall.DefenseSet >= 6 And PlayCall.DefenseSet <= 9 Then
                            CourtPlayers(x, i).Rating_CurrentEnergy = CourtPlayers(x, i).Rating_CurrentEnergy - (9 * (((0.075 - (CourtPlayers(x, i).Rating_CurrentEnergy * CourtPlayers(x, i).Rating_Endurance) / 150000) * 1.66)))
                        Else
                            CourtPlayers(x, i).Rating_CurrentEnergy = CourtPlayers(x, i).Rating_CurrentEnergy - (9 * ((0.075 - (CourtPlayers(x, i).Rating_CurrentEnergy * CourtPlayers(x, i).Rating_Endurance) / 150000) * 1.15))
                        End If

                        ' Energy is floored at zero after every drain; the term itself turns into
                        ' a gain once energy x endurance exceeds 11250.
                        If CourtPlayers(x, i).Rating_CurrentEnergy < 0 Then CourtPlayers(x, i).Rating_CurrentEnergy = 0

                    Else
                        ' Weak defensive players also tire more quickly

                        If PlayCall.DefenseSet >= 6 And PlayCall.DefenseSet <= 9 Then
                            CourtPlayers(x, i).Rating_CurrentEnergy = CourtPlayers(x, i).Rating_CurrentEnergy - (9 * ((0.075 - (CourtPlayers(x, i).Rating_CurrentEnergy * CourtPlayers(x, i).Rating_Endurance) / 150000) * 1.92))
                        Else
                            CourtPlayers(x, i).Rating_CurrentEnergy = CourtPlayers(x, i).Rating_CurrentEnergy - (9 * ((0.075 - (CourtPlayers(x, i).Rating_CurrentEnergy * CourtPlayers(x, i).Rating_Endurance) / 150000) * 1.41))
                        End If

                        If CourtPlayers(x, i).Rating_CurrentEnergy < 0 Then CourtPlayers(x, i).Rating_CurrentEnergy = 0

                    End If
                Next i

            Else
                For i = 1 To 5

                    If CourtPlayers(x, i).Rating_Scoring > 30 Then
                        If PlayCall.DefenseSet >= 6 And PlayCall.DefenseSet <= 9 Then
                            ' Defenders under pressure drain hardest: 3.07 or 1.54 with scoring
                            ' above 30, and 3.71 or 1.92 otherwise, the first of each pair for
                            ' DefenseSet 6 to 9.
                            CourtPlayers(x, i).Rating_CurrentEnergy = CourtPlayers(x, i).Rating_CurrentEnergy - (9 * ((0.075 - (CourtPlayers(x, i).Rating_CurrentEnergy * CourtPlayers(x, i).Rating_Endurance) / 150000) * 3.07))
                        Else
                            CourtPlayers(x, i).Rating_CurrentEnergy = CourtPlayers(x, i).Rating_CurrentEnergy - (9 * ((0.075 - (CourtPlayers(x, i).Rating_CurrentEnergy * CourtPlayers(x, i).Rating_Endurance) / 150000) * 1.54))
                        End If

                        If CourtPlayers(x, i).Rating_CurrentEnergy < 0 Then CourtPlayers(x, i).Rating_CurrentEnergy = 0
                    Else
                        If PlayCall.DefenseSet >= 6 And PlayCall.DefenseSet <= 9 Then
                            CourtPlayers(x, i).Rating_CurrentEnergy = CourtPlayers(x, i).Rating_CurrentEnergy - (9 * ((0.075 - (CourtPlayers(x, i).Rating_CurrentEnergy * CourtPlayers(x, i).Rating_Endurance) / 150000) * 3.71))
                        Else
                            CourtPlayers(x, i).Rating_CurrentEnergy = CourtPlayers(x, i).Rating_CurrentEnergy - (9 * ((0.075 - (CourtPlayers(x, i).Rating_CurrentEnergy * CourtPlayers(x, i).Rating_Endurance) / 150000) * 1.92))
                        End If

                        If CourtPlayers(x, i).Rating_CurrentEnergy < 0 Then CourtPlayers(x, i).Rating_CurrentEnergy = 0
                    End If
                Next i

            End If

        Next x


        ' Every roster entry from 1 to NumPlayers gains the same term times 2 (scoring above 30)
        ' or 1.2, so the gain shrinks as energy rises; energy 50 and endurance 60 give 9 x (0.075
        ' - 0.02) x 2 = 0.99.
        For x = 0 To 1
            For i = 1 To Teams(x).NumPlayers

                If TeamRosters(x, i).Rating_Scoring > 30 Then
                    TeamRosters(x, i).Rating_CurrentEnergy = TeamRosters(x, i).Rating_CurrentEnergy + (9 * ((0.075 - (TeamRosters(x, i).Rating_CurrentEnergy * TeamRosters(x, i).Rating_Endurance) / 150000) * 2))
                Else
                    TeamRosters(x, i).Rating_CurrentEnergy = TeamRosters(x, i).Rating_CurrentEnergy + (9 * ((0.075 - (TeamRosters(x, i).Rating_CurrentEnergy * TeamRosters(x, i).Rating_Endurance) / 150000) * 1.2))


                End If

                ' Clamped to 0 to 100 straight away, and again after the injury cap below.
                If TeamRosters(x, i).Rating_CurrentEnergy > 100 Then
                    TeamRosters(x, i).Rating_CurrentEnergy = 100
                ElseIf TeamRosters(x, i).Rating_CurrentEnergy < 0 Then 
                    TeamRosters(x, i).Rating_CurrentEnergy = 0
                End If
            Next i
        Next x

        For x = 0 To 1
            For i = 1 To Teams(x).NumPlayers


                ' Injured players cannot recover past MaxHealth.
                If TeamRosters(x, i).InjuryID > 0 Then
                    If TeamRosters(x, i).Rating_CurrentEnergy > TeamRosters(x, i).Rating_MaxHealth Then
                        TeamRosters(x, i).Rating_CurrentEnergy = TeamRosters(x, i).Rating_MaxHealth
                    End If
                End If

                If TeamRosters(x, i).Rating_CurrentEnergy > 100 Then
                    TeamRosters(x, i).Rating_CurrentEnergy = 100
                ElseIf TeamRosters(x, i).Rating_CurrentEnergy < 0 Then 
                    TeamRosters(x, i).Rating_CurrentEnergy = 0
                End If
            Next i
        Next x


    End Sub
End Class
