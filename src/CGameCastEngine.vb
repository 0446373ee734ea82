Partial Public Class CGameCastEngine

#Region " Private Game Vars "
    'private values needed for game proc.
    'CLOCK VARS
    Private clockMinutes As Short 'minutes
    Private clockSeconds As Short 'seconds
    Private clockTenths As Short 'tenths

    'each player has 6 stats:
        ' Points
        ' Rebounds
        ' Assists
        ' Steals
        ' Turnovers
        ' Blocks

    Private gameStatus As Short
    ''' <summary>
    ''' Holds Nothing until a file name is assigned.
    ''' </summary>
    Private loadFileName As String 'name of file to load
    Private attributeReelLoaded As Boolean 'attrib reel loaded flag
    Private overlayLoaded As Boolean 'overaly loaded flag
    Private engineVersion As String 'engine version
    Private validAttributeSet As Short 'valid attribute set flag
    Private validFavorites As Short 'valid favorites flag
    Private validTendencies As Short 'valid tendencies flag
    'team outcome vars
    Private teamOutcome1 As Short
    Private teamOutcome2 As Short
    Private teamOutcome3 As Short
    Private teamOutcome4 As Short
    Private teamOutcome5 As Short
    Private teamOutcome6 As Short
    Private teamOutcome7 As Short
    Private teamOutcome8 As Short
    Private teamOutcome9 As Short
    Private teamOutcome10 As Short
    Private teamOutcome11 As Short
    Private teamOutcome12 As Short
    'special outcomes
    Private specialOutcome1 As Short
    Private specialOutcome2 As Short
    Private specialOutcome3 As Short
    Private specialOutcome4 As Short
    Private specialOutcome5 As Short
    Private specialOutcome6 As Short
    Private specialOutcome7 As Short
    Private specialOutcome8 As Short
    Private specialOutcome9 As Short
    Private specialOutcome10 As Short
    Private specialOutcome11 As Short
    Private specialOutcome12 As Short
    'draw play vars
    Private drawPlay1 As Short
    Private drawPlay2 As Short
    Private drawPlay3 As Short
    Private drawPlay4 As Short

    ''' <summary>
    ''' Six on-court slots per team, indexed 0..5, with a matching stat line per slot in
    ''' courtPlayerStats.
    ''' </summary>
    Private courtPlayers(1, 5) As CGameCastEngine.PlayerData
    Private courtPlayerStats(1, 5) As CGameCastEngine.PlayerStats
    ''' <summary>
    ''' Two entries, indexed 0 and 1, one per team, matching the first index of the player arrays.
    ''' </summary>
    Private teams(1) As CGameCastEngine.TeamData
    ''' <summary>
    ''' Sixteen roster slots per team, indexed 0..15, paired index-for-index with rosterPlayerStats.
    ''' </summary>
    Private rosterPlayers(1, 15) As CGameCastEngine.PlayerData
    Private rosterPlayerStats(1, 15) As CGameCastEngine.PlayerStats


#End Region

#Region " Public Pre-Game Vars "

#Region " Used For Scouting And Shot Charts "
    Public HomeID As Short
    Public VisitorID As Short
    ''' <summary>
    ''' Both names share the one As clause, so each is a Short.
    ''' </summary>
    Public HomeJersey, VisitorJersey As Short
    ''' <summary>
    ''' All three names share the one As clause, so each is a Short.
    ''' </summary>
    Public RefID, HomeControl, VisitorControl As Short
    Public Tournament As Boolean 'tournament flag
    Public TournamentNumber As Short 'tournament flag
    Public TournamentRegion As Short 'tournament region
    Public TeamSelected As Short 'team selected to move to next round
    'needed for shot tracking output
    Public ShootingTeam As Short
    Public ShootingPlayer As Short 'player that is shooting
#End Region

#Region " Game Speed & Auto-Play Handling "
    Public TimeOutFlag As Boolean 'time out flag
    Public TimeOutTeam As Short 'team that called the time-out
    Public TimeOutLength As Short 'length of timeout in mins
    '---------------------- new vars
    Public IsPaused As Boolean 'flag for manual net idle windows
    Public GameType As Short 'type of game to play 0=manual sub,auto ball off, def,off
    '1=auto sub, manual ball off, def. off
    '2=auto sub, auto ball off, manual def.  off (normal)
    '3=auto sub, auto ball off, auto def.  off
    Public GameSpeed As Short '0=fast, 1= med, 2= slow

#End Region

#End Region

#Region " User Interface Declarations "
    'arrays to support the user interface
    Private scoreboardLabels() As Label 'the scoreboard scores for home and visitor label controls
    ''' <summary>
    ''' These arrays have no bounds, so each stays Nothing until it is assigned. Touching one before
    ''' the form controls are wired raises NullReferenceException.
    ''' </summary>
    Private clockLabels() As Label 'game time clock label control
    Private homeScoreLabels() As Label 'home team score label controls
    Private visitorScoreLabels() As Label 'visitor team score label controls
    Private roundLabels() As Label 'play-off game round label control
    Private periodEndLabels() As Label 'period end label
    Private pointsLabels() As Label 'pts labels
    Private reboundsLabels() As Label 'rebounds labels
    Private assistsLabels() As Label 'assists labels
    Private stealsLabels() As Label 'steals labels
    Private blocksLabels() As Label 'blocks labels
    Private foulCountLabels() As Label 'foul count label controls
    Private playerNameLabels() As Label 'player name labels
    Private boxPointsLabels() As Label 'pts labels
    Private boxReboundsLabels() As Label 'rebounds labels
    Private boxAssistsLabels() As Label 'assists labels
    Private playerBorders() As PictureBox 'player borders
    Private rebLabels() As Label 'reb labels
    Private jerseyPictures() As PictureBox 'jersey number labels
    Private onCourtChecks() As CheckBox 'player on court checkbox
    Private onFloorChecks() As CheckBox 'player on floor checkbox
    Private emtChecksA() As CheckBox 'EMT checkbox
    Private emtChecksB() As CheckBox 'EMT checkbox
    Private awayScoreSheetBoxes() As TextBox 'score sheet labels - away
    Private homeScoreSheetBoxes() As TextBox 'score sheet labels - home
    Private assistsBoxes() As TextBox 'assists
    Private stealsBoxes() As TextBox 'steals
    Private turnoversBoxes() As TextBox 'turnovers
    Private blocksBoxes() As TextBox 'blocks
    Private foulSummaryLabels() As Label 'foul summary labels
    Private teamNameCombos() As ComboBox 'teamnames
    Private quarterCombos() As ComboBox 'quarters
    Private scoringPlayCombos() As ComboBox 'scoring plays
    Private shooterCombos() As ComboBox 'who shot it
    Private missedByCombos() As ComboBox 'who missed it
    Private gotItOffCombos() As ComboBox 'who got it off
    Private specialFlagChecks() As CheckBox 'that special flag
    Private shotDistanceChecks() As CheckBox 'shot distance flags
    Private awayDots() As PictureBox 'away team dots
    Private shotMadeLabels() As Label 'shot made labels
    Private shotAttemptLabels() As Label 'shot att labels
    Private homeDots() As PictureBox 'home team dots
#End Region

#Region " Tournament Data Storage "
    ''' <summary>
    ''' Each list is created with the engine instance, so it starts empty rather than Nothing.
    ''' </summary>
    Private tournamentList1 As New System.Collections.ArrayList
    Private tournamentList2 As New System.Collections.ArrayList
    Private tournamentList3 As New System.Collections.ArrayList
    Private tournamentList4 As New System.Collections.ArrayList
    Private tournamentList5 As New System.Collections.ArrayList
    Private tournamentList6 As New System.Collections.ArrayList
    Private tournamentList7 As New System.Collections.ArrayList
    Private tournamentList8 As New System.Collections.ArrayList
    ''' <summary>
    ''' Each table starts with no columns, so columns must be added before any rows can hold
    ''' tournament data.
    ''' </summary>
    Private tournamentTable1 As New System.Data.DataTable
    Private tournamentTable2 As New System.Data.DataTable
    Private tournamentTable3 As New System.Data.DataTable
    Private tournamentTable4 As New System.Data.DataTable
    Private tournamentTable5 As New System.Data.DataTable
    Private tournamentTable6 As New System.Data.DataTable
#End Region

End Class
