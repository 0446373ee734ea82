''' <summary>
''' Edits one recruit's name, hometown, high school and position. SetupPage must be called first: it
''' stores the list key, fills the position list and text fields from RecruitList, loads a photo if
''' its file exists, and shows the form. OK calls the setters on the recruit fetched by that same
''' key, refreshes the roster view and closes, while Close discards all edits.
''' </summary>
Public Class frmEditorRecruit
    ''' <summary>
    ''' Key into RecruitList, set by SetupPage and reused by OK so both read and write the same
    ''' recruit.
    ''' </summary>
    Private iRecID As Short

    Private Sub butClose_Click(sender As Object, e As EventArgs) Handles butClose.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.Close()
    End Sub

    Private Sub butOK_Click(sender As Object, e As EventArgs) Handles butOK.Click
        Dim recLoad As clsRecruit

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        'Set the data here
        recLoad = RecruitList.Item(iRecID)
        recLoad.SetFirstName(txtFirstName.Text)
        recLoad.SetLastName(txtLastName.Text)
        recLoad.SetHomeTown(txtHometown.Text)
        recLoad.SetHighSchool(txtHighSchool.Text)

        ' Combo indices start at zero and Position starts at one, so PG at index 0 stores 1 and C
        ' at index 4 stores 5.
        recLoad.Position = cmbPosition.SelectedIndex + 1

        recLoad = Nothing

        frmRoster.ShowRosterOption()

        Me.Close()
    End Sub

    Private Sub EnsureSelect_txtFirstName()
        txtFirstName.SelectAll()
    End Sub

    Private Sub EnsureSelect_txtHometown()
        txtHometown.SelectAll()
    End Sub

    Private Sub EnsureSelect_txtHighSchool()
        txtHighSchool.SelectAll()
    End Sub

    Private Sub EnsureSelect_txtLastName()
        txtLastName.SelectAll()
    End Sub

    Private Sub EnsureSelect_txtJerseyNum()
        txtJerseyNum.SelectAll()
    End Sub

    Public Sub SetupPage(ByVal iPlayer As Short)
        Dim newRec As clsRecruit

        iRecID = iPlayer

        'Get the positions
        cmbPosition.Items.Clear()
        cmbPosition.Items.Add("PG")
        cmbPosition.Items.Add("SG")
        cmbPosition.Items.Add("SF")
        cmbPosition.Items.Add("PF")
        cmbPosition.Items.Add("C")

        'Draw in the data
        newRec = RecruitList.Item(iRecID)

        txtFirstName.Text = newRec.GetFirstName
        txtLastName.Text = newRec.GetLastName
        ' Recruits show no jersey number here, and OK never saves this field.
        txtJerseyNum.Text = "n/a"
        txtHighSchool.Text = newRec.GetHighSchool
        txtHometown.Text = newRec.GetHomeTown
        ' Reverses OK's mapping: Position 3 selects index 2, which is SF.
        cmbPosition.SelectedIndex = newRec.Position - 1

        ' With no photo file the image is cleared, so a picture from an earlier recruit is not
        ' left showing.
        If fileExists(League.GetPhotoPath & newRec.GetPhoto) = True Then
            imgPhoto.Image = Image.FromFile(League.GetPhotoPath & newRec.GetPhoto)
        Else
            imgPhoto.Image = Nothing
        End If

        newRec = Nothing

        Me.Visible = True
    End Sub

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles Me.Load
        sActiveForm = ""
    End Sub

End Class
