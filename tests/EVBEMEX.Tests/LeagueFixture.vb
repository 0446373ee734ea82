Imports System.IO
Imports System.Reflection
Imports EVBEMEX
Imports EVBEMEX.My

''' <summary>
''' One league for the tests of the in-league jobs, made once per test run through the program's
''' own wizard, as a player makes it: Demo, Create New League, the league page (save name
''' <see cref="Abbreviation"/>, roster source default.dat), the teams page, a human coach "Pat
''' Tester", the first job offer accepted, Finish. The league is then read back from its file as
''' the main menu's Load League does (CleanStructures, LoadGameBinary), and frmLoadLeague's
''' Continue loads the coach: the in-league top bar shows.
'''
''' Use: put <c>&lt;Collection("League")&gt;</c> on the test class and take a LeagueFixture in its
''' constructor. Abbreviation: the league's save name (saves/Abbreviation.cbb and folder);
''' CoachID: the human coach (CoachList.Item(CoachID)); TeamID: his team (TeamList.Item(TeamID)).
''' </summary>
Public Class LeagueFixture
    Public Const Abbreviation As String = "TST"
    Public ReadOnly Property CoachID As Short
    Public ReadOnly Property TeamID As Short

    Public Sub New()
        Dim sSaves = Path.Combine(MyProject.Application.Info.DirectoryPath, "saves")
        ' A league left by an earlier run would hold the save name.
        If File.Exists(Path.Combine(sSaves, Abbreviation & ".cbb")) Then File.Delete(Path.Combine(sSaves, Abbreviation & ".cbb"))
        If Directory.Exists(Path.Combine(sSaves, Abbreviation)) Then Directory.Delete(Path.Combine(sSaves, Abbreviation), True)

        ' An exception in a handler that the message loop runs is a failure of the fixture.
        Dim errors As New List(Of Exception)
        Dim onError As Threading.ThreadExceptionEventHandler = Sub(sender, e) errors.Add(e.Exception)
        AddHandler System.Windows.Forms.Application.ThreadException, onError
        Try
            MakeLeague(sSaves)
            Dialogs.WaitFor(Function() errors.Count > 0, 1)
        Finally
            RemoveHandler System.Windows.Forms.Application.ThreadException, onError
        End Try
        If errors.Count > 0 Then Throw New InvalidOperationException("The program failed while making the league", errors(0))
    End Sub

    Private Sub MakeLeague(ByVal sSaves As String)
        MyProject.Forms.frmBackground.Show()
        Dim splash = MyProject.Forms.frmSplash
        splash.Show()
        Using boxes As New Dialogs()
            Assert.True(Dialogs.WaitFor(Function() splash.fraLicense.Visible, 15))
        End Using
        splash.butDemo.PerformClick()

        Dim menu = MyProject.Forms.frmMainMenu
        OpenCreateNew(menu)
        With MyProject.Forms.frmCreate
            .txtSaveName.Text = Abbreviation
            .txtAssnName.Text = "Test Association"
            .butNext.PerformClick()
        End With
        MyProject.Forms.frmCreate2.butNext.PerformClick()
        With MyProject.Forms.frmCreate3
            .txtFirstName.Text = "Pat"
            .txtLastName.Text = "Tester"
            .butSaveCoach.PerformClick()
            .butNext.PerformClick()
        End With
        With MyProject.Forms.frmCreate4
            Using boxes As New Dialogs()
                .butAcceptJob.PerformClick()
            End Using
            .butNext.PerformClick()
        End With

        For i As Short = 1 To CoachList.Count
            If CoachList.Item(i).IsHuman Then _CoachID = CoachList.Item(i).CoachID : _TeamID = CoachList.Item(i).TeamID
        Next i

        CleanStructures()
        LoadGameBinary(Path.Combine(sSaves, Abbreviation & ".cbb"))
        With MyProject.Forms.frmLoadLeague
            .cmbCoaches.SelectedValue = CoachID
            ' Mono must have drawn the form before its Continue closes it: a form closed before its
            ' first paint keeps receiving messages.
            Dialogs.WaitFor(Function() False, 2)
            .butContinue.PerformClick()
        End With
    End Sub

    ''' <summary>The main menu's Create New League runs on the button's MouseUp.</summary>
    Public Shared Sub OpenCreateNew(ByVal menu As frmMainMenu)
        GetType(frmMainMenu).GetMethod("butCreateNew_MouseUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(menu, New Object() {menu.butCreateNew, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
    End Sub

    ''' <summary>The main menu's Load League after its file dialog, then the fixture coach's login.</summary>
    Public Sub LoadLeague()
        CleanStructures()
        LoadGameBinary(Path.Combine(MyProject.Application.Info.DirectoryPath, "saves", Abbreviation & ".cbb"))
        MyProject.Forms.frmPowerBar.Show()
        With MyProject.Forms.frmLoadLeague
            .Show()
            Dialogs.WaitFor(Function() False, 0.5)
            .cmbCoaches.SelectedValue = CoachID
            .butContinue.PerformClick()
        End With
    End Sub

    ''' <summary>Day 141's scheduling: Advance from day 134 on the top bar, then its action button.</summary>
    Public Sub OpenScheduling()
        League.GameDate = 134
        ShowDate()
        MyProject.Forms.frmTopBar.butAdvance.PerformClick()
        Assert.Equal("scheduling", MyProject.Forms.frmTopBar.butAction.Text)
        MyProject.Forms.frmTopBar.butAction.PerformClick()
        Dialogs.WaitFor(Function() False, 1)
    End Sub

    ''' <summary>Mails a coach's file (.coa) an e-mail dated today that owes an action.</summary>
    Public Shared Sub MailFlagged(ByVal sFile As String, ByVal iCoachID As Short, ByVal iTeamID As Short, ByVal sSubject As String, ByVal sMessage As String, ByVal sType As String)
        Dim db = DAODBEngine_definst.OpenDatabase(sFile, True, False)
        Dim rs = db.OpenRecordset("Emails")
        rs.AddNew()
        rs.Fields("From").Value = "Athletic Director"
        rs.Fields("Subject").Value = sSubject
        rs.Fields("Message").Value = sMessage
        rs.Fields("Day").Value = League.GameDate
        rs.Fields("CoachID").Value = iCoachID
        rs.Fields("ActionNeeded").Value = 1
        rs.Fields("ActionTaken").Value = 0
        rs.Fields("Read").Value = 0
        rs.Fields("Player").Value = 0
        rs.Fields("TeamID").Value = iTeamID
        rs.Fields("Type").Value = sType
        rs.Update()
        rs.Close()
        db.Close()
    End Sub

    ''' <summary>Deletes from a coach's file (.coa) the e-mails with these subjects.</summary>
    Public Shared Sub DeleteMail(ByVal sFile As String, ByVal ParamArray subjects() As String)
        Dim db = DAODBEngine_definst.OpenDatabase(sFile, True, False)
        Dim rs = db.OpenRecordset("Emails")
        Do Until rs.EOF
            If subjects.Contains(CStr(rs.Fields("Subject").Value)) Then rs.Delete()
            rs.MoveNext()
        Loop
        rs.Close()
        db.Close()
    End Sub

    ''' <summary>
    ''' Runs a test on a copy of the league saved as EOS (a test that autosaves or rolls the season
    ''' over leaves the fixture's save as it was), then loads the fixture's league again as the main
    ''' menu's Load League opens it, and deletes the copy.
    ''' </summary>
    Public Sub OnACopy(ByVal test As Action)
        Dim sSaves = Path.Combine(MyProject.Application.Info.DirectoryPath, "saves")
        League.SetSaveName("EOS")
        StoreBinary(Path.Combine(sSaves, "EOS.cbb"))
        Try
            test()
        Finally
            LoadLeague()
            File.Delete(Path.Combine(sSaves, "EOS.cbb"))
            Directory.Delete(Path.Combine(sSaves, "EOS"), True)
            If Directory.Exists(Path.Combine(sSaves, "backups", "EOS")) Then Directory.Delete(Path.Combine(sSaves, "backups", "EOS"), True)
        End Try
    End Sub
End Class

<CollectionDefinition("League")>
Public Class LeagueCollection
    Implements ICollectionFixture(Of LeagueFixture)
End Class
