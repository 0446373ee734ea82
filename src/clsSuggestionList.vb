''' <summary>
''' Wraps a VB Collection of clsSuggestion objects that can be added, looked up, counted and
''' removed. Item swallows any lookup error through On Error and then returns Nothing rather than
''' raising.
''' </summary>
Public Class clsSuggestionList

    Private m_SuggestionList As Collection

    Public Function Item(ByVal Index As Object) As clsSuggestion
        On Error GoTo L0
        Item = m_SuggestionList.Item(Index)
        Exit Function
L0:
    End Function

    Public Sub Add(ByVal oSuggestion As clsSuggestion)
        m_SuggestionList.Add(oSuggestion, CStr(SuggestionList.Count() + 1))
    End Sub

    Public Function Count() As Short
        Count = m_SuggestionList.Count
    End Function

    Public Sub Delete(ByVal Index As Object)
        m_SuggestionList.Remove(Index)
    End Sub

    Sub New()
        m_SuggestionList = New Collection()
    End Sub
End Class
