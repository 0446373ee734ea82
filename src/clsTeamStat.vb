''' <summary>
''' Holds one team's counting stats beside the same stats for its opponents, all as public Integer
''' fields that callers read and write directly. Only the team name is private, reached through a
''' getter and setter.
''' </summary>
Public Class clsTeamStat

    Public TeamID As Short

    Private sTeamName As String

    Public TeamG As Integer
    Public TeamFGA As Integer
    Public TeamFGM As Integer
    Public TeamFTA As Integer
    Public TeamFTM As Integer
    Public TeamFG3PA As Integer
    Public TeamFG3PM As Integer
    Public TeamPoints As Integer
    Public TeamAssists As Integer
    Public TeamDefRebounds As Integer
    Public TeamOffRebounds As Integer
    Public TeamSteals As Integer
    Public TeamBlocks As Integer
    Public TeamTurnovers As Integer

    ''' <summary>
    ''' Mirrors the Team fields one for one, with no games count of its own.
    ''' </summary>
    Public OpponentFGA As Integer
    Public OpponentFGM As Integer
    Public OpponentFTA As Integer
    Public OpponentFTM As Integer
    Public OpponentFG3PA As Integer
    Public OpponentFG3PM As Integer
    Public OpponentPoints As Integer
    Public OpponentAssists As Integer
    Public OpponentDefRebounds As Integer
    Public OpponentOffRebounds As Integer
    Public OpponentSteals As Integer
    Public OpponentBlocks As Integer
    Public OpponentTurnovers As Integer

    ''' <summary>
    ''' Trims on every read, so padding in the stored name is kept but never returned.
    ''' </summary>
    Public Function GetTeamName() As String
        'Returns the Team Name

        GetTeamName = Trim(sTeamName)
    End Function

    Public Sub SetTeamName(ByVal sTeamName As String)
        'sets the name of the Team

        Me.sTeamName = sTeamName
    End Sub

End Class
