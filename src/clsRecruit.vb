''' <summary>
''' Every rating array below is declared with an upper bound, so it holds indices 0 to that bound.
''' An index outside that range raises IndexOutOfRangeException from the Get and Set methods.
''' </summary>
Public Class clsRecruit

    'Defines a Recruit object.  Each recruitable player is one of these objects.
    Public RecruitID As Short

    Private sFirstName As String
    Private sLastName As String
    Private sPhoto As String
    Public Position As Short
    Public Age As Short
    Public Year As Short
    Public Height As Short
    Public Weight As Short
    Private sDisplayHeight As String
    Private sHighSchool As String
    Private sHomeTown As String
    Private sHomeState As String
    Public WillDeclare As Boolean
    '
    Public SAT As Short
    Public GPA As Double
    Public Personality As Short
    Public Consistency As Short
    Public Durability As Short
    Public WorkEthic As Short
    Public Popularity As Short
    '
    Public PrefDunk As Short
    Public PrefPost As Short
    Public PrefDrive As Short
    Public PrefJumper As Short
    Public PrefPerim As Short

    ''' <summary>
    ''' Indices 0 to 2. CPlayerDev treats 1 as the current rating and 2 as the target it develops
    ''' toward, and never touches 0.
    ''' </summary>
    Private iFGD(2) As Short
    Private iFGI(2) As Short
    Private iFGJ(2) As Short
    ''' <summary>
    ''' This holds the free throw rating behind GetFT and SetFT.
    ''' </summary>
    Private FTArr(2) As Short
    Private iFG3(2) As Short
    Private iScoring(2) As Short
    Private iPassing(2) As Short
    Private iHandling(2) As Short
    Private iOReb(2) As Short
    Private iDReb(2) As Short
    Private iBlock(2) As Short
    Private iSteal(2) As Short
    Private iDefender(2) As Short
    Private iDiscipline(2) As Short
    Private iDrawFoul(2) As Short
    Private iBballIQ(2) As Short
    Private iAthletic(2) As Short
    ''' <summary>
    ''' Indices 0 to 10 for both awareness arrays.
    ''' </summary>
    Private iOffenseAware(10) As Short
    Private iDefenseAware(10) As Short

    Public Endurance As Short
    Public Credits As Integer
    Public CreditsPot As Integer

    'New 2/1: Stats
    Public PPG As Double
    Public RPG As Double
    Public APG As Double
    Public SPG As Double
    Public BPG As Double
    Public TOPG As Double
    Public MPG As Double
    Public FGAPG As Double
    Public FG3APG As Double
    Public FGPercent As Double
    Public FG3Percent As Double
    Public FTPercent As Double
    Public FPG As Double


    ''' <summary>
    ''' These six arrays are sized 0 to 352, the same bound CPlayerDev uses for its per-team array.
    ''' They are Public, so they can also be written without the Set methods.
    ''' </summary>
    Public PointsSpent(352) As Short
    Public Interest(352) As Short
    Public ScoutedCredits(352) As Integer
    Public Bribes(352) As Short
    Public ScholarshipOffer(352) As Boolean
    Public Visited(352) As Boolean
    Public Verbal As Boolean
    Public Signed As Boolean
    Public Qualified As Boolean
    Public CommittedTeam As Short

    'High School rankings.  Used to evaluate how good a high school player is
    Private iWSSNRank(4) As Short
    Private iWSSNRankLast(4) As Short
    Private iNationalRank(2) As Short
    Private iNationalRankLast(2) As Short
    Private iRegionRank(2) As Short
    Private iRegionRankLast(2) As Short

    Public ParentInfluence As Short
    Public CampAttend As Short
    'Undefined, 3 as of 1/30
    Public NumParents As Short
    Public ParentsWealth As Short
    ''' <summary>
    ''' Bounds are 0 to 5 here, 0 to 10 for PlayerTop, 0 to 6 for both Wants arrays and 0 to 2 for
    ''' ParentsSchools.
    ''' </summary>
    Private iParentsTop(5) As Short
    Private iPlayerTop(10) As Short
    Private iPlayerWants(6) As Short
    Private iParentWants(6) As Short
    Private iParentsSchools(2) As Short

    ''' <summary>
    ''' The arrays are allocated by their field declarations, so every slot starts at 0 or False
    ''' before any Set call.
    ''' </summary>
    Public Sub New()
        '11/21 - Do NOT remove.
    End Sub


    ''' <summary>
    ''' All name and place strings are stored as passed and trimmed only when read.
    ''' </summary>
    Public Function GetFirstName() As String
        'Returns the FirstName of the player

        GetFirstName = Trim(sFirstName)
    End Function

    Public Sub SetFirstName(ByVal sFirstName As String)
        'Sets the value of FirstName.  Value comes into the routine.

        Me.sFirstName = sFirstName
    End Sub

    Public Function GetLastName() As String
        'returns the LastName of the player.  Valued blank when the object is created

        GetLastName = Trim(sLastName)
    End Function

    Public Sub SetLastName(ByVal sLastName As String)
        'Value comes in and is set to the LastName variable

        Me.sLastName = sLastName
    End Sub


    ''' <summary>
    ''' The disk is checked on every call. A photo named after the player (lowercase first_last.jpg)
    ''' wins over the assigned fac/ photo, which wins over default.jpg. Results are relative to
    ''' graphics/players.
    ''' </summary>
    Public Function GetPhoto() As String

        'Path to the Photo of the player.  Set once when generated.
        If Dir(My.Application.Info.DirectoryPath & "/graphics/players/" & Trim(LCase(sFirstName)) & "_" & Trim(LCase(sLastName)) & ".jpg") = "" Then
            'Photo hasn't already been created for player, so player must pick a photo randomly
            If Dir(My.Application.Info.DirectoryPath & "/graphics/players/" & "fac/" & Trim(sPhoto)) = "" Then
                ' default.jpg is returned without the fac/ prefix and without checking that it
                ' exists.
                GetPhoto = "default.jpg"
            Else
                GetPhoto = "fac/" & Trim(sPhoto)
            End If
        Else
            'Player already has their own photo defined
            GetPhoto = Trim(LCase(sFirstName)) & "_" & Trim(LCase(sLastName)) & ".jpg"
        End If
    End Function

    ''' <summary>
    ''' Returns the stored photo name without any file check, unlike GetPhoto.
    ''' </summary>
    Public Function GetBasePhoto() As String

        GetBasePhoto = Trim(sPhoto)
    End Function

    ''' <summary>
    ''' Returns the same trimmed value as GetBasePhoto, not the resolved path from GetPhoto.
    ''' </summary>
    Public Function GetPhotoPath() As String

        GetPhotoPath = Trim(sPhoto)
    End Function

    Public Sub SetPhoto(ByVal sPhoto As String)

        Me.sPhoto = sPhoto
    End Sub


    Public Function GetDisplayHeight() As String
        'Returns the String value of the height in feet and inches.  Example is 6-5 for a 6'5 player

        GetDisplayHeight = Trim(sDisplayHeight)
    End Function

    ''' <summary>
    ''' The format is not checked here.
    ''' </summary>
    Public Sub SetDisplayHeight(ByVal sDisplayHeight As String)
        'Sets the displayHeight.  Comes into the routine as ##-## where ## is a number value.  Example is 6-5.

        Me.sDisplayHeight = sDisplayHeight
    End Sub

    Public Function GetHighSchool() As String
        'Returns the high school of the player.  String is returned

        GetHighSchool = Trim(sHighSchool)
    End Function

    Public Sub SetHighSchool(ByVal sHighSchool As String)
        'Sets the high school of the player.

        Me.sHighSchool = sHighSchool
    End Sub

    Public Function GetHomeTown() As String
        'returns the home town of the player as a string

        GetHomeTown = Trim(sHomeTown)
    End Function

    Public Sub SetHomeTown(ByVal sHomeTown As String)
        'Sets the home town of the player

        Me.sHomeTown = sHomeTown
    End Sub

    Public Function GetHomeState() As String
        'Returns the home state of the player

        GetHomeState = Trim(sHomeState)
    End Function

    Public Sub SetHomeState(ByVal sHomeState As String)
        'Sets the home state of the player

        Me.sHomeState = sHomeState
    End Sub

    Public Function GetFGD(ByVal iIndex As Short) As Short
        GetFGD = iFGD(iIndex)
    End Function

    ''' <summary>
    ''' The value comes first and the index second, which is the reverse of what a reader might
    ''' expect. All rating setters follow this order.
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
        GetFT = FTArr(iIndex)
    End Function

    Public Sub SetFT(ByVal iFT As Short, ByVal iIndex As Short)
        FTArr(iIndex) = iFT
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
    ''' Index 0 to 352, matching the per-team arrays.
    ''' </summary>
    Public Function GetPointsSpent(ByVal iIndex As Short) As Short
        GetPointsSpent = PointsSpent(iIndex)
    End Function

    Public Sub SetPointsSpent(ByVal iPointsSpent As Short, ByVal iIndex As Short)
        PointsSpent(iIndex) = iPointsSpent
    End Sub

    Public Function GetInterest(ByVal iIndex As Short) As Short
        GetInterest = Interest(iIndex)
    End Function

    Public Sub SetInterest(ByVal iInterest As Short, ByVal iIndex As Short)
        Interest(iIndex) = iInterest
    End Sub

    Public Function GetScoutedCredits(ByVal iIndex As Short) As Integer
        GetScoutedCredits = ScoutedCredits(iIndex)
    End Function

    Public Sub SetScoutedCredits(ByVal iScoutedCredits As Integer, ByVal iIndex As Short)
        ScoutedCredits(iIndex) = iScoutedCredits
    End Sub

    Public Function GetBribes(ByVal iIndex As Short) As Short
        GetBribes = Bribes(iIndex)
    End Function

    Public Sub SetBribes(ByVal iBribes As Short, ByVal iIndex As Short)
        Bribes(iIndex) = iBribes
    End Sub

    Public Function GetScholarshipOffer(ByVal iIndex As Short) As Boolean
        GetScholarshipOffer = ScholarshipOffer(iIndex)
    End Function

    Public Sub SetScholarshipOffer(ByVal bScholarshipOffer As Boolean, ByVal iIndex As Short)
        ScholarshipOffer(iIndex) = bScholarshipOffer
    End Sub

    Public Function GetVisited(ByVal iIndex As Short) As Boolean
        GetVisited = Visited(iIndex)
    End Function

    Public Sub SetVisited(ByVal bVisited As Boolean, ByVal iIndex As Short)
        Visited(iIndex) = bVisited
    End Sub

    ''' <summary>
    ''' Index 0 to 4.
    ''' </summary>
    Public Function GetWSSNRank(ByVal iIndex As Short) As Short
        'Gets the rank per WSSN of the high school player.  Returns the rank.
        'Rank is 6 years in the past
        GetWSSNRank = iWSSNRank(iIndex)
    End Function

    Public Sub SetWSSNRank(ByVal iWSSNRank As Short, ByVal iIndex As Short)
        'Sets the value of the WSSN rank.
        'Rank is 6 years in the past
        Me.iWSSNRank(iIndex) = iWSSNRank
    End Sub

    Public Function GetWSSNRankLast(ByVal iIndex As Short) As Short
        'Gets the rank per WSSN of the high school player.  Returns the rank.
        '*Rank is only 1 year in the past to keep possible recruits interested
        GetWSSNRankLast = iWSSNRankLast(iIndex)
    End Function

    Public Sub SetWSSNRankLast(ByVal iWSSNRankLast As Short, ByVal iIndex As Short)
        'Sets the value of the WSSN rank.
        '*Rank is only 1 year in the past
        Me.iWSSNRankLast(iIndex) = iWSSNRankLast
    End Sub

    ''' <summary>
    ''' Index 0 to 2.
    ''' </summary>
    Public Function GetNationalRank(ByVal iIndex As Short) As Short
        'Same as GetWSSNRank except it's only for the Big3 recruits

        GetNationalRank = iNationalRank(iIndex)
    End Function

    Public Sub SetNationalRank(ByVal iNationalRank As Short, ByVal iIndex As Short)
        'Same as above

        Me.iNationalRank(iIndex) = iNationalRank
    End Sub

    Public Function GetNationalRankLast(ByVal iIndex As Short) As Short
        'Same as GetWSSNRank except it's only for the Big3 recruits

        GetNationalRankLast = iNationalRankLast(iIndex)
    End Function

    Public Sub SetNationalRankLast(ByVal iNationalRankLast As Short, ByVal iIndex As Short)
        'Same as above

        Me.iNationalRankLast(iIndex) = iNationalRankLast
    End Sub

    ''' <summary>
    ''' Index 0 to 2.
    ''' </summary>
    Public Function GetRegionRank(ByVal iIndex As Short) As Short
        'Same as GetWSSNRank except it's only for the Regional recruits

        GetRegionRank = iRegionRank(iIndex)
    End Function

    Public Sub SetRegionRank(ByVal iRegionRank As Short, ByVal iIndex As Short)
        'Same as above

        Me.iRegionRank(iIndex) = iRegionRank
    End Sub

    Public Function GetRegionRankLast(ByVal iIndex As Short) As Short
        'Same as GetWSSNRank except it's only for the Regional recruits

        GetRegionRankLast = iRegionRankLast(iIndex)
    End Function

    Public Sub SetRegionRankLast(ByVal iRegionRankLast As Short, ByVal iIndex As Short)
        'Same as above

        Me.iRegionRankLast(iIndex) = iRegionRankLast
    End Sub

    ''' <summary>
    ''' Index 0 to 5.
    ''' </summary>
    Public Function GetParentsTop(ByVal iIndex As Short) As Short

        GetParentsTop = iParentsTop(iIndex)
    End Function

    Public Sub SetParentsTop(ByVal iParentsTop As Short, ByVal iIndex As Short)

        Me.iParentsTop(iIndex) = iParentsTop
    End Sub

    ''' <summary>
    ''' Index 0 to 10.
    ''' </summary>
    Public Function GetPlayerTop(ByVal iIndex As Short) As Short

        GetPlayerTop = iPlayerTop(iIndex)
    End Function

    Public Sub SetPlayerTop(ByVal iPlayerTop As Short, ByVal iIndex As Short)

        Me.iPlayerTop(iIndex) = iPlayerTop
    End Sub

    ''' <summary>
    ''' Index 0 to 6.
    ''' </summary>
    Public Function GetPlayerWants(ByVal iIndex As Short) As Short

        GetPlayerWants = iPlayerWants(iIndex)
    End Function

    Public Sub SetPlayerWants(ByVal iPlayerWants As Short, ByVal iIndex As Short)

        Me.iPlayerWants(iIndex) = iPlayerWants
    End Sub

    ''' <summary>
    ''' Index 0 to 6.
    ''' </summary>
    Public Function GetParentWants(ByVal iIndex As Short) As Short

        GetParentWants = iParentWants(iIndex)
    End Function

    Public Sub SetParentWants(ByVal iParentWants As Short, ByVal iIndex As Short)

        Me.iParentWants(iIndex) = iParentWants
    End Sub

    ''' <summary>
    ''' Index 0 to 2.
    ''' </summary>
    Public Function GetParentsSchools(ByVal iIndex As Short) As Short

        GetParentsSchools = iParentsSchools(iIndex)
    End Function

    Public Sub SetParentsSchools(ByVal iParentsSchools As Short, ByVal iIndex As Short)

        Me.iParentsSchools(iIndex) = iParentsSchools
    End Sub


End Class
