Option Strict Off
Option Explicit On
''' <summary>
''' Player record. Rating arrays such as iFGD hold 5 slots, 0 to 4, while iOffenseAware and
''' iDefenseAware hold 11, 0 to 10. An index outside those bounds throws IndexOutOfRangeException.
''' </summary>
Public Class clsPlayer

''' <summary>
''' clsPlayerList and clsStatsList both key on the text of this value when an entry is added.
''' </summary>
Public PlayerID As Short
Public UniquePID As Integer
Public TeamID As Short
Public Destiny As Short
''' <summary>
''' Each setter below stores its text exactly as given, so padding stays in the field and is removed
''' only when a getter reads it; SetFirstName(" Al ") keeps " Al " here while GetFirstName returns
''' "Al".
''' </summary>
Private sfFirstName As String
Private sfLastName As String
Private sfPhoto As String
''' <summary>
''' The five depth flags are separate fields with no link in this class, so setting one True leaves
''' the other four as they were.
''' </summary>
Public DepthPG As Boolean
Public DepthSG As Boolean
Public DepthSF As Boolean
Public DepthPF As Boolean
Public DepthC As Boolean
Public Redshirt As Boolean
Public RedshirtUsed As Boolean
Public RedshirtMed As Boolean
Public Scholarship As Boolean
Public Position As Short
Public Age As Short
Public Experience As Short
Public JerseyNum As Short
Public Height As Short
Public Weight As Short
Private sfDisplayHeight As String
Private sfHighSchool As String
Private sfHomeTown As String
Private sfHomeState As String
Public SAT As Short
Public GPA As Double
Public AttitudeC As Double
Public AttitudeT As Double
Public Consistency As Short
Public Rhythm As Short
Public Declaring As Boolean
Public Personality As Short
Public Durability As Short
Public WorkEthic As Short
Public Popularity As Short
Public PlayingTime As Short
''' <summary>
''' The scouted arrays use the same five-slot layout as the rating arrays below, so an index from 0
''' to 4 that works for GetScoutedCredits also works for GetFGD.
''' </summary>
Private iScoutedCredits(4) As Short
Private iScoutedPotential(4) As Short
Public PrefDunk As Short
Public PrefPost As Short
Public PrefDrive As Short
Public PrefJumper As Short
Public PrefPerim As Short
''' <summary>
''' Each rating array is reached through a Get that takes only an index and a Set that takes the
''' value first and the index second.
''' </summary>
Private iFGD(4) As Short
Private iFGI(4) As Short
Private iFGJ(4) As Short
Private iFT(4) As Short
Private iFG3(4) As Short
Private iScoring(4) As Short
Private iPassing(4) As Short
Private iHandling(4) As Short
Private iOReb(4) As Short
Private iDReb(4) As Short
Private iBlock(4) As Short
Private iSteal(4) As Short
Private iDefender(4) As Short
Private iDiscipline(4) As Short
Private iDrawFoul(4) As Short
Private iBballIQ(4) As Short
Private iAthletic(4) As Short
''' <summary>
''' These two arrays hold eleven slots. A loop over 0 to 4 written for the five-slot ratings leaves
''' slots 5 to 10 here unchanged, and a loop over 0 to 10 throws on every other rating array.
''' </summary>
Private iOffenseAware(10) As Short
Private iDefenseAware(10) As Short
Public Endurance As Short
Public TimeInjured As Short
Public InjuryLength As Short
Public DayInjured As Short
Public InjuryID As Short
Public SubOut As Short
Public Credits As Integer
Public CreditsPot As Integer
Public HighPoints As Short
Public HighRebounds As Short
Public HighAssists As Short
Public HighBlocks As Short
Public HighSteals As Short
Public PlayerOfGame As Short
Public PlayerOfWeek As Short
Public PlayerOfMonth As Short
Public RookieOfMonth As Short
Public DoubleDoubles As Short
Public TripleDoubles As Short
Public WeekScore As Integer
Public WeekG As Short
Public MonthScore As Integer
Public MonthG As Short

''' <summary>
''' Nothing until clsGameStatsList is first read.
''' </summary>
Private prvGameStats As clsPlayerGameStats

''' <summary>
''' Text getters trim on read and return an empty string for a field never set.
''' </summary>
Public Function GetFirstName() As String
    GetFirstName = Trim(sfFirstName)
End Function

''' <summary>
''' GetPhoto builds its file name from this stored field. It applies its own LCase and Trim, so " Al
''' " and "AL" both match al_... on disk.
''' </summary>
Public Sub SetFirstName(ByVal sFirstName As String)
    sfFirstName = sFirstName
End Sub

Public Function GetLastName() As String
    GetLastName = Trim(sfLastName)
End Function

Public Sub SetLastName(ByVal sLastName As String)
    sfLastName = sLastName
End Sub

''' <summary>
''' The disk is checked in this order. First graphics/players/first_last.jpg, with both names
''' lowercased and trimmed; then graphics/players/fac/ plus the stored photo name; otherwise
''' default.jpg. The result is relative to graphics/players, so first name " Al " with last name
''' "Di" gives "al_di.jpg". Every call queries the file system.
''' </summary>
Public Function GetPhoto() As String
    ' Dir returns an empty string when nothing on disk matches the pattern, which sends control to
    ' the fallback branch. The path is built from the application directory, so the result does
    ' not depend on the current working directory.
    If Dir(My.Application.Info.DirectoryPath & "/graphics/players/" & Trim(LCase(sfFirstName)) & "_" & Trim(LCase(sfLastName)) & ".jpg") = "" Then
        ' Only Trim is applied to the stored photo name here, so its case is passed through as
        ' stored, unlike the lowercased first_last lookup above.
        If Dir(My.Application.Info.DirectoryPath & "/graphics/players/fac/" & Trim(sfPhoto)) = "" Then
            ' The fallback is returned without checking the disk, so a caller gets default.jpg
            ' even when that file is absent.
            GetPhoto = "default.jpg"
        Else
            ' The "fac/" prefix is part of the returned value, so joining it to graphics/players
            ' reaches the subfolder that Dir just checked.
            GetPhoto = "fac/" & Trim(sfPhoto)
        End If
    Else
        ' The name is rebuilt without the directory, so only the relative part is returned. For
        ' first name " Al " and last name "Di", Dir checks .../graphics/players/al_di.jpg and the
        ' function returns "al_di.jpg".
        GetPhoto = Trim(LCase(sfFirstName)) & "_" & Trim(LCase(sfLastName)) & ".jpg"
    End If
End Function

''' <summary>
''' Returns the stored name trimmed, without the file check or fallback that GetPhoto applies.
''' </summary>
Public Function GetPhotoPath() As String
    GetPhotoPath = Trim(sfPhoto)
End Function

''' <summary>
''' This single stored value is read both by the fac lookup in GetPhoto and, unchanged apart from
''' trimming, by GetPhotoPath.
''' </summary>
Public Sub SetPhoto(ByVal sPhoto As String)
    sfPhoto = sPhoto
End Sub

Public Function GetDisplayHeight() As String
GetDisplayHeight = Trim(sfDisplayHeight)
End Function

Public Sub SetDisplayHeight(ByVal sDisplayHeight As String)
    sfDisplayHeight = sDisplayHeight
End Sub

Public Function GetHighSchool() As String
GetHighSchool = Trim(sfHighSchool)
End Function

Public Sub SetHighSchool(ByVal sHighSchool As String)
    sfHighSchool = sHighSchool
End Sub

Public Function GetHomeTown() As String
GetHomeTown = Trim(sfHomeTown)
End Function

Public Sub SetHomeTown(ByVal sHomeTown As String)
    sfHomeTown = sHomeTown
End Sub

Public Function GetHomeState() As String
GetHomeState = Trim(sfHomeState)
End Function

Public Sub SetHomeState(ByVal sHomeState As String)
    sfHomeState = sHomeState
End Sub

''' <summary>
''' No getter needs Me., because its only parameter is the index and nothing hides the array field.
''' </summary>
Public Function GetScoutedCredits(ByVal iIndex As Short) As Short
    GetScoutedCredits = iScoutedCredits(iIndex)
End Function

''' <summary>
''' Me. is required because the parameter hides the field; without it the array is left unchanged.
''' </summary>
Public Sub SetScoutedCredits(ByVal iScoutedCredits As Short, ByVal iIndex As Short)
    Me.iScoutedCredits(iIndex) = iScoutedCredits
End Sub

Public Function GetScoutedPotential(ByVal iIndex As Short) As Short
    GetScoutedPotential = iScoutedPotential(iIndex)
End Function

Public Sub SetScoutedPotential(ByVal iScoutedPotential As Short, ByVal iIndex As Short)
    Me.iScoutedPotential(iIndex) = iScoutedPotential
End Sub

Public Function GetFGD(ByVal iIndex As Short) As Short
    GetFGD = iFGD(iIndex)
End Function

''' <summary>
''' Value and index are both Short, so swapped arguments still compile. SetFGD(70, 3) stores 70 in
''' slot 3, while SetFGD(3, 70) throws IndexOutOfRangeException because slot 70 does not exist.
''' </summary>
Public Sub SetFGD(ByVal iFGD As Short, ByVal iIndex As Short)
    Me.iFGD(iIndex) = iFGD
End Sub

Public Function GetFGI(ByVal iIndex As Short) As Short
    GetFGI = iFGI(iIndex)
End Function

Public Sub SetFGI(ByVal iFGI As Short, ByVal iIndex As Short)
    Me.iFGI(iIndex) = iFGI
End Sub

Public Function GetFGJ(ByVal iIndex As Short) As Short
    GetFGJ = iFGJ(iIndex)
End Function

Public Sub SetFGJ(ByVal iFGJ As Short, ByVal iIndex As Short)
    Me.iFGJ(iIndex) = iFGJ
End Sub

Public Function GetFT(ByVal iIndex As Short) As Short
    GetFT = iFT(iIndex)
End Function

Public Sub SetFT(ByVal iFT As Short, ByVal iIndex As Short)
    Me.iFT(iIndex) = iFT
End Sub

Public Function GetFG3(ByVal iIndex As Short) As Short
    GetFG3 = iFG3(iIndex)
End Function

Public Sub SetFG3(ByVal iFG3 As Short, ByVal iIndex As Short)
    Me.iFG3(iIndex) = iFG3
End Sub

Public Function GetScoring(ByVal iIndex As Short) As Short
    GetScoring = iScoring(iIndex)
End Function

Public Sub SetScoring(ByVal iScoring As Short, ByVal iIndex As Short)
    Me.iScoring(iIndex) = iScoring
End Sub

Public Function GetPassing(ByVal iIndex As Short) As Short
    GetPassing = iPassing(iIndex)
End Function

Public Sub SetPassing(ByVal iPassing As Short, ByVal iIndex As Short)
    Me.iPassing(iIndex) = iPassing
End Sub

Public Function GetHandling(ByVal iIndex As Short) As Short
    GetHandling = iHandling(iIndex)
End Function

Public Sub SetHandling(ByVal iHandling As Short, ByVal iIndex As Short)
    Me.iHandling(iIndex) = iHandling
End Sub

Public Function GetOReb(ByVal iIndex As Short) As Short
    GetOReb = iOReb(iIndex)
End Function

Public Sub SetOReb(ByVal iOReb As Short, ByVal iIndex As Short)
    Me.iOReb(iIndex) = iOReb
End Sub

Public Function GetDReb(ByVal iIndex As Short) As Short
    GetDReb = iDReb(iIndex)
End Function

Public Sub SetDReb(ByVal iDReb As Short, ByVal iIndex As Short)
    Me.iDReb(iIndex) = iDReb
End Sub

Public Function GetBlock(ByVal iIndex As Short) As Short
    GetBlock = iBlock(iIndex)
End Function

Public Sub SetBlock(ByVal iBlock As Short, ByVal iIndex As Short)
    Me.iBlock(iIndex) = iBlock
End Sub

Public Function GetSteal(ByVal iIndex As Short) As Short
    GetSteal = iSteal(iIndex)
End Function

Public Sub SetSteal(ByVal iSteal As Short, ByVal iIndex As Short)
    Me.iSteal(iIndex) = iSteal
End Sub

Public Function GetDefender(ByVal iIndex As Short) As Short
    GetDefender = iDefender(iIndex)
End Function

Public Sub SetDefender(ByVal iDefender As Short, ByVal iIndex As Short)
    Me.iDefender(iIndex) = iDefender
End Sub

Public Function GetDiscipline(ByVal iIndex As Short) As Short
    GetDiscipline = iDiscipline(iIndex)
End Function

Public Sub SetDiscipline(ByVal iDiscipline As Short, ByVal iIndex As Short)
    Me.iDiscipline(iIndex) = iDiscipline
End Sub

Public Function GetDrawFoul(ByVal iIndex As Short) As Short
    GetDrawFoul = iDrawFoul(iIndex)
End Function

Public Sub SetDrawFoul(ByVal iDrawFoul As Short, ByVal iIndex As Short)
    Me.iDrawFoul(iIndex) = iDrawFoul
End Sub

Public Function GetBballIQ(ByVal iIndex As Short) As Short
    GetBballIQ = iBballIQ(iIndex)
End Function

Public Sub SetBballIQ(ByVal iBballIQ As Short, ByVal iIndex As Short)
    Me.iBballIQ(iIndex) = iBballIQ
End Sub

Public Function GetAthletic(ByVal iIndex As Short) As Short
    GetAthletic = iAthletic(iIndex)
End Function

Public Sub SetAthletic(ByVal iAthletic As Short, ByVal iIndex As Short)
    Me.iAthletic(iIndex) = iAthletic
End Sub

Public Function GetOffenseAware(ByVal iIndex As Short) As Short
    GetOffenseAware = iOffenseAware(iIndex)
End Function

''' <summary>
''' This setter takes indices from 0 to 10, so an index that is valid here can throw when it is
''' passed to SetFGD or to another five-slot setter.
''' </summary>
Public Sub SetOffenseAware(ByVal iOffenseAware As Short, ByVal iIndex As Short)
    Me.iOffenseAware(iIndex) = iOffenseAware
End Sub

Public Function GetDefenseAware(ByVal iIndex As Short) As Short
    GetDefenseAware = iDefenseAware(iIndex)
End Function

Public Sub SetDefenseAware(ByVal iDefenseAware As Short, ByVal iIndex As Short)
    Me.iDefenseAware(iIndex) = iDefenseAware
End Sub
''' <summary>
''' The getter never returns Nothing. An unset or cleared instance is replaced by a new one on read,
''' so assigning Nothing makes the next read start from a fresh object.
''' </summary>
Public Property clsGameStatsList() As clsPlayerGameStats
    Get
        ' The object is created lazily on the first read. Every later read returns that same
        ' instance, so changes made through the returned object stay on this player.
        If prvGameStats Is Nothing Then
            prvGameStats = New clsPlayerGameStats
        End If

        clsGameStatsList = prvGameStats
    End Get
    Set(ByVal Value As clsPlayerGameStats)
        ' The reference is stored as given, because clsPlayerGameStats is a reference type (the
        ' getter tests it with Is Nothing). Assigning one player's object to another player
        ' therefore makes both share a single instance, and an update through either one is seen
        ' by both.
        prvGameStats = Value
    End Set
End Property
End Class
