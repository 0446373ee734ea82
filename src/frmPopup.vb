' Shows a progress popup centred over frmBackground as its MDI child, hiding the top bar's Advance
' button while the top bar menu is visible. Closing restores the button, and MoveBar fills a
' 260-pixel bar from iIncrements out of iProgress.
Partial Public Class frmPopup

    Private Sub frmPopup_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If frmTopBar.fraTopBarMenu.Visible = True Then
            frmTopBar.butAdvance.Visible = True
        End If
    End Sub

    Private Sub frmPopup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.MdiParent = frmBackground
        ' Kept hidden while it is positioned, then shown once centred.
        Me.Visible = False
        Me.Left = frmBackground.Left + Int((frmBackground.Width - Me.Width) / 2)
        Me.Top = frmBackground.Top + Int((frmBackground.Height - Me.Height) / 2)
        Me.Visible = True
        If frmTopBar.fraTopBarMenu.Visible = True Then
            frmTopBar.butAdvance.Visible = False
        End If
    End Sub

    Public Sub MoveBar()
        ' Keeps the fill below full, e.g. 4 of 10 gives 104 pixels, and an overflowing count is
        ' reset to iProgress - 1.
        If iIncrements > iProgress Then
            iIncrements = iProgress - 1
        End If
        imgProgressBar.Width = CInt((iIncrements / iProgress) * 260)
        PSDoevents()
    End Sub

End Class
