' Shows the loaded team's four coaching staff slots and runs the promote and demote dialogs.
' DrawTeam fills row i with the coach in slot i+1 and enables each row's buttons from which slots
' are filled. It also sets CoachPos figures from the team's prestige. A promote or demote click
' finds its row by matching control names and stores the slot and coach in PromotePos and
' PromoteID (and NoPromote for demotions) before showing a frame. The matching OK handler reads
' those fields, so it must follow the click. It then moves the coach, writes an email row into the
' head coach's save file and redraws.
Option Strict Off
Option Explicit On
Partial Public Class frmStaff
	Inherits LoadOnceForm
	''' <summary>
	''' Set by butDemote_Click: 0 when the coach accepts the demotion, 1 when he is unwilling.
	''' butDemoteOK_Click reads it to decide whether the coach may quit.
	''' </summary>
	Dim NoPromote As Short
	''' <summary>
	''' Coach ID in the slot picked by the last promote or demote click, kept here so the OK
	''' handlers can act on it later.
	''' </summary>
	Dim PromoteID As Short
	''' <summary>
	''' 1-based staff slot of that coach, always the row index plus one.
	''' </summary>
	Dim PromotePos As Short
	''' <summary>
	''' DrawTeam writes only indices 2 to 4, from team prestige.
	''' </summary>
	Dim CoachPos(4) As Short
	''' <summary>
	''' Per-row control arrays below are all indexed 0 to 3, and row i shows the coach in slot i+1,
	''' with slot 1 being the head coach.
	''' </summary>
	Dim PosPic() As System.Windows.Forms.PictureBox
	Dim PosName() As System.Windows.Forms.Label
	Dim PosExp() As System.Windows.Forms.Label
	Dim PosAge() As System.Windows.Forms.Label
	Dim PosContract() As System.Windows.Forms.Label
	Dim PosSalary() As System.Windows.Forms.Label
	Dim PosEarnings() As System.Windows.Forms.Label
	Dim PosAmbition() As System.Windows.Forms.Label
	Dim PosAcademics() As System.Windows.Forms.Label
	Dim PosDiscipline() As System.Windows.Forms.Label
	Dim PosReputation() As System.Windows.Forms.Label
	Dim PosTemper() As System.Windows.Forms.Label
	Dim PosOffSkill() As System.Windows.Forms.Label
	Dim PosDefSkill() As System.Windows.Forms.Label
	Dim PosRecruiting() As System.Windows.Forms.Label
	Dim PosScouting() As System.Windows.Forms.Label
	Dim PosTeaching() As System.Windows.Forms.Label
	Dim PosOff() As System.Windows.Forms.PictureBox
	Dim PosDef() As System.Windows.Forms.PictureBox
	Dim PosRec() As System.Windows.Forms.PictureBox
	Dim PosSco() As System.Windows.Forms.PictureBox
	Dim PosTea() As System.Windows.Forms.PictureBox
	Dim PosDemote() As System.Windows.Forms.Button
	Dim PosPromote() As System.Windows.Forms.Button
	Dim PosCoach() As System.Windows.Forms.Button
	Dim PosExtend() As System.Windows.Forms.Button

	Private Sub DrawTeam()
		' The team logo path is the league logo folder plus the team's own file name; a missing
		' file leaves the logo blank.
		If FileExists(League.GetLogoPath & TeamList(League.TeamLoaded).GetLogoPath) Then
			imgLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList(League.TeamLoaded).GetLogoPath)
		Else
			imgLogo.Image = Nothing
		End If
		labTeamName.Text = TeamList(League.TeamLoaded).GetSchoolName
		' Places the name label's right edge 10 pixels left of the logo, using the label's current
		' width.
		labTeamName.Left = imgLogo.Left - labTeamName.Width - 10

		Dim CoachID As Short
		Dim TempReputation As Short
		Dim Pos As Short
		For Pos = 0 To 3
			CoachID = TeamList(League.TeamLoaded).GetCoachID(CShort(Pos + 1))
			' An ID of 0 or less means the slot is empty, which takes the Else branch that blanks
			' the row.
			If CoachID > 0 Then
				PosExtend(Pos).Enabled = True
				PosCoach(Pos).Enabled = True
				PosPromote(Pos).Enabled = True
				PosDemote(Pos).Enabled = True
				' The head coach row gets all four actions disabled even though the slot is
				' filled.
				If Pos = 0 Then 'Head Coach
					PosExtend(Pos).Enabled = False
					PosPromote(Pos).Enabled = False
					PosDemote(Pos).Enabled = False
					PosCoach(Pos).Enabled = False
				ElseIf Pos = 1 Then
					If CoachList(CoachID).ContractYears >= 5 Then
						PosExtend(Pos).Enabled = False
					End If
					If TeamList(League.TeamLoaded).GetCoachID(1) > 0 Then
						PosPromote(Pos).Enabled = False
					End If
					If TeamList(League.TeamLoaded).GetCoachID(3) > 0 Then
						PosDemote(Pos).Enabled = False
					End If
				ElseIf Pos = 2 Then
					If CoachList(CoachID).ContractYears >= 5 Then
						PosExtend(Pos).Enabled = False
					End If
					If TeamList(League.TeamLoaded).GetCoachID(2) > 0 Then
						PosPromote(Pos).Enabled = False
					End If
					If TeamList(League.TeamLoaded).GetCoachID(4) > 0 Then
						PosDemote(Pos).Enabled = False
					End If
				ElseIf Pos = 3 Then
					If CoachList(CoachID).ContractYears >= 5 Then
						PosExtend(Pos).Enabled = False
					End If
					If TeamList(League.TeamLoaded).GetCoachID(3) > 0 Then
						PosPromote(Pos).Enabled = False
					End If
					PosDemote(Pos).Enabled = False
				End If
				With CoachList(CoachID)
					' Names over 23 characters are shortened to an initial. For example,
					' "Christopher" plus "Montgomery-Smith" is 28 characters and becomes "C.
					' Montgomery-Smith".
					If Len(.GetFirstName & " " & .GetLastName) > 23 Then
						PosName(Pos).Text = Trim(Mid(.GetFirstName, 1, 1)) & ". " & .GetLastName
					Else
						PosName(Pos).Text = .GetFirstName & " " & .GetLastName
					End If
					PosExp(Pos).Text = .CoachExperience
					PosAge(Pos).Text = .CoachAge
					PosContract(Pos).Text = .ContractYears & " yrs"
					' The "0,000" pattern pads to at least four digits with grouping: 850 shows as
					' "$0,850" and 125000 as "$125,000".
					PosSalary(Pos).Text = "$" & Format(.ContractPerYear, "0,000")
					PosEarnings(Pos).Text = "$" & Format(.CareerEarnings, "0,000")
					' Ratings 2 to 5 get words; any other value, including 0 or above 5, falls
					' through to "Very Low". Academics and Discipline below use the same mapping.
					If .Ambition = 5 Then
						PosAmbition(Pos).Text = "Very High"
					ElseIf .Ambition = 4 Then
						PosAmbition(Pos).Text = "High"
					ElseIf .Ambition = 3 Then
						PosAmbition(Pos).Text = "Average"
					ElseIf .Ambition = 2 Then
						PosAmbition(Pos).Text = "Low"
					Else
						PosAmbition(Pos).Text = "Very Low"
					End If
					If .Academics = 5 Then
						PosAcademics(Pos).Text = "Very High"
					ElseIf .Academics = 4 Then
						PosAcademics(Pos).Text = "High"
					ElseIf .Academics = 3 Then
						PosAcademics(Pos).Text = "Average"
					ElseIf .Academics = 2 Then
						PosAcademics(Pos).Text = "Low"
					Else
						PosAcademics(Pos).Text = "Very Low"
					End If
					If .Discipline = 5 Then
						PosDiscipline(Pos).Text = "Very High"
					ElseIf .Discipline = 4 Then
						PosDiscipline(Pos).Text = "High"
					ElseIf .Discipline = 3 Then
						PosDiscipline(Pos).Text = "Average"
					ElseIf .Discipline = 2 Then
						PosDiscipline(Pos).Text = "Low"
					Else
						PosDiscipline(Pos).Text = "Very Low"
					End If
					' Reputation bands use the sum of current and historical reputation. For
					' example, 45 + 40 = 85 gives "Very Good", and anything under 10 gives
					' "Unknown".
					TempReputation = .CurrentRep + .HistoricalRep
					If TempReputation >= 90 Then
						PosReputation(Pos).Text = "Excellent"
					ElseIf TempReputation >= 80 Then
						PosReputation(Pos).Text = "Very Good"
					ElseIf TempReputation >= 65 Then
						PosReputation(Pos).Text = "Good"
					ElseIf TempReputation >= 50 Then
						PosReputation(Pos).Text = "Average"
					ElseIf TempReputation >= 30 Then
						PosReputation(Pos).Text = "Below Avg"
					ElseIf TempReputation >= 10 Then
						PosReputation(Pos).Text = "Poor"
					Else
						PosReputation(Pos).Text = "Unknown"
					End If
					' Temper is banded in pairs: 9 and up is Very High, 7–8 High, 5–6 Average, 3–4
					' Low, below 3 Very Low.
					If .Temper >= 9 Then
						PosTemper(Pos).Text = "Very High"
					ElseIf .Temper >= 7 Then
						PosTemper(Pos).Text = "High"
					ElseIf .Temper >= 5 Then
						PosTemper(Pos).Text = "Average"
					ElseIf .Temper >= 3 Then
						PosTemper(Pos).Text = "Low"
					Else
						PosTemper(Pos).Text = "Very Low"
					End If

					' Disposes the previous photo before loading a new one. An Image from FromFile
					' holds its file open until disposed.
					If PosPic(Pos).Image IsNot Nothing Then PosPic(Pos).Image.Dispose()
					If fileExists(League.GetCoachPhotoPath & .GetCoachPhoto) Then
						PosPic(Pos).Image = System.Drawing.Image.FromFile(League.GetCoachPhotoPath & .GetCoachPhoto)
					Else
						PosPic(Pos).Image = Nothing
					End If

					' Bars scale a 0–100 skill to at most 75 pixels, truncated. For example, 67
					' gives 0.67 × 75 = 50.25, so 50 pixels.
					PosOff(Pos).Width = CInt(Int((.GetOffSkill(1) / 100) * 75))
					PosDef(Pos).Width = CInt(Int((.GetDefSkill(1) / 100) * 75))
					PosRec(Pos).Width = CInt(Int((.GetRecruiting(1) / 100) * 75))
					PosSco(Pos).Width = CInt(Int((.GetScouting(1) / 100) * 75))
					PosTea(Pos).Width = CInt(Int((.GetDevPlayer(1) / 100) * 75))

					PosOffSkill(Pos).Text = CStr(.GetOffSkill(1))
					PosDefSkill(Pos).Text = CStr(.GetDefSkill(1))
					PosRecruiting(Pos).Text = CStr(.GetRecruiting(1))
					PosScouting(Pos).Text = CStr(.GetScouting(1))
					PosTeaching(Pos).Text = CStr(.GetDevPlayer(1))
				End With
			Else
				PosExtend(Pos).Enabled = False
				PosCoach(Pos).Enabled = False
				PosPromote(Pos).Enabled = False
				PosDemote(Pos).Enabled = False
				PosPic(Pos).Image = Nothing
				PosName(Pos).Text = " "
				PosExp(Pos).Text = " "
				PosAge(Pos).Text = " "
				PosContract(Pos).Text = " "
				PosSalary(Pos).Text = " "
				PosEarnings(Pos).Text = " "
				PosAmbition(Pos).Text = " "
				PosAcademics(Pos).Text = " "
				PosDiscipline(Pos).Text = " "
				PosTemper(Pos).Text = " "
				PosReputation(Pos).Text = " "

				PosOff(Pos).Width = 0
				PosDef(Pos).Width = 0
				PosRec(Pos).Width = 0
				PosSco(Pos).Width = 0
				PosTea(Pos).Width = 0

				PosOffSkill(Pos).Text = " "
				PosDefSkill(Pos).Text = " "
				PosRecruiting(Pos).Text = " "
				PosScouting(Pos).Text = " "
				PosTeaching(Pos).Text = " "
			End If
			' When a coach is loaded who is not this team's head coach, every row's actions are
			' switched off. This check runs after the per-row rules so it overrides them. A
			' CoachLoaded of 0 leaves those rules alone.
			If League.CoachLoaded <> TeamList(League.TeamLoaded).GetCoachID(1) And League.CoachLoaded > 0 Then
				PosExtend(Pos).Enabled = False
				PosCoach(Pos).Enabled = False
				PosPromote(Pos).Enabled = False
				PosDemote(Pos).Enabled = False
			End If
		Next Pos

		' Prestige is current plus historical. For example, 40 + 30 = 70 falls in the 65 band and
		' sets 300, 250 and 200.
		Dim TotalPrestige As Short = TeamList(League.TeamLoaded).CurrentPrestige + TeamList(League.TeamLoaded).HistoricalPrestige
		If TotalPrestige >= 80 Then
			CoachPos(2) = 335
			CoachPos(3) = 285
			CoachPos(4) = 225
		ElseIf TotalPrestige >= 65 Then
			CoachPos(2) = 300
			CoachPos(3) = 250
			CoachPos(4) = 200
		ElseIf TotalPrestige >= 50 Then
			CoachPos(2) = 275
			CoachPos(3) = 225
			CoachPos(4) = 200
		ElseIf TotalPrestige >= 40 Then
			CoachPos(2) = 250
			CoachPos(3) = 200
			CoachPos(4) = 180
		ElseIf TotalPrestige >= 30 Then
			CoachPos(2) = 190
			CoachPos(3) = 155
			CoachPos(4) = 150
		Else
			CoachPos(2) = 150
			CoachPos(3) = 140
			CoachPos(4) = 125
		End If
	End Sub

	''' <summary>
	''' The row is found by comparing each name label's Name with the sender's. This is a late-bound
	''' call that needs Option Strict Off. With no match, Location stays 0, which is the head coach
	''' row.
	''' </summary>
	Private Sub PosName_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		PlayNonLoopSound(True, "\audio\interface\beep.wav")
		Dim Location As Short
		Dim x As Short
		For x = 0 To 3
			If PosName(x).Name = sender.name Then
				Location = x
			End If
		Next x

		' Opens the coach card only for a filled slot; txtCID is set first so FormatCard and
		' ShowCard see the chosen coach.
		If TeamList(League.TeamLoaded).GetCoachID(CShort(Location + 1)) > 0 Then
			frmCoachCard.txtCID.Text = CStr(TeamList(League.TeamLoaded).GetCoachID(CShort(Location + 1)))
			frmCoachCard.Visible = False
			frmCoachCard.FormatCard()
			frmCoachCard.ShowCard(0, False)
		End If
	End Sub

	''' <summary>
	''' Shows the promotion frame for the clicked row, storing the slot and coach for
	''' butPromoteOK_Click.
	''' </summary>
	Private Sub butPromote_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		PlayNonLoopSound(True, "\audio\interface\beep.wav")
		Dim Location As Short
		Dim x As Short
		For x = 0 To 3
			If PosPromote(x).Name = sender.name Then
				Location = x
			End If
		Next x

		' Row 0 is the head coach and cannot move up. An unmatched sender also leaves 0, so
		' nothing is shown.
		If Location > 0 Then
			PromotePos = Location + 1
			PromoteID = TeamList(League.TeamLoaded).GetCoachID(CShort(Location + 1))

			' Outside a multiplayer league, or when UserLoaded is 0, the Promote button works.
			' Otherwise the text tells the user to email the commissioner and the button stays
			' disabled.
			If Not League.IsMPLeague Or UserLoaded = 0 Then
				labPromote.Text = CoachList(PromoteID).GetFirstName & " " & CoachList(PromoteID).GetLastName & " is very interested in the promotion and gladly will accept it. If you wish to promote the coach, click 'Promote'. If you have changed your mind, click 'Cancel'."
				butPromoteOK.Enabled = True
			Else
				labPromote.Text = CoachList(PromoteID).GetFirstName & " " & CoachList(PromoteID).GetLastName & " is very interested in the promotion and gladly will accept it. If you wish to promote the coach, email your commissioner."
				butPromoteOK.Enabled = False
			End If

			' Centers the frame horizontally on x = 507 and vertically within the form.
			fraPromote.Left = 507 - fraPromote.Width / 2
			fraPromote.Top = Me.Height / 2 - fraPromote.Height / 2
			fraPromote.Visible = True
		End If
	End Sub

	''' <summary>
	''' Moves the coach from PromotePos to the slot above. DrawTeam enables Promote only while that
	''' slot is empty, so no coach is overwritten.
	''' </summary>
	Private Sub butPromoteOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butPromoteOK.Click
		PlayNonLoopSound(True, "\audio\interface\beep.wav")
		TeamList(League.TeamLoaded).SetCoachID(CShort(0), PromotePos)
		TeamList(League.TeamLoaded).SetCoachID(PromoteID, CShort(PromotePos - 1))

		Dim MyData As DAO.Database
		Dim MyReadSet As DAO.Recordset
		' The save file is named after the slot 1 coach, read after the move. If the promoted
		' coach just filled slot 1, the file path uses his name.
		Dim MyPath As String = My.Application.Info.DirectoryPath & "\saves\" & CoachList(TeamList(League.TeamLoaded).GetCoachID(1)).GetFirstName & " " & CoachList(TeamList(League.TeamLoaded).GetCoachID(1)).GetLastName & ".coa"
		MyData = DAODBEngine_definst.OpenDatabase(MyPath, True, False, ";pwd=YOUR_DB_PASSWORD")
		MyReadSet = MyData.OpenRecordset("Emails")
		' AddNew followed by Update commits one new email row. The action, read and player flags
		' all start at 0.
		MyReadSet.AddNew()
		MyReadSet.Fields("From").Value = CoachList(PromoteID).GetFirstName & " " & CoachList(PromoteID).GetLastName
		MyReadSet.Fields("Subject").Value = "Thank You!"
		MyReadSet.Fields("Message").Value = "Thank you for the promotion! I promise I will do a great job for you and the rest of the organization and I am hoping that you feel worthy of giving me an extension and a raise to match my new position!"
		MyReadSet.Fields("Day").Value = League.GameDate
		MyReadSet.Fields("CoachID").Value = CoachList(TeamList(League.TeamLoaded).GetCoachID(1)).CoachID
		MyReadSet.Fields("ActionNeeded").Value = 0
		MyReadSet.Fields("ActionTaken").Value = 0
		MyReadSet.Fields("Read").Value = 0
		MyReadSet.Fields("Player").Value = 0
		MyReadSet.Fields("TeamID").Value = CoachList(TeamList(League.TeamLoaded).GetCoachID(1)).TeamID
		MyReadSet.Fields("Type").Value = "coach promote"
		MyReadSet.Update()
		MyReadSet.Close()
		MyData.Close()

		' The email sound plays only when the head coach is the coach the user has loaded.
		If CoachList(TeamList(League.TeamLoaded).GetCoachID(1)).CoachID = League.CoachLoaded Then
			PlayNonLoopSound(True, "\audio\interface\email.wav")
		End If

		' Redraws so the moved coach and the new button states show before the frame hides.
		DrawTeam()
		fraPromote.Visible = False
	End Sub

	''' <summary>
	''' Cancel changes no slots; the redraw simply restores the panel.
	''' </summary>
	Private Sub butNoPromote_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butNoPromote.Click
		PlayNonLoopSound(True, "\audio\interface\beep.wav")
		DrawTeam()
		fraPromote.Visible = False
	End Sub

	''' <summary>
	''' Builds the demotion offer for the clicked row, deciding now whether the coach accepts and
	''' storing that in NoPromote.
	''' </summary>
	Private Sub butDemote_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		PlayNonLoopSound(True, "\audio\interface\beep.wav")
		Dim Location As Short
		Dim NeededLevel As Short
		Dim x As Short
		For x = 0 To 3
			If PosDemote(x).Name = sender.name Then
				Location = x
			End If
		Next x

		PromotePos = Location + 1
		PromoteID = TeamList(League.TeamLoaded).GetCoachID(CShort(Location + 1))
		' Location + 2 is the target slot number. A coach whose Level is at most one below that
		' slot and who has under 75 wins gets threshold 20; anyone else gets 90. For example,
		' moving from row 1 to slot 3 with Level 2 gives 2 − 3 = −1, so the threshold is 20 if his
		' wins are under 75.
		If CoachList(PromoteID).Level - (Location + 2) >= -1 And CoachList(PromoteID).CoachWins < 75 Then
			NeededLevel = 20
		Else
			NeededLevel = 90
		End If

		' The roll is 1 to 100, and the coach accepts when it beats the threshold. That is 80 in
		' 100 at threshold 20 and 10 in 100 at threshold 90.
		Dim Percentage As Short = CShort(Int(Rnd() * 100) + 1)
		If Not League.IsMPLeague Or UserLoaded = 0 Then
			butDemoteOK.Enabled = True
			If Percentage > NeededLevel Then
				labDemote.Text = "Coach " & CoachList(PromoteID).GetLastName & " is regretfully willing to accept this demotion in the coaching hierarchy however he wants you to know that the idea of demoting him has caused him some grief and following through will certainly hurt his attitude in the short run. If you wish to demote the coach, click 'Demote'. If you have changed your mind, click 'Cancel'."
				NoPromote = 0
			Else
				labDemote.Text = "Coach " & CoachList(PromoteID).GetLastName & " is unwilling to accept this demotion in the coaching hierarchy. He wants you to know that the idea of demoting him has upset him and if you follow through with it then he will likely quit and you will be forced to buyout 75% of his entire contract. If you wish to demote the coach, click 'Demote'. If you have changed your mind, click 'Cancel'."
				NoPromote = 1
			End If
		Else
			If Percentage > NeededLevel Then
				labDemote.Text = "Coach " & CoachList(PromoteID).GetLastName & " is regretfully willing to accept this demotion in the coaching hierarchy however he wants you to know that the idea of demoting him has caused him some grief and following through will certainly hurt his attitude in the short run. If you wish to demote the coach, please email your commissioner."
				NoPromote = 0
			Else
				labDemote.Text = "Coach " & CoachList(PromoteID).GetLastName & " is unwilling to accept this demotion in the coaching hierarchy. He wants you to know that the idea of demoting him has upset him and if you follow through with it then he will likely quit and you will be forced to buyout 75% of his entire contract. If you wish to demote the coach, please email your commissioner."
				NoPromote = 1
			End If
			butDemoteOK.Enabled = False
		End If

		fraDemote.Left = 507 - fraDemote.Width / 2
		fraDemote.Top = Me.Height / 2 - fraDemote.Height / 2
		fraDemote.Visible = True
	End Sub

	Private Sub butDemoteOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butDemoteOK.Click
		PlayNonLoopSound(True, "\audio\interface\beep.wav")
		' Both branches move the coach down one slot. An unwilling coach then gets a roll to quit.
		If NoPromote = 0 Then
			TeamList(League.TeamLoaded).SetCoachID(CShort(0), PromotePos)
			TeamList(League.TeamLoaded).SetCoachID(PromoteID, CShort(PromotePos + 1))
		Else
			TeamList(League.TeamLoaded).SetCoachID(CShort(0), PromotePos)
			TeamList(League.TeamLoaded).SetCoachID(PromoteID, CShort(PromotePos + 1))

			Dim RollChance As Short = CShort(Int(Rnd() * 100) + 1)
			' A roll of 1 to 50 out of 100 means the coach quits.
			If RollChance <= 50 Then ' Coach will quit due to demotion
				' Quitting empties the slot he was just moved into and clears his team and fire
				' rating.
				TeamList(League.TeamLoaded).SetCoachID(CShort(0), CShort(PromotePos + 1))
				CoachList(PromoteID).TeamID = 0
				CoachList(PromoteID).FireRating = 0
				' The payout is the full first year plus 60% of each later contract year. For
				' example, $100,000 a year over 3 years gives 100,000 + 60,000 + 60,000 = 220,000.
				' A contract under 2 years pays just the one year. The sum is taken before the
				' contract fields are zeroed below.
				Dim TotalEarnings As Integer = CoachList(PromoteID).ContractPerYear
				Dim NumYears As Short
				For NumYears = 2 To CoachList(PromoteID).ContractYears
					TotalEarnings = TotalEarnings + Int(CoachList(PromoteID).ContractPerYear * 0.6)
				Next NumYears

				CoachList(PromoteID).ContractYears = 0
				CoachList(PromoteID).ContractPerYear = 0
				CoachList(PromoteID).CareerEarnings = CoachList(PromoteID).CareerEarnings + TotalEarnings

				Dim MyData As DAO.Database
				Dim MyReadSet As DAO.Recordset
				' The email goes into the same head-coach save file as promotions, with type
				' "coach quit".
				Dim MyPath As String = My.Application.Info.DirectoryPath & "\saves\" & CoachList(TeamList(League.TeamLoaded).GetCoachID(1)).GetFirstName & " " & CoachList(TeamList(League.TeamLoaded).GetCoachID(1)).GetLastName & ".coa"
				MyData = DAODBEngine_definst.OpenDatabase(MyPath, True, False, ";pwd=YOUR_DB_PASSWORD")
				MyReadSet = MyData.OpenRecordset("Emails")
				MyReadSet.AddNew()
				MyReadSet.Fields("From").Value = CoachList(PromoteID).GetFirstName & " " & CoachList(PromoteID).GetLastName
				MyReadSet.Fields("Subject").Value = "I Quit!"
				MyReadSet.Fields("Message").Value = "I told you that I was unwilling to accept a demotion in the coaching staff of this team. I hereby tender my resignation from your team."
				MyReadSet.Fields("Day").Value = League.GameDate
				MyReadSet.Fields("CoachID").Value = CoachList(TeamList(League.TeamLoaded).GetCoachID(1)).CoachID
				MyReadSet.Fields("ActionNeeded").Value = 0
				MyReadSet.Fields("ActionTaken").Value = 0
				MyReadSet.Fields("Read").Value = 0
				MyReadSet.Fields("Player").Value = 0
				MyReadSet.Fields("TeamID").Value = CoachList(TeamList(League.TeamLoaded).GetCoachID(1)).TeamID
				MyReadSet.Fields("Type").Value = "coach quit"
				MyReadSet.Update()
				MyReadSet.Close()
				MyData.Close()

				If CoachList(TeamList(League.TeamLoaded).GetCoachID(1)).CoachID = League.CoachLoaded Then
					PlayNonLoopSound(True, "\audio\interface\email.wav")
				End If
			End If
		End If
		' Redraws after any demotion outcome so the emptied or filled slots and button states are
		' current.
		DrawTeam()
		fraDemote.Visible = False
	End Sub

	''' <summary>
	''' Cancel leaves the slots untouched and only redraws and hides the frame.
	''' </summary>
	Private Sub butNoDemote_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butNoDemote.Click
		PlayNonLoopSound(True, "\audio\interface\beep.wav")
		DrawTeam()
		fraDemote.Visible = False
	End Sub
End Class
