''' <summary>
''' Docks at the bottom of frmBackground and, on each Timer1 tick, shows the current entry of four
''' parallel ticker lists in four labels, then moves to the next entry.
''' </summary>
Public Class frmPowerBar
    Private Sub Me_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Ticker lists are read from index 1, not 0.
        TickerIndex = 1
        Me.labDay.Text = " "
        Me.labGame.Text = " "
        Me.labHighVisitor.Text = " "
        Me.labHighHome.Text = " "
        Me.MdiParent = frmBackground
        Me.Dock = DockStyle.Bottom
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Me.labDay.Text = TickerList1(TickerIndex)
        Me.labGame.Text = TickerList2(TickerIndex)
        Me.labHighVisitor.Text = TickerList3(TickerIndex)
        Me.labHighHome.Text = TickerList4(TickerIndex)
        ' Wraps to 1 after TickerCount or 350, whichever comes first; with TickerCount 3 the
        ' entries shown are 1, 2, 3, 1.
        If TickerIndex >= TickerCount Or TickerIndex >= 350 Then
            TickerIndex = 1
        Else
            TickerIndex = TickerIndex + 1
        End If
    End Sub
End Class
