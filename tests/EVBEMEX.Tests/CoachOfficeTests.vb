Imports System.IO
Imports System.Drawing
Imports System.Reflection
Imports EVBEMEX
Imports EVBEMEX.My

''' <summary>The coach's office from the top bar's Office button: the e-mail of the coach's file.</summary>
<Collection("League")>
Public Class CoachOfficeTests
    Private ReadOnly lg As LeagueFixture

    Public Sub New(ByVal fixture As LeagueFixture)
        lg = fixture
    End Sub

    Private ReadOnly Property CoachFile As String
        Get
            Return Path.Combine(MyProject.Application.Info.DirectoryPath, "saves", CoachList.Item(lg.CoachID).GetFirstName & " " & CoachList.Item(lg.CoachID).GetLastName & ".coa")
        End Get
    End Property

    ''' <summary>The e-mail's row in the coach's file, or Nothing once it is deleted.</summary>
    Private Function Email(ByVal sField As String) As Object
        Dim db = DAODBEngine_definst.OpenDatabase(CoachFile, True, True)
        Dim rs = db.OpenRecordset("SELECT * FROM Emails WHERE Subject = 'Office test'")
        Email = If(rs.EOF, Nothing, rs.Fields(sField).Value)
        rs.Close()
        db.Close()
    End Function

    ''' <summary>
    ''' A lineage option mailed today owes an action: Delete refuses it with the program's message,
    ''' its Continue marks the action taken in the coach's file, and then Delete removes it.
    ''' </summary>
    <Fact>
    Public Sub AnEmailOwingAnActionIsKeptUntilItsActionIsTaken()
        LeagueFixture.MailFlagged(CoachFile, lg.CoachID, lg.TeamID, "Office test", "Retire or continue?", "lineageoption")

        MyProject.Forms.frmTopBar.butOffice.PerformClick()
        Dim office = MyProject.Forms.frmCoachOffice
        Dialogs.WaitFor(Function() False, 1)
        office.butEmail.PerformClick()
        OpenEmail(office, office.EmailGrid, "Office test")
        Assert.Equal("Retire or continue?", office.txtEmail.Text)
        Assert.Equal("Continue", office.butAction3.Text)

        Using boxes As New Dialogs()
            office.butDelete.PerformClick()
            Assert.Equal({"You cannot delete this email until you perform an action!"}, boxes.Texts)
        End Using
        Assert.Equal(0, CInt(Email("ActionTaken")))

        office.butAction3.PerformClick()
        Assert.Equal(1, CInt(Email("ActionTaken")))
        Dim row = office.EmailGrid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value) = "Office test")
        Assert.Equal(" ", row.Cells(3).Value)
        Assert.False(office.butAction3.Enabled)

        office.butDelete.PerformClick()
        Assert.Null(Email("ID"))
        office.Close()
    End Sub

    ''' <summary>
    ''' The awards tab lists the freshman awards in the grid's right pair of columns, beside the
    ''' player awards, so a double-click on the right half reads a card ID there (it read an empty
    ''' cell and threw).
    ''' </summary>
    <Fact>
    Public Sub TheFreshmanAwardsStandBesideThePlayerAwards()
        MyProject.Forms.frmTopBar.butOffice.PerformClick()
        Dim office = MyProject.Forms.frmCoachOffice
        Dialogs.WaitFor(Function() False, 1)
        office.butNews.PerformClick()
        Invoke(office, "imgAwardsTabOff_Click", office.imgAwardsTabOff, EventArgs.Empty)
        Assert.EndsWith("Player Of The Week Award Winners", CStr(office.AwardsGrid(0, 0).Value))
        Assert.EndsWith("Freshman Of The Week Award Winners", CStr(office.AwardsGrid(2, 0).Value))
        For Each row As DataGridViewRow In office.AwardsGrid.Rows
            Invoke(office, "AwardsGrid_CellDoubleClick", office.AwardsGrid, New DataGridViewCellEventArgs(2, row.Index))
        Next
        office.Close()
    End Sub

    ''' <summary>
    ''' The magazine's metrics (from day 176) open on the team's conference, a row for each of its
    ''' teams. One game of 70 points on 60 shots (25 made, 6 of them threes), 10 offensive
    ''' rebounds, 12 turnovers and 20 free throws, against as many, is 71.5 possessions: 97.9
    ''' points per 100 and an effective 46.7% (a three counts one and a half).
    ''' </summary>
    <Fact>
    Public Sub TheMetricsShowTheConferencesTeamsPer100Possessions()
        lg.OnACopy(Sub()
                       With TeamStatsList.Item(lg.TeamID)
                           .TeamG = 1 : .TeamPoints = 70 : .TeamFGA = 60 : .TeamFGM = 25 : .TeamFG3PM = 6
                           .TeamOffRebounds = 10 : .TeamTurnovers = 12 : .TeamFTA = 20
                           .OpponentFGA = 60 : .OpponentOffRebounds = 10 : .OpponentTurnovers = 12 : .OpponentFTA = 20
                       End With
                       League.GameDate = 176
                       MyProject.Forms.frmTopBar.butOffice.PerformClick()
                       Dim office = MyProject.Forms.frmCoachOffice
                       Dialogs.WaitFor(Function() False, 1)
                       Invoke(office, "MagazineSection_Click", office.imgMag6, EventArgs.Empty)
                       Dim grid = MyProject.Forms.frmMetrics.MetricsGrid
                       Assert.Equal(CInt(ConferenceList.Item(TeamList.Item(lg.TeamID).ConferenceID).NumTeams), grid.RowCount)
                       Dim row = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = TeamList.Item(lg.TeamID).GetSchoolName)
                       Assert.Equal({"71.5", "97.9", "46.7"}, {CStr(row.Cells(2).Value), CStr(row.Cells(3).Value), CStr(row.Cells(4).Value)})
                       Dialogs.WaitFor(Function() False, 1)
                       MyProject.Forms.frmMetrics.Close()
                   End Sub)
    End Sub

    ''' <summary>
    ''' From another screen, the first press of Office shows the office in front (it stayed behind
    ''' the main menu until a second press): the screen shows its left bar.
    ''' </summary>
    <Fact>
    Public Sub TheOfficeComesInFrontOnTheFirstPressFromAnotherScreen()
        MyProject.Forms.frmTopBar.butOffice.PerformClick()
        MyProject.Forms.frmTopBar.butStaff.PerformClick()
        Dialogs.WaitFor(Function() False, 1)
        MyProject.Forms.frmTopBar.butOffice.PerformClick()
        Dialogs.WaitFor(Function() False, 1)
        Dim bar = MyProject.Forms.frmCoachOffice.picLeftBar
        Assert.Equal(bar.BackColor.ToArgb(), ScreenColor(bar.PointToScreen(New Point(2, 2))))
    End Sub

    ''' <summary>
    ''' The new-mail pop-up shows in the corner where its Load puts it, fades and closes by itself;
    ''' over the day schedule its link opens the e-mail in the office and closes it.
    ''' </summary>
    <Fact>
    Public Sub TheNewMailPopupGoesByItselfOrWhenItsLinkIsClicked()
        MyProject.Forms.frmTopBar.butOffice.PerformClick()
        MyProject.Forms.frmTopBar.butPlaySim.PerformClick()
        PlayNonLoopSound(True, EMAIL_SOUND)
        Dim popup = MyProject.Forms.frmEmailPopup
        Dialogs.WaitFor(Function() False, 0.5)
        Assert.Equal(New Point(MyProject.Forms.frmBackground.Width - 250, MyProject.Forms.frmBackground.Height - 150), popup.Location)
        Assert.Equal(popup.BackColor.ToArgb(), ScreenColor(popup.Parent.PointToScreen(popup.Location + New Size(2, 2))))
        Assert.True(Dialogs.WaitFor(Function() popup.IsDisposed, 8))

        PlayNonLoopSound(True, EMAIL_SOUND)
        popup = MyProject.Forms.frmEmailPopup
        Dialogs.WaitFor(Function() False, 0.5)
        ScreenClick(popup.labLink)
        Assert.True(Dialogs.WaitFor(Function() popup.IsDisposed, 1))
        Assert.True(MyProject.Forms.frmCoachOffice.Visible)
        Assert.False(MyProject.Forms.frmDaySchedule.Visible)
        MyProject.Forms.frmCoachOffice.Close()
    End Sub

    ''' <summary>
    ''' The summer from the coach's office, pressing only the top bar's Advance as the game asks:
    ''' from May 1 each press reaches the next step (reports, summer travel, the camps and the
    ''' recruiting days between them, days 70 to 86) and returns within seconds. A press on the top
    ''' bar makes it the active screen, which docks the office under it at Top 0 (the office then
    ''' moved itself down again for ever); day 84 had no step. Day 64 autosaves, so the walk runs on
    ''' a copy of the league.
    ''' </summary>
    <Fact>
    Public Sub AdvanceWalksTheSummerCampsFromTheOffice()
        Dim tb = MyProject.Forms.frmTopBar
        lg.OnACopy(Sub()
                       League.GameDate = 1
                       ShowDate()
                       tb.butOffice.PerformClick()
                       Dim dates As New List(Of Integer)
                       Using boxes As New Dialogs()
                           Do While League.GameDate <= 86
                               Assert.True(tb.butAdvance.Enabled, "Advance is off on day " & League.GameDate)
                               Returns(Sub()
                                           tb.Activate()
                                           tb.butAdvance.PerformClick()
                                       End Sub)
                               dates.Add(League.GameDate)
                           Loop
                       End Using
                       Assert.Equal({56, 57, 65, 68, 70, 72, 75, 77, 78, 86, 89}, dates)
                   End Sub)
    End Sub

    ''' <summary>
    ''' Day 141's scheduling from the top bar's action button, reached by Advance: the screen opens
    ''' on the new schedule (its first game may be a locked tournament game), Change Game puts a
    ''' candidate into an open non-conference game, pressed again it changes no game, a locked
    ''' game offers no candidate, and the screen left with a candidate picked closes quietly.
    ''' </summary>
    <Fact>
    Public Sub SchedulingSetsANonConferenceGameAndRefusesALockedOne()
        Try
            ' A fault in the screen ends in the program's exit prompt, answered No.
            Using boxes As New Dialogs("No")
                lg.OpenScheduling()
                Dim sched = MyProject.Forms.frmSetupSchedule
                Invoke(sched, "frmSetupSchedule_MouseMove", sched, New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0))
                Dim rows = Enumerable.Range(0, sched.ScheduleGrid.RowCount)
                Dim open = rows.First(Function(r) CStr(sched.ScheduleGrid(5, r).Value) = "False")
                sched.ScheduleGrid.CurrentCell = sched.ScheduleGrid(0, open)
                sched.OpponentGrid.CurrentCell = sched.OpponentGrid(0, 1)
                Dim team = CShort(sched.OpponentGrid(5, 1).Value)
                sched.butChangeGame.PerformClick()
                Assert.Equal(team, CShort(sched.ScheduleGrid(4, open).Value))
                ' Pressed again with no candidate picked anew, it puts no team into a second game that day.
                Dim day = CShort(sched.ScheduleGrid(3, open).Value)
                sched.butChangeGame.PerformClick()
                Dim teams = Enumerable.Range(1, ScheduleList(day).Count).SelectMany(Function(g) {ScheduleList(day).Item(g).Home, ScheduleList(day).Item(g).Visitor}).Where(Function(t) t > 0).ToList()
                Assert.Equal(teams.Count, teams.Distinct().Count())

                sched.ScheduleGrid.CurrentCell = sched.ScheduleGrid(0, rows.First(Function(r) CStr(sched.ScheduleGrid(5, r).Value) = "True"))
                Assert.Equal(0, sched.OpponentGrid.RowCount)
                Assert.False(sched.butChangeGame.Enabled)
                ' Left for the commissioner's office with a candidate picked, the screen closes quietly.
                sched.ScheduleGrid.CurrentCell = sched.ScheduleGrid(0, open)
                sched.OpponentGrid.CurrentCell = sched.OpponentGrid(0, 1)
                MyProject.Forms.frmTopBar.cmbCoaches.SelectedValue = 0
                Dialogs.WaitFor(Function() False, 1)
                Assert.Empty(boxes.Texts)
            End Using
        Finally
            MyProject.Forms.frmTopBar.cmbCoaches.SelectedValue = lg.CoachID
            lg.LoadLeague()
        End Try
    End Sub

    ''' <summary>
    ''' Runs a step of the program and fails if it has not returned within 30 seconds; the office,
    ''' whose docking kept the step busy, is then undocked so that the step can end.
    ''' </summary>
    Private Shared Sub Returns(ByVal stepOf As Action)
        Dim late As Boolean = False
        Using limit As New Timer With {.Interval = 30000}
            AddHandler limit.Tick, Sub()
                                       limit.Stop()
                                       late = True
                                       MyProject.Forms.frmCoachOffice.Dock = DockStyle.None
                                   End Sub
            limit.Start()
            stepOf()
        End Using
        Assert.False(late, "The step did not return within 30 seconds")
    End Sub

    ''' <summary>
    ''' A flagged e-mail of a type with no choices, opened after a board petition, shows no action
    ''' buttons (the petition's Facilities, Budget and Time stayed on and would act on it).
    ''' </summary>
    <Fact>
    Public Sub AFlaggedEmailWithoutChoicesShowsNoActionButtons()
        For Each sType In {"petitionboard", "matchoffer"}
            LeagueFixture.MailFlagged(CoachFile, lg.CoachID, lg.TeamID, "Office test " & sType, sType, sType)
        Next

        Try
            MyProject.Forms.frmTopBar.butOffice.PerformClick()
            Dim office = MyProject.Forms.frmCoachOffice
            Dialogs.WaitFor(Function() False, 1)
            office.butEmail.PerformClick()
            For Each sType In {"petitionboard", "matchoffer"}
                OpenEmail(office, office.EmailGrid, "Office test " & sType)
                Assert.Equal(sType, office.txtEmail.Text)
            Next
            Assert.Equal({False, False, False}, {office.butAction1.Enabled, office.butAction2.Enabled, office.butAction3.Enabled})
            Assert.NotEqual("Facilities", office.butAction1.Text)
            office.Close()
        Finally
            LeagueFixture.DeleteMail(CoachFile, "Office test petitionboard", "Office test matchoffer")
        End Try
    End Sub

End Class
