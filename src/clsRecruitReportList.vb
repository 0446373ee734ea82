' Keeps clsRecruitReport objects keyed by ReportID text; the default Item property lets callers
' write list(key).
Option Strict Off
Option Explicit On
Public Class clsRecruitReportList
    Private Col As New Collection
    
    Default Public ReadOnly Property Item(ByVal Index As Object) As clsRecruitReport
        Get
        On Error GoTo InvalidIndex
        ' Item(2) gives the second report, Item("2") the report with ReportID 2; a miss gives
        ' Nothing.
        Item = Col.Item(Index)
        Exit Property
InvalidIndex:
        Item = Nothing
        Exit Property
        End Get
    End Property
    Public Sub Add(ByVal oRecruitReport As clsRecruitReport)
        Col.Add(oRecruitReport, CStr(oRecruitReport.ReportID))
    End Sub
    Public Function Count() As Integer
        Count = Col.Count
    End Function
    Public Sub Delete(ByVal Index As Object)
        Col.Remove(Index)
    End Sub
End Class
