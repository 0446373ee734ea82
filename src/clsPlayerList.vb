' Holds clsPlayer objects in a FlexBag keyed by each player's PlayerID as text, passing lookups,
' counts and removals straight to that bag.
Option Strict Off
Option Explicit On

Imports FlexBagLib
Public Class clsPlayerList


Private colPlayers As New FlexBag

Public Sub Add(ByVal oPlayer As clsPlayer)
    colPlayers.Add(oPlayer, CStr(oPlayer.PlayerID))
End Sub

Default Public ReadOnly Property Item(ByVal Index As Object) As clsPlayer
    Get
        Return colPlayers.Item(Index)
    End Get
End Property

Public Function Count() As Short
    Count = colPlayers.Count
End Function

Public Sub Delete(ByVal Index)
    colPlayers.Remove(Index)
End Sub
End Class
