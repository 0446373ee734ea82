' Drives the roster form: it shows a text description for the chosen offensive and defensive set,
' loads the selected team's roster screen, fills the substitution matrix for a chosen game
' situation, and fills the position chart. LoadRoster is the entry point. It sets StratEntry,
' sorts CurDepthChart by position and calls RosterMenu before it reads the strategy buttons'
' visibility. It then calls ShowRosterOption, UpdateCPChart and ResetStrategies in that order. The
' methods share form-level state: StratEntry, SubMatrix, DummyTeamList, DepthUpdating and
' LatestSituation. Team and player data are read through TeamList and PlayerList, keyed by
' League.TeamLoaded and by player ids.
Option Strict Off
Option Explicit On

Partial Public Class frmRoster
	Inherits LoadOnceForm
    ''' <summary>
    ''' Maps the offensive-set index to its description text. Index 0 gets a single space. Any other
    ''' index, including -1 when nothing is selected or anything above 10, leaves the previous text
    ''' in place.
    ''' </summary>
    Private Sub cmbOffSet_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOffSet.SelectedIndexChanged
        If cmbOffSet.SelectedIndex = 0 Then
            labOffDescription.Text = " "
        ElseIf cmbOffSet.SelectedIndex = 1 Then
            labOffDescription.Text = "The motion offense is your basic offensive set. It requires movement by players without the ball but keeps the primary post players around the lane while allowing the guards and small forward to roam the outside or cut to the basket."
        ElseIf cmbOffSet.SelectedIndex = 2 Then
            labOffDescription.Text = "The flex offense requires all five players to be good ball handlers and passers. When run correctly easy shots are freed up in the low and high posts for all players but the big men must be able to handle the ball and pass effectively."
        ElseIf cmbOffSet.SelectedIndex = 3 Then
            labOffDescription.Text = "The high post offense draws opposing big men away from the basket while attempting to allow swingmen the opportunity to post up but the downside is your big players will be out of position for offensive rebounds."
        ElseIf cmbOffSet.SelectedIndex = 4 Then
            labOffDescription.Text = "The shuffle offense is a continuous movement offense that really attempts to push the ball into the low and high posts through a series of quick cuts, passes and ball reversal. Works best with guards who are comfortable in the posts."
        ElseIf cmbOffSet.SelectedIndex = 5 Then
            labOffDescription.Text = "The Princeton offense attempts to get as many layups and easy shots as possible through a series of back door basket cuts. A good passing center is crucial to the success of this offense as well as well trained players making good cuts."
        ElseIf cmbOffSet.SelectedIndex = 6 Then
            labOffDescription.Text = "The triangle offense attempts to overload one side of the floor in an attempt to get the ball to a player in the post. It is a more traditional offense in the fact that big guys tend to stay around the basket with guards on the outside."
        ElseIf cmbOffSet.SelectedIndex = 7 Then
            labOffDescription.Text = "The 5 out offense is designed for teams with good perimeter players at all positions. Much of the time the ball is behind the arc allowing for many outside shot attempts with the downside being very few offensive rebound chances."
        ElseIf cmbOffSet.SelectedIndex = 8 Then
            labOffDescription.Text = "The 1-3-1 zone attack is most effective against a 1-3-1 zone defense because it can take advantage of the opportunities in the corners and low posts. Quick passes finding the holes in the zone lead to easy scores."
        ElseIf cmbOffSet.SelectedIndex = 9 Then
            labOffDescription.Text = "The 2-3 zone attack is most effective against a 2-3 zone defense by taking advantage of the opportunities to score outside from the point and the wings as well as inside from the high post if players make smart cuts and passes."
        ElseIf cmbOffSet.SelectedIndex = 10 Then
            labOffDescription.Text = "The 1-2-2 zone attack is most effective against a 1-2-2 or 3-2 zone. The shooting guard will roam the baseline looking for scoring chances in the corners and short corners with the point and post players also able to get good shots."
        End If
    End Sub
    ''' <summary>
    ''' Uses the same index-to-text mapping as the offense handler, but for the defensive set. Index
    ''' 0 blanks the label, and an index outside 1 to 10 leaves it unchanged.
    ''' </summary>
    Private Sub cmbDefSet_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDefSet.SelectedIndexChanged
        If cmbDefSet.SelectedIndex = 0 Then
            labDefDescription.Text = " "
        ElseIf cmbDefSet.SelectedIndex = 1 Then
            labDefDescription.Text = "Your basic half court man to man defense, it requires players with strong one on one defensive skills to defend the ball as well as offer help on drives."
        ElseIf cmbDefSet.SelectedIndex = 2 Then
            labDefDescription.Text = "The 2-3 Zone (also called a 2-1-2) does a good job of defending the paint and is good for defensive rebounding but gives up open shots at the wings, point and high posts."
        ElseIf cmbDefSet.SelectedIndex = 3 Then
            labDefDescription.Text = "The 1-3-1 Zone is good for defending outside shooters at the point and wings but allows the offense to attack from the corners and low post."
        ElseIf cmbDefSet.SelectedIndex = 4 Then
            labDefDescription.Text = "The 1-2-2 Zone is good for defending teams that shoot well from the outside however it does allow the offense more opportunities to score from the high posts and corners."
        ElseIf cmbDefSet.SelectedIndex = 5 Then
            labDefDescription.Text = "The 3-2 Zone is similar to a 1-2-2 zone except that there is less pressure on the ball at the top of the key opting instead to take away the high post area."
        ElseIf cmbDefSet.SelectedIndex = 6 Then
            labDefDescription.Text = "A full court man to man press can be effective if you have high energy, athletic players who are good ball defenders. This press will generate the fewest steals but also give up the fewest breaks and will tire the offense."
        ElseIf cmbDefSet.SelectedIndex = 7 Then
            labDefDescription.Text = "The 1-2-1-1 diamond press offers the biggest risk/reward opportunity by trapping the inbound pass, hoping for a quick steal close to the basket. However it can allow for easy baskets against good passing teams."
        ElseIf cmbDefSet.SelectedIndex = 8 Then
            labDefDescription.Text = "The 1-2-2 press attempts to trap midway in the backcourt trying to force a pass that can be stolen around midcourt. Stolen passes don't necessarily result in easy baskets and fewer easy scores are given up as a result."
        ElseIf cmbDefSet.SelectedIndex = 9 Then
            labDefDescription.Text = "The 2-2-1 press is a deceptive press which tries to force a ballhandler into a trap at midcourt. This is the safest of the full court presses in terms of baskets given up but also results in the fewest fast breaks on steals."
        ElseIf cmbDefSet.SelectedIndex = 10 Then
            labDefDescription.Text = "The 2-2-1 HC press is a trap run in the half court so it's the least taxing on your players. Attempts to trap can be made at the wings and corners although good guards have the ability to pick the trap apart in the half court."
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the whole roster screen for League.TeamLoaded. It sets the logos and header, the
    ''' sorted depth chart, the record labels, the visible panel and the menu buttons, then
    ''' refreshes the list, the position chart and the strategies.
    ''' </summary>
    Private Sub LoadRoster()
		
		' The current images are captured before new ones are assigned, so they can be disposed
		' only once no PictureBox still points at them.
		Dim oldLogo As Image = imgLogo.Image
		Dim oldTeamLogo As Image = imgTeamLogo0.Image
		' The logo path is the league logo folder joined with the team's own logo path. If the
		' file is missing, the box is cleared rather than an exception being thrown.
		If (fileExists(League.GetLogoPath & TeamList.Item(League.TeamLoaded).GetLogoPath)) Then
            imgLogo.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(League.TeamLoaded).GetLogoPath)
        Else
            imgLogo.Image = Nothing
        End If

        labTeamName.Text = TeamList.Item(League.TeamLoaded).GetSchoolName()
        ' Places the name so its right edge ends 10 pixels left of the logo, using the label's
        ' current width.
        labTeamName.Left = imgLogo.Left - labTeamName.Width - 10
		
		' The form is in edit mode when no user is loaded (UserLoaded 0) or when the loaded user
		' is the team's coach in slot 1. UpdateCPChart reads StratEntry to lock or unlock the
		' position chart.
		If UserLoaded = 0 Then
			StratEntry = True
		ElseIf TeamList.Item(League.TeamLoaded).GetCoachID(1) = UserLoaded Then 
			StratEntry = True
		Else
			StratEntry = False
		End If
		
		If (fileExists(League.GetLogoPath & TeamList.Item(League.TeamLoaded).GetLogoPath)) Then
            ' Both PictureBoxes now reference the same Image object instead of loading the file
            ' twice.
            imgTeamLogo0.Image = imgLogo.Image
        Else
            imgTeamLogo0.Image = Nothing
        End If
        ' Disposal happens only after both boxes hold their new images. Because the previous load
        ' also shared one image between the boxes, the identity check on the next line stops the
        ' same object from being disposed twice.
        If oldLogo IsNot Nothing Then oldLogo.Dispose()
        If oldTeamLogo IsNot Nothing AndAlso oldTeamLogo IsNot oldLogo Then oldTeamLogo.Dispose()
		
		' pval2 is the temporary value for the swaps in the sort below.
		Dim i, j, pval2 As Short
		' Copies the team's current players into slots 1 to NumPlayers and records each player's
		' position beside them for the sort.
		For i = 1 To TeamList.Item(League.TeamLoaded).NumPlayers
			CurDepthChart(i) = TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)
			CurPosChart(i) = PlayerList.Item(CurDepthChart(i)).Position
		Next i

		' Unused slots get player 0 and position 100 so the sort pushes them to the end. This
		' needs CurDepthChart and CurPosChart to hold indexes 1 to 15.
		If TeamList.Item(League.TeamLoaded).NumPlayers < 15 Then
			For i = TeamList.Item(League.TeamLoaded).NumPlayers + 1 To 15
				CurDepthChart(i) = 0
				CurPosChart(i) = 100
			Next i
		End If
		' This bubble sort runs 15 passes over the 14 neighbouring pairs, and CurDepthChart moves with
		' CurPosChart so each player stays with his position. It only swaps on a strict greater-than, so
		' players with the same position keep their roster order. For example, positions 3,1,1
		' become 1,1,3.
		For i = 1 To 15
			For j = 1 To 14
				If CurPosChart(j) > CurPosChart(j + 1) Then
					pval2 = CurPosChart(j)
					CurPosChart(j) = CurPosChart(j + 1)
					CurPosChart(j + 1) = pval2
					pval2 = CurDepthChart(j)
					CurDepthChart(j) = CurDepthChart(j + 1)
					CurDepthChart(j + 1) = pval2
				End If
			Next j
		Next i

        ' Zeroes RecruitOrder slots 1 to 1800 each time a roster is loaded.
        For i = 1 To 1800
            RecruitOrder(i) = 0
        Next i

        With TeamList.Item(League.TeamLoaded)
            labSchoolName.Text = .GetSchoolName
            labMascotName.Text = .GetMascotName
            ' Each record is shown as wins, a dash, then losses; for example, 12 wins and 3 losses
            ' show "12-3".
            labRecord.Text = .Wins & "-" & .Losses
            labConference.Text = .ConfWins & "-" & .ConfLosses
            labHomeRecord.Text = .HomeWins & "-" & .HomeLosses
            labAwayRecord.Text = .AwayWins & "-" & .AwayLosses
            ' A rank of 0 or below shows "NR". The RPI rank is shown as stored, with no such
            ' check.
            If .Rank > 0 Then
                labRank.Text = .Rank
            Else
                labRank.Text = "NR"
            End If
            labRPI.Text = .RPIRank
        End With
		
		' The screen always opens on the team-info panel. That panel's button is hidden while the
		' buttons for the other three panels are shown.
		fraTeamInfo.Visible = True
		fraDepthChart.Visible = False
		fraSubMatrix.Visible = False
		fraKey.Visible = False
		
		butTeamInfo.Visible = False
		butDepthChart.Visible = True
		butSubMatrix.Visible = True
		butKey.Visible = True
		
		' The selected list number is saved before RosterMenu and written back afterwards. Val of
		' non-numeric text gives 0, so the box then holds "0", and ShowRosterOption shows no list
		' for it.
		Dim rosterOption As Short = Val(txtRosterOption.Text)
		
		RosterMenu()
		
		txtRosterOption.Text = rosterOption
		
		' Option 4 falls back to "1" when both strategy buttons are hidden. RosterMenu sets that
		' visibility just above, so it must run before this check.
		If rosterOption = 4 Then
			If butStrategy.Visible = False And butStrategy2.Visible = False Then
				txtRosterOption.Text = "1" 
			End If
		End If
		
		' The list is shown first, then the position chart is filled, then the strategies are
		' reset.
		Call ShowRosterOption
		Call UpdateCPChart
		Call ResetStrategies
		
    End Sub
    ''' <summary>
    ''' Sets the visibility of the menu buttons. The four pairs for roster, stats, team stats and
    ''' injury are always shown. The ratings and strategy pairs are shown only when allowed, with
    ''' butRatingsDIS or butStrategyDIS shown in their place otherwise.
    ''' </summary>
    Private Sub RosterMenu()
        butRoster.Visible = True
        butStats.Visible = True
        butTeamStats.Visible = True
        butInjury.Visible = True

        butRoster2.Visible = True
        butStats2.Visible = True
        butTeamStats2.Visible = True
        butInjury2.Visible = True

        ' When League.NoRatings is True, both ratings buttons are hidden and butRatingsDIS is
        ' shown.
        If League.NoRatings = False Then
            butRatings.Visible = True
            butRatings2.Visible = True
            butRatingsDIS.Visible = False
        Else
            butRatings.Visible = False
            butRatings2.Visible = False
            butRatingsDIS.Visible = True
        End If

        If UserLoaded = 0 Then
            butStrategy.Visible = True
            butStrategy2.Visible = True
            butStrategyDIS.Visible = False
        ElseIf TeamList.Item(League.TeamLoaded).GetCoachID(1) = UserLoaded Or UserLoaded = 0 Or CoachList.Item(UserLoaded).TeamID = League.TeamLoaded Then
            butStrategy.Visible = True
            butStrategy2.Visible = True
            butStrategyDIS.Visible = False
        Else
            butStrategy.Visible = False
            butStrategy2.Visible = False
            butStrategyDIS.Visible = True
        End If
    End Sub
    Public Sub ShowRosterOption()

        ' Any previously chosen player is cleared, and the cut and redshirt buttons start disabled
        ' on every list change.
        CutPlayer = 0
        butCutPlayer.Enabled = False
        butRedshirt.Enabled = False

        If blnEventsReady = True Then
            ' Only the text "1" to "5" shows a list. Any other text, or blnEventsReady being False,
            ' leaves the list unchanged.
            If txtRosterOption.Text = "1" Then
                ShowCurrent()
            ElseIf txtRosterOption.Text = "2" Then
                ShowReturn()
            ElseIf txtRosterOption.Text = "3" Then
                ShowFormer()
            ElseIf txtRosterOption.Text = "4" Then
                ShowRecruit()
            ElseIf txtRosterOption.Text = "5" Then
                ShowPreview()
            End If
        End If

        ' The depth-chart branch is empty, so nothing extra happens there. Only a visible
        ' sub-matrix panel is redrawn, by calling the situation handler directly with a new
        ' EventArgs.
        If fraDepthChart.Visible = True Then
        ElseIf fraSubMatrix.Visible = True Then
			Call cmbSituation_SelectedIndexChanged(cmbSituation, New System.EventArgs())
		End If

    End Sub
    ''' <summary>
    ''' Fills the substitution matrix for the chosen situation. It sets the background image, reads
    ''' the player ids for each of the five label groups from the team, and shows each player's last
    ''' name and jersey number or "&lt;EMPTY&gt;".
    ''' </summary>
    Private Sub cmbSituation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSituation.SelectedIndexChanged
        
		DummyTeamList = Nothing
		DummyTeamList = TeamList
		
		Dim i As Short
		
		' The old background is kept so it can be disposed after the new image has been assigned.
		Dim oldBackground As Image = fraSubMatrix.BackgroundImage

		With DummyTeamList.Item(League.TeamLoaded)
			' Indexes 0 to 3 use a five-row layout with their own image. Any index of 4 or more
			' uses matrixM.png and only rows 1 and 2.
			If cmbSituation.SelectedIndex < 4 Then
				If cmbSituation.SelectedIndex = 0 Then
                    fraSubMatrix.BackgroundImage = Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/matrix1.png")
				ElseIf cmbSituation.SelectedIndex = 1 Then
                    fraSubMatrix.BackgroundImage = Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/matrix2.png")
				ElseIf cmbSituation.SelectedIndex = 2 Then
                    fraSubMatrix.BackgroundImage = Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/matrix3.png")
                ElseIf cmbSituation.SelectedIndex = 3 Then
                    fraSubMatrix.BackgroundImage = Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/matrix4.png")
                End If

				For i = 1 To 5
					' The slot block comes from SelectedValue times 5 plus the row, while the
					' image and layout come from SelectedIndex. For example, a SelectedValue of 2
					' reads slots 11 to 15. The first SubMatrix index picks the label group labOn1
					' to labOn5, and the second picks the row within it.
					SubMatrix(1, i) = .GetSubMatrix(1, cmbSituation.SelectedValue * 5 + i)
					SubMatrix(2, i) = .GetSubMatrix(2, cmbSituation.SelectedValue * 5 + i)
					SubMatrix(3, i) = .GetSubMatrix(3, cmbSituation.SelectedValue * 5 + i)
					SubMatrix(4, i) = .GetSubMatrix(4, cmbSituation.SelectedValue * 5 + i)
					SubMatrix(5, i) = .GetSubMatrix(5, cmbSituation.SelectedValue * 5 + i)
				Next i

				For i = 1 To 5
					' An id of 0 or less counts as no player and shows "<EMPTY>" with a blank
					' jersey. Any positive id is looked up in PlayerList.
					If SubMatrix(1, i) > 0 Then
						labOn1(i).Text = PlayerList.Item(SubMatrix(1, i)).GetLastName
						labOn1No(i).Text = PlayerList.Item(SubMatrix(1, i)).JerseyNum
					Else
						labOn1(i).Text = "<EMPTY>"
						labOn1No(i).Text = ""
					End If
					If SubMatrix(2, i) > 0 Then
						labOn2(i).Text = PlayerList.Item(SubMatrix(2, i)).GetLastName
						labOn2No(i).Text = PlayerList.Item(SubMatrix(2, i)).JerseyNum
					Else
						labOn2(i).Text = "<EMPTY>"
						labOn2No(i).Text = ""
					End If
					If SubMatrix(3, i) > 0 Then
						labOn3(i).Text = PlayerList.Item(SubMatrix(3, i)).GetLastName
						labOn3No(i).Text = PlayerList.Item(SubMatrix(3, i)).JerseyNum
					Else
						labOn3(i).Text = "<EMPTY>"
						labOn3No(i).Text = ""
					End If
					If SubMatrix(4, i) > 0 Then
						labOn4(i).Text = PlayerList.Item(SubMatrix(4, i)).GetLastName
						labOn4No(i).Text = PlayerList.Item(SubMatrix(4, i)).JerseyNum
					Else
						labOn4(i).Text = "<EMPTY>"
						labOn4No(i).Text = ""
					End If
					If SubMatrix(5, i) > 0 Then
						labOn5(i).Text = PlayerList.Item(SubMatrix(5, i)).GetLastName
						labOn5No(i).Text = PlayerList.Item(SubMatrix(5, i)).JerseyNum
					Else
						labOn5(i).Text = "<EMPTY>"
						labOn5No(i).Text = ""
					End If
				Next i
			Else
                fraSubMatrix.BackgroundImage = Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/matrixM.png")

				For i = 1 To 2
					' Only the first two slots of the block are read here. For example, a
					' SelectedValue of 4 reads slots 21 and 22 for each group.
					SubMatrix(1, i) = .GetSubMatrix(1, cmbSituation.SelectedValue * 5 + i)
					SubMatrix(2, i) = .GetSubMatrix(2, cmbSituation.SelectedValue * 5 + i)
					SubMatrix(3, i) = .GetSubMatrix(3, cmbSituation.SelectedValue * 5 + i)
					SubMatrix(4, i) = .GetSubMatrix(4, cmbSituation.SelectedValue * 5 + i)
					SubMatrix(5, i) = .GetSubMatrix(5, cmbSituation.SelectedValue * 5 + i)
				Next i

				For i = 1 To 2
					If SubMatrix(1, i) > 0 Then
						labOn1(i).Text = PlayerList.Item(SubMatrix(1, i)).GetLastName
						labOn1No(i).Text = PlayerList.Item(SubMatrix(1, i)).JerseyNum
					Else
						labOn1(i).Text = "<EMPTY>"
						labOn1No(i).Text = ""
					End If
					If SubMatrix(2, i) > 0 Then
						labOn2(i).Text = PlayerList.Item(SubMatrix(2, i)).GetLastName
						labOn2No(i).Text = PlayerList.Item(SubMatrix(2, i)).JerseyNum
					Else
						labOn2(i).Text = "<EMPTY>"
						labOn2No(i).Text = ""
					End If
					If SubMatrix(3, i) > 0 Then
						labOn3(i).Text = PlayerList.Item(SubMatrix(3, i)).GetLastName
						labOn3No(i).Text = PlayerList.Item(SubMatrix(3, i)).JerseyNum
					Else
						labOn3(i).Text = "<EMPTY>"
						labOn3No(i).Text = ""
					End If
					If SubMatrix(4, i) > 0 Then
						labOn4(i).Text = PlayerList.Item(SubMatrix(4, i)).GetLastName
						labOn4No(i).Text = PlayerList.Item(SubMatrix(4, i)).JerseyNum
					Else
						labOn4(i).Text = "<EMPTY>"
						labOn4No(i).Text = ""
					End If
					If SubMatrix(5, i) > 0 Then
						labOn5(i).Text = PlayerList.Item(SubMatrix(5, i)).GetLastName
						labOn5No(i).Text = PlayerList.Item(SubMatrix(5, i)).JerseyNum
					Else
						labOn5(i).Text = "<EMPTY>"
						labOn5No(i).Text = ""
					End If
				Next i
				
				' Rows 3 to 5 are blanked with a single space, and their jersey labels are
				' disabled further down.
				For i = 3 To 5
					labOn1(i).Text = " "
					labOn2(i).Text = " "
					labOn3(i).Text = " "
					labOn4(i).Text = " "
					labOn5(i).Text = " "
					labOn1No(i).Text = " "
					labOn2No(i).Text = " "
					labOn3No(i).Text = " "
					labOn4No(i).Text = " "
					labOn5No(i).Text = " "
				Next i

			End If
		End With

		' The old image is disposed only when a different one was assigned. With SelectedIndex -1,
		' which is below 4 but matches no branch, the background is never replaced, and this check
		' keeps the image that is still in use.
		If oldBackground IsNot Nothing AndAlso oldBackground IsNot fraSubMatrix.BackgroundImage Then oldBackground.Dispose()

		' The jersey labels in rows 1 and 2 are always enabled. Those in rows 3 to 5 are enabled
		' only for five-row situations.
		For i = 1 To 2
			labOn1No(i).Enabled = True
			labOn2No(i).Enabled = True
			labOn3No(i).Enabled = True
			labOn4No(i).Enabled = True
			labOn5No(i).Enabled = True
		Next i
		
		If cmbSituation.SelectedIndex < 4 Then
			For i = 3 To 5
				labOn1No(i).Enabled = True
				labOn2No(i).Enabled = True
				labOn3No(i).Enabled = True
				labOn4No(i).Enabled = True
				labOn5No(i).Enabled = True
			Next i
		Else
			For i = 3 To 5
				labOn1No(i).Enabled = False
				labOn2No(i).Enabled = False
				labOn3No(i).Enabled = False
				labOn4No(i).Enabled = False
				labOn5No(i).Enabled = False
			Next i
		End If
		
		' Records the index just drawn, which is -1 if nothing is selected.
		LatestSituation = cmbSituation.SelectedIndex
	End Sub
	
	''' <summary>
	''' Rebuilds the 15-row position chart from the team's depth chart. It resets every row, fills
	''' the occupied ones, locks all rows when StratEntry is False, and then greys out redshirted or
	''' badly injured players.
	''' </summary>
	Private Sub UpdateCPChart()
		' DepthUpdating stays False for the whole rebuild and becomes True only at the end.
		DepthUpdating = False
		Dim FoundFouled As Boolean
		Dim i As Short
		' Every row starts blank, unchecked and disabled, but with its checkboxes visible, so rows
		' left empty later keep disabled boxes.
		For i = 1 To 15
			labCPPlayer(i).Text = " "
			labCPPlayer(i).Enabled = False
			chkCPPG(i).CheckState = System.Windows.Forms.CheckState.Unchecked
			chkCPSG(i).CheckState = System.Windows.Forms.CheckState.Unchecked
			chkCPSF(i).CheckState = System.Windows.Forms.CheckState.Unchecked
            chkCPPF(i).CheckState = System.Windows.Forms.CheckState.Unchecked
            chkCPC(i).CheckState = System.Windows.Forms.CheckState.Unchecked
            chkCPPG(i).Enabled = False
            chkCPSG(i).Enabled = False
            chkCPSF(i).Enabled = False
            chkCPPF(i).Enabled = False
            chkCPC(i).Enabled = False
            chkCPPG(i).Visible = True
            chkCPSG(i).Visible = True
            chkCPSF(i).Visible = True
            chkCPPF(i).Visible = True
            chkCPC(i).Visible = True
            txtCPSubOut(i).Text = " "
            txtCPSubOut(i).Enabled = False
		Next i
		DummyTeamList = Nothing
        DummyTeamList = TeamList

        With DummyTeamList.Item(League.TeamLoaded)
            For i = 1 To 15
                If .GetDepthChart(i) > 0 Then
                    ' The full name counts first name, a space and last name. Above 14 characters
                    ' it shortens to an initial, ". " and the last name. For example, an 8-letter
                    ' first name and a 7-letter last name give 16 characters, so the short form is
                    ' used.
                    If Len(PlayerList.Item(.GetDepthChart(i)).GetFirstName & " " & PlayerList.Item(.GetDepthChart(i)).GetLastName) > 14 Then
                        labCPPlayer(i).Text = Trim(Mid(PlayerList.Item(.GetDepthChart(i)).GetFirstName, 1, 1)) & ". " & PlayerList.Item(.GetDepthChart(i)).GetLastName
                    Else
                        labCPPlayer(i).Text = PlayerList.Item(.GetDepthChart(i)).GetFirstName & " " & PlayerList.Item(.GetDepthChart(i)).GetLastName
                    End If
                    labCPPlayer(i).Enabled = True
                    ' Each position flag is tested on its own, so a player can have several boxes
                    ' checked.
                    If PlayerList.Item(.GetDepthChart(i)).DepthPG = True Then chkCPPG(i).CheckState = System.Windows.Forms.CheckState.Checked
                    If PlayerList.Item(.GetDepthChart(i)).DepthSG = True Then chkCPSG(i).CheckState = System.Windows.Forms.CheckState.Checked
                    If PlayerList.Item(.GetDepthChart(i)).DepthSF = True Then chkCPSF(i).CheckState = System.Windows.Forms.CheckState.Checked
                    If PlayerList.Item(.GetDepthChart(i)).DepthPF = True Then chkCPPF(i).CheckState = System.Windows.Forms.CheckState.Checked
                    If PlayerList.Item(.GetDepthChart(i)).DepthC = True Then chkCPC(i).CheckState = System.Windows.Forms.CheckState.Checked
                    chkCPPG(i).Enabled = True
                    chkCPSG(i).Enabled = True
                    chkCPSF(i).Enabled = True
                    chkCPPF(i).Enabled = True
                    chkCPC(i).Enabled = True
                    txtCPSubOut(i).Text = PlayerList.Item(.GetDepthChart(i)).SubOut
                    txtCPSubOut(i).Enabled = True
                    labCPPlayer(i).ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
                Else
                    labCPPlayer(i).Text = "<empty>"
                    labCPPlayer(i).Enabled = True
                    labCPPlayer(i).ForeColor = System.Drawing.Color.Gray
                End If
            Next i
        End With

		' Without edit rights every row is disabled, including empty ones and their labels.
		If StratEntry = False Then
			For i = 1 To 15
				labCPPlayer(i).Enabled = False
				chkCPPG(i).Enabled = False
				chkCPSG(i).Enabled = False
                chkCPSF(i).Enabled = False
                chkCPPF(i).Enabled = False
                chkCPC(i).Enabled = False
                txtCPSubOut(i).Enabled = False
            Next i
		End If
		
		' Only rows 1 to 15 are checked, and only up to NumPlayers. Depth-chart slots above
		' NumPlayers keep their yellow, enabled state even when that player is redshirted or
		' injured. This step runs after the StratEntry lock, so it greys rows for every user.
		For i = 1 To TeamList.Item(League.TeamLoaded).NumPlayers
			If i <= 15 Then
				If TeamList.Item(League.TeamLoaded).GetDepthChart(i) > 0 Then
					FoundFouled = True
					' A redshirt is tested first, then an InjuryID of 55 or more. For example, 54
					' leaves the row as it is, while 55 greys and disables it.
					If PlayerList.Item(TeamList.Item(League.TeamLoaded).GetDepthChart(i)).Redshirt = True Then
						FoundFouled = False
					ElseIf PlayerList.Item(TeamList.Item(League.TeamLoaded).GetDepthChart(i)).InjuryID >= 55 Then 
						FoundFouled = False
					End If
						
					If FoundFouled = False Then
						labCPPlayer(i).Enabled = False
						labCPPlayer(i).ForeColor = System.Drawing.Color.Gray
					End If
					
				End If
			End If
		Next i
		
		DepthUpdating = True
	End Sub
	
End Class
