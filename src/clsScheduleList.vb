Public Class clsScheduleList


Private colScheduleGames As New Collection

''' <summary>
''' A number picks by position from 1, not by GameNo; any failed lookup returns Nothing.
''' </summary>
Public Function Item(ByVal Index) As clsSchedule
    On Error GoTo Err_Renamed

    Item = colScheduleGames.Item(Index)
    Exit Function

Err_Renamed:
    Item = Nothing
End Function

Public Sub Add(ByVal oSchedule As clsSchedule)
    ' A repeated GameNo throws on Add.
    colScheduleGames.Add(oSchedule, CStr(oSchedule.GameNo))
End Sub

Public Function Count() As Short
    Count = colScheduleGames.Count
End Function

Public Sub Delete(ByVal Index)
    colScheduleGames.Remove(Index)
End Sub
End Class
