' Holds one school's full state: identity strings, prestige and rankings, records, recruiting and
' coaching lists, game-plan settings, substitution grids, history totals, media paths and colors.
' Scalar values are public fields; strings and arrays are private and reached through Get/Set
' pairs. String getters return the stored text trimmed while setters store it unchanged. Array
' setters take the value first and the index second, and every array is zero-based with its upper
' bound fixed at declaration, so an index past that bound raises IndexOutOfRangeException rather
' than growing the array.
Option Strict Off
Option Explicit On
Public Class clsTeam
Public TeamID As Short
''' <summary>
''' The name, city, state and abbreviation strings are stored exactly as set, padding included; only
''' their getters trim.
''' </summary>
Private sfTeamName As String
Private fsTeamNickname As String
Private sfCity As String
Private sfState As String
Private sfTeamAbbrev As String
Public NCRival As Short
Public CurrentPrestige As Short
Public HistoricalPrestige As Short
Public Rank As Short
Public RPI As Object
Public RPIRank As Short
Public ScholarshipsAvail As Short
''' <summary>
''' Each array below holds one more slot than its declared bound: iTransferContact has 11 (0 to 10),
''' iCallList and iWatchList 51, iGameTapes 11, iScoutLive and iHosting 4, iVisiting and iVisitPitch
''' 5.
''' </summary>
Private iTransferContact(10) As Short
Private iCallList(50) As Short
Private iWatchList(50) As Short
Private iGameTapes(10) As Short
Private iScoutLive(3) As Short
Private iHosting(3) As Short
Private iVisiting(4) As Short
Private iVisitPitch(4) As Short
Public QuestionsLeft As Short
Private iCoachCalled(50) As Short
Public NoScholYearsLeft As Short
Public NoTournYearsLeft As Short
Private iCoachID(4) As Short
Public DivisionID As Short
Public ConferenceID As Short
Public Wins As Short
Public Losses As Short
''' <summary>
''' WinPct is a Short that is not derived from Wins and Losses here, so it changes only when a
''' caller assigns it.
''' </summary>
Public WinPct As Short
Public ConfWins As Short
Public ConfLosses As Short
Public HomeWins As Short
Public HomeLosses As Short
Public AwayWins As Short
Public AwayLosses As Short
''' <summary>
''' Both arrays have 353 slots, 0 to 352, so any index valid for the win count is valid for the loss
''' count.
''' </summary>
Private ivsTeamW(352) As Short
Private ivsTeamL(352) As Short
''' <summary>
''' This field holds text; GetArena trims it on read.
''' </summary>
Private iArena As String
Public Capacity As Integer
Public Facilities As Short
Public Academics As Short
Public OrigBudget As Integer
Public CurrentBudget As Integer
''' <summary>
''' iRecReport has 13 slots (0 to 12) and iCampVisit 9 (0 to 8); unset slots read False.
''' </summary>
Private iRecReport(12) As Boolean
Private iCampVisit(8) As Boolean
Public ScheduleLevel As Short
''' <summary>
''' The three coach-offer arrays share bound 4, giving five slots each, so one index can address
''' matching entries in all three; nothing here forces the three to be set together.
''' </summary>
Private iCoachOffering(4) As Short
Private iCoachOfferSalary(4) As Integer
Private iCoachOfferYears(4) As Short
Public NumPlayers As Short
Public NumRedshirt As Short
Public HumanOwned As Boolean
''' <summary>
''' Running history totals; this class only stores them and never adds season results into them.
''' </summary>
Public TeamWins As Integer
Public TeamLosses As Integer
Public TeamConfChamp As Short
Public TeamMainTournAppear As Short
Public TeamSweet16s As Short
Public TeamFinal4s As Short
Public TeamChampionships As Short
Public TeamSecondTournAppear As Short
Public TeamSecondTournChamps As Short
Public TeamThirdTournAppear As Short
Public TeamThirdTournChamps As Short
''' <summary>
''' iDepthChart and iCurrentPlayers each have 16 slots, 0 to 15.
''' </summary>
Private iDepthChart(15) As Short
Private iCurrentPlayers(15) As Short
''' <summary>
''' Two 6 by 23 grids (first index 0 to 5, second 0 to 22) with separate storage; setting one never
''' changes the other.
''' </summary>
Private iSubMatrix(5, 22) As Short
Private iLockedMatrix(5, 22) As Short
''' <summary>
''' iPlaybook, iOffenseSets and iDefenseSets each have 11 slots, 0 to 10.
''' </summary>
Private iPlaybook(10) As Short
Public PressOpt As Short
Public TransOff As Short
Public NormalOff As Short
Private iOffenseSets(10) As Short
Private iDefenseSets(10) As Short
Public OffFocus As Short
Public OffPace As Short
Private iAssignedCoach(3) As Short
Private iPracticeSet(20) As Short
Private iTeamGoals(5) As Short
Public BracketBuster As Short
Private sfLogoPath As String
Private sfCourtPath As String
Private sfHomeJerseyPath As String
Private sfAwayJerseyPath As String
Private sfAlternateJerseyPath As String
'Team Color Support
Public PrimeColor As Integer
''' <summary>
''' The color values are plain Integers; this class applies no format or range check to them.
''' </summary>
Public SecondColor As Integer
Public NumberColorHome As Integer
Public NumberColorAway As Integer
Public NumberColorAlternate As Integer
Private sfTeamPassword As String

Public Function GetCityName() As String
    ' Strings.Trim turns a never-set Nothing field into an empty string, so getters never return
    ' Nothing; for example SetCityName("  Oak  ") then GetCityName gives "Oak".
    GetCityName = Trim(sfCity)
End Function

Public Sub SetCityName(ByVal sCityName As String)
    sfCity = sCityName
End Sub

Public Function GetSchoolName() As String
    GetSchoolName = Trim(sfTeamName)
End Function

Public Sub SetSchoolName(ByVal sSchoolName As String)
    sfTeamName = sSchoolName
End Sub

Public Function GetMascotName() As String
    GetMascotName = Trim(fsTeamNickname)
End Function

Public Sub SetMascotName(ByVal sMascotName As String)
    fsTeamNickname = sMascotName
End Sub

Public Function GetState() As String
    GetState = Trim(sfState)
End Function

Public Sub SetState(ByVal sState As String)
    sfState = sState
End Sub

Public Function GetTeamAbbrev() As String
    GetTeamAbbrev = Trim(sfTeamAbbrev)
End Function

Public Sub SetTeamAbbrev(ByVal sTeamAbbrev As String)
    sfTeamAbbrev = sTeamAbbrev
End Sub

Public Function GetArena() As String
    GetArena = Trim(iArena)
End Function

Public Sub SetArena(ByVal sArena As String)
    iArena = sArena
End Sub

Public Function GetTransferContact(ByVal iIndex As Short) As Short
    ' Reading a slot never set returns 0, the Short default.
    GetTransferContact = iTransferContact(iIndex)
End Function

Public Sub SetTransferContact(ByVal iTransferContact As Short, ByVal iIndex As Short)
    ' Me. picks the field array because the parameter of the same name hides it inside this
    ' method; the same pattern holds for every setter below that reuses a field name.
    Me.iTransferContact(iIndex) = iTransferContact
End Sub

Public Function GetCallList(ByVal iIndex As Short) As Short
    GetCallList = iCallList(iIndex)
End Function

Public Sub SetCallList(ByVal iCallList As Short, ByVal iIndex As Short)
    ' Value first, then index: SetCallList(42, 3) stores 42 in slot 3, which GetCallList(3) then
    ' returns.
    Me.iCallList(iIndex) = iCallList
End Sub

Public Function GetWatchList(ByVal iIndex As Short) As Short
    GetWatchList = iWatchList(iIndex)
End Function

Public Sub SetWatchList(ByVal iWatchList As Short, ByVal iIndex As Short)
    Me.iWatchList(iIndex) = iWatchList
End Sub

Public Function GetGameTapes(ByVal iIndex As Short) As Short
    GetGameTapes = iGameTapes(iIndex)
End Function

Public Sub SetGameTapes(ByVal iGameTapes As Short, ByVal iIndex As Short)
    Me.iGameTapes(iIndex) = iGameTapes
End Sub

Public Function GetScoutLive(ByVal iIndex As Short) As Short
    GetScoutLive = iScoutLive(iIndex)
End Function

Public Sub SetScoutLive(ByVal iScoutLive As Short, ByVal iIndex As Short)
    Me.iScoutLive(iIndex) = iScoutLive
End Sub

Public Function GetHosting(ByVal iIndex As Short) As Short
    GetHosting = iHosting(iIndex)
End Function

Public Sub SetHosting(ByVal iHosting As Short, ByVal iIndex As Short)
    Me.iHosting(iIndex) = iHosting
End Sub

Public Function GetVisiting(ByVal iIndex As Short) As Short
    GetVisiting = iVisiting(iIndex)
End Function

Public Sub SetVisiting(ByVal iVisiting As Short, ByVal iIndex As Short)
    Me.iVisiting(iIndex) = iVisiting
End Sub

Public Function GetVisitPitch(ByVal iIndex As Short) As Short
    GetVisitPitch = iVisitPitch(iIndex)
End Function

Public Sub SetVisitPitch(ByVal iVisitPitch As Short, ByVal iIndex As Short)
    Me.iVisitPitch(iIndex) = iVisitPitch
End Sub

Public Function GetCoachCalled(ByVal iIndex As Short) As Short
    GetCoachCalled = iCoachCalled(iIndex)
End Function

Public Sub SetCoachCalled(ByVal iCoachCalled As Short, ByVal iIndex As Short)
    Me.iCoachCalled(iIndex) = iCoachCalled
End Sub

Public Function GetRecReport(ByVal iIndex As Short) As Boolean
    GetRecReport = iRecReport(iIndex)
End Function

Public Sub SetRecReport(ByVal bRecReport As Boolean, ByVal iIndex As Short)
    Me.iRecReport(iIndex) = bRecReport
End Sub

Public Function GetCampVisit(ByVal iIndex As Short) As Boolean
    GetCampVisit = iCampVisit(iIndex)
End Function

Public Sub SetCampVisit(ByVal bCampVisit As Boolean, ByVal iIndex As Short)
    Me.iCampVisit(iIndex) = bCampVisit
End Sub

Public Function GetCoachOffering(ByVal iIndex As Short) As Short
    GetCoachOffering = iCoachOffering(iIndex)
End Function

Public Sub SetCoachOffering(ByVal iCoachOffering As Short, ByVal iIndex As Short)
    Me.iCoachOffering(iIndex) = iCoachOffering
End Sub

Public Function GetCoachOfferSalary(ByVal iIndex As Short) As Integer
    GetCoachOfferSalary = iCoachOfferSalary(iIndex)
End Function

Public Sub SetCoachOfferSalary(ByVal iCoachOfferSalary As Integer, ByVal iIndex As Short)
    Me.iCoachOfferSalary(iIndex) = iCoachOfferSalary
End Sub

Public Function GetCoachOfferYears(ByVal iIndex As Short) As Short
    GetCoachOfferYears = iCoachOfferYears(iIndex)
End Function

Public Sub SetCoachOfferYears(ByVal iCoachOfferYears As Short, ByVal iIndex As Short)
    Me.iCoachOfferYears(iIndex) = iCoachOfferYears
End Sub

Public Function GetDepthChart(ByVal iIndex As Short) As Short
    GetDepthChart = iDepthChart(iIndex)
End Function

Public Sub SetDepthChart(ByVal iDepthChart As Short, ByVal iIndex As Short)
    Me.iDepthChart(iIndex) = iDepthChart
End Sub

Public Function GetCoachID(ByVal iIndex As Short) As Short
    GetCoachID = iCoachID(iIndex)
End Function

Public Sub SetCoachID(ByVal iCoachID As Short, ByVal iIndex As Short)
    Me.iCoachID(iIndex) = iCoachID
End Sub

Public Function GetCurrentPlayers(ByVal iIndex As Short) As Short
    GetCurrentPlayers = iCurrentPlayers(iIndex)
End Function

Public Sub SetCurrentPlayers(ByVal iCurrentPlayers As Short, ByVal iIndex As Short)
    Me.iCurrentPlayers(iIndex) = iCurrentPlayers
End Sub

Public Function GetSubMatrix(ByVal iIndex As Short, ByVal iPeriod As Short) As Short
    ' The first argument picks the row, 0 to 5, the second the column, 0 to 22.
    GetSubMatrix = iSubMatrix(iIndex, iPeriod)
End Function

Public Sub SetSubMatrix(ByVal iPlayer As Short, ByVal iIndex As Short, ByVal iPeriod As Short)
    ' Value comes first: SetSubMatrix(7, 2, 10) writes 7 at row 2, column 10, and GetSubMatrix(2,
    ' 10) then returns 7; no Me. is needed because no parameter shares the field's name.
    iSubMatrix(iIndex, iPeriod) = iPlayer
End Sub

Public Function GetLockedMatrix(ByVal iIndex As Short, ByVal iPeriod As Short) As Short
    GetLockedMatrix = iLockedMatrix(iIndex, iPeriod)
End Function

Public Sub SetLockedMatrix(ByVal iPlayer As Short, ByVal iIndex As Short, ByVal iPeriod As Short)
    iLockedMatrix(iIndex, iPeriod) = iPlayer
End Sub

Public Function GetOffenseSets(ByVal iIndex As Short) As Short
    GetOffenseSets = iOffenseSets(iIndex)
End Function

Public Sub SetOffenseSets(ByVal iOffenseSets As Short, ByVal iIndex As Short)
    Me.iOffenseSets(iIndex) = iOffenseSets
End Sub

Public Function GetDefenseSets(ByVal iIndex As Short) As Short
    GetDefenseSets = iDefenseSets(iIndex)
End Function

Public Sub SetDefenseSets(ByVal iDefenseSets As Short, ByVal iIndex As Short)
    Me.iDefenseSets(iIndex) = iDefenseSets
End Sub

Public Function GetAssignedCoach(ByVal iIndex As Short) As Short
    GetAssignedCoach = iAssignedCoach(iIndex)
End Function

Public Sub SetAssignedCoach(ByVal iAssignedCoach As Short, ByVal iIndex As Short)
    Me.iAssignedCoach(iIndex) = iAssignedCoach
End Sub

Public Function GetPracticeSet(ByVal iIndex As Short) As Short
    GetPracticeSet = iPracticeSet(iIndex)
End Function

Public Sub SetPracticeSet(ByVal iPracticeSet As Short, ByVal iIndex As Short)
    Me.iPracticeSet(iIndex) = iPracticeSet
End Sub

Public Function GetTeamGoals(ByVal iIndex As Short) As Short
    GetTeamGoals = iTeamGoals(iIndex)
End Function

Public Sub SetTeamGoals(ByVal iTeamGoals As Short, ByVal iIndex As Short)
    Me.iTeamGoals(iIndex) = iTeamGoals
End Sub

Public Function GetvsTeamW(ByVal iIndex As Short) As Short
    ' Valid indexes are 0 to 352, far wider than the other lists in this class.
    GetvsTeamW = ivsTeamW(iIndex)
End Function

Public Sub SetvsTeamW(ByVal ivsTeamW As Short, ByVal iIndex As Short)
    ' Writes only this slot; Wins, Losses and the other record fields stay as they were.
    Me.ivsTeamW(iIndex) = ivsTeamW
End Sub

Public Function GetvsTeamL(ByVal iIndex As Short) As Short
    GetvsTeamL = ivsTeamL(iIndex)
End Function

Public Sub SetvsTeamL(ByVal ivsTeamL As Short, ByVal iIndex As Short)
    Me.ivsTeamL(iIndex) = ivsTeamL
End Sub

Public Function GetPlaybook(ByVal iIndex As Short) As Short
    GetPlaybook = iPlaybook(iIndex)
End Function

Public Sub SetPlaybook(ByVal iPlaybook As Short, ByVal iIndex As Short)
    Me.iPlaybook(iIndex) = iPlaybook
End Sub

Public Function GetLogoPath() As String
' Same trim-on-read rule as the name getters; a path set with trailing spaces comes back without
' them.
GetLogoPath = Trim(sfLogoPath)
End Function

Public Sub SetLogoPath(ByVal sLogoPath As String)
    sfLogoPath = sLogoPath
End Sub

Public Function GetCourtPath() As String
GetCourtPath = Trim(sfCourtPath)
End Function

Public Sub SetCourtPath(ByVal sCourtPath As String)
    sfCourtPath = sCourtPath
End Sub

Public Function GetHomeJerseyPath() As String
GetHomeJerseyPath = Trim(sfHomeJerseyPath)
End Function

Public Sub SetHomeJerseyPath(ByVal sHomeJerseyPath As String)
    sfHomeJerseyPath = sHomeJerseyPath
End Sub

Public Function GetAwayJerseyPath() As String
GetAwayJerseyPath = Trim(sfAwayJerseyPath)
End Function

Public Sub SetAwayJerseyPath(ByVal sAwayJerseyPath As String)
    sfAwayJerseyPath = sAwayJerseyPath
End Sub

Public Function GetAlternateJerseyPath() As String
GetAlternateJerseyPath = Trim(sfAlternateJerseyPath)
End Function

Public Sub SetAlternateJerseyPath(ByVal sAlternateJerseyPath As String)
    sfAlternateJerseyPath = sAlternateJerseyPath
End Sub

Public Function GetTeamPassword() As String
' Returns the stored text trimmed, so padding given to SetTeamPassword is dropped on read.
GetTeamPassword = Trim(sfTeamPassword)
End Function

Public Sub SetTeamPassword(ByVal sTeamPassword As String)
    sfTeamPassword = sTeamPassword
End Sub
End Class
