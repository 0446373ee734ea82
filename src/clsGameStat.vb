''' <summary>
''' Holds one player's figures for a single game as a plain record. Identifiers, minutes, shooting
''' and counting statistics, positions and starter flags are public Short or Boolean fields. Team,
''' opponent and game ID text are kept in private strings reached only through Get and Set pairs. No
''' method checks or derives anything.
''' </summary>
Public Class clsGameStat

    Public GameDate As Short
    Dim m_sTeam As String
    Dim m_sOpponent As String
    Dim m_sGameID As String

    Public PlayerID As Short
    Public TeamID As Short
    Public OpponentID As Short
    Public HomeID As Short
    Public VisitorID As Short
    Public Minutes As Short
    Public FGA As Short
    Public FGM As Short
    Public FTA As Short
    Public FTM As Short
    Public FG3PA As Short
    Public FG3PM As Short

    Public Points As Short
    Public Assists As Short
    Public ORebs As Short
    Public DRebs As Short
    Public Steals As Short
    Public Blocks As Short
    Public Turnovers As Short
    Public Fouls As Short

    Public Position As Short
    Public Starter As Boolean
    Public Rookie As Boolean
    Public StartingPosition As Short

    ''' <summary>
    ''' Returns Nothing until SetTeam has been called, since the private string starts unset.
    ''' </summary>
    Public Function GetTeam() As String
        GetTeam = m_sTeam
    End Function
    Public Sub SetTeam(ByVal sTeam As String)
        m_sTeam = sTeam
    End Sub

    Public Function GetOpponent() As String
        GetOpponent = m_sOpponent
    End Function
    Public Sub SetOpponent(ByVal sOpponent As String)
        m_sOpponent = sOpponent
    End Sub

    Public Function GetGameID() As String

        GetGameID = m_sGameID
    End Function
    Public Sub SetGameID(ByVal sGameID As String)
        m_sGameID = sGameID
    End Sub
End Class
