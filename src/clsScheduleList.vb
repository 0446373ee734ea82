''' <summary>
''' Keeps one day's games in a VB Collection keyed by GameNo text, and clsScheduleDays holds one
''' such list per day slot, each Nothing until assigned. Item("5") finds GameNo 5, Item(5) the fifth
''' game added, and a failed lookup returns Nothing rather than raising.
''' </summary>
Public Class clsScheduleList


Private colScheduleGames As New Collection

Public Function Item(ByVal Index) As clsSchedule
    On Error GoTo Err_Renamed

    Item = colScheduleGames.Item(Index)
    Exit Function

Err_Renamed:
    Item = Nothing
End Function

Public Sub Add(ByVal oSchedule As clsSchedule)
    colScheduleGames.Add(oSchedule, CStr(oSchedule.GameNo))
End Sub

Public Function Count() As Short
    Count = colScheduleGames.Count
End Function

Public Sub Delete(ByVal Index)
    colScheduleGames.Remove(Index)
End Sub
End Class

''' <summary>
''' The season by day, 0 to 142 (see modGlobal.ScheduleList): ScheduleList(d) and
''' ScheduleList.Item(d) are both day d's games.
''' </summary>
Public Class clsScheduleDays

Private colDays(142) As clsScheduleList

Default Public Property Item(ByVal Index As Integer) As clsScheduleList
    Get
        Return colDays(Index)
    End Get
    Set(ByVal value As clsScheduleList)
        colDays(Index) = value
    End Set
End Property
End Class
