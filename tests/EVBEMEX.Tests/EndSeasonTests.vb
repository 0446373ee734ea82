Imports EVBEMEX
Imports EVBEMEX.My

<Collection("League")>
Public Class EndSeasonTests
    Private ReadOnly lg As LeagueFixture

    Public Sub New(ByVal fixture As LeagueFixture)
        lg = fixture
    End Sub

    ''' <summary>
    ''' Day 365's Advance on the top bar runs the rollover. The league is set to day 365 as the
    ''' season's day steps leave it: seniors declared on day 308 (frmDaySchedule.PlayerDeclare),
    ''' and a recruit signed with the human team. The demo check stays: the test's own call sets
    ''' IsDemo to False. The next season begins on day 1 with every returning player a class
    ''' older, the seniors gone, the signed recruit on the roster and a new recruit class.
    ''' </summary>
    <Fact>
    Public Sub TheRolloverMovesTheLeagueToTheNextSeason()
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
        Assert.Equal(1800, RecruitList.Count)
    End Sub

End Class
