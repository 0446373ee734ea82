Imports DAO
Imports System.Runtime.InteropServices.Marshal

Partial Public Class frmDaySchedule
    Inherits LoadOnceForm

    Dim WeekSelected As Short
    Dim CustomTourney As Boolean
    Dim RunFromBeginning As Boolean
    Dim labPoints() As System.Windows.Forms.Label
    Dim labRebounds() As System.Windows.Forms.Label
    Dim labAssists() As System.Windows.Forms.Label
    Dim labBlocks() As System.Windows.Forms.Label
    Dim labSteals() As System.Windows.Forms.Label

    Private Sub SimNextDay()

        'This is the sub module used to process games while simming through
        'days
        Dim i As Short

        Dim SimConfStatus As CSchedule = New CSchedule 'class module for grabbing AI coach game outcomes

        'see if games have been played for this day
        Dim selGames As Boolean
        selGames = True
        PSDoevents()
        ' A game counts as unplayed while its VisitorScore is 0. The day is processed only when
        ' every game on iGameDay_Counter has a nonzero visitor score. A day with no games passes this
        ' check.
        For i = 1 To ScheduleList(iGameDay_Counter).Count
            If ScheduleList(iGameDay_Counter).Item(i).VisitorScore = 0 Then
                selGames = False
            End If
        Next i

        If selGames = True Then
            'update the topbar to make sure all is up to date
            frmTopBar.UpdateTeam()

            'update the bottom widget:
            If frmWidgetBottom.Visible = True Then
                frmWidgetBottom.UpdateBottomWidget()
            End If


            ' see if this will be the last day of days to sim
            DaysToSim = DaysToSim - 1

            'Determine if any other teams are in this schedule
            'and update their depth chart
            C0AA1()

            For i = 1 To 21
                ' The weekly step (awards, practice, recruiting) runs when iGameDay_Counter is a multiple of 7.
                ' For example, days 7, 14 and 147 run it, and day 154 does not.
                If iGameDay_Counter = i * 7 Then
                    bfa()
                End If
            Next i

            'set label visibility
            labNewInjury.Visible = False


            'check to see if the days to sim will automagically stop (due to an injury to our players)
            Dim i2 As Short
            If chkInjuryStop.CheckState = CheckState.Checked Then
                For i = 1 To TeamList.Count
                    If TeamList.Item(i).HumanOwned = True Then
                        For i2 = 1 To TeamList.Item(i).NumPlayers
                            ' Only injuries dated today and longer than 7 stop the sim. An injury
                            ' of 7 or less never stops it.
                            If PlayerList.Item(TeamList.Item(i).GetCurrentPlayers(i2)).DayInjured = League.GameDate And PlayerList.Item(TeamList.Item(i).GetCurrentPlayers(i2)).TimeInjured > 7 Then
                                DaysToSim = 0
                                labNewInjury.Visible = True
                            End If
                        Next i2
                    End If
                Next i
            End If

            Dim tstPath As String
            tstPath = ""

            'check to see if the days to sim will automagically stop (due to a warning email)

            Dim db As Database
            Dim rs As Recordset
            If chkEmailStop.CheckState = CheckState.Checked Then
                For i = 1 To TeamList.Count
                    ' The save file is found by the first coach's first and last name joined with
                    ' a space. A change to either name points this at a different file.
                    If TeamList.Item(i).HumanOwned And CoachList.Item(TeamList.Item(i).GetCoachID(1)).IsHuman = True Then
                        'open up the email section of the database
                        tstPath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(i).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(i).GetCoachID(1)).GetLastName & ".coa"
                        ' The lock limit is set before every open, so each email write below gets
                        ' the same limit.
                        DAODBEngine_definst.SetOption(SetOptionEnum.dbMaxLocksPerFile, 15000)
                        ' The database is opened exclusive and read-write, so it is closed again
                        ' before the next team's file is opened.
                        db = DAODBEngine_definst.OpenDatabase(tstPath, True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
                        rs = db.OpenRecordset("Emails")

                        While rs.EOF = False
                            If rs.Fields("TeamID").Value = TeamList.Item(i).TeamID Then
                                ' An unanswered action email dated today stops the sim. Older
                                ' unanswered ones are marked as taken and never stop it.
                                If rs.Fields("ActionNeeded").Value = 1 And rs.Fields("ActionTaken").Value = 0 And rs.Fields("Day").Value = League.GameDate Then
                                    DaysToSim = 0
                                ElseIf rs.Fields("ActionNeeded").Value = 1 And rs.Fields("ActionTaken").Value = 0 And rs.Fields("Day").Value < League.GameDate Then
                                    rs.Edit()
                                    'set the ID to needsnoticed values
                                    rs.Fields("ActionTaken").Value = 1
                                    rs.Update()

                                End If
                            End If
                            rs.MoveNext()
                        End While

                        rs.Close()
                        ReleaseComObject(rs)
                        db.Close()
                        ReleaseComObject(db)
                    End If
                Next i
            End If

            ' Recruit qualification is set on day 77. (The NIT preliminaries and the date
            ' rollover called here were defined nowhere in this program.)
            If iGameDay_Counter = 77 Then
                For i = 1 To RecruitList.Count()
                    ' Only first-year recruits (Year 0) with an SAT under 800 are unqualified.
                    ' Every recruit with another Year is marked qualified whatever the score.
                    If RecruitList.Item(i).SAT < 800 And RecruitList.Item(i).Year = 0 Then
                        RecruitList.Item(i).Qualified = False
                    Else
                        RecruitList.Item(i).Qualified = True
                    End If
                Next i
            End If

            'update all coaches except for our current one
            For i = 1 To TeamList.Count
                ' Rosters are rebuilt for computer teams, for every team when AutoDepth is on, and
                ' for human-owned teams whose first coach is not human.
                If TeamList.Item(i).HumanOwned = False Or League.AutoDepth = True Or CoachList.Item(TeamList.Item(i).GetCoachID(1)).IsHuman = False Then
                    SetupRosterFromSchedule(TeamList.Item(i).TeamID)
                End If
            Next i

            'Advance the date by 1 day
            'but only on non-tourney dates
            If League.GameDate <> 316 Then
                ' Every date check after this point reads League.GameDate after it has moved on.
                ' The checks above use iGameDay_Counter, which was fixed before the advance.
                AdvanceDate(1)
            Else
                'if we are about to advance from date 316
                'send all coaches the message that the selection show
                'is ready, and then initialize the post season schedules

                If CustomTourney = False And League.IsMPLeague = False Then
                    ' On day 316 the date is not advanced on this call. Outside custom tourneys
                    ' and MP leagues, the sim stops and each human coach gets the selection show
                    ' email. Otherwise the post-season schedules are built directly.
                    DaysToSim = 0

                    'send out the emails
                    For i = 1 To CoachList.Count
                        If CoachList.Item(i).IsHuman = True Then
                            tstPath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(i).GetFirstName & " " & CoachList.Item(i).GetLastName & ".coa"
                            DAODBEngine_definst.SetOption(SetOptionEnum.dbMaxLocksPerFile, 15000)
                            db = DAODBEngine_definst.OpenDatabase(tstPath, True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
                            rs = db.OpenRecordset("Emails")

                            rs.AddNew()
                            rs.Fields("From").Value = "Athletic Director"
                            rs.Fields("Subject").Value = "Selection Show"
                            rs.Fields("Message").Value = "Coach - its time for the moment each coach waits for all season long. The pairings for the championship tournament are ready to be announced. You can watch them announced live by clicking the 'selection show' button or choose to simply have them processed by clicking the advance button."
                            rs.Fields("Day").Value = 316
                            rs.Fields("CoachID").Value = CoachList.Item(i).CoachID
                            rs.Fields("ActionNeeded").Value = 0
                            rs.Fields("ActionTaken").Value = 0
                            rs.Fields("Read").Value = 0
                            rs.Fields("Player").Value = 0
                            rs.Fields("Type").Value = "selectionshow"
                            rs.Fields("TeamID").Value = CoachList.Item(i).TeamID
                            rs.Update() 'force the writing of the database

                            rs.Close()
                            db.Close()

                            If CoachList.Item(i).CoachID = League.CoachLoaded Then
                                PlayNonLoopSound(True, "\audio\interface\email.wav")
                            End If
                        End If
                    Next i
                Else
                    ' With a custom tourney or an MP league, no selection show email is sent and
                    ' the sim is not stopped here.
                    SimConfStatus.InitializePostSeasonSchedules()
                End If

            End If

            'SETUP EACH PINKUS DATE
            g_iProgress = 1
            If League.GameDate <= 239 Then
                g_iProgress = 0
                GetWinners()
            ElseIf League.GameDate = 274 Then
                g_iProgress = 0
                bfb()
            ElseIf League.GameDate = 302 Then
                g_iProgress = 0
                bfd()
            ElseIf League.GameDate >= 306 And League.GameDate <= 316 Then
                g_iProgress = 0
                DC_Start()
            ElseIf League.GameDate >= 318 And League.GameDate <= 338 Then
                g_iProgress = 0
                NextDayF()
            ElseIf League.GameDate = 339 Then
                For i = 1 To CoachList.Count
                    If CoachList.Item(i).IsHuman = True Then
                        tstPath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(i).GetFirstName & " " & CoachList.Item(i).GetLastName & ".coa"
                        DAODBEngine_definst.SetOption(SetOptionEnum.dbMaxLocksPerFile, 15000)
                        db = DAODBEngine_definst.OpenDatabase(tstPath, True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
                        rs = db.OpenRecordset("Emails")

                        rs.AddNew()
                        rs.Fields("From").Value = "Athletic Director"
                        rs.Fields("Subject").Value = "Association Award Winners Announced!"
                        rs.Fields("Message").Value = "Coach - the season is now complete and the award winners for this season have been chosen. To see the winners click the 'view awards' button. After you view the awards you will proceed to the offseason."
                        rs.Fields("Day").Value = 339
                        rs.Fields("CoachID").Value = CoachList.Item(i).CoachID
                        rs.Fields("ActionNeeded").Value = 0
                        rs.Fields("ActionTaken").Value = 0
                        rs.Fields("Read").Value = 0
                        rs.Fields("Player").Value = 0
                        rs.Fields("Type").Value = "awardsrun"
                        rs.Fields("TeamID").Value = CoachList.Item(i).TeamID
                        rs.Update() 'force the writing of the database

                        rs.Close()
                        db.Close()

                        If CoachList.Item(i).CoachID = League.CoachLoaded Then
                            PlayNonLoopSound(True, "\audio\interface\email.wav")
                        End If
                    End If
                Next i

                'send the commish a congrats too
                tstPath = My.Application.Info.DirectoryPath & "\saves\commish.coa"
                DAODBEngine_definst.SetOption(SetOptionEnum.dbMaxLocksPerFile, 15000)
                db = DAODBEngine_definst.OpenDatabase(tstPath, True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
                rs = db.OpenRecordset("Emails")

                rs.AddNew()
                rs.Fields("From").Value = "DDS:CB2 Developer"
                rs.Fields("Subject").Value = "Association Award Winners Announced!"
                rs.Fields("Message").Value = "Mr. Commissioner, please click the 'view awards' button to see the award winners and to proceed to the offseason."
                rs.Fields("Day").Value = 339
                ' The commissioner's email uses CoachID 0 and sets no TeamID. It is written to its
                ' own save file.
                rs.Fields("CoachID").Value = 0
                rs.Fields("ActionNeeded").Value = 0
                rs.Fields("ActionTaken").Value = 0
                rs.Fields("Read").Value = 0
                rs.Fields("Player").Value = 0
                rs.Fields("Type").Value = "awardsrun"
                rs.Update() 'force the writing of the database

                rs.Close()
                db.Close()

            End If

            ' Spins until g_iProgress becomes nonzero. It is set to 0 only for the dates that open
            ' a window just above; for every other date it stays 1, so the loop is skipped. Each
            ' of those windows must set it back to nonzero, or this loop never ends.
            Do While g_iProgress = 0
                PSDoevents()
            Loop

            ' The date display only updates for dates from 197 through 339.
            If League.GameDate >= 197 And (League.GameDate <= 339) Then 'May 4th to Jan 1st
                ShowDate()
            End If

            'decide whether or not to stay in simming through mode
            Dim SimThroughStatus As Boolean
            ' When the days run out, the controls are re-enabled and the sim panel is hidden.
            ' Otherwise only the day view is refreshed and simming goes on.
            If DaysToSim <= 0 Then
                SimThroughStatus = True
                ' SetupDay below refills the days-to-sim list, whose first choice sets DaysToSim
                ' again for the next run: the stop flag ends this one.
                bdz = True
                frmPowerBar.Timer1.Enabled = True
                butNext.Enabled = True
                butPrev.Enabled = True
                butShowGames.Enabled = True
                butShowTourneys.Enabled = True
                cmbPickDay.Enabled = True
                cmbDaysToSim.Enabled = True
                RunFromBeginning = True
            Else
                SimThroughStatus = False
            End If

            'decide what to show
            If SimThroughStatus = True Then

                fraSimming1.Visible = False
                imgProgressBar.Visible = False
                butStopSim.Visible = False

                WeekSelected = 0
                SetupDay()

                'update the pick day combo to say todays date is selected
                cmbPickDay.SelectedIndex = iGameDay_Counter - 1

                ' The daily games are listed only on the final date, 339.
                If League.GameDate = 339 Then
                    DisplayDaysGames()
                End If
            Else
                SetupDay()
            End If

        Else
            ' If any game on the selected day is still unplayed, nothing is processed and the next
            ' run starts over.
            RunFromBeginning = True
        End If   'selGames
    End Sub

    'option to setup by different coaches
    Private Sub SetupRosterFromSchedule(ByRef lngCoachPick As Short)

        'See if the team was included in this day's games
        'if it was call the procedure to do the rosters
        Dim lngCounter As Short
        Dim booModified As Boolean

        Dim clsRoster As CRosterSetup = New CRosterSetup 'class module for handling roster setup

        booModified = False

        'See if the team played a non tourney game
        If League.GameDate < 338 Then
            ' The schedule index is GameDate minus 196. GameDate 197 reads ScheduleList(1), and
            ' GameDate 337, the last date checked, reads ScheduleList(141).
            For lngCounter = 1 To ScheduleList(League.GameDate - 196).Count
                If ScheduleList(League.GameDate - 196).Item(lngCounter).Home = lngCoachPick Or ScheduleList(League.GameDate - 196).Item(lngCounter).Visitor = lngCoachPick Then
                    booModified = True
                End If
            Next lngCounter
        End If

        If booModified = True Then
            ' The roster is set up only for teams that appear as home or visitor in that day's
            ' schedule.
            clsRoster.Initialize(lngCoachPick, False)
        End If
    End Sub


    ''' <summary>
    ''' Builds the day's top 10 scorers and top 5 in rebounds, assists, blocks and steals for
    ''' iGameDay_Counter. Every array is used from index 1, and index 0 is never read.
    ''' </summary>
    Private Sub ShowDailySchedule()
        'This sub module shows the daily schedule result.

        Dim TopPoints(10) As Short
        Dim TopRebounds(5) As Short
        Dim TopAssists(5) As Short
        Dim TopBlocks(5) As Short
        Dim TopSteals(5) As Short
        Dim PointsLeaderID(10) As Short
        Dim ReboundsLeaderID(5) As Short
        Dim AssistsLeaderID(5) As Short
        Dim BlocksLeaderID(5) As Short
        Dim StealsLeaderID(5) As Short
        Dim PointsTeamLeaderID(10) As Short
        Dim ReboundsTeamLeaderID(5) As Short
        Dim AssistsTeamLeaderID(5) As Short
        Dim BlocksTeamLeaderID(5) As Short
        Dim StealsTeamLeaderID(5) As Short
        Dim i As Short
        Dim j As Short
        Dim intCount As Short
        Dim intInsert As Short

        'initialize variables
        For i = 1 To 10
            TopPoints(i) = 0
            PointsLeaderID(i) = 0
            PointsTeamLeaderID(i) = 0
            labPoints(i).Visible = False
        Next i
        For i = 1 To 5
            TopRebounds(i) = 0
            TopAssists(i) = 0
            TopBlocks(i) = 0
            TopSteals(i) = 0
            ReboundsLeaderID(i) = 0
            AssistsLeaderID(i) = 0
            BlocksLeaderID(i) = 0
            StealsLeaderID(i) = 0
            ReboundsTeamLeaderID(i) = 0
            AssistsTeamLeaderID(i) = 0
            BlocksTeamLeaderID(i) = 0
            StealsTeamLeaderID(i) = 0
            labRebounds(i).Visible = False
            labAssists(i).Visible = False
            labBlocks(i).Visible = False
            labSteals(i).Visible = False
        Next i

        'Loop through the players
        Dim tstPlayerStats As clsPlayerGameStats 'class module of all of a players game stats
        ' Leaders are gathered only for days 1 through 142. Outside that range all labels stay
        ' hidden.
        If iGameDay_Counter >= 1 And iGameDay_Counter <= 142 Then
            For i = 1 To PlayerList.Count
                tstPlayerStats = PlayerList.Item(i).clsGameStatsList

                'Add the current days overall stats to the overall players
                'stats
                For j = 1 To tstPlayerStats.Count
                    If tstPlayerStats.Item(j).GameDate = iGameDay_Counter Then
                        'If this player leads the league in points
                        If tstPlayerStats.Item(j).Points > TopPoints(10) Then

                            'Then find where to put the players information
                            'at
                            For intCount = 1 To 10
                                ' This finds the first slot the new value strictly beats, so on a
                                ' tie the earlier player keeps the higher place.
                                If tstPlayerStats.Item(j).Points > TopPoints(intCount) Then

                                    'Then move all the other players down one
                                    For intInsert = 10 To intCount + 1 Step -1
                                        TopPoints(intInsert) = TopPoints(intInsert - 1)
                                        PointsLeaderID(intInsert) = PointsLeaderID(intInsert - 1)
                                        PointsTeamLeaderID(intInsert) = PointsTeamLeaderID(intInsert - 1)
                                    Next intInsert

                                    'insert the new player into his place
                                    TopPoints(intCount) = tstPlayerStats.Item(j).Points
                                    ' The leader ID is the player's index in PlayerList. The team
                                    ' comes from that game's stat line.
                                    PointsLeaderID(intCount) = i
                                    PointsTeamLeaderID(intCount) = tstPlayerStats.Item(j).TeamID

                                    'Exit the loop
                                    intCount = 10
                                End If
                            Next intCount
                        End If

                        'if this player leads the " rebounds"
                        If (tstPlayerStats.Item(j).ORebs + tstPlayerStats.Item(j).DRebs) > TopRebounds(5) Then

                            'Then find where to put the players information
                            'at
                            For intCount = 1 To 5
                                If (tstPlayerStats.Item(j).ORebs + tstPlayerStats.Item(j).DRebs) > TopRebounds(intCount) Then

                                    'Then move the  other players down one
                                    For intInsert = 5 To intCount + 1 Step -1
                                        TopRebounds(intInsert) = TopRebounds(intInsert - 1)
                                        ReboundsLeaderID(intInsert) = ReboundsLeaderID(intInsert - 1)
                                        ReboundsTeamLeaderID(intInsert) = ReboundsTeamLeaderID(intInsert - 1)
                                    Next intInsert

                                    'insert the new player into his place
                                    TopRebounds(intCount) = tstPlayerStats.Item(j).ORebs + tstPlayerStats.Item(j).DRebs
                                    ReboundsLeaderID(intCount) = i
                                    ReboundsTeamLeaderID(intCount) = tstPlayerStats.Item(j).TeamID

                                    'Exit the loop
                                    intCount = 5
                                End If
                            Next intCount
                        End If

                        'if this player leads the " assists"
                        If tstPlayerStats.Item(j).Assists > TopAssists(5) Then

                            'Then find where to put the players information
                            'at
                            For intCount = 1 To 5
                                If tstPlayerStats.Item(j).Assists > TopAssists(intCount) Then

                                    'Then move the  other players down one
                                    For intInsert = 5 To intCount + 1 Step -1
                                        TopAssists(intInsert) = TopAssists(intInsert - 1)
                                        AssistsLeaderID(intInsert) = AssistsLeaderID(intInsert - 1)
                                        AssistsTeamLeaderID(intInsert) = AssistsTeamLeaderID(intInsert - 1)
                                    Next intInsert

                                    'insert the new player into his place
                                    TopAssists(intCount) = tstPlayerStats.Item(j).Assists
                                    AssistsLeaderID(intCount) = i
                                    AssistsTeamLeaderID(intCount) = tstPlayerStats.Item(j).TeamID

                                    'Exit the upper loop
                                    intCount = 5
                                End If
                            Next intCount
                        End If

                        'if this player leads the " blocks"
                        If tstPlayerStats.Item(j).Blocks > TopBlocks(5) Then

                            'Then find where to put the players information
                            'at
                            For intCount = 1 To 5
                                If tstPlayerStats.Item(j).Blocks > TopBlocks(intCount) Then

                                    'Then move the  other players down one
                                    For intInsert = 5 To intCount + 1 Step -1
                                        TopBlocks(intInsert) = TopBlocks(intInsert - 1)
                                        BlocksLeaderID(intInsert) = BlocksLeaderID(intInsert - 1)
                                        BlocksTeamLeaderID(intInsert) = BlocksTeamLeaderID(intInsert - 1)
                                    Next intInsert

                                    'insert the new player into his place
                                    TopBlocks(intCount) = tstPlayerStats.Item(j).Blocks
                                    BlocksLeaderID(intCount) = i
                                    BlocksTeamLeaderID(intCount) = tstPlayerStats.Item(j).TeamID

                                    'Exit the loop
                                    intCount = 5
                                End If
                            Next intCount
                        End If

                        'if this player leads the " steals"
                        If tstPlayerStats.Item(j).Steals > TopSteals(5) Then

                            'Then find where to put the players information
                            'at
                            For intCount = 1 To 5
                                If tstPlayerStats.Item(j).Steals > TopSteals(intCount) Then

                                    'Then move the  other players down one
                                    For intInsert = 5 To intCount + 1 Step -1
                                        TopSteals(intInsert) = TopSteals(intInsert - 1)
                                        StealsLeaderID(intInsert) = StealsLeaderID(intInsert - 1)
                                        StealsTeamLeaderID(intInsert) = StealsTeamLeaderID(intInsert - 1)
                                    Next intInsert

                                    'insert the new player into his place
                                    TopSteals(intCount) = tstPlayerStats.Item(j).Steals
                                    StealsLeaderID(intCount) = i
                                    StealsTeamLeaderID(intCount) = tstPlayerStats.Item(j).TeamID

                                    'Exit the loop
                                    intCount = 5
                                End If
                            Next intCount
                        End If
                    End If
                Next j
                tstPlayerStats = Nothing
            Next i
        End If

        'Display Points
        For i = 1 To 10
            If PointsLeaderID(i) > 0 Then
                ' Mid$ is applied after a space is appended, so an empty first name gives an empty
                ' initial instead of failing. The team shown is the one from the game line.
                labPoints(i).Text = Trim$(Mid$(PlayerList.Item(PointsLeaderID(i)).GetFirstName & " ", 1, 1)) & ". " & PlayerList.Item(PointsLeaderID(i)).GetLastName & " (" & TeamList.Item(PointsTeamLeaderID(i)).GetTeamAbbrev & ") - " & CStr(TopPoints(i))
                ' The highlight uses the player's current TeamID rather than the team on the game
                ' line.
                If PlayerList.Item(PointsLeaderID(i)).TeamID = League.TeamLoaded Then
                    labPoints(i).ForeColor = Color.LightBlue
                Else
                    labPoints(i).ForeColor = Color.White
                End If
                labPoints(i).Visible = True
            End If
        Next i

        'Display Rebounds/Assists/Blocks/Steals
        For i = 1 To 5
            If ReboundsLeaderID(i) > 0 Then
                labRebounds(i).Text = Trim$(Mid$(PlayerList.Item(ReboundsLeaderID(i)).GetFirstName & " ", 1, 1)) & ". " & PlayerList.Item(ReboundsLeaderID(i)).GetLastName & " (" & TeamList.Item(ReboundsTeamLeaderID(i)).GetTeamAbbrev & ") - " & CStr(TopRebounds(i))
                If PlayerList.Item(ReboundsLeaderID(i)).TeamID = League.TeamLoaded Then
                    labRebounds(i).ForeColor = Color.LightBlue
                Else
                    labRebounds(i).ForeColor = Color.White
                End If
                labRebounds(i).Visible = True
            End If
            If AssistsLeaderID(i) > 0 Then
                labAssists(i).Text = Trim$(Mid$(PlayerList.Item(AssistsLeaderID(i)).GetFirstName & " ", 1, 1)) & ". " & PlayerList.Item(AssistsLeaderID(i)).GetLastName & " (" & TeamList.Item(AssistsTeamLeaderID(i)).GetTeamAbbrev & ") - " & CStr(TopAssists(i))
                If PlayerList.Item(AssistsLeaderID(i)).TeamID = League.TeamLoaded Then
                    labAssists(i).ForeColor = Color.LightBlue
                Else
                    labAssists(i).ForeColor = Color.White
                End If
                labAssists(i).Visible = True
            End If
            If BlocksLeaderID(i) > 0 Then
                labBlocks(i).Text = Trim$(Mid$(PlayerList.Item(BlocksLeaderID(i)).GetFirstName & " ", 1, 1)) & ". " & PlayerList.Item(BlocksLeaderID(i)).GetLastName & " (" & TeamList.Item(BlocksTeamLeaderID(i)).GetTeamAbbrev & ") - " & CStr(TopBlocks(i))
                If PlayerList.Item(BlocksLeaderID(i)).TeamID = League.TeamLoaded Then
                    labBlocks(i).ForeColor = Color.LightBlue
                Else
                    labBlocks(i).ForeColor = Color.White
                End If
                labBlocks(i).Visible = True
            End If
            If StealsLeaderID(i) > 0 Then
                labSteals(i).Text = Trim$(Mid$(PlayerList.Item(StealsLeaderID(i)).GetFirstName & " ", 1, 1)) & ". " & PlayerList.Item(StealsLeaderID(i)).GetLastName & " (" & TeamList.Item(StealsTeamLeaderID(i)).GetTeamAbbrev & ") - " & CStr(TopSteals(i))
                If PlayerList.Item(StealsLeaderID(i)).TeamID = League.TeamLoaded Then
                    labSteals(i).ForeColor = Color.LightBlue
                Else
                    labSteals(i).ForeColor = Color.White
                End If
                labSteals(i).Visible = True
            End If
        Next i

    End Sub

End Class
