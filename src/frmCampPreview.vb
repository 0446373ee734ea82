''' <summary>
''' Lists the recruits expected at a chosen camp by reading the commissioner save's CampPrev table.
''' ShowPage fills the camp choices and selects the first, which raises the selection handler that
''' loads the names; Load centres the hidden form so ShowPage shows it already filled.
''' </summary>
Public Class frmCampPreview

    ''' <summary>
    ''' The magazine's camp preview: the recruits expected at each national camp, as the report
    ''' stage wrote them into the commissioner file's CampPrev table (CampId 1 to 3).
    ''' </summary>
    Private bFilling As Boolean

    Public Sub ShowPage()
        ' While bFilling is set, the handler does not query as items are cleared and added; the
        ' later SelectedIndex = 0 then loads the first camp once.
        bFilling = True
        cmbCamp.Items.Clear()
        cmbCamp.Items.Add("Indy Elite Camp")
        cmbCamp.Items.Add("East Coast Jam")
        cmbCamp.Items.Add("Georgia Superstar Camp")
        bFilling = False
        cmbCamp.SelectedIndex = 0

        Visible = True
    End Sub

    Private Sub frmCampPreview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MdiParent = frmBackground
        ' Hidden until ShowPage has filled the list.
        Visible = False
        ' Centred on the background, e.g. width 1024 and form 400 give Left + 312.
        Left = frmBackground.Left + Int((frmBackground.Width - Width) / 2D)
        Top = frmBackground.Top + Int((frmBackground.Height - Height) / 2D)
    End Sub

    Private Sub cmbCamp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCamp.SelectedIndexChanged
        Dim db As DAO.Database
        Dim rs As DAO.Recordset

        If bFilling Or cmbCamp.SelectedIndex < 0 Then Exit Sub

        lstPlayers.Items.Clear()
        ' Opened read-only; every row is scanned.
        db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\commish.coa", True, True, ";pwd=YOUR_DB_PASSWORD")
        rs = db.OpenRecordset("CampPrev")
        Do While Not rs.EOF
            ' Index is zero-based, so East Coast Jam (index 1) matches CampId 2.
            If rs.Fields("CampId").Value = cmbCamp.SelectedIndex + 1 Then
                lstPlayers.Items.Add(rs.Fields("FirstName").Value & " " & rs.Fields("LastName").Value)
            End If
            rs.MoveNext()
        Loop
        rs.Close()
        db.Close()
    End Sub

    Private Sub butClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClose.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.Close()
    End Sub

End Class
