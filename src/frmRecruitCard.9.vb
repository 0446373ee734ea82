Partial Public Class frmRecruitCard
    Inherits LoadOnceForm

    ''' <summary>
    ''' Shows how the recruit on the line takes the coach's last words: the caller's photo is
    ''' reloaded and framed by mood. 1 is displeased (red), 2 is neutral (grey) and 3 is pleased
    ''' (green).
    ''' </summary>
    Private Sub ChangePhoto(ByVal iMood As Short)
        If PlayerLoaded > 0 Then
            If fileExists(League.GetPhotoPath() & RecruitList.Item(PlayerLoaded).GetPhoto()) Then
                Dim OldCallerImage As Image = imgCaller.Image
                imgCaller.Image = Image.FromFile(League.GetPhotoPath() & RecruitList.Item(PlayerLoaded).GetPhoto())
                If OldCallerImage IsNot Nothing Then OldCallerImage.Dispose()
            End If
        End If

        imgCaller.Padding = New Padding(2)
        If iMood <= 1 Then
            imgCaller.BackColor = Color.DarkRed
        ElseIf iMood = 2 Then
            imgCaller.BackColor = Color.Gray
        Else
            imgCaller.BackColor = Color.DarkGreen
        End If
    End Sub

End Class
