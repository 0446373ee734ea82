Imports System.Reflection
Imports EVBEMEX
Imports EVBEMEX.My

''' <summary>The day schedule's Play/Sim: a day of games simulated through CSimEngine.</summary>
<Collection("League")>
Public Class DayScheduleTests
    Private ReadOnly lg As LeagueFixture

    Public Sub New(ByVal fixture As LeagueFixture)
        lg = fixture
    End Sub

    <Fact>
    Public Sub ASimulatedDayGivesScoresThatTheBoxScoreAndStandingsAgreeWith()
        Dim errors As New List(Of Exception)
        Dim onError As Threading.ThreadExceptionEventHandler = Sub(sender, e) errors.Add(e.Exception)
        AddHandler System.Windows.Forms.Application.ThreadException, onError
        Dim iDate = League.GameDate
        Try
            ' The schedule is built on day 141 (CRecruiting); the first game day is 197.
            If ScheduleList(1).Count = 0 Then
                Dim oSchedule As New CSchedule
                oSchedule.InitializeSchedule()
            End If
            League.GameDate = 197

            ' The day's advance refreshes the coach's office (AdvanceDate): he comes from it, as at login.
            MyProject.Forms.frmTopBar.butOffice.PerformClick()
            Dialogs.WaitFor(Function() False, 1)
            MyProject.Forms.frmTopBar.butPlaySim.PerformClick()
            Dim ds = MyProject.Forms.frmDaySchedule
            Dialogs.WaitFor(Function() False, 1)
            Assert.Equal("Sim Day", ds.cmbDaysToSim.Text)
            ' The game followed is the first on the page of its home team's conference.
            ds.cmbConferences.SelectedValue = CShort(TeamList.Item(ScheduleList(1).Item(1).Home).ConferenceID)
            Dim shown = CType(GetType(frmDaySchedule).GetField("daGames", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(ds), Short())
            Dim oGame As clsSchedule = Nothing
            For i = 1 To ScheduleList(1).Count
                If ScheduleList(1).Item(i).GameNo = shown(1) Then oGame = ScheduleList(1).Item(i)
            Next
            Dim iHomeWins = TeamList.Item(oGame.Home).Wins + TeamList.Item(oGame.Home).Losses
            Dim iVisitorGames = TeamList.Item(oGame.Visitor).Wins + TeamList.Item(oGame.Visitor).Losses
            Using boxes As New Dialogs()
                ds.butPlaySimButton.PerformClick()
                Assert.Empty(boxes.Texts)
            End Using
            ' One day is played, every game of it, and the schedule moves on to the next day.
            Assert.Equal(198, League.GameDate)
            For i = 1 To ScheduleList(1).Count
                Assert.True(ScheduleList(1).Item(i).VisitorScore > 0 And ScheduleList(1).Item(i).HomeScore <> ScheduleList(1).Item(i).VisitorScore)
            Next

            ' The game's box score, from a click on its icon in the day's first row.
            Invoke(ds, "butPrev_Click", ds.butPrev, EventArgs.Empty)
            ScreenClick(ds.imgBoxScore1)
            Dim box = MyProject.Forms.frmBoxScore
            Assert.True(box.Visible)
            Assert.Equal({CStr(oGame.VisitorScore), CStr(oGame.HomeScore)}, {box.labVFinal.Text, box.labHFinal.Text})
            Dim totals = Function(grid As DataGridView) CInt(grid.Rows(grid.RowCount - 1).Cells(18).Value)
            Assert.Equal({oGame.VisitorScore, oGame.HomeScore}, {totals(box.AwayStatsGrid), totals(box.HomeStatsGrid)})
            Dialogs.WaitFor(Function() False, 1)
            Invoke(box, "butClose_Click", box.butClose, EventArgs.Empty)

            ' The standings count the game once for each side, the win for the higher score.
            Dim iWinner = If(oGame.HomeScore > oGame.VisitorScore, oGame.Home, oGame.Visitor)
            Assert.Equal(iHomeWins + 1, TeamList.Item(oGame.Home).Wins + TeamList.Item(oGame.Home).Losses)
            Assert.Equal(iVisitorGames + 1, TeamList.Item(oGame.Visitor).Wins + TeamList.Item(oGame.Visitor).Losses)
            MyProject.Forms.frmTopBar.butStandings.PerformClick()
            Dim st = MyProject.Forms.frmStandings
            st.cmbConference.SelectedValue = TeamList.Item(iWinner).ConferenceID
            Dim row = st.StandingsGrid.Rows.Cast(Of DataGridViewRow).First(Function(r) CShort(r.Cells(10).Value) = iWinner)
            Assert.Equal(TeamList.Item(iWinner).Wins & "-" & TeamList.Item(iWinner).Losses, CStr(row.Cells(6).Value))
            Assert.True(TeamList.Item(iWinner).Wins > 0)
            Dialogs.WaitFor(Function() False, 1)
            st.Close()
        Finally
            League.GameDate = iDate
            ShowDate()
            RemoveHandler System.Windows.Forms.Application.ThreadException, onError
        End Try
        Assert.Empty(errors)
    End Sub

    ''' <summary>
    ''' The simulation's fast-break foul drawn by the ball handler is called on a defender with no
    ''' fouls on the court, though the roster slot numbered as his court slot holds a player with
    ''' 5 fouls.
    ''' </summary>
    <Fact>
    Public Sub TheSimulatedFastBreakFoulIsCalledOnADefenderWithNoFoulsOnTheCourt()
        ' An engine holding only what the shot reads: both sides coached by hand, so the sub check
        ' after the foul leaves the lineups alone; a log that writes nowhere; the spots and depth
        ' charts made; a ball handler the league knows, for the log's lines.
        Dim sim As New CSimEngine With {.HomeControl = 1, .VisitorControl = 1, .GameLog = IO.StreamWriter.Null}
        GameTests.SetIn(sim, "GameStatus", "DefenseLocation", New Short(16) {})
        GameTests.SetIn(sim, "GameTeams", "Depth_Bench", New Short(10) {}, 0)
        GameTests.SetIn(sim, "GameTeams", "Depth_Bench", New Short(10) {}, 1)
        GameTests.SetIn(sim, "OnCourt", "PlayerID", PlayerList.Item(1).PlayerID, 0, 1)
        Assert.True(GameTests.FastBreakFoulCalled(sim, "GameStatus", "OnCourt", "OnCourtStats", "GamePlayerStats", "FastBreakShot"))
    End Sub

    ''' <summary>
    ''' A starter suspended (InjuryID 55) is left out of the game's roster, though his team's depth
    ''' chart and sub matrix still list him: the day is simulated, his team's game with it.
    ''' </summary>
    <Fact>
    Public Sub ASimulatedDayPlaysTheGameOfATeamWhoseSuspendedStarterIsStillInTheSubMatrix()
        lg.OnACopy(Sub() SimADayWithASuspendedStarter())
    End Sub

    Private Sub SimADayWithASuspendedStarter()
        Dim errors As New List(Of Exception)
        Dim onError As Threading.ThreadExceptionEventHandler = Sub(sender, e) errors.Add(e.Exception)
        AddHandler System.Windows.Forms.Application.ThreadException, onError
        Dim ds = MyProject.Forms.frmDaySchedule
        Try
            If ScheduleList(1).Count = 0 Then
                Dim oSchedule As New CSchedule
                oSchedule.InitializeSchedule()
            End If
            ' The first day none of whose games is played yet.
            Dim day As Short = 0
            Dim played As Boolean = True
            Do While played
                day = CShort(day + 1)
                played = False
                For g As Short = 1 To ScheduleList(day).Count
                    If ScheduleList(day).Item(g).VisitorScore > 0 Then played = True
                Next
            Loop
            League.GameDate = CShort(day + 196)
            Dim oGame = ScheduleList(day).Item(1)
            Dim team = TeamList.Item(oGame.Home)
            Dim starter = team.GetDepthChart(1)
            Assert.Equal(starter, team.GetSubMatrix(1, 1))
            PlayerList.Item(starter).InjuryID = 55
            PlayerList.Item(starter).TimeInjured = 14
            PlayerList.Item(starter).DayInjured = League.GameDate

            MyProject.Forms.frmTopBar.butOffice.PerformClick()
            Dialogs.WaitFor(Function() False, 1)
            MyProject.Forms.frmTopBar.butPlaySim.PerformClick()
            Dialogs.WaitFor(Function() False, 1)
            Using boxes As New Dialogs()
                ds.butPlaySimButton.PerformClick()
                Assert.Empty(boxes.Texts)
            End Using
            Assert.Equal(day + 197, CInt(League.GameDate))
            Assert.True(oGame.VisitorScore > 0 And oGame.HomeScore <> oGame.VisitorScore)
        Finally
            RemoveHandler System.Windows.Forms.Application.ThreadException, onError
            ds.Close()
        End Try
        Assert.Empty(errors)
    End Sub
End Class
