' Keeps coach records. clsCoachList stores clsCoach objects in a FlexBag, passing each coach's
' CoachID as a string key. clsCoach holds most of its data in public fields. Names, password,
' photo and the skill arrays are private and reached only through Get/Set pairs. The setters store
' values unchanged and the string getters trim them on the way out. GetCoachPhoto picks an image
' file name by checking the graphics/coaches folder on disk.
Option Strict Off
Option Explicit On
Imports FlexBagLib

Public Class clsCoachList

    ''' <summary>
    ''' Created in the constructor; every other member dereferences it, so it must exist before Add,
    ''' Item, Count or Delete run.
    ''' </summary>
    Private m_CoachList As FlexBag

    Public Sub Add(ByVal oCoach As clsCoach)
        ' The key is the ID converted to text, so CoachID 12 is passed as the key "12".
        m_CoachList.Add(oCoach, CStr(oCoach.CoachID))

    End Sub

    ''' <summary>
    ''' Index goes to the bag unchanged as an Object. Because Option Strict is Off, the returned
    ''' item is converted to clsCoach at run time.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Object) As clsCoach
        Get
            Return m_CoachList.Item(Index)
        End Get
    End Property

    Public Function Count() As Short
        ' The bag's count is narrowed to Short on assignment.
        Count = m_CoachList.Count
    End Function

    Public Sub Delete(ByVal Index As Object)
        m_CoachList.Remove(Index)


    End Sub

    ''' <summary>
    ''' Allocates the backing bag; without it, the first member call would hit a null reference.
    ''' </summary>
    Sub New()
        m_CoachList = New FlexBagLib.FlexBagClass()
    End Sub
End Class
Public Class clsCoach

    Public CoachID As Short
    Dim m_sCoachPassword As String
    Dim m_sCoachFirstName As String
    Dim m_sCoachLastName As String
    Dim m_sCoachPhoto As String

    ''' <summary>
    ''' VB array bounds are inclusive, so (2) gives indices 0 to 2: three slots per skill. An index
    ''' outside that range throws IndexOutOfRangeException in the matching Get/Set.
    ''' </summary>
    Dim m_lOffSkill(2) As Short
    Dim m_lDefSkill(2) As Short
    Dim m_lDevPlayer(2) As Short
    Dim m_lScouting(2) As Short
    Dim m_lRecruiting(2) As Short
    Public CoachAge As Short
    Public CoachExperience As Short
    Public TeamID As Short
    Public UniqueCID As Integer
    Public Mentor As Short
    ''' <summary>
    ''' Holds 101 slots, indices 0 to 100, read and written only through GetProteges/SetProteges.
    ''' </summary>
    Dim m_lProteges(100) As Short
    Public IsProtege As Boolean
    Public AlmaMater As Short
    Public RecPoints As Short
    Public ScoutPoints As Short
    Public DevPoints As Short
    Public TransOff As Short
    Public NormalOff As Short
    Public MainDef As Short
    Public MainPress As Short
    Public OffFocus As Short
    Public OffPace As Short
    Public Rotation As Short
    Public PlayerPref As Short
    Public FullCtD As Short
    Public ZoneD As Short
    Public DefIntesity As Short
    Public CrashDefReb As Short
    Public CrashOffReb As Short
    Public Ambition As Short
    Public Academics As Short
    Public Discipline As Short
    Public Integrity As Short
    Public Level As Short
    Public CurrentRep As Short
    Public HistoricalRep As Short
    Public FireRating As Short
    Public Temper As Short
    Public Destiny As Short
    Public IsHuman As Boolean
    Public CoachWins As Short
    Public CoachLosses As Short
    Public ConfChamps As Short
    Public MainTournAppear As Short
    Public Sweet16s As Short
    Public Final4s As Short
    Public Championships As Short
    Public SecondTournAppear As Short
    Public SecondTournChamps As Short
    Public ThirdTournAppear As Short
    Public ThirdTournChamps As Short
    Public TwentyWinSeasons As Short
    Public ConfCOY As Short
    Public NationalCOY As Short
    Public AllConfPlayers As Short
    Public AllAmericanPlayers As Short
    Public NationalPOYs As Short
    Public DraftedPlayers As Short
    Public ContractYears As Short
    Public ContractPerYear As Integer
    Public CareerEarnings As Integer

    Public Function GetFirstName() As String
        ' Setters keep padding as given; trimming happens here on read, so callers always see the
        ' name without leading or trailing spaces.
        GetFirstName = Trim(m_sCoachFirstName)
    End Function

    Public Sub SetFirstName(ByVal sFirstName As String)
        m_sCoachFirstName = sFirstName
    End Sub

    Public Function GetLastName() As String
        GetLastName = Trim(m_sCoachLastName)
    End Function

    Public Sub SetLastName(ByVal sLastName As String)
        m_sCoachLastName = sLastName
    End Sub

    ''' <summary>
    ''' Returns only a file name, not a path, checked against the application folder's
    ''' graphics/coaches subfolder. It first looks for a lowercase first_last.jpg, then the stored
    ''' photo name, then falls back to default.jpg. For example, first name " Ab" and last name "Cd
    ''' " give "ab_cd.jpg" if that file exists.
    ''' </summary>
    Public Function GetCoachPhoto() As String

        If Dir(My.Application.Info.DirectoryPath & "/graphics/coaches/" & Trim(LCase(m_sCoachFirstName)) & "_" & Trim(LCase(m_sCoachLastName)) & ".jpg") = "" Then
            ' Reached only when the name-based file is absent; the stored photo name is trimmed
            ' before the existence check.
            If Dir(My.Application.Info.DirectoryPath & "/graphics/coaches/" & Trim(m_sCoachPhoto)) = "" Then
                GetCoachPhoto = "default.jpg"
            Else
                GetCoachPhoto = Trim(m_sCoachPhoto)
            End If
        Else
            GetCoachPhoto = Trim(LCase(m_sCoachFirstName)) & "_" & Trim(LCase(m_sCoachLastName)) & ".jpg"
        End If

    End Function

    Public Sub SetCoachPhoto(ByVal sPhoto As String)
        m_sCoachPhoto = sPhoto
    End Sub

    Public Function GetCoachPassword() As String
        GetCoachPassword = Trim(m_sCoachPassword)
    End Function

    Public Sub SetCoachPassword(ByVal sCoachPassword As String)
        m_sCoachPassword = sCoachPassword
    End Sub

    Public Function GetOffSkill(ByVal iIndex As Short) As Short
        ' iIndex must be 0 to 2; the same bound applies to every skill getter and setter.
        GetOffSkill = m_lOffSkill(iIndex)
    End Function

    ''' <summary>
    ''' Value comes first and index second, the order used by every indexed setter in this class.
    ''' </summary>
    Public Sub SetOffSkill(ByVal iOffSkill As Short, ByVal iIndex As Short)
        m_lOffSkill(iIndex) = iOffSkill
    End Sub

    Public Function GetDefSkill(ByVal iIndex As Short) As Short
        GetDefSkill = m_lDefSkill(iIndex)
    End Function

    Public Sub SetDefSkill(ByVal iDefSkill As Short, ByVal iIndex As Short)
        m_lDefSkill(iIndex) = iDefSkill
    End Sub

    Public Function GetScouting(ByVal iIndex As Short) As Short
        GetScouting = m_lScouting(iIndex)
    End Function

    Public Sub SetScouting(ByVal iScouting As Short, ByVal iIndex As Short)
        m_lScouting(iIndex) = iScouting
    End Sub

    Public Function GetRecruiting(ByVal iIndex As Short) As Short
        GetRecruiting = m_lRecruiting(iIndex)
    End Function

    Public Sub SetRecruiting(ByVal iRecruiting As Short, ByVal iIndex As Short)
        m_lRecruiting(iIndex) = iRecruiting
    End Sub

    Public Function GetDevPlayer(ByVal iIndex As Short) As Short
        GetDevPlayer = m_lDevPlayer(iIndex)
    End Function

    Public Sub SetDevPlayer(ByVal iDevPlayer As Short, ByVal iIndex As Short)
        m_lDevPlayer(iIndex) = iDevPlayer
    End Sub

    Public Function GetProteges(ByVal iIndex As Short) As Short
        ' iIndex must be 0 to 100 to stay inside m_lProteges.
        GetProteges = m_lProteges(iIndex)
    End Function

    Public Sub SetProteges(ByVal iProteges As Short, ByVal iIndex As Short)
        m_lProteges(iIndex) = iProteges
    End Sub
End Class
