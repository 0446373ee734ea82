Public Class frmEmailPopup

    Private Sub frmEmailPopup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmBackground
        Me.Opacity = 1
        Timer.Enabled = True

        'Set the form
        Me.Left = frmBackground.Width - 200 - 50
        Me.Top = frmBackground.Height - 100 - 50
    End Sub

    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer.Tick
        ' Shown whole by Load, the pop-up fades out over five seconds and then closes.
        Me.Opacity = Me.Opacity - 0.04
        If Me.Opacity <= 0 Then Me.Close()
    End Sub

    Private Sub labLink_Click(sender As Object, e As EventArgs) Handles labLink.Click
        DaysToSim = 0

        ' Clicks are ignored while the selection show is up, and when no coach is loaded.
        If frmSelectionShow.Visible = True Then
            ' Do nothing
        ElseIf League.CoachLoaded > 0 And frmDaySchedule.Visible = False Then
            frmTopBar.ShowOffice()
            frmCoachOffice.ShowEmail()
        ElseIf League.CoachLoaded > 0 And frmDaySchedule.Visible = True Then
            frmCoachOffice.ShowEmail()
            frmCoachOffice.Show()
            frmCoachOffice.Visible = True
            frmDaySchedule.Visible = False
            ' The e-mail is open, so the pop-up goes (in the branch above ShowOffice closes it).
            Me.Close()
        End If
    End Sub
End Class
