Imports System.Reflection
Imports EVBEMEX
Imports EVBEMEX.My

''' <summary>The standings and the league leaders, opened from the top bar, ranking the records and stats they are given.</summary>
<Collection("League")>
Public Class ReferenceTests
    Private ReadOnly league_ As LeagueFixture

    Public Sub New(ByVal fixture As LeagueFixture)
        league_ = fixture
    End Sub

    <Fact>
    Public Sub StandingsRankByGamesBehindThenPercentThenRPI()
        Dim conf As clsConference = Nothing
        For c As Short = 1 To ConferenceList.Count
            If ConferenceList.Item(c).NumDiv = 1 And ConferenceList.Item(c).NumTeams >= 6 Then conf = ConferenceList.Item(c) : Exit For
        Next c
        Dim n = conf.NumTeams
        Dim ids(n) As Short, saved(n) As Object
        ' Records (conference wins, losses) in conference order: two teams level at 2 games behind
        ' on games, percent and balance, the second with the better RPI; a half game; the rest 0-4.
        Dim w() As Short = {1, 2, 3, 4, 1}, l() As Short = {1, 2, 1, 0, 2}
        For i As Short = 1 To n
            ids(i) = conf.GetTeams(i)
            With TeamList.Item(ids(i))
                saved(i) = New Object() {.ConfWins, .ConfLosses, .Wins, .Losses, .RPI}
                .ConfWins = If(i <= 5, w(i - 1), 0S) : .ConfLosses = If(i <= 5, l(i - 1), 4S)
                .Wins = .ConfWins : .Losses = .ConfLosses
                .RPI = If(i = 2, 0.6, 0.5)
            End With
        Next i
        Try
            ' Shown as the top bar's Standings shows it, without closing the screens other tests left open.
            Dim st = MyProject.Forms.frmStandings
            st.Show()
            st.cmbConference.SelectedValue = conf.ConferenceID
            Invoke(st, "ConferenceDropDown_SelectedIndexChanged", st.cmbConference, EventArgs.Empty)
            Dialogs.WaitFor(Function() False, 1)

            Dim order() As Short = {ids(4), ids(3), ids(2), ids(1), ids(5)}
            Dim gb() As String = {"0", "1", "2", "2", "2.5"}
            Assert.Equal(n + 1, st.StandingsGrid.RowCount)
            For r As Integer = 0 To 4
                Assert.Equal(order(r), CShort(st.StandingsGrid.Item(10, r + 1).Value))
                Assert.Equal(gb(r), CStr(st.StandingsGrid.Item(4, r + 1).Value))
            Next r
            Assert.Equal("4", CStr(st.StandingsGrid.Item(4, n).Value))
            st.Close()
        Finally
            For i As Short = 1 To n
                With TeamList.Item(ids(i))
                    .ConfWins = saved(i)(0) : .ConfLosses = saved(i)(1) : .Wins = saved(i)(2) : .Losses = saved(i)(3) : .RPI = saved(i)(4)
                End With
            Next i
        End Try
    End Sub

    <Fact>
    Public Sub LeadersRankPerGameNumbersAndLeaveOutPlayersWithoutGames()
        ' Four players on teams: per game 12.0, 9.5 and 40.0 (a text sort would put 9.5 first), and
        ' 50.0 over no games.
        Dim pids As New List(Of Integer)
        For p As Integer = 1 To PlayerList.Count
            If PlayerList.Item(p).TeamID > 0 Then pids.Add(PlayerList.Item(p).PlayerID)
            If pids.Count = 4 Then Exit For
        Next p
        Dim ppg() As Double = {12.0, 9.5, 40.0, 50.0}, games() As Integer = {1, 2, 1, 0}
        Dim saved(3) As Object
        For k As Integer = 0 To 3
            With CurrentStatsList.Item(CStr(pids(k)))
                saved(k) = New Object() {.G, .PPG}
                .G = games(k) : .PPG = ppg(k)
            End With
        Next k
        Try
            Dim ls = MyProject.Forms.frmAssnStats
            ls.Show()
            ls.cmbConference.SelectedIndex = 0
            ls.cmbStat.SelectedIndex = 1
            ls.chkAll.Checked = True
            Dialogs.WaitFor(Function() False, 1)

            Dim rows As New List(Of Integer)
            For r As Integer = 0 To ls.StatGrid.RowCount - 1
                rows.Add(CInt(ls.StatGrid.Item(3, r).Value))
            Next r
            Assert.True(rows.IndexOf(pids(2)) >= 0)
            Assert.True(rows.IndexOf(pids(2)) < rows.IndexOf(pids(0)))
            Assert.True(rows.IndexOf(pids(0)) < rows.IndexOf(pids(1)))
            Assert.DoesNotContain(pids(3), rows)
            ls.Close()
        Finally
            For k As Integer = 0 To 3
                With CurrentStatsList.Item(CStr(pids(k)))
                    .G = saved(k)(0) : .PPG = saved(k)(1)
                End With
            Next k
        End Try
    End Sub

    ''' <summary>The league leaders show the association's logo beside the whole association's name.</summary>
    <Fact>
    Public Sub TheLeadersShowTheAssociationsLogo()
        Dim ls = MyProject.Forms.frmAssnStats
        ShowsTheAssociationsLogo(ls, ls.cmbConference, ls.labConf, ls.imgLogo)
    End Sub

    ''' <summary>The team stats show the association's logo beside the whole association's name.</summary>
    <Fact>
    Public Sub TheTeamStatsShowTheAssociationsLogo()
        Dim ts = MyProject.Forms.frmTeamStats
        ShowsTheAssociationsLogo(ts, ts.cmbConference, ts.labConf, ts.imgLogo)
    End Sub

    ''' <summary>The team stats' View Complete Leaders under the points leaders opens the points ranking.</summary>
    <Fact>
    Public Sub TheTeamStatsPointsLeadersOpenThePointsRanking()
        ' Six teams with one game each, points per game rising and assists per game falling, both
        ' above any team that has played.
        Dim saved(6) As Object
        For k As Short = 1 To 6
            saved(k) = New Object() {TeamList.Item(k).Wins, TeamList.Item(k).Losses, TeamStatsList.Item(k).TeamG, TeamStatsList.Item(k).TeamPoints, TeamStatsList.Item(k).TeamAssists}
            TeamList.Item(k).Wins = 1 : TeamList.Item(k).Losses = 0
            With TeamStatsList.Item(k)
                .TeamG = 1 : .TeamPoints = 600 + k : .TeamAssists = 90 - k
            End With
        Next k
        Try
            Dim ts = MyProject.Forms.frmTeamStats
            ts.Show()
            Assert.Equal(6, ts.PPGGrid.RowCount)
            Invoke(ts, "PPGGrid_CellDoubleClick", ts.PPGGrid, New DataGridViewCellEventArgs(0, 5))
            Dialogs.WaitFor(Function() False, 0.5)

            Assert.Equal("Points Per Game", ts.cmbStat.Text)
            Assert.Equal(TeamList.Item(6S).TeamID, CShort(ts.StatGrid.Item(3, 0).Value))
            Assert.Equal("606.0", CStr(ts.StatGrid.Item(2, 0).Value))
            ts.Close()
        Finally
            For k As Short = 1 To 6
                TeamList.Item(k).Wins = saved(k)(0) : TeamList.Item(k).Losses = saved(k)(1)
                With TeamStatsList.Item(k)
                    .TeamG = saved(k)(2) : .TeamPoints = saved(k)(3) : .TeamAssists = saved(k)(4)
                End With
            Next k
        End Try
    End Sub

    ''' <summary>Shows the form, picks a conference and then the whole association in its list.</summary>
    Private Shared Sub ShowsTheAssociationsLogo(ByVal f As Form, ByVal cmbConference As ComboBox, ByVal labConf As Label, ByVal imgLogo As PictureBox)
        f.Show()
        cmbConference.SelectedIndex = 1
        cmbConference.SelectedIndex = 0
        Assert.Equal(League.GetLeagueName, labConf.Text)
        Assert.NotNull(imgLogo.Image)
        Dialogs.WaitFor(Function() False, 0.5)
        f.Close()
    End Sub
End Class
