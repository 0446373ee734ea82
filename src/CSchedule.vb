''' <summary>
''' Builds a season's games into the shared ScheduleList, which is indexed by day, and later lays
''' out the postseason brackets. InitializeSchedule sets the order: preseason events first, then
''' non-conference pairings, then conference games read as templates from tables in default.dat, and
''' finally a statistics wipe. The preseason step sets Tourney and closes weekly slot flags that the
''' non-conference step reads, so these steps cannot be reordered. GamesScheduled numbers every game
''' created in one run. InitializePostSeasonSchedules scores teams, settles champions, bids and
''' seeds, and appends tournament games numbered after the highest GameNo already stored.
''' </summary>
Public Class CSchedule

    ''' <summary>
    ''' Indexed by ConferenceList position, so at most 50 conferences fit. The level picks weekday
    ''' offsets inside each seven-day week: level 1 uses days 2 and 5 for non-conference slots and
    ''' 44 and 47 for conference templates, level 2 uses 3, 6, 45 and 48, and level 3 uses 4, 7, 46
    ''' and 49.
    ''' </summary>
    Private ConfLevels(50) As Short                 'holds schedule level (1 - 3) of each conference
    ''' <summary>
    ''' Shared by every ScheduleConference method; each call opens the template database, reads one
    ''' table to the end and closes both before returning, so nothing stays open between calls.
    ''' </summary>
    Private cDB1 As DAO.Database                    'holds database
    Private cRS1 As DAO.Recordset                   'holds recordset
    ''' <summary>
    ''' Reset to 0 at the start of InitializeSchedule and raised once per created game, which then
    ''' takes the new value as GameNo; the postseason code instead continues from the highest GameNo
    ''' already stored.
    ''' </summary>
    Private GamesScheduled As Short                 'holds Number of Games Scheduled
    ''' <summary>
    ''' Indexed by team ID. During the regular-season build it marks the 80 preseason-event
    ''' entrants: non-entrants get one extra non-conference game, and after 500 failed tries
    ''' entrants are refused as overflow opponents. The postseason build resets it and reuses it for
    ''' main-event bids.
    ''' </summary>
    Private Tourney(352) As Boolean                 'holds Teams in Tourney
    ''' <summary>
    ''' Set only in InitializePostSeasonSchedules, for conference champions given an automatic bid;
    ''' it separates them from at-large teams when the lowest bids are moved into play-in games.
    ''' </summary>
    Private MainTourney(352) As Boolean             'holds Teams in MainTourney
    ''' <summary>
    ''' Set in InitializePostSeasonSchedules on the eight bid teams moved into play-in games, so the
    ''' later pass that numbers the remaining bids can skip them.
    ''' </summary>
    Private SecondTourney(352) As Boolean           'holds Teams in SecondTourney
    ''' <summary>
    ''' The three flag arrays are indexed by team and by week 1 to 7, giving three non-conference
    ''' slots per week. Week w maps to day (w - 1) * 7 + 2, 3 or 4 for this array and + 5, 6 or 7
    ''' for VisTimesPlayed (by conference level), and to + 1 for HomeTimesPlayed. Example: week 3 at
    ''' level 1 gives days 16, 19 and 15.
    ''' </summary>
    Private TeamIDArray(352, 7) As Boolean          'holds true while the first open date of a week is free
    Private VisTimesPlayed(352, 7) As Boolean       'holds true while the second open date of a week is free
    Private HomeTimesPlayed(352, 7) As Boolean      'holds true while the third open date of a week is free
    ''' <summary>
    ''' Indexed by TeamList position. ScheduleNonConference sets the target, subtracts one per
    ''' booked game for both teams and keeps pairing a team while its value is above 0; bookings
    ''' made on behalf of other teams can leave it at 0 or below.
    ''' </summary>
    Private ConfTeamCount(352) As Short             'holds number of non-conference games left for Team ID
    ''' <summary>
    ''' Rows 1 and 2 are 16-team events; rows 3 to 8 use only columns 1 to 8. Columns fill left to
    ''' right in descending prestige order, so a column number doubles as the team's seed in that
    ''' event.
    ''' </summary>
    Private TournamentArray(8, 16) As Short         'holds Team IDs of each preseason tournament
    ''' <summary>
    ''' A zero entry is an empty column. New opponents go into the first zero column of each team's
    ''' row; once all 20 columns are used, a further opponent is not recorded and the repeat check
    ''' in ScheduleNonConference cannot see it.
    ''' </summary>
    Private ConfGames(352, 20) As Short             'holds opponents already scheduled for Team ID

    ''' <summary>
    ''' Entry point for building a new regular season. It shows the progress popup, resets the
    ''' per-team state, assigns conference levels, then runs preseason events, non-conference
    ''' pairing and conference templates in that order before wiping game statistics. ScheduleList
    ''' must already hold a collection for every day index these steps produce, and TeamList,
    ''' ConferenceList and CoachList must be loaded.
    ''' </summary>
    Public Sub InitializeSchedule()
        Dim i As Short
        Dim j As Short
        Dim k As Short
        Dim ConfLevel As Short

        With frmPopup
            .Show()
            .imgProgressBar.Width = 0
            .imgProgressBar.Visible = True
            ' Progress budget: 8 steps for the preseason events, plus one per conference and one
            ' per team. Bracket-buster and rival bookings in ScheduleNonConference also advance
            ' iIncrements, on top of this budget.
            iProgress = 8 + ConferenceList.Count() + TeamList.Count()
            iIncrements = 0
        End With
        PSDoevents()
        frmPopup.labMessage.Text = "Scheduling Preseason Tournaments..."

        'reset tourney team booleans
        For i = 1 To 352
            ' The reset covers every array index up to 352 rather than only the current team
            ' count, so entries for absent teams are cleared too. MainTourney and SecondTourney
            ' are not touched here; the postseason build resets them.
            Tourney(i) = False

            For k = 1 To 7
                ' All three weekly slots start free for weeks 1 to 7; the preseason events and
                ' ScheduleNonConference then set slots to False as they use them.
                TeamIDArray(i, k) = True
                VisTimesPlayed(i, k) = True
                HomeTimesPlayed(i, k) = True
            Next
            ' ConfTeamCount and ConfGames must start at zero, because ScheduleNonConference
            ' decrements the first and fills the second by searching for its first zero column.
            ConfTeamCount(i) = 0
            For j = 1 To 20
                ConfGames(i, j) = 0
            Next
        Next i

        For i = 1 To TeamList.Count()
            ' Only a human-owned team whose head coach (coach index 1) is human keeps its chosen
            ' ScheduleLevel; every other team is set to 3, the middle prestige band. VB's Or
            ' evaluates both sides, so the CoachList lookup runs for every team and needs a valid
            ' coach ID each time.
            If TeamList.Item(i).HumanOwned = False Or CoachList.Item(TeamList.Item(i).GetCoachID(1)).IsHuman = False Then
                TeamList.Item(i).ScheduleLevel = 3
            End If
        Next

        GamesScheduled = 0

        ' A random start from 1 to 3, after which the levels cycle 1, 2, 3 through ConferenceList
        ' order. Example: a start of 2 gives conferences 1 to 4 the levels 2, 3, 1 and 2. Because
        ' levels set the days for a conference's games and slots, adjacent conferences use
        ' different days.
        ConfLevel = Int(Rnd() * 3) + 1
        For i = 1 To ConferenceList.Count()
            ConfLevels(i) = ConfLevel
            If ConfLevel = 3 Then
                ConfLevel = 1
            Else
                ConfLevel = ConfLevel + 1
            End If
        Next

        ' Order matters here: SchedulePreseason sets Tourney and closes weekly slots that
        ' ScheduleNonConference reads. The conference templates run last, and their days come from
        ' the tables, not from the slot flags.
        Call SchedulePreseason()
        PSDoevents()
        frmPopup.labMessage.Text = "Scheduling Non-Conference Games..."
        Call ScheduleNonConference()

        'Conference games
        PSDoevents()
        frmPopup.labMessage.Text = "Scheduling Conference Games..."
        ' Dispatch compares exact type strings. A conference whose type matches none of them gets
        ' no conference games here, but it still advances the progress bar.
        For i = 1 To ConferenceList.Count()
            If ConferenceList.Item(i).GetConfType = "8a" Then
                Call ScheduleConference8a(i)
            ElseIf ConferenceList.Item(i).GetConfType = "9a" Then
                Call ScheduleConference9a(i)
            ElseIf ConferenceList.Item(i).GetConfType = "10a" Then
                Call ScheduleConference10a(i)
            ElseIf ConferenceList.Item(i).GetConfType = "11a" Then
                Call ScheduleConference11a(i)
            ElseIf ConferenceList.Item(i).GetConfType = "11b" Then
                Call ScheduleConference11b(i)
            ElseIf ConferenceList.Item(i).GetConfType = "11c" Then
                Call ScheduleConference11c(i)
            ElseIf ConferenceList.Item(i).GetConfType = "12a" Then
                Call ScheduleConference12a(i)
            ElseIf ConferenceList.Item(i).GetConfType = "12b" Then
                Call ScheduleConference12b(i)
            ElseIf ConferenceList.Item(i).GetConfType = "12c" Then
                Call ScheduleConference12c(i)
            ElseIf ConferenceList.Item(i).GetConfType = "12d" Then
                Call ScheduleConference12d(i)
            ElseIf ConferenceList.Item(i).GetConfType = "12e" Then
                Call ScheduleConference12e(i)
            ElseIf ConferenceList.Item(i).GetConfType = "13a" Then
                Call ScheduleConference13a(i)
            ElseIf ConferenceList.Item(i).GetConfType = "14a" Then
                Call ScheduleConference14a(i)
            ElseIf ConferenceList.Item(i).GetConfType = "16a" Then
                Call ScheduleConference16a(i)
            End If
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
        Next

        PSDoevents()
        frmPopup.labMessage.Text = "Finalizing Schedule..."
        ' Runs after all games exist, so every game on days 1 to 142 starts with zeroed scores and
        ' statistics.
        Call ClearGameStats()
        frmPopup.Close()
    End Sub

    ''' <summary>
    ''' Books one conference's league games from the Sched8a template table in default.dat. Template
    ''' rows name slots 1 to 8 rather than teams, so the method first deals the members into random
    ''' slots and then converts each row's slot numbers to team IDs. The conference must have
    ''' exactly eight members in TeamList: a ninth would index past TempShared(8) and throw, and
    ''' fewer would leave zero IDs in the unfilled slots. Home and away are taken from the row
    ''' unchanged.
    ''' </summary>
    Private Sub ScheduleConference8a(ByVal SharedConfID As Short)
        Dim TeamSchedule(2) As Short
        Dim i As Short
        Dim TempShared(8) As Short
        Dim k As Short

        Dim TemporaryArray(8) As Short
        Dim temp As Short
        Dim j As Short
        Dim m As Boolean
        Dim GameNumber As Short
        Dim cSched As clsSchedule

        'set Temporary number from SharedArray()
        k = 0
        ' Collects the member team IDs in TeamList order; k ends equal to the member count.
        For i = 1 To TeamList.Count()
            If TeamList.Item(i).ConferenceID = SharedConfID Then
                k = k + 1
                TempShared(k) = TeamList.Item(i).TeamID
            End If
        Next

        'set up array for temp give and take
        For j = 1 To 8
            ' Rejection shuffle: position j keeps drawing 1 to 8 until it gets a value not already
            ' in TemporaryArray. Unfilled positions are still 0, so they never match a draw.
            ' Example: draws of 5, 5 and 2 put 5 in position 1 and 2 in position 2. The last
            ' position waits for the one unused value, a 1-in-8 chance per draw, so the loop may
            ' spin many times before the permutation of 1 to 8 is complete.
            m = False
            Do While m = False
                m = True
                temp = Int(Rnd() * 8) + 1
                For k = 1 To 8
                    If TemporaryArray(k) = temp Then
                        m = False
                    End If
                Next k
                If m = True Then
                    TemporaryArray(j) = temp
                End If
            Loop
        Next j

        'change temp array endpoints to Shared array
        For j = 1 To 8
            ' Rewriting in place works because each position reads its own permutation value and
            ' looks it up in the separate TempShared array. Afterwards TemporaryArray(s) holds the
            ' team ID that plays as template slot s.
            TemporaryArray(j) = TempShared(TemporaryArray(j))
        Next j

        'Basic Weeks
        'see which day to get schedule for team
        If ConfLevels(SharedConfID) = 1 Then
            ' The conference level picks the first-week days for the two template game numbers:
            ' level 1 uses days 44 and 47, level 2 uses 45 and 48, and level 3 uses 46 and 49. A
            ' level outside 1 to 3 would leave both at 0.
            TeamSchedule(1) = 44
            TeamSchedule(2) = 47
        ElseIf ConfLevels(SharedConfID) = 2 Then
            TeamSchedule(1) = 45
            TeamSchedule(2) = 48
        ElseIf ConfLevels(SharedConfID) = 3 Then
            TeamSchedule(1) = 46
            TeamSchedule(2) = 49
        End If

        ' Opens default.dat from the program folder exclusively and read-only; it only supplies
        ' template rows.
        cDB1 = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\default.dat", True, True)
        cRS1 = cDB1.OpenRecordset("SELECT * FROM Sched8a")

        Do Until cRS1.EOF
            cSched = New clsSchedule
            If cRS1.Fields("GameNumber").Value = 1 Then
                ' Each template week adds 7 days to the base day. Example: WeekNumber 3 and
                ' GameNumber 2 at level 2 give (3 - 1) * 7 + 48 = 62, so the game goes into
                ' ScheduleList(62). A GameNumber other than 1 or 2 keeps the previous row's day,
                ' or 0 on the first row.
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TeamSchedule(1)
            ElseIf cRS1.Fields("GameNumber").Value = 2 Then
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TeamSchedule(2)
            End If
            cSched.GameDate = GameNumber
            ' Home and Away hold slot numbers, which TemporaryArray maps to team IDs.
            cSched.Home = TemporaryArray(cRS1.Fields("Home").Value)
            cSched.HomeSeed = 0
            ' Conference games are created locked, unlike the randomly paired non-conference
            ' games, which are created unlocked.
            cSched.Locked = True
            cSched.Tournament = False
            cSched.Visitor = TemporaryArray(cRS1.Fields("Away").Value)
            cSched.VisitorSeed = 0
            ' GameNo comes from the run-wide counter, so numbers stay unique across all the
            ' generators that InitializeSchedule calls.
            GamesScheduled += 1
            cSched.GameNo = GamesScheduled

            ScheduleList(GameNumber).Add(cSched)
            cRS1.MoveNext()
        Loop
        ' Closing both here lets the next conference call reopen default.dat exclusively.
        cRS1.Close()
        cDB1.Close()
    End Sub

    ''' <summary>
    ''' Same procedure as ScheduleConference8a, but with nine slots and the Sched9a table; exactly
    ''' nine members are required. With an odd member count at least one team is idle on each day of
    ''' conference play, since nine teams cannot all be paired. Which team sits out depends on the
    ''' rows and on the random slot deal.
    ''' </summary>
    Private Sub ScheduleConference9a(ByVal SharedConfID As Short)
        Dim TeamSchedule(2) As Short
        Dim i As Short
        Dim TempShared(9) As Short
        Dim k As Short

        Dim TemporaryArray(9) As Short
        Dim temp As Short
        Dim j As Short
        Dim m As Boolean
        Dim GameNumber As Short
        Dim cSched As clsSchedule

        'set Temporary number from SharedArray()
        k = 0
        For i = 1 To TeamList.Count()
            If TeamList.Item(i).ConferenceID = SharedConfID Then
                k = k + 1
                TempShared(k) = TeamList.Item(i).TeamID
            End If
        Next

        'set up array for temp give and take
        For j = 1 To 9
            m = False
            Do While m = False
                m = True
                ' Draws 1 to 9. The check covers all nine positions, and their unfilled zeros
                ' never match.
                temp = Int(Rnd() * 9) + 1
                For k = 1 To 9
                    If TemporaryArray(k) = temp Then
                        m = False
                    End If
                Next k
                If m = True Then
                    TemporaryArray(j) = temp
                End If
            Loop
        Next j

        'change temp array endpoints to Shared array
        For j = 1 To 9
            ' Turns slot numbers into team IDs. Example: if position 4 drew 7, slot 4 is played by
            ' the seventh member found in TeamList.
            TemporaryArray(j) = TempShared(TemporaryArray(j))
        Next j

        'Basic Weeks
        'see which day to get schedule for team
        If ConfLevels(SharedConfID) = 1 Then
            TeamSchedule(1) = 44
            TeamSchedule(2) = 47
        ElseIf ConfLevels(SharedConfID) = 2 Then
            TeamSchedule(1) = 45
            TeamSchedule(2) = 48
        ElseIf ConfLevels(SharedConfID) = 3 Then
            TeamSchedule(1) = 46
            TeamSchedule(2) = 49
        End If

        cDB1 = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\default.dat", True, True)
        cRS1 = cDB1.OpenRecordset("SELECT * FROM Sched9a")

        Do Until cRS1.EOF
            cSched = New clsSchedule
            If cRS1.Fields("GameNumber").Value = 1 Then
                ' Example: WeekNumber 5 and GameNumber 1 at level 1 give (5 - 1) * 7 + 44 = 72.
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TeamSchedule(1)
            ElseIf cRS1.Fields("GameNumber").Value = 2 Then
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TeamSchedule(2)
            End If
            cSched.GameDate = GameNumber
            cSched.Home = TemporaryArray(cRS1.Fields("Home").Value)
            cSched.HomeSeed = 0
            cSched.Locked = True
            cSched.Tournament = False
            cSched.Visitor = TemporaryArray(cRS1.Fields("Away").Value)
            cSched.VisitorSeed = 0
            GamesScheduled += 1
            cSched.GameNo = GamesScheduled

            ' ScheduleList(GameNumber) must exist for every day the table reaches; that day's
            ' collection gains one more game.
            ScheduleList(GameNumber).Add(cSched)
            cRS1.MoveNext()
        Loop
        cRS1.Close()
        cDB1.Close()

    End Sub

    ''' <summary>
    ''' Ten-member version reading Sched10a; exactly ten members are required. Slot dealing, the day
    ''' calculation and the fixed home and away orientation match ScheduleConference8a.
    ''' </summary>
    Private Sub ScheduleConference10a(ByVal SharedConfID As Short)
        Dim TeamSchedule(2) As Short
        Dim i As Short
        Dim TempShared(10) As Short
        Dim k As Short

        Dim TemporaryArray(10) As Short
        Dim temp As Short
        Dim j As Short
        Dim m As Boolean
        Dim GameNumber As Short
        Dim cSched As clsSchedule

        'set Temporary number from SharedArray()
        k = 0
        For i = 1 To TeamList.Count()
            If TeamList.Item(i).ConferenceID = SharedConfID Then
                k = k + 1
                TempShared(k) = TeamList.Item(i).TeamID
            End If
        Next

        'set up array for temp give and take
        For j = 1 To 10
            m = False
            Do While m = False
                m = True
                ' Draws 1 to 10 until an unused value comes up.
                temp = Int(Rnd() * 10) + 1
                For k = 1 To 10
                    If TemporaryArray(k) = temp Then
                        m = False
                    End If
                Next k
                If m = True Then
                    TemporaryArray(j) = temp
                End If
            Loop
        Next j

        'change temp array endpoints to Shared array
        For j = 1 To 10
            TemporaryArray(j) = TempShared(TemporaryArray(j))
        Next j

        'Basic Weeks
        'see which day to get schedule for team
        If ConfLevels(SharedConfID) = 1 Then
            TeamSchedule(1) = 44
            TeamSchedule(2) = 47
        ElseIf ConfLevels(SharedConfID) = 2 Then
            TeamSchedule(1) = 45
            TeamSchedule(2) = 48
        ElseIf ConfLevels(SharedConfID) = 3 Then
            TeamSchedule(1) = 46
            TeamSchedule(2) = 49
        End If

        cDB1 = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\default.dat", True, True)
        cRS1 = cDB1.OpenRecordset("SELECT * FROM Sched10a")

        Do Until cRS1.EOF
            cSched = New clsSchedule
            If cRS1.Fields("GameNumber").Value = 1 Then
                ' Example: WeekNumber 2 and GameNumber 1 at level 3 give 7 + 46 = 53.
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TeamSchedule(1)
            ElseIf cRS1.Fields("GameNumber").Value = 2 Then
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TeamSchedule(2)
            End If
            cSched.GameDate = GameNumber
            ' Home and visitor both index the same shuffled TemporaryArray, so a row that names
            ' two different slots always yields two different teams.
            cSched.Home = TemporaryArray(cRS1.Fields("Home").Value)
            cSched.HomeSeed = 0
            cSched.Locked = True
            cSched.Tournament = False
            cSched.Visitor = TemporaryArray(cRS1.Fields("Away").Value)
            cSched.VisitorSeed = 0
            GamesScheduled += 1
            cSched.GameNo = GamesScheduled

            ScheduleList(GameNumber).Add(cSched)
            cRS1.MoveNext()
        Loop
        cRS1.Close()
        cDB1.Close()
    End Sub

    ''' <summary>
    ''' Eleven-member version reading Sched11a, with two conference games per template week; exactly
    ''' eleven members are required.
    ''' </summary>
    Private Sub ScheduleConference11a(ByVal SharedConfID As Short)
        Dim TeamSchedule(2) As Short
        Dim i As Short
        Dim TempShared(11) As Short
        Dim k As Short

        Dim TemporaryArray(11) As Short
        Dim temp As Short
        Dim j As Short
        Dim m As Boolean
        Dim GameNumber As Short
        Dim cSched As clsSchedule

        'set Temporary number from SharedArray()
        k = 0
        For i = 1 To TeamList.Count()
            If TeamList.Item(i).ConferenceID = SharedConfID Then
                k = k + 1
                TempShared(k) = TeamList.Item(i).TeamID
            End If
        Next

        'set up array for temp give and take
        For j = 1 To 11
            m = False
            Do While m = False
                m = True
                temp = Int(Rnd() * 11) + 1
                For k = 1 To 11
                    If TemporaryArray(k) = temp Then
                        m = False
                    End If
                Next k
                If m = True Then
                    TemporaryArray(j) = temp
                End If
            Loop
        Next j

        'change temp array endpoints to Shared array
        For j = 1 To 11
            TemporaryArray(j) = TempShared(TemporaryArray(j))
        Next j

        'Basic Weeks
        'see which day to get schedule for team
        If ConfLevels(SharedConfID) = 1 Then
            TeamSchedule(1) = 44
            TeamSchedule(2) = 47
        ElseIf ConfLevels(SharedConfID) = 2 Then
            TeamSchedule(1) = 45
            TeamSchedule(2) = 48
        ElseIf ConfLevels(SharedConfID) = 3 Then
            TeamSchedule(1) = 46
            TeamSchedule(2) = 49
        End If

        cDB1 = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\default.dat", True, True)
        cRS1 = cDB1.OpenRecordset("SELECT * FROM Sched11a")

        Do Until cRS1.EOF
            cSched = New clsSchedule
            If cRS1.Fields("GameNumber").Value = 1 Then
                ' Example: WeekNumber 9 and GameNumber 1 at level 2 give 8 * 7 + 45 = 101.
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TeamSchedule(1)
            ElseIf cRS1.Fields("GameNumber").Value = 2 Then
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TeamSchedule(2)
            End If
            cSched.GameDate = GameNumber
            cSched.Home = TemporaryArray(cRS1.Fields("Home").Value)
            cSched.HomeSeed = 0
            cSched.Locked = True
            cSched.Tournament = False
            cSched.Visitor = TemporaryArray(cRS1.Fields("Away").Value)
            cSched.VisitorSeed = 0
            GamesScheduled += 1
            cSched.GameNo = GamesScheduled

            ScheduleList(GameNumber).Add(cSched)
            cRS1.MoveNext()
        Loop
        cRS1.Close()
        cDB1.Close()
    End Sub

    ''' <summary>
    ''' Eleven-member version reading Sched11b, with three game numbers per template week. Unlike
    ''' the two-game templates it ignores ConfLevels and always uses days 45, 48 and 50 of the first
    ''' week, so every 11b conference plays on the same days.
    ''' </summary>
    Private Sub ScheduleConference11b(ByVal SharedConfID As Short)
        Dim TeamSchedule(3) As Short
        Dim i As Short
        Dim TempShared(11) As Short
        Dim k As Short

        Dim TemporaryArray(11) As Short
        Dim temp As Short
        Dim j As Short
        Dim m As Boolean
        Dim GameNumber As Short
        Dim cSched As clsSchedule

        'set Temporary number from SharedArray()
        k = 0
        For i = 1 To TeamList.Count()
            If TeamList.Item(i).ConferenceID = SharedConfID Then
                k = k + 1
                TempShared(k) = TeamList.Item(i).TeamID
            End If
        Next

        'set up array for temp give and take
        For j = 1 To 11
            m = False
            Do While m = False
                m = True
                temp = Int(Rnd() * 11) + 1
                For k = 1 To 11
                    If TemporaryArray(k) = temp Then
                        m = False
                    End If
                Next k
                If m = True Then
                    TemporaryArray(j) = temp
                End If
            Loop
        Next j

        'change temp array endpoints to Shared array
        For j = 1 To 11
            TemporaryArray(j) = TempShared(TemporaryArray(j))
        Next j

        'Basic Weeks
        'see which day to get schedule for team
        TeamSchedule(1) = 45
        TeamSchedule(2) = 48
        TeamSchedule(3) = 50

        cDB1 = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\default.dat", True, True)
        cRS1 = cDB1.OpenRecordset("SELECT * FROM Sched11b")

        Do Until cRS1.EOF
            cSched = New clsSchedule
            If cRS1.Fields("GameNumber").Value = 1 Then
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TeamSchedule(1)
            ElseIf cRS1.Fields("GameNumber").Value = 2 Then
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TeamSchedule(2)
            ElseIf cRS1.Fields("GameNumber").Value = 3 Then
                ' Example: WeekNumber 4 and GameNumber 3 give (4 - 1) * 7 + 50 = 71.
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TeamSchedule(3)
            End If
            cSched.GameDate = GameNumber
            cSched.Home = TemporaryArray(cRS1.Fields("Home").Value)
            cSched.HomeSeed = 0
            cSched.Locked = True
            cSched.Tournament = False
            cSched.Visitor = TemporaryArray(cRS1.Fields("Away").Value)
            cSched.VisitorSeed = 0
            GamesScheduled += 1
            cSched.GameNo = GamesScheduled

            ScheduleList(GameNumber).Add(cSched)
            cRS1.MoveNext()
        Loop
        cRS1.Close()
        cDB1.Close()
    End Sub

    ''' <summary>
    ''' Eleven-member version reading Sched11c; apart from the table it matches
    ''' ScheduleConference11a. In ScheduleNonConference an 11c team keeps its week-7 slots open and
    ''' has a target of 12 non-conference games, against 10 for 11a.
    ''' </summary>
    Private Sub ScheduleConference11c(ByVal SharedConfID As Short)
        Dim TeamSchedule(2) As Short
        Dim i As Short
        Dim TempShared(11) As Short
        Dim k As Short

        Dim TemporaryArray(11) As Short
        Dim temp As Short
        Dim j As Short
        Dim m As Boolean
        Dim GameNumber As Short
        Dim cSched As clsSchedule

        'set Temporary number from SharedArray()
        k = 0
        For i = 1 To TeamList.Count()
            If TeamList.Item(i).ConferenceID = SharedConfID Then
                k = k + 1
                TempShared(k) = TeamList.Item(i).TeamID
            End If
        Next

        'set up array for temp give and take
        For j = 1 To 11
            m = False
            Do While m = False
                m = True
                temp = Int(Rnd() * 11) + 1
                For k = 1 To 11
                    If TemporaryArray(k) = temp Then
                        m = False
                    End If
                Next k
                If m = True Then
                    TemporaryArray(j) = temp
                End If
            Loop
        Next j

        'change temp array endpoints to Shared array
        For j = 1 To 11
            TemporaryArray(j) = TempShared(TemporaryArray(j))
        Next j

        'Basic Weeks
        'see which day to get schedule for team
        If ConfLevels(SharedConfID) = 1 Then
            TeamSchedule(1) = 44
            TeamSchedule(2) = 47
        ElseIf ConfLevels(SharedConfID) = 2 Then
            TeamSchedule(1) = 45
            TeamSchedule(2) = 48
        ElseIf ConfLevels(SharedConfID) = 3 Then
            TeamSchedule(1) = 46
            TeamSchedule(2) = 49
        End If

        cDB1 = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\default.dat", True, True)
        cRS1 = cDB1.OpenRecordset("SELECT * FROM Sched11c")

        Do Until cRS1.EOF
            cSched = New clsSchedule
            If cRS1.Fields("GameNumber").Value = 1 Then
                ' Example: WeekNumber 6 and GameNumber 1 at level 1 give 35 + 44 = 79.
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TeamSchedule(1)
            ElseIf cRS1.Fields("GameNumber").Value = 2 Then
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TeamSchedule(2)
            End If
            cSched.GameDate = GameNumber
            cSched.Home = TemporaryArray(cRS1.Fields("Home").Value)
            cSched.HomeSeed = 0
            cSched.Locked = True
            cSched.Tournament = False
            cSched.Visitor = TemporaryArray(cRS1.Fields("Away").Value)
            cSched.VisitorSeed = 0
            GamesScheduled += 1
            cSched.GameNo = GamesScheduled

            ScheduleList(GameNumber).Add(cSched)
            cRS1.MoveNext()
        Loop
        cRS1.Close()
        cDB1.Close()
    End Sub

    ''' <summary>
    ''' Twelve-member version reading Sched12a; exactly twelve members are required. Members are
    ''' placed in slots by a fixed table rather than a shuffle, and home and away are swapped in
    ''' even seasons, so the same pairings recur with the host alternating each year.
    ''' </summary>
    Private Sub ScheduleConference12a(ByVal SharedConfID As Short)
        Dim TempShared(12) As Short
        Dim k As Short
        Dim i As Short
        Dim TemporaryArray(12) As Short
        Dim TempSchedule(2) As Short
        Dim GameNumber As Short
        Dim cSched As clsSchedule

        'set Temporary number from SharedArray()
        k = 0
        For i = 1 To TeamList.Count()
            If TeamList.Item(i).ConferenceID = SharedConfID Then
                k = k + 1
                TempShared(k) = TeamList.Item(i).TeamID
            End If
        Next

        'set up array for temp
        TemporaryArray(1) = TempShared(1)
        ' Fixed placement: the index in TempShared on the right says which member, in TeamList
        ' order, fills that slot. Example: slot 2 gets the 12th member and slot 10 gets the 2nd.
        TemporaryArray(2) = TempShared(12)
        TemporaryArray(3) = TempShared(6)
        TemporaryArray(4) = TempShared(7)
        TemporaryArray(5) = TempShared(4)
        TemporaryArray(6) = TempShared(11)
        TemporaryArray(7) = TempShared(8)
        TemporaryArray(8) = TempShared(3)
        TemporaryArray(9) = TempShared(5)
        TemporaryArray(10) = TempShared(2)
        TemporaryArray(11) = TempShared(9)
        TemporaryArray(12) = TempShared(10)

        'Basic Weeks
        'see which day to get schedule for team
        If ConfLevels(SharedConfID) = 1 Then
            TempSchedule(1) = 44
            TempSchedule(2) = 47
        ElseIf ConfLevels(SharedConfID) = 2 Then
            TempSchedule(1) = 45
            TempSchedule(2) = 48
        ElseIf ConfLevels(SharedConfID) = 3 Then
            TempSchedule(1) = 46
            TempSchedule(2) = 49
        End If

        cDB1 = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\default.dat", True, True)
        cRS1 = cDB1.OpenRecordset("SELECT * FROM Sched12a")

        Do Until cRS1.EOF
            cSched = New clsSchedule
            If cRS1.Fields("GameNumber").Value = 1 Then
                ' Example: WeekNumber 1 and GameNumber 1 at level 3 give 0 + 46 = 46.
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TempSchedule(1)
            ElseIf cRS1.Fields("GameNumber").Value = 2 Then
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TempSchedule(2)
            End If
            cSched.GameDate = GameNumber
            cSched.HomeSeed = 0
            cSched.Locked = True
            cSched.Tournament = False
            cSched.VisitorSeed = 0
            GamesScheduled += 1
            cSched.GameNo = GamesScheduled

            ' An odd SeasonID keeps the template orientation and an even one swaps it. Example:
            ' SeasonID 6 gives 6 Mod 2 = 0, so the row's Away slot becomes the home team.
            If League.SeasonID Mod 2 > 0 Then
                cSched.Home = TemporaryArray(cRS1.Fields("Home").Value)
                cSched.Visitor = TemporaryArray(cRS1.Fields("Away").Value)
            Else
                cSched.Home = TemporaryArray(cRS1.Fields("Away").Value)
                cSched.Visitor = TemporaryArray(cRS1.Fields("Home").Value)
            End If
            ScheduleList(GameNumber).Add(cSched)
            cRS1.MoveNext()
        Loop
        cRS1.Close()
        cDB1.Close()

    End Sub

    ''' <summary>
    ''' Twelve-member version reading Sched12b, with its own fixed slot placement and the
    ''' even-season home and away swap.
    ''' </summary>
    Private Sub ScheduleConference12b(ByVal SharedConfID As Short)
        Dim TempShared(12) As Short
        Dim k As Short
        Dim i As Short
        Dim TemporaryArray(12) As Short
        Dim TempSchedule(2) As Short
        Dim GameNumber As Short
        Dim cSched As clsSchedule

        'set Temporary number from SharedArray()
        k = 0
        For i = 1 To TeamList.Count()
            If TeamList.Item(i).ConferenceID = SharedConfID Then
                k = k + 1
                TempShared(k) = TeamList.Item(i).TeamID
            End If
        Next

        'set up array for temp
        TemporaryArray(1) = TempShared(1)
        ' Slot 1 gets member 1, slots 2 to 6 get members 8 to 12, and slots 7 to 12 get members 2
        ' to 7, all in TeamList order.
        TemporaryArray(2) = TempShared(8)
        TemporaryArray(3) = TempShared(9)
        TemporaryArray(4) = TempShared(10)
        TemporaryArray(5) = TempShared(11)
        TemporaryArray(6) = TempShared(12)
        TemporaryArray(7) = TempShared(2)
        TemporaryArray(8) = TempShared(3)
        TemporaryArray(9) = TempShared(4)
        TemporaryArray(10) = TempShared(5)
        TemporaryArray(11) = TempShared(6)
        TemporaryArray(12) = TempShared(7)

        'Basic Weeks
        'see which day to get schedule for team
        If ConfLevels(SharedConfID) = 1 Then
            TempSchedule(1) = 44
            TempSchedule(2) = 47
        ElseIf ConfLevels(SharedConfID) = 2 Then
            TempSchedule(1) = 45
            TempSchedule(2) = 48
        ElseIf ConfLevels(SharedConfID) = 3 Then
            TempSchedule(1) = 46
            TempSchedule(2) = 49
        End If

        cDB1 = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\default.dat", True, True)
        cRS1 = cDB1.OpenRecordset("SELECT * FROM Sched12b")

        Do Until cRS1.EOF
            cSched = New clsSchedule
            If cRS1.Fields("GameNumber").Value = 1 Then
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TempSchedule(1)
            ElseIf cRS1.Fields("GameNumber").Value = 2 Then
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TempSchedule(2)
            End If
            cSched.GameDate = GameNumber
            cSched.HomeSeed = 0
            cSched.Locked = True
            cSched.Tournament = False
            cSched.VisitorSeed = 0
            GamesScheduled += 1
            cSched.GameNo = GamesScheduled

            ' Same parity rule as ScheduleConference12a. With a fixed placement and unchanged
            ' membership, a pair that met at one team's home in an odd season meets at the other's
            ' in the next even season.
            If League.SeasonID Mod 2 > 0 Then
                cSched.Home = TemporaryArray(cRS1.Fields("Home").Value)
                cSched.Visitor = TemporaryArray(cRS1.Fields("Away").Value)
            Else
                cSched.Home = TemporaryArray(cRS1.Fields("Away").Value)
                cSched.Visitor = TemporaryArray(cRS1.Fields("Home").Value)
            End If
            ScheduleList(GameNumber).Add(cSched)
            cRS1.MoveNext()
        Loop
        cRS1.Close()
        cDB1.Close()

    End Sub

    ''' <summary>
    ''' Twelve-member version reading Sched12c, with a fixed placement and the even-season swap.
    ''' </summary>
    Private Sub ScheduleConference12c(ByVal SharedConfID As Short)
        Dim TempShared(12) As Short
        Dim k As Short
        Dim i As Short
        Dim TemporaryArray(12) As Short
        Dim TempSchedule(2) As Short
        Dim GameNumber As Short
        Dim cSched As clsSchedule

        'set Temporary number from SharedArray()
        k = 0
        For i = 1 To TeamList.Count()
            If TeamList.Item(i).ConferenceID = SharedConfID Then
                k = k + 1
                TempShared(k) = TeamList.Item(i).TeamID
            End If
        Next

        'set up array for temp
        TemporaryArray(1) = TempShared(1)
        ' Slots 1 to 3 take members 1 to 3 directly, and the rest follow the table; for example,
        ' slot 5 gets member 8 and slot 7 gets member 4.
        TemporaryArray(2) = TempShared(2)
        TemporaryArray(3) = TempShared(3)
        TemporaryArray(4) = TempShared(5)
        TemporaryArray(5) = TempShared(8)
        TemporaryArray(6) = TempShared(10)
        TemporaryArray(7) = TempShared(4)
        TemporaryArray(8) = TempShared(6)
        TemporaryArray(9) = TempShared(7)
        TemporaryArray(10) = TempShared(9)
        TemporaryArray(11) = TempShared(11)
        TemporaryArray(12) = TempShared(12)

        'Basic Weeks
        'see which day to get schedule for team
        If ConfLevels(SharedConfID) = 1 Then
            TempSchedule(1) = 44
            TempSchedule(2) = 47
        ElseIf ConfLevels(SharedConfID) = 2 Then
            TempSchedule(1) = 45
            TempSchedule(2) = 48
        ElseIf ConfLevels(SharedConfID) = 3 Then
            TempSchedule(1) = 46
            TempSchedule(2) = 49
        End If

        cDB1 = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\default.dat", True, True)
        cRS1 = cDB1.OpenRecordset("SELECT * FROM Sched12c")

        Do Until cRS1.EOF
            cSched = New clsSchedule
            If cRS1.Fields("GameNumber").Value = 1 Then
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TempSchedule(1)
            ElseIf cRS1.Fields("GameNumber").Value = 2 Then
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TempSchedule(2)
            End If
            cSched.GameDate = GameNumber
            cSched.HomeSeed = 0
            cSched.Locked = True
            cSched.Tournament = False
            cSched.VisitorSeed = 0
            GamesScheduled += 1
            cSched.GameNo = GamesScheduled

            If League.SeasonID Mod 2 > 0 Then
                cSched.Home = TemporaryArray(cRS1.Fields("Home").Value)
                cSched.Visitor = TemporaryArray(cRS1.Fields("Away").Value)
            Else
                cSched.Home = TemporaryArray(cRS1.Fields("Away").Value)
                cSched.Visitor = TemporaryArray(cRS1.Fields("Home").Value)
            End If
            ScheduleList(GameNumber).Add(cSched)
            cRS1.MoveNext()
        Loop
        cRS1.Close()
        cDB1.Close()
    End Sub

    ''' <summary>
    ''' Twelve-member version reading Sched12d, again with a fixed placement and the even-season
    ''' swap.
    ''' </summary>
    Private Sub ScheduleConference12d(ByVal SharedConfID As Short)
        Dim TempShared(12) As Short
        Dim k As Short
        Dim i As Short
        Dim TemporaryArray(12) As Short
        Dim TempSchedule(2) As Short
        Dim GameNumber As Short
        Dim cSched As clsSchedule

        'set Temporary number from SharedArray()
        k = 0
        For i = 1 To TeamList.Count()
            If TeamList.Item(i).ConferenceID = SharedConfID Then
                k = k + 1
                TempShared(k) = TeamList.Item(i).TeamID
            End If
        Next

        'set up array for temp
        TemporaryArray(1) = TempShared(1)
        ' Examples of this placement: slot 2 gets member 3, slot 6 gets member 12 and slot 8 gets
        ' member 2.
        TemporaryArray(2) = TempShared(3)
        TemporaryArray(3) = TempShared(6)
        TemporaryArray(4) = TempShared(7)
        TemporaryArray(5) = TempShared(5)
        TemporaryArray(6) = TempShared(12)
        TemporaryArray(7) = TempShared(8)
        TemporaryArray(8) = TempShared(2)
        TemporaryArray(9) = TempShared(4)
        TemporaryArray(10) = TempShared(11)
        TemporaryArray(11) = TempShared(9)
        TemporaryArray(12) = TempShared(10)

        'Basic Weeks
        'see which day to get schedule for team
        If ConfLevels(SharedConfID) = 1 Then
            TempSchedule(1) = 44
            TempSchedule(2) = 47
        ElseIf ConfLevels(SharedConfID) = 2 Then
            TempSchedule(1) = 45
            TempSchedule(2) = 48
        ElseIf ConfLevels(SharedConfID) = 3 Then
            TempSchedule(1) = 46
            TempSchedule(2) = 49
        End If

        cDB1 = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\default.dat", True, True)
        cRS1 = cDB1.OpenRecordset("SELECT * FROM Sched12d")

        Do Until cRS1.EOF
            cSched = New clsSchedule
            If cRS1.Fields("GameNumber").Value = 1 Then
                ' Example: WeekNumber 7 and GameNumber 1 at level 2 give 42 + 45 = 87.
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TempSchedule(1)
            ElseIf cRS1.Fields("GameNumber").Value = 2 Then
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TempSchedule(2)
            End If
            cSched.GameDate = GameNumber
            cSched.HomeSeed = 0
            cSched.Locked = True
            cSched.Tournament = False
            cSched.VisitorSeed = 0
            GamesScheduled += 1
            cSched.GameNo = GamesScheduled

            If League.SeasonID Mod 2 > 0 Then
                cSched.Home = TemporaryArray(cRS1.Fields("Home").Value)
                cSched.Visitor = TemporaryArray(cRS1.Fields("Away").Value)
            Else
                cSched.Home = TemporaryArray(cRS1.Fields("Away").Value)
                cSched.Visitor = TemporaryArray(cRS1.Fields("Home").Value)
            End If
            ScheduleList(GameNumber).Add(cSched)
            cRS1.MoveNext()
        Loop
        cRS1.Close()
        cDB1.Close()
    End Sub

    ''' <summary>
    ''' Twelve-member version for a conference split by DivisionID 1 and 2. Division 1 members are
    ''' collected first, then division 2, and each half is shuffled separately. When each division
    ''' has six members, template slots 1 to 6 are therefore always division 1 teams and slots 7 to
    ''' 12 division 2 teams. The rows come from Sched12b, the table the 12b conferences read, and
    ''' home and away swap in even seasons.
    ''' </summary>
    Private Sub ScheduleConference12e(ByVal SharedConfID As Short)
        Dim TeamSchedule(2) As Short
        Dim i As Short
        Dim TempShared(12) As Short
        Dim k As Short

        Dim TemporaryArray(12) As Short
        Dim temp As Short
        Dim j As Short
        Dim m As Boolean
        Dim GameNumber As Short
        Dim cSched As clsSchedule

        ' k carries on from the first loop into the second, so division 2 members follow division
        ' 1 in TempShared.
        k = 0
        For i = 1 To TeamList.Count()
            If TeamList.Item(i).ConferenceID = SharedConfID And TeamList.Item(i).DivisionID = 1 Then
                k = k + 1
                TempShared(k) = TeamList.Item(i).TeamID
            End If
        Next

        For i = 1 To TeamList.Count()
            If TeamList.Item(i).ConferenceID = SharedConfID And TeamList.Item(i).DivisionID = 2 Then
                k = k + 1
                TempShared(k) = TeamList.Item(i).TeamID
            End If
        Next

        ' Shuffles slots 1 to 6 among themselves.
        For j = 1 To 6
            m = False
            Do While m = False
                m = True
                temp = Int(Rnd() * 6) + 1
                For k = 1 To 6
                    If TemporaryArray(k) = temp Then
                        m = False
                    End If
                Next k
                If m = True Then
                    TemporaryArray(j) = temp
                End If
            Loop
        Next j

        ' The second shuffle draws 7 to 12 and checks only positions 7 to 12, so values never
        ' cross between the halves.
        For j = 7 To 12
            m = False
            Do While m = False
                m = True
                temp = Int(Rnd() * 6) + 7
                For k = 7 To 12
                    If TemporaryArray(k) = temp Then
                        m = False
                    End If
                Next k
                If m = True Then
                    TemporaryArray(j) = temp
                End If
            Loop
        Next j

        'change temp array endpoints to Shared array
        For j = 1 To 12
            ' Maps all twelve slot numbers to team IDs in one pass. Example: if position 8 drew
            ' 11, slot 8 is the fifth division 2 member.
            TemporaryArray(j) = TempShared(TemporaryArray(j))
        Next j

        'Basic Weeks
        'see which day to get schedule for team
        If ConfLevels(SharedConfID) = 1 Then
            TeamSchedule(1) = 44
            TeamSchedule(2) = 47
        ElseIf ConfLevels(SharedConfID) = 2 Then
            TeamSchedule(1) = 45
            TeamSchedule(2) = 48
        ElseIf ConfLevels(SharedConfID) = 3 Then
            TeamSchedule(1) = 46
            TeamSchedule(2) = 49
        End If

        cDB1 = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\default.dat", True, True)
        cRS1 = cDB1.OpenRecordset("SELECT * FROM Sched12b")

        Do Until cRS1.EOF
            cSched = New clsSchedule
            If cRS1.Fields("GameNumber").Value = 1 Then
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TeamSchedule(1)
            ElseIf cRS1.Fields("GameNumber").Value = 2 Then
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TeamSchedule(2)
            End If
            cSched.GameDate = GameNumber
            cSched.HomeSeed = 0
            cSched.Locked = True
            cSched.Tournament = False
            cSched.VisitorSeed = 0
            GamesScheduled += 1
            cSched.GameNo = GamesScheduled

            If League.SeasonID Mod 2 > 0 Then
                cSched.Home = TemporaryArray(cRS1.Fields("Home").Value)
                cSched.Visitor = TemporaryArray(cRS1.Fields("Away").Value)
            Else
                cSched.Home = TemporaryArray(cRS1.Fields("Away").Value)
                cSched.Visitor = TemporaryArray(cRS1.Fields("Home").Value)
            End If
            ScheduleList(GameNumber).Add(cSched)
            cRS1.MoveNext()
        Loop
        cRS1.Close()
        cDB1.Close()
    End Sub

    ''' <summary>
    ''' Thirteen-member version reading Sched13a, with three game numbers per template week. Like
    ''' ScheduleConference11b it ignores ConfLevels, here using days 44, 47 and 49 of the first
    ''' week. Orientation is taken from the rows.
    ''' </summary>
    Private Sub ScheduleConference13a(ByVal SharedConfID As Short)
        Dim TeamSchedule(3) As Short
        Dim i As Short
        Dim TempShared(13) As Short
        Dim k As Short

        Dim TemporaryArray(13) As Short
        Dim temp As Short
        Dim j As Short
        Dim m As Boolean
        Dim GameNumber As Short
        Dim cSched As clsSchedule

        'set Temporary number from SharedArray()
        k = 0
        For i = 1 To TeamList.Count()
            If TeamList.Item(i).ConferenceID = SharedConfID Then
                k = k + 1
                TempShared(k) = TeamList.Item(i).TeamID
            End If
        Next

        'set up array for temp give and take
        For j = 1 To 13
            m = False
            Do While m = False
                m = True
                temp = Int(Rnd() * 13) + 1
                For k = 1 To 13
                    If TemporaryArray(k) = temp Then
                        m = False
                    End If
                Next k
                If m = True Then
                    TemporaryArray(j) = temp
                End If
            Loop
        Next j

        'change temp array endpoints to Shared array
        For j = 1 To 13
            TemporaryArray(j) = TempShared(TemporaryArray(j))
        Next j

        'Basic Weeks
        'see which day to get schedule for team
        TeamSchedule(1) = 44
        TeamSchedule(2) = 47
        TeamSchedule(3) = 49

        cDB1 = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\default.dat", True, True)
        cRS1 = cDB1.OpenRecordset("SELECT * FROM Sched13a")

        Do Until cRS1.EOF
            cSched = New clsSchedule
            If cRS1.Fields("GameNumber").Value = 1 Then
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TeamSchedule(1)
            ElseIf cRS1.Fields("GameNumber").Value = 2 Then
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TeamSchedule(2)
            ElseIf cRS1.Fields("GameNumber").Value = 3 Then
                ' Example: WeekNumber 2 and GameNumber 3 give 7 + 49 = 56.
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TeamSchedule(3)
            End If
            cSched.GameDate = GameNumber
            cSched.Home = TemporaryArray(cRS1.Fields("Home").Value)
            cSched.HomeSeed = 0
            cSched.Locked = True
            cSched.Tournament = False
            cSched.Visitor = TemporaryArray(cRS1.Fields("Away").Value)
            cSched.VisitorSeed = 0
            GamesScheduled += 1
            cSched.GameNo = GamesScheduled

            ScheduleList(GameNumber).Add(cSched)
            cRS1.MoveNext()
        Loop
        cRS1.Close()
        cDB1.Close()
    End Sub

    ''' <summary>
    ''' Fourteen-member version reading Sched14a. It deals slots at random as the smaller
    ''' conferences do, and adds the even-season home and away swap used by the twelve-member fixed
    ''' placements.
    ''' </summary>
    Private Sub ScheduleConference14a(ByVal SharedConfID As Short)
        Dim TeamSchedule(2) As Short
        Dim i As Short
        Dim TempShared(14) As Short
        Dim k As Short

        Dim TemporaryArray(14) As Short
        Dim temp As Short
        Dim j As Short
        Dim m As Boolean
        Dim GameNumber As Short
        Dim cSched As clsSchedule

        'set Temporary number from SharedArray()
        k = 0
        For i = 1 To TeamList.Count()
            If TeamList.Item(i).ConferenceID = SharedConfID Then
                k = k + 1
                TempShared(k) = TeamList.Item(i).TeamID
            End If
        Next

        'set up array for temp give and take
        For j = 1 To 14
            m = False
            Do While m = False
                m = True
                temp = Int(Rnd() * 14) + 1
                For k = 1 To 14
                    If TemporaryArray(k) = temp Then
                        m = False
                    End If
                Next k
                If m = True Then
                    TemporaryArray(j) = temp
                End If
            Loop
        Next j

        'change temp array endpoints to Shared array
        For j = 1 To 14
            TemporaryArray(j) = TempShared(TemporaryArray(j))
        Next j

        'Basic Weeks
        'see which day to get schedule for team
        If ConfLevels(SharedConfID) = 1 Then
            TeamSchedule(1) = 44
            TeamSchedule(2) = 47
        ElseIf ConfLevels(SharedConfID) = 2 Then
            TeamSchedule(1) = 45
            TeamSchedule(2) = 48
        ElseIf ConfLevels(SharedConfID) = 3 Then
            TeamSchedule(1) = 46
            TeamSchedule(2) = 49
        End If

        cDB1 = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\default.dat", True, True)
        cRS1 = cDB1.OpenRecordset("SELECT * FROM Sched14a")

        Do Until cRS1.EOF
            cSched = New clsSchedule
            If cRS1.Fields("GameNumber").Value = 1 Then
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TeamSchedule(1)
            ElseIf cRS1.Fields("GameNumber").Value = 2 Then
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TeamSchedule(2)
            End If
            cSched.GameDate = GameNumber
            cSched.HomeSeed = 0
            cSched.Locked = True
            cSched.Tournament = False
            ' An odd SeasonID keeps the row's orientation and an even one swaps it; the swap is
            ' applied after the random slot deal.
            If League.SeasonID Mod 2 > 0 Then
                cSched.Home = TemporaryArray(cRS1.Fields("Home").Value)
                cSched.Visitor = TemporaryArray(cRS1.Fields("Away").Value)
            Else
                cSched.Home = TemporaryArray(cRS1.Fields("Away").Value)
                cSched.Visitor = TemporaryArray(cRS1.Fields("Home").Value)
            End If
            cSched.VisitorSeed = 0
            GamesScheduled += 1
            cSched.GameNo = GamesScheduled

            ScheduleList(GameNumber).Add(cSched)
            cRS1.MoveNext()
        Loop
        cRS1.Close()
        cDB1.Close()
    End Sub

    ''' <summary>
    ''' Sixteen-member version reading Sched16a; exactly sixteen members are required. Members go
    ''' through a fixed placement chosen by season parity, then a random rotation by whole blocks of
    ''' four, then a fixed scatter into slots. Home and away are also swapped in even seasons.
    ''' </summary>
    Private Sub ScheduleConference16a(ByVal SharedConfID As Short)

        Dim TempShared(16) As Short
        Dim k As Short
        Dim i As Short
        Dim TemporaryArray(16) As Short
        Dim TemporaryArray2(16) As Short
        Dim TempSchedule(2) As Short
        Dim GameNumber As Short
        Dim cSched As clsSchedule

        'set Temporary number from SharedArray()
        k = 0
        For i = 1 To TeamList.Count()
            If TeamList.Item(i).ConferenceID = SharedConfID Then
                k = k + 1
                TempShared(k) = TeamList.Item(i).TeamID
            End If
        Next

        'set up array for temp
        If League.SeasonID Mod 2 > 0 Then
            ' Odd-season placement: slot s receives the member numbered on the right; for example,
            ' slot 4 gets member 15 and slot 13 gets member 8.
            TemporaryArray(1) = TempShared(1)
            TemporaryArray(2) = TempShared(2)
            TemporaryArray(3) = TempShared(5)
            TemporaryArray(4) = TempShared(15)
            TemporaryArray(5) = TempShared(14)
            TemporaryArray(6) = TempShared(7)
            TemporaryArray(7) = TempShared(3)
            TemporaryArray(8) = TempShared(4)
            TemporaryArray(9) = TempShared(10)
            TemporaryArray(10) = TempShared(11)
            TemporaryArray(11) = TempShared(12)
            TemporaryArray(12) = TempShared(13)
            TemporaryArray(13) = TempShared(8)
            TemporaryArray(14) = TempShared(6)
            TemporaryArray(15) = TempShared(16)
            TemporaryArray(16) = TempShared(9)
        Else
            ' Even-season placement, a different fixed order; for example, slot 1 gets member 5
            ' and slot 3 gets member 1.
            TemporaryArray(1) = TempShared(5)
            TemporaryArray(2) = TempShared(15)
            TemporaryArray(3) = TempShared(1)
            TemporaryArray(4) = TempShared(2)
            TemporaryArray(5) = TempShared(4)
            TemporaryArray(6) = TempShared(3)
            TemporaryArray(7) = TempShared(7)
            TemporaryArray(8) = TempShared(14)
            TemporaryArray(9) = TempShared(12)
            TemporaryArray(10) = TempShared(13)
            TemporaryArray(11) = TempShared(10)
            TemporaryArray(12) = TempShared(11)
            TemporaryArray(13) = TempShared(16)
            TemporaryArray(14) = TempShared(9)
            TemporaryArray(15) = TempShared(6)
            TemporaryArray(16) = TempShared(8)
        End If

        Dim RandomNum As Short
        Dim TeamCount As Short
        Dim j As Short
        TeamCount = 0
        ' RandomNum 1 copies the order unchanged, while 2, 3 and 4 rotate it left by 4, 8 and 12
        ' places. Example: with RandomNum 3, TemporaryArray2 entries 1 to 8 are the old entries 9
        ' to 16 and entries 9 to 16 are the old 1 to 8.
        RandomNum = Int(Rnd() * 4) + 1
        If RandomNum = 1 Then
            For j = 1 To 16
                TemporaryArray2(j) = TemporaryArray(j)
            Next
        ElseIf RandomNum = 2 Then
            For j = 5 To 16
                TeamCount = TeamCount + 1
                TemporaryArray2(TeamCount) = TemporaryArray(j)
            Next
            For j = 1 To 4
                TeamCount = TeamCount + 1
                TemporaryArray2(TeamCount) = TemporaryArray(j)
            Next
        ElseIf RandomNum = 3 Then
            For j = 9 To 16
                TeamCount = TeamCount + 1
                TemporaryArray2(TeamCount) = TemporaryArray(j)
            Next
            For j = 1 To 8
                TeamCount = TeamCount + 1
                TemporaryArray2(TeamCount) = TemporaryArray(j)
            Next
        ElseIf RandomNum = 4 Then
            For j = 13 To 16
                TeamCount = TeamCount + 1
                TemporaryArray2(TeamCount) = TemporaryArray(j)
            Next
            For j = 1 To 12
                TeamCount = TeamCount + 1
                TemporaryArray2(TeamCount) = TemporaryArray(j)
            Next
        End If
        ' Scatter back into slots: rotated entries 1 to 4 go to slots 1, 2, 5 and 15, entries 5 to
        ' 8 to slots 3, 4, 7 and 14, entries 9 to 12 to slots 10 to 13, and entries 13 to 16 to
        ' slots 6, 8, 9 and 16. A rotation therefore moves whole groups of four members between
        ' these slot sets. Reading from the TemporaryArray2 copy is what lets TemporaryArray be
        ' overwritten without losing entries.
        TemporaryArray(1) = TemporaryArray2(1)
        TemporaryArray(2) = TemporaryArray2(2)
        TemporaryArray(5) = TemporaryArray2(3)
        TemporaryArray(15) = TemporaryArray2(4)
        TemporaryArray(3) = TemporaryArray2(5)
        TemporaryArray(4) = TemporaryArray2(6)
        TemporaryArray(7) = TemporaryArray2(7)
        TemporaryArray(14) = TemporaryArray2(8)
        TemporaryArray(10) = TemporaryArray2(9)
        TemporaryArray(11) = TemporaryArray2(10)
        TemporaryArray(12) = TemporaryArray2(11)
        TemporaryArray(13) = TemporaryArray2(12)
        TemporaryArray(6) = TemporaryArray2(13)
        TemporaryArray(8) = TemporaryArray2(14)
        TemporaryArray(9) = TemporaryArray2(15)
        TemporaryArray(16) = TemporaryArray2(16)

        'Basic Weeks
        'see which day to get schedule for team
        If ConfLevels(SharedConfID) = 1 Then
            TempSchedule(1) = 44
            TempSchedule(2) = 47
        ElseIf ConfLevels(SharedConfID) = 2 Then
            TempSchedule(1) = 45
            TempSchedule(2) = 48
        ElseIf ConfLevels(SharedConfID) = 3 Then
            TempSchedule(1) = 46
            TempSchedule(2) = 49
        End If

        cDB1 = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\default.dat", True, True)
        cRS1 = cDB1.OpenRecordset("SELECT * FROM Sched16a")

        Do Until cRS1.EOF
            cSched = New clsSchedule
            If cRS1.Fields("GameNumber").Value = 1 Then
                ' Example: WeekNumber 10 and GameNumber 2 at level 1 give 63 + 47 = 110.
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TempSchedule(1)
            ElseIf cRS1.Fields("GameNumber").Value = 2 Then
                GameNumber = ((cRS1.Fields("WeekNumber").Value - 1) * 7) + TempSchedule(2)
            End If
            cSched.GameDate = GameNumber
            cSched.HomeSeed = 0
            cSched.Locked = True
            cSched.Tournament = False
            ' This parity swap comes on top of the placement already chosen by parity.
            If League.SeasonID Mod 2 > 0 Then
                cSched.Home = TemporaryArray(cRS1.Fields("Home").Value)
                cSched.Visitor = TemporaryArray(cRS1.Fields("Away").Value)
            Else
                cSched.Home = TemporaryArray(cRS1.Fields("Away").Value)
                cSched.Visitor = TemporaryArray(cRS1.Fields("Home").Value)
            End If
            cSched.VisitorSeed = 0
            GamesScheduled += 1
            cSched.GameNo = GamesScheduled

            ScheduleList(GameNumber).Add(cSched)
            cRS1.MoveNext()
        Loop
        cRS1.Close()
        cDB1.Close()
    End Sub

    ''' <summary>
    ''' Picks 80 teams for eight preseason events and books them. Teams are sorted by the sum of
    ''' current and historical prestige and walked from the top, each with a 75 percent chance of
    ''' being picked, so entrants lean toward the most prestigious teams without being strictly the
    ''' top 80. Events 1 and 2 take 16 teams and events 3 to 8 take 8, which adds up to exactly 80.
    ''' </summary>
    Private Sub SchedulePreseason()
        Dim TestBool As Boolean
        Dim i As Short
        Dim PreseasonGame As Short
        Dim j As Short
        Dim k As Short
        Dim VisitorList(352) As Short
        Dim RoundNumber As Short
        Dim TournamentArray2(352) As Short
        Dim TeamGetGames As Short
        Dim SchoolSize As Short

        ' TournamentArray is a field, so it is cleared on each run; a 0 in a column means the seat
        ' is open.
        For j = 1 To 8
            For k = 1 To 16
                TournamentArray(j, k) = 0
            Next
        Next

        ' Parallel arrays: TournamentArray2 holds team IDs and VisitorList holds the prestige sum
        ' at the same index.
        For i = 1 To TeamList.Count()
            TournamentArray2(i) = TeamList.Item(i).TeamID
            VisitorList(i) = TeamList.Item(i).CurrentPrestige + TeamList.Item(i).HistoricalPrestige
        Next i

        ' Bubble sort, descending by prestige sum, swapping both arrays together. The strict <
        ' keeps teams with equal sums in TeamList order.
        For j = 1 To TeamList.Count()
            For k = 1 To (TeamList.Count() - 1)
                If VisitorList(k) < VisitorList(k + 1) Then
                    SchoolSize = VisitorList(k)
                    VisitorList(k) = VisitorList(k + 1)
                    VisitorList(k + 1) = SchoolSize
                    PreseasonGame = TournamentArray2(k)
                    TournamentArray2(k) = TournamentArray2(k + 1)
                    TournamentArray2(k + 1) = PreseasonGame
                End If
            Next k
        Next j

        'TeamGetGames equals number of teams still to place in a tournament
        'PreseasonGame equals position in the prestige list
        TeamGetGames = 80
        ' Starts before the first list entry; each loop iteration advances it by one, whether or
        ' not that team is picked.
        PreseasonGame = 0
        Do While TeamGetGames > 0
            PreseasonGame = PreseasonGame + 1
            'use RNG to see if a team is chosen
            'if yes, then find the tournament for the team
            i = Int(100 * Rnd()) + 1
            ' 75 in 100 chance that the current team is picked. A picked team gets its Tourney
            ' flag and an event.
            If i <= 75 Then
                TeamGetGames = TeamGetGames - 1
                Tourney(TournamentArray2(PreseasonGame)) = True
                i = Int(100 * Rnd()) + 1
                ' Event choice: a draw of 1 to 30 goes to event 1 if its 16th seat is open;
                ' otherwise a draw up to 70 goes to event 2 if it has room. Example: a draw of 20
                ' while event 1 is full still lands in event 2. Any other case falls through to
                ' the search below.
                If i <= 30 And TournamentArray(1, 16) = 0 Then
                    RoundNumber = 1
                ElseIf i <= 70 And TournamentArray(2, 16) = 0 Then
                    RoundNumber = 2
                Else
                    ' SchoolSize is reused here as an attempt counter, capped at 100.
                    SchoolSize = 0
                    TestBool = False
                    Do While TestBool = False
                        SchoolSize = SchoolSize + 1
                        If SchoolSize >= 100 Then
                            SchoolSize = 100
                        End If
                        ' Tries a random event from 3 to 8 and takes it when its eighth seat is
                        ' open.
                        i = Int(6 * Rnd()) + 3
                        If TournamentArray(i, 8) = 0 Then
                            TestBool = True
                            RoundNumber = i
                        End If
                        ' After 10 failed attempts, events 1 and 2 become acceptable too. Because
                        ' total capacity equals the 80 picks, some seat is still open for every
                        ' pick.
                        If TestBool = False And SchoolSize >= 10 Then
                            If TournamentArray(1, 16) = 0 Then
                                TestBool = True
                                RoundNumber = 1
                            ElseIf TournamentArray(2, 16) = 0 Then
                                TestBool = True
                                RoundNumber = 2
                            End If
                        End If
                    Loop
                End If
                ' Seats the team in the first open column; setting j to 16 ends the loop. Since
                ' columns fill in order, the column is the team's prestige rank within the event.
                For j = 1 To 16
                    If TournamentArray(RoundNumber, j) = 0 Then
                        TournamentArray(RoundNumber, j) = TournamentArray2(PreseasonGame)
                        j = 16
                    End If
                Next j
            End If
        Loop
        ' Books events 1 and 2 with the 16-team layout and events 3 to 8 with the 8-team layout,
        ' one progress step each, which gives the 8 steps counted in InitializeSchedule.
        For j = 1 To 2
            Call SchedulePreseasonRound1(j)
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
        Next j

        For j = 3 To 8
            Call SchedulePreseasonRound3_8(j)
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
        Next j
    End Sub

    ''' <summary>
    ''' Books a 16-team event: eight first-round games with teams, then seven empty games for the
    ''' later rounds. It then closes, for all 16 entrants, the weekly slots those days occupy. Event
    ''' 1 starts on day 1 and event 2 on day 2.
    ''' </summary>
    Private Sub SchedulePreseasonRound1(ByVal RoundNumber As Short)
        Dim GameDay As Short
        Dim i As Short
        Dim j As Short
        Dim StartDay As Short
        Dim PreseasonGame As Short
        Dim cSched As clsSchedule
        If RoundNumber = 1 Then
            StartDay = 1
        ElseIf RoundNumber = 2 Then
            StartDay = 2
        End If
        ' Column i hosts column 17 - i, so seeds pair 1 v 16, 2 v 15 and so on down to 8 v 9, with
        ' the lower seed number at home; both seeds are stored on the game.
        For i = 1 To 8
            j = i
            PreseasonGame = 17 - i
            GameDay = StartDay
            cSched = New clsSchedule
            cSched.GameDate = GameDay
            cSched.Home = TournamentArray(RoundNumber, j)
            cSched.HomeSeed = j
            cSched.Locked = True
            cSched.Tournament = True
            cSched.TournamentNumber = RoundNumber
            cSched.Visitor = TournamentArray(RoundNumber, PreseasonGame)
            cSched.VisitorSeed = PreseasonGame
            GamesScheduled += 1
            cSched.GameNo = GamesScheduled

            ScheduleList(GameDay).Add(cSched)
        Next i
        ' Seven empty games with teams set to 0 complete the bracket: four on StartDay + 2, two on
        ' StartDay + 4 and one on StartDay + 6. For event 2 these are days 4, 6 and 8.
        For i = 1 To 7
            If i <= 4 Then
                GameDay = StartDay + 2
            ElseIf i <= 6 Then
                GameDay = StartDay + 4
            Else
                GameDay = StartDay + 6
            End If
            cSched = New clsSchedule
            cSched.GameDate = GameDay
            cSched.Home = 0
            cSched.HomeSeed = 0
            cSched.Locked = True
            cSched.Tournament = True
            cSched.TournamentNumber = RoundNumber
            cSched.Visitor = 0
            cSched.VisitorSeed = 0
            GamesScheduled += 1
            cSched.GameNo = GamesScheduled

            ScheduleList(GameDay).Add(cSched)
        Next i
        ' The event spans days 1 to 7 or 2 to 8. That covers all three of week 1's slots, plus day
        ' 8, which is week 2's HomeTimesPlayed slot; all four are closed for every entrant.
        For i = 1 To 16
            TeamIDArray(TournamentArray(RoundNumber, i), 1) = False
            VisTimesPlayed(TournamentArray(RoundNumber, i), 1) = False
            HomeTimesPlayed(TournamentArray(RoundNumber, i), 1) = False
            HomeTimesPlayed(TournamentArray(RoundNumber, i), 2) = False
        Next i
    End Sub

    ''' <summary>
    ''' Books an 8-team event: four first-round games and three empty later-round games over three
    ''' consecutive days, then closes the weekly slots those days fall in.
    ''' </summary>
    Private Sub SchedulePreseasonRound3_8(ByVal RoundNumber As Short)
        Dim GameDay As Short
        Dim i As Short
        Dim j As Short
        Dim StartDay As Short
        Dim PreseasonGame As Short
        Dim cSched As clsSchedule
        ' Start days: event 3 on day 6, event 4 on day 9, event 5 on day 13, event 6 on day 27,
        ' event 7 on day 34 and event 8 on day 41. Any other RoundNumber leaves StartDay at 0.
        If RoundNumber = 3 Then
            StartDay = 6
        ElseIf RoundNumber = 4 Then
            StartDay = 9
        ElseIf RoundNumber = 5 Then
            StartDay = 13
        ElseIf RoundNumber = 6 Then
            StartDay = 27
        ElseIf RoundNumber = 7 Then
            StartDay = 34
        ElseIf RoundNumber = 8 Then
            StartDay = 41
        End If
        ' Column i hosts column 9 - i: 1 v 8, 2 v 7, 3 v 6 and 4 v 5.
        For i = 1 To 4
            j = i
            PreseasonGame = 9 - i
            GameDay = StartDay
            cSched = New clsSchedule
            cSched.GameDate = StartDay
            cSched.Home = TournamentArray(RoundNumber, j)
            cSched.HomeSeed = j
            cSched.Locked = True
            cSched.Tournament = True
            cSched.TournamentNumber = RoundNumber
            cSched.Visitor = TournamentArray(RoundNumber, PreseasonGame)
            cSched.VisitorSeed = PreseasonGame
            GamesScheduled += 1
            cSched.GameNo = GamesScheduled

            ScheduleList(GameDay).Add(cSched)
        Next i
        ' Two empty games go on StartDay + 1 and one on StartDay + 2.
        For i = 1 To 3
            If i <= 2 Then
                GameDay = StartDay + 1
            Else
                GameDay = StartDay + 2
            End If
            cSched = New clsSchedule
            cSched.GameDate = GameDay
            cSched.Home = 0
            cSched.HomeSeed = 0
            cSched.Locked = True
            cSched.Tournament = True
            cSched.TournamentNumber = RoundNumber
            cSched.Visitor = 0
            cSched.VisitorSeed = 0
            GamesScheduled += 1
            cSched.GameNo = GamesScheduled

            ScheduleList(GameDay).Add(cSched)
        Next i
        ' The closed slots follow from the event days. Example: event 5 runs days 13 to 15,
        ' overlapping week 2's 5-to-7 slot (days 12 to 14) and week 3's day-1 slot (day 15). Event
        ' 4, on days 9 to 11, exactly covers week 2's 2-to-4 slot. Only the eight seated columns
        ' are updated.
        If RoundNumber = 3 Then
            For i = 1 To 8
                VisTimesPlayed(TournamentArray(RoundNumber, i), 1) = False
                HomeTimesPlayed(TournamentArray(RoundNumber, i), 2) = False
            Next i
        ElseIf RoundNumber = 4 Then
            For i = 1 To 8
                TeamIDArray(TournamentArray(RoundNumber, i), 2) = False
            Next i
        ElseIf RoundNumber = 5 Then
            For i = 1 To 8
                VisTimesPlayed(TournamentArray(RoundNumber, i), 2) = False
                HomeTimesPlayed(TournamentArray(RoundNumber, i), 3) = False
            Next i
        ElseIf RoundNumber = 6 Then
            For i = 1 To 8
                VisTimesPlayed(TournamentArray(RoundNumber, i), 4) = False
                HomeTimesPlayed(TournamentArray(RoundNumber, i), 5) = False
            Next i
        ElseIf RoundNumber = 7 Then
            For i = 1 To 8
                VisTimesPlayed(TournamentArray(RoundNumber, i), 5) = False
                HomeTimesPlayed(TournamentArray(RoundNumber, i), 6) = False
            Next i
        ElseIf RoundNumber = 8 Then
            For i = 1 To 8
                VisTimesPlayed(TournamentArray(RoundNumber, i), 6) = False
                HomeTimesPlayed(TournamentArray(RoundNumber, i), 7) = False
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Books bracket-buster games, rival games and then random non-conference pairings until each
    ''' team's ConfTeamCount reaches 0. Arrays filled by team ID elsewhere are read here by TeamList
    ''' position, and positions are stored as Home and Visitor, so each team's TeamID must equal its
    ''' position in TeamList. Human-owned teams are paired first, so their ScheduleLevel shapes
    ''' their opponents before the other teams fill up; every pairing also uses up one of the
    ''' opponent's games.
    ''' </summary>
    Private Sub ScheduleNonConference()
        Dim i As Boolean
        Dim tempDate As Short
        Dim b As Short
        Dim NoTourney As Boolean
        Dim j As Boolean
        Dim ConfSchedule(2) As Short
        Dim Tries As Short
        Dim SlotType As Short
        Dim Temp As Short
        Dim a As Short
        Dim z As Short
        Dim SchedType As Short
        Dim Count As Short
        Dim SlotIndex As Short
        Dim cSched As clsSchedule

        For a = 1 To TeamList.Count()

            ' Sets the non-conference target per conference type, between 8 and 12 games. i
            ' records whether week 7's first two slots stay open: True for 8a, 11c, 14a and 16a.
            ' An unlisted type leaves ConfTeamCount(a) at 0 and i as it was set for the previous
            ' team.
            If ConferenceList.Item(TeamList.Item(a).ConferenceID).GetConfType = "8a" Then
                i = True
                ConfTeamCount(a) = 12
            ElseIf ConferenceList.Item(TeamList.Item(a).ConferenceID).GetConfType = "9a" Then
                i = False
                ConfTeamCount(a) = 10
            ElseIf ConferenceList.Item(TeamList.Item(a).ConferenceID).GetConfType = "10a" Then
                i = False
                ConfTeamCount(a) = 8
            ElseIf ConferenceList.Item(TeamList.Item(a).ConferenceID).GetConfType = "11a" Then
                i = False
                ConfTeamCount(a) = 10
            ElseIf ConferenceList.Item(TeamList.Item(a).ConferenceID).GetConfType = "11b" Then
                i = False
                ConfTeamCount(a) = 8
            ElseIf ConferenceList.Item(TeamList.Item(a).ConferenceID).GetConfType = "11c" Then
                i = True
                ConfTeamCount(a) = 12
            ElseIf ConferenceList.Item(TeamList.Item(a).ConferenceID).GetConfType = "12a" Then
                i = False
                ConfTeamCount(a) = 10
            ElseIf ConferenceList.Item(TeamList.Item(a).ConferenceID).GetConfType = "12b" Then
                i = False
                ConfTeamCount(a) = 10
            ElseIf ConferenceList.Item(TeamList.Item(a).ConferenceID).GetConfType = "12c" Then
                i = False
                ConfTeamCount(a) = 8
            ElseIf ConferenceList.Item(TeamList.Item(a).ConferenceID).GetConfType = "12d" Then
                i = False
                ConfTeamCount(a) = 12
            ElseIf ConferenceList.Item(TeamList.Item(a).ConferenceID).GetConfType = "12e" Then
                i = False
                ConfTeamCount(a) = 10
            ElseIf ConferenceList.Item(TeamList.Item(a).ConferenceID).GetConfType = "13a" Then
                i = False
                ConfTeamCount(a) = 8
            ElseIf ConferenceList.Item(TeamList.Item(a).ConferenceID).GetConfType = "14a" Then
                i = True
                ConfTeamCount(a) = 10
            ElseIf ConferenceList.Item(TeamList.Item(a).ConferenceID).GetConfType = "16a" Then
                i = True
                ConfTeamCount(a) = 10
            End If
            If i = False Then
                ' Week 7's first and second slots are days 44 to 49, the same days the conference
                ' templates use for their first week, so these teams keep only week 7's day-1 slot
                ' (day 43).
                TeamIDArray(a, 7) = False
                VisTimesPlayed(a, 7) = False
            End If

            If Tourney(a) = False Then
                ' Teams not in a preseason event get one extra game; for example, a 9a team that
                ' was not entered aims for 11.
                ConfTeamCount(a) = ConfTeamCount(a) + 1
            End If
        Next

        For a = 1 To TeamList.Count()
            ' A pre-set bracket-buster opponent b is booked first, on day 24, with a hosting. The
            ' field is then cleared on the team, so the pairing is used once.
            If TeamList.Item(a).BracketBuster > 0 Then
                b = TeamList.Item(a).BracketBuster
                ConfTeamCount(a) = ConfTeamCount(a) - 1
                ConfTeamCount(b) = ConfTeamCount(b) - 1
                TeamList.Item(a).BracketBuster = 0

                ' Each side is recorded in the other's opponent list, so the random pass cannot
                ' pair them again.
                For z = 1 To 20
                    If ConfGames(a, z) = 0 Then
                        ConfGames(a, z) = b
                        z = 20
                    End If
                Next
                For z = 1 To 20
                    If ConfGames(b, z) = 0 Then
                        ConfGames(b, z) = a
                        z = 20
                    End If
                Next

                cSched = New clsSchedule
                ' Day 24 is week 4's first slot at level 2; TeamIDArray week 4 is closed for both
                ' teams whatever their levels.
                tempDate = 24
                TeamIDArray(a, 4) = False
                TeamIDArray(b, 4) = False
                cSched.GameDate = tempDate
                cSched.HomeSeed = 0
                cSched.Locked = True
                cSched.Tournament = False
                cSched.TournamentNumber = 0
                cSched.VisitorSeed = 0
                cSched.Home = a
                cSched.Visitor = b
                GamesScheduled += 1
                cSched.GameNo = GamesScheduled
                ScheduleList(tempDate).Add(cSched)

                iIncrements = iIncrements + 1
                frmPopup.MoveBar()
            End If
        Next

        'Odd seasons schedule Extra Non-Conference games with NCRival
        If League.SeasonID Mod 2 > 0 Then
            ' Odd seasons walk up the list and book a rival pair only from its lower-index team
            ' (NCRival > a), which hosts; each mutual pair is therefore booked once.
            For a = 1 To TeamList.Count()
                If TeamList.Item(a).NCRival > 0 And TeamList.Item(a).NCRival > a Then
                    b = TeamList.Item(a).NCRival
                    ConfTeamCount(a) = ConfTeamCount(a) - 1
                    ConfTeamCount(b) = ConfTeamCount(b) - 1

                    For z = 1 To 20
                        If ConfGames(a, z) = 0 Then
                            ConfGames(a, z) = b
                            z = 20
                        End If
                    Next
                    For z = 1 To 20
                        If ConfGames(b, z) = 0 Then
                            ConfGames(b, z) = a
                            z = 20
                        End If
                    Next

                    cSched = New clsSchedule
                    ' Day 31 is week 5's first slot at level 2; both teams lose that slot.
                    tempDate = 31
                    TeamIDArray(a, 5) = False
                    TeamIDArray(b, 5) = False
                    cSched.GameDate = tempDate
                    cSched.HomeSeed = 0
                    cSched.Locked = True
                    cSched.Tournament = False
                    cSched.TournamentNumber = 0
                    cSched.VisitorSeed = 0
                    cSched.Home = a
                    cSched.Visitor = b
                    GamesScheduled += 1
                    cSched.GameNo = GamesScheduled
                    ScheduleList(tempDate).Add(cSched)

                    iIncrements = iIncrements + 1
                    frmPopup.MoveBar()
                End If
            Next

        'Even seasons schedule Extra Non-Conference games with NCRival
        Else
            ' Even seasons walk down the list and book from the higher-index team (NCRival < a),
            ' which now hosts, so a mutual rival pair alternates hosts by season.
            For a = TeamList.Count() To 1 Step -1
                If TeamList.Item(a).NCRival > 0 And TeamList.Item(a).NCRival < a Then
                    b = TeamList.Item(a).NCRival
                    ConfTeamCount(a) = ConfTeamCount(a) - 1
                    ConfTeamCount(b) = ConfTeamCount(b) - 1

                    For z = 1 To 20
                        If ConfGames(a, z) = 0 Then
                            ConfGames(a, z) = b
                            z = 20
                        End If
                    Next
                    For z = 1 To 20
                        If ConfGames(b, z) = 0 Then
                            ConfGames(b, z) = a
                            z = 20
                        End If
                    Next

                    cSched = New clsSchedule
                    tempDate = 31
                    TeamIDArray(a, 5) = False
                    TeamIDArray(b, 5) = False
                    cSched.GameDate = tempDate
                    cSched.HomeSeed = 0
                    cSched.Locked = True
                    cSched.Tournament = False
                    cSched.TournamentNumber = 0
                    cSched.VisitorSeed = 0
                    cSched.Home = a
                    cSched.Visitor = b
                    GamesScheduled += 1
                    cSched.GameNo = GamesScheduled
                    ScheduleList(tempDate).Add(cSched)

                    iIncrements = iIncrements + 1
                    frmPopup.MoveBar()

                End If
            Next
        End If

        'Schedule games
        For SchedType = 1 To 2

            ' SchedType 1 handles human-owned teams and SchedType 2 the rest; every team falls in
            ' exactly one pass.
            For a = 1 To TeamList.Count()
                If (TeamList.Item(a).HumanOwned = True And SchedType = 1) Or (TeamList.Item(a).HumanOwned = False And SchedType = 2) Then
                    If TeamList.Item(a).ScheduleLevel < 3 Then
                        ' Temp is a's home-game allowance. Example: ConfTeamCount 11 gives Int(11
                        ' / 2) = 5, so level 1 or 2 allows 8 home games, level 3 allows 6, and a
                        ' level above 3 allows 4.
                        Temp = Int(ConfTeamCount(a) / 2) + 3
                    ElseIf TeamList.Item(a).ScheduleLevel = 3 Then
                        Temp = Int(ConfTeamCount(a) / 2) + 1
                    Else
                        Temp = Int(ConfTeamCount(a) / 2) - 1
                    End If
                    ' The count may already be 0 or below because other teams' bookings used it
                    ' up; in that case no games are added for a.
                    Do Until ConfTeamCount(a) <= 0
                        PSDoevents()
                        j = False
                        'Tries equals number of rounds schedule is allowed to run
                        SlotIndex = 0
                        SlotType = 0
                        ' Tries grows with every rejected candidate, and the rules loosen after
                        ' 500 and after 750 attempts.
                        Tries = 0

                        Do While j = False
                            PSDoevents()
                            Tries = Tries + 1
                            ' Candidate b is a random TeamList position.
                            b = Int(Rnd() * TeamList.Count()) + 1
                            j = True
                            ' Rejects any opponent already in a's list, including bracket-buster
                            ' and rival opponents.
                            For z = 1 To 20
                                If ConfGames(a, z) = b Then
                                    j = False
                                End If
                            Next z
                            If j = True Then
                                If TeamList.Item(a).ScheduleLevel = 3 Then
                                    ' The prestige-sum gap is diff = a's sum minus b's. Level 3
                                    ' wants diff within -60 to 60. While Tries is at most 500, a
                                    ' candidate outside the band is rejected 99 times in 100;
                                    ' after that the band is ignored. Example: sums of 150 and 80
                                    ' give diff 70, which is usually rejected.
                                    If (((TeamList.Item(a).CurrentPrestige + TeamList.Item(a).HistoricalPrestige) - TeamList.Item(b).CurrentPrestige) - TeamList.Item(b).HistoricalPrestige) > 60 Or (((TeamList.Item(a).CurrentPrestige + TeamList.Item(a).HistoricalPrestige) - TeamList.Item(b).CurrentPrestige) - TeamList.Item(b).HistoricalPrestige) < -60 Then
                                        Count = Int((100 * Rnd()) + 1)
                                        If Count > 1 And Tries <= 500 Then
                                            j = False
                                        End If
                                    End If
                                ElseIf TeamList.Item(a).ScheduleLevel = 1 Or TeamList.Item(a).ScheduleLevel = 5 Then
                                    ' Levels 1 and 5 accept opponents from 60 weaker to 20
                                    ' stronger, that is, diff from -20 to 60.
                                    If (((TeamList.Item(a).CurrentPrestige + TeamList.Item(a).HistoricalPrestige) - TeamList.Item(b).CurrentPrestige) - TeamList.Item(b).HistoricalPrestige) > 60 Or (((TeamList.Item(a).CurrentPrestige + TeamList.Item(a).HistoricalPrestige) - TeamList.Item(b).CurrentPrestige) - TeamList.Item(b).HistoricalPrestige) < -20 Then
                                        Count = Int((100 * Rnd()) + 1)
                                        If Count > 1 And Tries <= 500 Then
                                            j = False
                                        End If
                                    End If
                                ElseIf TeamList.Item(a).ScheduleLevel = 2 Or TeamList.Item(a).ScheduleLevel = 4 Then
                                    ' Levels 2 and 4 accept opponents from 40 weaker to 60
                                    ' stronger, that is, diff from -60 to 40. Example: sums of 150
                                    ' and 100 give diff 50, which is outside this band but inside
                                    ' the level 1 and level 3 bands.
                                    If (((TeamList.Item(a).CurrentPrestige + TeamList.Item(a).HistoricalPrestige) - TeamList.Item(b).CurrentPrestige) - TeamList.Item(b).HistoricalPrestige) > 40 Or (((TeamList.Item(a).CurrentPrestige + TeamList.Item(a).HistoricalPrestige) - TeamList.Item(b).CurrentPrestige) - TeamList.Item(b).HistoricalPrestige) < -60 Then
                                        Count = Int((100 * Rnd()) + 1)
                                        If Count > 1 And Tries <= 500 Then
                                            j = False
                                        End If
                                    End If
                                End If
                            End If
                            If j = True Then
                                ' The same team or a team from the same conference is always
                                ' refused, however many tries have passed.
                                If b = a Or TeamList.Item(a).ConferenceID = TeamList.Item(b).ConferenceID Then
                                    j = False
                                Else
                                    ' Opponent capacity: up to 500 tries, b must still need games.
                                    ' Up to 750 tries, b may go one game over its target but must
                                    ' not be a preseason entrant. Beyond that, b may go two games
                                    ' over, still excluding entrants.
                                    If Tries <= 500 Then
                                        If ConfTeamCount(b) <= 0 Then
                                            j = False
                                        End If
                                    ElseIf Tries <= 750 Then
                                        If ConfTeamCount(b) <= -1 Or Tourney(b) = True Then
                                            j = False
                                        End If
                                    Else
                                        If ConfTeamCount(b) <= -2 Or Tourney(b) = True Then
                                            j = False
                                        End If
                                    End If
                                End If
                            End If
                            If j = True Then
                                NoTourney = False
                                ' Finds the earliest week where both teams have the 2-to-4 slot
                                ' free, otherwise the earliest shared 5-to-7 slot, otherwise the
                                ' earliest shared day-1 slot. Setting z to 7 ends each search.
                                For z = 1 To 7
                                    If TeamIDArray(a, z) = True And TeamIDArray(b, z) = True Then
                                        NoTourney = True
                                        SlotIndex = z
                                        SlotType = 1
                                        z = 7
                                    End If
                                Next z
                                If NoTourney = False Then
                                    For z = 1 To 7
                                        If VisTimesPlayed(a, z) = True And VisTimesPlayed(b, z) = True Then
                                            NoTourney = True
                                            SlotIndex = z
                                            SlotType = 2
                                            z = 7
                                        End If
                                    Next z
                                End If
                                If NoTourney = False Then
                                    For z = 1 To 7
                                        If HomeTimesPlayed(a, z) = True And HomeTimesPlayed(b, z) = True Then
                                            NoTourney = True
                                            SlotIndex = z
                                            SlotType = 3
                                            z = 7
                                        End If
                                    Next z
                                End If
                                If NoTourney = False Then
                                    ' No common free slot among all 21: reject the candidate and
                                    ' draw again.
                                    j = False
                                End If
                            End If
                        Loop
                        ' Books the pair: both counts drop, and each team is added to the other's
                        ' opponent list.
                        ConfTeamCount(a) = ConfTeamCount(a) - 1
                        ConfTeamCount(b) = ConfTeamCount(b) - 1
                        For z = 1 To 20
                            If ConfGames(a, z) = 0 Then
                                ConfGames(a, z) = b
                                z = 20
                            End If
                        Next z
                        For z = 1 To 20
                            If ConfGames(b, z) = 0 Then
                                ConfGames(b, z) = a
                                z = 20
                            End If
                        Next z
                        ' The day comes from a's conference level only. b's flag for the same week
                        ' and slot type is closed even though b's own level would put that slot on
                        ' another day.
                        If ConfLevels(TeamList.Item(a).ConferenceID) = 1 Then
                            ConfSchedule(1) = 2
                            ConfSchedule(2) = 5
                        ElseIf ConfLevels(TeamList.Item(a).ConferenceID) = 2 Then
                            ConfSchedule(1) = 3
                            ConfSchedule(2) = 6
                        ElseIf ConfLevels(TeamList.Item(a).ConferenceID) = 3 Then
                            ConfSchedule(1) = 4
                            ConfSchedule(2) = 7
                        End If
                        cSched = New clsSchedule
                        If SlotType = 1 Then
                            ' Example: level 2, slot type 2, week 3 gives (3 - 1) * 7 + 6 = 20.
                            tempDate = ((SlotIndex - 1) * 7) + ConfSchedule(1)
                            TeamIDArray(a, SlotIndex) = False
                            TeamIDArray(b, SlotIndex) = False
                        ElseIf SlotType = 2 Then
                            tempDate = ((SlotIndex - 1) * 7) + ConfSchedule(2)
                            VisTimesPlayed(a, SlotIndex) = False
                            VisTimesPlayed(b, SlotIndex) = False
                        ElseIf SlotType = 3 Then
                            ' The day-1 slot is the same for all levels; for example, week 4 gives
                            ' day 22.
                            tempDate = ((SlotIndex - 1) * 7) + 1
                            HomeTimesPlayed(a, SlotIndex) = False
                            HomeTimesPlayed(b, SlotIndex) = False
                        End If
                        cSched.GameDate = tempDate
                        cSched.HomeSeed = 0
                        ' Unlike the pre-set games, these random pairings are stored unlocked.
                        cSched.Locked = False
                        cSched.Tournament = False
                        cSched.TournamentNumber = 0
                        cSched.VisitorSeed = 0
                        ' Host choice when a's sum is higher, by prestige gap: more than 50 and a
                        ' always hosts; 31 to 50 and a hosts on a draw of 1 to 7 out of 10; 1 to
                        ' 30 and a hosts on a draw of 1 to 5. Each home game for a uses up one
                        ' from Temp.
                        If ((TeamList.Item(a).CurrentPrestige + TeamList.Item(a).HistoricalPrestige) > (TeamList.Item(b).CurrentPrestige + TeamList.Item(b).HistoricalPrestige)) Then
                            If ((TeamList.Item(a).CurrentPrestige + TeamList.Item(a).HistoricalPrestige) - TeamList.Item(b).CurrentPrestige) - TeamList.Item(b).HistoricalPrestige > 50 Then
                                cSched.Home = a
                                cSched.Visitor = b
                                Temp = Temp - 1
                            Else
                                If (((TeamList.Item(a).CurrentPrestige + TeamList.Item(a).HistoricalPrestige) - TeamList.Item(b).CurrentPrestige) - TeamList.Item(b).HistoricalPrestige) > 30 Then
                                    Count = Int((10 * Rnd()) + 1)
                                    ' Once Temp is 0 or below, the draw is forced to 10, so a then
                                    ' hosts only in the more-than-50 case.
                                    If Temp <= 0 Then
                                        Count = 10
                                    End If
                                    If Count <= 7 Then
                                        cSched.Home = a
                                        cSched.Visitor = b
                                        Temp = Temp - 1
                                    Else
                                        cSched.Home = b
                                        cSched.Visitor = a
                                    End If
                                Else
                                    Count = Int((10 * Rnd()) + 1)
                                    If Temp <= 0 Then
                                        Count = 10
                                    End If
                                    If Count <= 5 Then
                                        cSched.Home = a
                                        cSched.Visitor = b
                                        Temp = Temp - 1
                                    Else
                                        cSched.Home = b
                                        cSched.Visitor = a
                                    End If
                                End If
                            End If
                        Else
                            ' When b's sum is equal or higher, b hosts outright beyond a gap of
                            ' 50, without touching Temp. Otherwise the same draws decide: a hosts
                            ' on 1 to 7 in the 31-to-50 band and on 1 to 5 below it.
                            If (((TeamList.Item(b).CurrentPrestige + TeamList.Item(b).HistoricalPrestige) - TeamList.Item(a).CurrentPrestige) - TeamList.Item(a).HistoricalPrestige) > 50 Then
                                cSched.Home = b
                                cSched.Visitor = a
                            Else
                                If (((TeamList.Item(b).CurrentPrestige + TeamList.Item(b).HistoricalPrestige) - TeamList.Item(a).CurrentPrestige) - TeamList.Item(a).HistoricalPrestige) > 30 Then
                                    Count = Int((10 * Rnd()) + 1)
                                    If Temp <= 0 Then
                                        Count = 10
                                    End If
                                    If Count <= 7 Then
                                        cSched.Home = a
                                        cSched.Visitor = b
                                        Temp = Temp - 1
                                    Else
                                        cSched.Home = b
                                        cSched.Visitor = a
                                    End If
                                Else
                                    ' Equal sums land here with a gap of 0, so a has an even
                                    ' chance to host while Temp lasts.
                                    Count = Int((10 * Rnd()) + 1)
                                    If Temp <= 0 Then
                                        Count = 10
                                    End If
                                    If Count <= 5 Then
                                        cSched.Home = a
                                        cSched.Visitor = b
                                        Temp = Temp - 1
                                    Else
                                        cSched.Home = b
                                        cSched.Visitor = a
                                    End If
                                End If
                            End If
                        End If

                        GamesScheduled += 1
                        cSched.GameNo = GamesScheduled
                        ' The game goes into the list for the computed day.
                        ScheduleList(tempDate).Add(cSched)
                    Loop
                    ' One progress step per team, taken after its booking loop.
                    iIncrements = iIncrements + 1
                    frmPopup.MoveBar()
                End If
            Next

        Next
    End Sub

    ''' <summary>
    ''' Zeroes the result and statistic fields of every game stored on days 1 to 142, including the
    ''' ten values per side set through SetHomeInc and SetVisitorInc.
    ''' </summary>
    Private Sub ClearGameStats()
        Dim GameCount As Short = 0
        Dim i As Short
        Dim j As Short
        Dim k As Short

        For i = 1 To 142
            For j = 1 To ScheduleList(i).Count()
                GameCount = GameCount + 1
                ScheduleList(i).Item(j).Attendance = 0
                ScheduleList(i).Item(j).HomeBiggestLead = 0
                ScheduleList(i).Item(j).HomeFastBreakPoints = 0
                ScheduleList(i).Item(j).HomeH1 = 0
                ScheduleList(i).Item(j).HomeH2 = 0
                ScheduleList(i).Item(j).HomeHighAssists = 0
                ScheduleList(i).Item(j).HomeHighAssistsPlayer = 0
                ScheduleList(i).Item(j).HomeHighPoints = 0
                ScheduleList(i).Item(j).HomeHighPointsPlayer = 0
                ScheduleList(i).Item(j).HomeHighRebounds = 0
                ScheduleList(i).Item(j).HomeHighReboundsPlayer = 0
                ScheduleList(i).Item(j).HomeOT = 0
                ScheduleList(i).Item(j).HomePointsInPaint = 0
                ScheduleList(i).Item(j).HomeRank = 0
                ScheduleList(i).Item(j).HomeScore = 0
                ScheduleList(i).Item(j).HomeSecondChancePoints = 0
                ScheduleList(i).Item(j).LeadChanges = 0
                ScheduleList(i).Item(j).PlayWatch = False
                ScheduleList(i).Item(j).POTG = 0
                For k = 1 To 10
                    ScheduleList(i).Item(j).SetHomeInc(0, k)
                    ScheduleList(i).Item(j).SetVisitorInc(0, k)
                Next k
                ScheduleList(i).Item(j).Ties = 0
                ScheduleList(i).Item(j).VisitorBiggestLead = 0
                ScheduleList(i).Item(j).VisitorFastBreakPoints = 0
                ScheduleList(i).Item(j).VisitorH1 = 0
                ScheduleList(i).Item(j).VisitorH2 = 0
                ScheduleList(i).Item(j).VisitorHighAssists = 0
                ScheduleList(i).Item(j).VisitorHighAssistsPlayer = 0
                ScheduleList(i).Item(j).VisitorHighPoints = 0
                ScheduleList(i).Item(j).VisitorHighPointsPlayer = 0
                ScheduleList(i).Item(j).VisitorHighRebounds = 0
                ScheduleList(i).Item(j).VisitorHighReboundsPlayer = 0
                ScheduleList(i).Item(j).VisitorOT = 0
                ScheduleList(i).Item(j).VisitorPointsInPaint = 0
                ScheduleList(i).Item(j).VisitorRank = 0
                ScheduleList(i).Item(j).VisitorScore = 0
                ScheduleList(i).Item(j).VisitorSecondChancePoints = 0
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' Closes the scheduling form for the league type: frmSetupSchedule when League.IsMPLeague is
    ''' False, frmCommishSched otherwise.
    ''' </summary>
    Public Sub FinalizeSchedule(ByVal sType As String)


        If League.IsMPLeague = False Then
            frmSetupSchedule.Close()
        Else
            frmCommishSched.Close()
        End If

    End Sub

    ''' <summary>
    ''' Builds the postseason once the regular season and conference tournaments have results. It
    ''' refreshes rankings and decides each conference champion. It then scores every team, gives 68
    ''' bids to the main event (number 10) and 48 places to events 91 and 92, and books opening
    ''' games with teams and later rounds as empty games. Finally it steps the date and calls
    ''' RatePlayers for human-coached teams facing a known opponent.
    ''' </summary>
    Public Sub InitializePostSeasonSchedules()
        Dim TextBool As Boolean
        Dim Count As Short
        Dim i As Short
        Dim j As Short
        Dim k As Short
        Dim x As Short

        Dim TempArray2(16) As Short
        Dim TempArray3(16) As Short
        Dim TempArray4(352) As Short
        Dim TempArray5(352) As Short
        Dim TempCounter1 As Short
        Dim TempCounter2 As Short
        Dim TempCounter3 As Short
        Dim SwapValue As Short
        Dim SwapTeam As Short
        Dim HeadWins As Short
        Dim HeadLosses As Short
        Dim HeadPoints As Short
        Dim HeadOppPoints As Short
        Dim TempInt As Integer
        Dim TempChampTeamArray(68) As Short
        Dim TempSecondRoundTeamArray(32) As Short
        Dim TempThirdRoundTeamArray(16) As Short
        Dim cSched As clsSchedule

        'Update Rankings
        Call UpdateRankings()

        'Reset Tourney and other booleans
        For Count = 1 To 68
            ' The local seed arrays start empty; positions 1 to 68, 1 to 32 and 1 to 16 each end
            ' up holding a team ID.
            TempChampTeamArray(Count) = 0
        Next
        For Count = 1 To 32
            TempSecondRoundTeamArray(Count) = 0
        Next
        For Count = 1 To 16
            TempThirdRoundTeamArray(Count) = 0
        Next

        For Count = 1 To 352
            ' From here on, Tourney marks main-event bids, MainTourney automatic bids and
            ' SecondTourney play-in teams.
            Tourney(Count) = False
            MainTourney(Count) = False
            SecondTourney(Count) = False
        Next

        'Schedule Conference Tournament Games
        TempCounter1 = 0
        For Count = 1 To ConferenceList.Count()
            ' Conferences with ConfTourn take their tournament winner, Ind is skipped, and every
            ' other conference uses its regular-season leader.
            If ConferenceList.Item(Count).ConfTourn = True Then
                ' Scans days 109 to 120 for games numbered ConferenceID + 10. The last day holding
                ' one is used, since later days overwrite TempCounter2. TempCounter2 is not reset
                ' between conferences.
                For i = 109 To 120
                    For j = 1 To ScheduleList(i).Count()
                        If ScheduleList(i).Item(j).TournamentNumber = (ConferenceList.Item(Count).ConferenceID + 10) Then
                            TempCounter2 = i
                        End If
                    Next j
                Next i
                For i = 1 To ScheduleList(TempCounter2).Count()
                    If ScheduleList(TempCounter2).Item(i).TournamentNumber = (ConferenceList.Item(Count).ConferenceID + 10) Then
                        ' The home team wins only with a strictly higher score, so equal scores
                        ' credit the visitor.
                        If ScheduleList(TempCounter2).Item(i).HomeScore > ScheduleList(TempCounter2).Item(i).VisitorScore Then
                            ' A team with NoTournYearsLeft above 0 still gets the title count and
                            ' record row but no automatic bid. TempCounter1 counts the bids given.
                            If TeamList.Item(ScheduleList(TempCounter2).Item(i).Home).NoTournYearsLeft <= 0 Then
                                Tourney(ScheduleList(TempCounter2).Item(i).Home) = True
                                MainTourney(ScheduleList(TempCounter2).Item(i).Home) = True
                                TempCounter1 = TempCounter1 + 1
                            End If
                            TeamList.Item(ScheduleList(TempCounter2).Item(i).Home).TeamConfChamp = TeamList.Item(ScheduleList(TempCounter2).Item(i).Home).TeamConfChamp + 1
                            CoachList.Item(TeamList.Item(ScheduleList(TempCounter2).Item(i).Home).GetCoachID(1)).ConfChamps = CoachList.Item(TeamList.Item(ScheduleList(TempCounter2).Item(i).Home).GetCoachID(1)).ConfChamps + 1
                            Call SetChamps(ScheduleList(TempCounter2).Item(i).Home, ScheduleList(TempCounter2).Item(i).Visitor, ScheduleList(TempCounter2).Item(i).TournamentNumber, ScheduleList(TempCounter2).Item(i).HomeScore, ScheduleList(TempCounter2).Item(i).VisitorScore)
                        Else
                            If TeamList.Item(ScheduleList(TempCounter2).Item(i).Visitor).NoTournYearsLeft <= 0 Then
                                Tourney(ScheduleList(TempCounter2).Item(i).Visitor) = True
                                MainTourney(ScheduleList(TempCounter2).Item(i).Visitor) = True
                                TempCounter1 = TempCounter1 + 1
                            End If
                            TeamList.Item(ScheduleList(TempCounter2).Item(i).Visitor).TeamConfChamp = TeamList.Item(ScheduleList(TempCounter2).Item(i).Visitor).TeamConfChamp + 1
                            CoachList.Item(TeamList.Item(ScheduleList(TempCounter2).Item(i).Visitor).GetCoachID(1)).ConfChamps = CoachList.Item(TeamList.Item(ScheduleList(TempCounter2).Item(i).Visitor).GetCoachID(1)).ConfChamps + 1
                            Call SetChamps(ScheduleList(TempCounter2).Item(i).Visitor, ScheduleList(TempCounter2).Item(i).Home, ScheduleList(TempCounter2).Item(i).TournamentNumber, ScheduleList(TempCounter2).Item(i).VisitorScore, ScheduleList(TempCounter2).Item(i).HomeScore)
                        End If
                    End If
                Next
                'Conferences without a Conference Tournament take the regular season champion
            ElseIf ConferenceList.Item(Count).GetConfAbbrev = "Ind" Then
                'nothing done
            Else
                ' Regular-season champion: members are ranked by ConfWins, with head-to-head
                ' tie-breaks. The arrays hold 16 entries, so NumTeams may not exceed 16.
                For i = 1 To 16
                    TempArray2(i) = 0
                    TempArray3(i) = 0
                Next
                For i = 1 To ConferenceList.Item(Count).NumTeams
                    TempArray2(i) = ConferenceList.Item(Count).GetTeams(i)
                    TempArray3(i) = TeamList.Item(TempArray2(i)).ConfWins
                Next i

                'Used to organize
                For j = 1 To ConferenceList.Item(Count).NumTeams
                    ' Bubble sort, most conference wins first.
                    For i = 1 To (ConferenceList.Item(Count).NumTeams - 1)
                        If TempArray3(i) < TempArray3(i + 1) Then
                            SwapValue = TempArray3(i)
                            TempArray3(i) = TempArray3(i + 1)
                            TempArray3(i + 1) = SwapValue
                            SwapTeam = TempArray2(i)
                            TempArray2(i) = TempArray2(i + 1)
                            TempArray2(i + 1) = SwapTeam
                        End If
                    Next
                Next j
                'Organize all tied teams by head to head
                For j = 1 To ConferenceList.Item(Count).NumTeams
                    ' Repeated adjacent tie-break passes: for each neighbouring pair with equal
                    ' wins, results between the two on days 43 to 106 are tallied from the upper
                    ' team's side.
                    For i = 1 To (ConferenceList.Item(Count).NumTeams - 1)
                        If TempArray3(i) = TempArray3(i + 1) Then
                            HeadWins = 0
                            HeadLosses = 0
                            HeadPoints = 0
                            HeadOppPoints = 0
                            For k = 43 To 106
                                For x = 1 To ScheduleList(k).Count()
                                    If ScheduleList(k).Item(x).Home = TempArray2(i) And ScheduleList(k).Item(x).Visitor = TempArray2(i + 1) Then
                                        If ScheduleList(k).Item(x).HomeScore > ScheduleList(k).Item(x).VisitorScore Then
                                            HeadWins = HeadWins + 1
                                        Else
                                            HeadLosses = HeadLosses + 1
                                        End If
                                        HeadPoints = HeadPoints + ScheduleList(k).Item(x).HomeScore
                                        HeadOppPoints = HeadOppPoints + ScheduleList(k).Item(x).VisitorScore
                                    ElseIf ScheduleList(k).Item(x).Visitor = TempArray2(i) And ScheduleList(k).Item(x).Home = TempArray2(i + 1) Then
                                        If ScheduleList(k).Item(x).HomeScore > ScheduleList(k).Item(x).VisitorScore Then
                                            HeadLosses = HeadLosses + 1
                                        Else
                                            HeadWins = HeadWins + 1
                                        End If
                                        HeadOppPoints = HeadOppPoints + ScheduleList(k).Item(x).HomeScore
                                        HeadPoints = HeadPoints + ScheduleList(k).Item(x).VisitorScore
                                    End If
                                Next x
                            Next k
                            'Set ranking based on Head to Head
                            If HeadWins <= HeadLosses Then
                                ' Swaps when the lower team won more meetings; with equal
                                ' meetings, swaps when it scored more points; with equal points
                                ' too, swaps when its RPI is higher. Example: X beat Y 70-65 and
                                ' lost 60-72, so the meetings are 1-1 with 130 points to 137, and
                                ' Y moves above X.
                                If HeadLosses > HeadWins Then
                                    SwapValue = TempArray3(i)
                                    TempArray3(i) = TempArray3(i + 1)
                                    TempArray3(i + 1) = SwapValue
                                    SwapTeam = TempArray2(i)
                                    TempArray2(i) = TempArray2(i + 1)
                                    TempArray2(i + 1) = SwapTeam
                                ElseIf HeadPoints <= HeadOppPoints Then
                                    'do Point Difference from Head to Head
                                    If HeadOppPoints > HeadPoints Then
                                        SwapValue = TempArray3(i)
                                        TempArray3(i) = TempArray3(i + 1)
                                        TempArray3(i + 1) = SwapValue
                                        SwapTeam = TempArray2(i)
                                        TempArray2(i) = TempArray2(i + 1)
                                        TempArray2(i + 1) = SwapTeam
                                    ElseIf TeamList.Item(TempArray2(i + 1)).RPI > TeamList.Item(TempArray2(i)).RPI Then
                                        SwapValue = TempArray3(i)
                                        TempArray3(i) = TempArray3(i + 1)
                                        TempArray3(i + 1) = SwapValue
                                        SwapTeam = TempArray2(i)
                                        TempArray2(i) = TempArray2(i + 1)
                                        TempArray2(i + 1) = SwapTeam
                                    End If
                                End If
                            End If
                        End If
                    Next i
                Next j

                ' The top team after tie-breaks is champion and gets an automatic bid unless its
                ' NoTournYearsLeft is above 0.
                If TeamList.Item(TempArray2(1)).NoTournYearsLeft <= 0 Then
                    Tourney(TempArray2(1)) = True
                    MainTourney(TempArray2(1)) = True
                    TempCounter1 = TempCounter1 + 1
                End If

                TeamList.Item(TempArray2(1)).TeamConfChamp = TeamList.Item(TempArray2(1)).TeamConfChamp + 1
                CoachList.Item(TeamList.Item(TempArray2(1)).GetCoachID(1)).ConfChamps = CoachList.Item(TeamList.Item(TempArray2(1)).GetCoachID(1)).ConfChamps + 1
                ' The runner-up is the second-ranked team. Scores are recorded as 0 because there
                ' is no title game.
                Call SetChamps(TempArray2(1), TempArray2(2), ConferenceList.Item(Count).ConferenceID + 10, 0, 0)
            End If
        Next Count

        'Schedule tournament
        For i = 1 To 352
            TempArray4(i) = 0
            TempArray5(i) = 0
        Next
        For i = 1 To TeamList.Count()
            ' TempArray4 holds team IDs and TempArray5 the selection score built from the parts
            ' below.
            TempArray4(i) = TeamList.Item(i).TeamID
            ' RPI part: Int((353 - RPIRank) / 3); for example, rank 10 gives Int(114.33) = 114.
            TempArray5(i) = Int((353 - TeamList.Item(i).RPIRank) / 3)
            ' Conference part: conference Prestige scaled so that 100 gives 60; for example, 50
            ' gives 30.
            TempArray5(i) = TempArray5(i) + (Int(((ConferenceList.Item(TeamList.Item(i).ConferenceID).Prestige) / 100) * 60))
            If TeamList.Item(i).Rank > 0 Then
                ' Poll part for ranked teams only: 51 - Rank, so rank 8 adds 43.
                TempArray5(i) = TempArray5(i) + (51 - TeamList.Item(i).Rank)
            End If
            ' Win part: WinPct is read as thousandths, so 750 adds 60. Adding the examples so far
            ' gives 247.
            TempArray5(i) = TempArray5(i) + (Int(80 * (TeamList.Item(i).WinPct / 1000)))
            ' A losing conference record scales the score down: one game under to 95 percent, two
            ' games under to 90 percent, more to 75 percent. Example: 247 with a record two games
            ' under gives Int(222.3) = 222.
            If TeamList.Item(i).ConfWins < TeamList.Item(i).ConfLosses Then
                If TeamList.Item(i).ConfLosses - TeamList.Item(i).ConfWins = 1 Then
                    TempArray5(i) = Int(TempArray5(i) * 0.95)
                ElseIf TeamList.Item(i).ConfLosses - TeamList.Item(i).ConfWins = 2 Then
                    TempArray5(i) = Int(TempArray5(i) * 0.9)
                Else
                    TempArray5(i) = Int(TempArray5(i) * 0.75)
                End If
            End If

            ' Quality wins over days 1 to 120: a home win over an RPI top-25 team adds 2, over a
            ' top-50 team 1, over a top-100 team nothing; a road win over the same groups adds 5,
            ' 3 or 1.
            For j = 1 To 120
                For k = 1 To ScheduleList(j).Count()
                    If ScheduleList(j).Item(k).Home = TeamList.Item(i).TeamID Then
                        If TeamList.Item(ScheduleList(j).Item(k).Visitor).RPIRank <= 25 Then
                            If ScheduleList(j).Item(k).HomeScore > ScheduleList(j).Item(k).VisitorScore Then
                                TempArray5(i) = TempArray5(i) + 2
                            End If
                        ElseIf TeamList.Item(ScheduleList(j).Item(k).Visitor).RPIRank <= 50 Then
                            If ScheduleList(j).Item(k).HomeScore > ScheduleList(j).Item(k).VisitorScore Then
                                TempArray5(i) = TempArray5(i) + 1
                            End If
                        ElseIf TeamList.Item(ScheduleList(j).Item(k).Visitor).RPIRank <= 100 Then
                            If ScheduleList(j).Item(k).HomeScore > ScheduleList(j).Item(k).VisitorScore Then
                                TempArray5(i) = TempArray5(i) + 0
                            End If
                        End If
                    ElseIf ScheduleList(j).Item(k).Visitor = TeamList.Item(i).TeamID Then
                        If TeamList.Item(ScheduleList(j).Item(k).Home).RPIRank <= 25 Then
                            If ScheduleList(j).Item(k).VisitorScore > ScheduleList(j).Item(k).HomeScore Then
                                TempArray5(i) = TempArray5(i) + 5
                            End If
                        ElseIf TeamList.Item(ScheduleList(j).Item(k).Home).RPIRank <= 50 Then
                            If ScheduleList(j).Item(k).VisitorScore > ScheduleList(j).Item(k).HomeScore Then
                                TempArray5(i) = TempArray5(i) + 3
                            End If
                        ElseIf TeamList.Item(ScheduleList(j).Item(k).Home).RPIRank <= 100 Then
                            If ScheduleList(j).Item(k).VisitorScore > ScheduleList(j).Item(k).HomeScore Then
                                TempArray5(i) = TempArray5(i) + 1
                            End If
                        End If
                    End If
                Next k
            Next j
            ' A losing overall record sets the score to 0.
            If TeamList.Item(i).WinPct < 500 Then
                TempArray5(i) = 0
            End If
            ' NoTournYearsLeft above 0 or a negative HistoricalPrestige gives -1000, which sorts
            ' such teams last.
            If TeamList.Item(i).NoTournYearsLeft > 0 Or TeamList.Item(i).HistoricalPrestige < 0 Then
                TempArray5(i) = -1000
            End If
        Next

        'This organizes the teams by their selection score
        For j = 1 To TeamList.Count()
            ' Bubble sort by score, best first, moving the team IDs along with the scores.
            For k = 1 To (TeamList.Count() - 1)
                If TempArray5(k) < TempArray5(k + 1) Then
                    SwapValue = TempArray5(k)
                    TempArray5(k) = TempArray5(k + 1)
                    TempArray5(k + 1) = SwapValue
                    SwapTeam = TempArray4(k)
                    TempArray4(k) = TempArray4(k + 1)
                    TempArray4(k + 1) = SwapTeam
                End If
            Next k
        Next j

        'This gives at-large bids to high rank teams
        For i = 1 To TeamList.Count()
            ' Fills at-large bids from the top of the score order until automatic plus at-large
            ' bids reach 68; setting i to the count ends the loop.
            If TempCounter1 < 68 Then
                If Tourney(TempArray4(i)) = False Then
                    TempCounter1 = TempCounter1 + 1
                    Tourney(TempArray4(i)) = True
                End If
            Else
                i = TeamList.Count()
            End If
        Next i

        'This should bump teams
        TempCounter1 = 0
        For i = TeamList.Count() To 1 Step -1
            ' Walks up from the bottom: the four lowest-scored automatic qualifiers go to play-in
            ' positions 68, 67, 66 and 65, in that order. Setting i to 0 stops the walk.
            If Tourney(TempArray4(i)) = True And MainTourney(TempArray4(i)) = True Then
                SecondTourney(TempArray4(i)) = True
                TempCounter1 = TempCounter1 + 1
                TempChampTeamArray(69 - TempCounter1) = TempArray4(i)
                If TempCounter1 = 4 Then
                    i = 0
                End If
            End If
        Next i
        For i = TeamList.Count() To 1 Step -1
            ' Then the four lowest-scored at-large teams fill positions 64, 63, 62 and 61.
            If Tourney(TempArray4(i)) = True And MainTourney(TempArray4(i)) = False Then
                SecondTourney(TempArray4(i)) = True
                TempCounter1 = TempCounter1 + 1
                TempChampTeamArray(69 - TempCounter1) = TempArray4(i)
                If TempCounter1 = 8 Then
                    i = 0
                End If
            End If
        Next i
        For i = 1 To TeamList.Count()
            ' The remaining 60 bid teams, in score order, take positions 1 to 60, because the
            ' counter starts at 9 here.
            If Tourney(TempArray4(i)) = True And SecondTourney(TempArray4(i)) = False Then
                TempCounter1 = TempCounter1 + 1
                TempChampTeamArray(TempCounter1 - 8) = TempArray4(i)
            End If
        Next i
        'This adds teams to the second and third tournaments
        TempCounter1 = 0
        For i = 1 To TeamList.Count()
            ' The best 32 teams without a bid go to event 91's list and the next 16 to event 92's.
            If Tourney(TempArray4(i)) = False And TempCounter1 < 32 Then
                TempCounter1 = TempCounter1 + 1
                TempSecondRoundTeamArray(TempCounter1) = TempArray4(i)
            ElseIf Tourney(TempArray4(i)) = False And TempCounter1 < 48 Then
                TempCounter1 = TempCounter1 + 1
                TempThirdRoundTeamArray(TempCounter1 - 32) = TempArray4(i)
            End If
        Next i

        'This sets the TempChampTeamArray(Count) To Tourney
        For i = 1 To 68
            ' Raises the appearance counters of each team and its head coach for each event. These
            ' loops read all 68, 32 and 16 positions, so each must hold a team ID.
            TeamList.Item(TempChampTeamArray(i)).TeamMainTournAppear = TeamList.Item(TempChampTeamArray(i)).TeamMainTournAppear + 1
            CoachList.Item(TeamList.Item(TempChampTeamArray(i)).GetCoachID(1)).MainTournAppear = CoachList.Item(TeamList.Item(TempChampTeamArray(i)).GetCoachID(1)).MainTournAppear + 1
        Next

        'This sets the TempSecondRoundTeamArray(Count) To Tourney
        For i = 1 To 32
            TeamList.Item(TempSecondRoundTeamArray(i)).TeamSecondTournAppear = TeamList.Item(TempSecondRoundTeamArray(i)).TeamSecondTournAppear + 1
            CoachList.Item(TeamList.Item(TempSecondRoundTeamArray(i)).GetCoachID(1)).SecondTournAppear = CoachList.Item(TeamList.Item(TempSecondRoundTeamArray(i)).GetCoachID(1)).SecondTournAppear + 1
        Next

        'This sets the TempThirdRoundTeamArray(Count) To Tourney
        For i = 1 To 16
            TeamList.Item(TempThirdRoundTeamArray(i)).TeamThirdTournAppear = TeamList.Item(TempThirdRoundTeamArray(i)).TeamThirdTournAppear + 1
            CoachList.Item(TeamList.Item(TempThirdRoundTeamArray(i)).GetCoachID(1)).ThirdTournAppear = CoachList.Item(TeamList.Item(TempThirdRoundTeamArray(i)).GetCoachID(1)).ThirdTournAppear + 1
        Next

        ' New games continue numbering after the largest GameNo stored on days 1 to 142.
        For i = 1 To 142
            For j = 1 To ScheduleList(i).Count()
                If ScheduleList(i).Item(j).GameNo > TempInt Then
                    TempInt = ScheduleList(i).Item(j).GameNo
                End If
            Next j
        Next i

        '1st
        cSched = New clsSchedule
        ' Play-in games on day 122: positions 65 v 68 in region 1 and 66 v 67 in region 4
        ' (automatic qualifiers, seed 16), and 61 v 64 in region 2 and 62 v 63 in region 3
        ' (at-large, seed 12). The higher-scored team of each pair hosts.
        cSched.GameDate = 122
        cSched.Home = TempChampTeamArray(65)
        cSched.HomeSeed = 16
        cSched.Locked = True
        cSched.Region = 1
        cSched.Tournament = True
        cSched.TournamentNumber = 10
        cSched.Visitor = TempChampTeamArray(68)
        cSched.VisitorSeed = 16
        TempInt = TempInt + 1
        cSched.GameNo = TempInt
        ScheduleList(122).Add(cSched)

        '4th
        cSched = New clsSchedule
        cSched.GameDate = 122
        cSched.Home = TempChampTeamArray(66)
        cSched.HomeSeed = 16
        cSched.Locked = True
        cSched.Region = 4
        cSched.Tournament = True
        cSched.TournamentNumber = 10
        cSched.Visitor = TempChampTeamArray(67)
        cSched.VisitorSeed = 16
        TempInt = TempInt + 1
        cSched.GameNo = TempInt
        ScheduleList(122).Add(cSched)

        '2nd
        cSched = New clsSchedule
        cSched.GameDate = 122
        cSched.Home = TempChampTeamArray(61)
        cSched.HomeSeed = 12
        cSched.Locked = True
        cSched.Region = 2
        cSched.Tournament = True
        cSched.TournamentNumber = 10
        cSched.Visitor = TempChampTeamArray(64)
        cSched.VisitorSeed = 12
        TempInt = TempInt + 1
        cSched.GameNo = TempInt
        ScheduleList(122).Add(cSched)

        '3rd
        cSched = New clsSchedule
        cSched.GameDate = 122
        cSched.Home = TempChampTeamArray(62)
        cSched.HomeSeed = 12
        cSched.Locked = True
        cSched.Region = 3
        cSched.Tournament = True
        cSched.TournamentNumber = 10
        cSched.Visitor = TempChampTeamArray(63)
        cSched.VisitorSeed = 12
        TempInt = TempInt + 1
        cSched.GameNo = TempInt
        ScheduleList(122).Add(cSched)

        ' Seed s of region r sits at position 4 * (s - 1) + r. These moves empty the positions for
        ' seed 16 in regions 1 and 4 (61 and 64) and seed 12 in regions 2 and 3 (46 and 47),
        ' matching the play-in regions. Teams at positions 59 and 60 become the seed-16 teams of
        ' regions 2 and 3.
        TempChampTeamArray(64) = 0
        TempChampTeamArray(63) = TempChampTeamArray(60)
        TempChampTeamArray(62) = TempChampTeamArray(59)
        TempChampTeamArray(61) = 0

        'move teams down to make room for the play-in winners
        For i = 60 To 48 Step -1
            ' Shifts positions 46 to 58 two places on, to 48 to 60, which opens the gap at 46 and
            ' 47.
            TempChampTeamArray(i) = TempChampTeamArray(i - 2)
        Next

        TempChampTeamArray(47) = 0
        TempChampTeamArray(46) = 0

        For TempCounter1 = 1 To 4
            For TempCounter2 = 1 To 8
                cSched = New clsSchedule
                If TempCounter1 <= 2 Then
                    cSched.GameDate = 124
                Else
                    cSched.GameDate = 125
                End If
                ' Seed s hosts seed 17 - s in the same region. Example: region 2, seed 3 puts
                ' position 10 at home against position 54. Regions 1 and 2 play on day 124,
                ' regions 3 and 4 on day 125.
                cSched.Home = TempChampTeamArray(((4 * TempCounter2) - (4 - TempCounter1)))
                cSched.HomeSeed = TempCounter2
                cSched.Locked = True
                cSched.Region = TempCounter1
                cSched.Tournament = True
                cSched.TournamentNumber = 10
                cSched.Visitor = TempChampTeamArray((17 - TempCounter2) * 4 - (4 - TempCounter1))
                ' The four games fed by play-ins get no visitor yet: the seed-1 games of regions 1
                ' and 4 and the seed-5 games of regions 2 and 3.
                If TempCounter1 = 1 And TempCounter2 = 1 Then
                    cSched.Visitor = 0
                ElseIf TempCounter1 = 4 And TempCounter2 = 1 Then
                    cSched.Visitor = 0
                ElseIf TempCounter1 = 2 And TempCounter2 = 5 Then
                    cSched.Visitor = 0
                ElseIf TempCounter1 = 3 And TempCounter2 = 5 Then
                    cSched.Visitor = 0
                End If
                cSched.VisitorSeed = 17 - TempCounter2
                TempInt = TempInt + 1
                cSched.GameNo = TempInt
                If TempCounter1 <= 2 Then
                    ScheduleList(124).Add(cSched)
                Else
                    ScheduleList(125).Add(cSched)
                End If
            Next
        Next

        For TempCounter1 = 1 To 4 'regions
            For TempCounter2 = 1 To 7 'games
                ' Seven empty games per region complete a 16-team bracket: four on day 126 or 127,
                ' two on day 131 or 132, and one on day 133 or 134, with the earlier day for
                ' regions 1 and 2.
                If TempCounter2 <= 4 Then
                    If TempCounter1 <= 2 Then
                        TempCounter3 = 126
                    Else
                        TempCounter3 = 127
                    End If
                ElseIf TempCounter2 <= 6 Then
                    If TempCounter1 <= 2 Then
                        TempCounter3 = 131
                    Else
                        TempCounter3 = 132
                    End If
                Else
                    If TempCounter1 <= 2 Then
                        TempCounter3 = 133
                    Else
                        TempCounter3 = 134
                    End If
                End If
                cSched = New clsSchedule
                cSched.GameDate = TempCounter3
                cSched.Home = 0
                cSched.HomeSeed = 0
                cSched.Locked = True
                cSched.Region = TempCounter1
                cSched.Tournament = True
                cSched.TournamentNumber = 10
                cSched.Visitor = 0
                cSched.VisitorSeed = 0
                TempInt = TempInt + 1
                cSched.GameNo = TempInt
                ScheduleList(TempCounter3).Add(cSched)
            Next TempCounter2
        Next TempCounter1

        'schedule FF
        For TempCounter1 = 1 To 3
            ' Region 5 holds the last three main-event games: two on day 140 and one on day 142.
            If TempCounter1 <= 2 Then
                TempCounter3 = 140
            Else
                TempCounter3 = 142
            End If
            cSched = New clsSchedule
            cSched.GameDate = TempCounter3
            cSched.Home = 0
            cSched.HomeSeed = 0
            cSched.Locked = True
            cSched.Region = 5
            cSched.Tournament = True
            cSched.TournamentNumber = 10
            cSched.Visitor = 0
            cSched.VisitorSeed = 0
            TempInt = TempInt + 1
            cSched.GameNo = TempInt
            ScheduleList(TempCounter3).Add(cSched)
        Next

        '2nd Tournament
        For TempCounter1 = 1 To 4
            ' Event 91 has four regions of eight; seed s sits at position 4 * (s - 1) + r and
            ' hosts seed 9 - s. Example: region 1, seed 1 is position 1 against position 29.
            ' Regions 1 and 2 play on day 121, regions 3 and 4 on day 122.
            For TempCounter2 = 1 To 4
                cSched = New clsSchedule
                If TempCounter1 <= 2 Then
                    cSched.GameDate = 121
                Else
                    cSched.GameDate = 122
                End If
                cSched.Home = TempSecondRoundTeamArray((4 * TempCounter2) - (4 - TempCounter1))
                cSched.HomeSeed = TempCounter2
                cSched.Locked = True
                cSched.Region = TempCounter1
                cSched.Tournament = True
                cSched.TournamentNumber = 91
                cSched.Visitor = TempSecondRoundTeamArray((9 - TempCounter2) * 4 - (4 - TempCounter1))
                cSched.VisitorSeed = 9 - TempCounter2
                TempInt = TempInt + 1
                cSched.GameNo = TempInt
                If TempCounter1 <= 2 Then
                    ScheduleList(121).Add(cSched)
                Else
                    ScheduleList(122).Add(cSched)
                End If
            Next TempCounter2
        Next TempCounter1

        'schedule dummy later rounds of tournament
        For TempCounter1 = 1 To 4
            For TempCounter2 = 1 To 3
                ' Three empty games per region: two on day 123 or 124 and one on day 128 or 129.
                If TempCounter2 <= 2 Then
                    If TempCounter1 <= 2 Then
                        TempCounter3 = 123
                    Else
                        TempCounter3 = 124
                    End If
                Else
                    If TempCounter1 <= 2 Then
                        TempCounter3 = 128
                    Else
                        TempCounter3 = 129
                    End If
                End If
                cSched = New clsSchedule
                cSched.GameDate = TempCounter3
                cSched.Home = 0
                cSched.HomeSeed = 0
                cSched.Locked = True
                cSched.Region = TempCounter1
                cSched.Tournament = True
                cSched.TournamentNumber = 91
                cSched.Visitor = 0
                cSched.VisitorSeed = 0
                TempInt = TempInt + 1
                cSched.GameNo = TempInt
                ScheduleList(TempCounter3).Add(cSched)
            Next TempCounter2
        Next TempCounter1

        'schedule dummy Semi
        For i = 1 To 3
            ' Event 91's last three games are in region 5: two on day 136 and one on day 138.
            If i <= 2 Then
                TempCounter3 = 136
            Else
                TempCounter3 = 138
            End If
            cSched = New clsSchedule
            cSched.GameDate = TempCounter3
            cSched.Home = 0
            cSched.HomeSeed = 0
            cSched.Locked = True
            cSched.Region = 5
            cSched.Tournament = True
            cSched.TournamentNumber = 91
            cSched.Visitor = 0
            cSched.VisitorSeed = 0
            TempInt = TempInt + 1
            cSched.GameNo = TempInt
            ScheduleList(TempCounter3).Add(cSched)
        Next

        'schedule 3rd tournament
        For i = 1 To 2
            For j = 1 To 4
                cSched = New clsSchedule
                ' Event 92 has two regions of eight; seed s sits at position 2 * (s - 1) + i and
                ' hosts seed 9 - s. Example: region 2, seed 1 is position 2 against position 16.
                ' Region 1 plays on day 122 and region 2 on day 123.
                If i = 1 Then
                    cSched.GameDate = 122
                Else
                    cSched.GameDate = 123
                End If
                cSched.Home = TempThirdRoundTeamArray((2 * j) - (2 - i))
                cSched.HomeSeed = j
                cSched.Locked = True
                cSched.Region = i
                cSched.Tournament = True
                cSched.TournamentNumber = 92
                cSched.Visitor = TempThirdRoundTeamArray((9 - j) * 2 - (2 - i))
                cSched.VisitorSeed = 9 - j
                TempInt = TempInt + 1
                cSched.GameNo = TempInt
                If i = 1 Then
                    ScheduleList(122).Add(cSched)
                Else
                    ScheduleList(123).Add(cSched)
                End If
            Next j
        Next i

        'schedule dummy 2nd round of tournament
        For i = 1 To 2
            For j = 1 To 2
                ' Two empty games per region, on day 129 for region 1 and day 130 for region 2.
                If i = 1 Then
                    TempCounter3 = 129
                Else
                    TempCounter3 = 130
                End If
                cSched = New clsSchedule
                cSched.GameDate = TempCounter3
                cSched.Home = 0
                cSched.HomeSeed = 0
                cSched.Locked = True
                cSched.Region = i
                cSched.Tournament = True
                cSched.TournamentNumber = 92
                cSched.Visitor = 0
                cSched.VisitorSeed = 0
                TempInt = TempInt + 1
                cSched.GameNo = TempInt
                ScheduleList(TempCounter3).Add(cSched)
            Next
        Next

        'schedule dummy Semi
        For i = 1 To 3
            If i <= 2 Then
                ' Event 92's last three games are in region 5: two on day 135 and one on day 137.
                TempCounter3 = 135
            Else
                TempCounter3 = 137
            End If
            cSched = New clsSchedule
            cSched.GameDate = TempCounter3
            cSched.Home = 0
            cSched.HomeSeed = 0
            cSched.Locked = True
            cSched.Region = 5
            cSched.Tournament = True
            cSched.TournamentNumber = 92
            cSched.Visitor = 0
            cSched.VisitorSeed = 0
            TempInt = TempInt + 1
            cSched.GameNo = TempInt
            ScheduleList(TempCounter3).Add(cSched)
        Next

        AdvanceDate(1)
        For Count = 1 To TeamList.Count()
            ' NoTournYearsLeft counts down only after this season's selection has read it.
            If TeamList.Item(Count).NoTournYearsLeft > 0 Then
                TeamList.Item(Count).NoTournYearsLeft = TeamList.Item(Count).NoTournYearsLeft - 1
            End If
            'makes sure of teams user controls
            If CoachList.Item(TeamList.Item(Count).GetCoachID(1)).IsHuman = True Or CoachList.Item(TeamList.Item(Count).GetCoachID(TeamList.Item(Count).GetAssignedCoach(2))).IsHuman = True Then
                ' For teams whose head coach is human, or whose coach at the index returned by
                ' GetAssignedCoach(2) is human, each event game on days 121 to 125 against a set
                ' opponent triggers RatePlayers; empty sides with 0 are skipped.
                For i = 121 To (121 + 4)
                    For j = 1 To ScheduleList(i).Count()
                        If ScheduleList(i).Item(j).Tournament = True Then
                            TextBool = False
                            TempCounter1 = 0
                            If ScheduleList(i).Item(j).Home = TeamList.Item(Count).TeamID Then
                                If ScheduleList(i).Item(j).Visitor > 0 Then
                                    TempCounter1 = ScheduleList(i).Item(j).Visitor
                                    TextBool = True
                                End If
                            ElseIf ScheduleList(i).Item(j).Visitor = TeamList.Item(Count).TeamID Then
                                If ScheduleList(i).Item(j).Home > 0 Then
                                    TempCounter1 = ScheduleList(i).Item(j).Home
                                    TextBool = True
                                End If
                            End If
                        Else
                            TextBool = False
                        End If
                        If TextBool = True AndAlso TempCounter1 > 0 Then
                            Call RatePlayers(TeamList.Item(Count).TeamID, TempCounter1)
                        End If
                    Next j
                Next i
            End If
        Next Count

    End Sub

    ''' <summary>
    ''' Appends one row to the Champions table of the working save: the season, the champion's ID,
    ''' school and mascot, the loser as school and mascot in one string, both scores and the
    ''' tournament number.
    ''' </summary>
    Private Sub SetChamps(ByVal ChampID As Short, ByVal LoserID As Short, ByVal TournID As Short, ByVal ChampScore As Short, ByVal LoserScore As Short)
        Dim db As DAO.Database
        Dim rs As DAO.Recordset

        ' Opened exclusively with write access and closed before returning, so each call stands
        ' alone.
        db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\" & "working.cbb", True, False)
        rs = db.OpenRecordset("Champions")
        rs.AddNew()
        rs.Fields("SeasonID").Value = League.SeasonID
        rs.Fields("ChampID").Value = ChampID
        rs.Fields("ChampSchool").Value = TeamList.Item(ChampID).GetSchoolName
        rs.Fields("ChampMascot").Value = TeamList.Item(ChampID).GetMascotName
        rs.Fields("Loser").Value = TeamList.Item(LoserID).GetSchoolName & " " & TeamList.Item(LoserID).GetMascotName
        rs.Fields("ChampScore").Value = ChampScore
        rs.Fields("LoserScore").Value = LoserScore
        rs.Fields("TournID").Value = TournID
        ' Commits the new row; the recordset and database are closed right after.
        rs.Update(1, False)
        rs.Close()
        db.Close()
    End Sub

End Class
