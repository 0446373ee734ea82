' Holds clsStat objects in a FlexBag keyed by each stat line's PlayerID as text, passing lookups,
' counts and removals straight to that bag.
Option Strict Off
Option Explicit On
Imports FlexBagLib
Public Class clsStatsList

Private colStatsPlayers As New FlexBag

Public Sub Add(ByVal oStat As clsStat)
    colStatsPlayers.Add(oStat, CStr(oStat.PlayerID))
End Sub

Default Public ReadOnly Property Item(ByVal Index As Object) As clsStat
    Get
        Return colStatsPlayers.Item(Index)
    End Get
End Property

Public Function Count() As Short
    Count = colStatsPlayers.Count
End Function

Public Sub Delete(ByVal Index)
    colStatsPlayers.Remove(Index)
End Sub
End Class
