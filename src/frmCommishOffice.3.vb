' Handles the commissioner's inbox, the end-of-season board requests and the exchange of
' multiplayer files. Inbox messages live in the Emails table of the saves\commish.coa database,
' opened through DAO for each call. EmailRow and EmailID must point at the selected grid row and
' its record before DisplayEmail or DeleteEmail run; both then refresh the inbox through
' CheckEmail. RunBoard reads and deletes each team's board request file, rolls the outcome against
' team and coach ratings, and mails each human coach the verdict. The button handlers push League
' settings, download or import per-team files, and write the HTML pages.
Partial Public Class frmCommishOffice
    Inherits LoadOnceForm

    ''' <summary>
    ''' Grid row of the message on screen; set to -1 once that message is deleted or its deletion is
    ''' refused.
    ''' </summary>
    Dim EmailRow As Short
    ''' <summary>
    ''' Emails.ID of the selected message; both queries splice it into their SQL text.
    ''' </summary>
    Dim EmailID As Short
    ''' <summary>
    ''' Player field of the last message shown, kept here after DisplayEmail has closed the
    ''' recordset.
    ''' </summary>
    Dim EmailPlayer As Short
    ''' <summary>
    ''' Set to True when a delete is refused because the message still needs an action; nothing in
    ''' this part clears it.
    ''' </summary>
    Dim DeleteBlock As Boolean
    ''' <summary>
    ''' Only indices 1 to 3 are set here, with their captions and enabled state chosen by
    ''' DisplayEmail.
    ''' </summary>
    Dim butAction() As Button
    ''' <summary>
    ''' Keeps the list bound as the change-team combo box's DataSource.
    ''' </summary>
    Dim comboList As ArrayList

    ''' <summary>
    ''' Column 3 of the grid reads "Y" while a message still needs an action, and such a message
    ''' can't be deleted.
    ''' </summary>
    Private Sub DeleteEmail()
        If EmailGrid(3, EmailRow).Value = "Y" Then
            MsgBox("You cannot delete this email until you perform an action!")
            DeleteBlock = True
        Else
            Dim SaveFile As String
            Dim EmailDB As DAO.Database
            Dim EmailRS As DAO.Recordset

            SaveFile = My.Application.Info.DirectoryPath & "\saves\commish.coa"
            ' DisplayEmail opens the database the same way.
            DAODBEngine_definst.SetOption(62, 15000)
            EmailDB = DAODBEngine_definst.OpenDatabase(SaveFile, True, False, ";pwd=tcbenter")
            EmailRS = EmailDB.OpenRecordset("SELECT * FROM Emails WHERE ID = " & EmailID)

            ' Removes the record the ID query positioned on.
            EmailRS.Delete()

            EmailRS.Close()
            ReleaseComObject(EmailRS)
            EmailDB.Close()
            ReleaseComObject(EmailDB)
        End If
        ' Runs on both branches, so even a refused delete clears the reader and hides the grid
        ' before CheckEmail rebuilds the inbox.
        EmailRow = -1
        ClearEmailScreen()
        EmailGrid.Visible = False
        CheckEmail()
    End Sub

    ''' <summary>
    ''' Reads one message by EmailID into the labels, marks it read, and then picks the navigation
    ''' and action buttons from its grid row and type.
    ''' </summary>
    Private Sub DisplayEmail()
        Dim SaveFile, EmailType As String
        Dim EmailDB As DAO.Database
        Dim EmailRS As DAO.Recordset
        Dim EmailDay As Short

        SaveFile = My.Application.Info.DirectoryPath & "\saves\commish.coa"
        DAODBEngine_definst.SetOption(62, 15000)
        EmailDB = DAODBEngine_definst.OpenDatabase(SaveFile, True, False, ";pwd=tcbenter")
        EmailRS = EmailDB.OpenRecordset("SELECT * FROM Emails WHERE ID = " & EmailID)

        labFrom.Text = CStr(EmailRS.Fields("From").Value)
        ' ConvertDate turns the stored day number into the text shown; the raw day is kept below
        ' for the transfer-session test.
        labDate.Text = ConvertDate(CShort(EmailRS.Fields("Day").Value))
        EmailDay = CShort(EmailRS.Fields("Day").Value)
        labSubject.Text = CStr(EmailRS.Fields("Subject").Value)
        txtEmail.Text = CStr(EmailRS.Fields("Message").Value)
        EmailPlayer = CShort(EmailRS.Fields("Player").Value)
        EmailType = CStr(EmailRS.Fields("Type").Value)

        ' The Read flag is written before the recordset closes, so opening a message counts as
        ' reading it.
        EmailRS.Edit()
        EmailRS.Fields("Read").Value = 1
        EmailRS.Update(DAO.UpdateTypeEnum.dbUpdateRegular, False)

        EmailRS.Close()
        ReleaseComObject(EmailRS)
        EmailDB.Close()
        ReleaseComObject(EmailDB)

        ' Prev/next are enabled by position: row 0 has no previous message and row RowCount - 1
        ' has no next one.
        If EmailRow = 0 Then butLast.Enabled = False Else butLast.Enabled = True
        If EmailRow = EmailGrid.RowCount - 1 Then butNext.Enabled = False Else butNext.Enabled = True

        butDelete.Enabled = True

        butDeleteAll.Enabled = True

        ' Messages still needing an action get their choice buttons: three for a petition, and two
        ' for a lineage option, whose middle button is disabled.
        If EmailGrid(3, EmailRow).Value = "Y" Then
            If EmailType = "petitionboard" Then
                butAction(1).Text = "Facilities"
                butAction(2).Text = "Budget"
                butAction(3).Text = "Time"
                butAction(1).Enabled = True
                butAction(2).Enabled = True
                butAction(3).Enabled = True
            ElseIf EmailType = "lineageoption" Then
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
        Else
            ' Without a pending action, a transfer session can be skipped only on the day it was
            ' sent; on any later GameDate all three buttons are blank and disabled.
            If EmailType = "transfersession" And EmailDay = League.GameDate Then
                butAction(1).Text = "Skip Sessions"
                butAction(2).Text = " "
                butAction(3).Text = " "
                butAction(1).Enabled = True
                butAction(2).Enabled = False
                butAction(3).Enabled = False
            ElseIf EmailType = "scoutreport" Then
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
        End If
    End Sub

    Private Sub ShowEmail()
        ClearEmailScreen()
        ' EmailSoundPlay is reset before CheckEmail runs.
        EmailSoundPlay = False
        CheckEmail()
        fraEmail.Visible = True
    End Sub

    ''' <summary>
    ''' Lists the teams with a head coach (GetCoachID(1) > 0), sorted by school name, for the
    ''' change-team combo box.
    ''' butSave_Click hands that coach's contract to the incoming coach.
    ''' </summary>
    Private Sub ChangeTeamList()
        Dim CountInt, CountInt2, CountInt3, TempInt As Short
        Dim SortArray() As Short
        Dim SortArray2() As String
        Dim Temp As String

        ' Entries start at index 1, so at most 352 teams fit.
        ReDim SortArray(352)
        ReDim SortArray2(352)

        CountInt = 0
        For CountInt2 = 1 To TeamList.Count
            If TeamList.Item(CountInt2).GetCoachID(1) > 0 Then
                CountInt = CountInt + 1
                SortArray2(CountInt) = TeamList.Item(CountInt2).GetSchoolName
                SortArray(CountInt) = TeamList.Item(CountInt2).TeamID
            End If
        Next CountInt2

        ' Bubble sort on school name that swaps the parallel team IDs too, so each name keeps its
        ' ID. CountInt passes of adjacent swaps are always enough.
        For CountInt2 = 1 To CountInt
            For CountInt3 = 1 To CountInt - 1
                If SortArray2(CountInt3) > SortArray2(CountInt3 + 1) Then
                    Temp = SortArray2(CountInt3)
                    SortArray2(CountInt3) = SortArray2(CountInt3 + 1)
                    SortArray2(CountInt3 + 1) = Temp
                    TempInt = SortArray(CountInt3)
                    SortArray(CountInt3) = SortArray(CountInt3 + 1)
                    SortArray(CountInt3 + 1) = TempInt
                End If
            Next CountInt3
        Next CountInt2

        ' The DataSource is detached first, because a bound combo box does not allow its Items to
        ' be cleared.
        cmbChangeTeams.DataSource = Nothing
        cmbChangeTeams.Items.Clear()
        comboList = New ArrayList
        For CountInt2 = 1 To CountInt
            comboList.Add(New ValueDescriptionPair(SortArray(CountInt2), SortArray2(CountInt2)))
        Next CountInt2
        With cmbChangeTeams
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = comboList
        End With
    End Sub

    Public Sub RunBoard()
        Dim RequestDB As DAO.Database
        Dim RequestRS As DAO.Recordset
        Dim SaveFile, Temp, TempLabel As String
        Dim Change As Boolean
        Dim Facilities As Short
        Dim Random, Current, CountInt As Short
        Dim Budget As Long
        ' Indexed from 1 like TeamList, so up to 352 teams.
        Dim BoardArray() As Board_Type = New Board_Type(352) {}
        Dim TeamFileID As String
        Dim RecruitClass As New CRecruiting

        'LOAD THE BOARD REQUESTS
        For CountInt = 1 To TeamList.Count
            BoardArray(CountInt).Request = 0
            BoardArray(CountInt).TeamID = CShort(TeamList.Item(CountInt).TeamID)

            TeamFileID = CStr(TeamList.Item(CountInt).TeamID)

            ' One request file per team in the league's multiplayer folder; butDownload fetches
            ' these from the FTP site.
            SaveFile = My.Application.Info.DirectoryPath & "\Multiplayer\" & League.GetSaveName() & "\Board" & TeamFileID & ".brq"
            Temp = Dir(SaveFile, FileAttribute.Normal)

            If Temp <> "" Then
                ' FileGet fills the whole Board_Type record from the binary file. Kill then
                ' deletes the file, so a request is used only once; a team with no file keeps
                ' Request 0.
                FileOpen(1, SaveFile, OpenMode.Binary, OpenAccess.Read, OpenShare.Default)
                FileGet(1, BoardArray(CountInt))
                FileClose(1)
                Kill(SaveFile)
            End If
        Next CountInt

        For CountInt = 1 To TeamList.Count

            Change = False

            ' Computer teams, and every team when AutoOffseason is on, get a random request. Rolls
            ' 1-5 give facilities (50%), 6-9 a budget increase (40%) and 10 more time (10%).
            If TeamList.Item(CountInt).HumanOwned = False Or League.AutoOffseason = True Then
                Random = CShort(Int(Rnd() * 10) + 1)

                If Random <= 5 Then
                    Facilities = 1
                ElseIf Random <= 9 Then
                    Facilities = 2
                Else
                    Facilities = 3
                End If
            Else
                ' Despite its name, Facilities holds the request type, 1 to 3. A human team with
                ' no request file reads 0, which equals Nothing for Short, so it becomes a time
                ' request.
                Facilities = BoardArray(CountInt).Request
                If Facilities = Nothing Then Facilities = 3
            End If

            If Facilities = 1 Then
                TempLabel = "facility upgrades"
            ElseIf Facilities = 2 Then
                TempLabel = "a budget increase"
            Else
                TempLabel = "a little more time to meet the team's goals"
            End If

            Random = CShort(Int(Rnd() * 100) + 1)

            ' Every team has a 20% chance of losing one facility level, down to a floor of 1,
            ' before its request is judged. A level-4 team that drops to 3 is therefore judged in
            ' the lowest tier.
            If Random <= 20 And TeamList.Item(CountInt).Facilities > 1 Then
                TeamList.Item(CountInt).Facilities = TeamList.Item(CountInt).Facilities - 1
            End If

            If Facilities = 1 Then
                ' A facility upgrade needs WinPct above 500 and a level below 12. Lower tiers get
                ' larger and likelier gains, and the level can rise to 12 at most. Example:
                ' current prestige 30, historical 40, level 5 gives (10+30+40)/2 = 40, a 40%
                ' chance of reaching level 8.
                If TeamList.Item(CountInt).WinPct > 500 And TeamList.Item(CountInt).Facilities < 12 Then
                    If TeamList.Item(CountInt).Facilities <= 3 Then
                        Current = CShort(Int(20 + TeamList.Item(CountInt).CurrentPrestige + TeamList.Item(CountInt).HistoricalPrestige))
                        Random = CShort(Int(Rnd() * 100) + 1)
                        If Random <= Current Then
                            TeamList.Item(CountInt).Facilities = TeamList.Item(CountInt).Facilities + 3
                            Change = True
                        End If
                    ElseIf TeamList.Item(CountInt).Facilities <= 6 Then
                        Current = CShort(Int((10 + TeamList.Item(CountInt).CurrentPrestige + TeamList.Item(CountInt).HistoricalPrestige) / 2))
                        Random = CShort(Int(Rnd() * 100) + 1)
                        If Random <= Current Then
                            TeamList.Item(CountInt).Facilities = TeamList.Item(CountInt).Facilities + 3
                            Change = True
                        End If
                    ElseIf TeamList.Item(CountInt).Facilities <= 9 Then
                        Current = CShort(Int((10 + TeamList.Item(CountInt).CurrentPrestige + TeamList.Item(CountInt).HistoricalPrestige) / 4))
                        Random = CShort(Int(Rnd() * 100) + 1)
                        If Random <= Current Then
                            TeamList.Item(CountInt).Facilities = TeamList.Item(CountInt).Facilities + 2
                            Change = True
                        End If
                    Else
                        Current = CShort(Int((TeamList.Item(CountInt).CurrentPrestige + TeamList.Item(CountInt).HistoricalPrestige) / 4))
                        Random = CShort(Int(Rnd() * 100) + 1)
                        If Random <= Current Then
                            TeamList.Item(CountInt).Facilities = TeamList.Item(CountInt).Facilities + 1
                            Change = True
                        End If
                    End If
                End If
            ElseIf Facilities = 2 Then
                ' A budget request is considered only when CurrentBudget is under a tenth of
                ' OrigBudget and WinPct is above 500, and then succeeds 35% of the time.
                If CDbl(TeamList.Item(CountInt).CurrentBudget / TeamList.Item(CountInt).OrigBudget) < 0.1 And TeamList.Item(CountInt).WinPct > 500 Then
                    Random = CShort(Int(Rnd() * 100) + 1)
                    If Random <= 35 Then
                        Current = TeamList.Item(CountInt).HistoricalPrestige
                        ' A target budget is taken from historical prestige by bands. Example: 60
                        ' gives (60-50)*5000 + 231000 = 281000. Example: -5 gives (11-5)*7500 +
                        ' 50000 = 95000.
                        If Current < 15 And Current >= 0 Then
                            Budget = Current * 2000 + 125000
                        ElseIf Current < 0 Then
                            Budget = (11 - (Current * -1)) * 7500 + 50000
                        ElseIf Current < 50 Then
                            Budget = ((Current - 15) * 2250) + 155000
                        ElseIf Current < 70 Then
                            Budget = ((Current - 50) * 5000) + 231000
                        Else
                            Budget = ((Current - 70) * 10000) + 400000
                        End If
                        ' The budget always grows once the 35% roll passes: it becomes the target
                        ' if that is higher, or else 5% more, with the fraction dropped.
                        If Budget > TeamList.Item(CountInt).OrigBudget Then
                            TeamList.Item(CountInt).OrigBudget = CInt(Budget)
                            Change = True
                        Else
                            TeamList.Item(CountInt).OrigBudget = CInt(Int(TeamList.Item(CountInt).OrigBudget * 1.05))
                            Change = True
                        End If
                    End If
                End If
            ElseIf Facilities = 3 Then
                ' More time raises the head coach's FireRating by 1, but only while it is 6 or
                ' lower. The chance is WinPct/100 in tenths: WinPct 700 gives a 70% chance.
                If CoachList.Item(TeamList.Item(CountInt).GetCoachID(1)).FireRating <= 6 Then
                    Current = CShort(Int(TeamList.Item(CountInt).WinPct / 100))
                    Random = CShort(Int(Rnd() * 10) + 1)
                    If Random <= Current Then
                        CoachList.Item(TeamList.Item(CountInt).GetCoachID(1)).FireRating = CShort(CoachList.Item(TeamList.Item(CountInt).GetCoachID(1)).FireRating + 1)
                        Change = True
                    End If
                End If
            End If

            ' Only human coaches get a reply, written into their own save, which is named from the
            ' coach's first and last name. The message goes in as unread with no action needed and
            ' is dated day 364.
            If CoachList.Item(TeamList.Item(CountInt).GetCoachID(1)).IsHuman = True Then
                SaveFile = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(CountInt).GetCoachID(1)).GetFirstName() & " " & CoachList.Item(TeamList.Item(CountInt).GetCoachID(1)).GetLastName() & ".coa"
                RequestDB = DAODBEngine_definst.OpenDatabase(SaveFile, True, False, ";pwd=tcbenter")
                RequestRS = RequestDB.OpenRecordset("Emails")
                If Change = True Then
                    RequestRS.AddNew()
                    RequestRS.Fields("From").Value = "Athletic Director"
                    RequestRS.Fields("Subject").Value = "Request Approved"
                    RequestRS.Fields("Message").Value = "Coach - the school's board of directors has approved your request for " & TempLabel & ". Congratulations and good luck next season!"
                    RequestRS.Fields("Day").Value = 364
                    RequestRS.Fields("CoachID").Value = CoachList.Item(TeamList.Item(CountInt).GetCoachID(1)).CoachID
                    RequestRS.Fields("ActionNeeded").Value = 0
                    RequestRS.Fields("ActionTaken").Value = 0
                    RequestRS.Fields("Read").Value = 0
                    RequestRS.Fields("Player").Value = 0
                    RequestRS.Fields("TeamID").Value = CoachList.Item(TeamList.Item(CountInt).GetCoachID(1)).TeamID
                    RequestRS.Fields("Type").Value = "requestapproved"
                    RequestRS.Update(DAO.UpdateTypeEnum.dbUpdateRegular, False)
                Else
                    RequestRS.AddNew()
                    RequestRS.Fields("From").Value = "Athletic Director"
                    RequestRS.Fields("Subject").Value = "Request Denied"
                    RequestRS.Fields("Message").Value = "Coach - the school's board of directors has denied your request for " & TempLabel & "."
                    RequestRS.Fields("Day").Value = 364
                    RequestRS.Fields("CoachID").Value = CoachList.Item(TeamList.Item(CountInt).GetCoachID(1)).CoachID
                    RequestRS.Fields("ActionNeeded").Value = 0
                    RequestRS.Fields("ActionTaken").Value = 0
                    RequestRS.Fields("Read").Value = 0
                    RequestRS.Fields("Player").Value = 0
                    RequestRS.Fields("TeamID").Value = CoachList.Item(TeamList.Item(CountInt).GetCoachID(1)).TeamID
                    RequestRS.Fields("Type").Value = "requestdenied"
                    RequestRS.Update(DAO.UpdateTypeEnum.dbUpdateRegular, False)
                End If
                RequestRS.Close()
                RequestDB.Close()

                ' The inbox sound plays only for the coach currently loaded.
                If CoachList.Item(TeamList.Item(CountInt).GetCoachID(1)).CoachID = League.CoachLoaded Then PlayNonLoopSound(True, "\audio\interface\email.wav")
            End If
        Next CountInt

        ' Recruiting is set up again after all teams' facilities, budgets and coach ratings have
        ' been settled.
        RecruitClass.InitializeRecruiting(True)

        CheckEmail()
    End Sub

    Private Sub butUpdateInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butUpdateInfo.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        League.SetLeaguePassword(txtCommishPW.Text)
        League.SetFTPPassword(txtFTPPassword.Text)
        League.SetFTPSite(txtFTPSite.Text)
        League.SetFTPUser(txtFTPUser.Text)
        MsgBox("Information Updated!")
    End Sub

    Private Sub butInbox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butInbox.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ShowEmail()
    End Sub

    Private Sub butDownload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butDownload.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' When the FTP site is set to "none", nothing is fetched and no message is shown.
        If League.GetFTPSite() <> "none" Then
            For CountInt As Short = 1 To TeamList.Count
                ' Each team has six files, named as modMultiplayer's Create*Binary upload them.
                DownloadFiles("ScoutReports" & TeamList.Item(CountInt).TeamID & ".rep")
                DownloadFiles("Camps" & TeamList.Item(CountInt).TeamID & ".tra")
                DownloadFiles("Team" & TeamList.Item(CountInt).TeamID & ".tem")
                DownloadFiles("AsstCoach" & TeamList.Item(CountInt).TeamID & ".aco")
                DownloadFiles("Transfer" & TeamList.Item(CountInt).TeamID & ".tfr")
                DownloadFiles("Board" & TeamList.Item(CountInt).TeamID & ".brq")
            Next CountInt
            ' A job application is filed by the human coach's id (CreateHeadCoachBinary), and the job search reads it so.
            For CountInt As Short = 1 To CoachList.Count
                If CoachList.Item(CountInt).IsHuman = True Then DownloadFiles("HeadCoach" & CoachList.Item(CountInt).CoachID & ".hco")
            Next CountInt
            MsgBox("Downloads Complete!")
        End If
    End Sub

    Private Sub butImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butImport.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' Reads five of the six downloaded per-team files. Board requests are not read here,
        ' because RunBoard reads them itself.
        For CountInt As Short = 1 To TeamList.Count
            ReadAsstCoachBinary(TeamList.Item(CountInt).TeamID)
            ReadTransfersBinary(TeamList.Item(CountInt).TeamID)
            ReadReportsBinary(TeamList.Item(CountInt).TeamID)
            ReadTravelBinary(TeamList.Item(CountInt).TeamID)
            ReadRosterBinary(TeamList.Item(CountInt).TeamID)
        Next CountInt
        MsgBox("Files Imported")
    End Sub

    Private Sub butHTML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butHTML.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Dim Indiv As Boolean
        ' Both Checked and Indeterminate count as individual pages.
        If chkIndiv.CheckState = CheckState.Unchecked Then
            Indiv = False
        Else
            Indiv = True
        End If
        CreateWebPages(Indiv)
        ' Records the game date of this HTML export.
        League.LastHTML = League.GameDate
        MsgBox("Your HTML files have been created")
    End Sub

End Class
