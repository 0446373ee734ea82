''' <summary>
''' Runs the coaching job market screen: it lists the head coach and assistant positions the loaded
''' coach qualifies for, lets the player apply, and resolves applications before filling any
''' remaining head coach vacancies with computer coaches. DisplayJobBoard builds the dtJobVacancy
''' rows that the grid shows. JobGrid_CellEnter copies the chosen row's hidden team and level into
''' SelectedTeamID and SelectedLevel, and butApply_Click passes them to GetJobVacancy. GetJobVacancy
''' decides acceptance, sets contracts and team slots, and writes result emails into per-coach .coa
''' inbox databases. In multiplayer leagues, applications are instead gathered from HeadCoach .hco
''' files and resolved together by reputation. AdvanceJobSearch closes the stage by filling empty
''' head coach seats and mailing the human coaches and the commissioner.
''' </summary>
Public Class frmJobSearch
    ''' <summary>
    ''' Flags indexed by TeamList position (1 to Count) and filled only by the multiplayer branch of
    ''' DisplayJobBoard: an entry is True where that team's head coach slot (slot 1) is empty. The
    ''' upper bound of 352 limits how many teams it can index.
    ''' </summary>
    Dim JobVacancy() As Boolean = New Boolean(352) {}
    ''' <summary>
    ''' Team chosen in the grid, read from its hidden teamid column and used directly as a TeamList
    ''' index. Zero means nothing is selected: DisplayTeam then shows a blank panel, and
    ''' butApply_Click asks the player to choose a job.
    ''' </summary>
    Dim SelectedTeamID As Short
    ''' <summary>
    ''' Staff slot of the chosen row: 1 is head coach, and 2 to 4 are the 1st to 3rd assistant.
    ''' GetJobVacancy passes it as the slot number to SetCoachID and uses it to pick the contract
    ''' scale.
    ''' </summary>
    Dim SelectedLevel As Short
    ''' <summary>
    ''' Shared by every method here. Each use opens the database, appends or reads, and closes both
    ''' objects before the next use reassigns them.
    ''' </summary>
    Dim dbCoach As DAO.Database

    Dim rstInbox As DAO.Recordset
    Dim FormPath As String
    ''' <summary>
    ''' Holds the result of the most recent application and also switches the vacancy-filling loop
    ''' at the end of GetJobVacancy. True makes that loop fill every empty head coach seat,
    ''' repeating until none is left. False gives each empty seat one roughly one-in-three chance in
    ''' a single pass.
    ''' </summary>
    Dim IsAccepted As Boolean
    ''' <summary>
    ''' Stays False until Load has reparented and sized the controls, so Resize events raised during
    ''' Load do not run SetDimensions early.
    ''' </summary>
    Dim FormIsReady As Boolean
    ''' <summary>
    ''' Backing table for JobGrid. Load adds its four columns in a fixed order, and the grid code
    ''' reads them by index.
    ''' </summary>
    Dim dtJobVacancy As DataTable = New DataTable

    ''' <summary>
    ''' One multiplayer head coach application, as read from a .hco file with FileGetObject. CoachID
    ''' is used as a CoachList index and TeamID as a TeamList index. A TeamID of 0 marks an
    ''' application that lost to a stronger applicant for the same team.
    ''' </summary>
    Private Structure HeadCoachArray
        Dim CoachID As Integer
        Dim TeamID As Integer
    End Structure

    ''' <summary>
    ''' Ends the job search stage. It clears any selection and sets IsAccepted, so that
    ''' GetJobVacancy, after resolving any multiplayer files, fills empty head coach seats on every
    ''' pass. It then prepares recruiting, posts an assistant-hiring notice to each human coach's
    ''' inbox and to the commissioner's, and refreshes whichever office screen is active. Because
    ''' SelectedTeamID is 0, the single-player application block in GetJobVacancy is skipped.
    ''' </summary>
    Public Sub AdvanceJobSearch()
        Dim ii As Short
        Dim job As CRecruiting

        job = New CRecruiting

        butApply.Enabled = False
        SelectedTeamID = 0
        ' True forces RandomRoll to 1 in the filling loop, so every vacant team looks for a
        ' candidate on every pass. A multiplayer application processed inside GetJobVacancy can
        ' still overwrite this value before the loop runs.
        IsAccepted = True
        GetJobVacancy()
        ' Recruiting is initialized only after GetJobVacancy has finished filling head coach
        ' seats.
        job.InitializeRecruiting(True)


        ' Writes one inbox message per human coach, walking CoachList by 1-based index. Each
        ' coach's save database is named from first and last name under the saves folder, and it
        ' is opened and closed again before the next coach.
        For ii = 1 To CoachList.Count
            If CoachList.Item(ii).IsHuman = True Then
                FormPath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(ii).GetFirstName & " " & CoachList.Item(ii).GetLastName & ".coa"
                dbCoach = DAODBEngine_definst.OpenDatabase(FormPath, True, False, ";pwd=DB_PASSWORD")
                rstInbox = dbCoach.OpenRecordset("Emails")

                rstInbox.AddNew()
                rstInbox.Fields("From").Value = "Athletic Director"
                rstInbox.Fields("Subject").Value = "Staff Hiring"
                rstInbox.Fields("Message").Value = "Coach - now is the time to make sure coaching staffs are set for the upcoming season. By clicking the 'Hire Staff' button you will be taken to a screen that will let head coaches bid for any assistant coaches. Remember you must have a vacancy on your staff to hire a new assistant so you may want to visit your staff page to see if you have spots to fill or to fire coaches in order to create positions. If you do not wish to change your assistants simply click the 'Advance' button once you reach the hiring screen to progress in the offseason."
                ' This notice is dated day 351, while the job accept, rejection and
                ' assistant-leave messages in GetJobVacancy use 344.
                rstInbox.Fields("Day").Value = 351
                rstInbox.Fields("CoachID").Value = CoachList.Item(ii).CoachID
                rstInbox.Fields("ActionNeeded").Value = 0
                rstInbox.Fields("ActionTaken").Value = 0
                rstInbox.Fields("Read").Value = 0
                rstInbox.Fields("Player").Value = 0
                rstInbox.Fields("TeamID").Value = CoachList.Item(ii).TeamID
                rstInbox.Fields("Type").Value = "asstcoachhire"
                rstInbox.Update(DAO.UpdateTypeEnum.dbUpdateRegular, False)
                rstInbox.Close()

                dbCoach.Close()
                ' Only the coach whose CoachID equals League.CoachLoaded hears the mail sound. The
                ' rest of this class also uses CoachLoaded as a CoachList index, so the two are
                ' expected to coincide.
                If CoachList.Item(ii).CoachID = League.CoachLoaded Then
                    PlayNonLoopSound(True, "\audio\interface\email.wav")
                End If
            End If
        Next

        ' The commissioner inbox is always commish.coa. Its message carries CoachID 0 and no
        ' TeamID, since it is not tied to a coach.
        FormPath = My.Application.Info.DirectoryPath & "\saves\commish.coa"
        dbCoach = DAODBEngine_definst.OpenDatabase(FormPath, True, False, ";pwd=DB_PASSWORD")
        rstInbox = dbCoach.OpenRecordset("Emails")

        rstInbox.AddNew()
        rstInbox.Fields("From").Value = "DDS:CB2 Developer"
        rstInbox.Fields("Subject").Value = "Asst. Coach Hiring"
        rstInbox.Fields("Message").Value = "Mr. Commissioner - now is the time when assistant coaches are allowed to be hired by the schools."
        rstInbox.Fields("Day").Value = 351
        rstInbox.Fields("CoachID").Value = 0
        rstInbox.Fields("ActionNeeded").Value = 0
        rstInbox.Fields("ActionTaken").Value = 0
        rstInbox.Fields("Read").Value = 0
        rstInbox.Fields("Player").Value = 0
        rstInbox.Fields("Type").Value = "asstcoachhire"
        rstInbox.Update(DAO.UpdateTypeEnum.dbUpdateRegular, False)
        rstInbox.Close()
        dbCoach.Close()

        ' A CoachLoaded of 0 means the commissioner is in control, so the commissioner's mail is
        ' checked instead of redrawing a coach office.
        If League.CoachLoaded > 0 Then
            frmCoachOffice.DisplayCoach()
        Else
            frmCommishOffice.CheckEmail()
        End If
    End Sub
    ''' <summary>
    ''' Sets up the screen in order: reparents the overlay controls, builds the grid columns, fills
    ''' the team panel and job list, docks into the background MDI parent and sizes the layout.
    ''' FormIsReady is raised only at the end, so Resize does nothing before this finishes.
    ''' </summary>
    Private Sub frmJobSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sActiveForm = ""
        FormIsReady = False

        ' Each overlay control's position is converted from form coordinates to the new parent's
        ' client coordinates before Parent is changed, so it keeps its place on screen. Without
        ' the conversion it would shift by the parent's offset. Every control below repeats this
        ' pattern.
        imgTeamLogo.Location = picInfo.PointToClient(PointToScreen(imgTeamLogo.Location))
        imgTeamLogo.Parent = picInfo
        labRecord.Location = picInfo.PointToClient(PointToScreen(labRecord.Location))
        labRecord.Parent = picInfo
        picSearchHead.Location = picSearchBase.PointToClient(PointToScreen(picSearchHead.Location))
        picSearchHead.Parent = picSearchBase
        labConfRecord.Location = picInfo.PointToClient(PointToScreen(labConfRecord.Location))
        labConfRecord.Parent = picInfo
        labPrestige.Location = picInfo.PointToClient(PointToScreen(labPrestige.Location))
        labPrestige.Parent = picInfo
        labLocation.Location = picInfo.PointToClient(PointToScreen(labLocation.Location))
        labLocation.Parent = picInfo
        labFacilities.Location = picInfo.PointToClient(PointToScreen(labFacilities.Location))
        labFacilities.Parent = picInfo
        labAcademics.Location = picInfo.PointToClient(PointToScreen(labAcademics.Location))
        labAcademics.Parent = picInfo
        labTeamName.Location = picInfo.PointToClient(PointToScreen(labTeamName.Location))
        labTeamName.Parent = picInfo

        ' The panel starts empty: DisplayTeam below blanks it because no row has been chosen yet.
        SelectedTeamID = 0

        ' Column order is fixed: 0 school name, 1 job title, 2 team ID, 3 staff level. Load sizes
        ' and hides columns by these indexes, JobGrid_CellEnter reads 2 and 3, and DisplayJobBoard
        ' sorts by the Schools name.
        dtJobVacancy.Columns.Add("Schools", GetType(String))
        dtJobVacancy.Columns.Add("Position", GetType(String))
        dtJobVacancy.Columns.Add("teamid", GetType(Short))
        dtJobVacancy.Columns.Add("level", GetType(Short))

        JobGridSource.DataSource = dtJobVacancy
        JobGrid.DataSource = JobGridSource
        JobGrid.Columns(0).Width = 300
        JobGrid.Columns(1).Width = 77
        JobGrid.Columns(2).Width = JobGrid.Columns(2).MinimumWidth
        ' Team ID and level are hidden; they exist only so a selected row can be mapped back to a
        ' team and staff slot.
        JobGrid.Columns(2).Visible = False
        JobGrid.Columns(3).Width = JobGrid.Columns(3).MinimumWidth
        JobGrid.Columns(3).Visible = False
        JobGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        JobGrid.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        DisplayTeam()
        DisplayJobBoard()
        ' Docking comes before SetDimensions, which reads the form's Top, Height and Width as set
        ' by the MDI parent.
        Me.MdiParent = frmBackground
        Me.Dock = DockStyle.Fill
        SetDimensions()

        FormIsReady = True
    End Sub
    ''' <summary>
    ''' Relays out the form on every resize once Load has finished.
    ''' </summary>
    Private Sub frmJobSearch_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        If FormIsReady Then
            SetDimensions()
        End If
    End Sub

    ''' <summary>
    ''' Lays out the form for its current size. On the first call, a form sitting at Top 0 moves
    ''' down 107 pixels and shrinks by the same amount, leaving that band uncovered. Later calls see
    ''' a nonzero Top and skip this step, so the shrink is not repeated.
    ''' </summary>
    Private Sub SetDimensions()
        Dim ThisHeight As Short

        If Me.Top = 0 Then
            Me.Top = 107
            Me.Height = Me.Height - 107
        End If

        DisplayWidgets()

        ' Windows taller than 721 pixels keep 130 pixels clear at the bottom; otherwise the full
        ' height is used. Example: a height of 900 gives ThisHeight 770.
        If Me.Height > 721 Then
            ThisHeight = Me.Height - 130
        Else
            ThisHeight = Me.Height
        End If

        ' The search panel stretches to ThisHeight minus its own top and a 4 pixel margin. The
        ' grid takes that height minus 42 pixels.
        picSearchBase.Height = ThisHeight - picSearchBase.Top - 4
        JobGrid.Height = picSearchBase.Height - 42
        ' Rows are treated as 22 pixels tall, so the grid is clamped to its rows rather than
        ' showing empty space. With 5 rows it is at most 110 pixels high; with no rows it
        ' collapses to 0.
        If JobGrid.Height > JobGrid.RowCount * 22 Then
            JobGrid.Height = JobGrid.RowCount * 22
        End If

        imgHeader.Width = Me.Width
    End Sub

    ''' <summary>
    ''' Submits the selected application. In single-player, and for a multiplayer commissioner,
    ''' applications are resolved at once through GetJobVacancy. A multiplayer coach only hands the
    ''' coach and team to CreateHeadCoachBinary; acceptance is settled later, when GetJobVacancy
    ''' reads the pending .hco files.
    ''' </summary>
    Private Sub butApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butApply.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")


        If League.IsMPLeague = False Then
            If SelectedTeamID > 0 Then
                butApply.Enabled = False
                frmTopBar.butAdvance.Enabled = False
                ' IsAccepted starts False so that GetJobVacancy sets it from the acceptance test.
                ' On rejection it stays False, and the filling loop makes one random pass. On
                ' acceptance the loop fills every vacant head coach seat.
                IsAccepted = False
                GetJobVacancy()
                ' The selection is cleared before the board is rebuilt. DisplayJobBoard re-enables
                ' butApply, so the check afterwards disables it again when the coach got the job,
                ' which stops a second application.
                SelectedTeamID = 0
                DisplayJobBoard()
                DisplayTeam()
                If IsAccepted = True Then
                    butApply.Enabled = False
                End If
            Else
                MsgBox("You need to select a job to apply for!")
                Exit Sub
            End If
        Else
            ' In multiplayer, a loaded coach needs a selection to apply. The commissioner
            ' (CoachLoaded 0) needs none, because that path resolves every pending application
            ' file.
            If League.CoachLoaded > 0 Then
                If SelectedTeamID > 0 Then
                    butApply.Enabled = False
                    frmTopBar.butAdvance.Enabled = False
                    ' No decision is made here for a multiplayer coach; acceptance is decided when
                    ' GetJobVacancy next processes the application files.
                    CreateHeadCoachBinary(League.CoachLoaded, SelectedTeamID)
                Else
                    MsgBox("You need to select a job to apply for!")
                    Exit Sub
                End If
            Else
                butApply.Enabled = False
                frmTopBar.butAdvance.Enabled = False
                IsAccepted = False
                GetJobVacancy()
                SelectedTeamID = 0
                DisplayJobBoard()
                DisplayTeam()
                If IsAccepted = True Then
                    butApply.Enabled = False
                End If
            End If
        End If

        ' Coach screens are refreshed after a possible change of team. The bottom widget is
        ' updated only if it is already visible.
        If League.CoachLoaded > 0 Then
            frmCoachOffice.DisplayCoach()
            If frmWidgetBottom.Visible = True Then
                frmWidgetBottom.UpdateBottomWidget()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the job list for the loaded coach. In single-player, each team offers at most one
    ''' position: the best the coach qualifies for, with head coach checked before the assistant
    ''' slots. In multiplayer, every team with an empty head coach seat is listed as a head coach
    ''' job, with no qualification test. This method also sets the Advance button state and
    ''' re-enables butApply.
    ''' </summary>
    Private Sub DisplayJobBoard()
        Dim I As Short
        Dim TeamID As Integer
        Dim ValueTargetCoach As Short
        Dim JobsFound As Short
        Dim JobTitle As String
        Dim MaxPos As Short
        Dim ThisTeamIdx As Short
        Dim X As Short

        dtJobVacancy.Clear()

        ' The coach's value is the sum of five skill ratings. The same sum is compared against the
        ' assistant thresholds and against sitting assistants below.
        ValueTargetCoach = CoachList.Item(League.CoachLoaded).GetOffSkill(1) + CoachList.Item(League.CoachLoaded).GetDefSkill(1) + CoachList.Item(League.CoachLoaded).GetDevPlayer(1) + CoachList.Item(League.CoachLoaded).GetScouting(1) + CoachList.Item(League.CoachLoaded).GetRecruiting(1)
        TeamID = 0
        JobsFound = 0
        butApply.Enabled = True

        If League.IsMPLeague = False Then
            frmTopBar.butAdvance.Enabled = True
            frmTopBar.imgAdvanceDisabled.Visible = False
            ' The league database is opened read-only to find which team, if any, the coach had in
            ' this season's CoachHistory rows. When several rows match, the last one read wins.
            dbCoach = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, True)
            rstInbox = dbCoach.OpenRecordset("SELECT CoachID, TeamID FROM CoachHistory WHERE Season = " & League.SeasonID & " ORDER BY Season DESC")
            Do While rstInbox.EOF = False
                If rstInbox.Fields("CoachID").Value = CoachList.Item(League.CoachLoaded).UniqueCID Then
                    TeamID = rstInbox.Fields("TeamID").Value
                End If
                rstInbox.MoveNext()
            Loop
            rstInbox.Close()
            dbCoach.Close()

            For I = 1 To TeamList.Count
                MaxPos = 0

                ' No position is offered at the coach's team from this season's history or at the
                ' current team. As a result, GetJobVacancy never moves a coach onto the team he
                ' already holds.
                If TeamList.Item(I).TeamID = TeamID Or TeamList.Item(I).TeamID = CoachList.Item(League.CoachLoaded).TeamID Then
                    MaxPos = 0
                Else
                    If TeamList.Item(I).GetCoachID(1) = 0 Then
                        ' A vacant head coach seat is offered when the coach's reputation (current
                        ' plus historical) is at least the team's prestige minus 5. Example: a
                        ' reputation of 60 qualifies for teams with prestige up to 65.
                        If (CoachList.Item(League.CoachLoaded).CurrentRep + CoachList.Item(League.CoachLoaded).HistoricalRep) >= TeamList.Item(I).CurrentPrestige + TeamList.Item(I).HistoricalPrestige - 5 Then
                            MaxPos = 1
                        End If
                    Else
                        ' An occupied head coach seat is offered only at the coach's alma mater,
                        ' and only when all of the following hold: the sitting coach is computer
                        ' controlled, has a FireRating of 5 or less, and the coach's reputation is
                        ' no more than 10 below the team's prestige.
                        If TeamList.Item(I).TeamID = CoachList.Item(League.CoachLoaded).AlmaMater And CoachList.Item(TeamList.Item(I).GetCoachID(1)).IsHuman = False Then
                            If (CoachList.Item(League.CoachLoaded).CurrentRep + CoachList.Item(League.CoachLoaded).HistoricalRep) >= TeamList.Item(I).CurrentPrestige + TeamList.Item(I).HistoricalPrestige - 10 Then
                                If CoachList.Item(TeamList.Item(I).GetCoachID(1)).FireRating <= 5 Then
                                    MaxPos = 1
                                End If
                            End If
                        End If
                    End If
                    ' Assistant slots are checked only when no head coach offer was found.
                    ' Scanning from slot 4 down to 2 lets a higher slot that the coach also
                    ' qualifies for overwrite a lower one, so MaxPos ends at the best assistant
                    ' slot. Example: prestige 62, coach value 210, slots 2 to 4 empty. Slot 4
                    ' needs 150 and slot 3 needs 200, so both pass; slot 2 needs 250 and fails.
                    ' The result is 2nd Asst.
                    If MaxPos = 0 Then
                        For X = 4 To 2 Step -1
                            If TeamList.Item(I).GetCoachID(X) = 0 Then
                                ' Empty slots use thresholds by team prestige band (70, 60, 45,
                                ' 30, 15, and below). Higher slots and more prestigious teams
                                ' demand a larger coach value.
                                If TeamList.Item(I).CurrentPrestige + TeamList.Item(I).HistoricalPrestige >= 70 Then
                                    If X = 2 Then
                                        If ValueTargetCoach >= 275 Then
                                            MaxPos = X
                                        End If
                                    ElseIf X = 3 Then
                                        If ValueTargetCoach >= 225 Then
                                            MaxPos = X
                                        End If
                                    ElseIf X = 4 Then
                                        If ValueTargetCoach >= 175 Then
                                            MaxPos = X
                                        End If
                                    End If
                                ElseIf TeamList.Item(I).CurrentPrestige + TeamList.Item(I).HistoricalPrestige >= 60 Then
                                    If X = 2 Then
                                        If ValueTargetCoach >= 250 Then
                                            MaxPos = X
                                        End If
                                    ElseIf X = 3 Then
                                        If ValueTargetCoach >= 200 Then
                                            MaxPos = X
                                        End If
                                    ElseIf X = 4 Then
                                        If ValueTargetCoach >= 150 Then
                                            MaxPos = X
                                        End If
                                    End If
                                ElseIf TeamList.Item(I).CurrentPrestige + TeamList.Item(I).HistoricalPrestige >= 45 Then
                                    If X = 2 Then
                                        If ValueTargetCoach >= 225 Then
                                            MaxPos = X
                                        End If
                                    ElseIf X = 3 Then
                                        If ValueTargetCoach >= 175 Then
                                            MaxPos = X
                                        End If
                                    ElseIf X = 4 Then
                                        If ValueTargetCoach >= 150 Then
                                            MaxPos = X
                                        End If
                                    End If
                                ElseIf TeamList.Item(I).CurrentPrestige + TeamList.Item(I).HistoricalPrestige >= 30 Then
                                    If X = 2 Then
                                        If ValueTargetCoach >= 200 Then
                                            MaxPos = X
                                        End If
                                    ElseIf X = 3 Then
                                        If ValueTargetCoach >= 150 Then
                                            MaxPos = X
                                        End If
                                    ElseIf X = 4 Then
                                        If ValueTargetCoach >= 130 Then
                                            MaxPos = X
                                        End If
                                    End If
                                ElseIf TeamList.Item(I).CurrentPrestige + TeamList.Item(I).HistoricalPrestige >= 15 Then
                                    If X = 2 Then
                                        If ValueTargetCoach >= 165 Then
                                            MaxPos = X
                                        End If
                                    ElseIf X = 3 Then
                                        If ValueTargetCoach >= 130 Then
                                            MaxPos = X
                                        End If
                                    ElseIf X = 4 Then
                                        If ValueTargetCoach >= 125 Then
                                            MaxPos = X
                                        End If
                                    End If
                                Else
                                    If X = 2 Then
                                        If ValueTargetCoach >= 125 Then
                                            MaxPos = X
                                        End If
                                    ElseIf X = 3 Then
                                        If ValueTargetCoach >= 115 Then
                                            MaxPos = X
                                        End If
                                    ElseIf X = 4 Then
                                        If ValueTargetCoach >= 100 Then
                                            MaxPos = X
                                        End If
                                    End If
                                End If
                            Else
                                ' An occupied assistant slot is offered only when the coach's
                                ' value exceeds the sitting assistant's five-skill sum by more
                                ' than 10. Example: against a sitting assistant at 180, a coach
                                ' value of 191 qualifies but 190 does not.
                                If ValueTargetCoach > CoachList.Item(TeamList.Item(I).GetCoachID(X)).GetOffSkill(1) + CoachList.Item(TeamList.Item(I).GetCoachID(X)).GetDefSkill(1) + CoachList.Item(TeamList.Item(I).GetCoachID(X)).GetDevPlayer(1) + CoachList.Item(TeamList.Item(I).GetCoachID(X)).GetScouting(1) + CoachList.Item(TeamList.Item(I).GetCoachID(X)).GetRecruiting(1) + 10 Then
                                    MaxPos = X
                                End If
                            End If
                        Next
                    End If
                End If
                ' MaxPos maps to a title: 1 is head coach, 2 to 4 are the 1st to 3rd assistant,
                ' and 0 means nothing is listed for this team.
                JobTitle = ""
                If MaxPos > 0 Then
                    JobsFound = JobsFound + 1
                    If MaxPos = 1 Then
                        JobTitle = "Head Coach"
                    ElseIf MaxPos = 2 Then
                        JobTitle = "1st Asst."
                    ElseIf MaxPos = 3 Then
                        JobTitle = "2nd Asst."
                    ElseIf MaxPos = 4 Then
                        JobTitle = "3rd Asst."
                    End If
                    ' With the head coach filter on, assistant offers still count toward JobsFound
                    ' but are not added to the table.
                    If chkHCOnly.CheckState = CheckState.Checked Then
                        If MaxPos = 1 Then
                            dtJobVacancy.Rows.Add(TeamList.Item(I).GetSchoolName, JobTitle, TeamList.Item(I).TeamID, MaxPos)
                        End If
                    Else
                        dtJobVacancy.Rows.Add(TeamList.Item(I).GetSchoolName, JobTitle, TeamList.Item(I).TeamID, MaxPos)
                    End If
                End If
            Next I
            If JobsFound > 0 Then
                JobGrid.Sort(JobGrid.Columns("Schools"), System.ComponentModel.ListSortDirection.Ascending)
            End If
        Else
            ' In multiplayer, only the commissioner may advance from this screen; a loaded coach
            ' sees the Advance button disabled.
            If League.CoachLoaded = 0 Then
                frmTopBar.butAdvance.Enabled = True
                frmTopBar.imgAdvanceDisabled.Visible = False
            Else
                frmTopBar.butAdvance.Enabled = False
                frmTopBar.imgAdvanceDisabled.Visible = True
            End If
            ' The first pass marks vacant head coach seats in JobVacancy and counts them. The
            ' second pass adds a Head Coach row at level 1 for each marked team.
            For I = 1 To TeamList.Count
                If TeamList.Item(I).GetCoachID(1) = 0 Then
                    JobVacancy(I) = True
                    JobsFound = JobsFound + 1
                Else
                    JobVacancy(I) = False
                End If
            Next
            If JobsFound > 0 Then
                ThisTeamIdx = 0
                For I = 1 To TeamList.Count
                    If JobVacancy(I) = True Then
                        ThisTeamIdx = ThisTeamIdx + 1
                        dtJobVacancy.Rows.Add(TeamList.Item(I).GetSchoolName, "Head Coach", TeamList.Item(I).TeamID, 1)
                    End If
                Next
                JobGrid.Sort(JobGrid.Columns("Schools"), System.ComponentModel.ListSortDirection.Ascending)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Resolves job applications, then fills empty head coach seats with computer coaches.
    ''' Single-player resolves the loaded coach's SelectedTeamID and SelectedLevel. Multiplayer
    ''' reads and deletes every pending .hco application, settles clashes by reputation, and
    ''' resolves each survivor as a head coach hire. Accepted coaches get a contract, the team slot
    ''' and a welcome email; rejected ones get a rejection email. The value of IsAccepted left by
    ''' these steps then controls the filling loop.
    ''' </summary>
    Private Sub GetJobVacancy()
        Dim I As Short, Y As Short
        Dim X As Short
        Dim HighPosition As Short
        Dim CoachCounter As Short
        Dim HighCoach As Short
        Dim CurrentCoachID As String
        Dim ThisFirstName As String
        Dim RandomRoll As Short
        Dim FoundCandidate As Boolean

        Dim AryTempCoaches(352) As HeadCoachArray
        Dim OldTeamID As Short
        Dim ValueTargetCoach As Short
        Dim FilePath As String

        If League.IsMPLeague = False Then
            If SelectedTeamID > 0 Then
                IsAccepted = True
                ' Assistant posts (level above 1) skip the reputation test; a head coach
                ' application needs reputation of at least the team's prestige minus 10. Both then
                ' face an academics test: teams rated 10 or more require coach academics of at
                ' least 4, teams rated 7 to 9 require at least 3, and lower teams require nothing.
                ' Example: reputation 50 against prestige 58 passes, since 50 >= 48, but fails at
                ' a team with academics 10 if the coach's academics is 3.
                If (CoachList.Item(League.CoachLoaded).CurrentRep + CoachList.Item(League.CoachLoaded).HistoricalRep >= TeamList.Item(SelectedTeamID).CurrentPrestige + TeamList.Item(SelectedTeamID).HistoricalPrestige - 10) Or SelectedLevel > 1 Then
                    If TeamList.Item(SelectedTeamID).Academics >= 10 Then
                        If CoachList.Item(League.CoachLoaded).Academics < 4 Then
                            IsAccepted = False
                        End If
                    ElseIf TeamList.Item(SelectedTeamID).Academics >= 7 Then
                        If CoachList.Item(League.CoachLoaded).Academics < 3 Then
                            IsAccepted = False
                        End If
                    End If
                Else
                    IsAccepted = False
                End If

                If IsAccepted = True Then
                    ' The welcome email records the coach's TeamID before it is changed below, so
                    ' the message carries the old team.
                    FilePath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(League.CoachLoaded).GetFirstName & " " & CoachList.Item(League.CoachLoaded).GetLastName & ".coa"
                    dbCoach = DAODBEngine_definst.OpenDatabase(FilePath, True, False, ";pwd=DB_PASSWORD")
                    rstInbox = dbCoach.OpenRecordset("Emails")

                    rstInbox.AddNew()
                    rstInbox.Fields("From").Value = TeamList.Item(SelectedTeamID).GetSchoolName & " A.D."
                    rstInbox.Fields("Subject").Value = "Welcome Coach!"
                    rstInbox.Fields("Message").Value = "Coach - welcome to our school! We're very excited to have you on our staff and look forward to a great season!"
                    rstInbox.Fields("Day").Value = 344
                    rstInbox.Fields("CoachID").Value = CoachList.Item(League.CoachLoaded).CoachID
                    rstInbox.Fields("ActionNeeded").Value = 0
                    rstInbox.Fields("ActionTaken").Value = 0
                    rstInbox.Fields("Read").Value = 0
                    rstInbox.Fields("Player").Value = 0
                    rstInbox.Fields("TeamID").Value = CoachList.Item(League.CoachLoaded).TeamID
                    rstInbox.Fields("Type").Value = "jobaccept"
                    rstInbox.Update(DAO.UpdateTypeEnum.dbUpdateRegular, False)
                    rstInbox.Close()
                    dbCoach.Close()

                    ' When this coach is the loaded one, the mail sound plays and the loaded team
                    ' switches to the new school.
                    If CoachList.Item(League.CoachLoaded).CoachID = League.CoachLoaded Then
                        PlayNonLoopSound(True, "\audio\interface\email.wav")
                        League.TeamLoaded = SelectedTeamID
                    End If

                    ' The old team is kept so the coach can be removed from its staff after taking
                    ' the new slot.
                    OldTeamID = CoachList.Item(League.CoachLoaded).TeamID
                    CoachList.Item(League.CoachLoaded).TeamID = SelectedTeamID
                    TeamList.Item(SelectedTeamID).SetCoachID(League.CoachLoaded, SelectedLevel)

                    ' Contract pay multiplies the five-skill value by a rate chosen by level and,
                    ' for head coaches, by team prestige band. It rounds that down to whole
                    ' thousands and adds a random offset, also in whole thousands. Example: value
                    ' 200 at a prestige 85 team gives 200 * 3375 / 1000 = 675, so 675000.
                    ' Int(Rnd*50000) - 10000 ranges from -10000 to 39999, which floors to -10000
                    ' to 39000. Pay therefore falls between 665000 and 714000.
                    ValueTargetCoach = CoachList.Item(League.CoachLoaded).GetOffSkill(1) + CoachList.Item(League.CoachLoaded).GetDefSkill(1) + CoachList.Item(League.CoachLoaded).GetRecruiting(1) + CoachList.Item(League.CoachLoaded).GetScouting(1) + CoachList.Item(League.CoachLoaded).GetDevPlayer(1)
                    If SelectedLevel = 1 Then
                        If TeamList.Item(SelectedTeamID).CurrentPrestige + TeamList.Item(SelectedTeamID).HistoricalPrestige >= 80 Then
                            CoachList.Item(League.CoachLoaded).ContractPerYear = Int(ValueTargetCoach * 3375 / 1000) * 1000 + Int((Int(Rnd() * 50000) - 10000) / 1000) * 1000
                        ElseIf TeamList.Item(SelectedTeamID).CurrentPrestige + TeamList.Item(SelectedTeamID).HistoricalPrestige >= 70 Then
                            CoachList.Item(League.CoachLoaded).ContractPerYear = Int(ValueTargetCoach * 2500 / 1000) * 1000 + Int((Int(Rnd() * 30000) - 5000) / 1000) * 1000
                        ElseIf TeamList.Item(SelectedTeamID).CurrentPrestige + TeamList.Item(SelectedTeamID).HistoricalPrestige >= 60 Then
                            CoachList.Item(League.CoachLoaded).ContractPerYear = Int(ValueTargetCoach * 1900 / 1000) * 1000 + Int((Int(Rnd() * 17500) - 4000) / 1000) * 1000
                        ElseIf TeamList.Item(SelectedTeamID).CurrentPrestige + TeamList.Item(SelectedTeamID).HistoricalPrestige >= 50 Then
                            CoachList.Item(League.CoachLoaded).ContractPerYear = Int(ValueTargetCoach * 1250 / 1000) * 1000 + Int((Int(Rnd() * 14000) - 3000) / 1000) * 1000
                        ElseIf TeamList.Item(SelectedTeamID).CurrentPrestige + TeamList.Item(SelectedTeamID).HistoricalPrestige >= 35 Then
                            CoachList.Item(League.CoachLoaded).ContractPerYear = Int(ValueTargetCoach * 800 / 1000) * 1000 + Int((Int(Rnd() * 10000) - 2000) / 1000) * 1000
                        ElseIf TeamList.Item(SelectedTeamID).CurrentPrestige + TeamList.Item(SelectedTeamID).HistoricalPrestige >= 20 Then
                            CoachList.Item(League.CoachLoaded).ContractPerYear = Int(ValueTargetCoach * 600 / 1000) * 1000 + Int((Int(Rnd() * 10000) - 2000) / 1000) * 1000
                        Else
                            CoachList.Item(League.CoachLoaded).ContractPerYear = Int(ValueTargetCoach * 400 / 1000) * 1000 + Int((Int(Rnd() * 10000) - 2000) / 1000) * 1000
                        End If
                        ' Contract length is 2 to 5 years, and FireRating resets to 10 on every
                        ' new hire.
                        CoachList.Item(League.CoachLoaded).ContractYears = Int(Rnd() * 4) + 2
                        CoachList.Item(League.CoachLoaded).FireRating = 10
                        CoachList.Item(League.CoachLoaded).Level = 1
                    ElseIf SelectedLevel = 2 Then
                        ' The 1st assistant rate is 500 per point at teams with prestige 80 or
                        ' more and 350 elsewhere. The 2nd and 3rd assistant rates below are 250
                        ' and 100, regardless of prestige.
                        If TeamList.Item(SelectedTeamID).CurrentPrestige + TeamList.Item(SelectedTeamID).HistoricalPrestige >= 80 Then
                            CoachList.Item(League.CoachLoaded).ContractPerYear = Int(ValueTargetCoach * 500 / 1000) * 1000 + Int((Int(Rnd() * 10000) - 2000) / 1000) * 1000
                        Else
                            CoachList.Item(League.CoachLoaded).ContractPerYear = Int(ValueTargetCoach * 350 / 1000) * 1000 + Int((Int(Rnd() * 6000) - 2000) / 1000) * 1000
                        End If
                        CoachList.Item(League.CoachLoaded).ContractYears = Int(Rnd() * 4) + 2
                        CoachList.Item(League.CoachLoaded).FireRating = 10
                        CoachList.Item(League.CoachLoaded).Level = 2
                    ElseIf SelectedLevel = 3 Then
                        CoachList.Item(League.CoachLoaded).ContractPerYear = Int(ValueTargetCoach * 250 / 1000) * 1000 + Int((Int(Rnd() * 10000) - 2000) / 1000) * 1000
                        CoachList.Item(League.CoachLoaded).ContractYears = Int(Rnd() * 4) + 2
                        CoachList.Item(League.CoachLoaded).FireRating = 10
                        CoachList.Item(League.CoachLoaded).Level = 3
                    ElseIf SelectedLevel = 4 Then
                        CoachList.Item(League.CoachLoaded).ContractPerYear = Int(ValueTargetCoach * 100 / 1000) * 1000 + Int((Int(Rnd() * 10000) - 2000) / 1000) * 1000
                        CoachList.Item(League.CoachLoaded).ContractYears = Int(Rnd() * 4) + 2
                        CoachList.Item(League.CoachLoaded).FireRating = 10
                        CoachList.Item(League.CoachLoaded).Level = 4
                    End If
                    ' Every old-team slot holding this coach is emptied. HumanOwned is then
                    ' recomputed and stays True only if another human remains on that staff.
                    If OldTeamID > 0 Then
                        For Y = 1 To 4
                            If TeamList.Item(OldTeamID).GetCoachID(Y) = League.CoachLoaded Then
                                TeamList.Item(OldTeamID).SetCoachID(0, Y)
                            End If
                        Next
                        TeamList.Item(OldTeamID).HumanOwned = False
                        For Y = 1 To 4
                            If TeamList.Item(OldTeamID).GetCoachID(Y) > 0 Then
                                If CoachList.Item(TeamList.Item(OldTeamID).GetCoachID(Y)).IsHuman = True Then
                                    TeamList.Item(OldTeamID).HumanOwned = True
                                End If
                            End If
                        Next
                    End If
                    ' The new team becomes human-owned because a human coach now sits on its
                    ' staff.
                    TeamList.Item(SelectedTeamID).HumanOwned = True
                Else
                    ' A rejected applicant keeps his current job and receives only a rejection
                    ' email.
                    FilePath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(League.CoachLoaded).GetFirstName & " " & CoachList.Item(League.CoachLoaded).GetLastName & ".coa"
                    dbCoach = DAODBEngine_definst.OpenDatabase(FilePath, True, False, ";pwd=DB_PASSWORD")
                    rstInbox = dbCoach.OpenRecordset("Emails")

                    rstInbox.AddNew()
                    rstInbox.Fields("From").Value = TeamList.Item(SelectedTeamID).GetSchoolName & " A.D."
                    rstInbox.Fields("Subject").Value = "Job Inquiry"
                    rstInbox.Fields("Message").Value = "Coach - thank you for inquiring about our coaching vacancy. At the current time we have some other candidates in mind but I thank you for your interest and good luck elsewhere."
                    rstInbox.Fields("Day").Value = 344
                    rstInbox.Fields("CoachID").Value = CoachList.Item(League.CoachLoaded).CoachID
                    rstInbox.Fields("ActionNeeded").Value = 0
                    rstInbox.Fields("ActionTaken").Value = 0
                    rstInbox.Fields("Read").Value = 0
                    rstInbox.Fields("Player").Value = 0
                    rstInbox.Fields("TeamID").Value = CoachList.Item(League.CoachLoaded).TeamID
                    rstInbox.Fields("Type").Value = "jobrejection"
                    rstInbox.Update(DAO.UpdateTypeEnum.dbUpdateRegular, False)
                    rstInbox.Close()
                    dbCoach.Close()

                    If CoachList.Item(League.CoachLoaded).CoachID = League.CoachLoaded Then
                        PlayNonLoopSound(True, "\audio\interface\email.wav")
                    End If
                End If
            End If
        Else
            ' Each coach is checked for an application file named from its CoachID in this save's
            ' Multiplayer folder; Dir returns an empty string when the file is missing. Each file
            ' found is read into the next AryTempCoaches entry, starting at index 1, and then
            ' deleted, so an application is processed only once.
            CoachCounter = 0
            For I = 1 To CoachList.Count
                CurrentCoachID = CStr(CoachList.Item(I).CoachID)
                FilePath = My.Application.Info.DirectoryPath & "\Multiplayer\" & League.GetSaveName & "\HeadCoach" & CurrentCoachID & ".hco"
                ThisFirstName = Dir(FilePath)
                If ThisFirstName <> "" Then
                    CoachCounter = CoachCounter + 1
                    FileOpen(1, FilePath, OpenMode.Binary, OpenAccess.Read)
                    FileGetObject(1, AryTempCoaches(CoachCounter))
                    FileClose(1)
                    Kill(FilePath)
                End If
            Next

            'process priority of coach applicants
            For I = 1 To CoachCounter - 1
                ' For every pair of applications to the same team, the applicant with the lower
                ' reputation has TeamID set to 0. On a tie, the earlier entry keeps the claim.
                ' Example: coaches with reputations 70 and 65 who both name team 12 leave only the
                ' 70 applicant active.
                If AryTempCoaches(I).TeamID > 0 Then
                    For Y = I + 1 To CoachCounter
                        If AryTempCoaches(Y).TeamID = AryTempCoaches(I).TeamID Then
                            If CoachList.Item(AryTempCoaches(Y).CoachID).CurrentRep + CoachList.Item(AryTempCoaches(Y).CoachID).HistoricalRep > CoachList.Item(AryTempCoaches(I).CoachID).CurrentRep + CoachList.Item(AryTempCoaches(I).CoachID).HistoricalRep Then
                                AryTempCoaches(I).TeamID = 0
                            Else
                                AryTempCoaches(Y).TeamID = 0
                            End If
                        End If
                    Next
                End If
            Next

            'process job applications
            For I = 1 To CoachCounter
                ' Each surviving application faces the same acceptance test as single-player, but
                ' without the assistant exception, and an accepted applicant is always placed in
                ' slot 1.
                If AryTempCoaches(I).TeamID > 0 Then
                    IsAccepted = True
                    If (CoachList.Item(AryTempCoaches(I).CoachID).CurrentRep + CoachList.Item(AryTempCoaches(I).CoachID).HistoricalRep >= TeamList.Item(AryTempCoaches(I).TeamID).CurrentPrestige + TeamList.Item(AryTempCoaches(I).TeamID).HistoricalPrestige - 10) Then
                        If TeamList.Item(AryTempCoaches(I).TeamID).Academics >= 10 Then
                            If CoachList.Item(AryTempCoaches(I).CoachID).Academics < 4 Then
                                IsAccepted = False
                            End If
                        ElseIf TeamList.Item(AryTempCoaches(I).TeamID).Academics >= 7 Then
                            If CoachList.Item(AryTempCoaches(I).CoachID).Academics < 3 Then
                                IsAccepted = False
                            End If
                        End If
                    Else
                        IsAccepted = False
                    End If

                    If IsAccepted = True Then
                        FilePath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(AryTempCoaches(I).CoachID).GetFirstName & " " & CoachList.Item(AryTempCoaches(I).CoachID).GetLastName & ".coa"
                        dbCoach = DAODBEngine_definst.OpenDatabase(FilePath, True, False, ";pwd=DB_PASSWORD")
                        rstInbox = dbCoach.OpenRecordset("Emails")

                        rstInbox.AddNew()
                        rstInbox.Fields("From").Value = TeamList.Item(AryTempCoaches(I).TeamID).GetSchoolName & " A.D."
                        rstInbox.Fields("Subject").Value = "Welcome Coach!"
                        rstInbox.Fields("Message").Value = "Coach - welcome to our school! We're very excited to have you on our staff and look forward to a great season!"
                        rstInbox.Fields("Day").Value = 344
                        rstInbox.Fields("CoachID").Value = CoachList.Item(AryTempCoaches(I).CoachID).CoachID
                        rstInbox.Fields("ActionNeeded").Value = 0
                        rstInbox.Fields("ActionTaken").Value = 0
                        rstInbox.Fields("Read").Value = 0
                        rstInbox.Fields("Player").Value = 0
                        rstInbox.Fields("TeamID").Value = CoachList.Item(AryTempCoaches(I).CoachID).TeamID
                        rstInbox.Fields("Type").Value = "jobaccept"
                        rstInbox.Update(DAO.UpdateTypeEnum.dbUpdateRegular, False)
                        rstInbox.Close()
                        dbCoach.Close()

                        ' Only the loaded coach's own success plays the sound and switches
                        ' TeamLoaded.
                        If AryTempCoaches(I).CoachID = League.CoachLoaded Then
                            PlayNonLoopSound(True, "\audio\interface\email.wav")
                            League.TeamLoaded = AryTempCoaches(I).TeamID
                        End If

                        OldTeamID = CoachList.Item(AryTempCoaches(I).CoachID).TeamID
                        CoachList.Item(AryTempCoaches(I).CoachID).TeamID = AryTempCoaches(I).TeamID
                        TeamList.Item(AryTempCoaches(I).TeamID).SetCoachID(AryTempCoaches(I).CoachID, 1)
                        ValueTargetCoach = CoachList.Item(AryTempCoaches(I).CoachID).GetOffSkill(1) + CoachList.Item(AryTempCoaches(I).CoachID).GetDefSkill(1) + CoachList.Item(AryTempCoaches(I).CoachID).GetRecruiting(1) + CoachList.Item(AryTempCoaches(I).CoachID).GetScouting(1) + CoachList.Item(AryTempCoaches(I).CoachID).GetDevPlayer(1)

                        If TeamList.Item(AryTempCoaches(I).TeamID).CurrentPrestige + TeamList.Item(AryTempCoaches(I).TeamID).HistoricalPrestige >= 80 Then
                            CoachList.Item(AryTempCoaches(I).CoachID).ContractPerYear = Int(ValueTargetCoach * 3375 / 1000) * 1000 + Int((Int(Rnd() * 50000) - 10000) / 1000) * 1000
                        ElseIf TeamList.Item(AryTempCoaches(I).TeamID).CurrentPrestige + TeamList.Item(AryTempCoaches(I).TeamID).HistoricalPrestige >= 70 Then
                            CoachList.Item(AryTempCoaches(I).CoachID).ContractPerYear = Int(ValueTargetCoach * 2500 / 1000) * 1000 + Int((Int(Rnd() * 30000) - 5000) / 1000) * 1000
                        ElseIf TeamList.Item(AryTempCoaches(I).TeamID).CurrentPrestige + TeamList.Item(AryTempCoaches(I).TeamID).HistoricalPrestige >= 60 Then
                            CoachList.Item(AryTempCoaches(I).CoachID).ContractPerYear = Int(ValueTargetCoach * 1900 / 1000) * 1000 + Int((Int(Rnd() * 17500) - 4000) / 1000) * 1000
                        ElseIf TeamList.Item(AryTempCoaches(I).TeamID).CurrentPrestige + TeamList.Item(AryTempCoaches(I).TeamID).HistoricalPrestige >= 50 Then
                            CoachList.Item(AryTempCoaches(I).CoachID).ContractPerYear = Int(ValueTargetCoach * 1250 / 1000) * 1000 + Int((Int(Rnd() * 14000) - 3000) / 1000) * 1000
                        ElseIf TeamList.Item(AryTempCoaches(I).TeamID).CurrentPrestige + TeamList.Item(AryTempCoaches(I).TeamID).HistoricalPrestige >= 35 Then
                            CoachList.Item(AryTempCoaches(I).CoachID).ContractPerYear = Int(ValueTargetCoach * 800 / 1000) * 1000 + Int((Int(Rnd() * 10000) - 2000) / 1000) * 1000
                        ElseIf TeamList.Item(AryTempCoaches(I).TeamID).CurrentPrestige + TeamList.Item(AryTempCoaches(I).TeamID).HistoricalPrestige >= 20 Then
                            CoachList.Item(AryTempCoaches(I).CoachID).ContractPerYear = Int(ValueTargetCoach * 600 / 1000) * 1000 + Int((Int(Rnd() * 10000) - 2000) / 1000) * 1000
                        Else
                            CoachList.Item(AryTempCoaches(I).CoachID).ContractPerYear = Int(ValueTargetCoach * 400 / 1000) * 1000 + Int((Int(Rnd() * 10000) - 2000) / 1000) * 1000
                        End If
                        CoachList.Item(AryTempCoaches(I).CoachID).ContractYears = Int(Rnd() * 4) + 2
                        CoachList.Item(AryTempCoaches(I).CoachID).FireRating = 10
                        CoachList.Item(AryTempCoaches(I).CoachID).Level = 1
                        ' Old-team cleanup and the HumanOwned recount work the same way as in the
                        ' single-player path.
                        If OldTeamID > 0 Then
                            For Y = 1 To 4
                                If TeamList.Item(OldTeamID).GetCoachID(Y) = AryTempCoaches(I).CoachID Then
                                    TeamList.Item(OldTeamID).SetCoachID(0, Y)
                                End If
                            Next
                            TeamList.Item(OldTeamID).HumanOwned = False
                            For Y = 1 To 4
                                If TeamList.Item(OldTeamID).GetCoachID(Y) > 0 Then
                                    If CoachList.Item(TeamList.Item(OldTeamID).GetCoachID(Y)).IsHuman = True Then
                                        TeamList.Item(OldTeamID).HumanOwned = True
                                    End If
                                End If
                            Next
                        End If
                        TeamList.Item(AryTempCoaches(I).TeamID).HumanOwned = True
                    Else
                        ' A losing or rejected multiplayer applicant keeps his job and is mailed a
                        ' rejection.
                        FilePath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(AryTempCoaches(I).CoachID).GetFirstName & " " & CoachList.Item(AryTempCoaches(I).CoachID).GetLastName & ".coa"
                        dbCoach = DAODBEngine_definst.OpenDatabase(FilePath, True, False, ";pwd=DB_PASSWORD")
                        rstInbox = dbCoach.OpenRecordset("Emails")

                        rstInbox.AddNew()
                        rstInbox.Fields("From").Value = TeamList.Item(AryTempCoaches(I).TeamID).GetSchoolName & " A.D."
                        rstInbox.Fields("Subject").Value = "Job Inquiry"
                        rstInbox.Fields("Message").Value = "Coach - thank you for inquiring about our coaching vacancy. At the current time we have some other candidates in mind but I thank you for your interest and good luck elsewhere."
                        rstInbox.Fields("Day").Value = 344
                        rstInbox.Fields("CoachID").Value = CoachList.Item(AryTempCoaches(I).CoachID).CoachID
                        rstInbox.Fields("ActionNeeded").Value = 0
                        rstInbox.Fields("ActionTaken").Value = 0
                        rstInbox.Fields("Read").Value = 0
                        rstInbox.Fields("Player").Value = 0
                        rstInbox.Fields("TeamID").Value = CoachList.Item(AryTempCoaches(I).CoachID).TeamID
                        rstInbox.Fields("Type").Value = "jobrejection"
                        rstInbox.Update(DAO.UpdateTypeEnum.dbUpdateRegular, False)
                        rstInbox.Close()
                        dbCoach.Close()

                        If AryTempCoaches(I).CoachID = League.CoachLoaded Then
                            PlayNonLoopSound(True, "\audio\interface\email.wav")
                        End If
                    End If
                End If
            Next
        End If

        ' Filling loop for vacant head coach seats. Each pass visits every team whose slot 1 is
        ' empty. With IsAccepted False, a roll from 1 to 100 must be 33 or less, so about a third
        ' of vacancies get a search, and the loop ends after that pass. With IsAccepted True, the
        ' roll is always 1 and passes repeat until no slot 1 is empty.
        FoundCandidate = False
        Do While FoundCandidate = False
            For I = 1 To TeamList.Count
                If TeamList.Item(I).GetCoachID(1) = 0 Then
                    If IsAccepted = False Then
                        RandomRoll = CShort(Int(100 * Rnd()) + 1)
                    Else
                        RandomRoll = 1
                    End If
                    If RandomRoll <= 33 Then
                        ' The baseline to beat is the 1st assistant's reputation plus 5, or else
                        ' the 2nd assistant's reputation. That assistant is also the default hire,
                        ' so he is promoted unless an outside coach beats the baseline. With
                        ' neither assistant present, the baseline is 0 and there is no default.
                        If TeamList.Item(I).GetCoachID(2) > 0 Then
                            HighPosition = CoachList.Item(TeamList.Item(I).GetCoachID(2)).CurrentRep + CoachList.Item(TeamList.Item(I).GetCoachID(2)).HistoricalRep + 5
                            HighCoach = TeamList.Item(I).GetCoachID(2)
                        ElseIf TeamList.Item(I).GetCoachID(3) > 0 Then
                            HighPosition = CoachList.Item(TeamList.Item(I).GetCoachID(3)).CurrentRep + CoachList.Item(TeamList.Item(I).GetCoachID(3)).HistoricalRep
                            HighCoach = TeamList.Item(I).GetCoachID(3)
                        Else
                            HighPosition = 0
                            HighCoach = 0
                        End If
                        ' The scan keeps the eligible coach with the highest reputation, because
                        ' HighPosition rises to each winner's value and only strictly higher
                        ' values replace it; ties keep the earlier coach. Eligible coaches are
                        ' computer controlled, not a protege, and either unemployed, on a contract
                        ' with two years or fewer left, or on a human-owned team.
                        For X = 1 To CoachList.Count
                            FoundCandidate = False
                            If CoachList.Item(X).IsHuman = False And CoachList.Item(X).IsProtege = False Then
                                If CoachList.Item(X).TeamID > 0 Then
                                    If CoachList.Item(X).ContractYears <= 2 Or TeamList.Item(CoachList.Item(X).TeamID).HumanOwned = True Then
                                        FoundCandidate = True
                                    End If
                                Else
                                    FoundCandidate = True
                                End If
                                If FoundCandidate = True Then
                                    ' A candidate must also have a reputation no more than 10
                                    ' above the team's prestige and an Ambition of at least 3.
                                    ' Example: for a prestige 55 team, a coach with reputation 66
                                    ' is too strong, while one at 60 can be taken.
                                    If (CoachList.Item(X).CurrentRep + CoachList.Item(X).HistoricalRep > HighPosition And (CoachList.Item(X).CurrentRep + CoachList.Item(X).HistoricalRep <= TeamList.Item(I).CurrentPrestige + TeamList.Item(I).HistoricalPrestige + 10) And CoachList.Item(X).Ambition >= 3) Then
                                        ' A sitting head coach moves only to a team whose prestige
                                        ' is more than 10 points above his current team's.
                                        ' Assistants and unemployed coaches have no such limit.
                                        If CoachList.Item(X).Level = 1 Then
                                            If CoachList.Item(X).TeamID > 0 Then
                                                If TeamList.Item(I).CurrentPrestige + TeamList.Item(I).HistoricalPrestige > TeamList.Item(CoachList.Item(X).TeamID).CurrentPrestige + TeamList.Item(CoachList.Item(X).TeamID).HistoricalPrestige + 10 Then
                                                    HighPosition = CoachList.Item(X).CurrentRep + CoachList.Item(X).HistoricalRep
                                                    HighCoach = CoachList.Item(X).CoachID
                                                End If
                                            Else
                                                HighPosition = CoachList.Item(X).CurrentRep + CoachList.Item(X).HistoricalRep
                                                HighCoach = CoachList.Item(X).CoachID
                                            End If
                                        Else
                                            HighPosition = CoachList.Item(X).CurrentRep + CoachList.Item(X).HistoricalRep
                                            HighCoach = CoachList.Item(X).CoachID
                                        End If
                                    End If
                                End If
                            End If
                        Next X
                        If HighCoach > 0 Then
                            ' OldTeamID is saved before TeamID changes so the hire's former staff
                            ' slot can be cleared below. The new team becomes computer owned.
                            OldTeamID = CoachList.Item(HighCoach).TeamID
                            CoachList.Item(HighCoach).TeamID = TeamList.Item(I).TeamID
                            TeamList.Item(I).SetCoachID(HighCoach, 1)
                            TeamList.Item(I).HumanOwned = False
                            ' If the hire has a mentor, the mentor (matched by UniqueCID) records
                            ' the hire in the first empty slot of its 100 protege slots. Setting X
                            ' to 100 and Y to Count makes each For loop end after its match.
                            If CoachList.Item(HighCoach).Mentor > 0 Then
                                For Y = 1 To CoachList.Count
                                    If CoachList.Item(Y).UniqueCID = CoachList.Item(HighCoach).Mentor Then
                                        For X = 1 To 100
                                            If CoachList.Item(Y).GetProteges(X) = 0 Then
                                                CoachList.Item(Y).SetProteges(CoachList.Item(HighCoach).UniqueCID, X)
                                                X = 100
                                            End If
                                        Next
                                        Y = CoachList.Count
                                    End If
                                Next Y
                            End If
                            ValueTargetCoach = CoachList.Item(HighCoach).GetOffSkill(1) + CoachList.Item(HighCoach).GetDefSkill(1) + CoachList.Item(HighCoach).GetRecruiting(1) + CoachList.Item(HighCoach).GetScouting(1) + CoachList.Item(HighCoach).GetDevPlayer(1)

                            If TeamList.Item(I).CurrentPrestige + TeamList.Item(I).HistoricalPrestige >= 80 Then
                                CoachList.Item(HighCoach).ContractPerYear = Int(ValueTargetCoach * 3375 / 1000) * 1000 + Int((Int(Rnd() * 50000) - 10000) / 1000) * 1000
                            ElseIf TeamList.Item(I).CurrentPrestige + TeamList.Item(I).HistoricalPrestige >= 70 Then
                                CoachList.Item(HighCoach).ContractPerYear = Int(ValueTargetCoach * 2500 / 1000) * 1000 + Int((Int(Rnd() * 30000) - 5000) / 1000) * 1000
                            ElseIf TeamList.Item(I).CurrentPrestige + TeamList.Item(I).HistoricalPrestige >= 60 Then
                                CoachList.Item(HighCoach).ContractPerYear = Int(ValueTargetCoach * 1900 / 1000) * 1000 + Int((Int(Rnd() * 17500) - 4000) / 1000) * 1000
                            ElseIf TeamList.Item(I).CurrentPrestige + TeamList.Item(I).HistoricalPrestige >= 50 Then
                                CoachList.Item(HighCoach).ContractPerYear = Int(ValueTargetCoach * 1250 / 1000) * 1000 + Int((Int(Rnd() * 14000) - 3000) / 1000) * 1000
                            ElseIf TeamList.Item(I).CurrentPrestige + TeamList.Item(I).HistoricalPrestige >= 35 Then
                                CoachList.Item(HighCoach).ContractPerYear = Int(ValueTargetCoach * 800 / 1000) * 1000 + Int((Int(Rnd() * 10000) - 2000) / 1000) * 1000
                            ElseIf TeamList.Item(I).CurrentPrestige + TeamList.Item(I).HistoricalPrestige >= 20 Then
                                CoachList.Item(HighCoach).ContractPerYear = Int(ValueTargetCoach * 600 / 1000) * 1000 + Int((Int(Rnd() * 10000) - 2000) / 1000) * 1000
                            Else
                                CoachList.Item(HighCoach).ContractPerYear = Int(ValueTargetCoach * 400 / 1000) * 1000 + Int((Int(Rnd() * 10000) - 2000) / 1000) * 1000
                            End If
                            ' Head coaches hired here get 3 to 6 years, one year more than
                            ' applicants hired above.
                            CoachList.Item(HighCoach).ContractYears = Int(Rnd() * 4) + 3
                            CoachList.Item(HighCoach).FireRating = 10
                            CoachList.Item(HighCoach).Level = 1
                            ' When the hire was promoted from this same team, only assistant slots
                            ' 2 to 4 are cleared, because slot 1 now holds him. When he came from
                            ' another team, all four slots there are cleared.
                            If OldTeamID > 0 Then
                                If OldTeamID = TeamList.Item(I).TeamID Then
                                    For X = 2 To 4
                                        If TeamList.Item(OldTeamID).GetCoachID(X) = HighCoach Then
                                            TeamList.Item(OldTeamID).SetCoachID(0, X)
                                        End If
                                    Next
                                Else
                                    For X = 1 To 4
                                        If TeamList.Item(OldTeamID).GetCoachID(X) = HighCoach Then
                                            TeamList.Item(OldTeamID).SetCoachID(0, X)
                                        End If
                                    Next
                                End If
                                ' If the hire left a human-owned team whose head coach is human,
                                ' that coach is told by email that his assistant has left.
                                If TeamList.Item(OldTeamID).HumanOwned = True And TeamList.Item(OldTeamID).GetCoachID(1) > 0 Then
                                    If CoachList.Item(TeamList.Item(OldTeamID).GetCoachID(1)).IsHuman = True Then
                                        FilePath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(OldTeamID).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(OldTeamID).GetCoachID(1)).GetLastName & ".coa"
                                        dbCoach = DAODBEngine_definst.OpenDatabase(FilePath, True, False, ";pwd=DB_PASSWORD")
                                        rstInbox = dbCoach.OpenRecordset("Emails")

                                        rstInbox.AddNew()
                                        rstInbox.Fields("From").Value = CoachList.Item(HighCoach).GetFirstName & " " & CoachList.Item(HighCoach).GetLastName
                                        rstInbox.Fields("Subject").Value = "Job Offer"
                                        rstInbox.Fields("Message").Value = "Coach - thank you for the time I have spent as a member of your staff. I've been offered the head coaching position at " & TeamList.Item(I).GetSchoolName & " and have decided to accept it. Thanks again, Coach and good luck next season."
                                        rstInbox.Fields("Day").Value = 344
                                        rstInbox.Fields("CoachID").Value = CoachList.Item(TeamList.Item(OldTeamID).GetCoachID(1)).CoachID
                                        rstInbox.Fields("ActionNeeded").Value = 0
                                        rstInbox.Fields("ActionTaken").Value = 0
                                        rstInbox.Fields("Read").Value = 0
                                        rstInbox.Fields("Player").Value = 0
                                        rstInbox.Fields("TeamID").Value = CoachList.Item(TeamList.Item(OldTeamID).GetCoachID(1)).TeamID
                                        rstInbox.Fields("Type").Value = "asstleave"
                                        rstInbox.Update(DAO.UpdateTypeEnum.dbUpdateRegular, False)
                                        rstInbox.Close()
                                        dbCoach.Close()
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Next

            ' Without an accepted application, the loop stops after one pass. Otherwise it repeats
            ' while any team still has an empty head coach slot.
            If IsAccepted = False Then
                FoundCandidate = True
            Else
                FoundCandidate = True
                For I = 1 To TeamList.Count
                    If TeamList.Item(I).GetCoachID(1) = 0 Then
                        FoundCandidate = False
                        PSDoevents()
                    End If
                Next
            End If
        Loop
    End Sub
    ''' <summary>
    ''' Entering a data cell (row index above -1, so not the header) selects that row's hidden team
    ''' ID and level and refreshes the team panel. The values are read from the grid row itself, so
    ''' they stay correct after the list is sorted.
    ''' </summary>
    Private Sub JobGrid_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles JobGrid.CellEnter
        If e.RowIndex > -1 Then
            SelectedTeamID = JobGrid.Item(2, e.RowIndex).Value
            SelectedLevel = JobGrid.Item(3, e.RowIndex).Value
            DisplayTeam()
        End If
    End Sub
    ''' <summary>
    ''' Fills the info panel for SelectedTeamID, or blanks every field when nothing is selected.
    ''' </summary>
    Private Sub DisplayTeam()
        Dim PrestigeValue As Short

        If SelectedTeamID > 0 Then
            With TeamList.Item(SelectedTeamID)
                ' The previous logo is disposed before it is replaced, because an Image loaded
                ' with Image.FromFile keeps its file locked until disposed.
                If imgTeamLogo.Image IsNot Nothing Then
                    imgTeamLogo.Image.Dispose()
                End If
                If fileExists(League.GetLogoPath & .GetLogoPath) Then
                    imgTeamLogo.Image = Image.FromFile(League.GetLogoPath & .GetLogoPath)
                Else
                    imgTeamLogo.Image = Nothing
                End If
                labTeamName.Text = .GetSchoolName & " " & .GetMascotName & " "
                labTeamName.BackColor = ColorTranslator.FromOle(.PrimeColor)
                labRecord.Text = .Wins & "-" & .Losses
                labConfRecord.Text = .ConfWins & "-" & .ConfLosses
                ' Prestige is current plus historical, shown out of 100, and sets the visible
                ' width of the star strip in steps of 10. Example: prestige 74 falls in the 70
                ' band and shows 55 pixels; anything under 10 shows 7.
                labPrestige.Text = CShort(.CurrentPrestige + .HistoricalPrestige) & " / 100"
                PrestigeValue = .CurrentPrestige + .HistoricalPrestige
                If PrestigeValue >= 90 Then
                    imgStar.Width = 69
                ElseIf PrestigeValue >= 80 Then
                    imgStar.Width = 63
                ElseIf PrestigeValue >= 70 Then
                    imgStar.Width = 55
                ElseIf PrestigeValue >= 60 Then
                    imgStar.Width = 49
                ElseIf PrestigeValue >= 50 Then
                    imgStar.Width = 41
                ElseIf PrestigeValue >= 40 Then
                    imgStar.Width = 35
                ElseIf PrestigeValue >= 30 Then
                    imgStar.Width = 27
                ElseIf PrestigeValue >= 20 Then
                    imgStar.Width = 21
                ElseIf PrestigeValue >= 10 Then
                    imgStar.Width = 13
                Else
                    imgStar.Width = 7
                End If
                labLocation.Text = .GetCityName & ", " & .GetState
                labFacilities.Text = ConvertToLetter(.Facilities)
                labAcademics.Text = ConvertToLetter(.Academics)
            End With
        Else
            imgTeamLogo.Image = Nothing
            labTeamName.Text = " "
            labTeamName.BackColor = Color.Transparent
            labRecord.Text = " "
            labConfRecord.Text = " "
            imgStar.Width = 0
            labPrestige.Text = " "
            labLocation.Text = " "
            labAcademics.Text = " "
            labFacilities.Text = " "
        End If
    End Sub

    ''' <summary>
    ''' Toggling the head coach filter rebuilds the list from scratch. SelectedTeamID is not cleared
    ''' here, so the previously chosen team stays selected even if its row is now hidden.
    ''' </summary>
    Private Sub chkHCOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHCOnly.CheckedChanged
        DisplayJobBoard()
    End Sub
End Class
