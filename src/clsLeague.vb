' Holds league-wide state: counts, season and date values, option flags, tournament and region
' names, image folder paths, FTP details and two ranked polls. Most string data is private and
' exposed through Get/Set pairs. The setters store text unchanged, and most getters trim it when
' read, except the region and FTP getters, which return text as stored. The polls are
' two-dimensional arrays addressed by position and period, and every indexed setter takes the
' value before its indices.
Option Strict Off
Option Explicit On

Public Class clsLeague
    Dim m_sLeagueName As String
    Dim m_sSaveName As String
    Dim m_sMainTourn As String
    Dim m_sSecondTourn As String
    Dim m_sThirdTourn As String
    Public NumTeams As Short
    Public TotalPIDs As Integer
    Public TotalCIDs As Integer
    Public SeasonID As Short
    Public FirstYear As Short
    Public GameDate As Short
    Public AllowConfMove As Boolean
    Public AllowNoDeclare As Boolean
    Public NoFire As Boolean
    Public TeamLoaded As Short
    Public CoachLoaded As Short
    Public AutoSave As Boolean
    Public StopOnInjury As Boolean
    Public StopOnEmail As Boolean
    Public OutputPBP As Boolean
    Public AutoDepth As Boolean
    Public AutoManage As Boolean
    Public AutoOffseason As Boolean
    Public IsMPLeague As Boolean
    Public IsRelegationLeague As Boolean
    Public DisplayMode As Short
    Public LastHTML As Short
    ''' <summary>
    ''' Bounds are inclusive, giving 26 positions (0 to 25) by 3 periods (0 to 2); m_lWSPoll has the
    ''' same shape. Indices outside those ranges throw IndexOutOfRangeException.
    ''' </summary>
    Dim m_lAPPoll(25, 2) As Short
    Dim m_lWSPoll(25, 2) As Short
    Public NoRatings As Boolean
    Public AllowIllegalRec As Boolean
    ''' <summary>
    ''' Has 51 slots, indices 0 to 50, reached through GetNortonList/SetNortonList.
    ''' </summary>
    Dim m_lNortonList(50) As Short
    ''' <summary>
    ''' Has five slots, indices 0 to 4.
    ''' </summary>
    Dim m_sRegions(4) As String
    Dim m_sLeagueLogoPath As String
    Dim m_sFTPSite As String
    Dim m_sFTPUser As String
    Dim m_sFTPPassword As String
    Dim m_sCourtPath As String
    Dim m_sPhotoPath As String
    Dim m_sCoachPhotoPath As String
    Dim m_sLogoPath As String
    Dim m_sJerseyPath As String
    Dim m_sLeaguePassword As String

    Public Function GetNortonList(ByVal iIndex As Short) As Short
        GetNortonList = m_lNortonList(iIndex)
    End Function

    ''' <summary>
    ''' Value first, index second, matching the other indexed setters.
    ''' </summary>
    Public Sub SetNortonList(ByVal iNortonList As Short, ByVal iIndex As Short)
        m_lNortonList(iIndex) = iNortonList
    End Sub

    Public Function GetRegions(ByVal iIndex As Short) As String
        ' Unlike the other string getters, region names come back untrimmed.
        GetRegions = m_sRegions(iIndex)
    End Function

    Public Sub SetRegions(ByVal sRegions As String, ByVal iIndex As Short)
        m_sRegions(iIndex) = sRegions
    End Sub

    Public Function GetLeagueName() As String
        ' Returns the trimmed name; SetLeagueName stores whatever it is given, padding included.
        GetLeagueName = Trim(m_sLeagueName)
    End Function

    Public Sub SetLeagueName(ByVal sLeagueName As String)
        m_sLeagueName = sLeagueName
    End Sub

    Public Function GetSaveName() As String
        GetSaveName = Trim(m_sSaveName)
    End Function

    Public Sub SetSaveName(ByVal sSaveName As String)
        m_sSaveName = sSaveName
    End Sub

    Public Function GetMainTourn() As String
        GetMainTourn = Trim(m_sMainTourn)
    End Function

    Public Sub SetMainTourn(ByVal sMainTourn As String)
        m_sMainTourn = sMainTourn
    End Sub

    Public Function GetSecondTourn() As String
        GetSecondTourn = Trim(m_sSecondTourn)
    End Function

    Public Sub SetSecondTourn(ByVal sSecondTourn As String)
        m_sSecondTourn = sSecondTourn
    End Sub

    Public Function GetThirdTourn() As String
        GetThirdTourn = Trim(m_sThirdTourn)
    End Function

    Public Sub SetThirdTourn(ByVal sThirdTourn As String)
        m_sThirdTourn = sThirdTourn
    End Sub

    Public Function GetLeagueLogoPath() As String
        GetLeagueLogoPath = Trim(m_sLeagueLogoPath)
    End Function

    Public Sub SetLeagueLogoPath(ByVal sLeagueLogoPath As String)
        m_sLeagueLogoPath = sLeagueLogoPath
    End Sub

    ''' <summary>
    ''' The path getters all trim on read, so a padded stored path still yields a usable folder
    ''' string.
    ''' </summary>
    Public Function GetLogoPath() As String
        GetLogoPath = Trim(m_sLogoPath)
    End Function

    Public Sub SetLogoPath(ByVal sLogoPath As String)
        m_sLogoPath = sLogoPath
    End Sub

    Public Function GetCourtPath() As String
        GetCourtPath = Trim(m_sCourtPath)
    End Function

    Public Sub SetCourtPath(ByVal sCourtPath As String)
        m_sCourtPath = sCourtPath
    End Sub

    Public Function GetPhotoPath() As String
        GetPhotoPath = Trim(m_sPhotoPath)
    End Function

    Public Sub SetPhotoPath(ByVal sPhotoPath As String)
        m_sPhotoPath = sPhotoPath
    End Sub

    Public Function GetCoachPhotoPath() As String
        GetCoachPhotoPath = Trim(m_sCoachPhotoPath)
    End Function

    Public Sub SetCoachPhotoPath(ByVal sPhotoPath As String)
        m_sCoachPhotoPath = sPhotoPath
    End Sub

    Public Function GetJerseyPath() As String
        GetJerseyPath = Trim(m_sJerseyPath)
    End Function

    Public Sub SetJerseyPath(ByVal sJerseyPath As String)
        m_sJerseyPath = sJerseyPath
    End Sub

    Public Function GetLeaguePassword() As String
        GetLeaguePassword = Trim(m_sLeaguePassword)
    End Function

    Public Sub SetLeaguePassword(ByVal sLeaguePassword As String)
        m_sLeaguePassword = sLeaguePassword
    End Sub

    ''' <summary>
    ''' Reads by position then period, using the same order as m_lAPPoll's dimensions.
    ''' </summary>
    Public Function GetAPPoll(ByVal iIndex As Short, ByVal iPeriod As Short) As Short
        GetAPPoll = m_lAPPoll(iIndex, iPeriod)
    End Function

    ''' <summary>
    ''' The value comes first and is stored at (iIndex, iPeriod). For example, SetAPPoll(7, 1, 0)
    ''' makes GetAPPoll(1, 0) return 7.
    ''' </summary>
    Public Sub SetAPPoll(ByVal iTeam As Short, ByVal iIndex As Short, ByVal iPeriod As Short)
        m_lAPPoll(iIndex, iPeriod) = iTeam
    End Sub

    ''' <summary>
    ''' Same shape and argument order as the AP poll pair, but backed by m_lWSPoll.
    ''' </summary>
    Public Function GetWSPoll(ByVal iIndex As Short, ByVal iPeriod As Short) As Short
        GetWSPoll = m_lWSPoll(iIndex, iPeriod)
    End Function

    Public Sub SetWSPoll(ByVal iTeam As Short, ByVal iIndex As Short, ByVal iPeriod As Short)
        m_lWSPoll(iIndex, iPeriod) = iTeam
    End Sub

    ''' <summary>
    ''' The FTP getters return values exactly as stored, without Trim, so any padding reaches the
    ''' caller.
    ''' </summary>
    Public Function GetFTPSite() As String
        GetFTPSite = m_sFTPSite
    End Function

    Public Sub SetFTPSite(ByVal sFTPSite As String)
        m_sFTPSite = sFTPSite
    End Sub

    Public Function GetFTPUser() As String
        GetFTPUser = m_sFTPUser
    End Function

    Public Sub SetFTPUser(ByVal sFTPUser As String)
        m_sFTPUser = sFTPUser
    End Sub

    Public Function GetFTPPassword() As String
        GetFTPPassword = m_sFTPPassword
    End Function

    Public Sub SetFTPPassword(ByVal sFTPPassword As String)
        m_sFTPPassword = sFTPPassword
    End Sub

End Class
