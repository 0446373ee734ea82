Public Class clsConference

    Public ConferenceID As Short
    Public NumTeams As Short
    Public ConfTourn As Boolean
    Public NumInTourn As Short
    Public Prestige As Short
    Public NumDiv As Short

    ''' <summary>
    ''' Division names use indices 0 to 2.
    ''' </summary>
    Private sDivName(2) As String
    Private sConfType As String
    Private sTournType As String
    Private sConfName As String
    Private sConfAbbrev As String
    Private sLogoPath As String

    ''' <summary>
    ''' Team slots run 0 to 16, so a conference holds at most 17 team IDs. An index past 16 raises
    ''' IndexOutOfRangeException.
    ''' </summary>
    Private lTeams(16) As Short

    ''' <summary>
    ''' Strings are stored as passed and trimmed only when read.
    ''' </summary>
    Public Function GetConfType() As String
        'Returns the Conference Type.  Can be basketball (d1, d2, etc)

        GetConfType = Trim(sConfType)
    End Function

    Public Sub SetConfType(ByVal sConfType As String)
        'Sets the Conference Type.  Can be basketball (d1, d2, etc)

        Me.sConfType = sConfType
    End Sub

    Public Function GetTournType() As String
        'Uses this to determine what type of tournament the conference plays at the end of the year

        GetTournType = Trim(sTournType)
    End Function

    Public Sub SetTournType(ByVal sTournType As String)
        'Sets the tournament type

        Me.sTournType = sTournType
    End Sub

    Public Function GetConfName() As String
        'Gets the name of the Conference

        GetConfName = Trim(sConfName)
    End Function

    Public Sub SetConfName(ByVal sConfName As String)
        'sets the name of the Conference

        Me.sConfName = sConfName
    End Sub

    Public Function GetConfAbbrev() As String
        'gets the abbreviation of the Conference

        GetConfAbbrev = Trim(sConfAbbrev)
    End Function

    Public Sub SetConfAbbrev(ByVal sConfAbbrev As String)
        'sets the abbreviation of the Conference

        Me.sConfAbbrev = sConfAbbrev
    End Sub

    Public Function GetLogoPath() As String
        'Gets the name of the location fo the logo image for the Conference

        GetLogoPath = Trim(sLogoPath)
    End Function

    Public Sub SetLogoPath(ByVal sLogoPath As String)
        'sets the name of the location for the logo image for the Conference

        Me.sLogoPath = sLogoPath
    End Sub

    Public Function GetTeams(ByVal iIndex As Short) As Short
        'returns the id of the team at the iIndex position of the Teams array

        GetTeams = lTeams(iIndex)
    End Function

    ''' <summary>
    ''' The team ID comes first and the slot second.
    ''' </summary>
    Public Sub SetTeams(ByVal iTeams As Short, ByVal iIndex As Short)
        'Sets the team value to the iIndex position of the Teams array

        lTeams(iIndex) = iTeams
    End Sub

    Public Function GetDivName(ByVal iIndex As Short) As String
        'Returns the name value of the iIndex position of the DivName array

        GetDivName = Trim(sDivName(iIndex))
    End Function

    ''' <summary>
    ''' This stores a division name, not the conference name, at slot 0 to 2.
    ''' </summary>
    Public Sub SetDivName(ByVal sDivName As String, ByVal iIndex As Short)
        'Sets the name of the conf, iIndex is the position of the DivName array

        Me.sDivName(iIndex) = sDivName
    End Sub

End Class
