''' <summary>
''' Holds clsGameStat objects keyed by game ID; Item returns Nothing for an unknown game ID or
''' position.
''' </summary>
Public Class clsPlayerGameStats
    Private Col As New Collection
    Public Function Item(ByVal Index As Object) As clsGameStat
        On Error GoTo InvalidIndex
        Item = Col(Index)
        Exit Function
InvalidIndex:
        Item = Nothing
        Exit Function
    End Function
    Public Sub Add(ByVal oGameStat As clsGameStat)
        ' A repeated game ID is skipped without error.
        On Error GoTo AddFailed
        Col.Add(oGameStat, oGameStat.GetGameID)
AddFailed:
    End Sub
    Public Function Count() As Short
        Count = Col.Count
    End Function
    Public Sub Delete(ByVal Index As Object)
        Col.Remove(Index)
    End Sub
End Class
