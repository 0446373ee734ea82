''' <summary>
''' Holds one award record: public fields give the player, season, month, week and conference
''' identifiers. The player name, team name and award text are private strings reachable only
''' through paired Get and Set methods, which store and return each value unchanged.
''' </summary>
Public Class clsAward
    Public PlayerID As Integer
    Public Season As Short
    Public GameMonth As Short
    Public Week As Short
    Public ConfID As Short
    Private msPlayerName As String
    Private msTeamName As String
    Private msAward As String


    Public Function GetAward() As String
        GetAward = msAward
    End Function
    Public Sub SetAward(ByVal sAward As String)
        msAward = sAward
    End Sub
    Public Function GetPlayerName() As String
        GetPlayerName = msPlayerName
    End Function

    Public Sub SetPlayerName(ByVal sPlayerName As String)
        msPlayerName = sPlayerName
    End Sub

    Public Function GetTeamName() As String
        GetTeamName = msTeamName
    End Function

    Public Sub SetTeamName(ByVal sTeamName As String)
        msTeamName = sTeamName
    End Sub

End Class
