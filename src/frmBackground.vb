' Shows an error message in large monospaced type in the form's rich text box.
Option Compare Text

Imports ESELLERATECONTROL365Lib

Partial Public Class frmBackground

    Private Sub PaintError(ByVal sMessage As String)

        rtbShow.Font = New System.Drawing.Font("Lucida Console", 16)
        ' Replaces any existing box content with the message, prefixed by "ERROR: ".
        rtbShow.Text = "ERROR: " & sMessage

    End Sub

End Class
