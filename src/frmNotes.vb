Public Class frmNotes

    'Declare local variables
    Dim m_db As DAO.Database
    Dim m_rs As DAO.Recordset
    Dim strDataFile As String

    ''' <summary>
    ''' Fills the notes box from the loaded coach's save file. The form stays hidden while loading,
    ''' and with no coach loaded (CoachLoaded 0 or less) the box keeps its designer text.
    ''' </summary>
    Public Sub ShowNotes()

        Visible = False

        'Grab info from database
        If League.CoachLoaded > 0 Then
            ' Builds a path like "<app folder>\saves\First Last.coa" from the coach's names.
            strDataFile = My.Application.Info.DirectoryPath + "\saves\" + CoachList.Item(League.CoachLoaded).GetFirstName + " " + CoachList.Item(League.CoachLoaded).GetLastName + ".coa"
            m_db = DAODBEngine_definst.OpenDatabase(strDataFile, True, False, ";pwd=YOUR_DB_PASSWORD")
            m_rs = m_db.OpenRecordset("CoachNotes")

            'If no record exists, make it so
            If m_rs.RecordCount = 0 Then
                m_rs.AddNew()
                m_rs.Fields("Notes").Value = "none"
                m_rs.Fields("CoachID").Value = League.CoachLoaded
                m_rs.Update(1, False)
            End If
            m_rs.Close()

            'Grab the record in question
            m_rs = m_db.OpenRecordset("SELECT * FROM CoachNotes")

            'Grab the relevant data and put it into the textbox
            txtNotes.Text = m_rs.Fields("Notes").Value

            'Close recordset and database
            m_rs.Close()
            m_db.Close()
        End If


        Visible = True
    End Sub

    'This saves all the user-entered data into the coa file
    Private Sub frmNotes_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        If League.CoachLoaded <= 0 Then Exit Sub

        ' Must build the same path as ShowNotes so the notes go back to the file they came from.
        strDataFile = My.Application.Info.DirectoryPath + "\saves\" + CoachList.Item(League.CoachLoaded).GetFirstName + " " + CoachList.Item(League.CoachLoaded).GetLastName + ".coa"

        m_db = DAODBEngine_definst.OpenDatabase(strDataFile, True, False, ";pwd=YOUR_DB_PASSWORD")
        m_rs = m_db.OpenRecordset("SELECT * FROM CoachNotes WHERE CoachID = " & League.CoachLoaded)

        m_rs.Edit()
        m_rs.Fields("Notes").Value = txtNotes.Text
        m_rs.Update(1, False)

        m_rs.Close()
        m_db.Close()

    End Sub

End Class
