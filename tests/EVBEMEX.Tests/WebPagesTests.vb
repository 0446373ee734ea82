Imports System.IO
Imports System.Reflection
Imports EVBEMEX
Imports EVBEMEX.My

<Collection("League")>
Public Class WebPagesTests
    Private ReadOnly lg As LeagueFixture

    Public Sub New(ByVal fixture As LeagueFixture)
        lg = fixture
    End Sub

    <Fact>
    Public Sub TheCommissionersHtmlButtonWritesTheLeaguesPages()
        Dim office = MyProject.Forms.frmCommishOffice
        Using boxes As New Dialogs()
            office.GetType().GetMethod("butHTML_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(office, New Object() {office.butHTML, EventArgs.Empty})
            Assert.Contains("Your HTML files have been created", boxes.Texts)
        End Using
        Dim sDir = Path.Combine(MyProject.Application.Info.DirectoryPath, "saves", League.GetSaveName, "Website")
        Assert.True(File.Exists(Path.Combine(sDir, TeamList.Item(lg.TeamID).GetTeamAbbrev & "_Roster.html")))
    End Sub
End Class
