' Defines the records behind a basketball game simulation, covering game state, players, teams,
' statistics and the current play, along with routines that read them. Team data is addressed
' first by a team index, where 0 is home and 1 the visitor, and then by an on-court slot or roster
' index. OnCourt, GamePlayers, GamePlayerStats and GameTeams all share that first index. GetOutlet
' and GetShotResult read possession, ball zone and defender slots from GameStatus, and
' GetShotResult writes the outcome back into GameStatus and CurrentPlay after calling CheckForFoul
' and CheckAssist. The other functions find a player by PlayerID in a team's roster to test foul
' trouble, fatigue and position eligibility, or check SubLineup for whether he is on the floor.
' Structures holding arrays need Initialize before those arrays are indexed, since the arrays
' start as Nothing.
Partial Public Class CSimEngine

#Region "Structures"

#Region "Game Structures"

    ''' <summary>
    ''' Live game state; the methods below read these fields through GameStatus, and Possession and
    ''' Defenders hold the 0 or 1 team index that picks rows of OnCourt and GameTeams.
    ''' </summary>
    Private Structure GameData
        Dim Half As Short
        Dim Minutes As Short
        Dim Seconds As Short
        Dim HSeconds As Short
        Dim ShotClock As Short
        ''' <summary>
        ''' Set from ShotClock at the start of every GetShotResult call.
        ''' </summary>
        Dim SecondsOff As Short
        Dim ScoreHome As Short
        Dim ScoreAway As Short
        Dim TeamFoulsHome As Short
        Dim TeamFoulsAway As Short
        Dim HomeFullTimeOuts As Short
        Dim Home30sTimeOuts As Short
        Dim AwayFullTimeOuts As Short
        Dim Away30sTimeOuts As Short
        Dim MediaTimeOut As Boolean
        Dim PossessionArrow As Short
        Dim BonusHome As Boolean
        Dim BonusAway As Boolean
        ''' <summary>
        ''' Signed: positive values help home shooters and negative values help visitors in
        ''' GetShotResult.
        ''' </summary>
        Dim Momentum As Short
        ''' <summary>
        ''' Nothing until Initialize sizes it to 16 entries, indexes 0 to 15.
        ''' </summary>
        Dim HomeScore() As Short
        Dim VisitorScore() As Short
        Dim Possession As Short
        Dim Defenders As Short
        ''' <summary>
        ''' Court zone of the ball. GetShotResult treats 5 or less as a three-point attempt, 6 to 11
        ''' and 14 as jumpers, 12, 13 and 15 as inside shots and 16 as a dunk or inside shot. It
        ''' also indexes the location arrays, which hold 17 entries.
        ''' </summary>
        Dim BallPosition As Short
        Dim PlayerWithBall As Short
        ''' <summary>
        ''' Roster index into GamePlayers, not an on-court slot; 0 means no passer, and the assist
        ''' adjustment is skipped.
        ''' </summary>
        Dim PotentialAssistBy As Short
        Dim BasketScored As Boolean
        Dim IsEndOfGame As Boolean
        Dim IsStartOfGame As Boolean
        Dim IsInbounds As Boolean
        Dim IsDeadball As Boolean
        Dim IsTimeout As Boolean
        Dim IsNewPossession As Boolean
        Dim FoulOnPlay As Boolean
        Dim EndGameCalled As Boolean
        Dim TimeOffClock As Short
        Dim OffenseLocation() As Short
        ''' <summary>
        ''' Indexed by BallPosition; each entry is the defending team's OnCourt slot for the
        ''' defender at that zone, with 0 for none. GetShotResult treats him as the first possible
        ''' blocker and the only possible fouler.
        ''' </summary>
        Dim DefenseLocation() As Short
        ''' <summary>
        ''' Same indexing, naming a second defender who gets his own block roll if the first one
        ''' fails.
        ''' </summary>
        Dim DefenseLocation2() As Short
        Dim HomeTech As Boolean
        Dim VisitorTech As Boolean
        Dim FastSim As Boolean
        Dim LeadChanges As Short
        Dim Ties As Short

        ''' <summary>
        ''' ReDim without Preserve gives zero-filled arrays of 16 or 17 entries, and calling it
        ''' again discards whatever the arrays held.
        ''' </summary>
        Public Sub Initialize()
            ReDim HomeScore(15)
            ReDim VisitorScore(15)
            ReDim OffenseLocation(16)
            ReDim DefenseLocation(16)
            ReDim DefenseLocation2(16)
        End Sub
    End Structure

    ''' <summary>
    ''' One player's ratings and in-game condition; the roster searches below match on PlayerID
    ''' rather than on array position.
    ''' </summary>
    Private Structure PlayerData
        Dim PlayerID As Short
        Dim PlayerName As String
        Dim FirstName As String
        Dim LastName As String
        Dim Experience As Short
        Dim Position As Short
        Dim JerseyNumber As Short
        Dim DisplayHeight As String
        Dim Height As Short
        Dim Weight As Short
        Dim Consistency As Short
        Dim Durability As Short
        ''' <summary>
        ''' Any value above 0 makes a zone-16 shot use Rating_FGD and halves the block chance there.
        ''' </summary>
        Dim Rating_PrefDunk As Short
        Dim Rating_PrefPost As Short
        Dim Rating_PrefDrive As Short
        Dim Rating_PrefJumper As Short
        Dim Rating_PrefPerim As Short
        Dim Rating_FGD As Short
        Dim Rating_FGI As Short
        Dim Rating_FGJ As Short
        Dim Rating_FT As Short
        Dim Rating_3PT As Short
        Dim Rating_Scoring As Short
        Dim Rating_Passing As Short
        Dim Rating_Handling As Short
        Dim Rating_OReb As Short
        Dim Rating_DReb As Short
        Dim Rating_Block As Short
        Dim Rating_Steal As Short
        Dim Rating_Defender As Short
        Dim Rating_Discipline As Short
        Dim Rating_DrawFoul As Short
        Dim Rating_Endurance As Short
        Dim Rating_IQ As Short
        Dim Rating_Athletic As Short
        ''' <summary>
        ''' Fractional energy level. IsPlayerTired compares it with SubOut, and GetShotResult
        ''' deducts a point from the shooter for each full 10 below 90.
        ''' </summary>
        Dim Rating_CurrentEnergy As Double
        Dim Rating_MaxHealth As Short
        Dim Rating_OffenseAware() As Short
        Dim Rating_DefenseAware() As Short
        ''' <summary>
        ''' Energy threshold: current energy at or below it makes IsPlayerTired return True.
        ''' </summary>
        Dim SubOut As Short
        Dim InjuryID As Short
        Dim DayInjured As Short
        Dim Today As Short
        Dim TimeInjured As Short
        Dim TotalInjury As Short
        Dim IsOutOfGame As Boolean
        Dim Ejected As Boolean
        Dim bBestOption As Boolean
        ''' <summary>
        ''' The five depth flags let CanPlayPosition accept the player at positions 1 to 5 besides
        ''' his listed Position.
        ''' </summary>
        Dim DepthPG As Boolean
        Dim DepthSG As Boolean
        Dim DepthSF As Boolean
        Dim DepthPF As Boolean
        Dim DepthC As Boolean
        Dim Photo As String
        Dim DefendedBy As Short
        Dim Doubled As Short

        ''' <summary>
        ''' Each awareness array gets 11 entries, indexes 0 to 10.
        ''' </summary>
        Public Sub Initialize()
            ReDim Rating_OffenseAware(10)
            ReDim Rating_DefenseAware(10)
        End Sub
    End Structure

    ''' <summary>
    ''' One team's settings and running totals; GameTeams uses the same 0 or 1 index as Possession
    ''' and Defenders.
    ''' </summary>
    Private Structure TeamData
        Dim TeamID As Short
        Dim Rank As Short
        Dim SchoolName As String
        Dim MascotName As String
        Dim TeamAbbrev As String
        Dim Arena As String
        Dim Capacity As Long
        Dim Facilities As Short
        Dim TeamWins As Short
        Dim TeamLosses As Short
        ''' <summary>
        ''' Upper bound of the 1-based roster loops over GamePlayers and GamePlayerStats for this
        ''' team.
        ''' </summary>
        Dim NumPlayers As Short
        Dim GameBonus As Short
        Dim IntFoul As Short
        Dim ShootThrees As Short
        Dim LastShot As Short
        Dim TwoForOne As Short
        Dim PlayerCalled() As Short
        Dim PlayCalled As Short
        Dim NumPlays As Short
        Dim PlayIDs() As Short
        Dim PlaybookUse() As Short
        Dim MotivatesUsed() As Short
        Dim Depth_C1 As Short
        Dim Depth_PF1 As Short
        Dim Depth_SF1 As Short
        Dim Depth_SG1 As Short
        Dim Depth_PG1 As Short
        Dim Depth_Bench() As Short
        Dim PressOpt As Short
        Dim TransOff As Short
        Dim NormalOff As Short
        Dim OffensiveSets() As Short
        Dim DefensiveSets() As Short
        Dim OffFocus As Short
        Dim OffPace As Short
        Dim LastDefense As Short
        Dim PrimeColor As String
        Dim SecondColor As String
        Dim LogoPath As String
        Dim JerseyPath As String
        Dim NumberColor As String
        Dim SubMatrix(,) As Short
        ''' <summary>
        ''' GetShotResult scales the shooter's rating by bands of the defending team's value; higher
        ''' values select smaller multipliers.
        ''' </summary>
        Dim TeamDefense As Short
        ''' <summary>
        ''' GetShotResult compares the offense's value over the defenders' value against 1.25 and
        ''' 0.55 to pick a multiplier table.
        ''' </summary>
        Dim TeamOffense As Short
        Dim PointsInPaint As Short
        Dim SecondChancePoints As Short
        Dim FastBreakPoints As Short
        Dim BiggestLead As Short

        ''' <summary>
        ''' Sizes every array member; SubMatrix becomes 6 by 23, indexes 0 to 5 and 0 to 22.
        ''' </summary>
        Public Sub Initialize()
            ReDim PlayerCalled(2)
            ReDim PlayIDs(10)
            ReDim PlaybookUse(10)
            ReDim MotivatesUsed(3)
            ReDim Depth_Bench(10)
            ReDim OffensiveSets(10)
            ReDim DefensiveSets(10)
            ReDim SubMatrix(5, 22)
        End Sub
    End Structure

    Private Structure RefData
        Dim RefID As Short
        Dim RefName As String
        Dim HomeFavor As Short
        Dim VisitorFavor As Short
        Dim Tolerance As Short
        Dim FoulRate As Short
        Dim HomeTimesWorked As Short
        Dim VisitorTimesWorked As Short
        Dim HomeTechs As Short
        Dim VisitorTechs As Short
    End Structure

    ''' <summary>
    ''' Per-player box-score line; GamePlayerStats entries sit at the same roster index as
    ''' GamePlayers, which is how IsInFoulTrouble reads Fouls.
    ''' </summary>
    Private Structure StatsData
        Dim PlayerID As Long
        Dim PlayerName As String
        Dim SeasonID As Short
        Dim GamesPlayedIn As Short
        Dim GamesStarted As Short
        Dim StartingPosition As Short
        Dim SecondsPlayed As Short
        Dim FGA As Short
        Dim FGM As Short
        Dim FTA As Short
        Dim FTM As Short
        Dim FGA3 As Short
        Dim FGM3 As Short
        Dim Points As Short
        Dim Fouls As Short
        Dim Assists As Short
        Dim ORebs As Short
        Dim DRebs As Short
        Dim Steals As Short
        Dim Blocks As Short
        Dim Turnovers As Short
        Dim FGIA As Short
        Dim FGIM As Short
        Dim FGJA As Short
        Dim FGJM As Short
        Dim Touches As Short
        Dim OnFloor As Short
        Dim OffFloor As Short
        Dim DrivesFaced As Short
        Dim DrivesStopped As Short
        Dim ShotsFaced As Short
        Dim PointsAllowed As Short
        Dim TOForced As Short
        Dim Charges As Short
        Dim Techs As Short
    End Structure

#End Region

#Region "Structures (Enums)"

    ''' <summary>
    ''' State of the play in progress, held in CurrentPlay; GetShotResult fills IsShootingFoul and
    ''' FoulShotsLeft when a foul is called on a shot.
    ''' </summary>
    Private Structure PlayData

        Dim DefenseSet As Short
        Dim DefensePressure As Short
        Dim OffensePace As Short
        Dim OffenseSet As Short
        Dim SpecificPlay As Boolean
        Dim MatchedPlay As Boolean
        Dim PlayStage As Short
        Dim PlayVersion As Short
        Dim PressStage As Short
        Dim PlayerDecision As String
        Dim DesiredLocation As String
        Dim PlayResult As String
        Dim PassTarget As Short
        Dim IsShootingFoul As Boolean
        ''' <summary>
        ''' GetShotResult sets 3 after a fouled miss or block from zone 5 or less, 2 after a fouled
        ''' miss or block from further in, and 1 when the fouled shot went in.
        ''' </summary>
        Dim FoulShotsLeft As Short
        Dim PassesNeeded As Short
        Dim PlayFlag As String
        Dim NewPlayStarted As Boolean
        Dim PassedOffDrive As Boolean
        Dim PassedOffDouble As Boolean
        Dim MadeRightPass As Boolean
        Dim SecondChance As Boolean

    End Structure

    Private Structure CoachData
        Dim TeamID As Short
        Dim CoachName As String
        Dim OffSkill As Short
        Dim DefSkill As Short
        Dim Temper As Short
        Dim CoachPhoto As String
        Dim DefIntensity As Short
        Dim CrashDefReb As Short
        Dim CrashOffReb As Short
    End Structure

    ''' <summary>
    ''' The team index of the game arrays: 0 is always home and 1 always visitor.
    ''' </summary>
    Private Enum PlayerLocation As Short
        HomeTeam = 0
        VisitingTeam = 1
    End Enum

#End Region

#End Region

#Region "Class Variables"

#End Region

#Region "Methods"

    ''' <summary>
    ''' Picks the possessing team's on-court slot, 1 to 5, to receive the outlet. Only players with
    ''' passing of at least 30 and handling above 50 qualify, each weighted by his passing rating.
    ''' If nobody qualifies, slot 1 is returned. Example: slots 1 and 3 qualify with passing 60 and
    ''' 40, so the shares are 60 and 40; a roll of 1 to 60 picks slot 1, and 61 to 100 picks slot 3.
    ''' </summary>
    Public Function GetOutlet() As Short

        Dim Ratings(5) As Short
        Dim Percentages(5) As Short
        Dim i As Short
        Dim Random As Short
        Dim OutletCel As Short

        Dim CanThrowOutlet As Boolean = False
        Dim TotalRating As Short = 0
        For i = 1 To 5
            Ratings(5) = 0
            Percentages(5) = 0
        Next

        ' Players who don't qualify keep rating 0, so their share and their band below are empty.
        For i = 1 To 5
            If OnCourt(GameStatus.Possession, i).Rating_Passing >= 30 And _
               OnCourt(GameStatus.Possession, i).Rating_Handling > 50 Then

                CanThrowOutlet = True
                Ratings(i) = OnCourt(GameStatus.Possession, i).Rating_Passing
                TotalRating += Ratings(i)
            End If
        Next

        ' Anyone who qualifies adds at least 30, so this guard only skips the division when no one
        ' qualified.
        If TotalRating > 0 Then
            For i = 1 To 5
                Percentages(i) = Int((Ratings(i) / TotalRating) * 100)
            Next
        End If

        If CanThrowOutlet = False Then
            Return 1
        Else
            ' The roll is 1 to the total of the shares.
            Random = Int((Percentages(1) + Percentages(2) + Percentages(3) + Percentages(4) + Percentages(5)) * Rnd()) + 1

            ' These are cumulative bands. Truncation can leave the shares summing below 100, so
            ' the roll stops at their total and only slot 5's own band lands on slot 5.
            If Random <= Percentages(1) Then
                OutletCel = 1
            ElseIf Random > Percentages(1) And Random <= Percentages(1) + Percentages(2) Then
                OutletCel = 2
            ElseIf Random > Percentages(1) + Percentages(2) And Random <= Percentages(1) + Percentages(2) + Percentages(3) Then
                OutletCel = 3
            ElseIf Random > Percentages(1) + Percentages(2) + Percentages(3) And Random <= Percentages(1) + Percentages(2) + Percentages(3) + Percentages(4) Then
                OutletCel = 4
            Else
                OutletCel = 5
            End If
            Return OutletCel
        End If
    End Function

    ''' <summary>
    ''' Resolves the current shot by the player with the ball and returns "3 Points", "2 Points",
    ''' "Miss", "Block" or "Block2". It builds a make chance out of 100 from the shooter's zone
    ''' rating and then applies team, energy, passer and momentum modifiers. It rolls for blocks by
    ''' up to two defenders and lets CheckForFoul decide a foul. Finally it compares a 1 to 100 roll
    ''' against the chance and sets BasketScored, IsInbounds and the foul fields of CurrentPlay.
    ''' </summary>
    Public Function GetShotResult() As String
        ' Copies the shot clock as it stands when the shot is taken.
        GameStatus.SecondsOff = GameStatus.ShotClock

        Dim bResult As Boolean
        Dim BlockMod As Short
        Dim BlockMod2 As Short
        Dim BlockChance2 As Short
        Dim BlockChance As Short
        Dim BlockRoll As Short
        Dim Deduction As Short
        Dim ShootingRating As Short = 0
        Dim ShootingRoll As Short = 0

        ' Zones above 16 match no branch, so the rating starts at 0 before the modifiers.
        If GameStatus.BallPosition <= 5 Then
            ShootingRating = OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_3PT
        ElseIf GameStatus.BallPosition < 12 Or
                GameStatus.BallPosition = 14 Then
            ShootingRating = OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_FGJ
        ElseIf GameStatus.BallPosition < 16 Then
            ShootingRating = OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_FGI
        ElseIf GameStatus.BallPosition = 16 Then
            If OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_PrefDunk > 0 Then
                ShootingRating = OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_FGD
            Else
                ShootingRating = OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_FGI
            End If
        End If

        ' The make roll is taken here but only compared at the end, after every modifier and block
        ' adjustment.
        ShootingRoll = Int(100 * Rnd()) + 1

        ' Blowout case: when the defending team leads by 20 or more, the trailing shooters get a
        ' boost. The boost grows as the defenders' TeamDefense falls, from none at 50 or more up
        ' to 20% below 30.
        If GameStatus.Defenders = 0 And GameStatus.ScoreHome - GameStatus.ScoreAway >= 20 Then
            If GameTeams(GameStatus.Defenders).TeamDefense >= 50 Then
                ShootingRating = Int(ShootingRating * 1)
            ElseIf GameTeams(GameStatus.Defenders).TeamDefense >= 45 Then
                ShootingRating = Int(ShootingRating * 1.05)
            ElseIf GameTeams(GameStatus.Defenders).TeamDefense >= 40 Then
                ShootingRating = Int(ShootingRating * 1.1)
            ElseIf GameTeams(GameStatus.Defenders).TeamDefense >= 30 Then
                ShootingRating = Int(ShootingRating * 1.15)
            Else
                ShootingRating = Int(ShootingRating * 1.2)
            End If
        ElseIf GameStatus.Defenders = 1 And GameStatus.ScoreAway - GameStatus.ScoreHome >= 20 Then
            If GameTeams(GameStatus.Defenders).TeamDefense >= 50 Then
                ShootingRating = Int(ShootingRating * 1)
            ElseIf GameTeams(GameStatus.Defenders).TeamDefense >= 45 Then
                ShootingRating = Int(ShootingRating * 1.05)
            ElseIf GameTeams(GameStatus.Defenders).TeamDefense >= 40 Then
                ShootingRating = Int(ShootingRating * 1.1)
            ElseIf GameTeams(GameStatus.Defenders).TeamDefense >= 30 Then
                ShootingRating = Int(ShootingRating * 1.15)
            Else
                ShootingRating = Int(ShootingRating * 1.2)
            End If
        ElseIf GameTeams(GameStatus.Possession).TeamOffense / GameTeams(GameStatus.Defenders).TeamOffense >= 1.25 Then
            If GameTeams(GameStatus.Defenders).TeamDefense >= 50 Then
                ShootingRating = Int(ShootingRating * 0.95)
            ElseIf GameTeams(GameStatus.Defenders).TeamDefense >= 45 Then
                ShootingRating = Int(ShootingRating * 0.97)
            ElseIf GameTeams(GameStatus.Defenders).TeamDefense >= 40 Then
                ShootingRating = Int(ShootingRating * 0.99)
            ElseIf GameTeams(GameStatus.Defenders).TeamDefense >= 30 Then
                ShootingRating = Int(ShootingRating * 1)
            ElseIf GameTeams(GameStatus.Defenders).TeamDefense >= 25 Then
                ShootingRating = Int(ShootingRating * 1.01)
            ElseIf GameTeams(GameStatus.Defenders).TeamDefense >= 20 Then
                ShootingRating = Int(ShootingRating * 1.03)
            Else
                ShootingRating = Int(ShootingRating * 1.05)
            End If
        ElseIf GameTeams(GameStatus.Possession).TeamOffense / GameTeams(GameStatus.Defenders).TeamOffense < 0.55 Then
            If GameTeams(GameStatus.Defenders).TeamDefense >= 50 Then
                ShootingRating = Int(ShootingRating * 0.85)
            ElseIf GameTeams(GameStatus.Defenders).TeamDefense >= 45 Then
                ShootingRating = Int(ShootingRating * 0.9)
            ElseIf GameTeams(GameStatus.Defenders).TeamDefense >= 40 Then
                ShootingRating = Int(ShootingRating * 0.93)
            ElseIf GameTeams(GameStatus.Defenders).TeamDefense >= 35 Then
                ShootingRating = Int(ShootingRating * 0.95)
            ElseIf GameTeams(GameStatus.Defenders).TeamDefense >= 30 Then
                ShootingRating = Int(ShootingRating * 0.97)
            Else
                ShootingRating = Int(ShootingRating * 1)
            End If
        Else
            ' Even matchups: for example, rating 60 against TeamDefense 42 gives Int(60 * 0.98) =
            ' 58.
            If GameTeams(GameStatus.Defenders).TeamDefense >= 50 Then
                ShootingRating = Int(ShootingRating * 0.92)
            ElseIf GameTeams(GameStatus.Defenders).TeamDefense >= 45 Then
                ShootingRating = Int(ShootingRating * 0.95)
            ElseIf GameTeams(GameStatus.Defenders).TeamDefense >= 40 Then
                ShootingRating = Int(ShootingRating * 0.98)
            ElseIf GameTeams(GameStatus.Defenders).TeamDefense >= 30 Then
                ShootingRating = Int(ShootingRating * 1)
            ElseIf GameTeams(GameStatus.Defenders).TeamDefense >= 25 Then
                ShootingRating = Int(ShootingRating * 1.02)
            ElseIf GameTeams(GameStatus.Defenders).TeamDefense >= 20 Then
                ShootingRating = Int(ShootingRating * 1.05)
            Else
                ShootingRating = Int(ShootingRating * 1.1)
            End If
        End If

        'Criterion 4 Deduction for Low Energy
        Deduction = Int((90 - OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_CurrentEnergy) / 10)
        ' Example: energy 75 gives Int(1.5) = 1. Int floors, so energy 95 gives Int(-0.5) = -1,
        ' and the shooter gains a point.
        ShootingRating = ShootingRating - Deduction

        'Criterion 5 Adjustment for the passing rating of the potential assist
        If GameStatus.PotentialAssistBy <> 0 Then
            ' The passer is read from GamePlayers by roster index; passing from 46 to 89 leaves
            ' the rating unchanged.
            If GamePlayers(GameStatus.Possession, GameStatus.PotentialAssistBy).Rating_Passing >= 90 Then
                ShootingRating = ShootingRating + 1
            ElseIf GamePlayers(GameStatus.Possession, GameStatus.PotentialAssistBy).Rating_Passing <= 45 Then
                ShootingRating = ShootingRating - 1
            End If
        End If

        ' A third of the momentum size is added, floored: momentum 7 gives home shooters +2, and
        ' momentum -7 gives visitors +2.
        If GameStatus.Possession = 0 And GameStatus.Momentum > 0 Then
            ShootingRating = ShootingRating + Int(GameStatus.Momentum / 3)
        ElseIf GameStatus.Possession = 1 And GameStatus.Momentum < 0 Then
            ShootingRating = ShootingRating + Int((GameStatus.Momentum * -1) / 3)
        End If

        ' HelpNeeded and Blocker are not locals, so the defender slots chosen here stay set after
        ' this method returns.
        HelpNeeded = GameStatus.DefenseLocation(GameStatus.BallPosition)

        ' A zero slot means nobody guards the ball's zone, so there is no first block chance and
        ' no foul check further down.
        If HelpNeeded = 0 Then
            BlockMod = 0
            BlockChance = 0
        Else
            ' Int floors, so block ratings under 75 give a negative modifier, e.g. 60 gives
            ' Int(-2.5) = -3 while 87 gives 2. Negatives never reach the subtraction below.
            BlockMod = Int((OnCourt(GameStatus.Defenders, HelpNeeded).Rating_Block - 75) / 6)      'Calculation out of 75

            ' Percent chance of a block, tiered by rating: 50 and up x0.82, 40 to 49 x0.72, 26 to
            ' 39 x0.425, and 25 or less x0.1.
            If OnCourt(GameStatus.Defenders, HelpNeeded).Rating_Block >= 50 Then                    'Calculation out of 100
                BlockChance = Int(OnCourt(GameStatus.Defenders, HelpNeeded).Rating_Block * 0.82)
            ElseIf OnCourt(GameStatus.Defenders, HelpNeeded).Rating_Block >= 40 Then
                BlockChance = Int(OnCourt(GameStatus.Defenders, HelpNeeded).Rating_Block * 0.72)
            ElseIf OnCourt(GameStatus.Defenders, HelpNeeded).Rating_Block <= 25 Then
                BlockChance = Int(OnCourt(GameStatus.Defenders, HelpNeeded).Rating_Block * 0.1)
            Else
                BlockChance = Int(OnCourt(GameStatus.Defenders, HelpNeeded).Rating_Block * 0.425)
            End If

            ' Zone scaling: a dunker at 16 halves it, zones 8 to 11 add 10%, other zones 12 and up
            ' add 40%, and zones up to 7 keep 30%. Example: block 90 in zone 13 gives Int(90 *
            ' 0.82) = 73, then Int(73 * 1.4) = 102, so a 1 to 100 roll always blocks.
            If GameStatus.BallPosition = 16 And OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_PrefDunk > 0 Then
                BlockChance = Int(BlockChance * 0.5)
            ElseIf GameStatus.BallPosition > 7 And GameStatus.BallPosition < 12 Then
                BlockChance = Int(BlockChance * 1.1)
            ElseIf GameStatus.BallPosition >= 12 Then
                BlockChance = Int(BlockChance * 1.4)
            Else
                BlockChance = Int(BlockChance * 0.3)
            End If
        End If

        ' The second defender follows the same scheme, with a top-tier factor of 0.9 and an inside
        ' factor of 1.6.
        Blocker = GameStatus.DefenseLocation2(GameStatus.BallPosition)

        If Blocker = 0 Then
            BlockMod2 = 0
            BlockChance2 = 0
        Else
            BlockMod2 = Int((OnCourt(GameStatus.Defenders, Blocker).Rating_Block - 75) / 6)      'Calculation out of 75

            If OnCourt(GameStatus.Defenders, Blocker).Rating_Block >= 50 Then                    'Calculation out of 100
                BlockChance2 = Int(OnCourt(GameStatus.Defenders, Blocker).Rating_Block * 0.9)
            ElseIf OnCourt(GameStatus.Defenders, Blocker).Rating_Block >= 40 Then
                BlockChance2 = Int(OnCourt(GameStatus.Defenders, Blocker).Rating_Block * 0.72)
            ElseIf OnCourt(GameStatus.Defenders, Blocker).Rating_Block <= 25 Then
                BlockChance2 = Int(OnCourt(GameStatus.Defenders, Blocker).Rating_Block * 0.1)
            Else
                BlockChance2 = Int(OnCourt(GameStatus.Defenders, Blocker).Rating_Block * 0.425)
            End If

            If GameStatus.BallPosition = 16 And OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_PrefDunk > 0 Then
                BlockChance2 = Int(BlockChance2 * 0.5)
            ElseIf GameStatus.BallPosition > 7 And GameStatus.BallPosition < 12 Then
                BlockChance2 = Int(BlockChance2 * 1.1)
            ElseIf GameStatus.BallPosition >= 12 Then
                BlockChance2 = Int(BlockChance2 * 1.6)
            Else
                BlockChance2 = Int(BlockChance2 * 0.3)
            End If
        End If

        bResult = False

        BlockRoll = Int(Rnd() * 100) + 1

        ' At most one defender is credited. A first-defender block stores the marker 1000 and
        ' zeroes the second chance, and the second defender only rolls if the first fails.
        If BlockRoll <= BlockChance Then
            BlockChance = 1000
            BlockChance2 = 0
            bResult = True
        Else
            BlockChance = 0

            BlockRoll = Int(Rnd() * 100) + 1


            If BlockRoll <= BlockChance2 Then
                BlockChance2 = 1000
                bResult = True
            Else
                BlockChance2 = 0
            End If

        End If

        ' On this path both chances are already 0, so inside zones lose only positive rating
        ' modifiers, while zone 14 and zones below 12 lose nothing.
        If bResult = False Then
            If GameStatus.BallPosition >= 12 And GameStatus.BallPosition <> 14 Then
                BlockMod = BlockMod + BlockChance
                BlockMod2 = BlockMod2 + BlockChance2
                If BlockMod < 0 Then
                    BlockMod = 0
                End If
                If BlockMod2 < 0 Then
                    BlockMod2 = 0
                End If
            Else
                BlockMod = 0
                BlockMod2 = 0
            End If
        Else
            ' A block carries the 1000 marker into BlockMod or BlockMod2. That drives the make
            ' chance far below 1 so the roll can't succeed, and it lets the label check below tell
            ' the two blockers apart.
            BlockMod = BlockChance
            BlockMod2 = BlockChance2
        End If

        ShootingRating = ShootingRating - BlockMod - BlockMod2

        ' A called foul cuts the make chance to 45% in zones above 7 and to 15% in zones 7 and
        ' below; a blocked shot stays negative and still misses.
        If HelpNeeded > 0 Then
            GameStatus.FoulOnPlay = CheckForFoul()
            If GameStatus.FoulOnPlay = True Then
                If GameStatus.BallPosition > 7 Then
                    ShootingRating = Int(ShootingRating * 0.45)
                Else
                    ShootingRating = Int(ShootingRating * 0.15)
                End If
            End If
        End If

        'Check for shot result
        If GameStatus.BallPosition <= 5 Then
            ' A make passes its point value to CheckAssist and clears IsInbounds; a miss clears
            ' BasketScored and sets IsInbounds.
            If ShootingRoll <= ShootingRating Then
                CheckAssist(1)
                GetShotResult = "3 Points"
                GameStatus.BasketScored = True
                GameStatus.IsInbounds = False
            Else
                GetShotResult = "Miss"
                GameStatus.BasketScored = False
                GameStatus.IsInbounds = True
            End If
        Else
            If ShootingRoll <= ShootingRating Then
                CheckAssist(2)
                GetShotResult = "2 Points"
                GameStatus.BasketScored = True
                GameStatus.IsInbounds = False
            Else
                GetShotResult = "Miss"
                GameStatus.BasketScored = False
                GameStatus.IsInbounds = True
            End If
        End If

        ' Block labels apply only to misses without a foul, so a fouled blocked shot is reported
        ' as "Miss".
        If GetShotResult = "Miss" And GameStatus.FoulOnPlay = False Then
            If bResult = True And BlockMod >= 1000 Then
                GetShotResult = "Block"
            ElseIf bResult = True And BlockMod2 >= 1000 Then
                GetShotResult = "Block2"
            Else
                GetShotResult = "Miss"
            End If
        End If

        ' Free throws depend on zone and outcome: a fouled miss from zone 3 gives 3, a fouled miss
        ' from zone 10 gives 2, and a fouled make anywhere gives 1. The shooter's slot and team
        ' are kept in ShootingPlayer and ShootingTeam.
        If GameStatus.FoulOnPlay = True Then
            CurrentPlay.IsShootingFoul = True
            If GameStatus.BallPosition <= 5 And (GetShotResult = "Miss" Or GetShotResult = "Block" Or GetShotResult = "Block2") Then
                CurrentPlay.FoulShotsLeft = 3
            ElseIf GameStatus.BallPosition > 5 And (GetShotResult = "Miss" Or GetShotResult = "Block" Or GetShotResult = "Block2") Then
                CurrentPlay.FoulShotsLeft = 2
            Else
                CurrentPlay.FoulShotsLeft = 1
            End If
            ShootingPlayer = GameStatus.PlayerWithBall
            ShootingTeam = GameStatus.Possession
        End If

    End Function

    ''' <summary>
    ''' Compares a player ID against the five floor slots in SubLineup for that team.
    ''' </summary>
    Public Function IsInGameAlready(ByVal intTeam As Short, ByVal intPlayer As Short) As Boolean
        ' All five slots are scanned without stopping early, and slot 0 is never checked.
        Dim a As Short

        IsInGameAlready = False
        For a = 1 To 5
            If intPlayer = SubLineup(intTeam, a) Then
                IsInGameAlready = True
            End If
        Next a
    End Function


    ''' <summary>
    ''' Finds the player by PlayerID, reads his fouls from GamePlayerStats at the same roster index,
    ''' and applies a limit that depends on Half and Minutes. A player who isn't found keeps 0 fouls
    ''' and is never in trouble. One flagged IsOutOfGame counts as 5 fouls.
    ''' </summary>
    Public Function IsInFoulTrouble(ByVal intTeam As Short, ByVal intPlayer As Short) As Boolean

        Dim Fouls As Short
        Dim x As Short
        IsInFoulTrouble = False

        For x = 1 To GameTeams(intTeam).NumPlayers
            If GamePlayers(intTeam, x).PlayerID = intPlayer Then
                Fouls = GamePlayerStats(intTeam, x).Fouls
                If GamePlayers(intTeam, x).IsOutOfGame Then
                    Fouls = 5
                End If
            End If
        Next

        ' Limits by Half and Minutes, with seconds ignored. In Half 1, Minutes above 6 or at most
        ' 1 flags 2 fouls, and Minutes 2 to 6 flags 3. In Half 2, Minutes above 14 flags 3, and
        ' Minutes 6 to 14 flags 4. Any other case returns True only for a count of 5. Example:
        ' Half 1, Minutes 4, 2 fouls returns False.
        If Fouls = 5 Then
            IsInFoulTrouble = True                                  'Player fouled out
        ElseIf GameStatus.Half = 1 And (GameStatus.Minutes > 6 Or GameStatus.Minutes <= 1) Then
            If Fouls >= 2 Then IsInFoulTrouble = True
        ElseIf GameStatus.Half = 1 And GameStatus.Minutes <= 6 Then
            If Fouls >= 3 Then IsInFoulTrouble = True
        ElseIf GameStatus.Half = 2 And GameStatus.Minutes > 14 Then
            If Fouls >= 3 Then IsInFoulTrouble = True
        ElseIf GameStatus.Half = 2 And GameStatus.Minutes > 5 Then    'Last 5 minutes can remain in up to 4 fouls
            If Fouls >= 4 Then IsInFoulTrouble = True
        End If

    End Function

    ''' <summary>
    ''' Looks the player up by PlayerID and returns True when current energy is at or below his
    ''' SubOut; e.g. energy 39.5 with SubOut 40 is tired. An ID not on the roster returns False.
    ''' </summary>
    Public Function IsPlayerTired(ByVal intTeam As Short, ByVal intPlayer As Short) As Boolean
        Dim x As Short

        IsPlayerTired = False

        For x = 1 To GameTeams(intTeam).NumPlayers
            If GamePlayers(intTeam, x).PlayerID = intPlayer Then
                If GamePlayers(intTeam, x).Rating_CurrentEnergy <= GamePlayers(intTeam, x).SubOut Then
                    IsPlayerTired = True
                End If
            End If
        Next
    End Function

    ''' <summary>
    ''' Accepts the player's listed Position, or any position 1 to 5 whose depth flag is set. For
    ''' example, a Position 2 player with DepthPG set may play 1 or 2. A player who isn't found
    ''' returns False.
    ''' </summary>
    Public Function CanPlayPosition(ByVal intTeam As Short, ByVal intPlayer As Short, ByVal intPositionNeeded As Short) As Boolean
        Dim x As Short

        CanPlayPosition = False

        For x = 1 To GameTeams(intTeam).NumPlayers
            If GamePlayers(intTeam, x).PlayerID = intPlayer Then
                If GamePlayers(intTeam, x).Position = intPositionNeeded Then
                    CanPlayPosition = True
                ElseIf GamePlayers(intTeam, x).DepthPG = True And intPositionNeeded = 1 Then
                    CanPlayPosition = True
                ElseIf GamePlayers(intTeam, x).DepthSG = True And intPositionNeeded = 2 Then
                    CanPlayPosition = True
                ElseIf GamePlayers(intTeam, x).DepthSF = True And intPositionNeeded = 3 Then
                    CanPlayPosition = True
                ElseIf GamePlayers(intTeam, x).DepthPF = True And intPositionNeeded = 4 Then
                    CanPlayPosition = True
                ElseIf GamePlayers(intTeam, x).DepthC = True And intPositionNeeded = 5 Then
                    CanPlayPosition = True
                End If
            End If
        Next
    End Function

#End Region

End Class
