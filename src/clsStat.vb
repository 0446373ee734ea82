' Holds one player's statistics for a season and team: counting totals in Integer fields and
' per-game or percentage figures in Object fields. Apart from the private team text, every value
' is a public field, and nothing here derives one value from another.
Option Strict Off
Option Explicit On
Public Class clsStat
Public SeasonID As Short
Private fsTeam As String
Public PlayerID As Short
Public G As Integer
Public GS As Integer
Public Minutes As Integer
''' <summary>
''' These Object-typed rate fields are separate storage; nothing recomputes them when totals change,
''' so they stay Nothing until a caller fills them.
''' </summary>
Public MPG As Object
Public FGA As Integer
Public FGM As Integer
Public FGPct As Object
Public FTA As Integer
Public FTM As Integer
Public FTPct As Object
Public FG3PA As Integer
Public FG3PM As Integer
Public FG3PPct As Object
Public Points As Integer
Public PPG As Object
Public Assists As Integer
Public APG As Object
Public ORebs As Integer
Public DRebs As Integer
Public ORPG As Object
Public dRPG As Object
Public RPG As Object
Public Steals As Integer
Public SPG As Object
Public Blocks As Integer
Public BPG As Object
Public Turnovers As Integer
Public TOPG As Object
Public DQ As Short
Public DoubleDoubles As Integer
Public TripleDoubles As Integer
Public Ejections As Short
Public Fouls As Integer
Public FGIA As Integer
Public FGIM As Integer
Public FGJA As Integer
Public FGJM As Integer
Public Touches As Integer
Public OnFloor As Integer
Public OffFloor As Integer
Public DrivesFaced As Integer
Public DrivesStopped As Integer
Public ShotsFaced As Integer
Public PointsAllowed As Integer
Public TOForced As Integer
Public Charges As Integer
Public Techs As Integer
''' <summary>
''' Strings.Trim turns a never-set team into an empty string, and strips padding given to SetTeam.
''' </summary>
Public Function GetTeam() As String
    GetTeam = Trim(fsTeam)
End Function

Public Sub SetTeam(ByVal sTeam As String)
    fsTeam = sTeam
End Sub
End Class
