Imports System.Reflection

''' <summary>
''' Answers the program's modal message boxes during a test: a timer that ticks inside their modal
''' loop records each box's text and presses the chosen button.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Private ReadOnly answer As String
    Private WithEvents timer As New Timer With {.Interval = 100}

    Public Sub New(Optional ByVal answerButton As String = "OK")
        answer = answerButton
        timer.Start()
    End Sub

    Private Sub timer_Tick(sender As Object, e As EventArgs) Handles timer.Tick
        For Each f As Form In Application.OpenForms
            If f.GetType().Name = "MessageBoxForm" Then
                Texts.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                For Each c As Control In f.Controls
                    If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = answer Then CType(c, Button).PerformClick() : Exit Sub
                Next
                f.Close()
                Exit Sub
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Stop()
    End Sub
End Class
