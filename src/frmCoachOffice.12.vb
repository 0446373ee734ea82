Option Strict Off
Option Explicit On

Partial Public Class frmCoachOffice
    Inherits LoadOnceForm

    ''' <summary>
    ''' One line of the injury report, filled per player in CreateInjuryDataSet.
    ''' </summary>
    Private Structure InjStruct
        Dim PositionName As String
        Dim PlayerName As String
        Dim TimeInjured As Short
        Dim InjuryName As String
    End Structure

    ''' <summary>
    ''' Closes the office frames, so the one opened after this call stands alone, and brings the
    ''' team panel and the coming days up to date.
    ''' </summary>
    Private Sub UpdateOffice()

        fraEmail.Visible = False
        fraNews.Visible = False
        fraDates.Visible = False
        fraTeamInfo.Visible = False
        fraPhilosophy.Visible = False

        FillForm()
        ShowUpcomingGames()

    End Sub

    ''' <summary>
    ''' Brings the inbox back after an e-mail's action, showing the same e-mail again from the
    ''' list CheckEmail has just rebuilt.
    ''' </summary>
    Private Sub ReloadEmails()

        ClearEmailView()
        fraEmail.Visible = True

        If nEmailItem >= 0 And nEmailItem < EmailGrid.RowCount Then
            nEmail = EmailGrid.Item(4, nEmailItem).Value
            ShowCurrentEmail()
        End If

    End Sub

    Private Sub butNews_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butNews.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        UpdateOffice()
        ' ShowNews moves the news list to today, which redraws the headlines.
        ShowNews()
        fraPhone.Visible = False
        fraNews.Visible = True

    End Sub

    Private Sub butPhone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butPhone.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        UpdateOffice()

        ' The groups are listed once; their index is the callerType of the call: 0 a player of the
        ' team, 1 a recruit on the team's call list, 2 the athletic director (schedule level).
        If callGroupItems.Count = 0 Then
            cmbCallGroup.DataSource = Nothing
            cmbCallGroup.Items.Clear()
            callGroupItems.Add(New ValueDescriptionPair(0, "Players"))
            callGroupItems.Add(New ValueDescriptionPair(1, "Recruits"))
            callGroupItems.Add(New ValueDescriptionPair(2, "Athletic Director"))
            With cmbCallGroup
                .DisplayMember = "Description"
                .ValueMember = "Value"
                .DataSource = callGroupItems
            End With
        End If

        If CallLoaded = 0 Then
            cmbCallGroup.SelectedIndex = 0
            ShowCallList()
        End If

        ShowTimeLeft()
        fraPhone.Visible = True

    End Sub

    Private Sub butClosePhone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClosePhone.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' A call still going is hung up, and the panel is reset as at the end of a call: the
        ' call timer's last tick does that.
        AnswerTimer.Enabled = False
        If League.TeamLoaded > 0 Then
            If TeamList.Item(League.TeamLoaded).QuestionsLeft < 0 Then TeamList.Item(League.TeamLoaded).QuestionsLeft = 0
        End If
        cmbSubject.Enabled = False
        acp = 4
        CallTimer_Tick(CallTimer, EventArgs.Empty)

        fraPhone.Visible = False

    End Sub

    Private Sub cmbCallGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCallGroup.SelectedIndexChanged

        ShowCallList()

    End Sub

    ''' <summary>
    ''' Lists whom the chosen group can call. The value of each entry is the callerID of the call.
    ''' </summary>
    Private Sub ShowCallList()

        Dim i As Short
        Dim ID As Short

        callListItems.Clear()
        cmbCallList.DataSource = Nothing
        cmbCallList.Items.Clear()

        If League.TeamLoaded > 0 Then
            If cmbCallGroup.SelectedIndex = 0 Then
                For i = 1 To TeamList.Item(League.TeamLoaded).NumPlayers
                    ID = TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)
                    callListItems.Add(New ValueDescriptionPair(ID, ConvertPosition(PlayerList.Item(ID).Position) & " " & PlayerList.Item(ID).GetFirstName & " " & PlayerList.Item(ID).GetLastName))
                Next
            ElseIf cmbCallGroup.SelectedIndex = 1 Then
                For i = 1 To 50
                    ID = TeamList.Item(League.TeamLoaded).GetCallList(i)
                    If ID > 0 Then
                        callListItems.Add(New ValueDescriptionPair(ID, ConvertPosition(RecruitList.Item(ID).Position) & " " & RecruitList.Item(ID).GetFirstName & " " & RecruitList.Item(ID).GetLastName))
                    End If
                Next
            ElseIf cmbCallGroup.SelectedIndex = 2 Then
                callListItems.Add(New ValueDescriptionPair(0, "Athletic Director"))
            End If
        End If

        With cmbCallList
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = callListItems
        End With
        cmbCallList.SelectedIndex = -1
        butDial.Enabled = False

    End Sub

    Private Sub cmbCallList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCallList.SelectedIndexChanged

        If cmbCallList.SelectedIndex >= 0 Then butDial.Enabled = True

    End Sub

    ''' <summary>
    ''' Connects the dialled call: the caller answers by callerType and the subjects of that kind
    ''' of call are listed.
    ''' </summary>
    Private Sub StartCall()

        Dim i As Short

        callerType = cmbCallGroup.SelectedIndex
        callerID = CShort(cmbCallList.SelectedValue)
        CallLoaded = 1
        labCaller.Text = cmbCallList.Text
        imgCaller.Image = Nothing

        For i = 0 To 5
            optResponse(i).Visible = False
            labResponse(i).Visible = False
            labResponse(i).Text = ""
        Next

        subjectItems.Clear()
        cmbSubject.DataSource = Nothing
        cmbSubject.Items.Clear()
        cmbSubject.Enabled = True

        If callerType = 0 Then
            With PlayerList.Item(callerID)
                If fileExists(League.GetPhotoPath & .GetPhoto) Then
                    imgCaller.Image = Image.FromFile(League.GetPhotoPath & .GetPhoto)
                End If
                labCaller.Text = .GetFirstName & " " & .GetLastName
            End With
            callStage = "player_ok"
            labCallerResponse.Text = "Hey Coach, what's up?"
            subjectItems.Add(New ValueDescriptionPair(0, "Playing Style"))
            subjectItems.Add(New ValueDescriptionPair(1, "Attitude"))
            subjectItems.Add(New ValueDescriptionPair(2, "Academics"))
            subjectItems.Add(New ValueDescriptionPair(3, "End Call"))
        ElseIf callerType = 1 Then
            With RecruitList.Item(callerID)
                If fileExists(League.GetPhotoPath & .GetPhoto) Then
                    imgCaller.Image = Image.FromFile(League.GetPhotoPath & .GetPhoto)
                End If
                labCaller.Text = .GetFirstName & " " & .GetLastName
                If .GetInterest(League.TeamLoaded) > 0 Then
                    callStage = "recruit_ok"
                    labCallerResponse.Text = "Hey Coach, good to hear from you. What would you like to talk about?"
                Else
                    callStage = "recruit_noint"
                    labCallerResponse.Text = "Hello Coach. Look, I don't want to waste either your time or mine. I'm really not interested in coming to your school."
                End If
            End With
            subjectItems.Add(New ValueDescriptionPair(0, "Gen. Info"))
            subjectItems.Add(New ValueDescriptionPair(1, "Pitch Areas"))
            ' End Call is at index 3 with Bribes listed and at index 2 without, as
            ' optResponse_Click expects.
            If League.AllowIllegalRec Then subjectItems.Add(New ValueDescriptionPair(2, "Bribes"))
            subjectItems.Add(New ValueDescriptionPair(3, "End Call"))
        Else
            callStage = "schedule1"
            labCallerResponse.Text = "Hello Coach. What kind of non-conference schedule should I put together for us?"
            subjectItems.Add(New ValueDescriptionPair(0, "Schedule"))
        End If

        With cmbSubject
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = subjectItems
        End With
        cmbSubject.SelectedIndex = 0
        ShowResponses()

    End Sub

    Private Sub cmbSubject_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSubject.SelectedIndexChanged

        If CallLoaded = 1 Then ShowResponses()

    End Sub

    ''' <summary>
    ''' Sets the answer buttons for the call's stage and the chosen subject. End Call always shows
    ''' one answer; the other subjects list their answers only at the first step of a talk, so a
    ''' change of subject in the middle of one leaves the answers as they are.
    ''' </summary>
    Private Sub ShowResponses()

        Dim i As Short
        Dim shown As Short = -1

        If callerType = 0 And cmbSubject.SelectedIndex = 3 Then
            labResponse(0).Text = "End Call"
            shown = 0
        ElseIf callerType = 1 And ((cmbSubject.SelectedIndex = 3 And League.AllowIllegalRec = True) Or (cmbSubject.SelectedIndex = 2 And League.AllowIllegalRec = False)) Then
            labResponse(0).Text = "End Call"
            shown = 0
        ElseIf callStage = "player_ok" Then
            If cmbSubject.SelectedIndex = 0 Then
                labResponse(0).Text = "Shoot more threes"
                labResponse(1).Text = "Shoot more jumpers"
                labResponse(2).Text = "Post up more"
                labResponse(3).Text = "Drive more"
                shown = 3
            ElseIf cmbSubject.SelectedIndex = 1 Then
                labResponse(0).Text = "Be more personable"
                labResponse(1).Text = "Stop getting in fights"
                labResponse(2).Text = "1 Week Suspension"
                labResponse(3).Text = "2 Weeks Suspension"
                shown = 3
            ElseIf cmbSubject.SelectedIndex = 2 Then
                labResponse(0).Text = "Study More"
                labResponse(1).Text = "Get A Tutor"
                labResponse(2).Text = "Suspension"
                shown = 2
            End If
        ElseIf callStage = "recruit_noint" Then
            labResponse(0).Text = "OK, good luck"
            labResponse(1).Text = "Give me five minutes of your time"
            shown = 1
        ElseIf callStage = "recruit_ok" Then
            If cmbSubject.SelectedIndex = 0 Then
                labResponse(0).Text = "Parent Info"
                labResponse(1).Text = "Interest Level"
                shown = 1
            ElseIf cmbSubject.SelectedIndex = 1 Then
                labResponse(0).Text = "Academics"
                labResponse(1).Text = "Prestige"
                labResponse(2).Text = "Discipline"
                labResponse(3).Text = "Playing Time"
                labResponse(4).Text = "Location"
                labResponse(5).Text = "Conf. Prestige"
                shown = 5
            ElseIf cmbSubject.SelectedIndex = 2 Then
                labResponse(0).Text = "Clothing/Gear ($1k)"
                labResponse(1).Text = "Entertainment System ($2k)"
                labResponse(2).Text = "Hang w/ School Celeb ($5k)"
                labResponse(3).Text = "Cash ($10k)"
                labResponse(4).Text = "Campus Apartment ($20k)"
                labResponse(5).Text = "Car ($35k)"
                shown = 5
            End If
        ElseIf callStage = "schedule1" Then
            ' The answer index plus 1 is the schedule level (CSchedule): below 3 more home games,
            ' above 3 more road games; 1 and 5 take weaker opponents, 2 and 4 stronger ones.
            labResponse(0).Text = "More home games against weaker teams"
            labResponse(1).Text = "More home games against stronger teams"
            labResponse(2).Text = "A balanced schedule"
            labResponse(3).Text = "More road games against stronger teams"
            labResponse(4).Text = "More road games against weaker teams"
            shown = 4
        Else
            Exit Sub
        End If

        For i = 0 To 5
            If i <= shown Then
                optResponse(i).Visible = True
                labResponse(i).Visible = True
            Else
                optResponse(i).Visible = False
                labResponse(i).Visible = False
                labResponse(i).Text = ""
            End If
        Next

        ' A bribe already given leaves only its own answer shown and none to click; otherwise each
        ' bribe the budget cannot pay for loses its button.
        If callerType = 1 And callStage = "recruit_ok" And cmbSubject.SelectedIndex = 2 And League.AllowIllegalRec = True Then
            If RecruitList.Item(callerID).GetBribes(League.TeamLoaded) > 0 Then
                For i = 0 To 5
                    optResponse(i).Visible = False
                    If RecruitList.Item(callerID).GetBribes(League.TeamLoaded) <> i + 1 Then labResponse(i).Visible = False
                Next
            Else
                If TeamList.Item(League.TeamLoaded).CurrentBudget < 35000 Then optResponse(5).Visible = False
                If TeamList.Item(League.TeamLoaded).CurrentBudget < 20000 Then optResponse(4).Visible = False
                If TeamList.Item(League.TeamLoaded).CurrentBudget < 10000 Then optResponse(3).Visible = False
                If TeamList.Item(League.TeamLoaded).CurrentBudget < 5000 Then optResponse(2).Visible = False
                If TeamList.Item(League.TeamLoaded).CurrentBudget < 2000 Then optResponse(1).Visible = False
                If TeamList.Item(League.TeamLoaded).CurrentBudget < 1000 Then optResponse(0).Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Charges the team's phone time for an answer: Count questions are used up. The count may go
    ''' below zero here; EndCall and the close button clamp it back to 0.
    ''' </summary>
    Private Sub AddCommitment(ByVal Count As Short)

        TeamList.Item(League.TeamLoaded).QuestionsLeft = TeamList.Item(League.TeamLoaded).QuestionsLeft - Count
        ShowTimeLeft()

    End Sub

    ''' <summary>
    ''' The time bar is 75 pixels wide at 20 questions left, and empty at none or fewer.
    ''' </summary>
    Private Sub ShowTimeLeft()

        If League.TeamLoaded > 0 Then
            If TeamList.Item(League.TeamLoaded).QuestionsLeft >= 0 Then
                imgTimeLeft.Width = Int(TeamList.Item(League.TeamLoaded).QuestionsLeft / 20 * 75)
            Else
                imgTimeLeft.Width = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Hangs up: the subjects are locked and the call timer resets the phone a few ticks later.
    ''' </summary>
    Private Sub EndCall()

        cmbSubject.Enabled = False

        If TeamList.Item(League.TeamLoaded).QuestionsLeft < 0 Then
            TeamList.Item(League.TeamLoaded).QuestionsLeft = 0
        End If

        CallLoaded = 0
        CallTimer.Enabled = True

    End Sub

    Private Sub imgRing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgRing.Click

        ' Answering stops the ringing and opens the phone.
        RingerTimer.Enabled = False
        imgRing.Visible = False
        butPhone_Click(sender, e)

    End Sub

    Private Sub labPlayerName_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labPlayerName1.DoubleClick, labPlayerName2.DoubleClick, labPlayerName3.DoubleClick, labPlayerName4.DoubleClick, labPlayerName5.DoubleClick

        Dim slot As Short
        Dim CellX As Short

        ' The slot is the last digit of the label's name, as in labPlayerName3.
        slot = CShort(Microsoft.VisualBasic.Right(sender.Name, 1))

        If League.GetNortonList(slot) > 0 Then
            RecruitOrder(1) = League.GetNortonList(slot)
            For CellX = 2 To 1800
                RecruitOrder(CellX) = 0
            Next
            frmPlayerCard.txtPID.Text = League.GetNortonList(slot)
            frmPlayerCard.Visible = False
            frmPlayerCard.FormatCard()
            frmPlayerCard.ShowCard(1, True)
        End If

    End Sub

    ''' <summary>
    ''' The tab, alert and paging pictures have no art here, so each draws the caption held in its
    ''' Tag.
    ''' </summary>
    Private Sub PictureCaption_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles imgNewsTabOff.Paint, imgPollsTabOff.Paint, imgNortonTabOff.Paint, imgAwardsTabOff.Paint, imgInjuriesTabOff.Paint, imgBubbleTabOff.Paint, imgSigningsTabOff.Paint, imgNewMail.Paint, imgRing.Paint

        Dim pic As PictureBox = CType(sender, PictureBox)

        If pic.Image Is Nothing And pic.Tag IsNot Nothing Then
            TextRenderer.DrawText(e.Graphics, CStr(pic.Tag), Me.Font, pic.ClientRectangle, Color.White, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End If

    End Sub

End Class
