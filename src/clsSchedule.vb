' Holds one game's record as public fields: teams, date and game number, final and split scores,
' tournament placement, leader player-and-value pairs, and team totals. Nothing here derives one
' field from another, so totals and splits agree only if callers keep them so. The two increment
' arrays are the only private state, reached through index-based Get/Set pairs.
Option Strict Off
Option Explicit On
Public Class clsSchedule
Public GameDate As Short
Public Home As Short
Public GameNo As Short
Public Visitor As Short
Public Locked As Boolean
Public HomeScore As Short
Public VisitorScore As Short
Public Attendance As Integer
Public POTG As Short
Public Tournament As Boolean
Public TournamentNumber As Short
Public Region As Short
Public HomeSeed As Short
Public VisitorSeed As Short
Public HomeRank As Short
Public VisitorRank As Short
Public PlayWatch As Boolean
Public HomeHighPointsPlayer As Integer
Public HomeHighPoints As Short
Public HomeHighAssistsPlayer As Integer
Public HomeHighAssists As Short
Public HomeHighReboundsPlayer As Integer
Public HomeHighRebounds As Short
Public VisitorHighPointsPlayer As Integer
Public VisitorHighPoints As Short
Public VisitorHighAssistsPlayer As Integer
Public VisitorHighAssists As Short
Public VisitorHighReboundsPlayer As Integer
Public VisitorHighRebounds As Short
Public HomeH1 As Short
Public HomeH2 As Short
Public HomeOT As Short
Public VisitorH1 As Short
Public VisitorH2 As Short
Public VisitorOT As Short
''' <summary>
''' Each array has 11 slots, 0 to 10; any other index raises IndexOutOfRangeException.
''' </summary>
Private iHomeInc(10) As Short
Private iVisitorInc(10) As Short
Public LeadChanges As Short
Public Ties As Short
Public HomePointsInPaint As Short
Public HomeSecondChancePoints As Short
Public HomeFastBreakPoints As Short
Public HomeBiggestLead As Short
Public VisitorPointsInPaint As Short
Public VisitorSecondChancePoints As Short
Public VisitorFastBreakPoints As Short
Public VisitorBiggestLead As Short

Public Function GetHomeInc(ByVal iIndex As Short) As Short
    GetHomeInc = iHomeInc(iIndex)
End Function

Public Sub SetHomeInc(ByVal iHomeInc As Short, ByVal iIndex As Short)
    ' Me. reaches the field because the parameter named iHomeInc hides it; the value comes first,
    ' so SetHomeInc(4, 2) stores 4 in slot 2.
    Me.iHomeInc(iIndex) = iHomeInc
End Sub

Public Function GetVisitorInc(ByVal iIndex As Short) As Short
    GetVisitorInc = iVisitorInc(iIndex)
End Function

Public Sub SetVisitorInc(ByVal iVisitorInc As Short, ByVal iIndex As Short)
    Me.iVisitorInc(iIndex) = iVisitorInc
End Sub
End Class
