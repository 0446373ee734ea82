Imports System.IO
Imports System.Reflection
Imports EVBEMEX
Imports EVBEMEX.My

''' <summary>
''' It shares the league fixture's loaded league with the other League tests.
''' </summary>
<Collection("League")>
Public Class WebPagesTests
    Private ReadOnly lg As LeagueFixture

    Public Sub New(ByVal fixture As LeagueFixture)
        lg = fixture
    End Sub

    ''' <summary>
    ''' Each team's six pages are named by its abbreviation, so every team keeps its own set; with
    ''' individual pages, a player's card names his team.
    ''' </summary>
    <Fact>
    Public Sub TheCommissionersHtmlButtonWritesTheLeaguesPages()
        Dim office = MyProject.Forms.frmCommishOffice
        office.chkIndiv.Checked = True
        Using boxes As New Dialogs()
            ' The handler is private, so it is found and called through reflection.
            office.GetType().GetMethod("butHTML_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(office, New Object() {office.butHTML, EventArgs.Empty})
            Assert.Contains("Your HTML files have been created", boxes.Texts)
        End Using
        ' The box is unchecked again once the pages are written.
        office.chkIndiv.Checked = False
        ' The pages go into the Website folder of the loaded league's save, under the program's
        ' own folder.
        Dim sDir = Path.Combine(MyProject.Application.Info.DirectoryPath, "saves", League.GetSaveName, "Website")
        ' The count is pinned so that the loop covers every team of the fixture's league.
        Assert.Equal(140, TeamList.Count)
        For i As Short = 1 To TeamList.Count
            For Each sPage In {"_Ratings", "_Depth", "_Stats", "_Info", "_Schedule"}
                Assert.True(File.Exists(Path.Combine(sDir, TeamList.Item(i).GetTeamAbbrev & sPage & ".html")))
            Next
            Assert.Contains(TeamList.Item(i).GetSchoolName & " " & TeamList.Item(i).GetMascotName, File.ReadAllText(Path.Combine(sDir, TeamList.Item(i).GetTeamAbbrev & "_Roster.html")))
        Next i
        ' The last team's first player stands for the individual pages, and his card is named by
        ' his UniquePID and carries his team's name in capitals.
        Dim oTeam = TeamList.Item(TeamList.Count)
        Dim oPlayer = PlayerList.Item(oTeam.GetCurrentPlayers(1))
        Assert.Contains(UCase(oTeam.GetSchoolName & " " & oTeam.GetMascotName), File.ReadAllText(Path.Combine(sDir, oPlayer.UniquePID & ".html")))
    End Sub
End Class
