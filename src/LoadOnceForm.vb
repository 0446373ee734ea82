''' <summary>
''' The program's forms. Under Mono, setting MdiParent inside a form's Load handler (as nearly every
''' form does) recreates the window and raises Load a second time, inside the first; the lists and
''' grid columns a Load builds would then be built twice. Load is raised once per form here, as
''' Windows Forms does.
''' </summary>
Public Class LoadOnceForm
    Inherits System.Windows.Forms.Form

    Private loadRaised As Boolean

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        If loadRaised Then Return
        loadRaised = True
        MyBase.OnLoad(e)
    End Sub

    ' Under Mono a paint message queued before Close can reach the form after it is disposed,
    ' where it throws; a disposed form has nothing to paint. The default handling still marks the
    ' window painted, or the paint message would come back for ever and DoEvents never return.
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If IsDisposed Then
            DefWndProc(m)
            Return
        End If
        MyBase.WndProc(m)
    End Sub
End Class
