' Runs the coach's office screen: a seven-day strip of dates and the loaded coach's games, an
' email inbox read from the coach's own save database, magazine section buttons that unlock by
' game date, the news panel and four philosophy sliders. SetupDay derives the week values from
' League.GameDate and then fills the day strip. ShowEmail hides the alerts, clears the reader,
' rebuilds the grid through CheckEmail and switches to the email frame. ShowCurrentEmail and
' DeleteCurrentEmail expect nEmail (the record ID) and nEmailItem (the grid row) to be set first.
' The "Y" that CheckEmail puts in grid column 3 decides which action buttons appear and whether a
' delete is refused.
Partial Public Class frmCoachOffice
    Inherits LoadOnceForm

    Public Sub SetupDay()

        ' rightNow and currentDay both take the current game day, and the week values below are
        ' derived from it.
        rightNow = League.GameDate
        currentDay = rightNow

        ' The week changes once currentDay + 1 reaches a multiple of 7, so day 6 already counts as
        ' week 2 ((6+1)/7 = 1, + 1) and day 13 as week 3.
        currentWeek = Int((currentDay + 1) / 7) + 1
        'e.g. DAY 8 is week 2, 8+1=9/7=1.28=1+1=2

        weekOffset = (7 * (currentWeek - 1)) - 1

        frmTopBar.butPlaySim.Enabled = True
        ' Day 8 in week 2 gives 8 - 7 + 2 = 3.
        Dim daynumber As Short = (League.GameDate - (7 * (currentWeek - 1)) + 2)
        ShowUpcomingGames()

    End Sub

    ''' <summary>
    ''' Fills seven slots with today and the next six days, showing for each day its date and the
    ''' loaded coach's game, if there is one.
    ''' </summary>
    Private Sub ShowUpcomingGames()

        'show upcoming games
        Dim slot, gameNum, dayNum, myTeam As Short

        ' myTeam stays 0 when no coach is loaded or the coach has no team, and then only games
        ' whose Home or Visitor is 0 match below.
        If League.CoachLoaded = 0 Then
            myTeam = 0
        Else
            If CoachList.Item(League.CoachLoaded).TeamID > 0 Then
                myTeam = CoachList.Item(League.CoachLoaded).TeamID
            Else
                myTeam = 0
            End If
        End If

        slot = 1
        ' slot runs 1 to 7 alongside dayNum because it is incremented once per day at the bottom
        ' of the loop.
        For dayNum = League.GameDate To League.GameDate + 6

            ' Dates show only for days 1 to 365, so with GameDate 362 slots 5 to 7 (days 366 to
            ' 368) are blank.
            If dayNum > 0 And dayNum <= 365 Then
                dayDateLabels(slot).Text = ConvertShortDate(dayNum)
            Else
                dayDateLabels(slot).Text = ""
            End If

            ' Clearing before the search leaves a day blank when none of its games involve myTeam.
            dayGameLabels(slot).Text = ""
            dayLogoImages(slot).Image = Nothing
            ' The schedule only covers days 197 to 338, and ScheduleList is indexed from 1, so day
            ' 197 reads list 1 and day 338 reads list 142.
            If dayNum >= 197 And dayNum <= 338 Then

                For gameNum = 1 To ScheduleList.Item(dayNum - 196).Count

                    With ScheduleList.Item(dayNum - 196).Item(gameNum)

                        ' If several games on one day match, each overwrites the slot and the last
                        ' one found is shown.
                        If .Home = myTeam Or .Visitor = myTeam Then 'my team

                            ' Only days strictly before today count as played, so today's game
                            ' still shows the opponent's record instead of a score.
                            If League.GameDate > dayNum Then 'past game
                                If .Home = myTeam Then 'vs team
                                    dayGameLabels(slot).Text = "vs. " & TeamList.Item(.Visitor).GetSchoolName
                                    ' The winning score is always written first; a tied score
                                    ' falls to the Else branch and is shown as a home loss here or
                                    ' an away win below.
                                    If .HomeScore > .VisitorScore Then
                                        dayGameLabels(slot).Text = dayGameLabels(slot).Text & " W (" & .HomeScore & "-" & .VisitorScore & ")"
                                    Else
                                        dayGameLabels(slot).Text = dayGameLabels(slot).Text & " L (" & .VisitorScore & "-" & .HomeScore & ")"
                                    End If
                                    ' The logo path is the league's logo folder joined with the
                                    ' team's own logo path, and an image is loaded only when that
                                    ' file exists.
                                    If fileExists(League.GetLogoPath() & TeamList.Item(.Visitor).GetLogoPath) = True Then
                                        dayLogoImages(slot).Image = Image.FromFile(League.GetLogoPath() & (TeamList.Item(.Visitor).GetLogoPath))
                                    Else
                                        dayLogoImages(slot).Image = Nothing
                                    End If
                                Else
                                    dayGameLabels(slot).Text = "@ " & TeamList.Item(.Home).GetSchoolName
                                    If .HomeScore > .VisitorScore Then
                                        dayGameLabels(slot).Text = dayGameLabels(slot).Text & " L (" & .HomeScore & "-" & .VisitorScore & ")"
                                    Else
                                        dayGameLabels(slot).Text = dayGameLabels(slot).Text & " W (" & .VisitorScore & "-" & .HomeScore & ")"
                                    End If
                                    If fileExists(League.GetLogoPath() & TeamList.Item(.Home).GetLogoPath) = True Then
                                        dayLogoImages(slot).Image = Image.FromFile(League.GetLogoPath() & (TeamList.Item(.Home).GetLogoPath))
                                    Else
                                        dayLogoImages(slot).Image = Nothing
                                    End If
                                End If
                            Else
                                If .Home = myTeam Then
                                    ' An opponent ID of 0 means the opponent is not yet set, so
                                    ' "TBD" is shown with no logo.
                                    If .Visitor > 0 Then

                                        ' The second line gives overall wins-losses, then
                                        ' conference wins-losses, e.g. "(12-5,6-3)".
                                        dayGameLabels(slot).Text = "vs. " & TeamList.Item(.Visitor).GetSchoolName & vbCrLf & "(" & TeamList.Item(.Visitor).Wins & "-" & TeamList.Item(.Visitor).Losses & "," & TeamList.Item(.Visitor).ConfWins & "-" & TeamList.Item(.Visitor).ConfLosses & ")"
                                        If fileExists(League.GetLogoPath() & TeamList.Item(.Visitor).GetLogoPath) = True Then
                                            dayLogoImages(slot).Image = Image.FromFile(League.GetLogoPath() & (TeamList.Item(.Visitor).GetLogoPath))
                                        Else
                                            dayLogoImages(slot).Image = Nothing
                                        End If
                                    Else
                                        dayGameLabels(slot).Text = "vs. TBD"
                                        dayLogoImages(slot).Image = Nothing
                                    End If
                                Else
                                    If .Home > 0 Then
                                        dayGameLabels(slot).Text = "@ " & TeamList.Item(.Home).GetSchoolName & vbCrLf & "(" & TeamList.Item(.Home).Wins & "-" & TeamList.Item(.Home).Losses & "," & TeamList.Item(.Home).ConfWins & "-" & TeamList.Item(.Home).ConfLosses & ")"
                                        If fileExists(League.GetLogoPath() & TeamList.Item(.Home).GetLogoPath) = True Then
                                            dayLogoImages(slot).Image = Image.FromFile(League.GetLogoPath() & (TeamList.Item(.Home).GetLogoPath))
                                        Else
                                            dayLogoImages(slot).Image = Nothing
                                        End If
                                    Else
                                        dayGameLabels(slot).Text = "@ TBD"
                                        dayLogoImages(slot).Image = Nothing
                                    End If
                                End If
                            End If
                        End If

                    End With

                Next gameNum

            Else
                ' Days outside the schedule window keep a blank game label.
                dayGameLabels(slot).Text = ""
            End If
            slot = slot + 1
        Next dayNum
    End Sub

    ''' <summary>
    ''' Order matters: CheckEmail runs while fraEmail may still be hidden and can turn imgNewMail
    ''' back on, so the icon is hidden again after it, before the frame is shown.
    ''' </summary>
    Public Sub ShowEmail()

        HideAlerts()
        ClearEmailView()
        EmailSoundPlay = False
        CheckEmail()

        imgNewMail.Visible = False

        fraEmail.Visible = True
        fraPhone.Visible = False
        fraNews.Visible = False
        fraDates.Visible = False
        fraTeamInfo.Visible = False
        fraPhilosophy.Visible = False

    End Sub

    ''' <summary>
    ''' Resets the reader panel and disables the three action buttons and all navigation and delete
    ''' buttons until an email is opened.
    ''' </summary>
    Private Sub ClearEmailView()
        txtEmail.Text = ""
        labFrom.Text = ""
        labSubject.Text = ""
        labDate.Text = ""

        For actionIndex As Integer = 1 To 3
            butAction(actionIndex).Text = ""
            butAction(actionIndex).Enabled = False
        Next actionIndex

        butLast.Enabled = False
        butNext.Enabled = False
        butDelete.Enabled = False
        butDeleteAll.Enabled = False
    End Sub

    ''' <summary>
    ''' Rebuilds the inbox grid from the Emails table of the coach's save file, newest day first,
    ''' and updates the unread count and the new-mail icon.
    ''' </summary>
    Public Sub CheckEmail()

        Dim EmailDB As DAO.Database
        Dim EmailRS As DAO.Recordset
        Dim emailCount, unreadCount As Short
        Dim actionFlag As String

        'create file name
        Dim file1, file2, file3 As String

        ' The coach database lives in the saves folder, named from the coach's first and last
        ' names with a .coa extension.
        file1 = My.Application.Info.DirectoryPath & "\saves\" & _
           CoachList.Item(League.CoachLoaded).GetFirstName & " " & _
           CoachList.Item(League.CoachLoaded).GetLastName & _
           ".coa"

        ' If that file is missing, the file of the same name is copied in from the league's save
        ' subfolder, which Dir looks up.
        If fileExists(file1) = False Then
            file2 = My.Application.Info.DirectoryPath & "\saves\" & _
               League.GetSaveName & "\"
            file3 = Dir(file2 & CoachList.Item(League.CoachLoaded).GetFirstName & " " & _
                   CoachList.Item(League.CoachLoaded).GetLastName & ".coa")
            FileCopy(file2 & file3, My.Application.Info.DirectoryPath & "\saves\" & file3)
        End If

        EmailGridRecords.Clear()

        ' The database is opened exclusive and read-only, because this method only reads it.
        EmailDB = DAODBEngine_definst.OpenDatabase(file1, True, True, ";pwd=YOUR_DB_PASSWORD")

        EmailRS = EmailDB.OpenRecordset("SELECT * FROM Emails ORDER BY Day DESC")

        emailCount = 0
        unreadCount = 0
        Do Until EmailRS.EOF = True

            ' Rows are filtered by coach in code, so rows of other coaches are skipped and not
            ' counted.
            If EmailRS.Fields("CoachID").Value = League.CoachLoaded Then

                emailCount = emailCount + 1

                ' An email is flagged "Y" when it needs an action not yet taken and today is its
                ' day or the day after, or, for a "matchoffer", any day up to three days after it;
                ' e.g. an email from day 100 is still flagged on day 101, and a match offer on day
                ' 103.
                If EmailRS.Fields("ActionNeeded").Value = 1 And EmailRS.Fields("ActionTaken").Value = 0 And _
                   (League.GameDate = EmailRS.Fields("Day").Value Or _
                   League.GameDate = EmailRS.Fields("Day").Value + 1 Or _
                   (League.GameDate <= EmailRS.Fields("Day").Value + 3 And EmailRS.Fields("Type").Value = "matchoffer")) Then
                    actionFlag = "Y"
                Else
                    actionFlag = " "
                End If

                ' Columns are date, subject, sender, action flag (column 3, read by the delete and
                ' display code) and record ID.
                EmailGridRecords.Rows.Add(ConvertDate(CShort(EmailRS.Fields("Day").Value)), EmailRS.Fields("Subject").Value, EmailRS.Fields("From").Value, _
                                   actionFlag, EmailRS.Fields("ID").Value)

                If EmailRS.Fields("Read").Value = 0 Then
                    ' emailCount counts matched rows from 1, so emailCount - 1 is the row just
                    ' added; unread rows are bolded.
                    EmailGrid.Rows(emailCount - 1).DefaultCellStyle.Font = New Font(EmailGrid.Font, FontStyle.Bold)
                    unreadCount = unreadCount + 1
                Else
                    EmailGrid.Rows(emailCount - 1).DefaultCellStyle.Font = New Font(EmailGrid.Font, FontStyle.Regular)
                End If

            End If

            EmailRS.MoveNext()
        Loop

        ' The recordset is closed and released before the database that owns it.
        EmailRS.Close()
        ReleaseComObject(EmailRS)
        EmailDB.Close()
        ReleaseComObject(EmailDB)

        ' The new-mail icon is only raised when the email frame is not already on screen.
        If unreadCount > 0 Then
            labNewEmail.Text = unreadCount
            If fraEmail.Visible = False Then imgNewMail.Visible = True
        Else
            labNewEmail.Text = 0
        End If

        ' EmailSoundPlay is cleared by ShowEmail before the rebuild and set again here once it is
        ' done.
        EmailSoundPlay = True

        ' With no emails the grid is hidden and delete is disabled, since there is no row to act
        ' on.
        If emailCount = 0 Then        ' don't bother showing the grid
            EmailGrid.Enabled = False
            EmailGrid.Visible = False
            butDelete.Enabled = False
            butDeleteAll.Enabled = False
        Else
            EmailGrid.Visible = True
            EmailGrid.Enabled = True
        End If

        EmailGrid.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        EmailGrid.Columns(2).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

    End Sub

    ''' <summary>
    ''' Deletes the email whose ID is nEmail, then resets the selection and rebuilds the grid.
    ''' </summary>
    Private Sub DeleteCurrentEmail()

        ' An email still owing an action cannot be deleted. nEndEmail tells the caller
        ' the delete was refused.
        If EmailGrid(3, nEmailItem).Value = "Y" Then
            MsgBox("You cannot delete this email until you perform an action!")
            nEndEmail = True

        Else

            Dim coachDB As DAO.Database
            Dim DB1 As String

            'delete the current email row
            DB1 = My.Application.Info.DirectoryPath & "\saves\" & _
             CoachList.Item(League.CoachLoaded).GetFirstName & " " & _
             CoachList.Item(League.CoachLoaded).GetLastName & ".coa"

            ' Unlike CheckEmail, the writing methods set this engine option before opening the
            ' database.
            DAODBEngine_definst.SetOption(62, 15000)
            ' ReadOnly is False here, because the row is deleted.
            coachDB = DAODBEngine_definst.OpenDatabase(DB1, True, False, ";pwd=YOUR_DB_PASSWORD")

            Dim emailRS As DAO.Recordset
            emailRS = coachDB.OpenRecordset("SELECT * FROM Emails WHERE ID = " & nEmail)

            emailRS.Delete()

            emailRS.Close()
            ReleaseComObject(emailRS)

            coachDB.Close()
            ReleaseComObject(coachDB)
        End If

        ' This runs on both paths, so even after a refused delete the selection is dropped and the
        ' reader cleared.
        nEmailItem = -1

        ClearEmailView()
        ' The grid is hidden first, and CheckEmail shows it again only if any emails remain.
        EmailGrid.Visible = False
        CheckEmail()

    End Sub

    ''' <summary>
    ''' Loads the email with ID nEmail into the reader, marks it read, and sets the navigation and
    ''' action buttons from its grid row nEmailItem and its type.
    ''' </summary>
    Private Sub ShowCurrentEmail()

        Dim DB1A As String
        Dim emailDay As Short

        DB1A = My.Application.Info.DirectoryPath & "\saves\" & _
         CoachList.Item(League.CoachLoaded).GetFirstName & " " & _
         CoachList.Item(League.CoachLoaded).GetLastName & ".coa"

        DAODBEngine_definst.SetOption(62, 15000)
        Dim thedb As DAO.Database = DAODBEngine_definst.OpenDatabase(DB1A, True, False, _
                                                                         ";pwd=YOUR_DB_PASSWORD")

        Dim emailRS As DAO.Recordset
        emailRS = thedb.OpenRecordset("SELECT * FROM Emails WHERE ID = " & nEmail)
        labFrom.Text = emailRS.Fields("From").Value
        labDate.Text = ConvertDate(CShort(emailRS.Fields("Day").Value))
        emailDay = emailRS.Fields("Day").Value
        labSubject.Text = emailRS.Fields("Subject").Value
        txtEmail.Text = emailRS.Fields("Message").Value
        ' The email's player ID is kept in form state after the record is closed.
        emailPlayerID = emailRS.Fields("Player").Value
        Dim emailType As String = emailRS.Fields("Type").Value

        'update to show read
        emailRS.Edit()
        ' Opening an email is what marks it read in the database.
        emailRS.Fields("Read").Value = 1
        emailRS.Update(1)
        emailRS.Close()
        ReleaseComObject(emailRS)

        thedb.Close()
        ReleaseComObject(thedb)

        ' Last is disabled on row 0 and Next on the final row (RowCount - 1).
        If nEmailItem = 0 Then
            butLast.Enabled = False
        Else
            butLast.Enabled = True
        End If

        If nEmailItem = (EmailGrid.RowCount - 1) Then
            butNext.Enabled = False
        Else
            butNext.Enabled = True
        End If

        butDelete.Enabled = True
        butDeleteAll.Enabled = True

        ' A flagged email gets choices by type: a board petition offers three, a lineage option
        ' offers Retire or Continue with the middle button disabled, and any other type offers
        ' none.
        If EmailGrid(3, nEmailItem).Value = "Y" Then

            If emailType = "petitionboard" Then
                butAction(1).Text = "Facilities"
                butAction(2).Text = "Budget"
                butAction(3).Text = "Time"
                butAction(1).Enabled = True
                butAction(2).Enabled = True
                butAction(3).Enabled = True
            ElseIf emailType = "lineageoption" Then
                butAction(1).Text = "Retire"
                butAction(2).Text = ""
                butAction(3).Text = "Continue"
                butAction(1).Enabled = True
                butAction(2).Enabled = False
                butAction(3).Enabled = True
            Else
                butAction(1).Text = " "
                butAction(2).Text = " "
                butAction(3).Text = " "
                butAction(1).Enabled = False
                butAction(2).Enabled = False
                butAction(3).Enabled = False
            End If

        ElseIf emailType = "transfersession" And emailDay = League.GameDate Then
            butAction(1).Text = "Skip Sessions"
            butAction(2).Text = " "
            butAction(3).Text = " "
            butAction(1).Enabled = True
            butAction(2).Enabled = False
            butAction(3).Enabled = False
        ElseIf emailType = "scoutreport" Then
            butAction(1).Text = "View Report"
            butAction(2).Text = " "
            butAction(3).Text = " "
            butAction(1).Enabled = True
            butAction(2).Enabled = False
            butAction(3).Enabled = False
        Else
            butAction(1).Text = " "
            butAction(2).Text = " "
            butAction(3).Text = " "
            butAction(1).Enabled = False
            butAction(2).Enabled = False
            butAction(3).Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Hides all six magazine sections, then shows each one whose start day has been reached; e.g.
    ''' on day 160 a coach without a team sees sections 1 to 3, since section 4 also needs a team.
    ''' </summary>
    Public Sub CheckMag()

        Dim sectionIndex As Short

        'increase when new sections added
        For sectionIndex = 1 To 6
            magazineButtons(sectionIndex).Visible = False
            magazineLabels(sectionIndex).Visible = False
        Next sectionIndex

        'check game date for sections

        If League.GameDate >= 1 Then
            magazineButtons(1).Visible = True
            magazineLabels(1).Visible = True
        End If

        If League.GameDate >= 36 Then
            magazineButtons(2).Visible = True
            magazineLabels(2).Visible = True
        End If

        If League.GameDate >= 56 Then
            magazineButtons(3).Visible = True
            magazineLabels(3).Visible = True
        End If

        If League.GameDate >= 155 And CoachList.Item(League.CoachLoaded).TeamID > 0 Then
            magazineButtons(4).Visible = True
            magazineLabels(4).Visible = True
        End If

        If League.GameDate >= 176 Then
            magazineButtons(5).Visible = True
            magazineLabels(5).Visible = True
            magazineButtons(6).Visible = True
            magazineLabels(6).Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Finds which section was clicked by matching the sender's Name against the six buttons, and
    ''' opens that section's page.
    ''' </summary>
    Private Sub MagazineSection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim section As Short

        For sectionIndex As Short = 1 To 6

            If magazineButtons(sectionIndex).Name = sender.Name Then
                section = sectionIndex
            End If
        Next sectionIndex

        ' If no button matches, section stays 0 and nothing opens.
        If section = 1 Then
            ' Each target form is hidden before its page routine is called.
            frmRecruitClass.Visible = False
            frmRecruitClass.ShowPage()
        ElseIf section = 2 Then
            frmTransferPrev.Visible = False
            frmTransferPrev.ShowPage()
        ElseIf section = 3 Then
            frmCampPreview.Visible = False
            frmCampPreview.ShowPage()
        ElseIf section = 4 Then
            frmSeasonPreview.Visible = False
            ' Sections 4 and 5 share one form and differ only by the guide number passed.
            frmSeasonPreview.ShowGuide(1)
        ElseIf section = 5 Then
            frmSeasonPreview.Visible = False
            frmSeasonPreview.ShowGuide(2)
        ElseIf section = 6 Then
            frmMetrics.Visible = False
            frmMetrics.ShowPage()
        End If

    End Sub

    ''' <summary>
    ''' The news-day list is indexed from 0, so day 1 selects item 0; the five headlines and five
    ''' stories are copied into the news panel.
    ''' </summary>
    Private Sub ShowNews()
        cmbNewsDay.SelectedIndex = League.GameDate - 1
        labNews1.Text = labHead(1).Text
        labNews2.Text = labHead(2).Text
        labNews3.Text = labHead(3).Text
        labNews4.Text = labHead(4).Text
        labNews5.Text = labHead(5).Text
        labNews6.Text = labStory(1).Text
        labNews7.Text = labStory(2).Text
        labNews8.Text = labStory(3).Text
        labNews9.Text = labStory(4).Text
        labNews10.Text = labStory(5).Text
    End Sub

    ''' <summary>
    ''' Clears both alert icons, the phone ring and the new mail.
    ''' </summary>
    Private Sub HideAlerts()

        imgRing.Visible = False
        imgNewMail.Visible = False

    End Sub

    Private Sub fraPhilosophy_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fraPhilosophy.MouseMove
        ' Moving over the bare philosophy frame clears hoverActive.
        hoverActive = False
    End Sub

    ''' <summary>
    ''' Keeps the value a whole step from 1 to 10 and sizes its bar to match: blank or non-numeric
    ''' text becomes 1, "12" becomes 10.
    ''' </summary>
    Private Sub txtRotation_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRotation.TextChanged

        ' Writing Text here raises this handler again, and the second pass sees a valid value and
        ' changes nothing.
        If txtRotation.Text = " " Or txtRotation.Text = "" Then txtRotation.Text = 1

        If Val(txtRotation.Text) > 10 Then
            txtRotation.Text = 10
        ElseIf Val(txtRotation.Text) < 1 Then
            txtRotation.Text = 1
        End If

        ' The bar is 75 pixels at full scale and truncates, so 7 gives Int(52.5) = 52 and 1 gives
        ' 7.
        imgRotation.Width = Int(75 * (Val(txtRotation.Text) / 10))

    End Sub

    ''' <summary>
    ''' Same clamp to 1 to 10 and 75-pixel bar as the rotation setting, for player preference.
    ''' </summary>
    Private Sub txtPlayerPref_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPlayerPref.TextChanged

        If txtPlayerPref.Text = " " Or txtPlayerPref.Text = "" Then txtPlayerPref.Text = 1

        If Val(txtPlayerPref.Text) > 10 Then
            txtPlayerPref.Text = 10
        ElseIf Val(txtPlayerPref.Text) < 1 Then
            txtPlayerPref.Text = 1
        End If

        imgPlayerPref.Width = Int(75 * (Val(txtPlayerPref.Text) / 10))

    End Sub

    ''' <summary>
    ''' Same clamp to 1 to 10 and 75-pixel bar as the rotation setting, for defensive intensity.
    ''' </summary>
    Private Sub txtDefIntensity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDefIntensity.TextChanged

        If txtDefIntensity.Text = " " Or txtDefIntensity.Text = "" Then txtDefIntensity.Text = 1

        If Val(txtDefIntensity.Text) > 10 Then
            txtDefIntensity.Text = 10
        ElseIf Val(txtDefIntensity.Text) < 1 Then
            txtDefIntensity.Text = 1
        End If

        imgDefIntensity.Width = Int(75 * (Val(txtDefIntensity.Text) / 10))

    End Sub

    ''' <summary>
    ''' Same clamp to 1 to 10 and 75-pixel bar as the rotation setting, for offensive pace.
    ''' </summary>
    Private Sub txtOffPace_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOffPace.TextChanged

        If txtOffPace.Text = " " Or txtOffPace.Text = "" Then txtOffPace.Text = 1

        If Val(txtOffPace.Text) > 10 Then
            txtOffPace.Text = 10
        ElseIf Val(txtOffPace.Text) < 1 Then
            txtOffPace.Text = 1
        End If

        imgOffPace.Width = Int(75 * (Val(txtOffPace.Text) / 10))

    End Sub

End Class
