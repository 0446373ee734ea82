Imports System.IO
Imports EVBEMEX
Imports EVBEMEX.My

''' <summary>
''' A coach's multiplayer file on a league whose FTP site is "none": it is written to the local
''' multiplayer folder and the commissioner's import reads it back (and removes it).
''' </summary>
<Collection("League")>
Public Class MultiplayerTests
    Private ReadOnly lg As LeagueFixture

    Public Sub New(ByVal fixture As LeagueFixture)
        lg = fixture
    End Sub

    <Fact>
    Public Sub ScoutingReportsWrittenByTheCoachAreReadBackByTheCommissioner()
        Dim sSite = League.GetFTPSite()
        League.SetFTPSite("none")
        Dim oTeam = TeamList.Item(lg.TeamID)
        For i As Short = 1 To 12
            oTeam.SetRecReport(i Mod 3 = 0, i)
        Next i
        Dim sFile = Path.Combine(MyProject.Application.Info.DirectoryPath, "Multiplayer", League.GetSaveName, "ScoutReports" & lg.TeamID & ".rep")

        Using boxes As New Dialogs()
            CreateReportsBinary()
            Assert.Contains("Your team multiplayer file has been saved here", boxes.Texts(0))
        End Using
        Assert.True(File.Exists(sFile))
        For i As Short = 1 To 12
            oTeam.SetRecReport(False, i)
        Next i
        ReadReportsBinary(lg.TeamID)

        For i As Short = 1 To 12
            Assert.Equal(i Mod 3 = 0, oTeam.GetRecReport(i))
        Next i
        Assert.False(File.Exists(sFile))
        League.SetFTPSite(sSite)
    End Sub
End Class
