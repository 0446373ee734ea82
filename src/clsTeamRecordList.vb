''' <summary>
''' Wraps a Collection of clsTeamRecord keyed by CStr(TeamID), so Item accepts a 1-based position or
''' that key string. Item returns Nothing when the lookup fails, while Add with a repeated TeamID
''' and Delete of a missing entry raise errors.
''' </summary>
Public Class clsTeamRecordList

    'Local variable to hold collection
    Private oCol As Collection

    Public Sub New()
        oCol = New Collection
    End Sub

    'used when referencing an element in the collection
    Public Function Item(ByVal Index As Object) As clsTeamRecord
        On Error GoTo Err_Get_Item

        Item = oCol.Item(Index)
        On Error GoTo 0
        Exit Function

Err_Get_Item:
        Item = Nothing
        On Error GoTo 0
    End Function

    Public Sub Add(ByVal oTeams As clsTeamRecord)
        oCol.Add(oTeams, CStr(oTeams.TeamID))
    End Sub

    Public Function Count() As Short
        Count = oCol.Count
    End Function

    Public Sub Delete(ByVal Index As Object)
        oCol.Remove(Index)
    End Sub
End Class
