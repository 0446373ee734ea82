Imports System.IO
Imports EVBEMEX
Imports EVBEMEX.My

''' <summary>
''' The league file's jobs on the fixture's league: the top bar's screens, Save and reading the file
''' back, leaving the league and deleting one. A test that leaves the league loads it again as the
''' main menu does, so the league stays loaded for the others.
''' </summary>
<Collection("League")>
Public Class LoadLeagueTests
    Private ReadOnly lg As LeagueFixture
    Private ReadOnly sSaves As String = Path.Combine(MyProject.Application.Info.DirectoryPath, "saves")

    Public Sub New(ByVal fixture As LeagueFixture)
        lg = fixture
    End Sub


    ''' <summary>
    ''' A form closed before Mono has painted it keeps receiving its paint message, so each shown
    ''' form is painted before the next click closes it, as on a player's screen.
    ''' </summary>
    Private Shared Sub Settle()
        Dialogs.WaitFor(Function() False, 0.5)
    End Sub

    <Fact>
    Public Sub EachTopBarButtonOpensItsScreenInPlaceOfTheLast()
        Dim tb = MyProject.Forms.frmTopBar
        Dim screens As New Dictionary(Of Button, String) From {
            {tb.butStaff, "frmStaff"}, {tb.butRoster, "frmRoster"}, {tb.butSchedule, "frmTeamSchedule"},
            {tb.butTeamInfo, "frmTeamInfo"}, {tb.butTeamHistory, "frmTeamHistory"}, {tb.butStandings, "frmStandings"},
            {tb.butLeaders, "frmAssnStats"}, {tb.butTeamStats, "frmTeamStats"}, {tb.butAlmanac, "frmAlmanac"},
            {tb.butSearch, "frmSearch"}, {tb.butAssign, "frmAssignments"}, {tb.butCoachLineage, "frmLineage"},
            {tb.butOptions, "frmOptions"}, {tb.butPlaySim, "frmDaySchedule"}, {tb.butOffice, "frmCoachOffice"}}

        For Each pair In screens
            pair.Key.PerformClick()
            Settle()
            Dim shown = Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible AndAlso
                Not {"frmBackground", "frmTopBar", "frmPowerBar", "frmMainMenu"}.Contains(f.Name)).Select(Function(f) f.Name).ToList()
            Assert.Equal({pair.Value}, shown)
        Next
    End Sub

    <Fact>
    Public Sub SaveWritesTheLeagueAndLoadingItBackGivesTheSameLeague()
        lg.LoadLeague()
        Dim oPlayer = PlayerList.Item(1)
        oPlayer.SetFirstName("Saved")
        Dim iDate = League.GameDate
        Dim sSchool = TeamList.Item(lg.TeamID).GetSchoolName
        Dim iPlayers = PlayerList.Count

        Using boxes As New Dialogs()
            MyProject.Forms.frmTopBar.butSave.PerformClick()
            Assert.Equal({"The league has been saved."}, boxes.Texts)
        End Using
        ' The file opens with Config_Input's counts: awards, coaches, conferences, injuries, players.
        Using oReader As New BinaryReader(File.OpenRead(Path.Combine(sSaves, LeagueFixture.Abbreviation & ".cbb")))
            Assert.Equal({AwardList.Count, CoachList.Count, ConferenceList.Count, InjuryList.Count, iPlayers},
                         Enumerable.Range(1, 5).Select(Function(i) CShort(oReader.ReadInt16())).ToArray())
        End Using
        CleanStructures()
        LoadGameBinary(Path.Combine(sSaves, LeagueFixture.Abbreviation & ".cbb"))

        Assert.Equal("Saved", PlayerList.Item(1).GetFirstName)
        Assert.Equal(iPlayers, PlayerList.Count)
        Assert.Equal(iDate, League.GameDate)
        Assert.Equal(sSchool, TeamList.Item(lg.TeamID).GetSchoolName)
        Assert.Equal(lg.TeamID, CoachList.Item(lg.CoachID).TeamID)
        Assert.True(File.Exists(Path.Combine(sSaves, "working.cbb")))
        lg.LoadLeague()
    End Sub

    <Fact>
    Public Sub MainMenuLeavesTheLeague()
        MyProject.Forms.frmTopBar.butMain.PerformClick()
        Settle()
        MyProject.Forms.frmExitLeague.butContinue.PerformClick()

        Assert.Null(League)
        Assert.False(MyProject.Forms.frmTopBar.fraTopBarMenu.Visible)
        Assert.True(MyProject.Forms.frmMainMenu.Visible)
        Assert.False(File.Exists(Path.Combine(sSaves, "working.cbb")))
        lg.LoadLeague()
        Assert.True(MyProject.Forms.frmTopBar.fraTopBarMenu.Visible)
    End Sub

    ''' <summary>A copy of the league under another save name is opened and deleted.</summary>
    <Fact>
    Public Sub ALeagueOpenedFromTheMainMenuCanBeDeleted()
        League.SetSaveName("DEL")
        StoreBinary(Path.Combine(sSaves, "DEL.cbb"))
        CleanStructures()
        LoadGameBinary(Path.Combine(sSaves, "DEL.cbb"))
        MyProject.Forms.frmLoadLeague.Show()
        Settle()

        MyProject.Forms.frmLoadLeague.butDelete.PerformClick()
        Settle()
        MyProject.Forms.frmDeleteLeague.butContinue.PerformClick()

        Assert.False(File.Exists(Path.Combine(sSaves, "DEL.cbb")))
        Assert.True(File.Exists(Path.Combine(sSaves, LeagueFixture.Abbreviation & ".cbb")))
        Assert.Null(League)
        Assert.True(MyProject.Forms.frmMainMenu.Visible)
        lg.LoadLeague()
    End Sub

    ''' <summary>
    ''' A multiplayer league: the demo refuses it; past the demo (the test's own call) a coach's
    ''' wrong password gives its message and leaves the login open.
    ''' </summary>
    <Fact>
    Public Sub AMultiplayerLoginTakesOnlyTheCoachsPasswordAndNotInTheDemo()
        League.IsMPLeague = True
        CoachList.Item(lg.CoachID).SetCoachPassword("secret")
        Try
            With MyProject.Forms.frmLoadLeague
                .Show()
                Settle()
                .cmbCoaches.SelectedValue = lg.CoachID
                .txtPassword.Text = "wrong"
                Using boxes As New Dialogs()
                    .butContinue.PerformClick()
                    IsDemo = False
                    .butContinue.PerformClick()
                    Assert.Equal({"Multiplayer Leagues cannot be loaded with the demo version", "The password entered is incorrect!"}, boxes.Texts)
                End Using
                Assert.True(.Visible)
                .Close()
            End With
        Finally
            IsDemo = True
            League.IsMPLeague = False
        End Try
        Settle()
    End Sub

    ''' <summary>The top bar's notepad keeps what the coach writes in his file.</summary>
    <Fact>
    Public Sub TheNotepadKeepsItsNotesAfterClosing()
        MyProject.Forms.frmTopBar.butClipboard.PerformClick()
        Settle()
        MyProject.Forms.frmNotes.txtNotes.Text = "Scout the press"
        MyProject.Forms.frmNotes.Close()
        Settle()
        MyProject.Forms.frmTopBar.butClipboard.PerformClick()
        Settle()
        Assert.Equal("Scout the press", MyProject.Forms.frmNotes.txtNotes.Text)
        MyProject.Forms.frmNotes.Close()
        Settle()
    End Sub
End Class
