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
        lg.OnACopy(Sub()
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

            AdvanceFromDay365()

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
            Assert.False(Enumerable.Range(1, RecruitList.Count).Any(Function(i) RecruitList.Item(CShort(i)).Signed))
            Assert.True(File.Exists(Path.Combine(sSaves, "EOS.cbb")))
                End Sub)
    End Sub

    ''' <summary>
    ''' The season's games as the day schedule leaves them: the schedule that day 141 builds, every
    ''' game with two teams given a score and counted in the standings, each conference
    ''' tournament's final on day 316, the players' season and tournament stats and the Norton
    ''' list of the ten best players.
    ''' </summary>
    Private Shared Sub PlaySeason()
        Dim rnd As New Random(5)
        Dim oSchedule As New CSchedule
        oSchedule.InitializeSchedule()
        For d As Short = 1 To 119
            For g As Short = 1 To ScheduleList(d).Count
                With ScheduleList(d).Item(g)
                    If .Home = 0 Or .Visitor = 0 Then Continue For
                    .HomeScore = rnd.Next(50, 90) : .VisitorScore = rnd.Next(50, 90)
                    If .HomeScore = .VisitorScore Then .HomeScore += 1
                    If .HomeScore > .VisitorScore Then
                        TeamList.Item(.Home).Wins += 1 : TeamList.Item(.Home).HomeWins += 1 : TeamList.Item(.Visitor).Losses += 1 : TeamList.Item(.Visitor).AwayLosses += 1
                    Else
                        TeamList.Item(.Visitor).Wins += 1 : TeamList.Item(.Visitor).AwayWins += 1 : TeamList.Item(.Home).Losses += 1 : TeamList.Item(.Home).HomeLosses += 1
                    End If
                End With
            Next g
        Next d
        For c As Short = 1 To ConferenceList.Count
            If ConferenceList.Item(c).ConfTourn And ConferenceList.Item(c).NumTeams >= 2 Then
                Dim oFinal As New clsSchedule
                oFinal.Home = ConferenceList.Item(c).GetTeams(1) : oFinal.Visitor = ConferenceList.Item(c).GetTeams(2)
                oFinal.HomeScore = 70 : oFinal.VisitorScore = 60 : oFinal.Tournament = True
                oFinal.TournamentNumber = ConferenceList.Item(c).ConferenceID + 10 : oFinal.GameDate = 316 : oFinal.GameNo = 9000 + c
                ScheduleList(120).Add(oFinal)
            End If
        Next c
        For p As Short = 1 To PlayerList.Count
            If PlayerList.Item(p).TeamID > 0 Then
                CurrentStatsList.Item(p).G = 30 : CurrentStatsList.Item(p).Points = rnd.Next(30, 600) : CurrentStatsList.Item(p).DRebs = rnd.Next(10, 200)
                Tourn1StatsList.Item(p).G = 3 : Tourn1StatsList.Item(p).Points = rnd.Next(5, 100)
            End If
        Next p
        For n As Short = 1 To 10
            League.SetNortonList(TeamList.Item(n).GetCurrentPlayers(1), n)
        Next n
    End Sub

    ''' <summary>
    ''' Day 316's action is the selection show: it builds the post-season field from the
    ''' conference champions and the standings, steps through the pairings and gives the top bar
    ''' back. After the tournament (its games scored as the days after 316 leave them), day 339's
    ''' action shows the year's awards, and their Advance saves them to the association's awards.
    ''' </summary>
    <Fact>
    Public Sub TheSelectionShowAndTheAwardsOpenAtTheirDates()
        lg.OnACopy(Sub()
                    Dim tb = MyProject.Forms.frmTopBar
                    PlaySeason()
                    League.GameDate = 316
                    ShowDate()
                    Assert.Equal("selection show", tb.butAction.Text)
                    tb.butAction.PerformClick()
                    Dialogs.WaitFor(Function() False, 2)
                    Dim show = MyProject.Forms.frmSelectionShow
                    Assert.True(show.Visible)
                    Assert.False(tb.fraTopBarMenu.Visible)
                    Dim iField = Enumerable.Range(124, 2).Sum(Function(d) Enumerable.Range(1, ScheduleList(d).Count).Count(Function(g) ScheduleList(d).Item(g).TournamentNumber = 10))
                    Assert.Equal(32, iField)
                    Do While show.butNext.Enabled And Not show.butClose.Enabled
                        show.butNext.PerformClick()
                    Loop
                    show.butClose.PerformClick()
                    Assert.True(tb.fraTopBarMenu.Visible)

                    Dim t As Short = 0
                    For d As Short = 121 To 142
                        For g As Short = 1 To ScheduleList(d).Count
                            With ScheduleList(d).Item(g)
                                If .Home = 0 Then t += 1 : .Home = t
                                If .Visitor = 0 Then t += 1 : .Visitor = t
                                If .HomeScore = 0 Then .HomeScore = 80 : .VisitorScore = 70
                            End With
                        Next g
                    Next d
                    League.GameDate = 339
                    ShowDate()
                    Assert.Equal("view awards", tb.butAction.Text)
                    tb.butAction.PerformClick()
                    Dialogs.WaitFor(Function() False, 2)
                    Dim awards = MyProject.Forms.frmYearAwards
                    Assert.True(awards.Visible)
                    awards.cmbAward.SelectedIndex = 1
                    Dim oNorton = PlayerList.Item(League.GetNortonList(1))
                    Assert.Equal(oNorton.GetFirstName & " " & oNorton.GetLastName, awards.labPlayerName.Text)
                    Using boxes As New Dialogs()
                        awards.butAdvance.PerformClick()
                    End Using
                    Dim sAwards As New List(Of String)
                    Dim oDB = DAODBEngine_definst.OpenDatabase(Path.Combine(sSaves, "working.cbb"))
                    Dim oRs = oDB.OpenRecordset("Awards")
                    Do While Not oRs.EOF
                        If oRs.Fields("Season").Value = League.SeasonID Then sAwards.Add(oRs.Fields("AwardName").Value & ": " & oRs.Fields("PlayerName").Value)
                        oRs.MoveNext()
                    Loop
                    oRs.Close()
                    oDB.Close()
                    Assert.Contains("Norton Award: " & oNorton.GetFirstName & " " & oNorton.GetLastName, sAwards)
                    Assert.False(awards.Visible)
                End Sub)
    End Sub

    ''' <summary>
    ''' Day 344's action opens the job board. An assistant's post is granted to any coach whose
    ''' grades the school accepts (frmJobSearch.GetJobVacancy): the coach applying for one moves
    ''' to that school in that post.
    ''' </summary>
    <Fact>
    Public Sub AnAssistantsPostOnTheJobBoardIsGranted()
        lg.OnACopy(Sub()
                    Dim tb = MyProject.Forms.frmTopBar
                    League.GameDate = 344
                    ShowDate()
                    Assert.Equal("open jobs", tb.butAction.Text)
                    tb.butAction.PerformClick()
                    Dialogs.WaitFor(Function() False, 2)
                    Dim board = MyProject.Forms.frmJobSearch
                    Assert.True(board.Visible)
                    Dim iRow = Enumerable.Range(0, board.JobGrid.RowCount).First(Function(r) CShort(board.JobGrid.Item(3, r).Value) > 1 AndAlso TeamList.Item(CShort(board.JobGrid.Item(2, r).Value)).Academics < 7)
                    Dim iTeam = CShort(board.JobGrid.Item(2, iRow).Value), iLevel = CShort(board.JobGrid.Item(3, iRow).Value)
                    board.JobGrid.CurrentCell = board.JobGrid.Item(0, iRow)
                    Using boxes As New Dialogs()
                        board.butApply.PerformClick()
                    End Using
                    Assert.Equal(iTeam, CoachList.Item(lg.CoachID).TeamID)
                    Assert.Equal(lg.CoachID, TeamList.Item(iTeam).GetCoachID(iLevel))
                    board.Close()
                End Sub)
    End Sub

    ''' <summary>
    ''' Day 351's action opens the staff hiring. With the first assistant's post open, an offer
    ''' to a coach with the contract box cleared or for more than seven years is refused; one for
    ''' three years stands as the team's offer for that post.
    ''' </summary>
    <Fact>
    Public Sub AnOfferForAnOpenAssistantsPostStands()
        lg.OnACopy(Sub()
                    Dim tb = MyProject.Forms.frmTopBar
                    Dim team = TeamList.Item(lg.TeamID)
                    team.SetCoachID(0, 2)
                    League.GameDate = 351
                    ShowDate()
                    Assert.Equal("hire staff", tb.butAction.Text)
                    tb.butAction.PerformClick()
                    Dialogs.WaitFor(Function() False, 2)
                    Dim hire = MyProject.Forms.frmHireCoaches
                    Assert.True(hire.Visible)
                    Assert.Equal("1st Assistant", hire.cmbPosition.Text)
                    Dim iCoach = CShort(hire.CoachGrid.Item(8, 0).Value)
                    GetType(frmHireCoaches).GetMethod("CoachGrid_CellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(hire, New Object() {hire.CoachGrid, New DataGridViewCellEventArgs(0, 0)})
                    hire.txtContract.Text = ""
                    hire.txtYears.Text = "8"
                    Using boxes As New Dialogs()
                        hire.butOffer.PerformClick()
                        hire.txtContract.Text = "50000"
                        hire.butOffer.PerformClick()
                        Assert.Equal({"You must enter an amount larger than $0!", "You cannot offer more than 7 years"}, boxes.Texts)
                    End Using
                    Assert.Equal(0, CInt(team.GetCoachOffering(2)))
                    hire.txtYears.Text = "3"
                    hire.butOffer.PerformClick()
                    Assert.Equal(iCoach, team.GetCoachOffering(2))
                    Assert.Equal(50000, CInt(team.GetCoachOfferSalary(2)))
                    Assert.Equal(3, CInt(team.GetCoachOfferYears(2)))
                    hire.Close()
                End Sub)
    End Sub

    ''' <summary>
    ''' Finishing the staff hiring on day 351 sends the board's meeting letter, and the petition
    ''' is made from it in the coach's office. A team whose record is not above .500 is refused
    ''' facility upgrades (modGameActions.BoardActions), and the coach is told so.
    ''' </summary>
    <Fact>
    Public Sub ALosingTeamsPetitionForFacilitiesIsDenied()
        lg.OnACopy(Sub()
                    Dim tb = MyProject.Forms.frmTopBar
                    TeamList.Item(lg.TeamID).WinPct = 500
                    League.GameDate = 351
                    ShowDate()
                    tb.butAction.PerformClick()
                    Dialogs.WaitFor(Function() False, 2)
                    Using boxes As New Dialogs()
                        MyProject.Forms.frmHireCoaches.butAdvance.PerformClick()
                    End Using
                    ' The new mail's popup is painted before the next screen closes it.
                    Dialogs.WaitFor(Function() False, 2)
                    Assert.Equal(358, CInt(League.GameDate))
                    Assert.Equal("petition board", tb.butAction.Text)

                    tb.butOffice.PerformClick()
                    Dialogs.WaitFor(Function() False, 2)
                    Dim office = MyProject.Forms.frmCoachOffice
                    office.ShowEmail()
                    Dialogs.WaitFor(Function() False, 1)
                    Dim iRow = Enumerable.Range(0, office.EmailGrid.RowCount).First(Function(r) CStr(office.EmailGrid.Item(1, r).Value) = "Meeting With The Board")
                    office.EmailGrid.CurrentCell = office.EmailGrid.Item(1, iRow)
                    Dim butFacilities = CType(GetType(frmCoachOffice).GetField("butAction", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(office), Button())(1)
                    Assert.Equal("Facilities", butFacilities.Text)
                    Dim iFacilities = TeamList.Item(lg.TeamID).Facilities
                    Using boxes As New Dialogs()
                        butFacilities.PerformClick()
                    End Using
                    Dialogs.WaitFor(Function() False, 2)
                    Assert.True(TeamList.Item(lg.TeamID).Facilities <= iFacilities)
                    Dim sReply As String = ""
                    Dim oDB = DAODBEngine_definst.OpenDatabase(Path.Combine(sSaves, "Pat Tester.coa"))
                    Dim oRs = oDB.OpenRecordset("Emails")
                    Do While Not oRs.EOF
                        If oRs.Fields("Type").Value = "requestdenied" Or oRs.Fields("Type").Value = "requestapproved" Then sReply = oRs.Fields("Message").Value
                        oRs.MoveNext()
                    Loop
                    oRs.Close()
                    oDB.Close()
                    Assert.Equal("Coach - the school's board of directors has denied your request for facility upgrades.", sReply)
                End Sub)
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

    ''' <summary>
    ''' The rollover checks each player's career totals against the conference and league career
    ''' books. A career field-goal percentage above every entry of those books goes in at rank 1,
    ''' whatever the season books hold (here all 30 season entries are higher).
    ''' </summary>
    <Fact>
    Public Sub ACareerPercentageGoesIntoTheCareerBooksWhateverTheSeasonBooksHold()
        lg.OnACopy(Sub()
            Dim iPlayer As Short = TeamList.Item(lg.TeamID).GetCurrentPlayers(1)
            Dim sConf = CStr(TeamList.Item(lg.TeamID).ConferenceID)
            With CurrentStatsList.Item(iPlayer)
                .G = 30 : .FGA = 300 : .FGM = 270
            End With
            For i As Short = 1 To 30
                ConfSeasonRecordList.Item(sConf)(i).SetRecordValue("FG%", 0.99)
                LeagueSeasonRecord.Item(i).SetRecordValue("FG%", 0.99)
            Next i

            AdvanceFromDay365()

            For Each oBook In {ConfCareerRecordList.Item(sConf)(1), LeagueCareerRecord.Item(1)}
                Assert.Equal(0.9, oBook.GetRecordValue("FG%"), 3)
                Assert.Equal(PlayerList.Item(iPlayer).GetLastName, oBook.GetRecordLastName("FG%"))
            Next
                End Sub)
    End Sub

    ''' <summary>
    ''' Retiring (the lineage e-mail's Retire) hands the team to the coach's protégé: he becomes the
    ''' human head coach on half the pay with the coach as his mentor, gets his coach file, and the
    ''' league loads him in place of the retired coach, who is left without a team.
    ''' </summary>
    <Fact>
    Public Sub ARetiringCoachHandsHisTeamToHisProtege()
        lg.OnACopy(Sub()
                    Dim oCoach = CoachList.Item(lg.CoachID)
                    Dim iProtege As Short = 0
                    For c As Short = 1 To CoachList.Count
                        If Not CoachList.Item(c).IsHuman And CoachList.Item(c).TeamID <> lg.TeamID Then iProtege = c : Exit For
                    Next c
                    CoachList.Item(iProtege).IsProtege = True
                    oCoach.SetProteges(iProtege, 1)
                    Dim sFile = Path.Combine(sSaves, CoachList.Item(iProtege).GetFirstName & " " & CoachList.Item(iProtege).GetLastName & ".coa")
                    Try
                        With MyProject.Forms.frmRetire
                            .ShowRetire()
                            .Show()
                            Dialogs.WaitFor(Function() False, 1)
                            .butContinue.PerformClick()
                        End With
                        Assert.Equal(iProtege, CShort(League.CoachLoaded))
                        With CoachList.Item(iProtege)
                            Assert.True(.IsHuman)
                            Assert.Equal(lg.TeamID, .TeamID)
                            Assert.Equal(oCoach.UniqueCID, .Mentor)
                            Assert.Equal(CInt(Int(oCoach.ContractPerYear / 2)), .ContractPerYear)
                        End With
                        Assert.Equal(iProtege, TeamList.Item(lg.TeamID).GetCoachID(1))
                        Assert.Equal(0, CInt(oCoach.TeamID))
                        Assert.True(File.Exists(sFile))
                    Finally
                        If File.Exists(sFile) Then File.Delete(sFile)
                    End Try
                End Sub)
    End Sub

    ''' <summary>Day 365's Advance on the top bar, which ends the season (the demo stops before it).</summary>
    Private Shared Sub AdvanceFromDay365()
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
    End Sub
End Class
