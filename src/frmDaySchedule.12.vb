' Two end-of-season routines for the day-schedule form. Finals re-ranks the fifty-slot Norton
' candidate list by a stat total each time it runs. On game days 273, 287 and 308 it trims that
' list to 30, 20 or 10, writes a news story to the working save and emails each human head coach
' whose player survived the cut. PlayerDeclare decides which players leave for the draft while
' driving the popup progress bar, then emails every human coach of each human-owned team. Both
' reuse the bds/bdt DAO handles, which are not declared here, and open and close them around every
' single insert.
Option Strict Off
Option Explicit On

Imports DAO
Imports System.Math
Partial Public Class frmDaySchedule
	Inherits LoadOnceForm

	''' <summary>
	''' Scores every slot, bubble-sorts the slots by score in descending order and writes them back,
	''' so slot 1 always holds the leader. On the three cut days it then clears everything below the
	''' cut line.
	''' </summary>
	Private Sub Finals()
		
		Dim T As Short
		Dim U As Short
		Dim Temp As Short
		' Both arrays are sized 0 to 50 but only indexes 1 to 50 are used, matching the list's
		' slot numbers.
		Dim TempList(50) As Short
		Dim TempPoints(50) As Long
		Dim TempString As String
		Dim temp2 As Long
		
		' A player with games gets Points+ORebs+DRebs+Assists+Blocks/2+Steals, with a floor of 1.
		' A listed player with no games gets 0, and an empty slot (id 0) gets -100, so empties
		' sink below everyone. For example, 200+50+100+40+(10/2)+20 = 415. CLng rounds any .5 from
		' odd block totals to the even value.
		For T = 1 To 50
			TempList(T) = League.GetNortonList(T)
			If TempList(T) > 0 Then
				If CurrentStatsList.Item(TempList(T)).G > 0 Then
					TempPoints(T) = CLng(CurrentStatsList.Item(TempList(T)).Points + CurrentStatsList.Item(TempList(T)).ORebs + CurrentStatsList.Item(TempList(T)).DRebs + CurrentStatsList.Item(TempList(T)).Assists + (CurrentStatsList.Item(TempList(T)).Blocks / 2) + CurrentStatsList.Item(TempList(T)).Steals)
					' Keeps every player who has games strictly above the zero given to players
					' with none.
					If TempPoints(T) <= 0 Then
						TempPoints(T) = 1
					End If
				Else
					TempPoints(T) = 0
				End If
			Else
				TempPoints(T) = -100
			End If
		Next T
		
		' Fifty passes of adjacent swaps, which is more than the 49 needed to fully sort 50 items.
		' The player id is swapped together with its score so the pair stays aligned. The strict <
		' leaves tied players in their existing order.
		For U = 1 To 50
			For T = 1 To 49
				If TempPoints(T) < TempPoints(T + 1) Then
					temp2 = TempPoints(T)
					TempPoints(T) = TempPoints(T + 1)
					TempPoints(T + 1) = temp2
					Temp = TempList(T)
					TempList(T) = TempList(T + 1)
					TempList(T + 1) = Temp
				End If
			Next T
		Next U
		
		' The first argument is the player id and the second is the slot, so slot T receives rank
		' T.
		For T = 1 To 50
			League.SetNortonList(TempList(T), T)
		Next T
		
		' Because the list was just sorted, clearing slots 31 to 50 keeps exactly the top 30.
		' Cleared slots score -100 on later calls and stay at the bottom, so the 20 and 10 cuts
		' only draw from survivors.
		If League.GameDate = 273 Then
			For T = 31 To 50
				League.SetNortonList(0, T)
			Next T
			TempString = ""
			' Builds one line per candidate in the form "1. <position> First Last (School)", and
			' the story text uses them in rank order.
			For T = 1 To 30
				TempString = TempString & T & ". " & ConvertPosition(PlayerList.Item(League.GetNortonList(T)).Position) & " " & PlayerList.Item(League.GetNortonList(T)).GetFirstName & " " & PlayerList.Item(League.GetNortonList(T)).GetLastName & " (" & TeamList.Item(PlayerList.Item(League.GetNortonList(T)).TeamID).GetSchoolName & ")" & vbCrLf
			Next T
			
			' Opens the working save exclusively and not read-only. It is closed again right after
			' the single insert.
			bds = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, False)
			bdt = bds.OpenRecordset("MediaNews")
			
			' The story is dated one day after the cut day. This story sets Conf to 1, while the
			' other two Norton stories set it to 0.
			bdt.AddNew()
			bdt.Fields("Day").Value = 274
			bdt.Fields("StoryType").Value = 6
			bdt.Fields("Title").Value = "Top 30 Norton Candidates Announced"
			bdt.Fields("Story").Value = "The Norton Award is the most prestigious award given out each year to the player who best demonstrates excellence on the court, in the classroom and in the community. The Norton Committee has cut down the list to 30 candidates for the award this season." & vbCrLf & vbCrLf & TempString
			bdt.Fields("RefID").Value = 0
			bdt.Fields("Conf").Value = 1
			bdt.Fields("Conf2").Value = 0
			bdt.Fields("StoryValue").Value = 10
			bdt.Update(, 0)
			bdt.Close()
			bds.Close()
			
			' Only the head coach (coach slot 1) of each candidate's team is checked. Each human
			' head coach is emailed in their own file, named from first and last name plus .coa
			' under the saves folder. A coach with several candidates gets one email per player.
			For T = 1 To 30
				
				If CoachList.Item(TeamList.Item(PlayerList.Item(League.GetNortonList(T)).TeamID).GetCoachID(1)).IsHuman = True Then
					
					CoachFilePath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(PlayerList.Item(League.GetNortonList(T)).TeamID).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(PlayerList.Item(League.GetNortonList(T)).TeamID).GetCoachID(1)).GetLastName & ".coa"
					
					' Coach files are opened with a connect-string password, unlike the working
					' save.
					bds = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=CHANGE_ME")
					bdt = bds.OpenRecordset("Emails")
					bdt.AddNew()
					bdt.Fields("From").Value = "Norton Award Committee"
					bdt.Fields("Subject").Value = PlayerList.Item(League.GetNortonList(T)).GetFirstName & " " & PlayerList.Item(League.GetNortonList(T)).GetLastName & " named as quarterfinalist for the Norton Award"
					bdt.Fields("Message").Value = "Congratulations to you and your school, Coach. " & PlayerList.Item(League.GetNortonList(T)).GetFirstName & " " & PlayerList.Item(League.GetNortonList(T)).GetLastName & " has been named a quarterfinalist for the prestigious Norton Award."
					bdt.Fields("Day").Value = 273
					bdt.Fields("CoachID").Value = CoachList.Item(TeamList.Item(PlayerList.Item(League.GetNortonList(T)).TeamID).GetCoachID(1)).CoachID
					bdt.Fields("ActionNeeded").Value = 0
					bdt.Fields("ActionTaken").Value = 0
					bdt.Fields("Read").Value = 0
					bdt.Fields("Player").Value = 0
					bdt.Fields("Type").Value = "nortonemail"
					bdt.Fields("TeamID").Value = CoachList.Item(TeamList.Item(PlayerList.Item(League.GetNortonList(T)).TeamID).GetCoachID(1)).TeamID
					
					bdt.Update(, 0)
					bdt.Close()
					bds.Close()
					
					' The email sound plays only when the recipient is the coach currently loaded.
					If CoachList.Item(TeamList.Item(PlayerList.Item(League.GetNortonList(T)).TeamID).GetCoachID(1)).CoachID = League.CoachLoaded Then
						PlayNonLoopSound(True, "\audio\interface\email.wav")
					End If
				End If
				
			Next T
		ElseIf League.GameDate = 287 Then 
			' The semifinal cut keeps the top 20 and dates its story 288.
			For T = 21 To 50
				League.SetNortonList(0, T)
			Next T
			TempString = ""
			For T = 1 To 20
				TempString = TempString & T & ". " & ConvertPosition(PlayerList.Item(League.GetNortonList(T)).Position) & " " & PlayerList.Item(League.GetNortonList(T)).GetFirstName & " " & PlayerList.Item(League.GetNortonList(T)).GetLastName & " (" & TeamList.Item(PlayerList.Item(League.GetNortonList(T)).TeamID).GetSchoolName & ")" & vbCrLf
			Next T
			
			bds = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, False)
			bdt = bds.OpenRecordset("MediaNews")
			
			bdt.AddNew()
			bdt.Fields("Day").Value = 288
			bdt.Fields("StoryType").Value = 6
			bdt.Fields("Title").Value = "Norton Semifinalists Announced"
			bdt.Fields("Story").Value = "The Norton Award is the most prestigious award given out each year to the player who best demonstrates excellence on the court, in the classroom and in the community. The Norton Committee has cut down the list to 20 semifinalists for the award this season." & vbCrLf & vbCrLf & TempString
			bdt.Fields("RefID").Value = 0
			bdt.Fields("Conf").Value = 0
			bdt.Fields("Conf2").Value = 0
			bdt.Fields("StoryValue").Value = 10
			bdt.Update(, 0)
			bdt.Close()
			bds.Close()
			
			For T = 1 To 20
				
				If CoachList.Item(TeamList.Item(PlayerList.Item(League.GetNortonList(T)).TeamID).GetCoachID(1)).IsHuman = True Then
					
					CoachFilePath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(PlayerList.Item(League.GetNortonList(T)).TeamID).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(PlayerList.Item(League.GetNortonList(T)).TeamID).GetCoachID(1)).GetLastName & ".coa"
					
					bds = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=CHANGE_ME")
					bdt = bds.OpenRecordset("Emails")
					bdt.AddNew()
					bdt.Fields("From").Value = "Norton Award Committee"
					bdt.Fields("Subject").Value = PlayerList.Item(League.GetNortonList(T)).GetFirstName & " " & PlayerList.Item(League.GetNortonList(T)).GetLastName & " named as semifinalist for the Norton Award"
					bdt.Fields("Message").Value = "Congratulations to you and your school, Coach. " & PlayerList.Item(League.GetNortonList(T)).GetFirstName & " " & PlayerList.Item(League.GetNortonList(T)).GetLastName & " has been named a semifinalist for the prestigious Norton Award."
					bdt.Fields("Day").Value = 287
					bdt.Fields("CoachID").Value = CoachList.Item(TeamList.Item(PlayerList.Item(League.GetNortonList(T)).TeamID).GetCoachID(1)).CoachID
					bdt.Fields("ActionNeeded").Value = 0
					bdt.Fields("ActionTaken").Value = 0
					bdt.Fields("Read").Value = 0
					bdt.Fields("Player").Value = 0
					bdt.Fields("Type").Value = "nortonemail"
					bdt.Fields("TeamID").Value = CoachList.Item(TeamList.Item(PlayerList.Item(League.GetNortonList(T)).TeamID).GetCoachID(1)).TeamID
					
					bdt.Update(, 0)
					bdt.Close()
					bds.Close()
					
					If CoachList.Item(TeamList.Item(PlayerList.Item(League.GetNortonList(T)).TeamID).GetCoachID(1)).CoachID = League.CoachLoaded Then
						PlayNonLoopSound(True, "\audio\interface\email.wav")
					End If
				End If
				
			Next T
		ElseIf League.GameDate = 308 Then 
			' The finalist cut keeps the top 10 and dates its story 309.
			For T = 11 To 50
				League.SetNortonList(0, T)
			Next T
			TempString = ""
			For T = 1 To 10
				TempString = TempString & T & ". " & ConvertPosition(PlayerList.Item(League.GetNortonList(T)).Position) & " " & PlayerList.Item(League.GetNortonList(T)).GetFirstName & " " & PlayerList.Item(League.GetNortonList(T)).GetLastName & " (" & TeamList.Item(PlayerList.Item(League.GetNortonList(T)).TeamID).GetSchoolName & ")" & vbCrLf
			Next T
			
			bds = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, False)
			bdt = bds.OpenRecordset("MediaNews")
			
			bdt.AddNew()
			bdt.Fields("Day").Value = 309
			bdt.Fields("StoryType").Value = 6
			bdt.Fields("Title").Value = "Norton Finalists Announced"
			bdt.Fields("Story").Value = "The Norton Award is the most prestigious award given out each year to the player who best demonstrates excellence on the court, in the classroom and in the community. The Norton Committee has named its 10 finalists for the award this season. Each of these players will also be receiving All-American status for the season." & vbCrLf & vbCrLf & TempString
			bdt.Fields("RefID").Value = 0
			bdt.Fields("Conf").Value = 0
			bdt.Fields("Conf2").Value = 0
			bdt.Fields("StoryValue").Value = 10
			bdt.Update(, 0)
			bdt.Close()
			bds.Close()
			
			For T = 1 To 10
				
				If CoachList.Item(TeamList.Item(PlayerList.Item(League.GetNortonList(T)).TeamID).GetCoachID(1)).IsHuman = True Then
					
					CoachFilePath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(PlayerList.Item(League.GetNortonList(T)).TeamID).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(PlayerList.Item(League.GetNortonList(T)).TeamID).GetCoachID(1)).GetLastName & ".coa"
					
					bds = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=CHANGE_ME")
					bdt = bds.OpenRecordset("Emails")
					bdt.AddNew()
					bdt.Fields("From").Value = "Norton Award Committee"
					bdt.Fields("Subject").Value = PlayerList.Item(League.GetNortonList(T)).GetFirstName & " " & PlayerList.Item(League.GetNortonList(T)).GetLastName & " named as finalist for the Norton Award"
					bdt.Fields("Message").Value = "Congratulations to you and your school, Coach. " & PlayerList.Item(League.GetNortonList(T)).GetFirstName & " " & PlayerList.Item(League.GetNortonList(T)).GetLastName & " has been named a finalist for the prestigious Norton Award."
					bdt.Fields("Day").Value = 308
					bdt.Fields("CoachID").Value = CoachList.Item(TeamList.Item(PlayerList.Item(League.GetNortonList(T)).TeamID).GetCoachID(1)).CoachID
					bdt.Fields("ActionNeeded").Value = 0
					bdt.Fields("ActionTaken").Value = 0
					bdt.Fields("Read").Value = 0
					bdt.Fields("Player").Value = 0
					bdt.Fields("Type").Value = "nortonemail"
					bdt.Fields("TeamID").Value = CoachList.Item(TeamList.Item(PlayerList.Item(League.GetNortonList(T)).TeamID).GetCoachID(1)).TeamID
					bdt.Update(, 0)
					bdt.Close()
					bds.Close()
					
					If CoachList.Item(TeamList.Item(PlayerList.Item(League.GetNortonList(T)).TeamID).GetCoachID(1)).CoachID = League.CoachLoaded Then
						PlayNonLoopSound(True, "\audio\interface\email.wav")
					End If
				End If
				
			Next T
		End If
		
	End Sub
	''' <summary>
	''' Marks each player's Declaring flag for the season, then tells human coaches the outcome. The
	''' progress total is players plus teams, so one bar covers both loops, and each iteration of
	''' both loops advances it by one.
	''' </summary>
	Private Sub PlayerDeclare()
		
		Dim xCount As Short
		Dim T As Short
		Dim U As Short
		Dim V As Long
		Dim TempString As String
		
		frmPopup.Show()
		
		frmPopup.imgProgressBar.Width = 0
		frmPopup.imgProgressBar.Visible = True
		iProgress = PlayerList.Count + TeamList.Count
		iIncrements = 0
		
		PSDoevents()
		
		frmPopup.labMessage.Text = "Players Declaring For Draft..."
		
		For T = 1 To PlayerList.Count
			
			' The flag is reset first, so last season's value never carries over. Non-redshirted
			' players with 4 or more years of experience always declare. The rating test below is
			' reached only when AllowNoDeclare is False and CreditsPot is at least 600.
			PlayerList.Item(T).Declaring = False
			If PlayerList.Item(T).Experience >= 4 And PlayerList.Item(T).Redshirt = False Then
				PlayerList.Item(T).Declaring = True
			ElseIf League.AllowNoDeclare = False AndAlso PlayerList.Item(T).CreditsPot >= 600 Then 
				' Each rating is rescaled as (r-30)/70, weighted, and a penalty of Scoring/20+2.3
				' is subtracted. Int floors the result before it is multiplied by 82. With all
				' ratings at 65: 0.5*62.5 = 31.25, minus 5.55 = 25.7, floored to 25, times 82 =
				' 2050. With all ratings at 100 the result is 55*82 = 4510.
				V = Int((PlayerList.Item(T).GetScoring(2) - 30) / 70 * 30 + (PlayerList.Item(T).GetPassing(2) - 30) / 70 * 11 + (PlayerList.Item(T).GetOReb(2) - 30) / 70 * 4.5 + (PlayerList.Item(T).GetDReb(2) - 30) / 70 * 11 + (PlayerList.Item(T).GetBlock(2) - 30) / 70 * 3.5 + (PlayerList.Item(T).GetSteal(2) - 30) / 70 * 2.5 - (PlayerList.Item(T).GetScoring(2) / 20 + 2.3))
				
				V = Int(V * 82)
				
				' A strong defender adds 200 plus 15 per point above 85. For example, a Defender
				' rating of 90 gives 2050+275 = 2325.
				If PlayerList.Item(T).GetDefender(2) >= 85 Then
					V = Int(V + 200 + (PlayerList.Item(T).GetDefender(2) - 85) * 15)
				End If
				
				' A uniform roll from 1 to 100. It is only drawn for players who reach this
				' branch.
				xCount = Int(Rnd() * 100) + 1
				
				' Declare chances by V: 99% at 2140 or more, 70% at 1600 or more, 50% at 1000 or
				' more, 2% at 600 or more, and none below 600. With the example above, 2050 falls
				' in the 70% band and 2325 in the 99% band.
				If V >= 2140 Then
					If xCount <= 99 Then
						PlayerList.Item(T).Declaring = True
					End If
				ElseIf V >= 1600 Then 
					If xCount <= 70 Then
						PlayerList.Item(T).Declaring = True
					End If
				ElseIf V >= 1000 Then 
					If xCount <= 50 Then
						PlayerList.Item(T).Declaring = True
					End If
				ElseIf V >= 600 Then 
					If xCount <= 2 Then
						PlayerList.Item(T).Declaring = True
					End If
				End If
				
				' Runs after the roll and can only set the flag to True. A player with V of 900 or
				' more and GPA of 2 or less declares whatever the roll was.
				If V >= 900 Then
					If PlayerList.Item(T).GPA <= 2 Then
						PlayerList.Item(T).Declaring = True
					End If
				End If
			End If
			iIncrements = iIncrements + 1
			frmPopup.MoveBar()
		Next T
		
		' Emails go out only for human-owned teams, but the progress bar still advances once for
		' every team.
		For T = 1 To TeamList.Count
			
			If TeamList.Item(T).HumanOwned = True Then
				
				TempString = ""
				
				' xCount is reused here as a counter of early leavers after serving as the roll in
				' the first loop.
				xCount = 0
				For U = 1 To TeamList.Item(T).NumPlayers
					' Only players with fewer than 4 years are listed, as early leavers. Veterans
					' who declared are left out, including redshirted ones who declared through
					' the rating test.
					If PlayerList.Item(TeamList.Item(T).GetCurrentPlayers(U)).Declaring = True AndAlso PlayerList.Item(TeamList.Item(T).GetCurrentPlayers(U)).Experience < 4 Then
						xCount = xCount + 1
						TempString = TempString & PlayerList.Item(TeamList.Item(T).GetCurrentPlayers(U)).GetFirstName & " " & PlayerList.Item(TeamList.Item(T).GetCurrentPlayers(U)).GetLastName & vbCrLf
					End If
				Next U
				
				' Every one of the four coach slots is checked, and each human coach gets their
				' own email dated 308. The message is either the list of names or the message
				' saying no one left.
				For U = 1 To 4
					If CoachList.Item(TeamList.Item(T).GetCoachID(U)).IsHuman = True Then
						CoachFilePath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(T).GetCoachID(U)).GetFirstName & " " & CoachList.Item(TeamList.Item(T).GetCoachID(U)).GetLastName & ".coa"
						
						bds = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=CHANGE_ME")
						bdt = bds.OpenRecordset("Emails")
						If xCount > 0 Then
							bdt.AddNew()
							bdt.Fields("From").Value = "Athletic Director"
							bdt.Fields("Subject").Value = "Players Declaring For Draft"
							bdt.Fields("Message").Value = "Coach - The following player(s) have decided to leave school early to play professional basketball." & vbCrLf & vbCrLf & TempString
							bdt.Fields("Day").Value = 308
							bdt.Fields("CoachID").Value = CoachList.Item(TeamList.Item(T).GetCoachID(U)).CoachID
							bdt.Fields("ActionNeeded").Value = 0
							bdt.Fields("ActionTaken").Value = 0
							bdt.Fields("Read").Value = 0
							bdt.Fields("Player").Value = 0
							bdt.Fields("Type").Value = "declare"
							bdt.Fields("TeamID").Value = CoachList.Item(TeamList.Item(T).GetCoachID(U)).TeamID
							bdt.Update()
						Else
							bdt.AddNew()
							bdt.Fields("From").Value = "Athletic Director"
							bdt.Fields("Subject").Value = "Players Declaring For Draft"
							bdt.Fields("Message").Value = "Coach - Good news for you. None of our underclassmen have decided to leave school to go pro this year."
							bdt.Fields("Day").Value = 308
							bdt.Fields("CoachID").Value = CoachList.Item(TeamList.Item(T).GetCoachID(U)).CoachID
							bdt.Fields("ActionNeeded").Value = 0
							bdt.Fields("ActionTaken").Value = 0
							bdt.Fields("Read").Value = 0
							bdt.Fields("Player").Value = 0
							bdt.Fields("Type").Value = "declare"
							bdt.Fields("TeamID").Value = CoachList.Item(TeamList.Item(T).GetCoachID(U)).TeamID
							bdt.Update()
						End If
						bdt.Close()
						bds.Close()
						
						' As in Finals, the sound plays only for the loaded coach.
						If CoachList.Item(TeamList.Item(T).GetCoachID(U)).CoachID = League.CoachLoaded Then
							PlayNonLoopSound(True, "\audio\interface\email.wav")
						End If
					End If
				Next U
			End If
			iIncrements = iIncrements + 1
			frmPopup.MoveBar()
		Next T
		
		
	End Sub
End Class
