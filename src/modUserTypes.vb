''' <summary>
''' Declares the value-type records that hold coach, conference, player, team, schedule, recruiting,
''' league and statistics data in memory. Each record is a Structure of public fields. Every record
''' with array fields has an Initialize method that allocates each array to a fixed upper bound;
''' until it runs, those arrays are Nothing and indexing them throws. Because these are value types,
''' assigning a record copies its scalar fields, but the copy and the original share the same array
''' objects. The one cross-record rule is that arrays meant to be read with a common index are given
''' equal bounds.
''' </summary>
Module modUserTypes
    Public Structure Coach_Input
        Dim CoachID As Short
        ''' <summary>
        ''' Held as Integer while CoachID is Short, so it can exceed 32767; League_Input.TotalCIDs
        ''' is Integer as well.
        ''' </summary>
        Dim UniqueCID As Integer
        Dim TeamID As Short
        Dim Level As Short
        Dim IsHuman As Boolean
        Dim CoachPassword As String
        Dim FirstName As String
        Dim LastName As String
        Dim CoachPhoto As String
        Dim CoachAge As Short
        Dim CoachExperience As Short
        ''' <summary>
        ''' OffSkill, DefSkill, DevPlayer, Scouting and Recruiting each get upper bound 2 in
        ''' Initialize, giving three slots, 0 through 2.
        ''' </summary>
        Dim OffSkill() As Short
        Dim DefSkill() As Short
        Dim DevPlayer() As Short
        Dim Scouting() As Short
        Dim Recruiting() As Short
        Dim Mentor As Short
        ''' <summary>
        ''' Initialize gives this upper bound 100, i.e. 101 slots, while Mentor beside it is a
        ''' single Short.
        ''' </summary>
        Dim Proteges() As Short
        Dim IsProtege As Boolean
        Dim AlmaMater As Short
        Dim RecPoints As Short
        Dim ScoutPoints As Short
        Dim DevPoints As Short
        Dim TransOff As Short
        Dim NormalOff As Short
        Dim MainDef As Short
        Dim MainPress As Short
        Dim OffPace As Short
        Dim OffFocus As Short
        Dim Rotation As Short
        Dim PlayerPref As Short
        Dim FullCtD As Short
        Dim ZoneD As Short
        Dim DefIntesity As Short
        Dim CrashDefReb As Short
        Dim CrashOffReb As Short
        Dim Ambition As Short
        Dim Academics As Short
        Dim Discipline As Short
        Dim Integrity As Short
        Dim CurrentRep As Short
        Dim HistoricalRep As Short
        Dim FireRating As Short
        Dim Temper As Short
        Dim Destiny As Short
        Dim CoachWins As Short
        Dim CoachLosses As Short
        Dim ConfChamps As Short
        Dim MainTournAppear As Short
        Dim Sweet16s As Short
        Dim Final4s As Short
        Dim Championships As Short
        Dim SecondTournAppear As Short
        Dim SecondTournChamps As Short
        Dim ThirdTournAppear As Short
        Dim ThirdTournChamps As Short
        Dim TwentyWinSeasons As Short
        Dim ConfCOY As Short
        Dim NationalCOY As Short
        Dim AllConfPlayers As Short
        Dim AllAmericanPlayers As Short
        Dim NationalPOYs As Short
        Dim DraftedPlayers As Short
        Dim ContractYears As Short
        ''' <summary>
        ''' ContractPerYear and CareerEarnings are 32-bit Integers, so a total above 2,147,483,647
        ''' raises an overflow error when checked arithmetic is on.
        ''' </summary>
        Dim ContractPerYear As Integer
        Dim CareerEarnings As Integer

        ''' <summary>
        ''' Each ReDim replaces the array with a new zero-filled one (no Preserve), so calling this
        ''' on a populated coach discards those values; in VB.NET ReDim x(2) creates indices 0
        ''' through 2.
        ''' </summary>
        Sub Initialize()
            ReDim OffSkill(2)
            ReDim DefSkill(2)
            ReDim DevPlayer(2)
            ReDim Scouting(2)
            ReDim Recruiting(2)
            ReDim Proteges(100)
        End Sub
    End Structure
    ''' <summary>
    ''' Initialize sizes Teams to 17 slots (0..16) and DivName to 3 slots (0..2) whatever NumTeams
    ''' and NumDiv hold, so loops over them have to be bounded by those counts, not by the array
    ''' lengths.
    ''' </summary>
    Public Structure Conference_Input
        Dim ConferenceID As Short
        Dim NumTeams As Short
        Dim ConfTourn As Boolean
        Dim NumInTourn As Short
        Dim Prestige As Short
        Dim NumDiv As Short
        Dim DivName() As String
        Dim ConfType As String
        Dim TournType As String
        Dim ConfName As String
        Dim ConfAbbrev As String
        Dim LogoPath As String
        Dim Teams() As Short
        Sub Initialize()
            'DIVISIONS
            ReDim DivName(2)
            'TEAM TOTALS
            ReDim Teams(16)
        End Sub
    End Structure
    Public Structure Player_Input
        Dim PlayerID As Short
        ''' <summary>
        ''' Integer while PlayerID is Short, matching League_Input.TotalPIDs, which is also Integer.
        ''' </summary>
        Dim UniquePID As Integer
        Dim TeamID As Short
        Dim Destiny As Short
        Dim FirstName As String
        Dim LastName As String
        Dim Photo As String
        'Current Status on Roster
        Dim DepthPG As Boolean
        Dim DepthSG As Boolean
        Dim DepthSF As Boolean
        Dim DepthPF As Boolean
        Dim DepthC As Boolean
        'PHYSICAL ATTRIBUTES
        Dim Redshirt As Boolean
        Dim RedshirtUsed As Boolean
        Dim RedshirtMed As Boolean
        Dim Scholarship As Boolean
        Dim Position As Short
        Dim Age As Short
        Dim Experience As Short
        ''' <summary>
        ''' modJerseyCheck compares a JerseyNum field on PlayerList entries against a proposed
        ''' number; this structure itself puts no range on the value.
        ''' </summary>
        Dim JerseyNum As Short
        Dim Height As Short
        Dim Weight As Short
        ''' <summary>
        ''' Stored separately from the numeric Height, and nothing here keeps the two consistent
        ''' when one of them changes.
        ''' </summary>
        Dim DisplayHeight As String
        Dim HighSchool As String
        Dim HomeTown As String
        Dim HomeState As String
        Dim SAT As Short
        Dim GPA As Double
        'EXTRA BALLERS ATTRIBUTES
        Dim AttitudeC As Double
        Dim AttitudeT As Double
        Dim Consistency As Short
        Dim Rhythm As Short
        Dim Declaring As Boolean
        Dim Personality As Short
        Dim Durability As Short
        Dim WorkEthic As Short
        Dim Popularity As Short
        Dim PlayingTime As Short
        ''' <summary>
        ''' Initialize gives these upper bound 4 (five slots), whereas Recruit_Input.ScoutedCredits
        ''' is Integer with upper bound 352, so the two same-named arrays cannot be used in place of
        ''' each other.
        ''' </summary>
        Dim ScoutedCredits() As Short
        Dim ScoutedPotential() As Short
        'Playing Style Preference
        Dim PrefDunk As Short
        Dim PrefPost As Short
        Dim PrefDrive As Short
        Dim PrefJumper As Short
        Dim PrefPerim As Short
        ''' <summary>
        ''' Each rating array from FGD through Athletic gets upper bound 4 here but 2 in
        ''' Recruit_Input, so index 3 or 4 is valid on a player yet out of range on the matching
        ''' recruit array.
        ''' </summary>
        Dim FGD() As Short
        Dim FGI() As Short
        Dim FGJ() As Short
        Dim FT() As Short
        Dim FG3() As Short
        Dim Scoring() As Short
        Dim Passing() As Short
        Dim Handling() As Short
        Dim OReb() As Short
        Dim DReb() As Short
        Dim Block() As Short
        Dim Steal() As Short
        Dim Defender() As Short
        Dim Discipline() As Short
        Dim DrawFoul() As Short
        Dim BballIQ() As Short
        Dim Athletic() As Short
        ''' <summary>
        ''' OffenseAware and DefenseAware get upper bound 10 in both Player_Input and Recruit_Input,
        ''' so an index valid for one is valid for the other.
        ''' </summary>
        Dim OffenseAware() As Short
        Dim DefenseAware() As Short
        ''' <summary>
        ''' A single scalar, unlike the per-slot rating arrays above it, so Initialize does not
        ''' touch it.
        ''' </summary>
        Dim Endurance As Short
        'INJURY ATTRIBUTES
        Dim TimeInjured As Short
        Dim InjuryLength As Short
        Dim DayInjured As Short
        Dim InjuryID As Short
        ' OTHER FIELDS
        Dim SubOut As Short
        Dim Credits As Integer
        Dim CreditsPot As Integer
        Dim HighPoints As Short
        Dim HighRebounds As Short
        Dim HighAssists As Short
        Dim HighBlocks As Short
        Dim HighSteals As Short
        Dim DoubleDoubles As Short
        Dim TripleDoubles As Short
        Dim PlayerOfGame As Short
        Dim PlayerOfWeek As Short
        Dim PlayerOfMonth As Short
        Dim RookieOfMonth As Short
        Dim WeekScore As Integer
        Dim WeekG As Short
        Dim MonthScore As Integer
        Dim MonthG As Short
        Dim GamesStored As Short

        ''' <summary>
        ''' Allocates every array field of the player to zero-filled storage; calling it again wipes
        ''' existing ratings, so it belongs before the fields are filled, not after.
        ''' </summary>
        Sub Initialize()
            ReDim ScoutedCredits(4)
            ReDim ScoutedPotential(4)
            ReDim FGD(4)
            ReDim FGI(4)
            ReDim FGJ(4)
            ReDim FT(4)
            ReDim FG3(4)
            ReDim Scoring(4)
            ReDim Passing(4)
            ReDim Handling(4)
            ReDim OReb(4)
            ReDim DReb(4)
            ReDim Block(4)
            ReDim Steal(4)
            ReDim Defender(4)
            ReDim Discipline(4)
            ReDim DrawFoul(4)
            ReDim BballIQ(4)
            ReDim Athletic(4)
            ReDim OffenseAware(10)
            ReDim DefenseAware(10)
        End Sub
    End Structure
    Public Structure Team_Input
        Dim TeamID As Short
        Dim SchoolName As String
        Dim MascotName As String
        Dim CityName As String
        Dim State As String
        Dim TeamAbbrev As String
        Dim NCRival As Short
        Dim CurrentPrestige As Short
        Dim HistoricalPrestige As Short
        Dim Rank As Short
        ''' <summary>
        ''' Typed Object, so it can hold any value and arithmetic on it is late-bound; it stays
        ''' Nothing until assigned.
        ''' </summary>
        Dim RPI As Object
        Dim RPIRank As Short
        Dim ScholarshipsAvail As Short
        Dim TransferContact() As Short
        Dim CallList() As Short
        Dim WatchList() As Short
        Dim GameTapes() As Short
        Dim ScoutLive() As Short
        Dim Hosting() As Short
        Dim Visiting() As Short
        Dim VisitPitch() As Short
        Dim QuestionsLeft As Short
        Dim CoachCalled() As Short
        Dim NoScholYearsLeft As Short
        Dim NoTournYearsLeft As Short
        Dim CoachID() As Short
        Dim DivisionID As Short
        Dim ConferenceID As Short
        Dim Wins As Short
        Dim Losses As Short
        ''' <summary>
        ''' Stored as a Short, so a fractional percentage is rounded by implicit conversion when
        ''' assigned.
        ''' </summary>
        Dim WinPct As Short
        Dim HomeWins As Short
        Dim HomeLosses As Short
        Dim AwayWins As Short
        Dim AwayLosses As Short
        ''' <summary>
        ''' vsTeamW and vsTeamL share upper bound 352 (353 slots), the same bound used by the
        ''' 352-sized arrays of Transfer_Input and Recruit_Input.
        ''' </summary>
        Dim vsTeamW() As Short
        Dim vsTeamL() As Short
        Dim ConfWins As Short
        Dim ConfLosses As Short
        Dim Arena As String
        Dim Capacity As Integer
        Dim Facilities As Short
        Dim Academics As Short
        Dim OrigBudget As Integer
        Dim CurrentBudget As Integer
        ''' <summary>
        ''' After Initialize, RecReport has slots 0..12 and CampVisit has slots 0..8; both start
        ''' False.
        ''' </summary>
        Dim RecReport() As Boolean
        Dim CampVisit() As Boolean
        Dim ScheduleLevel As Short
        Dim CoachOffering() As Short
        ''' <summary>
        ''' CoachOffering, CoachOfferSalary and CoachOfferYears all get upper bound 4, so one index
        ''' 0..4 is valid in all three; only the salary array is Integer.
        ''' </summary>
        Dim CoachOfferSalary() As Integer
        Dim CoachOfferYears() As Short
        Dim NumPlayers As Short
        Dim NumRedshirt As Short
        Dim HumanOwned As Boolean
        Dim TeamWins As Integer
        Dim TeamLosses As Integer
        Dim TeamConfChamp As Short
        Dim TeamMainTournAppear As Short
        Dim TeamSweet16s As Short
        Dim TeamFinal4s As Short
        Dim TeamChampionships As Short
        Dim TeamSecondTournAppear As Short
        Dim TeamSecondTournChamps As Short
        Dim TeamThirdTournAppear As Short
        Dim TeamThirdTournChamps As Short
        ''' <summary>
        ''' DepthChart and CurrentPlayers each get 16 slots (0..15), independent of NumPlayers,
        ''' which is the only limit a loop over the roster can rely on.
        ''' </summary>
        Dim DepthChart() As Short
        Dim CurrentPlayers() As Short
        ''' <summary>
        ''' SubMatrix and LockedMatrix are both ReDim'd to (5, 22), i.e. 6 by 23, so any index pair
        ''' valid for one is valid for the other; LockedMatrix holds Object values, which start as
        ''' Nothing.
        ''' </summary>
        Dim SubMatrix(,) As Short
        Dim LockedMatrix(,) As Object
        Dim Playbook() As Short
        Dim PressOpt As Short
        Dim TransOff As Short
        Dim NormalOff As Short
        Dim OffenseSets() As Short
        Dim DefenseSets() As Short
        Dim OffFocus As Short
        Dim OffPace As Short
        Dim AssignedCoach() As Short
        Dim PracticeSet() As Short
        Dim TeamGoals() As Short

        Dim BracketBuster As Short
        Dim LogoPath As String
        Dim CourtPath As String
        Dim HomeJerseyPath As String
        Dim AwayJerseyPath As String
        Dim AlternateJerseyPath As String
        Dim PrimeColor As Integer
        Dim SecondColor As Integer
        Dim NumberColorHome As Integer
        Dim NumberColorAway As Integer
        Dim NumberColorAlternate As Integer
        Dim TeamPassword As String

        ''' <summary>
        ''' Allocates all 27 array fields of the team, including both two-dimensional matrices; as
        ''' elsewhere, calling it again discards their contents.
        ''' </summary>
        Sub Initialize()
            ReDim TransferContact(10)
            ReDim CallList(50)
            ReDim WatchList(50)
            ReDim GameTapes(10)
            ReDim ScoutLive(3)
            ReDim Hosting(3)
            ReDim Visiting(4)
            ReDim VisitPitch(4)
            ReDim CoachCalled(50)
            ReDim CoachID(4)
            ReDim vsTeamW(352)
            ReDim vsTeamL(352)
            ReDim RecReport(12)
            ReDim CampVisit(8)
            ReDim CoachOffering(4)
            ReDim CoachOfferSalary(4)
            ReDim CoachOfferYears(4)
            ReDim DepthChart(15)
            ReDim CurrentPlayers(15)
            ReDim SubMatrix(5, 22)
            ReDim LockedMatrix(5, 22)
            ReDim Playbook(10)
            ReDim OffenseSets(10)
            ReDim DefenseSets(10)
            ReDim AssignedCoach(3)
            ReDim PracticeSet(20)
            ReDim TeamGoals(5)
        End Sub
    End Structure
    ''' <summary>
    ''' All seven arrays get upper bound 31 in Initialize, so a single index 0..31 is valid across
    ''' FirstName, LastName, dValue, iTeam, iYear, iOpp and iHome.
    ''' </summary>
    Public Structure TeamRecord_Input
        Dim ID As Integer
        Dim FirstName() As String
        Dim LastName() As String
        Dim dValue() As Double
        Dim iTeam() As Short
        Dim iYear() As Short
        Dim iOpp() As Short
        Dim iHome() As Short
        Sub Initialize()
            ReDim dValue(31)
            ReDim iTeam(31)
            ReDim iYear(31)
            ReDim iOpp(31)
            ReDim iHome(31)
            ReDim FirstName(31)
            ReDim LastName(31)
        End Sub
    End Structure
    Public Structure Schedule_Input
        Dim GameDate As Short
        Dim Home As Short
        Dim GameNo As Short
        Dim Visitor As Short
        Dim Locked As Boolean
        Dim HomeScore As Short
        Dim VisitorScore As Short
        Dim Attendance As Integer
        Dim POTG As Short
        'NCAA TOURNAMENT STUFF
        Dim Tournament As Boolean
        Dim TournamentNumber As Short
        Dim Region As Short
        Dim HomeSeed As Short
        Dim VisitorSeed As Short
        Dim HomeRank As Short
        Dim VisitorRank As Short
        Dim PlayWatch As Boolean
        ''' <summary>
        ''' The six high-player fields are Integer while GameStat_Input.PlayerID is Short; the
        ''' matching totals beside them are Short.
        ''' </summary>
        Dim HomeHighPointsPlayer As Integer
        Dim HomeHighPoints As Short
        Dim HomeHighAssistsPlayer As Integer
        Dim HomeHighAssists As Short
        Dim HomeHighReboundsPlayer As Integer
        Dim HomeHighRebounds As Short
        Dim VisitorHighPointsPlayer As Integer
        Dim VisitorHighPoints As Short
        Dim VisitorHighAssistsPlayer As Integer
        Dim VisitorHighAssists As Short
        Dim VisitorHighReboundsPlayer As Integer
        Dim VisitorHighRebounds As Short
        Dim HomeH1 As Short
        Dim HomeH2 As Short
        Dim HomeOT As Short
        Dim VisitorH1 As Short
        Dim VisitorH2 As Short
        Dim VisitorOT As Short
        ''' <summary>
        ''' HomeInc and VisitorInc each get upper bound 10 (11 slots); nothing here ties their
        ''' contents to HomeScore or VisitorScore.
        ''' </summary>
        Dim HomeInc() As Short
        Dim VisitorInc() As Short
        Dim LeadChanges As Short
        Dim Ties As Short
        Dim HomePointsInPaint As Short
        Dim HomeSecondChancePoints As Short
        Dim HomeFastBreakPoints As Short
        Dim HomeBiggestLead As Short
        Dim VisitorPointsInPaint As Short
        Dim VisitorSecondChancePoints As Short
        Dim VisitorFastBreakPoints As Short
        Dim VisitorBiggestLead As Short
        Sub Initialize()
            ReDim HomeInc(10)
            ReDim VisitorInc(10)
        End Sub
    End Structure
    ''' <summary>
    ''' Credits, Player and Rank all get upper bound 200, so they can be read with one shared index
    ''' 0..200; Credits alone is Integer.
    ''' </summary>
    Public Structure RecruitReport_Input
        Dim ReportID As Short
        Dim Credits() As Integer
        Dim Player() As Short
        Dim Rank() As Short
        Sub Initialize()
            ReDim Credits(200)
            ReDim Player(200)
            ReDim Rank(200)
        End Sub
    End Structure
    ''' <summary>
    ''' Initialize gives TopTen 11 slots (0..10), despite its name, and gives PointsSpent and
    ''' ScholarshipOffer upper bound 352 each.
    ''' </summary>
    Public Structure Transfer_Input
        Dim PlayerID As Short
        Dim TransferFrom As Short
        Dim TopTen() As Short
        Dim PointsSpent() As Short
        Dim ScholarshipOffer() As Boolean
        Sub Initialize()
            ReDim TopTen(10)
            ReDim PointsSpent(352)
            ReDim ScholarshipOffer(352)
        End Sub
    End Structure
    Public Structure League_Input
        Dim LeagueName As String
        Dim SaveName As String
        Dim MainTourn As String
        Dim SecondTourn As String
        Dim ThirdTourn As String
        Dim NumTeams As Short
        Dim TotalPIDs As Integer
        Dim TotalCIDs As Integer
        Dim SeasonID As Short
        Dim FirstYear As Short
        Dim GameDate As Short
        Dim AllowConfMove As Boolean
        Dim AllowNoDeclare As Boolean
        Dim NoFire As Boolean
        Dim TeamLoaded As Short
        Dim CoachLoaded As Short
        Dim AutoSave As Boolean
        Dim StopOnInjury As Boolean
        Dim StopOnEmail As Boolean
        Dim OutputPBP As Boolean
        Dim AutoDepth As Boolean
        Dim AutoManage As Boolean
        Dim AutoOffseason As Boolean
        Dim IsMPLeague As Boolean
        Dim IsRelegationLeague As Boolean
        Dim DisplayMode As Short
        Dim LastHTML As Short
        Dim NoRatings As Boolean
        Dim AllowIllegalRec As Boolean

        Dim FTPSite As String
        Dim FTPUser As String
        Dim FTPPassword As String

        ''' <summary>
        ''' APPoll and WSPoll are ReDim'd to (25, 2), i.e. 26 rows (0..25) by 3 columns (0..2).
        ''' </summary>
        Dim APPoll(,) As Short
        Dim WSPoll(,) As Short
        Dim NortonList() As Short
        Dim Regions() As String
        Dim LeagueLogoPath As String
        Dim LogoPath As String
        Dim CourtPath As String
        Dim PhotoPath As String
        Dim CoachPhotoPath As String
        Dim JerseyPath As String
        Dim LeaguePassword As String
        ''' <summary>
        ''' Allocates the two polls, NortonList (0..50) and Regions (0..4); the string paths and
        ''' flags are left unchanged.
        ''' </summary>
        Sub Initialize()
            ReDim APPoll(25, 2)
            ReDim WSPoll(25, 2)
            ReDim NortonList(50)
            ReDim Regions(4)
        End Sub
    End Structure
    Public Structure Play_Input
        Dim PlayID As Short
        Dim PlayName As String
        Dim TotalStages As Short
        ''' <summary>
        ''' Location is ReDim'd to (5, 10), and its second dimension shares upper bound 10 with
        ''' Action and Target; nothing here limits TotalStages to those 11 slots.
        ''' </summary>
        Dim Location(,) As Short
        Dim Action() As Short
        Dim Target() As Short
        Sub Initialize()
            ReDim Location(5, 10)
            ReDim Action(10)
            ReDim Target(10)
        End Sub
    End Structure
    ''' <summary>
    ''' Holds a prospect's profile, ratings, per-game averages and recruiting state; its arrays are
    ''' Nothing until Initialize runs.
    ''' </summary>
    Public Structure Recruit_Input
        Dim RecruitID As Short
        Dim FirstName As String
        Dim LastName As String
        Dim Photo As String
        Dim Position As Short
        Dim Age As Short
        Dim Year As Short
        Dim Height As Short
        Dim Weight As Short
        Dim DisplayHeight As String
        Dim HighSchool As String
        Dim HomeTown As String
        Dim HomeState As String
        Dim WillDeclare As Boolean
        Dim SAT As Short
        Dim GPA As Double
        Dim Personality As Short
        Dim Consistency As Short
        Dim Durability As Short
        Dim WorkEthic As Short
        Dim Popularity As Short
        'Playing Style Preference
        Dim PrefDunk As Short
        Dim PrefPost As Short
        Dim PrefDrive As Short
        Dim PrefJumper As Short
        Dim PrefPerim As Short
        Dim FGD() As Short
        Dim FGI() As Short
        Dim FGJ() As Short
        Dim FT() As Short
        Dim FG3() As Short
        Dim Scoring() As Short
        Dim Passing() As Short
        Dim Handling() As Short
        Dim OReb() As Short
        Dim DReb() As Short
        Dim Block() As Short
        Dim Steal() As Short
        Dim Defender() As Short
        Dim Discipline() As Short
        Dim DrawFoul() As Short
        Dim BballIQ() As Short
        Dim Athletic() As Short
        Dim OffenseAware() As Short
        Dim DefenseAware() As Short
        Dim Endurance As Short
        Dim Credits As Integer
        Dim CreditsPot As Integer
        ''' <summary>
        ''' The per-game averages from PPG through FPG are plain Doubles, unlike the Object-typed
        ''' averages in Stat_Input.
        ''' </summary>
        Dim PPG As Double
        Dim RPG As Double
        Dim APG As Double
        Dim SPG As Double
        Dim BPG As Double
        Dim TOPG As Double
        Dim MPG As Double
        Dim FGAPG As Double
        Dim FG3APG As Double
        Dim FGPercent As Double
        Dim FG3Percent As Double
        Dim FTPercent As Double
        Dim FPG As Double
        ''' <summary>
        ''' PointsSpent, Interest, ScoutedCredits, Bribes, ScholarshipOffer and Visited all get
        ''' upper bound 352, so one index 0..352 is valid across them.
        ''' </summary>
        Dim PointsSpent() As Short
        Dim Interest() As Short
        Dim ScoutedCredits() As Integer
        Dim Bribes() As Short
        Dim ScholarshipOffer() As Boolean
        Dim Visited() As Boolean
        Dim Verbal As Boolean
        Dim Signed As Boolean
        Dim Qualified As Boolean
        Dim CommittedTeam As Short

        ''' <summary>
        ''' WSSNRank and WSSNRankLast get upper bound 4, while NationalRank, RegionRank and their
        ''' Last counterparts get upper bound 2.
        ''' </summary>
        Dim WSSNRank() As Short
        Dim WSSNRankLast() As Short
        Dim NationalRank() As Short
        Dim NationalRankLast() As Short
        Dim RegionRank() As Short
        Dim RegionRankLast() As Short
        Dim ParentsTop() As Short
        Dim PlayerTop() As Short
        Dim ParentWants() As Short
        Dim ParentInfluence As Short
        Dim PlayerWants() As Short
        Dim CampAttend As Short
        Dim NumParents As Short
        Dim ParentsWealth As Short
        Dim ParentsSchools() As Short

        ''' <summary>
        ''' Allocates all 36 array fields of the recruit; the rating arrays get upper bound 2 here,
        ''' not the 4 used by Player_Input.
        ''' </summary>
        Sub Initialize()
            ReDim FGD(2)
            ReDim FGI(2)
            ReDim FGJ(2)
            ReDim FT(2)
            ReDim FG3(2)
            ReDim Scoring(2)
            ReDim Passing(2)
            ReDim Handling(2)
            ReDim OReb(2)
            ReDim DReb(2)
            ReDim Block(2)
            ReDim Steal(2)
            ReDim Defender(2)
            ReDim Discipline(2)
            ReDim DrawFoul(2)
            ReDim BballIQ(2)
            ReDim Athletic(2)
            ReDim OffenseAware(10)
            ReDim DefenseAware(10)
            ReDim PointsSpent(352)
            ReDim Interest(352)
            ReDim ScoutedCredits(352)
            ReDim Bribes(352)
            ReDim ScholarshipOffer(352)
            ReDim Visited(352)
            ReDim WSSNRank(4)
            ReDim WSSNRankLast(4)
            ReDim NationalRank(2)
            ReDim NationalRankLast(2)
            ReDim RegionRank(2)
            ReDim RegionRankLast(2)
            ReDim ParentsTop(5)
            ReDim PlayerTop(10)
            ReDim ParentWants(6)
            ReDim PlayerWants(6)
            ReDim ParentsSchools(2)
        End Sub
    End Structure
    ''' <summary>
    ''' Has no array fields and therefore no Initialize, so a default instance is usable at once,
    ''' with numeric fields 0 and strings Nothing.
    ''' </summary>
    Public Structure Award_Input
        Dim AwardId As Short
        Dim PlayerID As Integer
        Dim Season As Short
        Dim GameMonth As Short
        Dim Week As Short
        Dim PlayerName As String
        Dim TeamName As String
        Dim Award As String
    End Structure
    ''' <summary>
    ''' Every field is a Short, so each count it holds is limited to 32767.
    ''' </summary>
    Public Structure Config_Input
        Dim iAwards As Short
        Dim iCoaches As Short
        Dim iConferences As Short
        Dim iInjuries As Short
        Dim iPlayers As Short
        Dim iCurrentStats As Short
        Dim iTourn1Stats As Short
        Dim iTourn2Stats As Short
        Dim iTourn3Stats As Short
        Dim iTeams As Short
        Dim iTransfers As Short
        Dim iRecruitPool As Short
        Dim iRecruitReports As Short
        Dim iPlays As Short
        Dim iSuggestions As Short

    End Structure
    Public Structure GameLog_Input
        Dim Home As Short
        Dim Visitor As Short
        ''' <summary>
        ''' Integer, while Home and Visitor are Short.
        ''' </summary>
        Dim GameKey As Integer
        Dim GameType As Short
    End Structure
    ''' <summary>
    ''' All counting fields are Short, so a single game's value above 32767 cannot be stored.
    ''' </summary>
    Public Structure GameStat_Input
        Dim GameDate As Short
        Dim Team As String
        Dim Opponent As String
        Dim GameID As String
        Dim PlayerID As Short
        Dim TeamID As Short
        Dim OpponentID As Short
        Dim HomeID As Short
        Dim VisitorID As Short
        Dim Minutes As Short
        Dim FGA As Short
        Dim FGM As Short
        Dim FTA As Short
        Dim FTM As Short
        Dim FG3PA As Short
        Dim FG3PM As Short
        Dim Points As Short
        Dim Assists As Short
        Dim ORebs As Short
        Dim DRebs As Short
        Dim Steals As Short
        Dim Blocks As Short
        Dim Turnovers As Short
        Dim Fouls As Short
        Dim Position As Short
        Dim Starter As Boolean
        Dim Rookie As Boolean
        Dim StartingPosition As Short
    End Structure
    Public Structure Injury_Input
        Dim InjuryID As Short
        Dim InjuryName As String
        Dim InjuryCode As Short
        Dim MaxTime As Short
        Dim EffScoring As Short
        Dim EffHandling As Short
        Dim EffPassing As Short
        Dim EffRebounding As Short
        Dim EffDefense As Short
        Dim EffShooting As Short
        Dim EffBlocking As Short
        Dim EffStealing As Short
        Dim EffEndurance As Short
    End Structure
    ''' <summary>
    ''' Pairs an Integer ID with a Double sort key, so a sort can reorder the pairs by dValue while
    ''' still tracking which record each key came from.
    ''' </summary>
    Public Structure Sort_Type
        Dim lID As Integer
        Dim dValue As Double
    End Structure
    Public Structure Stat_Input
        Dim SeasonID As Short
        Dim Team As String
        Dim PlayerID As Short
        Dim G As Integer
        Dim GS As Integer
        Dim Minutes As Integer
        ''' <summary>
        ''' MPG and the other rate fields (FGPct, FTPct, FG3PPct, PPG, APG, ORPG, dRPG, RPG, SPG,
        ''' BPG, TOPG) are Object while the counts are Integer; they start as Nothing, and nothing
        ''' here derives them from the counts.
        ''' </summary>
        Dim MPG As Object
        Dim FGA As Integer
        Dim FGM As Integer
        Dim FGPct As Object
        Dim FTA As Integer
        Dim FTM As Integer
        Dim FTPct As Object
        Dim FG3PA As Integer
        Dim FG3PM As Integer
        Dim FG3PPct As Object
        Dim Points As Integer
        Dim PPG As Object
        Dim Assists As Integer
        Dim APG As Object
        Dim ORebs As Integer
        Dim DRebs As Integer
        Dim ORPG As Object
        Dim dRPG As Object
        Dim RPG As Object
        Dim Steals As Integer
        Dim SPG As Object
        Dim Blocks As Integer
        Dim BPG As Object
        Dim Turnovers As Integer
        Dim TOPG As Object
        Dim DQ As Short
        Dim DoubleDoubles As Integer
        Dim TripleDoubles As Integer
        Dim Ejections As Short
        Dim Fouls As Integer
        Dim FGIA As Integer
        Dim FGIM As Integer
        Dim FGJA As Integer
        Dim FGJM As Integer
        Dim Touches As Integer
        Dim OnFloor As Integer
        Dim OffFloor As Integer
        Dim DrivesFaced As Integer
        Dim DrivesStopped As Integer
        Dim ShotsFaced As Integer
        Dim PointsAllowed As Integer
        Dim TOForced As Integer
        Dim Charges As Integer
        Dim Techs As Integer
    End Structure
    Public Structure Suggestion_Input
        Dim SuggestionID As Short
        Dim TeamID As Short
        Dim SuggestedBy As Short
        Dim SuggestedTo As Short
        Dim Player As Integer
        Dim Length As Short
        Dim TimeExpired As Short
        Dim OldRating As Short
        Dim OldRating2 As Short
    End Structure
    ''' <summary>
    ''' Team and opponent totals are mirrored field for field as Integers, so any opponent figure
    ''' can be read beside its team counterpart.
    ''' </summary>
    Public Structure TeamStat_Input
        Dim TeamID As Short
        Dim TeamName As String
        Dim TeamG As Integer
        Dim TeamFGA As Integer
        Dim TeamFGM As Integer
        Dim TeamFTA As Integer
        Dim TeamFTM As Integer
        Dim TeamFG3PA As Integer
        Dim TeamFG3PM As Integer
        Dim TeamPoints As Integer
        Dim TeamAssists As Integer
        Dim TeamDefRebounds As Integer
        Dim TeamOffRebounds As Integer
        Dim TeamSteals As Integer
        Dim TeamBlocks As Integer
        Dim TeamTurnovers As Integer
        Dim OpponentFGA As Integer
        Dim OpponentFGM As Integer
        Dim OpponentFTA As Integer
        Dim OpponentFTM As Integer
        Dim OpponentFG3PA As Integer
        Dim OpponentFG3PM As Integer
        Dim OpponentPoints As Integer
        Dim OpponentAssists As Integer
        Dim OpponentDefRebounds As Integer
        Dim OpponentOffRebounds As Integer
        Dim OpponentSteals As Integer
        Dim OpponentBlocks As Integer
        Dim OpponentTurnovers As Integer

    End Structure

End Module
