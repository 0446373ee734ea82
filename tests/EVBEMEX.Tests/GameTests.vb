Imports System.IO
Imports System.Reflection
Imports EVBEMEX
Imports EVBEMEX.My

''' <summary>
''' The game screen (CGameEngine) driven as the program drives it: its Timer1 runs one possession a
''' tick. The halves are shortened by running the engine's own clock down to a minute.
''' </summary>
<Collection("League")>
Public Class GameTests
    Private ReadOnly lg As LeagueFixture
    Private Shared ReadOnly sSaves As String = Path.Combine(MyProject.Application.Info.DirectoryPath, "saves")

    Public Sub New(ByVal fixture As LeagueFixture)
        lg = fixture
    End Sub

    ''' <summary>Leaves at most a minute on the engine's clock of the period.</summary>
    Private Shared Sub ShortenPeriod()
        Dim fGame = GetType(CGameEngine).GetField("Game", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' A ValueType variable keeps the boxed structure itself (an Object one would take a copy).
        Dim oGame As ValueType = CType(fGame.GetValue(PlayGame), ValueType)
        Dim fSeconds = oGame.GetType().GetField("HSeconds")
        If CShort(fSeconds.GetValue(oGame)) > 60 Then
            fSeconds.SetValue(oGame, CShort(60))
            fGame.SetValue(PlayGame, oGame)
        End If
    End Sub

    ''' <summary>
    ''' Ticks the game screen's Timer1 to the final horn, taking the halftime report on the way. A
    ''' period takes about 70 ticks; the cap leaves room for the overtimes that tied one-minute
    ''' periods bring now and then.
    ''' </summary>
    Private Shared Function PlayToTheHorn(ByVal screen As frmGameScreen) As Boolean
        Dim post = MyProject.Forms.frmPostGame
        Dim ticks As Integer
        Do Until PlayGame.IsEndOfGame OrElse ticks > 1000
            ShortenPeriod()
            Invoke(screen, "Timer1_Tick", Nothing, EventArgs.Empty)
            ticks = ticks + 1
            If screen.HalfTimer.Enabled Then
                ' The halftime report comes up on the HalfTimer; its Return goes back to the game.
                Assert.True(Dialogs.WaitFor(Function() post.Visible, 10))
                Assert.True(post.butReturn.Visible)
                PlayToTheHorn = True
                Dialogs.WaitFor(Function() False, 0.5)
                Invoke(post, "butReturn_Click", Nothing, EventArgs.Empty)
                Invoke(MyProject.Forms.frmTopBar, "butPlay_Click", Nothing, EventArgs.Empty)
                screen.Timer1.Enabled = False
            End If
        Loop
        Assert.True(PlayGame.IsEndOfGame, "still " & PlayGame.Minutes & " minutes in half " & PlayGame.Half)
        ' The tick after the horn readies the post-game page; the play button opens it.
        Invoke(screen, "Timer1_Tick", Nothing, EventArgs.Empty)
        Invoke(MyProject.Forms.frmTopBar, "butPlay_Click", Nothing, EventArgs.Empty)
    End Function

    Private Shared Function Points(ByVal grid As DataGridView) As Integer
        For Each row As DataGridViewRow In grid.Rows
            Points = Points + CInt(row.Cells("Pts").Value)
        Next
    End Function

    ''' <summary>
    ''' From the main menu an exhibition game between two teams of the saved league plays to the
    ''' horn; the post-game page's Exit returns to the main menu, and the league is loaded again.
    ''' </summary>
    <Fact>
    Public Sub AnExhibitionGamePlayedToTheHornScoresThePlayersPoints()
        Dim screen = StartExhibition()
        ' The game options' halftime report is on.
        screen.chkHalf.Checked = True
        Using boxes As New Dialogs()
            Dim halftime = PlayToTheHorn(screen)
            Dialogs.WaitFor(Function() False, 0.5)

            Assert.True(halftime)
            ' The halftime page was closed: the final one is a new page.
            Dim post = MyProject.Forms.frmPostGame
            Assert.True(post.Visible)
            Assert.Equal(CInt(post.labHomeScore.Text), Points(post.HomeStatsGrid))
            Assert.Equal(CInt(post.labAwayScore.Text), Points(post.AwayStatsGrid))
            Assert.NotEqual(post.labHomeScore.Text, post.labAwayScore.Text)
            Assert.Contains("That's the end of the game.", screen.txtPBP.Text)
        End Using
        ExitToTheLeague()
    End Sub

    ''' <summary>
    ''' A bench player picked in the strategy page's roster grid and dropped on a court photo is on
    ''' the court when the page closes.
    ''' </summary>
    <Fact>
    Public Sub ABenchPlayerPickedOnTheStrategyPageGoesOnTheCourt()
        Dim screen = StartExhibition()
        Dim tb = MyProject.Forms.frmTopBar
        Using boxes As New Dialogs()
            Invoke(screen, "Timer1_Tick", Nothing, EventArgs.Empty)
            Invoke(tb, "butStrategy_Click", Nothing, EventArgs.Empty)
            ' The page's player boxes list the home team's five on the court.
            Dim before = OnCourt(screen)
            Dim row = screen.HomeRosterGrid.Rows.Cast(Of DataGridViewRow).First(Function(r) Not before.Contains(CStr(r.Cells(1).Value))).Index
            Dim benchID = CStr(screen.HomeRosterGrid.Item(1, row).Value)
            Invoke(screen, "HomeRosterGrid_CellContentClick", screen.HomeRosterGrid, New DataGridViewCellEventArgs(1, row))
            Dim photos = CType(GetType(frmGameScreen).GetField("imgPlayer", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(screen), PictureBox())
            Invoke(screen, "imgHomePhoto_clicked", photos(1), EventArgs.Empty)
            Invoke(screen, "butCloseStrategy0_Click", Nothing, EventArgs.Empty)

            Invoke(tb, "butStrategy_Click", Nothing, EventArgs.Empty)
            Dim nowOnCourt = OnCourt(screen)
            Invoke(screen, "butCloseStrategy0_Click", Nothing, EventArgs.Empty)
            Assert.Contains(benchID, nowOnCourt)
            Assert.Equal(before.Skip(1), nowOnCourt.Skip(1))
            PlayToTheHorn(screen)
        End Using
        ExitToTheLeague()
    End Sub

    ''' <summary>
    ''' The home team's scouting coach, a human, takes the quiz before tip off through its own
    ''' check boxes and buttons: six right answers earn that coach two scout points, and the game
    ''' goes on to the horn.
    ''' </summary>
    <Fact>
    Public Sub AHumanScoutWhoAnswersTheWholeQuizEarnsHisScoutPoints()
        Dim quiz = MyProject.Forms.frmScoutQuiz
        Dim answer = GetType(frmScoutQuiz).GetField("iAnswer", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim scout As clsCoach = Nothing
        Dim points As Integer
        Dim answerer As New Timer With {.Interval = 100}
        AddHandler answerer.Tick, Sub()
                                      If Not quiz.Visible Then Return
                                      If quiz.butAnwser.Visible Then
                                          CType(quiz.Controls.Find("chkAnswer" & CInt(answer.GetValue(quiz)), True)(0), CheckBox).Checked = True
                                          quiz.butAnwser.PerformClick()
                                      Else
                                          answerer.Stop()
                                          quiz.butClose.PerformClick()
                                      End If
                                  End Sub
        ' The engine waits on QuizHold inside the exhibition's Next until the quiz is closed.
        Dim screen = StartExhibition(Sub()
                                         ' The opponent scouted as the day schedule does before a league game.
                                         RatePlayers(PlayGame.HomeID, PlayGame.VisitorID)
                                         Dim team = TeamList.Item(PlayGame.HomeID)
                                         scout = CoachList.Item(team.GetCoachID(team.GetAssignedCoach(2)))
                                         scout.IsHuman = True
                                         points = scout.ScoutPoints
                                         answerer.Start()
                                     End Sub)
        Assert.Equal("6/6", quiz.labScore.Text)
        Assert.Equal(0S, QuizHold)
        Assert.Equal(points + 2, scout.ScoutPoints)
        Using boxes As New Dialogs()
            PlayToTheHorn(screen)
        End Using
        ExitToTheLeague()
    End Sub

    ''' <summary>
    ''' The box picked for one question of the scouting quiz does not stay checked or chosen into
    ''' the next: that question comes up with all five boxes clear, and sending it with none
    ''' checked scores nothing.
    ''' </summary>
    <Fact>
    Public Sub TheScoutQuizsNextQuestionComesUpWithNoBoxChosen()
        Dim quiz = MyProject.Forms.frmScoutQuiz
        Dim answer = GetType(frmScoutQuiz).GetField("iAnswer", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim box = Function(i As Integer) CType(quiz.Controls.Find("chkAnswer" & i, True)(0), CheckBox)
        Dim opp = If(lg.TeamID = 1S, 2S, 1S)
        ' The opponent scouted first, as the day schedule does before a league game.
        RatePlayers(lg.TeamID, opp)
        quiz.LoadQuiz(0, lg.TeamID, opp)
        Try
            box(CInt(answer.GetValue(quiz))).Checked = True
            quiz.butAnwser.PerformClick()
            Assert.Equal("1/1", quiz.labScore.Text)
            Assert.All(Enumerable.Range(1, 5), Sub(i) Assert.False(box(i).Checked))
            quiz.butAnwser.PerformClick()
            Assert.Equal("1/2", quiz.labScore.Text)
        Finally
            quiz.Close()
        End Try
    End Sub

    ''' <summary>
    ''' With auto subs on, the substitution check keeps the shooter on the floor: listed in the
    ''' sub matrix's first slot, he moves there and keeps the ball, though the player he displaces
    ''' from that court slot is listed in a later slot of the column.
    ''' </summary>
    <Fact>
    Public Sub TheShooterListedInTheSubMatrixKeepsTheBallAfterTheSubCheck()
        Dim screen = StartExhibition()
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
        Using boxes As New Dialogs()
            Invoke(screen, "Timer1_Tick", Nothing, EventArgs.Empty)
            screen.chkAutoSub.Checked = True
            Dim court = CType(GetType(CGameEngine).GetField("CourtPlayers", flags).GetValue(PlayGame), Array)
            Dim id = Function(slot As Integer) CShort(court.GetValue(0, slot).GetType().GetField("PlayerID").GetValue(court.GetValue(0, slot)))
            Dim shooter = id(3)
            ' Every column of the home matrix: the shooter first, the player now in court slot 1 fourth.
            Dim team = CType(GetType(CGameEngine).GetField("Teams", flags).GetValue(PlayGame), Array).GetValue(0)
            Dim matrix = CType(team.GetType().GetField("SubMatrix").GetValue(team), Short(,))
            Dim column = {shooter, id(2), id(4), id(1), id(5)}
            For c = 1 To 22
                For slot = 1 To 5
                    matrix(slot, c) = column(slot - 1)
                Next
            Next
            PlayGame.ShootingTeam = 0
            PlayGame.ShootingPlayer = 3
            PlayGame.CheckForSubs()

            Dim game = GetType(CGameEngine).GetField("Game", flags).GetValue(PlayGame)
            Assert.Equal(1S, PlayGame.ShootingPlayer)
            Assert.Equal(shooter, id(1))
            Assert.Equal(1S, CShort(game.GetType().GetField("PlayerWithBall").GetValue(game)))
            PlayToTheHorn(screen)
        End Using
        ExitToTheLeague()
    End Sub

    ''' <summary>
    ''' The fast-break foul drawn by the ball handler is called on a defender with no fouls on the
    ''' court, though the roster slot numbered as his court slot holds a player with 5 fouls.
    ''' </summary>
    <Fact>
    Public Sub TheFastBreakFoulIsCalledOnADefenderWithNoFoulsOnTheCourt()
        Dim screen = StartExhibition()
        Using boxes As New Dialogs()
            Invoke(screen, "Timer1_Tick", Nothing, EventArgs.Empty)
            Assert.True(FastBreakFoulCalled(PlayGame, "Game", "CourtPlayers", "CourtStats", "BoxScores", "ProcessFastBreakShot"))
            PlayToTheHorn(screen)
        End Using
        ExitToTheLeague()
    End Sub

    ''' <summary>
    ''' Runs an engine's fast-break shot (its method named shot) by the home player in court slot
    ''' 1, who always draws the foul (Rating_DrawFoul 100), with no defender at the ball's spot, so
    ''' no offensive foul. The visitors' defender in court slot 2 has no fouls in the court stats,
    ''' while their roster slot 2 holds 5. Gives whether the foul was called. The names are the
    ''' engine's fields: the game's state, the court players, their stats and the roster's stats.
    ''' </summary>
    Friend Shared Function FastBreakFoulCalled(ByVal engine As Object, ByVal game As String, ByVal court As String, ByVal courtStats As String, ByVal rosterStats As String, ByVal shot As String) As Boolean
        SetIn(engine, game, "Possession", 0S)
        SetIn(engine, game, "Defenders", 1S)
        SetIn(engine, game, "PlayerWithBall", 1S)
        SetIn(engine, game, "BallPosition", 16S)
        SetIn(engine, court, "Rating_DrawFoul", 100S, 0, 1)
        SetIn(engine, courtStats, "Fouls", 0S, 1, 2)
        SetIn(engine, rosterStats, "Fouls", 5S, 1, 2)
        Dim field = Function(name As String) engine.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
        field("FastBreakDefender").SetValue(engine, 2S)
        Dim state = field(game).GetValue(engine)
        CType(state.GetType().GetField("DefenseLocation").GetValue(state), Short())(16) = 0
        Invoke(engine, shot)
        state = field(game).GetValue(engine)
        Return CBool(state.GetType().GetField("FoulOnPlay").GetValue(state))
    End Function

    ''' <summary>
    ''' Sets a member of an engine's private structure field, or of the element at index of its
    ''' private array of structures.
    ''' </summary>
    Friend Shared Sub SetIn(ByVal engine As Object, ByVal name As String, ByVal member As String, ByVal value As Object, ByVal ParamArray index() As Integer)
        Dim field = engine.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim items = TryCast(field.GetValue(engine), Array)
        ' A ValueType variable keeps the boxed structure itself (an Object one would take a copy).
        Dim item As ValueType = CType(If(items Is Nothing, field.GetValue(engine), items.GetValue(index)), ValueType)
        item.GetType().GetField(member).SetValue(item, value)
        If items Is Nothing Then field.SetValue(engine, item) Else items.SetValue(item, index)
    End Sub

    Private Shared Function OnCourt(ByVal screen As frmGameScreen) As List(Of String)
        Return screen.cmbPlayer10.Items.Cast(Of ValueDescriptionPair).Select(Function(p) CStr(p.Value)).ToList()
    End Function

    ''' <summary>The main menu's Exhibition Game, after its file dialog gives the saved league.</summary>
    Private Shared Function StartExhibition(Optional ByVal beforeNext As Action = Nothing) As frmGameScreen
        MyProject.Forms.frmTopBar.butMain.PerformClick()
        Dialogs.WaitFor(Function() False, 0.5)
        MyProject.Forms.frmExitLeague.butContinue.PerformClick()
        CleanStructures()
        LoadGameBinary(Path.Combine(sSaves, LeagueFixture.Abbreviation & ".cbb"))
        Dim setup = MyProject.Forms.frmExhibitionGame
        setup.Show()
        Dialogs.WaitFor(Function() False, 0.5)
        If beforeNext IsNot Nothing Then beforeNext()
        Invoke(setup, "butNext_Click", Nothing, EventArgs.Empty)
        ' Mono must have drawn a form before it is closed.
        Dialogs.WaitFor(Function() False, 0.5)
        Return MyProject.Forms.frmGameScreen
    End Function

    ''' <summary>
    ''' The post-game page's Exit returns to the main menu, and the league is loaded again as the
    ''' main menu's Load League does.
    ''' </summary>
    Private Sub ExitToTheLeague()
        Dialogs.WaitFor(Function() False, 0.5)
        Invoke(MyProject.Forms.frmPostGame, "butExit_Click", Nothing, EventArgs.Empty)
        Assert.True(MyProject.Forms.frmMainMenu.Visible)
        Assert.False(MyProject.Forms.frmTopBar.fraGameBar.Visible)
        lg.LoadLeague()
        Assert.True(MyProject.Forms.frmTopBar.fraTopBarMenu.Visible)
    End Sub
End Class
