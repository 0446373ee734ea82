' Edits one player from PlayerList: SetupPage copies the player's name, hometown, high school,
' jersey number, position, photo and ratings into the form, and butSave_Click writes the edited
' values back to the same player. SetupPage has to run before Save, because it fills iRatings and
' sets iPlayerIDX, which Save reads. Rating boxes 1 to 20 plus 41 hold the set read and written
' with argument 1, and boxes 21 to 40 plus 42 hold the set with argument 2. Rating boxes are held
' between 0 and 100 as they are typed in, and the jersey number is held between 1 and 99 when its
' box loses focus.
Imports System.Windows.Forms
Public Class frmEditorCommish
    Inherits LoadOnceForm

    ''' <summary>
    ''' Index into PlayerList. SetupPage sets it, and butSave_Click writes back to the player it
    ''' points at.
    ''' </summary>
    Dim iPlayerIDX As Short
    ''' <summary>
    ''' The text boxes named with the "txtRating" prefix. Every loop here reads indexes 1 to 42.
    ''' </summary>
    Dim iRatings() As System.Windows.Forms.TextBox
    Public Sub SetupPage(ByVal iPlayer As Short)
        iRatings = ControlArrayUtils.getControlArray(Me, "txtRating", "")
        Dim i As Short
        For i = 1 To 42
            AddHandler iRatings(i).GotFocus, AddressOf HandleControlGotFocus
            AddHandler iRatings(i).TextChanged, AddressOf HandleRatingChanged
        Next
        iPlayerIDX = iPlayer
        ' Clearing first stops a second SetupPage call from adding the positions twice. The order
        ' matters: list index 0 to 4 stands for Position 1 to 5.
        cmbPosition.Items.Clear()
        cmbPosition.Items.Add("PG")
        cmbPosition.Items.Add("SG")
        cmbPosition.Items.Add("SF")
        cmbPosition.Items.Add("PF")
        cmbPosition.Items.Add("C")
        With PlayerList.Item(iPlayerIDX)
            txtFirstName.Text = .GetFirstName()
            txtLastName.Text = .GetLastName()
            txtJerseyNum.Text = .JerseyNum
            txtHighSchool.Text = .GetHighSchool()
            txtHometown.Text = .GetHomeTown()
            ' Position counts from 1 and the list counts from 0, so Position 3 selects index 2,
            ' "SF".
            cmbPosition.SelectedIndex = .Position - 1
            ' The photo path is the league photo folder joined with the player's photo name. When
            ' no file is there, the picture box is emptied instead.
            If fileExists(League.GetPhotoPath() & .GetPhoto()) Then
                imgPhoto.Image = Image.FromFile(League.GetPhotoPath() & .GetPhoto())
            Else
                imgPhoto.Image = Nothing
            End If
            iRatings(1).Text = .GetFGD(1)
            iRatings(2).Text = .GetFGI(1)
            iRatings(3).Text = .GetFGJ(1)
            iRatings(4).Text = .GetFG3(1)
            iRatings(5).Text = .GetFT(1)
            ' The five preference values take no set argument, so boxes 6 to 10 and 26 to 30 show
            ' the same numbers.
            iRatings(6).Text = .PrefDunk
            iRatings(7).Text = .PrefPost
            iRatings(8).Text = .PrefDrive
            iRatings(9).Text = .PrefJumper
            iRatings(10).Text = .PrefPerim
            iRatings(11).Text = .GetScoring(1)
            iRatings(12).Text = .GetPassing(1)
            iRatings(13).Text = .GetHandling(1)
            iRatings(14).Text = .GetOReb(1)
            iRatings(15).Text = .GetDReb(1)
            iRatings(16).Text = .GetBlock(1)
            iRatings(17).Text = .GetSteal(1)
            iRatings(18).Text = .GetDefender(1)
            iRatings(19).Text = .GetDrawFoul(1)
            iRatings(20).Text = .GetBballIQ(1)
            ' Athletic goes in box 41 for the first set and box 42 for the second, because boxes
            ' 21 to 40 already hold the second set.
            iRatings(41).Text = .GetAthletic(1)
            iRatings(21).Text = .GetFGD(2)
            iRatings(22).Text = .GetFGI(2)
            iRatings(23).Text = .GetFGJ(2)
            iRatings(24).Text = .GetFG3(2)
            iRatings(25).Text = .GetFT(2)
            iRatings(26).Text = .PrefDunk
            iRatings(27).Text = .PrefPost
            iRatings(28).Text = .PrefDrive
            iRatings(29).Text = .PrefJumper
            iRatings(30).Text = .PrefPerim
            iRatings(31).Text = .GetScoring(2)
            iRatings(32).Text = .GetPassing(2)
            iRatings(33).Text = .GetHandling(2)
            iRatings(34).Text = .GetOReb(2)
            iRatings(35).Text = .GetDReb(2)
            iRatings(36).Text = .GetBlock(2)
            iRatings(37).Text = .GetSteal(2)
            iRatings(38).Text = .GetDefender(2)
            iRatings(39).Text = .GetDrawFoul(2)
            iRatings(40).Text = .GetBballIQ(2)
            iRatings(42).Text = .GetAthletic(2)
        End With
        Me.Visible = True
    End Sub
    Private Sub frmEditorCommish_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sActiveForm = ""
        ' The text boxes' focus subs, joined once (Load runs once per form).
        AddHandler txtFirstName.GotFocus, AddressOf txtFirstName_GotFocus
        AddHandler txtLastName.GotFocus, AddressOf txtLastName_GotFocus
        AddHandler txtHometown.GotFocus, AddressOf txtHometown_GotFocus
        AddHandler txtHighSchool.GotFocus, AddressOf txtHighSchool_GotFocus
        AddHandler txtJerseyNum.GotFocus, AddressOf txtJerseyNum_GotFocus
        AddHandler txtJerseyNum.LostFocus, AddressOf txtJerseyNum_LostFocus
    End Sub
    Private Sub HandleControlGotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Short
        For i = 1 To 42
            ' The sender is matched by control Name, so each rating box needs a name that no other
            ' rating box has.
            If iRatings(i).Name = sender.name Then
                iRatings(i).SelectAll()
            End If
        Next
    End Sub
    Private Sub HandleRatingChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Short
        For i = 1 To 42
            If iRatings(i).Name = sender.name Then
                ' Val reads the leading number in the text, so "150" becomes "100" and "-5"
                ' becomes "0". Text with no number gives 0 and is left as it is. Setting Text
                ' raises TextChanged again, but the new value is already in range, so it stops
                ' after one more pass.
                If Val(iRatings(i).Text) < 0 Then
                    iRatings(i).Text = 0
                ElseIf Val(iRatings(i).Text) > 100 Then
                    iRatings(i).Text = 100
                End If
            End If
        Next
    End Sub
    Private Sub butClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butClose.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.Close()
    End Sub

    Private Sub butSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butSave.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        With PlayerList.Item(iPlayerIDX)
            .SetFirstName(txtFirstName.Text)
            .SetLastName(txtLastName.Text)
            .SetHomeTown(txtHometown.Text)
            .SetHighSchool(txtHighSchool.Text)
            ' This undoes the offset in SetupPage: list index 4, "C", is saved as Position 5.
            .Position = cmbPosition.SelectedIndex + 1
            ' Val turns text with no number into 0, so the jersey number saved is 0.
            .JerseyNum = Val(txtJerseyNum.Text)

            .SetFGD(iRatings(1).Text, 1)
            .SetFGI(iRatings(2).Text, 1)
            .SetFGJ(iRatings(3).Text, 1)
            .SetFG3(iRatings(4).Text, 1)
            .SetFT(iRatings(5).Text, 1)
            .PrefDunk = iRatings(6).Text
            .PrefPost = iRatings(7).Text
            .PrefDrive = iRatings(8).Text
            .PrefJumper = iRatings(9).Text
            .PrefPerim = iRatings(10).Text
            .SetScoring(iRatings(11).Text, 1)
            .SetPassing(iRatings(12).Text, 1)
            .SetHandling(iRatings(13).Text, 1)
            .SetOReb(iRatings(14).Text, 1)
            .SetDReb(iRatings(15).Text, 1)
            .SetBlock(iRatings(16).Text, 1)
            .SetSteal(iRatings(17).Text, 1)
            .SetDefender(iRatings(18).Text, 1)
            .SetDrawFoul(iRatings(19).Text, 1)
            .SetBballIQ(iRatings(20).Text, 1)
            .SetAthletic(iRatings(41).Text, 1)

            ' The second set is written with argument 2. The preference values are saved only
            ' once, from boxes 6 to 10.
            .SetFGD(iRatings(21).Text, 2)
            .SetFGI(iRatings(22).Text, 2)
            .SetFGJ(iRatings(23).Text, 2)
            .SetFG3(iRatings(24).Text, 2)
            .SetFT(iRatings(25).Text, 2)
            .SetScoring(iRatings(31).Text, 2)
            .SetPassing(iRatings(32).Text, 2)
            .SetHandling(iRatings(33).Text, 2)
            .SetOReb(iRatings(34).Text, 2)
            .SetDReb(iRatings(35).Text, 2)
            .SetBlock(iRatings(36).Text, 2)
            .SetSteal(iRatings(37).Text, 2)
            .SetDefender(iRatings(38).Text, 2)
            .SetDrawFoul(iRatings(39).Text, 2)
            .SetBballIQ(iRatings(40).Text, 2)
            .SetAthletic(iRatings(42).Text, 2)
        End With
        ' The roster view is refreshed after the player changes and before this form closes.
        frmRoster.ShowRosterOption()
        Me.Close()
    End Sub
    ''' <summary>
    ''' These focus subs take no parameters. AddHandler in Load still accepts them through relaxed
    ''' delegate conversion.
    ''' </summary>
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
    Private Sub txtJerseyNum_LostFocus()
        ' The text is compared as a number, so "0" becomes 1 and "120" becomes 99.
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
End Class
