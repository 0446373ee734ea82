' Shows a dialog centred inside the background window, with one button that closes it and another
' that opens the web store page.
Option Strict Off
Option Explicit On
Public Class frmDemo



    Private Sub frmDemo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.MdiParent = frmBackground
        Me.Visible = False
        ' With background width 800 and form width 301, Left becomes the background's Left plus
        ' Int(499/2) = 249.
        Me.Left = frmBackground.Left + Int((frmBackground.Width - Me.Width) / 2)
        Me.Top = frmBackground.Top + Int((frmBackground.Height - Me.Height) / 2)
        Me.Visible = True
    End Sub

    Private Sub butReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butReturn.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        Me.Close()
    End Sub

    Private Sub butWebstore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butWebstore.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' Passes the store address to the shell to open with its default handler; the final 1
        ' requests a normal window.
        ShellExecute(0, Nothing, "http://store.eSellerate.net/s.aspx?s=STORE_ID_PLACEHOLDER", Nothing, Nothing, 1)
    End Sub


End Class
