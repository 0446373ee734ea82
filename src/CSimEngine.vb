' Declares the shared state of the game simulation as fields of a partial class, so every part of
' the class reads and writes the same values. The arrays use a first index of 0 or 1 for the two
' teams. The public fields can be read and set by code outside the class.
Imports EVBEMEX.RandomNumberEngine


Imports System.Math

Partial Public Class CSimEngine
    Private HelpNeeded As Int16
    Private Blocker As Int16
    Private FastBreakDefender As Int16
    ''' <summary>
    ''' In VB the bounds are upper indexes, so this holds 2 rows of 6 Int16 values, one row per team
    ''' index.
    ''' </summary>
    Private SubLineup(1, 5) As Int16
    Private SavedPossession As Int16
    Private hpb As String
    Private PressActive As Boolean
    Private hpd As Boolean
    Private LeadPassStealAttempt As String
    Private TechShots As Int16
    Private hpg As Int16
    Private hph As Int16
    Private hpi As Int16
    Private B4AAA As Int16
    Private C4AA1 As Int16
    Private hpj As Int16
    Private hpk As Int16
    Private hpl As Int16
    Private hpm As Int16
    Private hpn As Int16
    Private hpo As Int16
    Private hpp As Int16
    Private hpq As Int16
    Private hpr As Int16
    Private hps As Int16
    Private B5AAA As Int16
    Private C5AA1 As Int16
    Private hpt As Int16
    Private hpu As Int16
    Private hpv As Int16
    Private hpw As Int16
    Private hpx As Int16
    Private hpy As Int16
    Private hpz As Int16
    Private hqa As Int16
    Private hqb As Int16
    Private hqc As Int16
    Private B6AAA As Int16
    Private MediaTOClock As Int16
    Private AdvancedClock As Int16
    ''' <summary>
    ''' Same 2 by 6 shape as SubLineup and OnCourtStats.
    ''' </summary>
    Private OnCourt(1, 5) As PlayerData

    ''' <summary>
    ''' Its shape matches OnCourt, so any index pair that is valid for one is valid for the other.
    ''' </summary>
    Private OnCourtStats(1, 5) As StatsData
    Private GameTeams(1) As TeamData

    ''' <summary>
    ''' This is 2 by 16, with sixteen slots per team. GamePlayerStats has the same shape, so one
    ''' index pair stays in range for both.
    ''' </summary>
    Private GamePlayers(1, 15) As PlayerData
    Private GameCoaches(1) As CoachData
    Private GameReferee As RefData

    Private GameStatus As GameData
    Private GamePlayerStats(1, 15) As StatsData
    Private CurrentPlay As PlayData

    ''' <summary>
    ''' These are plain public fields with no checks, so any code that holds the engine can change
    ''' them directly.
    ''' </summary>
    Public HomeID As Int16
    Public VisitorID As Int16
    Public HomeJersey As Int16
    Public VisitorJersey As Int16
    Public RefID As Int16

    Public HomeControl As Int16
    Public VisitorControl As Int16

    Public Tournament As Boolean
    Public TournamentNumber As Int16
    Public TournamentRegion As Int16
    Public TeamSelected As Int16

    Public ShootingTeam As Int16
    Public ShootingPlayer As Int16
    Public TimeOutFlag As Boolean
    Public TimeOutTeam As Int16
    Public TimeOutLength As Int16

    Public IsPaused As Boolean
    Public GameType As Int16
    Public GameSpeed As Int16

    'LOGGING INFO for game log file
    Public GameLog As System.IO.StreamWriter
End Class
