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
End Class
