Imports System.IO
Imports System.Reflection
Imports EVBEMEX
Imports EVBEMEX.My

''' <summary>The commissioner's office: the league out to the editor's database and back.</summary>
<Collection("League")>
Public Class CommishOfficeTests
    Private ReadOnly lg As LeagueFixture

    Public Sub New(ByVal fixture As LeagueFixture)
        lg = fixture
    End Sub

    Private Shared Sub Click(ByVal sButton As String)
        Dim office = MyProject.Forms.frmCommishOffice
        office.GetType().GetMethod(sButton, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(office, New Object() {office, EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Export writes the league into a copy of editor.dat; a name changed there, as in the editor,
    ''' comes back into the league through Import.
    ''' </summary>
    <Fact>
    Public Sub ANameEditedInTheExportedDatabaseIsImported()
        Dim oPlayer = PlayerList.Item(1)
        Dim sName = oPlayer.GetLastName
        Using boxes As New Dialogs()
            Click("butExportDB_Click")
            Assert.StartsWith("Your export is complete", boxes.Texts.Single)
        End Using
        Dim sFile = Path.Combine(MyProject.Application.Info.DirectoryPath, "saves", League.GetSaveName, "DB", League.GetSaveName & "edit.mdb")
        Dim db = DAODBEngine_definst.OpenDatabase(sFile, True, False)
        Dim rs = db.OpenRecordset("SELECT * FROM Players WHERE PlayerID = " & oPlayer.PlayerID)
        Assert.Equal(sName, rs.Fields("LastName").Value)
        rs.Edit()
        rs.Fields("LastName").Value = "Edited"
        rs.Update()
        rs.Close()
        db.Close()

        Using boxes As New Dialogs()
            Click("butImportDB_Click")
            Assert.Equal({"League data imported!"}, boxes.Texts)
        End Using
        Assert.Equal("Edited", oPlayer.GetLastName)
        oPlayer.SetLastName(sName)
    End Sub

    ''' <summary>
    ''' In a multiplayer league (a test's own switch past the demo's refusal) Add New Coach is
    ''' enabled; Save Coach puts a human coach with the next ID into CoachList and writes his
    ''' coach file, with its conference preview table, into the league's folder and the saves folder.
    ''' </summary>
    <Fact>
    Public Sub ACoachAddedInAMultiplayerLeagueGetsTheNextIDAndHisFiles()
        Dim bMP = League.IsMPLeague
        Dim iCoaches = CoachList.Count, iCIDs = League.TotalCIDs
        Dim sSaves = Path.Combine(MyProject.Application.Info.DirectoryPath, "saves")
        Dim sFiles = {Path.Combine(sSaves, League.GetSaveName, "Lee Added.coa"), Path.Combine(sSaves, "Lee Added.coa")}
        IsDemo = False
        League.IsMPLeague = True
        Dim office = MyProject.Forms.frmCommishOffice
        Try
            office.Close()
            office = MyProject.Forms.frmCommishOffice
            office.Show()
            Dialogs.WaitFor(Function() False, 2)
            office.butAddCoach.PerformClick()
            Assert.True(office.fraAddCoach.Visible)
            office.txtFirstName.Text = "Lee"
            office.txtLastName.Text = "Added"
            office.butSaveCoach.PerformClick()

            Assert.False(office.fraAddCoach.Visible)
            Assert.Equal(iCoaches + 1, CoachList.Count)
            Dim oCoach = CoachList.Item(CStr(iCoaches + 1))
            Assert.Equal({"Lee", "Added"}, {oCoach.GetFirstName, oCoach.GetLastName})
            Assert.True(oCoach.IsHuman)
            Assert.Equal(0, CInt(oCoach.TeamID))
            Assert.Equal(iCIDs + 1, League.TotalCIDs)
            Assert.Equal(iCIDs + 1, oCoach.UniqueCID)
            For Each sFile In sFiles
                Dim db = DAODBEngine_definst.OpenDatabase(sFile, True, True)
                For Each sTable In {"Emails", "ScoutReport", "ConfPrev"}
                    db.OpenRecordset(sTable).Close()
                Next
                db.Close()
            Next
        Finally
            If CoachList.Count > iCoaches Then CoachList.Delete(CStr(iCoaches + 1))
            League.TotalCIDs = iCIDs
            For Each sFile In sFiles
                If File.Exists(sFile) Then File.Delete(sFile)
            Next
            League.IsMPLeague = bMP
            IsDemo = True
            office.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The commissioner (the top bar's "Commissioner's Office", no team of his own) opens a roster
    ''' (it failed in Load on team 0) and a right-click on a player opens his editor, whose Save
    ''' renames the player.
    ''' </summary>
    <Fact>
    Public Sub TheCommissionerRenamesAPlayerFromTheRoster()
        Dim bar = MyProject.Forms.frmTopBar
        ' The coach's office must have been drawn before the switch closes it.
        Dialogs.WaitFor(Function() False, 2)
        bar.cmbCoaches.SelectedValue = 0
        Try
            Assert.Equal(0, CInt(League.CoachLoaded))
            Dialogs.WaitFor(Function() False, 2)
            bar.butRoster.PerformClick()
            Dim roster = MyProject.Forms.frmRoster
            Dialogs.WaitFor(Function() False, 2)
            Dim rect = roster.GeneralGrid.GetCellDisplayRectangle(0, 0, False)
            Dim iPlayer = CShort(roster.GeneralGrid(8, 0).Value)
            Dim sName = PlayerList.Item(iPlayer).GetLastName
            roster.GetType().GetMethod("GeneralGrid_MouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(roster, New Object() {roster.GeneralGrid, New MouseEventArgs(MouseButtons.Right, 1, rect.X + 5, rect.Y + 5, 0)})
            Dim editor = MyProject.Forms.frmEditorCommish
            Assert.True(editor.Visible)
            Assert.Equal(sName, editor.txtLastName.Text)
            editor.txtLastName.Text = "Renamed"
            editor.butSave.PerformClick()
            Assert.Equal("Renamed", PlayerList.Item(iPlayer).GetLastName)
            PlayerList.Item(iPlayer).SetLastName(sName)
        Finally
            Dialogs.WaitFor(Function() False, 1)
            bar.cmbCoaches.SelectedValue = lg.CoachID
            ' The coach's office shown again is drawn before the next test may close it.
            Dialogs.WaitFor(Function() False, 2)
        End Try
        Assert.Equal(lg.TeamID, League.TeamLoaded)
    End Sub

    ''' <summary>
    ''' The commissioner's day 141, reached by Advance: the action button's scheduling opens his
    ''' screen on team 1's new schedule; its first game (locked or not) previews its own opponent,
    ''' and a candidate and Change Game, clicked where they stand, put the candidate into an open game.
    ''' Change Game pressed again, or after another team is chosen, changes no game.
    ''' </summary>
    <Fact>
    Public Sub TheCommissionersSchedulingSetsAGame()
        Dim bar = MyProject.Forms.frmTopBar
        Dialogs.WaitFor(Function() False, 2)
        bar.cmbCoaches.SelectedValue = 0
        Try
            ' A fault in the screen ends in the program's exit prompt, answered No.
            Using boxes As New Dialogs("No")
                lg.OpenScheduling()
                Dim sched = MyProject.Forms.frmCommishSched
                Invoke(sched, "OverOpponentGrid", sched, New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0))
                For Each row In {0, Enumerable.Range(0, sched.ScheduleGrid.RowCount).First(Function(r) CStr(sched.ScheduleGrid(5, r).Value) = "False")}
                    sched.ScheduleGrid.CurrentCell = sched.ScheduleGrid(0, row)
                    Invoke(sched, "ScheduleGrid_Click", sched.ScheduleGrid, EventArgs.Empty)
                    Assert.EndsWith(TeamList.Item(CShort(sched.ScheduleGrid(4, row).Value)).GetSchoolName, sched.labOpponent.Text)
                Next
                Dim open = sched.ScheduleGrid.CurrentRow.Index
                ScreenClick(sched.OpponentGrid)
                Dim team = CShort(sched.OpponentGrid(5, sched.OpponentGrid.CurrentRow.Index).Value)
                ScreenClick(sched.butChangeGame)
                Assert.Equal(team, CShort(sched.ScheduleGrid(4, open).Value))
                ' Pressed again with no candidate picked anew, it puts no team into a second game that day.
                Dim day = CShort(sched.ScheduleGrid(3, open).Value)
                ScreenClick(sched.butChangeGame)
                Dim teams = Enumerable.Range(1, ScheduleList(day).Count).SelectMany(Function(g) {ScheduleList(day).Item(g).Home, ScheduleList(day).Item(g).Visitor}).Where(Function(t) t > 0).ToList()
                Assert.Equal(teams.Count, teams.Distinct().Count())
                ' A candidate picked, then another team chosen: the emptied list leaves nothing to change.
                sched.ScheduleGrid.CurrentCell = sched.ScheduleGrid(0, open)
                Invoke(sched, "ScheduleGrid_Click", sched.ScheduleGrid, EventArgs.Empty)
                ScreenClick(sched.OpponentGrid)
                sched.cmbTeams.SelectedIndex = (sched.cmbTeams.SelectedIndex + 1) Mod sched.cmbTeams.Items.Count
                ScreenClick(sched.butChangeGame)
                Assert.Empty(boxes.Texts)
            End Using
        Finally
            Dialogs.WaitFor(Function() False, 1)
            bar.cmbCoaches.SelectedValue = lg.CoachID
            lg.LoadLeague()
        End Try
    End Sub

    ''' <summary>
    ''' In the commissioner's inbox a flagged e-mail of a type with no choices, opened after a
    ''' board petition, shows no action buttons (the petition's Facilities, Budget and Time stayed
    ''' on and would run the board from it).
    ''' </summary>
    <Fact>
    Public Sub AFlaggedCommissionerEmailWithoutChoicesShowsNoActionButtons()
        Dim sFile = Path.Combine(MyProject.Application.Info.DirectoryPath, "saves", "commish.coa")
        For Each sType In {"petitionboard", "reportsrun"}
            LeagueFixture.MailFlagged(sFile, 0, 0, "Commish test " & sType, sType, sType)
        Next

        Dim bar = MyProject.Forms.frmTopBar
        Dialogs.WaitFor(Function() False, 2)
        bar.cmbCoaches.SelectedValue = 0
        Try
            Dim office = MyProject.Forms.frmCommishOffice
            If Not office.Visible Then office.Show()
            Dialogs.WaitFor(Function() False, 2)
            office.butInbox.PerformClick()
            For Each sType In {"petitionboard", "reportsrun"}
                OpenEmail(office, office.EmailGrid, "Commish test " & sType)
                Assert.Equal(sType, office.txtEmail.Text)
            Next
            Assert.Equal({False, False, False}, {office.butAction1.Enabled, office.butAction2.Enabled, office.butAction3.Enabled})
            Assert.NotEqual("Facilities", office.butAction1.Text)
        Finally
            LeagueFixture.DeleteMail(sFile, "Commish test petitionboard", "Commish test reportsrun")
            Dialogs.WaitFor(Function() False, 1)
            bar.cmbCoaches.SelectedValue = lg.CoachID
            Dialogs.WaitFor(Function() False, 2)
        End Try
    End Sub
End Class
