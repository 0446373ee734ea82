Option Strict Off
Option Explicit On
''' <summary>
''' Counts of the records held in a saved league (the header of the save, Config_Input's fields).
''' </summary>
Public Class clsConfig
    Public iAwards As Short
    Public iCoaches As Short
    Public iConferences As Short
    Public iInjuries As Short
    Public iPlayers As Short
    Public iCurrentStats As Short
    Public iTourn1Stats As Short
    Public iTourn2Stats As Short
    Public iTourn3Stats As Short
    Public iTeams As Short
    Public iTransfers As Short
    Public iRecruitPool As Short
    Public iRecruitReports As Short
    Public iPlays As Short
    Public iSuggestions As Short
End Class
