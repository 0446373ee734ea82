Imports System.IO
Imports System.Reflection
Imports EVBEMEX
Imports EVBEMEX.My

''' <summary>
''' The game screen (CGameEngine) driven as the program drives it: the exhibition screen's Next
''' sets the game up, the game screen's Timer1 runs one possession a tick.
''' </summary>
<Collection("League")>
Public Class GameTests
    Private ReadOnly league As LeagueFixture

    Public Sub New(ByVal league As LeagueFixture)
        Me.league = league
    End Sub

    ''' <summary>The exhibition screen reads the saved league, as the main menu's file dialog gives it.</summary>
    Private Shared Function StartExhibition() As frmGameScreen
        CleanStructures()
        LoadGameBinary(Path.Combine(MyProject.Application.Info.DirectoryPath, "saves", LeagueFixture.Abbreviation & ".cbb"))
        Dim setup = MyProject.Forms.frmExhibitionGame
        setup.Show()
        GetType(frmExhibitionGame).GetMethod("butNext_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(setup, New Object() {setup.butNext, EventArgs.Empty})
        Return MyProject.Forms.frmGameScreen
    End Function

    ''' <summary>One tick of the game screen's Timer1: a possession.</summary>
    Private Shared Sub Tick(ByVal screen As frmGameScreen)
        GetType(frmGameScreen).GetMethod("Timer1_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(screen, New Object() {screen.Timer1, EventArgs.Empty})
    End Sub

    Private Shared Sub Handler(ByVal form As Object, ByVal name As String)
        form.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, New Object() {Nothing, EventArgs.Empty})
    End Sub

    Private Shared Function Points(ByVal grid As DataGridView) As Integer
        For Each row As DataGridViewRow In grid.Rows
            Points = Points + CInt(row.Cells("Pts").Value)
        Next
    End Function

    <Fact>
    Public Sub AnExhibitionGamePlayedToTheEndScoresThePlayersPoints()
        Dim screen = StartExhibition()
        Dim ticks As Integer
        Using boxes As New Dialogs()
            Do Until PlayGame.IsEndOfGame OrElse ticks > 20000
                Tick(screen)
                ticks = ticks + 1
            Loop
            Assert.True(PlayGame.IsEndOfGame, "still " & PlayGame.Minutes & " minutes in half " & PlayGame.Half)
            ' The tick after the horn readies the post-game page; the play button opens it.
            Tick(screen)
            Handler(MyProject.Forms.frmTopBar, "butPlay_Click")
        End Using

        Dim post = MyProject.Forms.frmPostGame
        Assert.True(post.Visible)
        Assert.Equal(CInt(post.labHomeScore.Text), Points(post.HomeStatsGrid))
        Assert.Equal(CInt(post.labAwayScore.Text), Points(post.AwayStatsGrid))
        Assert.NotEqual(post.labHomeScore.Text, post.labAwayScore.Text)
        Assert.Contains("That's the end of the game.", screen.txtPBP.Text)
    End Sub

    <Fact>
    Public Sub AShortTimeoutCalledFromTheGameBarIsCountedForThatTeam()
        Dim screen = StartExhibition()
        Tick(screen)
        Handler(MyProject.Forms.frmTopBar, "butTimeoutTeam0Short_Click")
        ' The timeout is called on the next possession step; the step after shows it.
        Tick(screen)
        Tick(screen)

        Assert.Equal("Timeout-30 (3)", MyProject.Forms.frmTopBar.but30Timeout0.Text)
        Assert.Equal("Timeout-30 (4)", MyProject.Forms.frmTopBar.but30Timeout1.Text)
    End Sub
End Class
