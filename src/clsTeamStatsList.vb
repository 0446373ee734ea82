''' <summary>
''' Holds clsTeamStat objects keyed by TeamID text, so each team appears at most once; Item returns
''' Nothing for an unknown key or position.
''' </summary>
Public Class clsTeamStatsList
    Private Col As New Collection

    Public Function Item(ByVal Index As Object) As clsTeamStat
        On Error GoTo InvalidIndex
        Item = Col(Index)
        Exit Function
InvalidIndex:
        Item = Nothing
        Exit Function
    End Function
    Public Sub Add(ByVal oTeamStat As clsTeamStat)
        Col.Add(oTeamStat, CStr(oTeamStat.TeamID))
    End Sub
    Public Function Count() As Short
        Count = Col.Count
    End Function
    Public Sub Delete(ByVal Index As Object)
        Col.Remove(Index)
    End Sub
End Class
