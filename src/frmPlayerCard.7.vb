' Fills the player card's panels for the player whose ID is in txtPID. The panels are rating bars,
' transaction and award history, awareness labels, scouting bars, a game log grid and a list of
' active suggestions. Each Show routine reads the player's PlayerList entry. For history, it opens
' a save database into the shared db and rsSeason objects and closes both before returning.
' InitializeSubjects starts a call with the player, and PlayerCardClose ends it by redrawing the
' card through ShowCard with the stored start and order values. Button handlers toggle the stats
' frame and grant a scholarship.
Partial Public Class frmPlayerCard
    Inherits LoadOnceForm

    ''' <summary>
    ''' Scales each 0 to 100 rating to a bar of up to 75 pixels, then lists the player's
    ''' transactions newest first. The bars are hidden while they are resized and shown again
    ''' afterwards.
    ''' </summary>
    Private Sub ShowTransactions()
        Dim i As Short
        For i = 1 To 5
            imgProfile(i).Visible = False
            imgProfile(i).Width = 75
        Next

        imgShot0.Visible = False
        imgShot0.Width = 75
        imgShot1.Visible = False
        imgShot1.Width = 75
        imgShot2.Visible = False
        imgShot2.Width = 75
        imgShot3.Visible = False
        imgShot3.Width = 75

        With PlayerList.Item(txtPID.Text)
            imgRelationship0.Width = CInt(Int(.AttitudeC / 100 * 75))
            imgRelationship1.Width = CInt(Int(.AttitudeT / 100 * 75))
            ' Width is the rating as a fraction of 75 with the fraction dropped, e.g. a Durability
            ' of 60 gives 60 / 100 * 75 = 45 pixels.
            imgProfile(1).Width = CInt(Int(.Durability / 100 * 75))
            imgProfile(2).Width = CInt(Int(.WorkEthic / 100 * 75))
            imgProfile(3).Width = CInt(Int(.Personality / 100 * 75))
            imgProfile(4).Width = CInt(Int(.PlayingTime / 100 * 75))
            imgProfile(5).Width = CInt(Int(.Popularity / 100 * 75))
            ' The first shot bar adds dunk and post preference, so it is longer than 75 pixels
            ' whenever their sum is over 100.
            imgShot0.Width = CInt(Int((.PrefDunk + .PrefPost) / 100 * 75))
            imgShot1.Width = CInt(Int(.PrefDrive / 100 * 75))
            imgShot2.Width = CInt(Int(.PrefJumper / 100 * 75))
            imgShot3.Width = CInt(Int(.PrefPerim / 100 * 75))
        End With

        For i = 1 To 5
            imgProfile(i).Visible = True
        Next
        imgShot0.Visible = True
        imgShot1.Visible = True
        imgShot2.Visible = True
        imgShot3.Visible = True


        ' The box is cleared first because each transaction is appended with a line break, and the
        ' working save is opened read-only.
        txtTransactions.Text = ""
        db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, True)
        ' Sorted by Season then Day, both descending, so the most recent entry is at the top.
        rsSeason = db.OpenRecordset("SELECT Transaction FROM Transactions Where PlayerID = " & intPlayerID & " ORDER BY Season DESC, Day DESC")
        Do Until rsSeason.EOF
            txtTransactions.Text = txtTransactions.Text & rsSeason.Fields("Transaction").Value & vbCrLf
            rsSeason.MoveNext()
        Loop
        rsSeason.Close()
        db.Close()
    End Sub

   
    ''' <summary>
    ''' Shows the loaded coach's scouting notes on the player and two ten-step bars for the player's
    ''' scouted current and potential values.
    ''' </summary>
    Private Sub ShowInterest()

        If League.CoachLoaded > 0 Then
            Dim coachFile As String
            ' Each coach has a separate save file, named from the coach's first and last name
            ' joined by a space, with a .coa extension.
            coachFile = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(League.CoachLoaded).GetFirstName & " " & _
                CoachList.Item(League.CoachLoaded).GetLastName & ".coa"
            db = DAODBEngine_definst.OpenDatabase(coachFile, True, True, ";pwd=PASSWORD_PLACEHOLDER") ' set up database
            rsSeason = db.OpenRecordset("SELECT * FROM Scouted WHERE PlayerID = " & Val(txtPID.Text))
            ' This default text stays when the coach's file has no Scouted row for the player.
            labStrengths.Text = "You do not have a scouting report on this player"
            If rsSeason.EOF = False Then
                If rsSeason.Fields("Strengths").Value <> "" Then
                    labStrengths.Text = rsSeason.Fields("Strengths").Value
                Else
                    labStrengths.Text = ""
                End If
                ' Weaknesses follow a " ...... " separator, so a report with only weaknesses
                ' begins with the separator.
                If rsSeason.Fields("Weaknesses").Value <> "" Then
                    labStrengths.Text = labStrengths.Text & " ...... " & rsSeason.Fields("Weaknesses").Value
                End If
            End If
            rsSeason.Close()
            db.Close()
        Else
            labStrengths.Text = "N/A in commish mode"
        End If

        ' Scouted values are used only when the third scoring value is above zero; otherwise both
        ' are set to -100, which later empties both bars.
        If PlayerList.Item(txtPID.Text).GetScoring(3) > 0 Then
            cwq = PlayerList.Item(txtPID.Text).GetScoutedCredits(1)
            cwr = PlayerList.Item(txtPID.Text).GetScoutedPotential(1)
        Else
            cwq = -100
            cwr = -100
        End If
        ' Current is capped at potential, so the current bar is never longer than the potential
        ' bar.
        If cwq > cwr Then
            cwq = cwr
        End If

        ' Each value falls into one of ten steps of 6.9 pixels, truncated. For example, 320 meets
        ' the 300 threshold and gives Int(7 * 6.9) = 48, 930 or more gives the full 69, and zero
        ' or below gives 6.
        If cwq > -100 Then
            If cwq >= 930 Then
                imgCurrent.Width = 69
            ElseIf cwq >= 630 Then
                imgCurrent.Width = CInt(Int(9 * 6.9))
            ElseIf cwq >= 370 Then
                imgCurrent.Width = CInt(Int(8 * 6.9))
            ElseIf cwq >= 300 Then
                imgCurrent.Width = CInt(Int(7 * 6.9))
            ElseIf cwq >= 250 Then
                imgCurrent.Width = CInt(Int(6 * 6.9))
            ElseIf cwq >= 200 Then
                imgCurrent.Width = CInt(Int(5 * 6.9))
            ElseIf cwq >= 150 Then
                imgCurrent.Width = CInt(Int(4 * 6.9))
            ElseIf cwq >= 100 Then
                imgCurrent.Width = CInt(Int(3 * 6.9))
            ElseIf cwq > 0 Then
                imgCurrent.Width = CInt(Int(2 * 6.9))
            Else
                imgCurrent.Width = CInt(Int(1 * 6.9))
            End If

            If cwr >= 930 Then
                imgPotential.Width = 69
            ElseIf cwr >= 630 Then
                imgPotential.Width = CInt(Int(9 * 6.9))
            ElseIf cwr >= 370 Then
                imgPotential.Width = CInt(Int(8 * 6.9))
            ElseIf cwr >= 300 Then
                imgPotential.Width = CInt(Int(7 * 6.9))
            ElseIf cwr >= 250 Then
                imgPotential.Width = CInt(Int(6 * 6.9))
            ElseIf cwr >= 200 Then
                imgPotential.Width = CInt(Int(5 * 6.9))
            ElseIf cwr >= 150 Then
                imgPotential.Width = CInt(Int(4 * 6.9))
            ElseIf cwr >= 100 Then
                imgPotential.Width = CInt(Int(3 * 6.9))
            ElseIf cwr > 0 Then
                imgPotential.Width = CInt(Int(2 * 6.9))
            Else
                imgPotential.Width = CInt(Int(1 * 6.9))
            End If
        Else
            imgCurrent.Width = 0
            imgPotential.Width = 0
        End If
    End Sub


    ''' <summary>
    ''' Fills twenty labels: indexes 0 to 9 take offense awareness 1 to 10, and indexes 10 to 19
    ''' take defense awareness 1 to 10. The labels are hidden while their text changes.
    ''' </summary>
    Private Sub ShowMorale()
        Dim i As Short
        For i = 0 To 19
            labProficiency(i).Visible = False
        Next

        With PlayerList.Item(txtPID.Text)
            For i = 1 To 10
                labProficiency(i - 1).Text = .GetOffenseAware(i)
            Next
            For i = 1 To 10
                labProficiency(i + 9).Text = .GetDefenseAware(i)
            Next
        End With

        For i = 0 To 19
            labProficiency(i).Visible = True
        Next
    End Sub
    ''' <summary>
    ''' Shows the player's single-game highs and award counts, then lists award history from the
    ''' working save.
    ''' </summary>
    Private Sub ShowAwards()
        Dim showAward As Boolean
        Dim i As Short
        With PlayerList.Item(txtPID.Text)
            labHighPts.Text = .HighPoints
            labHighRebs.Text = .HighRebounds
            labHighAsts.Text = .HighAssists
            labHighBlks.Text = .HighBlocks
            labHighStls.Text = .HighSteals
            labDoubleDoubles.Text = CurrentStatsList.Item(.PlayerID).DoubleDoubles
            labTripleDoubles.Text = CurrentStatsList.Item(.PlayerID).TripleDoubles
            labPlayerofGame.Text = .PlayerOfGame
            labPlayerofWeek.Text = .PlayerOfWeek
            ' Player of the month and rookie of the month are combined into one count.
            labPlayerofMonth.Text = CInt(.PlayerOfMonth + .RookieOfMonth)

            txtAwards.Text = ""
            db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb")
            rsSeason = db.OpenRecordset("SELECT Season, AwardName FROM Awards Where PlayerID = " & intPlayerID)
            Do Until rsSeason.EOF
                showAward = True
                ' Coach of the Year awards are left out, both the WS one and each conference's,
                ' which is matched as the conference abbreviation followed by " Coach of the
                ' Year".
                If rsSeason.Fields("AwardName").Value = "WS Coach of the Year" Then
                    showAward = False
                Else
                    For i = 1 To ConferenceList.Count
                        If rsSeason.Fields("AwardName").Value = ConferenceList.Item(i).GetConfAbbrev & " Coach of the Year" Then
                            showAward = False
                        End If
                    Next
                End If
                If showAward = True Then
                    txtAwards.Text = txtAwards.Text & rsSeason.Fields("Season").Value & " - " & rsSeason.Fields("AwardName").Value & vbCrLf
                End If
                rsSeason.MoveNext()
            Loop
            rsSeason.Close()
            db.Close()
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds the game log grid with one row per entry in the player's game stats list, then
    ''' shows it. Each game date has 196 added before ConvertShortDate formats it.
    ''' </summary>
    Private Sub ShowGameLog()
        Dim i As Short
        Dim minutes As String
        Dim starter As String
        tblGamesGrid.Clear()

        With PlayerList.Item(txtPID.Text)
            For i = 1 To .clsGameStatsList.Count
                ' An asterisk marks a start, and a game with zero minutes shows DNP instead of a
                ' number.
                If .clsGameStatsList.Item(i).Starter = True Then
                    starter = "*"
                Else
                    starter = " "
                End If
                If .clsGameStatsList.Item(i).Minutes = 0 Then
                    minutes = "DNP"
                Else
                    minutes = .clsGameStatsList.Item(i).Minutes
                End If
                ' Values go in tblGamesGrid's column order. Total rebounds is ORebs + DRebs.
                tblGamesGrid.Rows.Add({TeamList.Item(.clsGameStatsList.Item(i).TeamID).GetSchoolName, ConvertShortDate(.clsGameStatsList.Item(i).GameDate + 196), _
                             TeamList.Item(.clsGameStatsList.Item(i).OpponentID).GetSchoolName, starter, minutes, .clsGameStatsList.Item(i).FGM, _
                             .clsGameStatsList.Item(i).FGA, .clsGameStatsList.Item(i).FG3PM, .clsGameStatsList.Item(i).FG3PA, _
                             .clsGameStatsList.Item(i).FTM, .clsGameStatsList.Item(i).FTA, .clsGameStatsList.Item(i).ORebs, .clsGameStatsList.Item(i).DRebs, _
                            (.clsGameStatsList.Item(i).ORebs + .clsGameStatsList.Item(i).DRebs), .clsGameStatsList.Item(i).Assists, _
                             .clsGameStatsList.Item(i).Fouls, .clsGameStatsList.Item(i).Steals, .clsGameStatsList.Item(i).Turnovers, _
                             .clsGameStatsList.Item(i).Blocks, .clsGameStatsList.Item(i).Points})
            Next
        End With
        GameLogGrid.Visible = True
    End Sub

    ''' <summary>
    ''' Starts a call with the player. It loads the player's photo, falling back to the league's
    ''' default.jpg and then to no image, and loads the loaded coach's photo. It then sets the
    ''' opening response and state and fills the subject list.
    ''' </summary>
    Private Sub InitializeSubjects()
        ' intPlayer is taken from the text box and used as the PlayerList key below.
        intPlayer = txtPID.Text

        With PlayerList.Item(intPlayer)

            ' The picture box's old image is cleared before a new file is loaded into it.
            ClearImage(imgCaller)
            If fileExists(.GetPhotoPath & .GetPhoto) Then
                imgCaller.Image = Image.FromFile(.GetPhotoPath & .GetPhoto)
            ElseIf fileExists(League.GetPhotoPath & "default.jpg") Then
                imgCaller.Image = Image.FromFile(League.GetPhotoPath & "default.jpg")
            Else
                imgCaller.Image = Nothing
            End If
            labCaller.Text = .GetFirstName & " " & .GetLastName
            ClearImage(imgCoach)
            If fileExists(League.GetCoachPhotoPath & CoachList.Item(League.CoachLoaded).GetCoachPhoto) Then
                imgCoach.Image = Image.FromFile(League.GetCoachPhotoPath & CoachList.Item(League.CoachLoaded).GetCoachPhoto)
            Else
                imgCoach.Image = Nothing
            End If

            Dim roll As Short = CShort(Int(Rnd() * 100) + 1)
            intState = "player_ok"
            labCallerResponse.Text = "Hey Coach, what's up?"

            ' The list is rebuilt on each call with End Call last, and selecting index 0 starts on
            ' Playing Style.
            cmbSubject.Items.Clear()
            Call cmbSubject.Items.Add("Playing Style")
            Call cmbSubject.Items.Add("Attitude")
            Call cmbSubject.Items.Add("Academics")
            Call cmbSubject.Items.Add("End Call")
            cmbSubject.SelectedIndex = 0
        End With
    End Sub
    ''' <summary>
    ''' Ends the call by hiding the six response buttons and labels and disabling the subject list,
    ''' leaving the close button. It then redraws the card with ShowCard using the stored start and
    ''' order values.
    ''' </summary>
    Private Sub PlayerCardClose()

        Dim i As Short

        For i = 0 To 5
            butResponse(i).Visible = False
            labResponse(i).Visible = False
        Next
        cmbSubject.Enabled = False
        butCloseCall.Visible = True

        ShowCard(intCheckStart, bCheckOrder)

    End Sub
    ''' <summary>
    ''' Lists up to four active suggestions for this player in labCurrentInstruction(0) to labCurrentInstruction(3).
    ''' </summary>
    Private Sub CheckSuggestionLength()

        Dim i As Short

        For i = 0 To 3
            labCurrentInstruction(i).Text = ""
        Next

        ' Count starts at -1 so the first match fills label 0; matches after the fourth are
        ' counted but not shown.
        Dim count As Short = -1

        For i = 1 To SuggestionList.Count
            ' A suggestion is active while its Length exceeds TimeExpired, and its end date is
            ' GameDate plus the remainder, e.g. Length 10 and TimeExpired 3 give GameDate + 7.
            If SuggestionList.Item(i).Player = txtPID.Text And SuggestionList.Item(i).Length > SuggestionList.Item(i).TimeExpired Then
                count = count + 1
                If count <= 3 Then
                    labCurrentInstruction(count).Text = GetSuggestionName(SuggestionList.Item(i).SuggestionID) & " - ends " & ConvertDate(League.GameDate + SuggestionList.Item(i).Length - SuggestionList.Item(i).TimeExpired)
                End If
            End If
        Next
    End Sub

    Private Sub butCloseStats_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCloseStats.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        fraStats.Visible = False

    End Sub

    Private Sub butStats_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butStats.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' PSDoevents runs before the stats frame is made visible.
        Call PSDoevents()
        fraStats.Visible = True

    End Sub

    ''' <summary>
    ''' Marks the player as on scholarship and notes it on the GPA label. It hides the offer button
    ''' so it cannot be pressed again on this view, and takes one from the loaded team's available
    ''' scholarships.
    ''' </summary>
    Private Sub butOfferScholarship_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOfferScholarship.Click

        With PlayerList.Item(txtPID.Text)
            .Scholarship = True
            butOfferScholarship.Visible = False
            labGPA.Text = labGPA.Text & " - on scholarship"
        End With
        TeamList.Item(League.TeamLoaded).ScholarshipsAvail = TeamList.Item(League.TeamLoaded).ScholarshipsAvail - 1

    End Sub

    ''' <summary>
    ''' Reuses the MouseDown handler, passing the click arguments cast to MouseEventArgs.
    ''' </summary>
    Private Sub butGameLogs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) 

        butGameLogs_MouseDown(sender, CType(e, MouseEventArgs))

    End Sub


End Class
