Imports System.IO
Imports EVBEMEX
Imports EVBEMEX.My

<Collection("League")>
Public Class CreateLeagueTests
    Private ReadOnly lg As LeagueFixture

    Public Sub New(ByVal fixture As LeagueFixture)
        lg = fixture
    End Sub

    ''' <summary>
    ''' The fixture's league, as read back from its file: its files are in saves/, every team has
    ''' a head coach and players, and the human coach holds the job he accepted and is loaded.
    ''' </summary>
    <Fact>
    Public Sub TheWizardSavesALeagueWithTheHumanCoachInHisNewJob()
        Dim sSaves = Path.Combine(MyProject.Application.Info.DirectoryPath, "saves")
        Assert.True(File.Exists(Path.Combine(sSaves, LeagueFixture.Abbreviation & ".cbb")))
        Assert.True(File.Exists(Path.Combine(sSaves, LeagueFixture.Abbreviation, "career.cbb")))
        Assert.True(File.Exists(Path.Combine(sSaves, LeagueFixture.Abbreviation, "Pat Tester.coa")))

        Assert.Equal(LeagueFixture.Abbreviation, League.GetSaveName)
        Assert.True(TeamList.Count > 100)
        Assert.Equal(CInt(League.NumTeams), TeamList.Count)
        Dim iPlayers(TeamList.Count) As Integer
        For i As Short = 1 To PlayerList.Count
            If PlayerList.Item(i).TeamID > 0 Then iPlayers(PlayerList.Item(i).TeamID) += 1
        Next i
        For i As Short = 1 To TeamList.Count
            Assert.True(TeamList.Item(i).GetCoachID(1) > 0, TeamList.Item(i).GetSchoolName & " has no head coach")
            Assert.True(iPlayers(i) >= 10, TeamList.Item(i).GetSchoolName & " has " & iPlayers(i) & " players")
        Next i

        Assert.True(lg.TeamID > 0)
        With CoachList.Item(lg.CoachID)
            Assert.True(.IsHuman)
            Assert.Equal("Tester", .GetLastName)
            Assert.Equal(lg.TeamID, .TeamID)
        End With
        Assert.Equal(lg.CoachID, TeamList.Item(lg.TeamID).GetCoachID(1))
        Assert.True(TeamList.Item(lg.TeamID).HumanOwned)
        Assert.Equal(lg.TeamID, League.TeamLoaded)
        Assert.True(MyProject.Forms.frmTopBar.fraTopBarMenu.Visible)
    End Sub

    ''' <summary>
    ''' The harmless mistake the wizard checks: a save name already used by a saved league gives
    ''' its message, clears the name and stays on the first page.
    ''' </summary>
    <Fact>
    Public Sub ASaveNameInUseGivesItsMessage()
        LeagueFixture.OpenCreateNew(MyProject.Forms.frmMainMenu)
        Dim create = MyProject.Forms.frmCreate
        create.txtSaveName.Text = LeagueFixture.Abbreviation

        Using boxes As New Dialogs()
            create.butNext.PerformClick()
            Assert.Equal(1, boxes.Texts.Count)
            Assert.StartsWith("You already have a saved game with that abbreviation", boxes.Texts(0))
        End Using

        Assert.Equal("", create.txtSaveName.Text)
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(f) f.Name = "frmCreate2")
        create.Close()
    End Sub

End Class
