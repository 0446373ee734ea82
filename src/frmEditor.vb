' Edits one player's name, hometown, high school, position and jersey number. SetupPage must be
' called with the player's index before the form is used. It stores that index, fills the position
' list, copies the player's values into the controls and shows the form. OK writes the values back
' to the same PlayerList entry, calls the roster form and closes. Focus handlers attached in Load
' select a box's text on entry, and the jersey box is clamped to 1–99 when it loses focus.
Option Strict Off
Option Explicit On
Public Class frmEditor

    ''' <summary>
    ''' Index into PlayerList of the player being edited; SetupPage sets it and butOK_Click reads
    ''' it, so SetupPage must run before OK is pressed.
    ''' </summary>
    Private iPlayer As Short

    Private Sub butClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClose.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.Close()
    End Sub

    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        With PlayerList.Item(iPlayer)
            .SetFirstName(txtFirstName.Text)
            .SetLastName(txtLastName.Text)
            .SetHomeTown(txtHometown.Text)
            .SetHighSchool(txtHighSchool.Text)
            ' The combo counts positions from index 0 while Position counts from 1, so selecting
            ' PF (index 3) stores 4.
            .Position = cmbPosition.SelectedIndex + 1
            ' Val reads only leading digits, so "12a" stores 12 and text with no leading digits
            ' stores 0.
            .JerseyNum = Val(txtJerseyNum.Text)

        End With

        frmRoster.ShowRosterOption()
        Me.Close()

    End Sub

    Private Sub txtFirstName_GotFocus()
        With txtFirstName
            .SelectAll()
        End With
    End Sub

    Private Sub txtHometown_GotFocus()
        With txtHometown
            .SelectAll()
        End With
    End Sub

    Private Sub txtHighSchool_GotFocus()
        With txtHighSchool
            .SelectAll()
        End With
    End Sub

    Private Sub txtLastName_GotFocus()
        With txtLastName
            .SelectAll()
        End With
    End Sub

    Private Sub txtJerseyNum_Lostfocus()
        ' The text is compared as a number: "0" becomes 1, "150" becomes 99, and 1 to 99 stay as
        ' typed.
        If txtJerseyNum.Text < 1 Then
            txtJerseyNum.Text = 1
        ElseIf txtJerseyNum.Text > 99 Then
            txtJerseyNum.Text = 99
        End If
    End Sub

    Private Sub txtJerseyNum_GotFocus()

        With txtJerseyNum
            .SelectAll()
        End With
    End Sub


    Public Sub SetupPage(ByVal iPlayer As Short)
        Me.iPlayer = iPlayer

        With cmbPosition.Items
            .Clear()
            .Add("PG")
            .Add("SG")
            .Add("SF")
            .Add("PF")
            .Add("C")

        End With

        With PlayerList.Item(Me.iPlayer)

            txtFirstName.Text = .GetFirstName
            txtLastName.Text = .GetLastName
            txtJerseyNum.Text = .JerseyNum
            txtHighSchool.Text = .GetHighSchool
            txtHometown.Text = .GetHomeTown
            ' Reverses the mapping in butOK_Click: Position 5 (C) selects index 4.
            cmbPosition.SelectedIndex = .Position - 1

            ' The photo is looked up in the league's photo folder; if the file is missing, the
            ' picture box is cleared so it does not keep an earlier image.
            If fileExists(League.GetPhotoPath & .GetPhoto) Then
                imgPhoto.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & .GetPhoto)
            Else
                imgPhoto.Image = Nothing
            End If
        End With
        Me.Visible = True

    End Sub

    Private Sub frmEditor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        sActiveForm = ""
        ' The text boxes' focus subs, joined once (Load runs once per form).
        AddHandler txtFirstName.GotFocus, AddressOf txtFirstName_GotFocus
        AddHandler txtLastName.GotFocus, AddressOf txtLastName_GotFocus
        AddHandler txtHometown.GotFocus, AddressOf txtHometown_GotFocus
        AddHandler txtHighSchool.GotFocus, AddressOf txtHighSchool_GotFocus
        AddHandler txtJerseyNum.GotFocus, AddressOf txtJerseyNum_GotFocus
        AddHandler txtJerseyNum.LostFocus, AddressOf txtJerseyNum_Lostfocus
    End Sub

End Class
