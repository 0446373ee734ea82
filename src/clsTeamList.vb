''' <summary>
''' Keeps clsTeam objects in a VB Collection keyed by TeamID text; Item("12") finds team 12,
''' Item(12) the twelfth added, and misses return Nothing.
''' </summary>
Public Class clsTeamList

Private colTeams As New Collection

Default Public ReadOnly Property Item(ByVal Index) As clsTeam
Get
    On Error GoTo Err_Renamed

    Item = colTeams.Item(Index)
    Exit Property

Err_Renamed:
    Item = Nothing
End Get
End Property

Public Sub Add(ByVal oTeam As clsTeam)
    colTeams.Add(oTeam, CStr(oTeam.TeamID))
End Sub

Public Function Count() As Short
    Count = colTeams.Count
End Function

Public Sub Delete(ByVal Index)
    colTeams.Remove(Index)
End Sub
End Class
