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
    ''' The coach's files through the FTP site of a multiplayer league: an FTP server on this machine
    ''' (python3-pyftpdlib, started here on a free loopback port) takes the coach's scouting reports,
    ''' job application (the job board's Apply) and camp plan (the summer travel's Travel), and the
    ''' commissioner's Download and Import buttons bring them back into the league and off the server.
    ''' </summary>
    <Fact>
    Public Sub ACoachsFilesGoThroughTheLeaguesFtpSiteToTheCommissioner()
        Dim free As New TcpListener(IPAddress.Loopback, 0)
        free.Start()
        Dim iPort = CType(free.LocalEndpoint, IPEndPoint).Port
        free.Stop()
        Dim sServer = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "evbemex-ftp-" & iPort)).FullName
        Dim ftpd = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-m pyftpdlib -i 127.0.0.1 -p " & iPort & " -w -d " & sServer & " -u coach -P secret") With {.UseShellExecute = False, .RedirectStandardError = True})
        ' The server logs each connection: its log is read away, or a full pipe stops the server.
        ftpd.BeginErrorReadLine()
        Dim sSite = League.GetFTPSite(), sUser = League.GetFTPUser(), sPassword = League.GetFTPPassword()
        Dim sLocal = Path.Combine(MyProject.Application.Info.DirectoryPath, "Multiplayer", League.GetSaveName)
        Dim sApplication = "HeadCoach" & lg.CoachID & ".hco"
        ' A head coach's post is open, as after the season's firings.
        Dim oVacant = TeamList.Item(If(lg.TeamID = 1, 2, 1)), iHeadCoach = oVacant.GetCoachID(1)
        oVacant.SetCoachID(0, 1)
        IsDemo = False
        League.IsMPLeague = True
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
            Dim board = MyProject.Forms.frmJobSearch
            board.Show()
            Dialogs.WaitFor(Function() False, 1)
            board.JobGrid.CurrentCell = board.JobGrid.Item(0, 0)
            Assert.Equal(oVacant.TeamID, CShort(board.JobGrid.Item(2, 0).Value))
            Dim travel = MyProject.Forms.frmSummerTravel
            Using boxes As New Dialogs()
                board.butApply.PerformClick()
                board.Close()
                oVacant.SetCoachID(iHeadCoach, 1)
                travel.Show()
                For i As Short = 1 To 8
                    CType(travel.Controls.Find("chkCamp" & i, True)(0), CheckBox).Checked = (i Mod 3 = 1)
                Next i
                travel.butTravel.PerformClick()
                Assert.Equal({"Your file has been successfully uploaded!", "Your file has been successfully uploaded!"}, boxes.Texts)
            End Using
            Dim sName = "ScoutReports" & lg.TeamID & ".rep"
            For Each sFile In {sName, sApplication, "Camps" & lg.TeamID & ".tra"}
                Assert.True(File.Exists(Path.Combine(sServer, sFile)))
                Assert.False(File.Exists(Path.Combine(sLocal, sFile)))
            Next
            ' The commissioner's machine has no multiplayer folder of the league.
            Directory.Delete(sLocal, True)
            For i As Short = 1 To 12
                oTeam.SetRecReport(False, i)
            Next i
            For i As Short = 1 To 8
                oTeam.SetCampVisit(False, i)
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
            For i As Short = 1 To 8
                Assert.Equal(i Mod 3 = 1, oTeam.GetCampVisit(i))
            Next i
            ' The application waits in the league's multiplayer folder, where the job search reads it.
            Using oReader As New BinaryReader(File.OpenRead(Path.Combine(sLocal, sApplication)))
                Assert.Equal({lg.CoachID, oVacant.TeamID}, {oReader.ReadInt16(), oReader.ReadInt16()})
            End Using
            Assert.Empty(Directory.GetFiles(sServer))
        Finally
            If File.Exists(Path.Combine(sLocal, sApplication)) Then File.Delete(Path.Combine(sLocal, sApplication))
            oVacant.SetCoachID(iHeadCoach, 1)
            League.IsMPLeague = False
            IsDemo = True
            ShowDate()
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
