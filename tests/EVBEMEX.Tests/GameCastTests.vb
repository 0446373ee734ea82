Imports System.Reflection
Imports EVBEMEX
Imports EVBEMEX.My

''' <summary>
''' A league game of the human team watched as a game cast: ticked on the day schedule, started from
''' frmLeagueGame's GameView and frmPreGame's Tip Off, then run through frmGameCast's Timer1 (one
''' possession a tick) to the post-game page.
''' </summary>
<Collection("League")>
Public Class GameCastTests
    Private ReadOnly league_ As LeagueFixture

    Public Sub New(ByVal fixture As LeagueFixture)
        league_ = fixture
    End Sub

    ''' <summary>Lowers the cast's game clock to 4:10 left in the half, before the last media timeout.</summary>
    Private Shared Sub LowerClock()
        Dim clockField = GetType(CGameCastEngine).GetField("GameClock", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' Held as ValueType: an Object variable would hand SetValue a copy of the boxed clock.
        Dim clock As ValueType = CType(clockField.GetValue(PlayGameCast), ValueType)
        ' HSeconds: the seconds left in the period, which the clock's minutes are read from.
        clock.GetType().GetField("HSeconds").SetValue(clock, CShort(250))
        clock.GetType().GetField("Minutes").SetValue(clock, CShort(4))
        clockField.SetValue(PlayGameCast, clock)
    End Sub

    Private Shared Function Points(ByVal grid As DataGridView) As Integer
        For Each row As DataGridViewRow In grid.Rows
            Points = Points + CInt(row.Cells("Pts").Value)
        Next
    End Function

    <Fact>
    Public Sub ALeagueGameWatchedAsACastEndsWithItsScoreInTheBoxScoreAndTheSchedule()
        ' The whole day is played: the league is a copy.
        league_.OnACopy(Sub() WatchACast())
    End Sub

    Private Sub WatchACast()
        ' The season's schedule, made as the calendar makes it, when the league has none yet.
        If ScheduleList(1) Is Nothing OrElse ScheduleList(1).Count = 0 Then
            Dim season As New CSchedule
            season.InitializeSchedule()
        End If
        ' The first unplayed game of the human team on a day whose games all have both teams.
        Dim day, slot As Short
        For d As Short = 1 To 142
            Dim ready As Boolean = ScheduleList(d) IsNot Nothing
            For g As Short = 1 To If(ready, ScheduleList(d).Count, 0)
                If ScheduleList(d).Item(g).Home = 0 Or ScheduleList(d).Item(g).Visitor = 0 Then ready = False
            Next
            For g As Short = 1 To If(ready, ScheduleList(d).Count, 0)
                With ScheduleList(d).Item(g)
                    If (.Home = league_.TeamID Or .Visitor = league_.TeamID) And .VisitorScore = 0 Then day = d : slot = g
                End With
            Next
            If slot > 0 Then Exit For
        Next
        Assert.NotEqual(0S, slot)
        Dim game = ScheduleList(day).Item(slot)
        League.GameDate = CShort(day + 196)

        Dim errors As New List(Of Exception)
        Dim onError As Threading.ThreadExceptionEventHandler = Sub(sender, e) errors.Add(e.Exception)
        AddHandler System.Windows.Forms.Application.ThreadException, onError
        Dim ds = MyProject.Forms.frmDaySchedule
        Try
            Invoke(MyProject.Forms.frmTopBar, "butPlaySim_Click", Nothing, EventArgs.Empty)
            ' Mono must draw each screen before the next one hides it.
            Dialogs.WaitFor(Function() False, 2)
            ds.cmbConferences.SelectedValue = CShort(TeamList.Item(game.Home).ConferenceID)
            Dim shown = CType(GetType(frmDaySchedule).GetField("daGames", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(ds), Short())
            ScreenClick(ds.Controls.Find("chkPlay" & Array.IndexOf(shown, CShort(game.GameNo)), True)(0))
            Assert.True(game.PlayWatch)

            ' Play/Sim Games sims the day's other games, then waits while the watched game is played:
            ' the cast is run from a timer there.
            Dim failure As Exception = Nothing
            Dim driver As New Timer With {.Interval = 200}
            AddHandler driver.Tick, Sub()
                                        If Not MyProject.Forms.frmLeagueGame.Visible Then Return
                                        driver.Stop()
                                        Try
                                            PlayTheCast(day, slot)
                                        Catch ex As Exception
                                            ' The day schedule waits for the game's end.
                                            failure = ex
                                            g_iProgress = 1
                                        End Try
                                    End Sub
            driver.Start()
            Using boxes As New Dialogs()
                ds.butPlaySimButton.PerformClick()
            End Using
            driver.Dispose()
            If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()

            ' The day schedule is what the screen shows: its Prev, clicked where it stands, goes
            ' back to the game's day, which shows the result.
            Dialogs.WaitFor(Function() False, 1)
            ScreenClick(ds.butPrev)
            Assert.Equal(ConvertFullDate(CShort(day + 196)), ds.labDay.Text)
            Dim row = ds.Controls.Find("labGame" & Array.IndexOf(shown, CShort(game.GameNo)), True)(0)
            Assert.Contains(TeamList.Item(game.Visitor).GetSchoolName & " " & game.VisitorScore & "  @  ", row.Text)
            Assert.Empty(errors)
        Finally
            RemoveHandler System.Windows.Forms.Application.ThreadException, onError
            ds.Close()
        End Try
    End Sub

    ''' <summary>GameView and Tip Off, then the cast's Timer1 to the post-game page and its Exit.</summary>
    Private Shared Sub PlayTheCast(ByVal day As Short, ByVal slot As Short)
        Dialogs.WaitFor(Function() False, 2)
        Invoke(MyProject.Forms.frmLeagueGame, "butNextGC_Click", Nothing, EventArgs.Empty)
        Dialogs.WaitFor(Function() False, 2)
        Invoke(MyProject.Forms.frmPreGame, "butTipOff_Click", Nothing, EventArgs.Empty)
        Dialogs.WaitFor(Function() False, 2)
        Dim cast = MyProject.Forms.frmGameCast
        Assert.True(cast.Visible)
        Assert.True(MyProject.Forms.frmTopBar.fraGameBar.Visible)

        Using boxes As New Dialogs()
            Invoke(MyProject.Forms.frmTopBar, "butPlay_Click", Nothing, EventArgs.Empty)
            Dim ticks As Integer
            Do Until PlayGameCast.IsEndOfGame OrElse ticks > 3000
                cast.Timer1.Enabled = False
                Invoke(cast, "Timer1_Tick", Nothing, EventArgs.Empty)
                ticks = ticks + 1
                ' Each half is cut to its last minutes once play is under way.
                If PlayGameCast.Half <= 2 And PlayGameCast.Minutes > 4 And PlayGameCast.Minutes < 19 Then LowerClock()
                ' Half time: the cast pauses, its HalfTimer shows the half-time page, Return
                ' and Play go back to the game.
                If cast.HalfTimer.Enabled Then
                    For i As Integer = 1 To 5
                        Invoke(cast, "HalfTimer_Tick", Nothing, EventArgs.Empty)
                    Next
                    Assert.True(MyProject.Forms.frmPostGame.butReturn.Visible)
                    Dialogs.WaitFor(Function() False, 2)
                    Invoke(MyProject.Forms.frmPostGame, "butReturn_Click", Nothing, EventArgs.Empty)
                    Invoke(MyProject.Forms.frmTopBar, "butPlay_Click", Nothing, EventArgs.Empty)
                End If
            Loop
            Assert.True(PlayGameCast.IsEndOfGame, "still " & PlayGameCast.Minutes & " minutes in half " & PlayGameCast.Half)
            cast.Timer1.Enabled = False
            Invoke(cast, "Timer1_Tick", Nothing, EventArgs.Empty)
            Invoke(MyProject.Forms.frmTopBar, "butPlay_Click", Nothing, EventArgs.Empty)
        End Using

        ' The play-by-play, cleared at the start of the second half and by an overtime's jump
        ' ball, holds the last period's one media timeout (at the 4-minute mark).
        Dim mediaTimeouts = (cast.txtPBP.Text.Length - cast.txtPBP.Text.Replace("Media Timeout", "").Length) \ "Media Timeout".Length
        Assert.Equal(1, mediaTimeouts)
        ' Each possession opens with a score line; a shot-clock violation ends only a few of them.
        Dim possessions = System.Text.RegularExpressions.Regex.Matches(cast.txtPBP.Text, " - \d+:\d\d, ").Count
        Dim violations = System.Text.RegularExpressions.Regex.Matches(cast.txtPBP.Text, "shot-clock violation").Count
        Assert.True(violations * 5 < possessions, violations & " shot-clock violations in " & possessions & " possessions")

        Dim post = MyProject.Forms.frmPostGame
        Assert.True(post.Visible)
        Dialogs.WaitFor(Function() False, 2)
        Assert.Equal(CInt(post.labHomeScore.Text), Points(post.HomeStatsGrid))
        Assert.Equal(CInt(post.labAwayScore.Text), Points(post.AwayStatsGrid))
        Assert.NotEqual(post.labHomeScore.Text, post.labAwayScore.Text)
        Assert.Equal(CShort(post.labHomeScore.Text), ScheduleList(day).Item(slot).HomeScore)
        Assert.Equal(CShort(post.labAwayScore.Text), ScheduleList(day).Item(slot).VisitorScore)
        Assert.Equal(1S, g_iProgress)

        ' The post-game page's exit ends the game and goes back to the day schedule.
        Invoke(post, "butExit_Click", Nothing, EventArgs.Empty)
        Dialogs.WaitFor(Function() False, 1)
        Assert.True(MyProject.Forms.frmTopBar.fraTopBarMenu.Visible)
        Assert.False(MyProject.Forms.frmTopBar.fraGameBar.Visible)
    End Sub
End Class
