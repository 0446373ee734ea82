Imports System.IO
Imports System.Reflection
Imports EVBEMEX
Imports EVBEMEX.My

''' <summary>
''' The season's end on the fixture's league. The rollover runs on a copy of the league saved under
''' its own name and the fixture's league is loaded again afterwards, as the main menu loads it, so
''' the tests after it find the league as it was.
''' </summary>
<Collection("League")>
Public Class EndSeasonTests
    Private ReadOnly lg As LeagueFixture
    Private ReadOnly sSaves As String = Path.Combine(MyProject.Application.Info.DirectoryPath, "saves")

    Public Sub New(ByVal fixture As LeagueFixture)
        lg = fixture
    End Sub

    ''' <summary>
    ''' Day 365's Advance on the top bar runs the rollover. The league is set to day 365 as the
    ''' season's day steps leave it: seniors declared on day 308 (frmDaySchedule.PlayerDeclare), a
    ''' recruit signed with the human team and a season's points for one player. The demo check
    ''' stays: the test's own call sets IsDemo to False. The next season begins on day 1 with the
    ''' season in the stat archive and the record books, every returning player a class older, the
    ''' seniors gone, the signed recruit on the roster and a new recruit class.
    ''' </summary>
    <Fact>
    Public Sub TheRolloverMovesTheLeagueToTheNextSeason()
        League.SetSaveName("EOS")
        StoreBinary(Path.Combine(sSaves, "EOS.cbb"))
        Try
            Dim iSeason = League.SeasonID
            Dim iFreshman As Short = 0, iSenior As Short = 0, iRecruit As Short = 0
            For i As Short = 1 To PlayerList.Count
                With PlayerList.Item(i)
                    .Declaring = .TeamID > 0 And .Experience >= 4 And Not .Redshirt
                    If .TeamID = lg.TeamID And .Experience = 1 And Not .Redshirt And iFreshman = 0 Then iFreshman = i
                    If .TeamID = lg.TeamID And .Declaring And iSenior = 0 Then iSenior = i
                End With
            Next i
            For i As Short = 1 To RecruitList.Count
                If RecruitList.Item(i).Year = 0 And iRecruit = 0 Then iRecruit = i
            Next i
            Dim sRecruit = RecruitList.Item(iRecruit).GetFirstName & " " & RecruitList.Item(iRecruit).GetLastName
            With RecruitList.Item(iRecruit)
                .Verbal = True
                .Signed = True
                .Qualified = True
                .CommittedTeam = lg.TeamID
                .SetScholarshipOffer(True, lg.TeamID)
            End With
            Assert.True(iFreshman > 0 And iSenior > 0)
            Dim iFreshmanAge = PlayerList.Item(iFreshman).Age
            CurrentStatsList.Item(iFreshman).G = 30
            CurrentStatsList.Item(iFreshman).Points = 9000
            Dim iWins = TeamList.Item(lg.TeamID).TeamWins
            TeamList.Item(lg.TeamID).Wins = 20

            League.GameDate = 365
            modGameActions.ShowDate()
            modGlobal.IsDemo = False
            Try
                Using boxes As New Dialogs()
                    MyProject.Forms.frmTopBar.butAdvance.PerformClick()
                End Using
            Finally
                modGlobal.IsDemo = True
            End Try

            Assert.Equal(iSeason + 1, CInt(League.SeasonID))
            Assert.Equal(1, CInt(League.GameDate))
            ' The season in the archive, the record books and the team's all-time record.
            Dim iRows As Integer = 0
            Dim oDB = DAODBEngine_definst.OpenDatabase(Path.Combine(sSaves, "working.cbb"))
            Dim oRs = oDB.OpenRecordset("SeasonStats")
            Do While Not oRs.EOF
                If oRs.Fields("SeasonID").Value = iSeason And oRs.Fields("PlayerID").Value = PlayerList.Item(iFreshman).UniquePID Then iRows += 1 : Assert.Equal(9000, CInt(oRs.Fields("Points").Value))
                oRs.MoveNext()
            Loop
            oRs.Close()
            oDB.Close()
            Assert.Equal(1, iRows)
            For Each oBook In {TeamSeasonRecordList.Item(CStr(lg.TeamID))(1), TeamCareerRecordList.Item(CStr(lg.TeamID))(1), LeagueSeasonRecord.Item(1)}
                Assert.Equal(9000.0, oBook.GetRecordValue("Points"))
                Assert.Equal(PlayerList.Item(iFreshman).GetLastName, oBook.GetRecordLastName("Points"))
                Assert.Equal(iSeason, CInt(oBook.GetRecordYear("Points")))
            Next
            Assert.Equal(iWins + 20, CInt(TeamList.Item(lg.TeamID).TeamWins))
            Assert.Equal(0, CInt(TeamList.Item(lg.TeamID).Wins))
            Assert.Equal(0, CurrentStatsList.Item(iFreshman).Points)
            ' Aging and graduation.
            Assert.Equal(2, CInt(PlayerList.Item(iFreshman).Experience))
            Assert.Equal(iFreshmanAge + 1, CInt(PlayerList.Item(iFreshman).Age))
            Assert.Equal(0, CInt(PlayerList.Item(iSenior).TeamID))
            Dim bSigned As Boolean = False
            With TeamList.Item(lg.TeamID)
                For i As Short = 1 To .NumPlayers
                    Assert.Equal(lg.TeamID, PlayerList.Item(.GetCurrentPlayers(i)).TeamID)
                    If PlayerList.Item(.GetCurrentPlayers(i)).GetFirstName & " " & PlayerList.Item(.GetCurrentPlayers(i)).GetLastName = sRecruit Then bSigned = True
                Next i
            End With
            Assert.True(bSigned, sRecruit & " is not on the roster")
            ' The next class of recruits, none of them signed yet.
            Assert.Equal(1800, RecruitList.Count)
            Assert.DoesNotContain(sRecruit, Enumerable.Range(1, RecruitList.Count).Select(Function(i) RecruitList.Item(CShort(i)).GetFirstName & " " & RecruitList.Item(CShort(i)).GetLastName))
            Assert.False(Enumerable.Range(1, RecruitList.Count).Any(Function(i) RecruitList.Item(CShort(i)).Signed))
            Assert.True(File.Exists(Path.Combine(sSaves, "EOS.cbb")))
        Finally
            ' The fixture's league again, as the main menu's Load League opens it.
            CleanStructures()
            LoadGameBinary(Path.Combine(sSaves, LeagueFixture.Abbreviation & ".cbb"))
            MyProject.Forms.frmPowerBar.Show()
            With MyProject.Forms.frmLoadLeague
                .Show()
                Dialogs.WaitFor(Function() False, 0.5)
                .cmbCoaches.SelectedValue = lg.CoachID
                .butContinue.PerformClick()
            End With
            File.Delete(Path.Combine(sSaves, "EOS.cbb"))
            Directory.Delete(Path.Combine(sSaves, "EOS"), True)
            If Directory.Exists(Path.Combine(sSaves, "backups", "EOS")) Then Directory.Delete(Path.Combine(sSaves, "backups", "EOS"), True)
        End Try
    End Sub

    ''' <summary>
    ''' A record book keeps 30 ranks, highest first. A new value goes in above the first lower one
    ''' and pushes the rest down (rank 30 drops out); a value equal to a standing one goes in below
    ''' it; a value below all 30 leaves the book as it was. The league's books note the player's
    ''' team and the season.
    ''' </summary>
    <Fact>
    Public Sub ARecordGoesInAboveTheFirstLowerValueOnly()
        Dim oAmend = GetType(CEndSeason).GetMethod("AmendRecord_Renamed", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim oEnd As New CEndSeason
        Dim oBook = LeagueSeasonRecord
        Dim iPlayer As Short = TeamList.Item(lg.TeamID).GetCurrentPlayers(1)
        Try
            LeagueSeasonRecord = New clsTeamRecord
            For i As Short = 1 To 30
                LeagueSeasonRecord.Item(i).SetRecordValue("Points", 310 - 10 * i)
                LeagueSeasonRecord.Item(i).SetRecordLastName("Points", "Rank" & i)
            Next i

            oAmend.Invoke(oEnd, New Object() {"Points", iPlayer, CShort(0), 295.0, "season", "league"})
            Assert.Equal({300.0, 295.0, 290.0, 280.0}, Enumerable.Range(1, 4).Select(Function(i) LeagueSeasonRecord.Item(CShort(i)).GetRecordValue("Points")))
            Assert.Equal(PlayerList.Item(iPlayer).GetLastName, LeagueSeasonRecord.Item(2).GetRecordLastName("Points"))
            Assert.Equal(lg.TeamID, LeagueSeasonRecord.Item(2).GetRecordTeam("Points"))
            Assert.Equal(League.SeasonID, LeagueSeasonRecord.Item(2).GetRecordYear("Points"))
            Assert.Equal("Rank29", LeagueSeasonRecord.Item(30).GetRecordLastName("Points"))

            oAmend.Invoke(oEnd, New Object() {"Points", iPlayer, CShort(0), 290.0, "season", "league"})
            Assert.Equal("Rank2", LeagueSeasonRecord.Item(3).GetRecordLastName("Points"))
            Assert.Equal(PlayerList.Item(iPlayer).GetLastName, LeagueSeasonRecord.Item(4).GetRecordLastName("Points"))

            Dim before = Enumerable.Range(1, 30).Select(Function(i) LeagueSeasonRecord.Item(CShort(i)).GetRecordLastName("Points")).ToList()
            oAmend.Invoke(oEnd, New Object() {"Points", iPlayer, CShort(0), 5.0, "season", "league"})
            Assert.Equal(before, Enumerable.Range(1, 30).Select(Function(i) LeagueSeasonRecord.Item(CShort(i)).GetRecordLastName("Points")))
            Assert.Equal(30.0, LeagueSeasonRecord.Item(30).GetRecordValue("Points"))
        Finally
            LeagueSeasonRecord = oBook
        End Try
    End Sub
End Class
