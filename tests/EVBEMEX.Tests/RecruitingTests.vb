Imports System.Reflection
Imports EVBEMEX
Imports EVBEMEX.My

''' <summary>The recruiting screen and a recruit's card, from the top bar's Recruit button.</summary>
<Collection("League")>
Public Class RecruitingTests
    Private ReadOnly league_ As LeagueFixture

    Public Sub New(ByVal fixture As LeagueFixture)
        league_ = fixture
    End Sub

    <Fact>
    Public Sub ACardOpenedFromTheListTakesAWatchAndATape()
        Invoke(MyProject.Forms.frmTopBar, "butRecruit_Click", MyProject.Forms.frmTopBar.butRecruit, EventArgs.Empty)
        Dim rec = MyProject.Forms.frmRecruiting
        Invoke(rec, "imgFlag_Click", rec.Controls.Find("butRegion6", True)(0), EventArgs.Empty)
        rec.chkWatching.Checked = False
        Assert.Equal(RecruitList.Count, rec.RecruitGrid.RowCount)

        ' A second press on the same pixel of a row opens the card.
        Dim cell = rec.RecruitGrid.GetCellDisplayRectangle(1, 0, False)
        Dim press As New MouseEventArgs(MouseButtons.Left, 1, cell.X + 5, cell.Y + 5, 0)
        Invoke(rec, "RecruitGrid_MouseDown", rec.RecruitGrid, press)
        Invoke(rec, "RecruitGrid_MouseDown", rec.RecruitGrid, press)
        Dim card = MyProject.Forms.frmRecruitCard
        Dim pid = CShort(card.txtPID.Text)
        Assert.Equal(CShort(rec.RecruitGrid.Item(32, 0).Value), pid)

        Dim team = TeamList.Item(league_.TeamID)
        Dim budget = team.CurrentBudget
        card.butAddWatch.PerformClick()
        Assert.Equal(pid, team.GetWatchList(1))
        card.butGameTape.PerformClick()
        Assert.Equal(pid, team.GetGameTapes(1))
        Assert.Equal(budget - 20, team.CurrentBudget)
        ' With no scholarship free before summer travel counts them, none can be offered.
        Assert.Equal(0, team.ScholarshipsAvail)
        Assert.False(card.butOfferScholarship.Visible)
    End Sub

    ''' <summary>The screen's C and W keys put the recruit picked in the grid on the call and watch lists.</summary>
    <Fact>
    Public Sub TheKeysPutThePickedRecruitOnTheCallAndWatchLists()
        Invoke(MyProject.Forms.frmTopBar, "butRecruit_Click", MyProject.Forms.frmTopBar.butRecruit, EventArgs.Empty)
        Dim rec = MyProject.Forms.frmRecruiting
        Invoke(rec, "imgFlag_Click", rec.Controls.Find("butRegion6", True)(0), EventArgs.Empty)
        rec.chkWatching.Checked = False
        Dim team = TeamList.Item(league_.TeamID)
        Dim slot = Function(pid As Short, list As Func(Of Short, Short)) CShort(Enumerable.Range(1, 50).FirstOrDefault(Function(i) list(CShort(i)) = pid))
        Dim row = 0
        Do While slot(CShort(rec.RecruitGrid.Item(32, row).Value), AddressOf team.GetCallList) > 0 Or slot(CShort(rec.RecruitGrid.Item(32, row).Value), AddressOf team.GetWatchList) > 0
            row += 1
        Loop
        Dim picked = CShort(rec.RecruitGrid.Item(32, row).Value)

        Invoke(rec, "RecruitGrid_CellEnter", rec.RecruitGrid, New DataGridViewCellEventArgs(1, row))
        Invoke(rec, "frmRecruiting_KeyDown", rec, New KeyEventArgs(Keys.C))
        Invoke(rec, "frmRecruiting_KeyDown", rec, New KeyEventArgs(Keys.W))
        Dim onCall = slot(picked, AddressOf team.GetCallList), onWatch = slot(picked, AddressOf team.GetWatchList)
        If onCall > 0 Then team.SetCallList(0, onCall)
        If onWatch > 0 Then team.SetWatchList(0, onWatch)
        Assert.True(onCall > 0 And onWatch > 0)
    End Sub

    ''' <summary>
    ''' A recruiting week from the top bar's Advance on day 127 (the off-season recruiting period):
    ''' a school in the recruit's top ten that scouts him live gains one point of interest, and an
    ''' offering school with interest of 140 or more always gets his verbal, which tears up the
    ''' other schools' offers and gives each its scholarship back. A human recruiting coach is asked
    ''' what to scout first.
    ''' </summary>
    <Fact>
    Public Sub ARecruitingWeekGivesTheVerbalToTheFavouriteAndTearsUpTheOtherOffers()
        Dim human = TeamList.Item(league_.TeamID)
        Dim cpu As Short = 1
        Do While TeamList.Item(cpu).HumanOwned : cpu += 1 : Loop
        Dim r As Short = 1
        Do Until RecruitList.Item(r).Qualified And Not RecruitList.Item(r).Verbal And Not RecruitList.Item(r).Signed And RecruitList.Item(r).Year = 0 And
                Not Enumerable.Range(1, 50).Any(Function(y) human.GetCallList(y) = r)
            r += 1
        Loop
        Dim oldDate = League.GameDate, oldAvail = human.ScholarshipsAvail
        With RecruitList.Item(r)
            For t As Short = 1 To TeamList.Count
                .Interest(t) = 0
            Next
            .Interest(cpu) = 200 : .ScholarshipOffer(cpu) = True
            .Interest(league_.TeamID) = 50 : .ScholarshipOffer(league_.TeamID) = True
            .SetPlayerTop(cpu, 1) : .SetPlayerTop(league_.TeamID, 2)
        End With
        human.SetScoutLive(r, 1)
        ' A human recruiting coach (a multiplayer assistant, with a coach file of his own) is asked
        ' in the week what to scout in the recruit he sees live; the week waits for his answer.
        Dim scout = CoachList.Item(human.GetCoachID(human.GetAssignedCoach(1)))
        Dim coachFile = Function(c As clsCoach) IO.Path.Combine(MyProject.Application.Info.DirectoryPath, "saves", c.GetFirstName & " " & c.GetLastName & ".coa")
        IO.File.Copy(coachFile(CoachList.Item(league_.CoachID)), coachFile(scout), True)
        scout.IsHuman = True
        Dim asked = False, ticks = 0

        League.GameDate = 127
        ShowDate()
        Try
            Assert.True(MyProject.Forms.frmTopBar.butAdvance.Enabled)
            Using boxes As New Dialogs(), answer As New Timer With {.Interval = 500}
                AddHandler answer.Tick, Sub()
                                            ticks += 1
                                            If MyProject.Forms.frmScoutRecruit.Visible And MyProject.Forms.frmScoutRecruit.IsHandleCreated Then
                                                asked = True
                                                MyProject.Forms.frmScoutRecruit.butSubmit.PerformClick()
                                            ElseIf ticks > 40 Then
                                                QuizHold = 0
                                            End If
                                        End Sub
                answer.Start()
                MyProject.Forms.frmTopBar.butAdvance.PerformClick()
            End Using
            Assert.True(asked, "The scouting pop-up never showed")
            Assert.Equal(134, CInt(League.GameDate))
            With RecruitList.Item(r)
                Assert.Equal(51, CInt(.Interest(league_.TeamID)))
                Assert.True(.Verbal)
                Assert.Equal(cpu, .CommittedTeam)
                Assert.Equal(cpu, .GetPlayerTop(1))
                Assert.False(.ScholarshipOffer(league_.TeamID))
            End With
            Assert.Equal(oldAvail + 1, CInt(human.ScholarshipsAvail))
        Finally
            scout.IsHuman = False
            IO.File.Delete(coachFile(scout))
            human.ScholarshipsAvail = oldAvail
            League.GameDate = oldDate
            ShowDate()
        End Try
    End Sub

    ''' <summary>
    ''' The summer from the top bar: the reports on May 1 send recruits to the camps, Summer Travel
    ''' sends the coach's staff to the first national camp, and on July 4 the camp runs: each of the
    ''' four coaches earns two scouting points for every recruit there.
    ''' </summary>
    <Fact>
    Public Sub TheStaffSentToANationalCampScoutsEveryRecruitThere()
        Dim tb = MyProject.Forms.frmTopBar
        Dim team = TeamList.Item(league_.TeamID)
        Dim oldDate = League.GameDate, oldAvail = team.ScholarshipsAvail, oldBudget = team.CurrentBudget
        League.GameDate = 1
        ShowDate()
        Try
            Using boxes As New Dialogs()
                tb.butAdvance.PerformClick()
                Assert.Equal("summer travel", tb.butAction.Text)
                tb.butAction.PerformClick()
                With MyProject.Forms.frmSummerTravel
                    Dialogs.WaitFor(Function() False, 1)
                    .chkCamp1.Checked = True
                    .butTravel.PerformClick()
                End With
                tb.butAdvance.PerformClick()
                Assert.Equal(65, CInt(League.GameDate))

                Dim attendees = Enumerable.Range(1, RecruitList.Count).Count(Function(i) RecruitList.Item(i).CampAttend = 1)
                Dim points = Enumerable.Range(1, 4).Select(Function(c) CoachList.Item(team.GetCoachID(c)).ScoutPoints).ToList()
                tb.butAdvance.PerformClick()
                Assert.Equal(68, CInt(League.GameDate))
                For c As Short = 1 To 4
                    Assert.Equal(points(c - 1) + 2 * attendees, CoachList.Item(team.GetCoachID(c)).ScoutPoints)
                Next
            End Using
        Finally
            team.SetCampVisit(False, 1)
            team.ScholarshipsAvail = oldAvail
            team.CurrentBudget = oldBudget
            League.GameDate = oldDate
            ShowDate()
        End Try
    End Sub

    ''' <summary>A five-star recruit's popularity is rolled in the top band, as a four-star one's is.</summary>
    <Fact>
    Public Sub AFiveStarRecruitIsAsPopularAsTheFourStars()
        Dim m = GetType(clsRecruit).Assembly.GetType("EVBEMEX.modCreateRecruits")
        m.GetField("RecruitStars", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, "5star")
        Dim recruit As New clsRecruit With {.Position = 1}
        m.GetMethod("CreateRecruit1", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, {recruit})
        Assert.InRange(recruit.Popularity, 70S, 94S)
    End Sub

    ''' <summary>
    ''' A right press on a recruit's row opens the recruit editor on that recruit, and its Continue
    ''' keeps the new name.
    ''' </summary>
    <Fact>
    Public Sub ARightPressOnARowEditsThatRecruit()
        Invoke(MyProject.Forms.frmTopBar, "butRecruit_Click", MyProject.Forms.frmTopBar.butRecruit, EventArgs.Empty)
        Dim rec = MyProject.Forms.frmRecruiting
        Invoke(rec, "imgFlag_Click", rec.Controls.Find("butRegion1", True)(0), EventArgs.Empty)
        rec.chkWatching.Checked = False
        Dim pid = CShort(rec.RecruitGrid.Item(32, 0).Value)
        Dim name = RecruitList.Item(pid).GetFirstName

        Dim cell = rec.RecruitGrid.GetCellDisplayRectangle(1, 0, False)
        Invoke(rec, "RecruitGrid_MouseDown", rec.RecruitGrid, New MouseEventArgs(MouseButtons.Right, 1, cell.X + 3, cell.Y + 3, 0))
        With MyProject.Forms.frmEditorRecruit
            Assert.Equal(name, .txtFirstName.Text)
            .txtFirstName.Text = "Edited"
            .butOK.PerformClick()
        End With
        Assert.Equal("Edited", RecruitList.Item(pid).GetFirstName)
        RecruitList.Item(pid).SetFirstName(name)
    End Sub
End Class
