Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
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

    ''' <summary>
    ''' The same file through the league's FTP site: an FTP server on this machine (python3-pyftpdlib,
    ''' started here on a free loopback port) takes the coach's upload, and the commissioner's
    ''' Download and Import buttons bring it back into the league and off the server.
    ''' </summary>
    <Fact>
    Public Sub ScoutingReportsGoThroughTheLeaguesFtpSiteToTheCommissioner()
        Dim free As New TcpListener(IPAddress.Loopback, 0)
        free.Start()
        Dim iPort = CType(free.LocalEndpoint, IPEndPoint).Port
        free.Stop()
        Dim sServer = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "evbemex-ftp-" & iPort)).FullName
        Dim ftpd = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-m pyftpdlib -i 127.0.0.1 -p " & iPort & " -w -d " & sServer & " -u coach -P secret") With {.UseShellExecute = False, .RedirectStandardError = True})
        ' The server logs each connection: its log is read away, or a full pipe stops the server.
        ftpd.BeginErrorReadLine()
        Dim sSite = League.GetFTPSite(), sUser = League.GetFTPUser(), sPassword = League.GetFTPPassword()
        Try
            Assert.True(Dialogs.WaitFor(Function() Listening(iPort), 10))
            League.SetFTPSite("ftp://localhost:" & iPort & "/")
            League.SetFTPUser("coach")
            League.SetFTPPassword("secret")
            Dim oTeam = TeamList.Item(lg.TeamID)
            For i As Short = 1 To 12
                oTeam.SetRecReport(i Mod 4 = 0, i)
            Next i

            Using boxes As New Dialogs()
                CreateReportsBinary()
                Assert.Equal({"Your file has been successfully uploaded!"}, boxes.Texts)
            End Using
            Dim sName = "ScoutReports" & lg.TeamID & ".rep"
            Assert.True(File.Exists(Path.Combine(sServer, sName)))
            Dim sLocal = Path.Combine(MyProject.Application.Info.DirectoryPath, "Multiplayer", League.GetSaveName)
            Assert.False(File.Exists(Path.Combine(sLocal, sName)))
            ' The commissioner's machine has no multiplayer folder of the league.
            Directory.Delete(sLocal, True)
            For i As Short = 1 To 12
                oTeam.SetRecReport(False, i)
            Next i

            Dim office = MyProject.Forms.frmCommishOffice
            Using boxes As New Dialogs()
                For Each sButton In {"butDownload_Click", "butImport_Click"}
                    office.GetType().GetMethod(sButton, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(office, New Object() {office, EventArgs.Empty})
                Next
                Assert.Equal({"Downloads Complete!", "Files Imported"}, boxes.Texts)
            End Using
            For i As Short = 1 To 12
                Assert.Equal(i Mod 4 = 0, oTeam.GetRecReport(i))
            Next i
            Assert.False(File.Exists(Path.Combine(sServer, sName)))
        Finally
            League.SetFTPSite(sSite)
            League.SetFTPUser(sUser)
            League.SetFTPPassword(sPassword)
            ftpd.Kill()
            ftpd.WaitForExit()
            Directory.Delete(sServer, True)
        End Try
    End Sub

    Private Shared Function Listening(ByVal iPort As Integer) As Boolean
        Try
            Using c As New TcpClient("127.0.0.1", iPort)
                Return True
            End Using
        Catch ex As SocketException
            Return False
        End Try
    End Function
End Class
