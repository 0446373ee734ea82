''' <summary>
''' Wraps a Visual Basic Collection of clsConference objects keyed by ConferenceID text, so Item
''' takes a 1-based position or that key, and a duplicate ID fails in Add.
''' </summary>
Public Class clsConferenceList

    Private rootCol As Collection

    Default Public ReadOnly Property Item(ByVal Index As Object) As clsConference
        Get
        On Error GoTo L0
        'Given the paramter Index for the collection, return the proper clsConference object
        Item = rootCol.Item(Index)
        Exit Property

' Bad positions or unknown keys yield Nothing rather than an error.
L0:
        Item = Nothing
        End Get
    End Property

    Public Sub Add(ByVal oConference As clsConference)
        rootCol.Add(oConference, CStr(oConference.ConferenceID))
    End Sub

    Public Function Count() As Short
        Count = rootCol.Count()
        Exit Function
    End Function

    Public Sub Delete(ByVal Index As Object)
        rootCol.Remove(Index)
    End Sub

    Public Sub New()
        rootCol = New Microsoft.VisualBasic.Collection
    End Sub

End Class
