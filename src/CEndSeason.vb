' Rolls the league over from one season to the next behind a progress popup. It first runs the
' stat, player and team update routines. It then empties the per-season tables in the working
' save, in each human coach's file and in the commissioner file, and prunes old bribe records.
' Next come conference movement, stat clearing and new recruit creation, after which the season
' number goes up by one. It finishes by seeding the new season's emails, autosaving and opening
' the right mailbox. The fields sPath, DBase and Rs are reused for every file, so each database is
' closed before the next one is opened.
Partial Public Class CEndSeason
    Dim sPath As String
    Dim DBase As DAO.Database
    Dim Rs As DAO.Recordset
    Sub InitializeEnd()
        ' Demo mode leaves at once, so no popup is shown and no save file is touched.
        If IsDemo = True Then Exit Sub
        Dim lp As Int16
        frmPopup.Show()
        frmPopup.imgProgressBar.Width = 0
        frmPopup.imgProgressBar.Visible = True
        ' iProgress is set to 9 and iIncrements reset before any work; this method advances the
        ' bar twice itself, once after the table clearing and once after the autosave.
        iProgress = 9
        iIncrements = 0
        ' Each label change is followed by PSDoevents so the popup can repaint before the next
        ' long step runs.
        PSDoevents()
        frmPopup.labMessage.Text = "Updating Stats..."
        PSDoevents()
        ' Stats, players and teams are updated here, before ClearAllStats further down wipes game
        ' stats.
        UpdatePlayerStats()
        ZeroTeamStatsFinal()
        DumpDDSPBRookies()
        frmPopup.labMessage.Text = "Updating Players..."
        PSDoevents()
        UpdatePlayers()
        frmPopup.labMessage.Text = "Updating Teams..."
        PSDoevents()
        UpdateTeams()

        frmPopup.labMessage.Text = "Clearing Coach Databases..."
        PSDoevents()
        ' In DAO's OpenDatabase the True argument opens the file exclusively and the False
        ' argument opens it writable.
        DBase = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, False)
        Rs = DBase.OpenRecordset("MediaNews")
        ' Delete does not move the cursor, so each pass deletes the current row and then steps
        ' past it until EOF; an empty table is at EOF at once and the loop does nothing.
        Do While Not Rs.EOF
            Rs.Delete()
            Rs.MoveNext()
        Loop
        Rs.Close()
        DBase.Close()
        ' CoachList is walked from 1 to Count, and only human coaches have a .coa file to clear.
        For lp = 1 To CoachList.Count
            With CoachList.Item(lp)
                If .IsHuman Then
                    ' The coach file name is built from first name, a space and last name, so a
                    ' renamed coach would point at a different file.
                    sPath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(lp).GetFirstName & " " & CoachList.Item(lp).GetLastName & ".coa"
                    ' Coach files are password-protected, so the connect string must be passed or
                    ' the open fails.
                    DBase = DAODBEngine_definst.OpenDatabase(sPath, True, False, ";pwd=YOUR_DB_PASSWORD")
                    Rs = DBase.OpenRecordset("Emails")
                    Do While Not Rs.EOF
                        Rs.Delete()
                        Rs.MoveNext()
                    Loop
                    Rs.Close()

                    Rs = DBase.OpenRecordset("RecruitNotes")
                    Do While Not Rs.EOF
                        Rs.Delete()
                        Rs.MoveNext()
                    Loop
                    Rs.Close()

                    Rs = DBase.OpenRecordset("RecruitSkills")
                    Do While Not Rs.EOF
                        Rs.Delete()
                        Rs.MoveNext()
                    Loop
                    Rs.Close()
                    Rs = DBase.OpenRecordset("Scouted")
                    Do While Not Rs.EOF
                        Rs.Delete()
                        Rs.MoveNext()
                    Loop
                    Rs.Close()
                    Rs = DBase.OpenRecordset("ScoutReport")
                    Do While Not Rs.EOF
                        Rs.Delete()
                        Rs.MoveNext()
                    Loop
                    Rs.Close()
                    Rs = DBase.OpenRecordset("ConfPrev")
                    Do While Not Rs.EOF
                        Rs.Delete()
                        Rs.MoveNext()
                    Loop
                    Rs.Close()
                    DBase.Close()
                End If
            End With
        Next lp

        ' The commissioner file is cleared of its emails and its season and camp previews,
        ' independently of the coach loop.
        sPath = My.Application.Info.DirectoryPath & "\saves\" & "commish.coa"
        DBase = DAODBEngine_definst.OpenDatabase(sPath, True, False, ";pwd=YOUR_DB_PASSWORD")
        Rs = DBase.OpenRecordset("Emails")
        Do While Not Rs.EOF
            Rs.Delete()
            Rs.MoveNext()
        Loop
        Rs.Close()
        Rs = DBase.OpenRecordset("SeasonPrev")
        Do While Not Rs.EOF
            Rs.Delete()
            Rs.MoveNext()
        Loop
        Rs.Close()
        Rs = DBase.OpenRecordset("CampPrev")
        Do While Not Rs.EOF
            Rs.Delete()
            Rs.MoveNext()
        Loop
        Rs.Close()
        DBase.Close()

        DBase = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, False)
        Rs = DBase.OpenRecordset("Signings")
        Do While Not Rs.EOF
            Rs.Delete()
            Rs.MoveNext()
        Loop
        Rs.Close()
        ' Suggestions are dropped by replacing the list with a new, empty instance.
        SuggestionList = Nothing
        SuggestionList = New clsSuggestionList
        Rs = DBase.OpenRecordset("SELECT * FROM Bribes")
        Do While Not Rs.EOF
            ' This runs before SeasonID is incremented. With SeasonID 20, a row from season 11
            ' gives 11+9=20, which is not above 20, so it is deleted, while season 12 gives 21 and
            ' is kept; seasons 12 to 20 survive.
            If Rs.Fields("SeasonID").Value + 9 <= League.SeasonID Then
                Rs.Delete()
            End If
            ' MoveNext runs whether or not the row was deleted, since Delete leaves the cursor in
            ' place.
            Rs.MoveNext()
        Loop
        Rs.Close()
        DBase.Close()

        iIncrements += 1
        frmPopup.MoveBar()

        'Check Conferences
        frmPopup.labMessage.Text = "Checking Conferences..."
        PSDoevents()
        ConferenceMovement()

        'clear all game stats
        frmPopup.labMessage.Text = "Clearing Stats..."
        PSDoevents()
        ClearAllStats()

        'Create new recruits
        frmPopup.labMessage.Text = "Creating New Recruits..."
        PSDoevents()
        ' New recruits are created while SeasonID still holds the finished season's number.
        CreateNewCollege()

        ' The increment comes after recruit creation and before the emails, so a season 5 rollover
        ' writes "6" into the budget and report subjects.
        League.SeasonID += 1

        ' The date is advanced by one after the season number changes.
        AdvanceDate(1)

        'Finalize
        frmPopup.labMessage.Text = "Finalizing..."
        PSDoevents()
        CleanupAndFinal()

        For lp = 1 To CoachList.Count
            With CoachList.Item(lp)
                If .IsHuman Then
                    sPath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(lp).GetFirstName & " " & CoachList.Item(lp).GetLastName & ".coa"
                    DBase = DAODBEngine_definst.OpenDatabase(sPath, True, False, ";pwd=YOUR_DB_PASSWORD")
                    Rs = DBase.OpenRecordset("Emails")
                    ' Only human coaches with a team and Level 1 get the three new-season emails;
                    ' other human coaches have their Emails table opened and closed with nothing
                    ' added.
                    If CoachList.Item(lp).TeamID > 0 And CoachList.Item(lp).Level = 1 Then
                        Rs.AddNew()
                        Rs.Fields("From").Value = "Athletic Director"
                        Rs.Fields("Subject").Value = "Basketball Budget For The " & League.SeasonID & " Season"
                        ' The "0,000" format adds thousands separators and forces four digits, so
                        ' 1234567 prints as 1,234,567 and 500 prints as 0,500.
                        Rs.Fields("Message").Value = "Coach - the budget has been set this year at $" & Format(TeamList.Item(CoachList.Item(lp).TeamID).OrigBudget, "0,000") & " Assistant coach salaries come off the top leaving you with " & Format(TeamList.Item(CoachList.Item(lp).TeamID).CurrentBudget, "0,000") & " that you can spend on any recruiting tools or activities you want. On screens where the budget is shown you will be seeing your entire budget for the year so plan carefully and don't spend it all at once. You can always check on your budget by going to the Team Info screen."
                        ' All three coach emails are dated day 1 and start unread, with no action
                        ' needed.
                        Rs.Fields("Day").Value = 1
                        Rs.Fields("CoachID").Value = CoachList.Item(lp).CoachID
                        Rs.Fields("ActionNeeded").Value = 0
                        Rs.Fields("ActionTaken").Value = 0
                        Rs.Fields("Read").Value = 0
                        Rs.Fields("Player").Value = 0
                        Rs.Fields("TeamID").Value = CoachList.Item(lp).TeamID
                        ' The Type strings "budget", "schedule reminder" and "reports" are stored
                        ' as tags on the email rows.
                        Rs.Fields("Type").Value = "budget"
                        Rs.Update()
                        Rs.AddNew()
                        Rs.Fields("From").Value = "Athletic Director"
                        Rs.Fields("Subject").Value = "Scheduling Notice"
                        Rs.Fields("Message").Value = "Coach - just wanted to let you know that I'm in the preliminary stages of putting together our non-conference schedule for this season. If you have any input on the type of schedule you want feel free to call me using the office phone. Just do it before the end of August please. Once the schedule is set you will be able to make some changes to it but this is your chance for the most input."
                        Rs.Fields("Day").Value = 1
                        Rs.Fields("CoachID").Value = CoachList.Item(lp).CoachID
                        Rs.Fields("ActionNeeded").Value = 0
                        Rs.Fields("ActionTaken").Value = 0
                        Rs.Fields("Read").Value = 0
                        Rs.Fields("Player").Value = 0
                        Rs.Fields("TeamID").Value = CoachList.Item(lp).TeamID
                        Rs.Fields("Type").Value = "schedule reminder"
                        Rs.Update()
                        Rs.AddNew()
                        Rs.Fields("From").Value = "Scouting Services"
                        Rs.Fields("Subject").Value = "Purchase Your " & League.SeasonID & " Scouting Reports!"
                        Rs.Fields("Message").Value = "Well coach, it's time for another exciting season and we all know how important getting good recruits to your school is. Here's your chance to get the information your rivals are getting!" & vbNewLine & vbNewLine & "You don't want to be a step behind on all the recruits do you? Well you no longer have to with our recruiting reports. There are six different reports you can purchase - we have one for each region and a national blockbuster report that gives you the top 150 recruits all in one report! Each report offers two levels of information. For a nominal fee you can receive our basic report which lists the prospects and whether or not your school is on their radar or you can purchase our Gold Edition reports where we rank and rate each player to help you waste less time in recruiting." & vbNewLine & vbNewLine & "Whether you select the basic or Gold Edition reports we know this is information your team cannot be without so please follow the button below here to select the reports you wish to purchase. You can purchase as many as you like or none at all but is that a chance you want to take?"
                        Rs.Fields("Day").Value = 1
                        Rs.Fields("CoachID").Value = CoachList.Item(lp).CoachID
                        Rs.Fields("ActionNeeded").Value = 0
                        Rs.Fields("ActionTaken").Value = 0
                        Rs.Fields("Read").Value = 0
                        Rs.Fields("Player").Value = 0
                        Rs.Fields("TeamID").Value = CoachList.Item(lp).TeamID
                        Rs.Fields("Type").Value = "reports"
                        Rs.Update()

                    End If
                    Rs.Close()
                    DBase.Close()
                End If
            End With
        Next lp

        ' The commissioner emails are added every time, whether or not any human coach exists.
        sPath = My.Application.Info.DirectoryPath & "\saves\" & "commish.coa"
        DBase = DAODBEngine_definst.OpenDatabase(sPath, True, False, ";pwd=YOUR_DB_PASSWORD")
        Rs = DBase.OpenRecordset("Emails")
        Rs.AddNew()
        Rs.Fields("From").Value = "DDS:CB2 Developer"
        Rs.Fields("Subject").Value = "Welcome To Draft Day Sports: College Basketball 2!"
        Rs.Fields("Message").Value = "Welcome to Draft Day Sports: College Basketball 2. This email box is only accessible by you, the association commissioner, and will be used to help advance your association along in certain stages. You will see options in the boxes below. Make sure that your owners are always using the latest file to send in export files." & vbNewLine & vbNewLine & "Here's to a successful association!" & vbNewLine & vbNewLine & vbNewLine & "Sam Carter" & vbNewLine & "Developer of Draft Day Sports: College Basketball 2"
        ' The welcome email is dated day 0, so it comes before the day 1 stage email.
        Rs.Fields("Day").Value = 0
        Rs.Fields("CoachID").Value = 0
        Rs.Fields("ActionNeeded").Value = 0
        Rs.Fields("ActionTaken").Value = 0
        Rs.Fields("Read").Value = 0
        Rs.Fields("Player").Value = 0
        Rs.Fields("Type").Value = "welcome"
        Rs.Update()

        Rs.AddNew()
        Rs.Fields("From").Value = "DDS:CB2 Developer"
        Rs.Fields("Subject").Value = "Recruiting Services Session"
        Rs.Fields("Message").Value = "As Commissioner you have the ability to advance through the season via your email box. Remember that if you are running a MultiPlayer league make sure you have imported all the team files prior to running any processes from the email. If this is a single player league you can advance through all the stages without entering the commissioner's office unless you are not the coach of any team in which case you will need to use these emails to advance stages." & vbNewLine & vbNewLine & "To run the report purchasing stage click the >> button above."
        Rs.Fields("Day").Value = 1
        Rs.Fields("CoachID").Value = 0
        ' The "reportsrun" email is the only one here written with ActionNeeded set to 1, marking
        ' it as the one that drives the report purchasing stage.
        Rs.Fields("ActionNeeded").Value = 1
        Rs.Fields("ActionTaken").Value = 0
        Rs.Fields("Read").Value = 0
        Rs.Fields("Player").Value = 0
        Rs.Fields("Type").Value = "reportsrun"
        Rs.Update()
        Rs.Close()
        DBase.Close()

        PSDoevents()
        frmPopup.labMessage.Text = "Saving Association..."
        PSDoevents()
        ' AutoSave runs only after every save-file write above has finished and each database has
        ' been closed.
        AutoSave()
        iIncrements += 1
        frmPopup.MoveBar()
        ' If a coach is loaded, CheckEmail is called on the coach office; otherwise it is called
        ' on the commissioner office.
        If League.CoachLoaded > 0 Then
            frmCoachOffice.CheckEmail()
        Else
            frmCommishOffice.CheckEmail()
        End If

        ' The popup is closed last, after the mailbox check.
        frmPopup.Close()

    End Sub

End Class
