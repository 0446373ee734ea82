Imports System.Reflection

''' <summary>Runs a form's own (private) event handler, as its control's event would.</summary>
Public Module Handlers
    Public Sub Invoke(ByVal o As Object, ByVal name As String, ByVal ParamArray args() As Object)
        o.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(o, args)
    End Sub
End Module
