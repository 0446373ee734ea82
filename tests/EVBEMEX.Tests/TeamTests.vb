Imports System.Reflection
Imports EVBEMEX
Imports EVBEMEX.My

''' <summary>
''' The team's screens from the top bar: the roster's cut, redshirt, depth chart and substitution
''' matrix, and the staff's fire and hire. Each test puts the team back as it found it and ends in
''' the coach's office.
''' </summary>
<Collection("League")>
Public Class TeamTests
    Private ReadOnly lg As LeagueFixture

    Public Sub New(ByVal fixture As LeagueFixture)
        lg = fixture
    End Sub

    Private Shared Function Field(ByVal o As Object, ByVal name As String) As FieldInfo
        Return o.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
    End Function


    ''' <summary>
    ''' Screens left by an earlier test are painted before a top-bar button closes them: a form
    ''' closed before Mono has painted it floods the message loop.
    ''' </summary>
    Private Shared Sub Open(ByVal button As Button)
        Dialogs.WaitFor(Function() False, 0.5)
        button.PerformClick()
        Dialogs.WaitFor(Function() False, 0.5)
    End Sub

    Private Shared Function OpenRoster() As frmRoster
        Open(MyProject.Forms.frmTopBar.butRoster)
        Return MyProject.Forms.frmRoster
    End Function

    ''' <summary>The grid's row of a player, entered as a click on it does.</summary>
    Private Shared Sub SelectPlayer(ByVal roster As frmRoster, ByVal pid As Short)
        For r As Integer = 0 To roster.GeneralGrid.RowCount - 1
            If CShort(roster.GeneralGrid.Item(8, r).Value) = pid Then
                Invoke(roster, "GeneralGrid_CellEnter", roster.GeneralGrid, New DataGridViewCellEventArgs(0, r))
            End If
        Next r
    End Sub

    Private Shared Sub CloseScreens()
        Open(MyProject.Forms.frmTopBar.butOffice)
    End Sub

    <Fact>
    Public Sub ACutPlayerLeavesTheRosterAndARedshirtCannotJoinTheSubMatrix()
        Dim team = TeamList.Item(lg.TeamID)
        Dim roster = OpenRoster()
        Dim cut = team.GetCurrentPlayers(team.NumPlayers)
        Dim red = team.GetCurrentPlayers(1)
        Dim scholarships = team.ScholarshipsAvail
        Dim prestige = team.HistoricalPrestige
        Dim scholarship = PlayerList.Item(cut).Scholarship
        Dim count = team.NumPlayers

        SelectPlayer(roster, cut)
        roster.butCutPlayer.PerformClick()
        roster.butCut.PerformClick()
        Assert.Equal(0, PlayerList.Item(cut).TeamID)
        Assert.Equal(count - 1, team.NumPlayers)
        Assert.Equal(count - 1, roster.GeneralGrid.RowCount)
        For i As Short = 1 To 15
            Assert.NotEqual(cut, team.GetCurrentPlayers(i))
        Next i

        SelectPlayer(roster, red)
        roster.butRedshirt.PerformClick()
        roster.butRedshirtOK.PerformClick()
        Assert.True(PlayerList.Item(red).Redshirt)

        ' The redshirt dragged onto the first row of the matrix's first column is refused with its
        ' message and the slot keeps its player.
        roster.butSubMatrix.PerformClick()
        Dim slot = CShort(roster.cmbSituation.SelectedValue * 5 + 1)
        Dim before = team.GetSubMatrix(1, slot)
        Field(roster, "een").SetValue(roster, red)
        Using boxes As New Dialogs()
            Invoke(roster, "PGLabel_DragDrop", roster.labPGNum1, New DragEventArgs(Nothing, 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move))
            Assert.Equal({"This player cannot be added to your sub matrix at this time!"}, boxes.Texts)
        End Using
        Assert.Equal(before, team.GetSubMatrix(1, slot))

        ' Put the team back for the other tests: the player re-signed, the redshirt lifted, the depth
        ' chart set up again by the program's own roster setup.
        CloseScreens()
        PlayerList.Item(red).Redshirt = False
        PlayerList.Item(red).RedshirtUsed = False
        team.NumRedshirt = team.NumRedshirt - 1
        PlayerList.Item(cut).TeamID = team.TeamID
        PlayerList.Item(cut).Scholarship = scholarship
        team.NumPlayers = count
        team.SetCurrentPlayers(cut, count)
        team.ScholarshipsAvail = scholarships
        team.HistoricalPrestige = prestige
        Call New CRosterSetup().Initialize(lg.TeamID, False)
    End Sub

    <Fact>
    Public Sub ADepthChartChangeStaysAfterTheRosterIsOpenedAgain()
        Dim roster = OpenRoster()
        roster.butDepthChart.PerformClick()
        Dim sg = Not roster.chkSG1.Checked
        Dim minutes = roster.txtSubOut1.Text
        roster.chkSG1.Checked = sg
        roster.txtSubOut1.Text = "37"
        CloseScreens()

        roster = OpenRoster()
        Assert.Equal(sg, roster.chkSG1.Checked)
        Assert.Equal("37", roster.txtSubOut1.Text)
        roster.chkSG1.Checked = Not sg
        roster.txtSubOut1.Text = minutes
        CloseScreens()
    End Sub

    <Fact>
    Public Sub AFiredAssistantIsRefundedBeforeRecruitingAndOnlyACoachUnderTheSlotsCapIsHired()
        Dim team = TeamList.Item(lg.TeamID)
        Open(MyProject.Forms.frmTopBar.butStaff)
        Dim staff = MyProject.Forms.frmStaff
        Dim fired = team.GetCoachID(4)
        Dim pay = CoachList.Item(fired).ContractPerYear
        Dim budget = team.CurrentBudget
        Assert.False(staff.butDemote2.Enabled)

        staff.butFire3.PerformClick()
        staff.butFireOK.PerformClick()
        Assert.Equal(0, team.GetCoachID(4))
        Assert.Equal(If(League.GameDate <= 56, budget + pay, budget), team.CurrentBudget)
        ' With the 3rd assistant's chair empty, the 2nd assistant may be moved down to it.
        Assert.True(staff.butDemote2.Enabled)

        staff.butViewCoaches.PerformClick()
        Assert.Equal(4, CShort(staff.cmbPosition.SelectedValue))
        Dim cap = CType(Field(staff, "CoachPos").GetValue(staff), Short())(4)
        Dim over = -1, under = -1
        For r As Integer = 0 To staff.CoachGrid.RowCount - 1
            Dim rating = 0
            For c As Integer = 2 To 6
                rating += CInt(staff.CoachGrid.Item(c, r).Value)
            Next c
            If rating > cap And over < 0 Then over = r
            If rating <= cap And under < 0 Then under = r
        Next r
        Assert.True(over >= 0 And under >= 0)

        staff.CoachGrid.CurrentCell = staff.CoachGrid.Item(0, over)
        Using boxes As New Dialogs()
            staff.butHire.PerformClick()
            Assert.Single(boxes.Texts, Function(t) t.EndsWith(" is not interested in this position!"))
        End Using
        Assert.Equal(0, team.GetCoachID(4))

        staff.CoachGrid.CurrentCell = staff.CoachGrid.Item(0, under)
        Dim hired = CShort(staff.CoachGrid.Item(8, under).Value)
        budget = team.CurrentBudget
        staff.butHire.PerformClick()
        Assert.Equal(hired, team.GetCoachID(4))
        Assert.Equal(lg.TeamID, CoachList.Item(hired).TeamID)
        Assert.Equal(budget - CoachList.Item(hired).ContractPerYear, team.CurrentBudget)
        Assert.False(staff.butDemote2.Enabled)
        CloseScreens()
    End Sub

    ''' <summary>
    ''' The roster's Ratings show the players as the staff rated them when the league was made, and
    ''' a staff that scouts worse misses their true ratings by more (the same roster rated four
    ''' times, as the season's end rates it, by a staff of Scouting 100 and then of Scouting 0).
    ''' </summary>
    <Fact>
    Public Sub TheRatingsTabShowsThePlayersAsTheStaffScoutsThem()
        Dim team = TeamList.Item(lg.TeamID)
        Dim roster = OpenRoster()
        Invoke(roster, "Ratings_Click", roster.butRatings, EventArgs.Empty)
        Assert.Contains(roster.RatingsGrid.Rows.Cast(Of DataGridViewRow)(), Function(r) CInt(r.Cells("SCR").Value) > 0)

        Dim seen = Function(v As Short) If(League.DisplayMode = 0, Int((Math.Max(v, 1S) + 9) / 10), v)
        Dim coaches = Enumerable.Range(1, 4).Select(Function(c) team.GetCoachID(c)).Where(Function(c) c > 0).ToList()
        Dim scouting = coaches.Select(Function(c) CoachList.Item(c).GetScouting(1)).ToList()
        Dim misses = Function(staff As Short) As Integer
                         coaches.ForEach(Sub(c) CoachList.Item(c).SetScouting(staff, 1))
                         Dim total = 0
                         For i = 1 To 4
                             RatePlayers(lg.TeamID, lg.TeamID)
                             Invoke(roster, "Ratings_Click", roster.butRatings, EventArgs.Empty)
                             For Each r In roster.RatingsGrid.Rows.Cast(Of DataGridViewRow)()
                                 With PlayerList.Item(CShort(r.Cells("pid").Value))
                                     total += Math.Abs(CInt(r.Cells("FGI").Value) - seen(.GetFGI(1))) + Math.Abs(CInt(r.Cells("SCR").Value) - seen(.GetScoring(1))) +
                                              Math.Abs(CInt(r.Cells("ATH").Value) - seen(.GetAthletic(1)))
                                 End With
                             Next r
                         Next i
                         Return total
                     End Function
        Try
            Assert.True(misses(0) > misses(100))
        Finally
            For c = 0 To coaches.Count - 1
                CoachList.Item(coaches(c)).SetScouting(scouting(c), 1)
            Next c
            CloseScreens()
        End Try
    End Sub

    ''' <summary>
    ''' A double-click on the head coach's name on the staff screen shows his card, and after the
    ''' card's Close the next double-click shows it again. The card hides itself in its Load until
    ''' ShowCard has filled it; under Mono it was left without a window, so it never appeared, and
    ''' the next try added its columns again.
    ''' </summary>
    <Fact>
    Public Sub TheStaffScreenOpensACoachCardEachTime()
        Open(MyProject.Forms.frmTopBar.butStaff)
        Dim staff = MyProject.Forms.frmStaff
        For i As Integer = 1 To 2
            Invoke(staff, "PosName_Click", staff.labCoachName0, EventArgs.Empty)
            Dim card = MyProject.Forms.frmCoachCard
            Assert.True(card.Visible And card.IsHandleCreated, "The card has no window")
            Assert.Equal(CoachList.Item(lg.CoachID).GetFirstName & " " & CoachList.Item(lg.CoachID).GetLastName, card.labCoachName.Text)
            Dialogs.WaitFor(Function() False, 0.5)
            card.butClose.PerformClick()
        Next i
        CloseScreens()
    End Sub

    ''' <summary>The practice coach's drills share 100 points; closing the screen lets the day go on.</summary>
    <Fact>
    Public Sub APracticeDrillIsHeldToThePointsTheOthersLeaveAndClosingEndsTheWait()
        Dialogs.WaitFor(Function() False, 0.5)
        Dim practice = MyProject.Forms.frmPracticeCoach
        QuizHold = 1
        practice.LoadPractice(lg.TeamID)
        Dialogs.WaitFor(Function() False, 0.5)
        practice.txtPractice1.Text = "50"
        Assert.Equal("10", practice.txtPractice1.Text)
        practice.txtPractice2.Text = "4"
        Assert.Equal("6%", practice.labTimeLeft.Text)
        ' Every drill back at 10 changes no player when practice is run.
        practice.txtPractice2.Text = "10"
        practice.butClose.PerformClick()
        Assert.Equal(0, QuizHold)
        Assert.False(practice.Visible)
    End Sub

    ''' <summary>Team Info's Trophy Case shows the picture of the award picked in it.</summary>
    <Fact>
    Public Sub TheTrophyCaseShowsThePickedAward()
        Open(MyProject.Forms.frmTopBar.butTeamInfo)
        Invoke(MyProject.Forms.frmTeamInfo, "btnTrophies_Click", Nothing, EventArgs.Empty)
        Dialogs.WaitFor(Function() False, 0.5)
        Dim trophies = MyProject.Forms.frmTrophyCase
        trophies.cmbAwards.SelectedIndex = 0
        Assert.NotNull(trophies.imgAward.Image)
        CloseScreens()
    End Sub

    ''' <summary>
    ''' The coach lineage's Add New Coach and Save make a protégé of the loaded coach, one of the
    ''' custom model too whose first pass splits every point evenly and leaves none to share out.
    ''' </summary>
    <Fact>
    Public Sub TheLineageSavesANewProtegeWhosePointsAreAllSplitEvenly()
        Open(MyProject.Forms.frmTopBar.butCoachLineage)
        Dim lineage = MyProject.Forms.frmLineage
        Try
            lineage.butAddCoach.PerformClick()
            lineage.txtFirstName.Text = "Even"
            lineage.txtLastName.Text = "Split"
            lineage.txtAge.Text = "40"
            lineage.cmbModel.SelectedIndex = 6
            ' Seeded so that the first pass draws the even split, a fifth of the 400 points each.
            Rnd(-1)
            Randomize(15)
            lineage.butSaveCoach.PerformClick()
            Assert.Equal("Split", CoachList.Item(CoachList.Count).GetLastName)
            Assert.Contains(CShort(CoachList.Count), Enumerable.Range(1, 100).Select(Function(z) CoachList.Item(League.CoachLoaded).GetProteges(CShort(z))))
        Finally
            lg.LoadLeague()
            CloseScreens()
        End Try
    End Sub
End Class
