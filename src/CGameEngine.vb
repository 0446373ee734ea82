' Holds the state of a game engine class declared in more than one partial part: per-side
' counters, settings, game objects and arrays of Windows Forms controls. The two-sided arrays take
' a side index of 0 or 1 as their first dimension, as do Teams and Coaches, so one index value can
' pick the same side in each. Class-level Dim fields are Private, while the Public fields let
' other code read and set values directly, with no checks.
Partial Public Class CGameEngine
    ''' <summary>
    ''' Until assigned, Short fields read 0, Boolean fields read False and String fields read
    ''' Nothing.
    ''' </summary>
    Dim DefSpot As Short
    Dim PlayerWithThird As Short
    Dim hid As Short
    ''' <summary>
    ''' Visual Basic array bounds are upper indices, so this holds 2 by 6 entries, indices 0 to 1
    ''' and 0 to 5; CourtPlayers and CourtStats share this shape.
    ''' </summary>
    Dim SubLineup(1, 5) As Short
    Dim hif As Short
    Dim MoveName As String
    Dim SwishYet As Boolean
    Dim ResumeAfterHalftime As Boolean
    Dim CurrentPlay As String
    Dim hii As Short
    ''' <summary>
    ''' Short holds -32768 to 32767; with Visual Basic's default integer overflow checking, an
    ''' addition past 32767 throws OverflowException instead of wrapping.
    ''' </summary>
    Dim HomeTotalPoints As Short
    Dim HomeTotalFGM As Short
    Dim HomeTotalFGA As Short
    Dim him As Short
    Dim HomeTotalFTA As Short
    Dim HomeTotalFGM3 As Short
    Dim HomeTotalFGA3 As Short
    Dim HomeTotalAssists As Short
    Dim HomeTotalORebs As Short
    Dim HomeTotalDRebs As Short
    Dim HomeTotalSteals As Short
    Dim his As Short
    Dim hit As Short
    Dim HomeTotalFouls As Short
    Dim AwayTotalPoints As Short
    Dim AwayTotalFGM As Short
    Dim AwayTotalFGA As Short
    Dim AwayTotalFTM As Short
    Dim AwayTotalFTA As Short
    Dim AwayTotalFGM3 As Short
    Dim AwayTotalFGA3 As Short
    Dim AwayTotalAssists As Short
    Dim AwayTotalORebs As Short
    Dim AwayTotalDRebs As Short
    Dim AwayTotalSteals As Short
    Dim AwayTotalBlocks As Short
    Dim AwayTotalTurnovers As Short
    Dim AwayTotalFouls As Short
    Dim HomeCoachTimeoutLength As Short
    Dim VisitorCoachTimeoutLength As Short
    ''' <summary>
    ''' Each element holds its type's default value until assigned, which for a reference type is
    ''' Nothing, so a slot read before it is filled may give Nothing.
    ''' </summary>
    Dim CourtPlayers(1, 5) As GamePlayer
    Dim CourtStats(1, 5) As GamePlayerStats
    Dim Teams(1) As GameTeam
    ''' <summary>
    ''' Indices 0 to 15 give 16 roster slots per side; BoxScores has the same 2 by 16 shape, so one
    ''' side and slot pair can address both a roster entry and its stats entry.
    ''' </summary>
    Dim TeamRosters(1, 15) As GamePlayer
    Dim Coaches(1) As GameCoach
    Dim Referee As GameReferee
    Dim Game As GameSituation
    Dim BoxScores(1, 15) As GamePlayerStats
    Dim PlayCall As PlayState
    Public HomeID As Short
    Public VisitorID As Short
    Public HomeJersey As Short
    Public VisitorJersey As Short
    Public RefID As Short
    Public HomeControl As Short
    Public VisitorControl As Short
    Public Tournament As Boolean
    Public TournamentNumber As Short
    Public TournamentRegion As Short
    Public TeamSelected As Short
    Public ShootingTeam As Short
    Public ShootingPlayer As Short
    Public TimeOutFlag As Boolean
    Public TimeOutTeam As Short
    Public TimeOutLength As Short
    Public IsPaused As Boolean
    Public GameType As Short
    Public GameSpeed As Short
    ''' <summary>
    ''' Arrays declared with empty parentheses are Nothing until an array is assigned or ReDim runs,
    ''' so indexing one before that throws NullReferenceException.
    ''' </summary>
    Dim hjq() As Windows.Forms.Label
    Dim hjr() As Windows.Forms.Label
    Dim hjs() As Windows.Forms.Label
    Dim B8AAA() As Windows.Forms.Label
    Dim C8AA1() As Windows.Forms.Label
    Dim LabelHome() As Windows.Forms.PictureBox
    Dim LabelVisitor() As Windows.Forms.PictureBox
    Dim hjx() As Windows.Forms.Label
    Dim hjy() As Windows.Forms.Label
    Dim hjz() As Windows.Forms.Label
    Dim hka() As Windows.Forms.Label
    Dim hkb() As Windows.Forms.Label
    Dim hkc() As Windows.Forms.Label
    Dim hkd() As Windows.Forms.Label
    Dim hke() As Windows.Forms.Label
    Dim B9AAA() As Windows.Forms.Label
    Dim C9AA1() As Windows.Forms.Label
    Dim hkf() As Windows.Forms.Label
    Dim hkg() As Windows.Forms.Label
    Dim hkh() As Windows.Forms.Label
    Dim hki() As Windows.Forms.PictureBox
    Dim hkj() As Windows.Forms.Label
    Dim hkk() As Windows.Forms.PictureBox
    Dim BBAAA() As Windows.Forms.TextBox
    Dim CBAA1() As Windows.Forms.TextBox
    Dim hkp() As Windows.Forms.TextBox
    Dim hkq() As Windows.Forms.TextBox
    Dim hkr() As Windows.Forms.TextBox
    Dim hks() As Windows.Forms.TextBox
    Dim hkt() As Windows.Forms.Label
    Dim hku() As Windows.Forms.ComboBox
    Dim hkv() As Windows.Forms.ComboBox
    Dim hkw() As Windows.Forms.ComboBox
    Dim hkx() As Windows.Forms.ComboBox
    Dim hky() As Windows.Forms.ComboBox
    Dim BCAAA() As Windows.Forms.ComboBox
    Dim CCAA1() As Windows.Forms.CheckBox
    Dim hkz() As Windows.Forms.CheckBox
    Dim hla() As Windows.Forms.PictureBox
    Dim hlb() As Windows.Forms.Label
    Dim hlc() As Windows.Forms.Label
    Dim hld() As Windows.Forms.PictureBox
    ''' <summary>
    ''' Each ArrayList is created along with the instance and starts empty; it stores items as
    ''' Object, so reads need a cast back to the stored type.
    ''' </summary>
    Dim PlayerBoxArray0 As New ArrayList
    Dim PlayerBoxArray20 As New ArrayList
    Dim PlayerBoxArray1 As New ArrayList
    Dim PlayerBoxArray21 As New ArrayList
    Dim DefenderBoxArray0 As New ArrayList
    Dim DefenderBoxArray1 As New ArrayList
    Dim TalkTargetArray As New ArrayList
    Dim TalkTargetArray2 As New ArrayList
    ''' <summary>
    ''' Each DataTable starts with no columns and no rows; columns must be added before rows can
    ''' carry values.
    ''' </summary>
    Dim hlk As New DataTable
    Dim hll As New DataTable
    Dim HomeBoxTable As New DataTable
    Dim AwayBoxTable As New DataTable
    Dim hlo As New DataTable
    Dim hlp As New DataTable
End Class
