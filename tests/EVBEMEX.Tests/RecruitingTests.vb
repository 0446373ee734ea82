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

    Private Shared Sub Invoke(ByVal o As Object, ByVal name As String, ByVal ParamArray args() As Object)
        o.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(o, args)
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
End Class
