''' <summary>
''' Holds the state the whole game shares: the collections of teams, players, schedules, stats and
''' records, the arrays of names, schools and towns, the widget and timer flags, and a few Win32
''' declarations. The procedures fall into three groups. WidgetCheck sets the side-panel count from
''' the background form, DisplayWidgets opens or closes panels to match it, and TurnOffTimers and
''' TurnOnTimers pause and restore the panel timers as a pair. The date converters share one
''' day-to-month table and take the year from League.SeasonID. The remaining helpers turn codes into
''' display text or draw random states, regions, jersey numbers and ratings with Rnd.
''' </summary>
Module modGlobal
    Public g_iSound As Short
    Public g_iWidgets As Short
    Public g_iPopUpState As Short
    Public g_iProgress As Short
    Public g_iStartSim As Short
    Public IsDemo As Boolean
    Public DaysToSim As Short
    Public GamePlayedID As String
    Public GamePosition As Short
    Public PlayType As String
    Public iProgress As Short
    Public iIncrements As Short
    Public iProgress2 As Short
    Public iIncrements2 As Short
    Public ConferenceLoaded As Short
    Public b_MessageChoice As Boolean
    Public UserLoaded As Integer
    Public CallLoaded As Short
    Public SkipStage As Boolean
    Public EmailSoundPlay As Boolean
    Public ScoutAreaChosen As Short
    Friend DAODBEngine_definst As New DAO.DBEngine 'Uses Interop.DAO.dll
    ''' <summary>
    ''' The upper bound is 3, so there are four slots, indexes 0 through 3.
    ''' </summary>
    Public iWidgetLoaded(3) As Short
    ''' <summary>
    ''' These are standard Win32 values. GWL_STYLE is the GetWindowLong/SetWindowLong index of a
    ''' window's style, WS_MAXIMIZEBOX is the maximize-button style bit, SW_HIDE is the ShowWindow
    ''' command that hides a window, and GW_OWNER asks GetWindow for the owner window.
    ''' </summary>
    Public Const GWL_STYLE = (-16)
    Public Const WS_MAXIMIZEBOX = 65536
    Public Const SW_HIDE = 0
    Public Const GW_OWNER = 4
    ''' <summary>
    ''' WidgetCheck compares this against 721; any larger value turns on the bottom panel.
    ''' </summary>
    Public iMidFormHt As Short
    ''' <summary>
    ''' This is the number of side panels, 0 to 3. WidgetCheck computes it from the background form
    ''' width, and DisplayWidgets, TurnOffTimers and TurnOnTimers all branch on it.
    ''' </summary>
    Public iWidgetsUsed As Short
    ''' <summary>
    ''' WidgetCheck sets this flag, and DisplayWidgets then opens or closes frmWidgetBottom to match
    ''' it.
    ''' </summary>
    Public bWidgetBottom As Boolean
    Public sActiveForm As String
    ''' <summary>
    ''' While this is True, DisplayWidgets returns at once without touching any form.
    ''' </summary>
    Public FormsAreClosing As Boolean
    Public TickerIndex As Short
    Public TickerCount As Short
    Public WhiteEnd As Short
    Public BlackEnd As Short
    Public AsianEnd As Short
    Public dbFirstNameCount As Short
    Public dbLastNameCount As Short
    Public dbHighSchoolCount As Short
    Public Config As New clsConfig
    ''' <summary>
    ''' VB array bounds are inclusive, so each of these arrays has one more slot than its bound. For
    ''' example, 5001 first names fit at indexes 0 to 5000, and 14001 entries fit in each school and
    ''' town array.
    ''' </summary>
    Public dbFirstNames(5000) As String
    Public dbLastNames(5000) As String
    Public dbHighSchools(14000) As String
    Public dbHometown(14000) As String
    Public dbState(14000) As String
    Public dbRegion(14000) As Short
    ''' <summary>
    ''' These arrays have two dimensions: 51 rows of 1001 strings each. dbSplitCounts has the same
    ''' first-dimension size of 51.
    ''' </summary>
    Public dbSplitSchools(50, 1000) As String
    Public dbSplitTowns(50, 1000) As String
    Public dbSplitCounts(50) As Short
    Public AwardList As New clsAwardList
    Public CoachList As New clsCoachList
    Public ConferenceList As New clsConferenceList
    Public InjuryList As New clsinjuryList
    Public League As New clsLeague
    Public PlayerList As New clsPlayerList
    ''' <summary>
    ''' PlayList is declared without New, so it stays Nothing until an instance is assigned.
    ''' SuggestionList below works the same way.
    ''' </summary>
    Public PlayList As clsPlayList
    Public ScheduleList As New clsScheduleDays
    Public CurrentStatsList As New clsStatsList
    Public Tourn1StatsList As New clsStatsList
    Public Tourn2StatsList As New clsStatsList
    Public Tourn3StatsList As New clsStatsList
    Public DummyStatsList As New clsStatsList
    Public DummyTeamList As New clsTeamList
    Public TeamList As New clsTeamList
    Public TeamStatsList As New clsTeamStatsList
    Public TeamGameRecordList As New clsTeamRecordList
    Public TeamSeasonRecordList As New clsTeamRecordList
    Public TeamCareerRecordList As New clsTeamRecordList
    Public ConfGameRecordList As New clsTeamRecordList
    Public ConfSeasonRecordList As New clsTeamRecordList
    Public ConfCareerRecordList As New clsTeamRecordList
    Public LeagueGameRecord As New clsTeamRecord
    Public LeagueSeasonRecord As New clsTeamRecord
    Public LeagueCareerRecord As New clsTeamRecord
    ''' <summary>
    ''' The bound of 1800 gives 1801 slots, indexes 0 to 1800.
    ''' </summary>
    Public RecruitOrder(1800) As Short
    Public RecruitReportList As New clsRecruitReportList
    Public TransferList As New clsTransferList
    ''' <summary>
    ''' Declared without New, like PlayList, so it is Nothing until assigned.
    ''' </summary>
    Public SuggestionList As clsSuggestionList
    Public RecruitList As New clsRecruitList
    Public PlayGame As New CGameEngine
    Public PlayGameCast As New CGameCastEngine
    Public SimGame As New CSimEngine
    ''' <summary>
    ''' This one shared Random gets a time-based seed when it is created. Every helper in this
    ''' module draws from Rnd instead, so the two random sequences are independent of each other.
    ''' </summary>
    Public RandomClass As New Random
    ''' <summary>
    ''' Each ticker array has 387 slots, indexes 0 to 386.
    ''' </summary>
    Public TickerList1(386) As String
    Public TickerList2(386) As String
    Public TickerList3(386) As String
    Public TickerList4(386) As String
    Public HomeTeamTemp As Short
    Public HomeControlTemp As Short
    Public HomeJerseyTemp As Short
    Public AwayTeamTemp As Short
    Public AwayControlTemp As Short
    Public AwayJerseyTemp As Short
    Public HomeBonus As Short
    Public AwayBonus As Short
    Public QuizHold As Short

    ''' <summary>
    ''' TurnOffTimers records each timer's Enabled state in these flags before disabling the timer,
    ''' and TurnOnTimers writes the flags back.
    ''' </summary>
    Public PowerBarTimer As Boolean
    Public Widget1Timer As Boolean
    Public Widget2Timer As Boolean
    Public Widget3Timer As Boolean
    ''' <summary>
    ''' These ANSI user32 entry points are declared with 32-bit Integer handles and values.
    ''' GetWindowLong and SetWindowLong work with GWL_STYLE above to read and change a window's
    ''' style bits.
    ''' </summary>
    Public Declare Function GetWindowLong Lib "user32" Alias "GetWindowLongA" (ByVal hWnd As Integer, ByVal nIndex As Integer) As Integer
    Public Declare Function SetWindowLong Lib "user32" Alias "SetWindowLongA" (ByVal hWnd As Integer, ByVal nIndex As Integer, _
        ByVal dwNewLong As Integer) As Integer
    Public Declare Function GetWindow Lib "user32" (ByVal hWnd As Integer, ByVal wCmd As Integer) As Integer
    Public Declare Function ShowWindow Lib "user32" _
      (ByVal hWnd As Integer, ByVal nCmdShow As Integer) As Integer
    ''' <summary>
    ''' Sleep blocks the calling thread for the given number of milliseconds. On the UI thread this
    ''' freezes the forms for that time.
    ''' </summary>
    Public Declare Sub Sleep Lib "kernel32" Alias "Sleep" (ByVal dwMilliseconds As Integer)

    ''' <summary>
    ''' Pumps pending window messages so the forms repaint and respond during long loops. Event
    ''' handlers can run re-entrantly inside this call.
    ''' </summary>
    Public Sub PSDoevents()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Derives the panel count from the width of frmBackground and the bottom-panel flag from
    ''' iMidFormHt. Run it before DisplayWidgets or the timer pair, since both read the results.
    ''' </summary>
    Public Sub WidgetCheck()
        If frmBackground.Width > 1264 Then
            ' The first 1014 pixels are reserved, and each 250 pixels beyond that adds one panel,
            ' truncated by Int. For example, a width of 1600 gives Int(586 / 250) = 2, and 1265
            ' gives 1. Widths of 1764 and above reach 3 and are capped there.
            iWidgetsUsed = Int((frmBackground.Width - 1014) / 250)
            If iWidgetsUsed > 3 Then iWidgetsUsed = 3
        Else
            iWidgetsUsed = 0
        End If
        ' The bottom panel depends only on height and is independent of the side-panel count.
        If iMidFormHt > 721 Then
            bWidgetBottom = True
        Else
            bWidgetBottom = False
        End If
    End Sub
    ''' <summary>
    ''' Scans the open forms to learn which panels exist. It then makes the set of open side panels
    ''' match iWidgetsUsed, and the bottom panel match bWidgetBottom. Panels inside the count are
    ''' built if absent or activated if present; panels outside it are closed. A count outside 0 to
    ''' 3 leaves the side panels as they are.
    ''' </summary>
    Public Sub DisplayWidgets()
        ' The method also returns immediately when g_iWidgets is zero, so no panel is opened or
        ' closed.
        If FormsAreClosing = True Or g_iWidgets = 0 Then Exit Sub  'If the project is being unloaded from memory, don't respond
        Dim iForm As Short
        Dim bWidget1Loaded As Boolean = False
        Dim bWidget2Loaded As Boolean = False
        Dim bWidget3Loaded As Boolean = False
        Dim bWidget4Loaded As Boolean = False
        ' OpenForms is zero-based, hence iForm - 1. Forms are matched by their Name, and only
        ' forms currently open are seen, so a panel the user has closed counts as not loaded.
        For iForm = 1 To My.Application.OpenForms.Count
            If My.Application.OpenForms.Item(iForm - 1).Name = "frmWidget" Then
                bWidget1Loaded = True
            ElseIf My.Application.OpenForms.Item(iForm - 1).Name = "frmWidget2" Then
                bWidget2Loaded = True
            ElseIf My.Application.OpenForms.Item(iForm - 1).Name = "frmWidget3" Then
                bWidget3Loaded = True
            ElseIf My.Application.OpenForms.Item(iForm - 1).Name = "frmWidgetBottom" Then
                bWidget4Loaded = True
            End If
        Next
        ' A count of 0 closes all the side panels. With a count of 1 or 2, panels beyond the
        ' count are closed if they are open.
        If iWidgetsUsed = 0 Then
            ' Each Close is guarded by its loaded flag because naming a default form instance such
            ' as frmWidget creates that form if it does not exist. Without the guard, a form would
            ' be built only to be closed.
            If bWidget1Loaded = True Then frmWidget.Close()
            If bWidget2Loaded = True Then frmWidget2.Close()
            If bWidget3Loaded = True Then frmWidget3.Close()
        ElseIf iWidgetsUsed = 1 Then
            ' A panel that is not open yet is built through SetupWidgets. One that is already open
            ' is only brought forward with Activate, so its contents are not rebuilt.
            If bWidget1Loaded = False Then
                frmWidget.SetupWidgets()
            Else
                frmWidget.Activate()
            End If
            If bWidget2Loaded = True Then frmWidget2.Close()
            If bWidget3Loaded = True Then frmWidget3.Close()
        ElseIf iWidgetsUsed = 2 Then
            If bWidget1Loaded = False Then
                frmWidget.SetupWidgets()
            Else
                frmWidget.Activate()
            End If
            If bWidget2Loaded = False Then
                frmWidget2.SetupWidgets()
            Else
                frmWidget2.Activate()
            End If
            If bWidget3Loaded = True Then frmWidget3.Close()
        ElseIf iWidgetsUsed = 3 Then
            If bWidget1Loaded = False Then
                frmWidget.SetupWidgets()
            Else
                frmWidget.Activate()
            End If
            If bWidget2Loaded = False Then
                frmWidget2.SetupWidgets()
            Else
                frmWidget2.Activate()
            End If
            If bWidget3Loaded = False Then
                frmWidget3.SetupWidgets()
            Else
                frmWidget3.Activate()
            End If
        End If
        ' The bottom panel follows the same build-or-activate rule, but it is closed only when the
        ' flag is off and the form is actually open.
        If bWidgetBottom = True Then
            If bWidget4Loaded = False Then
                frmWidgetBottom.SetupWidget()
            Else
                frmWidgetBottom.Activate()
            End If
        ElseIf bWidget4Loaded = True Then
            frmWidgetBottom.Close()
        End If
    End Sub
    ''' <summary>
    ''' Records the Enabled state of the power bar timer and of the timers on the panels within
    ''' iWidgetsUsed, then disables them all. TurnOnTimers is its counterpart.
    ''' </summary>
    Public Sub TurnOffTimers()
        PowerBarTimer = frmPowerBar.Timer1.Enabled
        frmPowerBar.Timer1.Enabled = False
        ' Only panels within the current count are read. The saved flags of higher panels keep
        ' whatever values they held before.
        If iWidgetsUsed = 1 Then
            Widget1Timer = frmWidget.Timer1.Enabled
            frmWidget.Timer1.Enabled = False
        ElseIf iWidgetsUsed = 2 Then
            Widget1Timer = frmWidget.Timer1.Enabled
            Widget2Timer = frmWidget2.Timer1.Enabled
            frmWidget.Timer1.Enabled = False
            frmWidget2.Timer1.Enabled = False
        ElseIf iWidgetsUsed = 3 Then
            Widget1Timer = frmWidget.Timer1.Enabled
            Widget2Timer = frmWidget2.Timer1.Enabled
            Widget3Timer = frmWidget3.Timer1.Enabled
            frmWidget.Timer1.Enabled = False
            frmWidget2.Timer1.Enabled = False
            frmWidget3.Timer1.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Writes back the Enabled states that TurnOffTimers saved. Call it only after TurnOffTimers,
    ''' with iWidgetsUsed unchanged in between. A panel that entered the count since then would
    ''' receive a flag that was never saved for it, which is False if it was never set.
    ''' </summary>
    Public Sub TurnOnTimers()
        frmPowerBar.Timer1.Enabled = PowerBarTimer
        If iWidgetsUsed = 1 Then
            frmWidget.Timer1.Enabled = Widget1Timer
        ElseIf iWidgetsUsed = 2 Then
            frmWidget.Timer1.Enabled = Widget1Timer
            frmWidget2.Timer1.Enabled = Widget2Timer
        ElseIf iWidgetsUsed = 3 Then
            frmWidget.Timer1.Enabled = Widget1Timer
            frmWidget2.Timer1.Enabled = Widget2Timer
            frmWidget3.Timer1.Enabled = Widget3Timer
        End If
    End Sub
    ''' <summary>
    ''' Returns True when Dir finds a match for the path. A pattern with wildcards therefore returns
    ''' True if any matching file exists.
    ''' </summary>
    Public Function fileExists(ByVal strFullPath As String) As Boolean
        If strFullPath <> vbNullString Then  'First check to be sure something's been passed in
            ' With FileAttribute.Normal, Dir matches only files without special attributes, so
            ' hidden or system files report False.
            fileExists = Len(Dir(strFullPath, FileAttribute.Normal)) <> 0
            'If Dir returns a non-zero length string then the file exists (return true) else file doesn't exist (return false)
        Else
            'zero-length string passed in so return false
            fileExists = False
        End If
    End Function
    ''' <summary>
    ''' Maps a 0 to 12 grade onto letters: 0 is F, and 1 through 12 climb three steps per letter
    ''' from D- to A+. For example, 8 gives "B" and 10 gives "A-". Any other value gives "X".
    ''' </summary>
    Public Function ConvertToLetter(ByVal intNumber As Short) As String
        If intNumber = 12 Then
            ConvertToLetter = "A+"
        ElseIf intNumber = 11 Then
            ConvertToLetter = "A"
        ElseIf intNumber = 10 Then
            ConvertToLetter = "A-"
        ElseIf intNumber = 9 Then
            ConvertToLetter = "B+"
        ElseIf intNumber = 8 Then
            ConvertToLetter = "B"
        ElseIf intNumber = 7 Then
            ConvertToLetter = "B-"
        ElseIf intNumber = 6 Then
            ConvertToLetter = "C+"
        ElseIf intNumber = 5 Then
            ConvertToLetter = "C"
        ElseIf intNumber = 4 Then
            ConvertToLetter = "C-"
        ElseIf intNumber = 3 Then
            ConvertToLetter = "D+"
        ElseIf intNumber = 2 Then
            ConvertToLetter = "D"
        ElseIf intNumber = 1 Then
            ConvertToLetter = "D-"
        ElseIf intNumber = 0 Then
            ConvertToLetter = "F"
        Else
            ConvertToLetter = "X"
        End If
    End Function
    ''' <summary>
    ''' Position codes run 1 to 5 in the order PG, SG, SF, PF, C. Any other code gives "X".
    ''' </summary>
    Public Function ConvertPosition(ByVal intPos As Short) As String
        If intPos = 1 Then
            ConvertPosition = "PG"
        ElseIf intPos = 2 Then
            ConvertPosition = "SG"
        ElseIf intPos = 3 Then
            ConvertPosition = "SF"
        ElseIf intPos = 4 Then
            ConvertPosition = "PF"
        ElseIf intPos = 5 Then
            ConvertPosition = "C"
        Else
            ConvertPosition = "X"
        End If
    End Function
    ''' <summary>
    ''' This is the broad form of ConvertPosition: codes 1 and 2 are Guard, 3 and 4 are Forward, 5
    ''' is Center, and anything else is "X".
    ''' </summary>
    Public Function ConvertFullPosition(ByVal intPos As Short) As String
        If intPos = 1 Then
            ConvertFullPosition = "Guard"
        ElseIf intPos = 2 Then
            ConvertFullPosition = "Guard"
        ElseIf intPos = 3 Then
            ConvertFullPosition = "Forward"
        ElseIf intPos = 4 Then
            ConvertFullPosition = "Forward"
        ElseIf intPos = 5 Then
            ConvertFullPosition = "Center"
        Else
            ConvertFullPosition = "X"
        End If
    End Function
    ''' <summary>
    ''' Class years 4 and 5 both show as "SR". Any value outside 1 to 5 gives "X".
    ''' </summary>
    Public Function ConvertToYear(ByVal intYear As Short) As String
        If intYear = 1 Then
            ConvertToYear = "FR"
        ElseIf intYear = 2 Then
            ConvertToYear = "SO"
        ElseIf intYear = 3 Then
            ConvertToYear = "JR"
        ElseIf intYear = 4 Then
            ConvertToYear = "SR"
        ElseIf intYear = 5 Then
            ConvertToYear = "SR"
        Else
            ConvertToYear = "X"
        End If
    End Function
    ''' <summary>
    ''' Like ConvertToYear but spelled out, with years 4 and 5 both giving "Senior".
    ''' </summary>
    Public Function ConvertFullYear(ByVal intYear As Short) As String
        If intYear = 1 Then
            ConvertFullYear = "Freshman"
        ElseIf intYear = 2 Then
            ConvertFullYear = "Sophomore"
        ElseIf intYear = 3 Then
            ConvertFullYear = "Junior"
        ElseIf intYear = 4 Or intYear = 5 Then
            ConvertFullYear = "Senior"
        Else
            ConvertFullYear = "X"
        End If
    End Function
    ''' <summary>
    ''' The season's day count starts at day 1 = May 1. The month lengths are May 31, June 30, July
    ''' 31, August 31, September 30, October 31, November 30, December 31, January 31, February 28
    ''' and March 31, and every day above 335 falls in April. For example, day 365 gives April 30.
    ''' </summary>
    Public Function ConvertDate(ByVal intDay As Short) As String
        'Converts a gameday to month/day/year formatted as "month/day/year"
        Dim intMonth, intDayNum As Short
        ' Zero or negative days return a single space instead of a date.
        If intDay <= 0 Then Return " "
        ' Each branch subtracts the running total of the earlier months. Example: day 100 is past
        ' 92 and within 123, so it becomes August, day 100 - 92 = 8.
        If intDay <= 31 Then
            intDayNum = intDay
            intMonth = 5
        ElseIf intDay <= 61 Then
            intDayNum = intDay - 31
            intMonth = 6
        ElseIf intDay <= 92 Then
            intDayNum = intDay - 61
            intMonth = 7
        ElseIf intDay <= 123 Then
            intDayNum = intDay - 92
            intMonth = 8
        ElseIf intDay <= 153 Then
            intDayNum = intDay - 123
            intMonth = 9
        ElseIf intDay <= 184 Then
            intDayNum = intDay - 153
            intMonth = 10
        ElseIf intDay <= 214 Then
            intDayNum = intDay - 184
            intMonth = 11
        ElseIf intDay <= 245 Then
            intDayNum = intDay - 214
            intMonth = 12
        ElseIf intDay <= 276 Then
            intDayNum = intDay - 245
            intMonth = 1
        ElseIf intDay <= 304 Then
            intDayNum = intDay - 276
            intMonth = 2
        ElseIf intDay <= 335 Then
            intDayNum = intDay - 304
            intMonth = 3
        Else
            intDayNum = intDay - 335
            intMonth = 4
        End If
        ' May through December belong to the starting year, SeasonID, and January through April to
        ' SeasonID + 1. For example, day 10 gives "5/10/" followed by SeasonID, and day 250 gives
        ' "1/5/" followed by SeasonID + 1.
        If intMonth >= 5 Then  'Then include the prior year in the date
            Return (CStr(intMonth) & "/" & CStr(intDayNum) & "/" & CStr(League.SeasonID))
        Else
            Return (CStr(intMonth) & "/" & CStr(intDayNum) & "/" & CStr(League.SeasonID + 1))
        End If
    End Function
    ''' <summary>
    ''' Uses the same day-to-month table as ConvertDate but returns no year. Zero or negative days
    ''' return a single space.
    ''' </summary>
    Public Function ConvertShortDate(ByVal intDay As Short) As String
        'Converts a gameday to month/day formatted as "month/day"
        Dim intMonth, intDayNum As Short
        Dim sMonth As String
        If intDay <= 0 Then Return " "
        If intDay <= 31 Then
            intDayNum = intDay
            intMonth = 5
        ElseIf intDay <= 61 Then
            intDayNum = intDay - 31
            intMonth = 6
        ElseIf intDay <= 92 Then
            intDayNum = intDay - 61
            intMonth = 7
        ElseIf intDay <= 123 Then
            intDayNum = intDay - 92
            intMonth = 8
        ElseIf intDay <= 153 Then
            intDayNum = intDay - 123
            intMonth = 9
        ElseIf intDay <= 184 Then
            intDayNum = intDay - 153
            intMonth = 10
        ElseIf intDay <= 214 Then
            intDayNum = intDay - 184
            intMonth = 11
        ElseIf intDay <= 245 Then
            intDayNum = intDay - 214
            intMonth = 12
        ElseIf intDay <= 276 Then
            intDayNum = intDay - 245
            intMonth = 1
        ElseIf intDay <= 304 Then
            intDayNum = intDay - 276
            intMonth = 2
        ElseIf intDay <= 335 Then
            intDayNum = intDay - 304
            intMonth = 3
        Else
            intDayNum = intDay - 335
            intMonth = 4
        End If
        If intMonth = 1 Then
            sMonth = "January"
        ElseIf intMonth = 2 Then
            sMonth = "February"
        ElseIf intMonth = 3 Then
            sMonth = "March"
        ElseIf intMonth = 4 Then
            sMonth = "April"
        ElseIf intMonth = 5 Then
            sMonth = "May"
        ElseIf intMonth = 6 Then
            sMonth = "June"
        ElseIf intMonth = 7 Then
            sMonth = "July"
        ElseIf intMonth = 8 Then
            sMonth = "August"
        ElseIf intMonth = 9 Then
            sMonth = "September"
        ElseIf intMonth = 10 Then
            sMonth = "October"
        ElseIf intMonth = 11 Then
            sMonth = "November"
        ElseIf intMonth = 12 Then
            sMonth = "December"
        End If
        ' The result is built from the month number, so day 62 gives "7/1".
        Return CStr(intMonth) & "/" & CStr(intDayNum)
    End Function
    ''' <summary>
    ''' Uses the same day table as ConvertDate, with the month spelled out and the same year rule.
    ''' For example, day 153 gives "September 30, " followed by SeasonID.
    ''' </summary>
    Public Function ConvertFullDate(ByVal intDay As Short) As String
        'Converts a gameday to month/day/year fully spelled-out format as "Month Day, Year"
        Dim intMonth, intDayNum As Short
        Dim sMonth As String
        sMonth = " "
        If intDay <= 0 Then Return " "
        If intDay <= 31 Then
            intDayNum = intDay
            intMonth = 5
        ElseIf intDay <= 61 Then
            intDayNum = intDay - 31
            intMonth = 6
        ElseIf intDay <= 92 Then
            intDayNum = intDay - 61
            intMonth = 7
        ElseIf intDay <= 123 Then
            intDayNum = intDay - 92
            intMonth = 8
        ElseIf intDay <= 153 Then
            intDayNum = intDay - 123
            intMonth = 9
        ElseIf intDay <= 184 Then
            intDayNum = intDay - 153
            intMonth = 10
        ElseIf intDay <= 214 Then
            intDayNum = intDay - 184
            intMonth = 11
        ElseIf intDay <= 245 Then
            intDayNum = intDay - 214
            intMonth = 12
        ElseIf intDay <= 276 Then
            intDayNum = intDay - 245
            intMonth = 1
        ElseIf intDay <= 304 Then
            intDayNum = intDay - 276
            intMonth = 2
        ElseIf intDay <= 335 Then
            intDayNum = intDay - 304
            intMonth = 3
        Else
            intDayNum = intDay - 335
            intMonth = 4
        End If
        If intMonth = 1 Then
            sMonth = "January"
        ElseIf intMonth = 2 Then
            sMonth = "February"
        ElseIf intMonth = 3 Then
            sMonth = "March"
        ElseIf intMonth = 4 Then
            sMonth = "April"
        ElseIf intMonth = 5 Then
            sMonth = "May"
        ElseIf intMonth = 6 Then
            sMonth = "June"
        ElseIf intMonth = 7 Then
            sMonth = "July"
        ElseIf intMonth = 8 Then
            sMonth = "August"
        ElseIf intMonth = 9 Then
            sMonth = "September"
        ElseIf intMonth = 10 Then
            sMonth = "October"
        ElseIf intMonth = 11 Then
            sMonth = "November"
        ElseIf intMonth = 12 Then
            sMonth = "December"
        End If
        If intMonth >= 5 Then  'Then include the prior year in the date
            Return (sMonth & " " & CStr(intDayNum) & ", " & CStr(League.SeasonID))
        Else
            Return (sMonth & " " & CStr(intDayNum) & ", " & CStr(League.SeasonID + 1))
        End If
    End Function
    ''' <summary>
    ''' Produces a four-digit code with the month and day zero-padded to two digits each, using the
    ''' same day table as the other converters.
    ''' </summary>
    Public Function ConvertLogDate(ByVal intDay As Short) As String
        'Converts a gameday to a month/day code formatted as "MMDD"
        Dim intMonth, intDayNum As Short
        If intDay > 0 Then
            If intDay <= 31 Then
                intDayNum = intDay
                intMonth = 5
            ElseIf intDay <= 61 Then
                intDayNum = intDay - 31
                intMonth = 6
            ElseIf intDay <= 92 Then
                intDayNum = intDay - 61
                intMonth = 7
            ElseIf intDay <= 123 Then
                intDayNum = intDay - 92
                intMonth = 8
            ElseIf intDay <= 153 Then
                intDayNum = intDay - 123
                intMonth = 9
            ElseIf intDay <= 184 Then
                intDayNum = intDay - 153
                intMonth = 10
            ElseIf intDay <= 214 Then
                intDayNum = intDay - 184
                intMonth = 11
            ElseIf intDay <= 245 Then
                intDayNum = intDay - 214
                intMonth = 12
            ElseIf intDay <= 276 Then
                intDayNum = intDay - 245
                intMonth = 1
            ElseIf intDay <= 304 Then
                intDayNum = intDay - 276
                intMonth = 2
            ElseIf intDay <= 335 Then
                intDayNum = intDay - 304
                intMonth = 3
            Else
                intDayNum = intDay - 335
                intMonth = 4
            End If
            ' Example: day 250 is January 5, so the code is "0105".
            Return (Format(intMonth, "00") & Format(intDayNum, "00"))
        ElseIf intDay = 0 Then
            Return "0501"
        Else
            Return "0"
        End If
    End Function
    ''' <summary>
    ''' Turns a tournament code into its display name. Codes 1 to 8 are fixed events or names built
    ''' from League. Codes 10, 91 and 92 are the main, second and third postseason tournaments, and
    ''' 100 is a named single day. Codes above 100 give a single space.
    ''' </summary>
    Public Function ShowTournamentName(ByVal iTourn As Short) As String
        If iTourn = 1 Then
            ShowTournamentName = "Coaches Classic"
        ElseIf iTourn = 2 Then
            ShowTournamentName = "Preseason " & League.GetSecondTourn
        ElseIf iTourn = 3 Then
            ShowTournamentName = "Hawaiian Shootout"
        ElseIf iTourn = 4 Then
            ShowTournamentName = "WS Midwest Invitational"
        ElseIf iTourn = 5 Then
            ShowTournamentName = "Alaskan Classic"
        ElseIf iTourn = 6 Then
            ShowTournamentName = "Sunshine Shootout"
        ElseIf iTourn = 7 Then
            ShowTournamentName = "Las Vegas Winter Jam"
        ElseIf iTourn = 8 Then
            ShowTournamentName = "JAG Holiday Invitational"
        ElseIf iTourn = 91 Then
            ShowTournamentName = League.GetSecondTourn & " Tournament"
        ElseIf iTourn = 92 Then
            ShowTournamentName = League.GetThirdTourn & " Tournament"
        ElseIf iTourn = 10 Then
            ShowTournamentName = League.GetMainTourn & " Tournament"
        ElseIf iTourn < 100 Then
            ' Any other code below 100 reaching this branch is read as a conference:
            ' ConferenceList.Item(iTourn - 10). For example, code 13 names conference 3 by its
            ' abbreviation.
            ShowTournamentName = ConferenceList.Item(iTourn - 10).GetConfAbbrev & " Tournament"
        ElseIf iTourn = 100 Then
            ShowTournamentName = "Bracket Breaker Sunday"
        Else
            ShowTournamentName = " "
        End If
    End Function
    ''' <summary>
    ''' Goal codes 1 to 22 map to season targets, with tournament names taken from League. Any other
    ''' code gives a single space.
    ''' </summary>
    Public Function ShowGoal(ByVal intGoal As Short) As String
        If intGoal = 1 Then
            ShowGoal = "Win National Championship"
        ElseIf intGoal = 2 Then
            ShowGoal = "Reach " & League.GetMainTourn & " Final Four"
        ElseIf intGoal = 3 Then
            ShowGoal = "Reach " & League.GetMainTourn & " Sweet Sixteen"
        ElseIf intGoal = 4 Then
            ShowGoal = "Qualify for " & League.GetMainTourn & " Tournament"
        ElseIf intGoal = 5 Then
            ShowGoal = "Qualify for " & League.GetSecondTourn & " Tournament"
        ElseIf intGoal = 6 Then
            ShowGoal = "Win Conference Tournament"
        ElseIf intGoal = 7 Then
            ShowGoal = "Finish 1st in Conference"
        ElseIf intGoal = 8 Then
            ShowGoal = "Finish in Top 3 of Conference"
        ElseIf intGoal = 9 Then
            ShowGoal = "Finish in Top Half of Conference"
        ElseIf intGoal = 10 Then
            ShowGoal = "Don't Finish Last in Conference"
        ElseIf intGoal = 11 Then
            ShowGoal = "Win 20+ Games"
        ElseIf intGoal = 12 Then
            ShowGoal = "Win 15+ Games"
        ElseIf intGoal = 13 Then
            ShowGoal = "Finish Above .500"
        ElseIf intGoal = 14 Then
            ShowGoal = "Win 10+ Games"
        ElseIf intGoal = 15 Then
            ShowGoal = "No Academic Ineligibility"
        ElseIf intGoal = 16 Then
            ShowGoal = "Improve School Prestige"
        ElseIf intGoal = 17 Then
            ShowGoal = "Maintain School Prestige"
        ElseIf intGoal = 18 Then
            ShowGoal = "Sign 5 Star Recruit"
        ElseIf intGoal = 19 Then
            ShowGoal = "Sign 4 Star Recruit"
        ElseIf intGoal = 20 Then
            ShowGoal = "Finish Ranked in Top 10"
        ElseIf intGoal = 21 Then
            ShowGoal = "Finish Ranked in Top 25"
        ElseIf intGoal = 22 Then
            ShowGoal = "Enforce Discipline"
        Else
            ShowGoal = " "
        End If
    End Function
    ''' <summary>
    ''' Draws random numbers from a position-dependent range until one is not worn by any player
    ''' currently on the team, then returns it.
    ''' </summary>
    Public Function MakeJerseyNumber(ByVal iTeam As Short, ByVal iPos As Short) As Short
        'Returns a random jersey number for the position specified
        Dim bNumberOK As Boolean
        Dim iJersey As Short = 0
        Dim iCount As Short
        bNumberOK = False
        Do Until bNumberOK = True
            ' The tens digit and the units digit are drawn separately, and the units digit is
            ' always 0 to 5. Positions 1 and 2 get tens digits 0 to 2 (0 to 25). Positions 3 and 4
            ' get tens 2 to 4 (20 to 45). Position 5 and above get tens 4 to 5 (40 to 55). So 26
            ' to 29 or 36 to 39 can never be drawn.
            If iPos <= 2 Then
                iJersey = CType(Int(Rnd() * 3) * 10 + Int(Rnd() * 6), Short)
            ElseIf iPos <= 4 Then
                iJersey = CType((Int(Rnd() * 3) + 2) * 10 + Int(Rnd() * 6), Short)
            Else
                iJersey = CType(((Int(Rnd() * 2) + 4) * 10) + Int(Rnd() * 6), Short)
            End If
            ' A draw of 0 becomes 1, so for positions 1 and 2 the number 1 is twice as likely as
            ' the other numbers.
            If iJersey = 0 Then iJersey = 1
            bNumberOK = True
            ' Roster slots 1 to 15 are checked. An ID of 0 marks an empty slot and is skipped, and
            ' any clash sends the loop back for a new draw.
            For iCount = 1 To 15
                If TeamList.Item(iTeam).GetCurrentPlayers(iCount) > 0 Then
                    If PlayerList.Item(TeamList.Item(iTeam).GetCurrentPlayers(iCount)).JerseyNum = iJersey Then
                        bNumberOK = False
                    End If
                End If
            Next
        Loop
        Return iJersey
    End Function
    ''' <summary>
    ''' Returns an integer from low to high inclusive. For example, Rand(1, 6) scales Rnd by 6,
    ''' truncates to 0 to 5 and adds 1, giving 1 to 6.
    ''' </summary>
    Public Function Rand(ByVal low As Integer, ByVal high As Integer) As Integer
        Dim conv As Integer
        conv = CInt(Int((high - low + 1) * Rnd()) + low)
        Return conv
    End Function
    ''' <summary>
    ''' Picks a random state, with equal odds, from the same region group as the team's home state.
    ''' The groups match GetRegionByGroup.
    ''' </summary>
    Public Function GetRegionState(ByVal iTeam As Short) As String
        Dim Region, ConfigIn As Short
        ' An unrecognised home state makes GetRegionByGroup return 0. That falls to the Else
        ' branch, so the state is drawn from group 5.
        Region = GetRegionByGroup(TeamList.Item(iTeam).GetState)
        If Region = 1 Then
            ' ConfigIn is always 1 to 14, so one of the Ifs below returns. DC counts toward group
            ' 1 in GetRegionByGroup but is never returned here.
            ConfigIn = CType(Int(Rnd() * 14), Short) + 1
            If ConfigIn = 1 Then Return "CT"
            If ConfigIn = 2 Then Return "DE"
            If ConfigIn = 3 Then Return "MA"
            If ConfigIn = 4 Then Return "MD"
            If ConfigIn = 5 Then Return "ME"
            If ConfigIn = 6 Then Return "NC"
            If ConfigIn = 7 Then Return "NH"
            If ConfigIn = 8 Then Return "NJ"
            If ConfigIn = 9 Then Return "NY"
            If ConfigIn = 10 Then Return "PA"
            If ConfigIn = 11 Then Return "RI"
            If ConfigIn = 12 Then Return "VA"
            If ConfigIn = 13 Then Return "VT"
            If ConfigIn = 14 Then Return "WV"
            Return " "
        ElseIf Region = 2 Then
            ConfigIn = CType(Int(Rnd() * 9), Short) + 1
            If ConfigIn = 1 Then Return "AL"
            If ConfigIn = 2 Then Return "AR"
            If ConfigIn = 3 Then Return "GA"
            If ConfigIn = 4 Then Return "FL"
            If ConfigIn = 5 Then Return "KY"
            If ConfigIn = 6 Then Return "LA"
            If ConfigIn = 7 Then Return "MS"
            If ConfigIn = 8 Then Return "SC"
            If ConfigIn = 9 Then Return "TN"
            Return " "
        ElseIf Region = 3 Then
            ConfigIn = CType(Int(Rnd() * 6), Short) + 1
            If ConfigIn = 1 Then Return "IL"
            If ConfigIn = 2 Then Return "IN"
            If ConfigIn = 3 Then Return "MI"
            If ConfigIn = 4 Then Return "MN"
            If ConfigIn = 5 Then Return "OH"
            If ConfigIn = 6 Then Return "WI"
            Return " "
        ElseIf Region = 4 Then
            ConfigIn = CType(Int(Rnd() * 9), Short) + 1
            If ConfigIn = 1 Then Return "CO"
            If ConfigIn = 2 Then Return "IA"
            If ConfigIn = 3 Then Return "KS"
            If ConfigIn = 4 Then Return "MO"
            If ConfigIn = 5 Then Return "ND"
            If ConfigIn = 6 Then Return "NE"
            If ConfigIn = 7 Then Return "OK"
            If ConfigIn = 8 Then Return "SD"
            If ConfigIn = 9 Then Return "TX"
            Return " "
        Else
            ConfigIn = CType(Int(Rnd() * 12), Short) + 1
            If ConfigIn = 1 Then Return "AK"
            If ConfigIn = 2 Then Return "AZ"
            If ConfigIn = 3 Then Return "CA"
            If ConfigIn = 4 Then Return "ID"
            If ConfigIn = 5 Then Return "HI"
            If ConfigIn = 6 Then Return "MT"
            If ConfigIn = 7 Then Return "NM"
            If ConfigIn = 8 Then Return "NV"
            If ConfigIn = 9 Then Return "OR"
            If ConfigIn = 10 Then Return "UT"
            If ConfigIn = 11 Then Return "WA"
            If ConfigIn = 12 Then Return "WY"
            Return " "
        End If
    End Function
    ''' <summary>
    ''' Draws a state from all fifty using fixed weights, without looking at the team.
    ''' </summary>
    Public Function GetAnyState(ByVal iTeam As Short) As String
        Dim State As Short
        ' Draws 1 to 1000 and walks the cumulative upper bounds. Each state's chance is the width
        ' of its band out of 1000. For example, AK covers 1 to 6 (6 in 1000) and CA covers 52 to
        ' 96 (45 in 1000).
        State = CType(Int(Rnd() * 1000), Short) + 1
        If State <= 6 Then
            Return "AK"
        ElseIf State <= 22 Then
            Return "HI"
        ElseIf State <= 40 Then
            Return "WA"
        ElseIf State <= 51 Then
            Return "OR"
        ElseIf State <= 96 Then
            Return "CA"
        ElseIf State <= 106 Then
            Return "ID"
        ElseIf State <= 117 Then
            Return "NV"
        ElseIf State <= 135 Then
            Return "UT"
        ElseIf State <= 159 Then
            Return "AZ"
        ElseIf State <= 167 Then
            Return "MT"
        ElseIf State <= 178 Then
            Return "WY"
        ElseIf State <= 199 Then
            Return "CO"
        ElseIf State <= 210 Then
            Return "NM"
        ElseIf State <= 218 Then
            Return "ND"
        ElseIf State <= 229 Then
            Return "SD"
        ElseIf State <= 240 Then
            Return "NE"
        ElseIf State <= 252 Then
            Return "KS"
        ElseIf State <= 283 Then
            Return "OK"
        ElseIf State <= 316 Then
            Return "TX"
        ElseIf State <= 333 Then
            Return "MN"
        ElseIf State <= 349 Then
            Return "IA"
        ElseIf State <= 368 Then
            Return "MO"
        ElseIf State <= 392 Then
            Return "AR"
        ElseIf State <= 412 Then
            Return "LA"
        ElseIf State <= 428 Then
            Return "WI"
        ElseIf State <= 464 Then
            Return "IL"
        ElseIf State <= 492 Then
            Return "KY"
        ElseIf State <= 519 Then
            Return "TN"
        ElseIf State <= 542 Then
            Return "MS"
        ElseIf State <= 570 Then
            Return "MI"
        ElseIf State <= 600 Then
            Return "IN"
        ElseIf State <= 630 Then
            Return "OH"
        ElseIf State <= 659 Then
            Return "AL"
        ElseIf State <= 691 Then
            Return "GA"
        ElseIf State <= 726 Then
            Return "FL"
        ElseIf State <= 750 Then
            Return "NY"
        ElseIf State <= 777 Then
            Return "PA"
        ElseIf State <= 787 Then
            Return "WV"
        ElseIf State <= 826 Then
            Return "VA"
        ElseIf State <= 858 Then
            Return "NC"
        ElseIf State <= 884 Then
            Return "SC"
        ElseIf State <= 900 Then
            Return "ME"
        ElseIf State <= 910 Then
            Return "NH"
        ElseIf State <= 921 Then
            Return "VT"
        ElseIf State <= 931 Then
            Return "MA"
        ElseIf State <= 941 Then
            Return "RI"
        ElseIf State <= 953 Then
            Return "CT"
        ElseIf State <= 972 Then
            Return "NJ"
        ElseIf State <= 982 Then
            Return "DE"
        ElseIf State <= 1000 Then
            Return "MD"
        Else
            Return "MI"
        End If
    End Function
    ''' <summary>
    ''' Sorts a two-letter state code into one of five groups numbered 1 to 5. DC joins group 1.
    ''' </summary>
    Public Function GetRegionByGroup(ByVal sState As String) As Short
        If sState = "CT" Or sState = "DC" Or sState = "DE" Or sState = "MA" Or sState = "MD" Or sState = "ME" Or _
                    sState = "NC" Or sState = "NH" Or sState = "NJ" Or sState = "NY" Or sState = "PA" Or sState = "RI" Or _
                    sState = "VA" Or sState = "VT" Or sState = "WV" Then
            Return 1
        ElseIf sState = "AL" Or sState = "AR" Or sState = "GA" Or sState = "FL" Or sState = "KY" Or sState = "LA" Or _
                    sState = "MS" Or sState = "SC" Or sState = "TN" Then
            Return 2
        ElseIf sState = "IL" Or sState = "IN" Or sState = "MI" Or sState = "MN" Or sState = "OH" Or sState = "WI" Then
            Return 3
        ElseIf sState = "CO" Or sState = "IA" Or sState = "KS" Or sState = "MO" Or sState = "ND" Or sState = "NE" Or _
                    sState = "OK" Or sState = "SD" Or sState = "TX" Then
            Return 4
        ElseIf sState = "AK" Or sState = "AZ" Or sState = "CA" Or sState = "HI" Or sState = "ID" Or sState = "MT" Or _
                    sState = "NM" Or sState = "NV" Or sState = "OR" Or sState = "UT" Or sState = "WA" Or sState = "WY" Then
            ' A code that matches no group leaves the function without a Return, so it yields the
            ' Short default of 0.
            Return 5
        End If
    End Function
    ''' <summary>
    ''' Reports whether a second state counts as nearby for a home state. Identical codes always
    ''' match. Otherwise the result depends on the list written for the home state, so the argument
    ''' order matters. For example, ("WA", "CA") is True but ("CA", "WA") is False.
    ''' </summary>
    Public Function GetRegionByMatch(ByVal sHomeState As String, ByVal sOtherState As String) As Boolean
        If sHomeState = sOtherState Then Return True
        ' AK and HI have empty branches, so they match only themselves. An unlisted home state, or
        ' an unlisted other state, also falls through to the Boolean default of False.
        If sHomeState = "AK" Then
        ElseIf sHomeState = "HI" Then
        ElseIf sHomeState = "WA" Then
            If sOtherState = "ID" Or sOtherState = "OR" Or sOtherState = "NV" Or sOtherState = "CA" Or sOtherState = "MT" Then Return True
        ElseIf sHomeState = "OR" Then
            If sOtherState = "ID" Or sOtherState = "WA" Or sOtherState = "UT" Or sOtherState = "NV" Or sOtherState = "CA" Or sOtherState = "WY" Or sOtherState = "MT" Then Return True
        ElseIf sHomeState = "CA" Then
            If sOtherState = "OR" Or sOtherState = "AZ" Or sOtherState = "UT" Or sOtherState = "NV" Or sOtherState = "ID" Then Return True
        ElseIf sHomeState = "ID" Then
            If sOtherState = "OR" Or sOtherState = "WA" Or sOtherState = "UT" Or sOtherState = "NV" Or sOtherState = "CO" Or sOtherState = "WY" Or sOtherState = "MT" Then Return True
        ElseIf sHomeState = "NV" Then
            If sOtherState = "CA" Or sOtherState = "AZ" Or sOtherState = "UT" Or sOtherState = "ID" Or sOtherState = "OR" Or sOtherState = "CO" Or sOtherState = "WY" Or sOtherState = "MT" Or sOtherState = "WA" Then Return True
        ElseIf sHomeState = "UT" Then
            If sOtherState = "CA" Or sOtherState = "AZ" Or sOtherState = "NV" Or sOtherState = "ID" Or sOtherState = "NM" Or sOtherState = "CO" Or sOtherState = "WY" Or sOtherState = "MT" Then Return True
        ElseIf sHomeState = "AZ" Then
            If sOtherState = "CO" Or sOtherState = "NM" Or sOtherState = "UT" Or sOtherState = "NV" Or sOtherState = "CA" Then Return True
        ElseIf sHomeState = "MT" Then
            If sOtherState = "WA" Or sOtherState = "OR" Or sOtherState = "ID" Or sOtherState = "SD" Or sOtherState = "ND" Or sOtherState = "NV" Or sOtherState = "WY" Or sOtherState = "UT" Then Return True
        ElseIf sHomeState = "WY" Then
            If sOtherState = "MT" Or sOtherState = "ID" Or sOtherState = "SD" Or sOtherState = "ND" Or sOtherState = "UT" Or sOtherState = "CO" Or sOtherState = "NE" Or sOtherState = "KS" Then Return True
        ElseIf sHomeState = "CO" Then
            If sOtherState = "OK" Or sOtherState = "KS" Or sOtherState = "NE" Or sOtherState = "SD" Or sOtherState = "ND" Or sOtherState = "MT" Or sOtherState = "WY" Or sOtherState = "ID" Or sOtherState = "NV" Or sOtherState = "UT" Or sOtherState = "AZ" Or sOtherState = "NM" Then Return True
        ElseIf sHomeState = "NM" Then
            If sOtherState = "OK" Or sOtherState = "TX" Or sOtherState = "NE" Or sOtherState = "KS" Or sOtherState = "CO" Or sOtherState = "WY" Or sOtherState = "UT" Or sOtherState = "NV" Or sOtherState = "AZ" Then Return True
        ElseIf sHomeState = "ND" Then
            If sOtherState = "SD" Or sOtherState = "MT" Or sOtherState = "MN" Or sOtherState = "WY" Or sOtherState = "CO" Or sOtherState = "KS" Or sOtherState = "NE" Or sOtherState = "IA" Or sOtherState = "WI" Then Return True
        ElseIf sHomeState = "SD" Then
            If sOtherState = "ND" Or sOtherState = "MT" Or sOtherState = "MN" Or sOtherState = "WY" Or sOtherState = "CO" Or sOtherState = "KS" Or sOtherState = "NE" Or sOtherState = "IA" Or sOtherState = "WI" Then Return True
        ElseIf sHomeState = "NE" Then
            If sOtherState = "IA" Or sOtherState = "ND" Or sOtherState = "SD" Or sOtherState = "WY" Or sOtherState = "CO" Or sOtherState = "KS" Or sOtherState = "MO" Or sOtherState = "MN" Or sOtherState = "OK" Then Return True
        ElseIf sHomeState = "KS" Then
            If sOtherState = "IA" Or sOtherState = "NE" Or sOtherState = "CO" Or sOtherState = "OK" Or sOtherState = "MO" Or sOtherState = "SD" Or sOtherState = "AR" Or sOtherState = "NM" Or sOtherState = "IL" Then Return True
        ElseIf sHomeState = "OK" Then
            If sOtherState = "TX" Or sOtherState = "LA" Or sOtherState = "AR" Or sOtherState = "KS" Or sOtherState = "CO" Or sOtherState = "NM" Or sOtherState = "MS" Or sOtherState = "MO" Or sOtherState = "IA" Or sOtherState = "NE" Then Return True
        ElseIf sHomeState = "TX" Then
            If sOtherState = "LA" Or sOtherState = "OK" Or sOtherState = "AR" Or sOtherState = "NM" Or sOtherState = "MS" Then Return True
        ElseIf sHomeState = "MN" Then
            If sOtherState = "WI" Or sOtherState = "ND" Or sOtherState = "SD" Or sOtherState = "NE" Or sOtherState = "IL" Or sOtherState = "MI" Or sOtherState = "IA" Then Return True
        ElseIf sHomeState = "IA" Then
            If sOtherState = "IL" Or sOtherState = "WI" Or sOtherState = "MN" Or sOtherState = "SD" Or sOtherState = "NE" Or sOtherState = "KS" Or sOtherState = "MO" Or sOtherState = "IL" Or sOtherState = "MI" Or sOtherState = "IN" Or sOtherState = "ND" Or sOtherState = "OK" Then Return True
        ElseIf sHomeState = "MO" Then
            If sOtherState = "TN" Or sOtherState = "IL" Or sOtherState = "IA" Or sOtherState = "NE" Or sOtherState = "KS" Or sOtherState = "OK" Or sOtherState = "AR" Or sOtherState = "MS" Or sOtherState = "IN" Then Return True
        ElseIf sHomeState = "AR" Then
            If sOtherState = "LA" Or sOtherState = "MS" Or sOtherState = "TN" Or sOtherState = "MO" Or sOtherState = "KS" Or sOtherState = "OK" Or sOtherState = "TX" Or sOtherState = "AL" Or sOtherState = "IL" Then Return True
        ElseIf sHomeState = "LA" Then
            If sOtherState = "AL" Or sOtherState = "MS" Or sOtherState = "AR" Or sOtherState = "OK" Or sOtherState = "TX" Or sOtherState = "TN" Or sOtherState = "MO" Or sOtherState = "KS" Then Return True
        ElseIf sHomeState = "WI" Then
            If sOtherState = "IL" Or sOtherState = "MI" Or sOtherState = "IN" Or sOtherState = "IA" Or sOtherState = "ND" Or sOtherState = "SD" Or sOtherState = "MN" Then Return True
        ElseIf sHomeState = "IL" Then
            If sOtherState = "MI" Or sOtherState = "WI" Or sOtherState = "IA" Or sOtherState = "MO" Or sOtherState = "TN" Or sOtherState = "KY" Or sOtherState = "IN" Or sOtherState = "OH" Or sOtherState = "AR" Or sOtherState = "MN" Or sOtherState = "NE" Or sOtherState = "KS" Or sOtherState = "OK" Or sOtherState = "MS" Then Return True
        ElseIf sHomeState = "KY" Then
            If sOtherState = "TN" Or sOtherState = "NC" Or sOtherState = "VA" Or sOtherState = "WV" Or sOtherState = "OH" Or sOtherState = "IN" Or sOtherState = "IL" Or sOtherState = "MO" Or sOtherState = "AL" Or sOtherState = "GA" Or sOtherState = "SC" Then Return True
        ElseIf sHomeState = "TN" Then
            If sOtherState = "KY" Or sOtherState = "NC" Or sOtherState = "WV" Or sOtherState = "OH" Or sOtherState = "IN" Or sOtherState = "IL" Or sOtherState = "MO" Or sOtherState = "AL" Or sOtherState = "GA" Or sOtherState = "SC" Or sOtherState = "FL" Or sOtherState = "SC" Or sOtherState = "NC" Or sOtherState = "AR" Or sOtherState = "MS" Then Return True
        ElseIf sHomeState = "MS" Then
            If sOtherState = "GA" Or sOtherState = "TN" Or sOtherState = "AR" Or sOtherState = "AL" Or sOtherState = "LA" Or sOtherState = "TX" Or sOtherState = "MO" Then Return True
        ElseIf sHomeState = "MI" Then
            If sOtherState = "IL" Or sOtherState = "WI" Or sOtherState = "OH" Or sOtherState = "WV" Or sOtherState = "PA" Or sOtherState = "NY" Or sOtherState = "IA" Or sOtherState = "KY" Or sOtherState = "VA" Or sOtherState = "IN" Or sOtherState = "MN" Then Return True
        ElseIf sHomeState = "IN" Then
            If sOtherState = "OH" Or sOtherState = "MI" Or sOtherState = "WI" Or sOtherState = "IL" Or sOtherState = "MO" Or sOtherState = "TN" Or sOtherState = "KY" Or sOtherState = "WV" Or sOtherState = "IA" Or sOtherState = "SC" Or sOtherState = "NC" Or sOtherState = "VA" Or sOtherState = "PA" Or sOtherState = "AL" Or sOtherState = "GA" Then Return True
        ElseIf sHomeState = "OH" Then
            If sOtherState = "PA" Or sOtherState = "WV" Or sOtherState = "KY" Or sOtherState = "IN" Or sOtherState = "MI" Or sOtherState = "NY" Or sOtherState = "NJ" Or sOtherState = "DE" Or sOtherState = "MD" Or sOtherState = "VA" Or sOtherState = "NC" Or sOtherState = "TN" Or sOtherState = "IL" Then Return True
        ElseIf sHomeState = "AL" Then
            If sOtherState = "FL" Or sOtherState = "GA" Or sOtherState = "SC" Or sOtherState = "NC" Or sOtherState = "KY" Or sOtherState = "TN" Or sOtherState = "MO" Or sOtherState = "AR" Or sOtherState = "LA" Or sOtherState = "MS" Then Return True
        ElseIf sHomeState = "GA" Then
            If sOtherState = "WV" Or sOtherState = "VA" Or sOtherState = "SC" Or sOtherState = "NC" Or sOtherState = "KY" Or sOtherState = "TN" Or sOtherState = "AL" Or sOtherState = "MS" Or sOtherState = "FL" Then Return True
        ElseIf sHomeState = "FL" Then
            If sOtherState = "NC" Or sOtherState = "SC" Or sOtherState = "AL" Or sOtherState = "GA" Or sOtherState = "TN" Or sOtherState = "MS" Then Return True
        ElseIf sHomeState = "NY" Then
            If sOtherState = "NH" Or sOtherState = "VT" Or sOtherState = "MA" Or sOtherState = "RI" Or sOtherState = "NJ" Or sOtherState = "DE" Or sOtherState = "MD" Or sOtherState = "CT" Or sOtherState = "PA" Or sOtherState = "VA" Or sOtherState = "WV" Or sOtherState = "OH" Then Return True
        ElseIf sHomeState = "PA" Then
            If sOtherState = "NH" Or sOtherState = "VT" Or sOtherState = "MA" Or sOtherState = "RI" Or sOtherState = "NJ" Or sOtherState = "NY" Or sOtherState = "MD" Or sOtherState = "CT" Or sOtherState = "DE" Or sOtherState = "VA" Or sOtherState = "WV" Or sOtherState = "OH" Or sOtherState = "NC" Or sOtherState = "MI" Then Return True
        ElseIf sHomeState = "WV" Then
            If sOtherState = "VA" Or sOtherState = "NC" Or sOtherState = "SC" Or sOtherState = "KY" Or sOtherState = "OH" Or sOtherState = "PA" Or sOtherState = "NY" Or sOtherState = "IN" Or sOtherState = "NJ" Or sOtherState = "DE" Or sOtherState = "MD" Or sOtherState = "TN" Or sOtherState = "MI" Or sOtherState = "DC" Then Return True
        ElseIf sHomeState = "VA" Then
            If sOtherState = "WV" Or sOtherState = "NC" Or sOtherState = "SC" Or sOtherState = "KY" Or sOtherState = "OH" Or sOtherState = "PA" Or sOtherState = "NY" Or sOtherState = "CT" Or sOtherState = "NJ" Or sOtherState = "DE" Or sOtherState = "MD" Or sOtherState = "DC" Then Return True
        ElseIf sHomeState = "NC" Then
            If sOtherState = "VA" Or sOtherState = "MD" Or sOtherState = "DE" Or sOtherState = "NJ" Or sOtherState = "PA" Or sOtherState = "WV" Or sOtherState = "OH" Or sOtherState = "KY" Or sOtherState = "TN" Or sOtherState = "GA" Or sOtherState = "SC" Or sOtherState = "DC" Then Return True
        ElseIf sHomeState = "SC" Then
            If sOtherState = "VA" Or sOtherState = "GA" Or sOtherState = "FL" Or sOtherState = "NC" Or sOtherState = "AL" Or sOtherState = "TN" Or sOtherState = "KY" Or sOtherState = "WV" Then Return True
        ElseIf sHomeState = "ME" Then
            If sOtherState = "NH" Or sOtherState = "VT" Or sOtherState = "MA" Or sOtherState = "RI" Or sOtherState = "NY" Or sOtherState = "NJ" Or sOtherState = "DE" Or sOtherState = "MD" Or sOtherState = "CT" Or sOtherState = "PA" Or sOtherState = "DC" Then Return True
        ElseIf sHomeState = "NH" Then
            If sOtherState = "ME" Or sOtherState = "VT" Or sOtherState = "MA" Or sOtherState = "RI" Or sOtherState = "NY" Or sOtherState = "NJ" Or sOtherState = "DE" Or sOtherState = "MD" Or sOtherState = "CT" Or sOtherState = "PA" Or sOtherState = "VA" Or sOtherState = "DC" Then Return True
        ElseIf sHomeState = "VT" Then
            If sOtherState = "ME" Or sOtherState = "NH" Or sOtherState = "MA" Or sOtherState = "MD" Or sOtherState = "RI" Or sOtherState = "NY" Or sOtherState = "NJ" Or sOtherState = "DE" Or sOtherState = "CT" Or sOtherState = "PA" Or sOtherState = "DC" Then Return True
        ElseIf sHomeState = "MA" Then
            If sOtherState = "ME" Or sOtherState = "NH" Or sOtherState = "VT" Or sOtherState = "MD" Or sOtherState = "RI" Or sOtherState = "NY" Or sOtherState = "NJ" Or sOtherState = "DE" Or sOtherState = "CT" Or sOtherState = "PA" Or sOtherState = "DC" Then Return True
        ElseIf sHomeState = "RI" Then
            If sOtherState = "ME" Or sOtherState = "NH" Or sOtherState = "VT" Or sOtherState = "MD" Or sOtherState = "MA" Or sOtherState = "NY" Or sOtherState = "NJ" Or sOtherState = "DE" Or sOtherState = "CT" Or sOtherState = "WV" Or sOtherState = "VA" Or sOtherState = "PA" Or sOtherState = "DC" Then Return True
        ElseIf sHomeState = "CT" Then
            If sOtherState = "ME" Or sOtherState = "NH" Or sOtherState = "VT" Or sOtherState = "MA" Or sOtherState = "RI" Or sOtherState = "NY" Or sOtherState = "NJ" Or sOtherState = "DE" Or sOtherState = "MD" Or sOtherState = "WV" Or sOtherState = "VA" Or sOtherState = "PA" Or sOtherState = "DC" Then Return True
        ElseIf sHomeState = "NJ" Then
            If sOtherState = "NH" Or sOtherState = "VT" Or sOtherState = "MA" Or sOtherState = "RI" Or sOtherState = "NY" Or sOtherState = "DE" Or sOtherState = "MD" Or sOtherState = "CT" Or sOtherState = "PA" Or sOtherState = "VA" Or sOtherState = "WV" Or sOtherState = "NC" Or sOtherState = "OH" Or sOtherState = "DC" Then Return True
        ElseIf sHomeState = "DE" Then
            If sOtherState = "ME" Or sOtherState = "NH" Or sOtherState = "VT" Or sOtherState = "MA" Or sOtherState = "RI" Or sOtherState = "NY" Or sOtherState = "NJ" Or sOtherState = "CT" Or sOtherState = "MD" Or sOtherState = "WV" Or sOtherState = "VA" Or sOtherState = "PA" Or sOtherState = "NC" Or sOtherState = "DC" Then Return True
        ElseIf sHomeState = "MD" Or sHomeState = "DC" Then
            If sOtherState = "ME" Or sOtherState = "NH" Or sOtherState = "VT" Or sOtherState = "MA" Or sOtherState = "RI" Or sOtherState = "NY" Or sOtherState = "NJ" Or sOtherState = "DE" Or sOtherState = "CT" Or sOtherState = "WV" Or sOtherState = "VA" Or sOtherState = "PA" Or sOtherState = "OH" Or sOtherState = "NC" Then Return True
        End If
    End Function
    ''' <summary>
    ''' Numbers the fifty states 1 to 50 in alphabetical order of their full names. DC shares 20
    ''' with MD, and any other code yields the Short default of 0.
    ''' </summary>
    Public Function GetStateNumber(ByVal sState As String) As Short
        If sState = "AL" Then
            Return 1
        ElseIf sState = "AK" Then
            Return 2
        ElseIf sState = "AZ" Then
            Return 3
        ElseIf sState = "AR" Then
            Return 4
        ElseIf sState = "CA" Then
            Return 5
        ElseIf sState = "CO" Then
            Return 6
        ElseIf sState = "CT" Then
            Return 7
        ElseIf sState = "DE" Then
            Return 8
        ElseIf sState = "FL" Then
            Return 9
        ElseIf sState = "GA" Then
            Return 10
        ElseIf sState = "HI" Then
            Return 11
        ElseIf sState = "ID" Then
            Return 12
        ElseIf sState = "IL" Then
            Return 13
        ElseIf sState = "IN" Then
            Return 14
        ElseIf sState = "IA" Then
            Return 15
        ElseIf sState = "KS" Then
            Return 16
        ElseIf sState = "KY" Then
            Return 17
        ElseIf sState = "LA" Then
            Return 18
        ElseIf sState = "ME" Then
            Return 19
        ElseIf sState = "MD" Or sState = "DC" Then
            Return 20
        ElseIf sState = "MA" Then
            Return 21
        ElseIf sState = "MI" Then
            Return 22
        ElseIf sState = "MN" Then
            Return 23
        ElseIf sState = "MS" Then
            Return 24
        ElseIf sState = "MO" Then
            Return 25
        ElseIf sState = "MT" Then
            Return 26
        ElseIf sState = "NE" Then
            Return 27
        ElseIf sState = "NV" Then
            Return 28
        ElseIf sState = "NH" Then
            Return 29
        ElseIf sState = "NJ" Then
            Return 30
        ElseIf sState = "NM" Then
            Return 31
        ElseIf sState = "NY" Then
            Return 32
        ElseIf sState = "NC" Then
            Return 33
        ElseIf sState = "ND" Then
            Return 34
        ElseIf sState = "OH" Then
            Return 35
        ElseIf sState = "OK" Then
            Return 36
        ElseIf sState = "OR" Then
            Return 37
        ElseIf sState = "PA" Then
            Return 38
        ElseIf sState = "RI" Then
            Return 39
        ElseIf sState = "SC" Then
            Return 40
        ElseIf sState = "SD" Then
            Return 41
        ElseIf sState = "TN" Then
            Return 42
        ElseIf sState = "TX" Then
            Return 43
        ElseIf sState = "UT" Then
            Return 44
        ElseIf sState = "VT" Then
            Return 45
        ElseIf sState = "VA" Then
            Return 46
        ElseIf sState = "WA" Then
            Return 47
        ElseIf sState = "WV" Then
            Return 48
        ElseIf sState = "WI" Then
            Return 49
        ElseIf sState = "WY" Then
            Return 50
        End If
    End Function
    ''' <summary>
    ''' This function has no As clause, so it returns Object boxing an Integer. It maps the team's
    ''' Academics value to a minimum test score.
    ''' </summary>
    Public Function GetMinTestScore(ByVal iTeam As Short)
        Dim iAcad As clsTeam
        iAcad = TeamList.Item(iTeam)
        ' Academics 1 to 10 climb from 800 in steps of 20, up to 980. Level 11 is 1000 and level
        ' 12 is 1100. For example, Academics 7 gives 920.
        If iAcad.Academics = 12 Then
            Return (1100)
        ElseIf iAcad.Academics = 11 Then
            Return (1000)
        ElseIf iAcad.Academics = 10 Then
            Return (980)
        ElseIf iAcad.Academics = 9 Then
            Return (960)
        ElseIf iAcad.Academics = 8 Then
            Return (940)
        ElseIf iAcad.Academics = 7 Then
            Return (920)
        ElseIf iAcad.Academics = 6 Then
            Return (900)
        ElseIf iAcad.Academics = 5 Then
            Return (880)
        ElseIf iAcad.Academics = 4 Then
            Return (860)
        ElseIf iAcad.Academics = 3 Then
            Return (840)
        ElseIf iAcad.Academics = 2 Then
            Return (820)
        ElseIf iAcad.Academics = 1 Then
            Return (800)
        End If
        iAcad = Nothing
        ' Any Academics value outside 1 to 12 reaches this line and gets the 800 floor.
        Return (800)
    End Function
    ''' <summary>
    ''' Turns a suggestion code into text. The two-digit codes 11 to 44 combine two digits: the tens
    ''' digit picks what to do more, the units digit picks what to do less, and both follow the
    ''' order threes, jumpers, post-ups, drives. For example, 23 is "Shoot More Jumpers / Post Up
    ''' Less". Codes 51 to 53 cover study, 61 to 64 attitude and 101 to 106 minutes. Any other code
    ''' gives a single space.
    ''' </summary>
    Public Function GetSuggestionName(ByVal iSuggestion As Short) As String
        If iSuggestion = 11 Then
            Return ("Shoot More Threes / Shoot Fewer Threes")
        ElseIf iSuggestion = 12 Then
            Return ("Shoot More Threes / Shoot Fewer Jumpers")
        ElseIf iSuggestion = 13 Then
            Return ("Shoot More Threes / Post Up Less")
        ElseIf iSuggestion = 14 Then
            Return ("Shoot More Threes / Drive Less")
        ElseIf iSuggestion = 21 Then
            Return ("Shoot More Jumpers / Shoot Fewer Threes")
        ElseIf iSuggestion = 22 Then
            Return ("Shoot More Jumpers / Shoot Fewer Jumpers")
        ElseIf iSuggestion = 23 Then
            Return ("Shoot More Jumpers / Post Up Less")
        ElseIf iSuggestion = 24 Then
            Return ("Shoot More Jumpers / Drive Less")
        ElseIf iSuggestion = 31 Then
            Return ("Post Up More / Shoot Fewer Threes")
        ElseIf iSuggestion = 32 Then
            Return ("Post Up More / Shoot Fewer Jumpers")
        ElseIf iSuggestion = 33 Then
            Return ("Post Up More / Post Up Less")
        ElseIf iSuggestion = 34 Then
            Return ("Post Up More / Drive Less")
        ElseIf iSuggestion = 41 Then
            Return ("Drive More / Shoot Fewer Threes")
        ElseIf iSuggestion = 42 Then
            Return ("Drive More /Shoot Fewer Jumpers")
        ElseIf iSuggestion = 43 Then
            Return ("Drive More / Post Up Less")
        ElseIf iSuggestion = 44 Then
            Return ("Drive More / Drive Less")
        ElseIf iSuggestion = 51 Then
            Return ("Study More")
        ElseIf iSuggestion = 52 Then
            Return ("Get Tutored")
        ElseIf iSuggestion = 53 Then
            Return ("Study Suspension")
        ElseIf iSuggestion = 61 Then
            Return ("Be More Personable")
        ElseIf iSuggestion = 62 Then
            Return ("Change Attitude With Teammates")
        ElseIf iSuggestion = 63 Or iSuggestion = 64 Then
            Return ("Attitude Suspension")
        ElseIf iSuggestion = 101 Then
            Return ("Play significantly more minutes")
        ElseIf iSuggestion = 102 Then
            Return ("Play more minutes")
        ElseIf iSuggestion = 103 Then
            Return ("Play a few more minutes")
        ElseIf iSuggestion = 104 Then
            Return ("Play a few less minutes")
        ElseIf iSuggestion = 105 Then
            Return ("Play fewer minutes")
        ElseIf iSuggestion = 106 Then
            Return ("Play significantly fewer minutes")
        Else
            Return (" ")
        End If
    End Function
    ''' <summary>
    ''' Converts the player's first scouted-credits value into a 1 to 10 rating by fixed thresholds.
    ''' The bands are uneven: 930 and up is 10, 630 to 929 is 9, 370 to 629 is 8, and below 300 they
    ''' step every 50 down to 100. For example, 320 gives 7. Anything from 0 to 99 is 2, and
    ''' negatives are 1.
    ''' </summary>
    Public Function GetRating(ByVal iPID As Short) As Short
        Dim iOverall As Short
        iOverall = PlayerList.Item(iPID).GetScoutedCredits(1)
        If iOverall >= 930 Then
            Return 10
        ElseIf iOverall >= 630 Then
            Return 9
        ElseIf iOverall >= 370 Then
            Return 8
        ElseIf iOverall >= 300 Then
            Return 7
        ElseIf iOverall >= 250 Then
            Return 6
        ElseIf iOverall >= 200 Then
            Return 5
        ElseIf iOverall >= 150 Then
            Return 4
        ElseIf iOverall >= 100 Then
            Return 3
        ElseIf iOverall >= 0 Then
            Return 2
        Else
            Return 1
        End If
    End Function
    ''' <summary>
    ''' Uses the same thresholds as GetRating, applied to the first scouted-potential value. For
    ''' example, 640 gives 9.
    ''' </summary>
    Public Function GetRatingPot(ByVal iPID As Short) As Short
        Dim iOverall As Short
        iOverall = PlayerList.Item(iPID).GetScoutedPotential(1)
        If iOverall >= 930 Then
            Return 10
        ElseIf iOverall >= 630 Then
            Return 9
        ElseIf iOverall >= 370 Then
            Return 8
        ElseIf iOverall >= 300 Then
            Return 7
        ElseIf iOverall >= 250 Then
            Return 6
        ElseIf iOverall >= 200 Then
            Return 5
        ElseIf iOverall >= 150 Then
            Return 4
        ElseIf iOverall >= 100 Then
            Return 3
        ElseIf iOverall >= 0 Then
            Return 2
        Else
            Return 1
        End If

    End Function

    ''' <summary>
    ''' The DAO objects are no COM objects here (stubs/DAO.vb): Close frees them, so there is
    ''' nothing left to release.
    ''' </summary>
    Public Function ReleaseComObject(ByVal o As Object) As Integer
        ' Returns 0 for any argument, Nothing included, and leaves o untouched.
        Return 0
    End Function
End Module
