''' <summary>
''' Holds clsAward objects in an unkeyed Collection, so Item and Delete take only a 1-based
''' position; Item returns Nothing for a bad position.
''' </summary>
Public Class clsAwardList
    Private Col As New Collection

    Public Function Item(ByVal Index As Object) As clsAward
        On Error GoTo InvalidIndex
        Item = Col(Index)
        Exit Function
InvalidIndex:
        Item = Nothing
        Exit Function
    End Function
    Public Sub Add(ByVal oAward As clsAward)
        Col.Add(oAward)
    End Sub
    Public Function Count() As Short
        Count = Col.Count
    End Function
    Public Sub Delete(ByVal Index As Object)
        Col.Remove(Index)
    End Sub
End Class
