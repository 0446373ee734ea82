' Handles the coach office screen: opening and closing its panels, clamping and saving the coach's
' philosophy ratings, stepping through and acting on emails, paging news, and opening news
' stories. Email handlers share state through a fixed order: each one sets nEmailItem to a grid
' row, reads nEmail from column 4 of that row, and then calls ShowCurrentEmail or
' DeleteCurrentEmail. The action buttons' Enabled state, set while an email is shown, decides
' whether that email may be deleted. Story clicks look up MediaNews rows in working.cbb by
' nNewsDay and headline text, then act according to StoryType.
Imports DAO

Partial Public Class frmCoachOffice
	Inherits LoadOnceForm

	''' <summary>
	''' Set to an empty string when the email panel is closed.
	''' </summary>
	Dim EmailFile As String
	''' <summary>
	''' Row index in EmailGrid of the email being shown; every handler that changes it rereads
	''' nEmail from column 4 of the same row.
	''' </summary>
	Private nEmailItem As Short
	''' <summary>
	''' ID of the shown email, used as the Emails.ID key in the save-file queries in
	''' butAction_Click.
	''' </summary>
	Private nEmail As Short
	''' <summary>
	''' Day value that story lookups filter on, together with the headline text.
	''' </summary>
	Private nNewsDay As Short
	''' <summary>
	''' News page number; each page spans 21 values, so counter 2 gives nStartWeek 41 and nEndWeek
	''' 21.
	''' </summary>
	Private nweekcounter As Short
	''' <summary>
	''' Page number for the second news list, turned into nStartDay and nEndDay the same way as
	''' nweekcounter.
	''' </summary>
	Private nEmailCounter As Short
	''' <summary>
	''' Window bounds count down: start is counter*21-1 and end is start-20, covering 21 values
	''' inclusive.
	''' </summary>
	Private nEndWeek As Short
	Private nStartWeek As Short
	Private nEndDay As Short
	Private nStartDay As Short
	''' <summary>
	''' Stop flag for the butDeleteAll loop, raised when an email still needs an action.
	''' </summary>
	Private nEndEmail As Boolean
	''' <summary>
	''' Action buttons used at indexes 1 to 3; their caption picks the action in butAction_Click,
	''' and their Enabled state shows whether the email still awaits an action.
	''' </summary>
	Private butAction() As Button
	''' <summary>
	''' Headline labels at indexes 1 to 21; click handlers find the clicked one by matching Name,
	''' and its text becomes the MediaNews Title filter.
	''' </summary>
	Private labHead() As Label
	Private labStory() As Label

	''' <summary>
	''' Clamps the offensive crash rating to 1–10 and scales its bar out of 75 pixels, so 7 gives
	''' Int(52.5) = 52. Assigning Text inside the handler raises TextChanged again, and that second
	''' pass finds the value already in range.
	''' </summary>
	Private Sub txtOffCrash_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOffCrash.TextChanged

		' A blank or single-space entry becomes 1; text such as "abc" has a Val of 0 and is raised
		' to 1 below.
		If txtOffCrash.Text = Chr(32) Or txtOffCrash.Text = "" Then txtOffCrash.Text = 1
		If Val(txtOffCrash.Text) > 10 Then
			txtOffCrash.Text = 10
		ElseIf Val(txtOffCrash.Text) < 1 Then
			txtOffCrash.Text = 1
		End If

		imgOffCrash.Width = Int(75 * (Val(txtOffCrash.Text) / 10))

	End Sub

	''' <summary>
	''' Same 1–10 clamp and 75-pixel scaling as the offensive crash box; 1 gives Int(7.5) = 7.
	''' </summary>
	Private Sub txtDefCrash_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDefCrash.TextChanged

		If txtDefCrash.Text = Chr(32) Or txtDefCrash.Text = "" Then txtDefCrash.Text = 1
		If Val(txtDefCrash.Text) > 10 Then
			txtDefCrash.Text = 10
		ElseIf Val(txtDefCrash.Text) < 1 Then
			txtDefCrash.Text = 1
		End If

		imgDefCrash.Width = Int(75 * (Val(txtDefCrash.Text) / 10))

	End Sub

	''' <summary>
	''' Same clamp and bar scaling for the zone defense rating.
	''' </summary>
	Private Sub txtZoneD_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZoneD.TextChanged

		If txtZoneD.Text = Chr(32) Or txtZoneD.Text = "" Then txtZoneD.Text = 1
		If Val(txtZoneD.Text) > 10 Then
			txtZoneD.Text = 10
		ElseIf Val(txtZoneD.Text) < 1 Then
			txtZoneD.Text = 1
		End If

		imgZoneD.Width = Int(75 * (Val(txtZoneD.Text) / 10))

	End Sub

	''' <summary>
	''' Same clamp and bar scaling for the full-court defense rating.
	''' </summary>
	Private Sub txtFullCtD_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFullCtD.TextChanged

		If txtFullCtD.Text = Chr(32) Or txtFullCtD.Text = "" Then txtFullCtD.Text = 1
		If Val(txtFullCtD.Text) > 10 Then
			txtFullCtD.Text = 10
		ElseIf Val(txtFullCtD.Text) < 1 Then
			txtFullCtD.Text = 1
		End If

		imgFullCtD.Width = Int(75 * (Val(txtFullCtD.Text) / 10))

	End Sub

	''' <summary>
	''' UpdateOffice refreshes the office data before the dates panel replaces the phone panel.
	''' </summary>
	Private Sub butDates_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butDates.Click

		PlayNonLoopSound(True, "\audio\interface\beep.wav")

		UpdateOffice()
		fraPhone.Visible = False
		fraDates.Visible = True

	End Sub

	''' <summary>
	''' Each close handler hides every panel, so closing works no matter which panel is open.
	''' </summary>
	Private Sub butCloseDates_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCloseDates.Click

		PlayNonLoopSound(True, "\audio\interface\beep.wav")
		fraPhone.Visible = False
		fraEmail.Visible = False
		fraNews.Visible = False
		fraDates.Visible = False
		fraTeamInfo.Visible = False
		fraPhilosophy.Visible = False
	End Sub

	Private Sub butCloseInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCloseInfo.Click

		PlayNonLoopSound(True, "\audio\interface\beep.wav")
		fraPhone.Visible = False
		fraEmail.Visible = False
		fraNews.Visible = False
		fraDates.Visible = False
		fraTeamInfo.Visible = False
		fraPhilosophy.Visible = False
	End Sub

	''' <summary>
	''' Loads the stored philosophy into the edit boxes. The four rated boxes run their TextChanged
	''' clamps, so a stored value outside 1–10 shows clamped. A Level 1 coach with a team also has
	''' the stored FullCtD and OffPace copied onto that team.
	''' </summary>
	Private Sub butChangePhilosophy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butChangePhilosophy.Click

		PlayNonLoopSound(True, "\audio\interface\beep.wav")

		With CoachList.Item(League.CoachLoaded)

			txtRotation.Text = .Rotation
			txtOffPace.Text = .OffPace
			txtFullCtD.Text = .FullCtD
			txtPlayerPref.Text = .PlayerPref
			txtDefIntensity.Text = .DefIntesity
			txtZoneD.Text = .ZoneD
			txtOffCrash.Text = .CrashOffReb
			txtDefCrash.Text = .CrashDefReb

			' Both sides are evaluated because And does not short-circuit.
			If .TeamID > 0 And .Level = 1 Then
				TeamList.Item(.TeamID).PressOpt = .FullCtD
				TeamList.Item(.TeamID).OffPace = .OffPace
			End If

		End With

		UpdateOffice()
		fraPhone.Visible = False
		fraPhilosophy.Visible = True

	End Sub

	Private Sub butClosePhilosophy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butClosePhilosophy.Click

		PlayNonLoopSound(True, "\audio\interface\beep.wav")
		fraPhone.Visible = False
		fraEmail.Visible = False
		fraNews.Visible = False
		fraDates.Visible = False
		fraTeamInfo.Visible = False
		fraPhilosophy.Visible = False

	End Sub

	''' <summary>
	''' Saves the boxes back with Val, which reads the leading number, so an empty box is saved as
	''' 0. Team PressOpt and OffPace are not updated here; butChangePhilosophy_Click copies them the
	''' next time the panel opens.
	''' </summary>
	Private Sub butSaveChanges_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butSaveChanges.Click

		PlayNonLoopSound(True, "\audio\interface\beep.wav")

		With CoachList.Item(League.CoachLoaded)

			.Rotation = Val(txtRotation.Text)
			.OffPace = Val(txtOffPace.Text)
			.FullCtD = Val(txtFullCtD.Text)
			.PlayerPref = Val(txtPlayerPref.Text)
			.DefIntesity = Val(txtDefIntensity.Text)
			.ZoneD = Val(txtZoneD.Text)
			.CrashOffReb = Val(txtOffCrash.Text)
			.CrashDefReb = Val(txtDefCrash.Text)

		End With

		fraPhone.Visible = False
		fraEmail.Visible = False
		fraNews.Visible = False
		fraDates.Visible = False
		fraTeamInfo.Visible = False
		fraPhilosophy.Visible = False

		' Redraws the coach display from the values just stored.
		DisplayCoach()

	End Sub

	Private Sub butInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butInfo.Click

		PlayNonLoopSound(True, "\audio\interface\beep.wav")

		UpdateOffice()
		fraPhone.Visible = False
		fraTeamInfo.Visible = True

	End Sub

	Private Sub butUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butUpload.Click

		PlayNonLoopSound(True, "\audio\interface\beep.wav")

		' The roster binary is only built in a multiplayer league for a coach who has a team.
		If (League.IsMPLeague And CoachList.Item(League.CoachLoaded).TeamID > 0) Then CreateRosterBinary()

	End Sub

	Private Sub butEmail_Click(ByVal sender As System.Object, ByVal e1 As System.EventArgs) Handles butEmail.Click

		PlayNonLoopSound(True, "\audio\interface\beep.wav")

		fraPhone.Visible = False
		ShowEmail()

	End Sub

	''' <summary>
	''' Clicking the new-mail icon opens email the same way as the button, but without the beep or
	''' hiding the phone panel.
	''' </summary>
	Private Sub imgNewMail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgNewMail.Click

		ShowEmail()
	End Sub

	Private Sub butCloseEmail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCloseEmail.Click

		EmailFile = ""
		fraPhone.Visible = False
		fraEmail.Visible = False
		fraNews.Visible = False
		fraDates.Visible = False
		fraTeamInfo.Visible = False
		fraPhilosophy.Visible = False

	End Sub

	Private Sub butNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butNext.Click

		PlayNonLoopSound(True, "\audio\interface\beep.wav")
		' Moves one row down, then rereads the email ID from column 4 before redisplaying.
		nEmailItem = nEmailItem + 1
		nEmail = EmailGrid.Item(4, nEmailItem).Value
		ShowCurrentEmail()

	End Sub

	Private Sub butLast_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butLast.Click

		PlayNonLoopSound(True, "\audio\interface\beep.wav")
		nEmailItem = nEmailItem - 1
		nEmail = EmailGrid.Item(4, nEmailItem).Value
		ShowCurrentEmail()

	End Sub

	Private Sub butDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butDelete.Click

		PlayNonLoopSound(True, "\audio\interface\beep.wav")

		nEmail = EmailGrid.Item(4, nEmailItem).Value
		' Any enabled action button blocks deletion, except a button 1 captioned "View Report".
		' That action never sets ActionTaken, so an email offering only a report would otherwise
		' never become deletable.
		If (butAction(1).Enabled = True And butAction(1).Text <> "View Report") Or butAction(2).Enabled = True Or butAction(3).Enabled = True Then
			MsgBox("You cannot delete this email until you perform an action!")

		Else
			DeleteCurrentEmail()

		End If

	End Sub

	Private Sub butDeleteAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butDeleteAll.Click

		PlayNonLoopSound(True, "\audio\interface\beep.wav")
		nEndEmail = False
		' Each pass works on row 0, so the loop advances only as DeleteCurrentEmail shrinks
		' EmailGrid.RowCount. ShowCurrentEmail runs first so the button states checked below
		' belong to that row.
		While (EmailGrid.RowCount <> 0 And nEndEmail = False)
			nEmailItem = 0
			nEmail = EmailGrid.Item(4, nEmailItem).Value
			ShowCurrentEmail()
			If (butAction(1).Enabled = True And butAction(1).Text <> "View Report") Or butAction(2).Enabled = True Or butAction(3).Enabled = True Then
				MsgBox("You cannot delete this email until you perform an action!")
				nEndEmail = True

			Else
				DeleteCurrentEmail()

			End If
		End While

	End Sub

	Private Sub EmailGrid_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles EmailGrid.CellClick

		' The guard skips reloads while the panel is hidden or the grid is empty.
		If (fraEmail.Visible = True And EmailGrid.RowCount > 0) Then

			nEmailItem = EmailGrid.CurrentRow.Index
			nEmail = EmailGrid.Item(4, nEmailItem).Value
			ShowCurrentEmail()

		End If
	End Sub

	Private Sub EmailGrid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EmailGrid.SelectionChanged

		' Also requires the grid itself to be visible, because selection changes fire while the
		' grid is being filled.
		If (fraEmail.Visible = True And EmailGrid.Visible = True And EmailGrid.RowCount > 0) Then

			nEmailItem = EmailGrid.CurrentRow.Index
			nEmail = EmailGrid.Item(4, nEmailItem).Value
			ShowCurrentEmail()

		End If

	End Sub

	''' <summary>
	''' Finds which of buttons 1–3 raised the click by matching Name, and disables all three so the
	''' action cannot be repeated. It then acts on the caption. "Facilities", "Budget", "Time",
	''' "Skip Sessions" and "Continue" set bBack, which marks the email ActionTaken = 1 in the
	''' coach's save file. CheckEmail and ReloadEmails then refresh the list.
	''' </summary>
	Private Sub butAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

		PlayNonLoopSound(True, "\audio\interface\beep.wav")

		Dim nButn As Short
		Dim bBack As Boolean

		Dim nDB As Database
		Dim nRS As Recordset

		Dim sFilePath As String

		Dim Action() As String

		Dim nWhichB As Short
		Dim cSched As New CSchedule
		Dim nPl As Short

		Dim Twch As New CTransfers

		For nButn = 1 To 3
			If butAction(nButn).Name = sender.name Then
				nWhichB = nButn
			End If

			butAction(nButn).Enabled = False
		Next

		fraEmail.Visible = False

		'if/elseif thing is to find what the button is labeled, and corresponds to an action
		If butAction(nWhichB).Text = "Facilities" Then
			BoardActions(1)
			bBack = True

		ElseIf butAction(nWhichB).Text = "Budget" Then
			BoardActions(2)
			bBack = True

		ElseIf butAction(nWhichB).Text = "Time" Then
			BoardActions(3)
			bBack = True

		ElseIf butAction(nWhichB).Text = "Skip Sessions" Then

			' Repeats InitializeTransfers until GameDate passes 53, so the loop ends only as those
			' calls advance League.GameDate.
			Do Until League.GameDate > 53
				Twch.InitializeTransfers()
				bBack = True
			Loop

		ElseIf butAction(nWhichB).Text = "View Report" Then
			' The save path is the app directory plus \saves\<first name> <last name>.coa.
			ReDim Action(5)

			Action(0) = My.Application.Info.DirectoryPath
			Action(1) = "\saves\"
			Action(2) = CoachList.Item(League.CoachLoaded).GetFirstName
			Action(3) = " "
			Action(4) = CoachList.Item(League.CoachLoaded).GetLastName
			Action(5) = ".coa"
			sFilePath = String.Concat(Action)

			DAODBEngine_definst.SetOption(62, 15000)
			' Opened read-only to fetch the Player field of this email, which is passed to the
			' scouting report.
			nDB = DAODBEngine_definst.OpenDatabase(sFilePath, True, True, ";pwd=DATABASE_PASSWORD")
			nRS = nDB.OpenRecordset("SELECT * FROM Emails WHERE ID = " & nEmail)

			nPl = nRS.Fields("Player").Value

			nRS.Close()
			nDB.Close()

			frmScoutReport.ShowScoutingReport(nPl)

		ElseIf butAction(nWhichB).Text = "Retire" Then

			' Retire leaves bBack False, so the email is not marked as handled.
			frmRetire.ShowRetire()
			frmRetire.ShowDialog()
			bBack = False

		ElseIf butAction(nWhichB).Text = "Continue" Then

			bBack = True

		End If

		If bBack = True Then
			ReDim Action(5)
			Action(0) = My.Application.Info.DirectoryPath
			Action(1) = "\saves\"
			Action(2) = CoachList.Item(League.CoachLoaded).GetFirstName
			Action(3) = " "
			Action(4) = CoachList.Item(League.CoachLoaded).GetLastName
			Action(5) = ".coa"
			sFilePath = String.Concat(Action)

			DAODBEngine_definst.SetOption(62, 15000)
			' Reopened writable this time; Edit must come before the field change, and Update
			' commits it.
			nDB = DAODBEngine_definst.OpenDatabase(sFilePath, True, False, ";pwd=DATABASE_PASSWORD")
			nRS = nDB.OpenRecordset("SELECT * FROM Emails WHERE ID = " & nEmail)
			nRS.Edit()
			nRS.Fields("ActionTaken").Value = 1
			nRS.Update()
			nRS.Close()

			' Releases the DAO COM objects once they are closed.
			ReleaseComObject(nRS)
			nDB.Close()
			ReleaseComObject(nDB)

		End If

		CheckEmail()
		ReloadEmails()

	End Sub

	Private Sub butLastN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butLastN.Click

		PlayNonLoopSound(True, "\audio\interface\beep.wav")
		' Steps the news page back; UpdateNews reads the new window bounds, e.g. counter 1 gives
		' 20 down to 0.
		nweekcounter = nweekcounter - 1
		nStartWeek = nweekcounter * 21 - 1
		nEndWeek = nStartWeek - 20
		UpdateNews()

	End Sub

	Private Sub butNextN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butNextN.Click

		PlayNonLoopSound(True, "\audio\interface\beep.wav")
		nweekcounter = nweekcounter + 1
		nStartWeek = nweekcounter * 21 - 1
		nEndWeek = nStartWeek - 20
		UpdateNews()

	End Sub

	''' <summary>
	''' Same paging arithmetic for the second list, in nStartDay and nEndDay.
	''' </summary>
	Private Sub butLastC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butLastC.Click

		PlayNonLoopSound(True, "\audio\interface\beep.wav")
		nEmailCounter = nEmailCounter - 1
		nStartDay = nEmailCounter * 21 - 1
		nEndDay = nStartDay - 20
		UpdateNews()

	End Sub

	Private Sub butNextC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butNextC.Click

		PlayNonLoopSound(True, "\audio\interface\beep.wav")
		nEmailCounter = nEmailCounter + 1
		nStartDay = nEmailCounter * 21 - 1
		nEndDay = nStartDay - 20
		UpdateNews()

	End Sub

	Private Sub butCloseNews_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butCloseNews.Click

		PlayNonLoopSound(True, "\audio\interface\beep.wav")
		' Closing the story view leaves the news lists as they were.
		fraNewsDisplay.Visible = False

	End Sub

	''' <summary>
	''' Opens the headline clicked in the first list. An empty label exits before any database
	''' access. Story types 1, 2 and 4 do nothing here.
	''' </summary>
	Private Sub CReadNews_Click(ByVal sender As Object, ByVal e As EventArgs)

		Dim nStory As Short
		Dim nStoryItem As Short
		Dim nDB As Database
		Dim nPn As Short

		For nStory = 1 To 21

			If labHead(nStory).Name = sender.name Then
				nStoryItem = nStory
			End If

		Next

		If labHead(nStoryItem).Text = "" Then Exit Sub

		nDB = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb",
		True, True)

		With nDB

			' Single quotes in the headline are doubled so the SQL literal stays intact, e.g.
			' Coach's becomes 'Coach''s'.
			Dim nRS As Recordset = .OpenRecordset("SELECT Day, StoryType, RefID, Story FROM " & "MediaNews" &
										  " WHERE Day = " & nNewsDay & " AND Title = '" & Replace(labHead(nStoryItem).Text,
										   "'", "''") & "'")

			If nRS.Fields("StoryType").Value = 1 Then
			ElseIf nRS.Fields("StoryType").Value = 2 Then
			ElseIf nRS.Fields("StoryType").Value = 3 Then 'display recruiting card
				' The recruit becomes the only entry in RecruitOrder, with slots 2 to 1800
				' cleared, before the card shows entry 1.
				RecruitOrder(1) = nRS.Fields("RefID").Value
				For nPn = 2 To 1800
					RecruitOrder(nPn) = 0
				Next

				frmRecruitCard.txtPID.Text = nRS.Fields("RefID").Value
				frmRecruitCard.Visible = False
				frmRecruitCard.FormatCard()
				frmRecruitCard.ShowCard(1, False)
			ElseIf nRS.Fields("StoryType").Value = 4 Then
			ElseIf nRS.Fields("StoryType").Value = 5 Then 'display a boxscore

				With frmPopup
					.Show()
					.imgProgressBar.Width = 0
					.imgProgressBar.Visible = True
					' Resets the shared progress counters before the box score loads.
					iProgress = 3
					iIncrements = 0
					.labMessage.Text = "Loading Box Score"
					' Lets the popup paint before ShowBox starts its work.
					System.Windows.Forms.Application.DoEvents()
				End With

				' The day passed to ShowBox is Day minus 197, e.g. Day 200 gives 3.
				frmBoxScore.ShowBox(nRS.Fields("Day").Value - 1 - 196, nRS.Fields("RefID").Value)
				frmBoxScore.Visible = True

			ElseIf nRS.Fields("StoryType").Value = 6 Then
					' Type 6 stories show their text in the news display panel.
					labHeadline.Text = labHead(nStoryItem).Text
					txtStory.Text = nRS.Fields("Story").Value
					fraNewsDisplay.Visible = True


			End If

			' The recordset is closed and released before the database.
			nRS.Close()

			ReleaseComObject(nRS)

			.Close()
			ReleaseComObject(nDB)

		End With

	End Sub

	''' <summary>
	''' Same lookup and dispatch as CReadNews_Click, but for the labStory labels.
	''' </summary>
	Private Sub CReadEmailNews_Click(ByVal sender As Object, ByVal e As EventArgs)

		Dim nStory As Short
		Dim nStoryItem As Short
		Dim nDB As Database
		Dim nPn As Short

		For nStory = 1 To 21

			If labStory(nStory).Name = sender.name Then
				nStoryItem = nStory
			End If

		Next

		' An empty story label means that slot holds no story.
		If labStory(nStoryItem).Text = "" Then Exit Sub

		nDB = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, True)

		With nDB
			Dim nRS As Recordset = .OpenRecordset("SELECT Day, StoryType, RefID, Story FROM " & "MediaNews" &
										  " WHERE Day = " & nNewsDay & " AND Title = '" & Replace(labStory(nStoryItem).Text,
										   "'", "''") & "'")

			If nRS.Fields("StoryType").Value = 1 Then
			ElseIf nRS.Fields("StoryType").Value = 2 Then
			ElseIf nRS.Fields("StoryType").Value = 3 Then 'display recruiting card
				RecruitOrder(1) = nRS.Fields("RefID").Value
				For nPn = 2 To 1800
					RecruitOrder(nPn) = 0
				Next

				frmRecruitCard.txtPID.Text = nRS.Fields("RefID").Value
				frmRecruitCard.Visible = False
				frmRecruitCard.FormatCard()
				frmRecruitCard.ShowCard(1, False)
			ElseIf nRS.Fields("StoryType").Value = 4 Then
			ElseIf nRS.Fields("StoryType").Value = 5 Then 'display a boxscore
				With frmPopup
					.Show()
					.imgProgressBar.Width = 0
					.imgProgressBar.Visible = True
					iProgress = 3
					iIncrements = 0
					.labMessage.Text = "Loading Box Score"
					System.Windows.Forms.Application.DoEvents()
				End With


				' Uses the same Day minus 197 offset as the headline handler.
				frmBoxScore.ShowBox(nRS.Fields("Day").Value - 1 - 196, nRS.Fields("RefID").Value)
				frmBoxScore.Visible = True

			ElseIf nRS.Fields("StoryType").Value = 6 Then
					labHeadline.Text = labStory(nStoryItem).Text
					txtStory.Text = nRS.Fields("Story").Value
					fraNewsDisplay.Visible = True

			End If

			nRS.Close()

			ReleaseComObject(nRS)

			.Close()
			ReleaseComObject(nDB)

		End With

	End Sub

End Class
