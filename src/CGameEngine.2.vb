' Sets up one game before play starts: it resets the shared game and referee state, fills the two
' Teams slots (index 0 home, 1 visitor) and their Coaches from the league lists, rolls or quizzes
' each side's scouting bonus, and loads each side's eligible players into TeamRosters with
' matching BoxScores rows. The order matters: GameBonus is worked out before the player load
' because the load adds it to several ratings, and TeamRosters must be filled before the
' consistency and injury passes change those ratings in place. The five depth-chart starters are
' then copied into CourtPlayers and CourtStats, and team averages are taken from them.
' CheckForSubs and the display updates run last, on the finished lineup.
Imports FlexBagLib.FlexBag
Partial Public Class CGameEngine

    ''' <summary>
    ''' HomeID, VisitorID, Tournament, GameType, HomeJersey, VisitorJersey, HomeControl and
    ''' VisitorControl are read here and must be set before this is called.
    ''' </summary>
    Public Sub Initialize()

        'initializes all ints and bools
        '*********
        Game.Initialize()
        Dim HomeIndex, SetIndex As Short

        '-----Time
        Game.Half = 1
        Game.Minutes = 20
        Game.Seconds = 0
        ' HSeconds holds the same clock as Minutes and Seconds: 20 × 60 + 0 = 1200, so all three
        ' must agree if the start time changes.
        Game.HSeconds = 1200
        Game.ShotClock = 35

        '-----Score
        Game.ScoreHome = 0
        Game.ScoreAway = 0

        '-----Possession
        Game.Momentum = 0
        Game.Possession = 0
        Game.Defenders = 1
        Game.TeamFoulsHome = 0
        Game.TeamFoulsAway = 0
        Game.HomeFullTimeOuts = 1
        Game.Home30sTimeOuts = 4
        Game.AwayFullTimeOuts = 1
        Game.Away30sTimeOuts = 4
        Game.BonusHome = False
        Game.BonusAway = False

        '-----Game State
        Game.IsStartOfGame = True
        Game.IsEndOfGame = False
        Game.IsDeadball = True
        Game.IsTimeout = False
        Game.PossessionArrow = 0
        Game.BallPosition = 1
        Game.BasketScored = False
        Game.IsNewPossession = True
        Game.HomeTech = False
        Game.VisitorTech = False

        '-----Box Score Info
        For HomeIndex = 1 To 15
            Game.HomeScore(HomeIndex) = 0
            Game.VisitorScore(HomeIndex) = 0
        Next


        '-----Play Calling
        For SetIndex = 1 To 16
            Game.OffenseLocation(SetIndex) = 0
            Game.DefenseLocation(SetIndex) = 0
            Game.DefenseLocation2(SetIndex) = 0
        Next
        Game.LeadChanges = 0
        Game.Ties = 0
        Game.MediaTimeOut = False

        'CheckForSubs
        ShootingTeam = 0
        ShootingPlayer = 0
        '*********
        'end init of globals
        '*********

        'ClsReferee class variable
        '*************
        'assign ClsReferee refID variables
        '************
        'also assign ClsGame variable HomeFavor and VisitorFavor
        '----Set Refs to initial values (replacing two outmoded files)
        Referee.RefID = 0 'Referee ID
        Referee.RefName = "Referee" 'Referee Name
        ' HomeFavor is 0 in any tournament game and otherwise 1 or 2 by the home team's prestige,
        ' while VisitorFavor is always 0.
        If Tournament Then
            '      tournament home court removed from game
            Referee.HomeFavor = 0
        Else
            ' Worked example: CurrentPrestige 55 plus HistoricalPrestige 35 gives 90, so HomeFavor
            ' is 2; a sum of 89 gives 1.
            If TeamList.Item(HomeID).CurrentPrestige +
            TeamList.Item(HomeID).HistoricalPrestige >= 90 Then
                Referee.HomeFavor = 2 'Referee's home court advantage
            Else
                Referee.HomeFavor = 1
            End If
        End If
        Referee.VisitorFavor = 0
        Referee.Tolerance = Int(Rnd() * 20) + 70 ' Ranges from 70-89
        Referee.FoulRate = Int(Rnd() * 6) + 7 ' Ranges from 7-12

        '-----History with Individual Players
        ' Deprecated (Not currently used)
        '------------------------------------
        '-----Current Game
        Referee.HomeTimesWorked = 0 ' How many times have we worked the home team this game?
        Referee.VisitorTimesWorked = 0 ' How many times have we worked the visiting team this game?
        Referee.HomeTechs = 0 ' How many tech fouls has the home team gotten this game?
        Referee.VisitorTechs = 0 ' How many tech fouls has the visiting team gotten this game?
        '*************

        Dim x, y, z As Short
        Dim PlayerCount, PerimShift, Roll, ConsistencyFactor As Short
        Dim DefenseTotal, OffenseTotal, DepthPlayerID As Short

        '**********
        'create the clsTeam instances for each team
        'clsTeam class variables. Each variable is declared and filled here,
        '   and some are modified throughout the game
        '***********
        Teams(0).TeamID = HomeID
        Teams(1).TeamID = VisitorID
        For x = 0 To 1
            With Teams(x)
                ' The team's Initialize call comes before any field is copied, so the values
                ' assigned below are the ones that stay.
                .Initialize()
                .Arena = TeamList.Item(Teams(x).TeamID).GetArena()
                .BiggestLead = 0
                .Capacity = TeamList.Item(Teams(x).TeamID).Capacity
                For y = 1 To 10
                    .DefensiveSets(y) = TeamList.Item(Teams(x).TeamID).GetDefenseSets(y)
                    .OffensiveSets(y) = TeamList.Item(Teams(x).TeamID).GetOffenseSets(y)
                Next
                ' The five starter slots are copied straight from depth-chart slots 1 to 5,
                ' without the redshirt and InjuryID test applied to the bench.
                .Depth_PG1 = TeamList.Item(Teams(x).TeamID).GetDepthChart(1)
                .Depth_SG1 = TeamList.Item(Teams(x).TeamID).GetDepthChart(2)
                .Depth_SF1 = TeamList.Item(Teams(x).TeamID).GetDepthChart(3)
                .Depth_PF1 = TeamList.Item(Teams(x).TeamID).GetDepthChart(4)
                .Depth_C1 = TeamList.Item(Teams(x).TeamID).GetDepthChart(5)
                PlayerCount = 0
                ' Eligible bench players are packed without gaps; for example, if slots 6, 7 and 9
                ' are eligible and slot 8 is a redshirt, Depth_Bench(1) to (3) get slots 6, 7 and
                ' 9 and PlayerCount ends at 3.
                For y = 6 To 15
                    If TeamList.Item(Teams(x).TeamID).GetDepthChart(y) > 0 AndAlso (Not PlayerList.Item(TeamList.Item(Teams(x).TeamID).GetDepthChart(y)).Redshirt And PlayerList.Item(TeamList.Item(Teams(x).TeamID).GetDepthChart(y)).InjuryID < 55) Then
                        PlayerCount = PlayerCount + 1
                        .Depth_Bench(PlayerCount) = TeamList.Item(Teams(x).TeamID).GetDepthChart(y)
                    End If
                Next
                ' Bench entries past the last eligible player are set to 0, so all ten Depth_Bench
                ' entries are written for each team.
                If PlayerCount < 10 Then
                    For y = PlayerCount + 1 To 10
                        .Depth_Bench(y) = 0
                    Next
                End If
                ' In a tournament, GameType 31, 32, 61 or 62 keeps the team's own Facilities
                ' unless League.GameDate is 135 to 138, in which case Facilities is 1; any other
                ' tournament GameType always gives 1.
                If Tournament Then
                    If GameType = 31 Or GameType = 32 Or GameType = 61 Or GameType = 62 Then
                        If League.GameDate >= 135 And League.GameDate <= 138 Then
                            .Facilities = 1
                        Else
                            .Facilities = TeamList.Item(Teams(x).TeamID).Facilities
                        End If
                    Else
                        .Facilities = 1
                    End If
                Else
                    .Facilities = TeamList.Item(Teams(x).TeamID).Facilities
                End If
                ' Only the home team's Facilities sets Momentum: 10 or more gives 2, 7 to 9 gives
                ' 1, and a lower value leaves the 0 set at the top of this method.
                If x = 0 Then
                    If .Facilities >= 10 Then
                        Game.Momentum = 2
                    ElseIf .Facilities >= 7 Then
                        Game.Momentum = 1
                    End If
                End If
                .FastBreakPoints = 0
                If x = 0 Then
                    ' A jersey value of 0, 1 or 2 picks the home, away or alternate jersey and its
                    ' number color; any other value leaves JerseyPath and NumberColor unchanged.
                    If HomeJersey = 0 Then
                        .JerseyPath = TeamList.Item(Teams(x).TeamID).GetHomeJerseyPath()
                        .NumberColor = CStr(TeamList.Item(Teams(x).TeamID).NumberColorHome)
                    ElseIf HomeJersey = 1 Then
                        .JerseyPath = TeamList.Item(Teams(x).TeamID).GetAwayJerseyPath()
                        .NumberColor = CStr(TeamList.Item(Teams(x).TeamID).NumberColorAway)
                    ElseIf HomeJersey = 2 Then
                        .JerseyPath = TeamList.Item(Teams(x).TeamID).GetAlternateJerseyPath()
                        .NumberColor = CStr(TeamList.Item(Teams(x).TeamID).NumberColorAlternate)
                    End If
                Else
                    If VisitorJersey = 0 Then
                        .JerseyPath = TeamList.Item(Teams(x).TeamID).GetHomeJerseyPath()
                        .NumberColor = CStr(TeamList.Item(Teams(x).TeamID).NumberColorHome)
                    ElseIf VisitorJersey = 1 Then
                        .JerseyPath = TeamList.Item(Teams(x).TeamID).GetAwayJerseyPath()
                        .NumberColor = CStr(TeamList.Item(Teams(x).TeamID).NumberColorAway)
                    ElseIf VisitorJersey = 2 Then
                        .JerseyPath = TeamList.Item(Teams(x).TeamID).GetAlternateJerseyPath()
                        .NumberColor = CStr(TeamList.Item(Teams(x).TeamID).NumberColorAlternate)
                    End If
                End If
                .LastDefense = 0
                .LogoPath = TeamList.Item(Teams(x).TeamID).GetLogoPath()
                .MascotName = TeamList.Item(Teams(x).TeamID).GetMascotName()
                .NormalOff = TeamList.Item(Teams(x).TeamID).NormalOff
                ' Five starters plus the eligible bench; the player load below replaces this with
                ' the count of eligible players it fills into TeamRosters.
                .NumPlayers = PlayerCount + 5
                .OffFocus = TeamList.Item(Teams(x).TeamID).OffFocus
                .OffPace = TeamList.Item(Teams(x).TeamID).OffPace
                .PlayCalled = 0
                .PlayerCalled(1) = 0
                .PlayerCalled(2) = 0
                .PointsInPaint = 0
                .PressOpt = TeamList.Item(Teams(x).TeamID).PressOpt
                .PrimeColor = CStr(TeamList.Item(Teams(x).TeamID).PrimeColor)
                .Rank = TeamList.Item(Teams(x).TeamID).Rank
                .SchoolName = TeamList.Item(Teams(x).TeamID).GetSchoolName()
                .SecondChancePoints = 0
                .SecondColor = CStr(TeamList.Item(Teams(x).TeamID).SecondColor)
                .TeamAbbrev = TeamList.Item(Teams(x).TeamID).GetTeamAbbrev()
                .TeamDefense = 0
                .TeamOffense = 0
                ' TeamID is written again from the TeamList entry's own TeamID, which replaces the
                ' ID this loop used for its lookups.
                .TeamID = TeamList.Item(Teams(x).TeamID).TeamID
                .TeamLosses = TeamList.Item(Teams(x).TeamID).TeamLosses
                .TeamWins = TeamList.Item(Teams(x).TeamID).TeamWins
                .TransOff = TeamList.Item(Teams(x).TeamID).TransOff
                For y = 1 To 5
                    For z = 1 To 22
                        .SubMatrix(y, z) = TeamList.Item(Teams(x).TeamID).GetSubMatrix(y, z)
                        ' A redshirt or a player with InjuryID 55 or more is not loaded below, so
                        ' his matrix slots are emptied for the bench passes of CheckForSubs to fill.
                        If .SubMatrix(y, z) > 0 AndAlso (PlayerList.Item(.SubMatrix(y, z)).Redshirt Or PlayerList.Item(.SubMatrix(y, z)).InjuryID >= 55) Then
                            .SubMatrix(y, z) = 0
                        End If
                    Next
                Next
                ' NumPlays is set only when a playbook slot is positive, so it ends as the highest
                ' index from 1 to 10 that holds a play; slots holding 0 get no PlayIDs entry but
                ' still have their PlaybookUse cleared.
                For y = 1 To 10
                    .PlaybookUse(y) = 0
                    If TeamList.Item(.TeamID).GetPlaybook(y) > 0 Then
                        .NumPlays = y
                        .PlayIDs(y) = TeamList.Item(.TeamID).GetPlaybook(y)
                    End If
                Next
            End With
        Next
        '***********
        'End ClsTeam creation
        '*************

        '*************
        'clsCoach Class variable
        'assign clsCoach variable values to holding variables (HoldingCoach) that will
        ' be used during the game
        '*************
        Coaches(0).TeamID = HomeID
        Coaches(1).TeamID = VisitorID
        For x = 0 To 1
            With Coaches(x)
                ' Every coach field below comes from the coach at GetCoachID(1); the scouting step
                ' uses a different lookup, GetCoachID(GetAssignedCoach(2)).
                .CoachName = CoachList.Item(TeamList.Item(Teams(x).TeamID).GetCoachID(1)).GetFirstName() & " " & CoachList.Item(TeamList.Item(Teams(x).TeamID).GetCoachID(1)).GetLastName()
                .DefSkill = CoachList.Item(TeamList.Item(Teams(x).TeamID).GetCoachID(1)).GetDefSkill(1)
                .OffSkill = CoachList.Item(TeamList.Item(Teams(x).TeamID).GetCoachID(1)).GetOffSkill(1)
                .TeamID = CoachList.Item(TeamList.Item(Teams(x).TeamID).GetCoachID(1)).TeamID
                .CoachPhoto = CoachList.Item(TeamList.Item(Teams(x).TeamID).GetCoachID(1)).GetCoachPhoto()
                .Temper = CoachList.Item(TeamList.Item(Teams(x).TeamID).GetCoachID(1)).Temper
                .CrashDefReb = CoachList.Item(TeamList.Item(Teams(x).TeamID).GetCoachID(1)).CrashDefReb
                .CrashOffReb = CoachList.Item(TeamList.Item(Teams(x).TeamID).GetCoachID(1)).CrashOffReb
                .DefIntensity = CoachList.Item(TeamList.Item(Teams(x).TeamID).GetCoachID(1)).DefIntesity
            End With
        Next

        '*************
        'scouting
        '*************
        QuizHold = 0
        ' When the home side's scouting coach is not human, six dice rolls adjust HomeBonus;
        ' otherwise the quiz form is opened instead and no dice are rolled.
        If Not CoachList.Item(TeamList.Item(Teams(0).TeamID).GetCoachID(TeamList.Item(Teams(0).TeamID).GetAssignedCoach(2))).IsHuman Then
            For x = 1 To 6
                ' Roll runs from 1 to 100, and each roll counts as a success when it is at or
                ' below Int(scouting × 0.9); with a scouting value of 70 the threshold is 63, so
                ' each roll adds 1 with a 63% chance and otherwise subtracts 1.
                Roll = Int(Rnd() * 100) + 1
                If Roll <= Int(CoachList.Item(TeamList.Item(Teams(0).TeamID).GetCoachID(TeamList.Item(Teams(0).TeamID).GetAssignedCoach(2))).GetScouting(1) * 0.9) Then
                    HomeBonus = HomeBonus + 1
                Else
                    HomeBonus = HomeBonus - 1
                End If
            Next
        Else
            QuizHold = 1
            ' The side argument (0 here, 1 for the visitor) and the team IDs are passed with the
            ' scouting team first and its opponent second.
            My.Forms.frmScoutQuiz.LoadQuiz(0, Teams(0).TeamID, Teams(1).TeamID)
            ' This loop yields to PSDoevents and does not return until something outside this
            ' method changes QuizHold from 1.
            Do While QuizHold = 1
                PSDoevents()
            Loop
        End If
        If Not CoachList.Item(TeamList.Item(Teams(1).TeamID).GetCoachID(TeamList.Item(Teams(1).TeamID).GetAssignedCoach(2))).IsHuman Then
            For x = 1 To 6
                Roll = Int(Rnd() * 100) + 1
                If Roll <= Int(CoachList.Item(TeamList.Item(Teams(1).TeamID).GetCoachID(TeamList.Item(Teams(1).TeamID).GetAssignedCoach(2))).GetScouting(1) * 0.9) Then
                    AwayBonus = AwayBonus + 1
                Else
                    AwayBonus = AwayBonus - 1
                End If
            Next
        Else
            QuizHold = 1
            My.Forms.frmScoutQuiz.LoadQuiz(1, Teams(1).TeamID, Teams(0).TeamID)
            Do While QuizHold = 1
                PSDoevents()
            Loop
        End If
        ' HomeBonus and AwayBonus are not reset in this method, so they include any value they
        ' held before it ran. Int rounds down, so a bonus of 6 gives 1, 5 gives 0, and -1 gives
        ' Int(-0.17) = -1; any net below zero therefore lowers ratings.
        Teams(0).GameBonus = Int(HomeBonus / 6)
        Teams(1).GameBonus = Int(AwayBonus / 6)
        ' Example: four successes and two failures give HomeBonus 2, so GameBonus is 0 but the
        ' scouting coach gains 1 ScoutPoint; a bonus of 1 or less adds nothing.
        If HomeBonus > 1 Then
            CoachList.Item(TeamList.Item(Teams(0).TeamID).GetCoachID(TeamList.Item(Teams(0).TeamID).GetAssignedCoach(2))).ScoutPoints = CoachList.Item(TeamList.Item(Teams(0).TeamID).GetCoachID(TeamList.Item(Teams(0).TeamID).GetAssignedCoach(2))).ScoutPoints + (HomeBonus - 1)
        End If
        If AwayBonus > 1 Then
            CoachList.Item(TeamList.Item(Teams(1).TeamID).GetCoachID(TeamList.Item(Teams(1).TeamID).GetAssignedCoach(2))).ScoutPoints = CoachList.Item(TeamList.Item(Teams(1).TeamID).GetCoachID(TeamList.Item(Teams(1).TeamID).GetAssignedCoach(2))).ScoutPoints + (AwayBonus - 1)
        End If

        '*************
        'clsPlayer class variable
        'create instance of clsPlayer for every player in the game
        '*************
        For x = 0 To 1
            PlayerCount = 0
            For y = 1 To 15
                Dim CurPlayer As clsPlayer
                If TeamList.Item(Teams(x).TeamID).GetDepthChart(y) > 0 Then
                    DepthPlayerID = TeamList.Item(Teams(x).TeamID).GetDepthChart(y)
                    CurPlayer = PlayerList.Item(DepthPlayerID)
                    ' The eligibility test matches the bench test above: players who are not
                    ' redshirts and whose InjuryID is below 55 are loaded.
                    If Not CurPlayer.Redshirt And CurPlayer.InjuryID < 55 Then
                        PlayerCount = PlayerCount + 1
                        ' TeamRosters is indexed by the packed count, not by depth slot y, so a
                        ' skipped slot leaves no gap in the roster.
                        TeamRosters(x, PlayerCount).Initialize()
                        TeamRosters(x, PlayerCount).bBestOption = False
                        TeamRosters(x, PlayerCount).Consistency = CurPlayer.Consistency
                        TeamRosters(x, PlayerCount).DefendedBy = 0
                        TeamRosters(x, PlayerCount).DepthPG = CurPlayer.DepthPG
                        TeamRosters(x, PlayerCount).DepthSG = CurPlayer.DepthSG
                        TeamRosters(x, PlayerCount).DepthSF = CurPlayer.DepthSF
                        TeamRosters(x, PlayerCount).DepthPF = CurPlayer.DepthPF
                        TeamRosters(x, PlayerCount).DepthC = CurPlayer.DepthC
                        TeamRosters(x, PlayerCount).DisplayHeight = CurPlayer.GetDisplayHeight()
                        TeamRosters(x, PlayerCount).Doubled = 0
                        TeamRosters(x, PlayerCount).Durability = CurPlayer.Durability
                        TeamRosters(x, PlayerCount).Ejected = False
                        TeamRosters(x, PlayerCount).Experience = CurPlayer.Experience
                        TeamRosters(x, PlayerCount).FirstName = CurPlayer.GetFirstName()
                        TeamRosters(x, PlayerCount).Height = CurPlayer.Height
                        TeamRosters(x, PlayerCount).IsOutOfGame = False
                        TeamRosters(x, PlayerCount).JerseyNumber = CurPlayer.JerseyNum
                        TeamRosters(x, PlayerCount).LastName = CurPlayer.GetLastName()
                        TeamRosters(x, PlayerCount).Photo = CurPlayer.GetPhoto()
                        TeamRosters(x, PlayerCount).PlayerID = CurPlayer.PlayerID
                        TeamRosters(x, PlayerCount).PlayerName = TeamRosters(x, PlayerCount).FirstName & " " & TeamRosters(x, PlayerCount).LastName
                        TeamRosters(x, PlayerCount).Position = CurPlayer.Position
                        TeamRosters(x, PlayerCount).Rating_3PT = CurPlayer.GetFG3(1)
                        ' Only a positive three-point rating gets the +4 boost, so a player rated
                        ' 0 stays at 0.
                        If TeamRosters(x, PlayerCount).Rating_3PT > 0 Then
                            TeamRosters(x, PlayerCount).Rating_3PT = TeamRosters(x, PlayerCount).Rating_3PT + 4
                        End If
                        TeamRosters(x, PlayerCount).Rating_Athletic = CurPlayer.GetAthletic(1)
                        TeamRosters(x, PlayerCount).Rating_Block = CurPlayer.GetBlock(1)
                        TeamRosters(x, PlayerCount).Rating_Defender = CurPlayer.GetDefender(1)
                        ' GameBonus from scouting is added to Discipline, IQ and all ten offense
                        ' and defense awareness ratings, and to no other rating.
                        TeamRosters(x, PlayerCount).Rating_Discipline = CurPlayer.GetDiscipline(1) + Teams(x).GameBonus
                        TeamRosters(x, PlayerCount).Rating_DrawFoul = CurPlayer.GetDrawFoul(1)
                        TeamRosters(x, PlayerCount).Rating_DReb = CurPlayer.GetDReb(1)
                        TeamRosters(x, PlayerCount).Rating_Endurance = CurPlayer.Endurance
                        TeamRosters(x, PlayerCount).Rating_FGD = CurPlayer.GetFGD(1)
                        TeamRosters(x, PlayerCount).Rating_FGI = CurPlayer.GetFGI(1)
                        TeamRosters(x, PlayerCount).Rating_FGJ = CurPlayer.GetFGJ(1)
                        TeamRosters(x, PlayerCount).Rating_FT = CurPlayer.GetFT(1)
                        ' Free-throw ratings are capped at 99 so that a value of 100 or more never
                        ' reaches the game.
                        If TeamRosters(x, PlayerCount).Rating_FT >= 100 Then
                            TeamRosters(x, PlayerCount).Rating_FT = 99
                        End If
                        TeamRosters(x, PlayerCount).Rating_Handling = CurPlayer.GetHandling(1)
                        TeamRosters(x, PlayerCount).Rating_IQ = CurPlayer.GetBballIQ(1) + Teams(x).GameBonus
                        TeamRosters(x, PlayerCount).Rating_OReb = CurPlayer.GetOReb(1)
                        TeamRosters(x, PlayerCount).Rating_Passing = CurPlayer.GetPassing(1)
                        TeamRosters(x, PlayerCount).Rating_PrefDrive = CurPlayer.PrefDrive
                        TeamRosters(x, PlayerCount).Rating_PrefDunk = CurPlayer.PrefDunk
                        TeamRosters(x, PlayerCount).Rating_PrefJumper = CurPlayer.PrefJumper
                        TeamRosters(x, PlayerCount).Rating_PrefPerim = CurPlayer.PrefPerim
                        ' Part of the jumper preference moves to the perimeter preference, so
                        ' their sum stays the same. Example: PrefPerim 50 gives Int(57.5) = 57, a
                        ' shift of 7, so Perim becomes 57 and Jumper drops by 7.
                        If TeamRosters(x, PlayerCount).Rating_PrefPerim > 0 Then
                            PerimShift = Int(TeamRosters(x, PlayerCount).Rating_PrefPerim * 1.15) - TeamRosters(x, PlayerCount).Rating_PrefPerim
                            TeamRosters(x, PlayerCount).Rating_PrefPerim = TeamRosters(x, PlayerCount).Rating_PrefPerim + PerimShift
                            TeamRosters(x, PlayerCount).Rating_PrefJumper = TeamRosters(x, PlayerCount).Rating_PrefJumper - PerimShift
                        End If
                        TeamRosters(x, PlayerCount).Rating_PrefPost = CurPlayer.PrefPost
                        TeamRosters(x, PlayerCount).Rating_Scoring = CurPlayer.GetScoring(1)
                        TeamRosters(x, PlayerCount).Rating_Steal = CurPlayer.GetSteal(1)
                        For z = 1 To 10
                            TeamRosters(x, PlayerCount).Rating_DefenseAware(z) = CurPlayer.GetDefenseAware(z) + Teams(x).GameBonus
                            TeamRosters(x, PlayerCount).Rating_OffenseAware(z) = CurPlayer.GetOffenseAware(z) + Teams(x).GameBonus
                        Next
                        ' Every loaded player starts at 100 energy and 100 max health; the injury
                        ' pass below may lower both.
                        TeamRosters(x, PlayerCount).Rating_CurrentEnergy = 100
                        TeamRosters(x, PlayerCount).Rating_MaxHealth = 100
                        TeamRosters(x, PlayerCount).SubOut = CurPlayer.SubOut
                        TeamRosters(x, PlayerCount).Weight = CurPlayer.Weight
                        TeamRosters(x, PlayerCount).InjuryID = CurPlayer.InjuryID
                        TeamRosters(x, PlayerCount).TimeInjured = CurPlayer.TimeInjured
                        TeamRosters(x, PlayerCount).DayInjured = CurPlayer.DayInjured
                        TeamRosters(x, PlayerCount).TotalInjury = CurPlayer.InjuryLength
                        TeamRosters(x, PlayerCount).Today = League.GameDate
                        ' The box-score row at the packed index gets this player's ID, which keeps
                        ' BoxScores(x, n) lined up with TeamRosters(x, n).
                        BoxScores(x, PlayerCount).PlayerID = CurPlayer.PlayerID
                    End If
                    CurPlayer = Nothing
                End If
                ' The stat reset uses slot index y, not the packed count, so all rows 1 to 15 are
                ' cleared for each team; PlayerID is not among the fields reset, so IDs written at
                ' packed indices at or below y are kept.
                With BoxScores(x, y)
                    .SeasonID = 0
                    .GamesPlayedIn = 0
                    .GamesStarted = 0
                    .SecondsPlayed = 0
                    .FGA = 0
                    .FGM = 0
                    .FTA = 0
                    .FTM = 0
                    .FGA3 = 0
                    .FGM3 = 0
                    .Points = 0
                    .Assists = 0
                    .ORebs = 0
                    .DRebs = 0
                    .Steals = 0
                    .Blocks = 0
                    .Turnovers = 0
                    .Fouls = 0
                    .FGIA = 0
                    .FGIM = 0
                    .FGJA = 0
                    .FGJM = 0
                    .Touches = 0
                    .OnFloor = 0
                    .OffFloor = 0
                    .DrivesFaced = 0
                    .DrivesStopped = 0
                    .ShotsFaced = 0
                    .PointsAllowed = 0
                    .TOForced = 0
                    .Charges = 0
                    .Techs = 0
                End With
            Next
            ' NumPlayers now becomes the packed roster count, and every later loop in this method
            ' runs from 1 to this value.
            Teams(x).NumPlayers = PlayerCount
        Next
        '*************
        'End clsPlayer class instances created

        If Not Tournament Then
            For x = 1 To 1
                For y = 1 To Teams(x).NumPlayers
                    With TeamRosters(x, y)
                        ' Shooting ratings use the factor 95 + Int(Consistency / 20); for example,
                        ' Consistency 60 gives 98, so an FGJ of 80 becomes Int(78.4) = 78, and
                        ' Consistency 100 gives 100 and no change.
                        ConsistencyFactor = 95 + Int(.Consistency / 20)
                        .Rating_FGD = Int(.Rating_FGD * (ConsistencyFactor / 100))
                        .Rating_FGI = Int(.Rating_FGI * (ConsistencyFactor / 100))
                        .Rating_FGJ = Int(.Rating_FGJ * (ConsistencyFactor / 100))
                        .Rating_FT = Int(.Rating_FT * (ConsistencyFactor / 100))
                        .Rating_3PT = Int(.Rating_3PT * (ConsistencyFactor / 100))
                        ' The other ratings use the steeper factor 90 + Int(Consistency / 10); for
                        ' example, Consistency 60 gives 96, so a Passing of 75 becomes Int(72) =
                        ' 72.
                        ConsistencyFactor = 90 + Int(.Consistency / 10)
                        .Rating_Scoring = Int(.Rating_Scoring * (ConsistencyFactor / 100))
                        .Rating_Passing = Int(.Rating_Passing * (ConsistencyFactor / 100))
                        .Rating_Handling = Int(.Rating_Handling * (ConsistencyFactor / 100))
                        .Rating_OReb = Int(.Rating_OReb * (ConsistencyFactor / 100))
                        .Rating_DReb = Int(.Rating_DReb * (ConsistencyFactor / 100))
                        .Rating_Block = Int(.Rating_Block * (ConsistencyFactor / 100))
                        .Rating_Steal = Int(.Rating_Steal * (ConsistencyFactor / 100))
                        .Rating_Defender = Int(.Rating_Defender * (ConsistencyFactor / 100))
                        .Rating_Athletic = Int(.Rating_Athletic * (ConsistencyFactor / 100))
                    End With
                Next
            Next
        End If

        ' This pass runs on every rostered player of both teams after the consistency pass, so for
        ' the visitor the two scalings compound.
        For x = 0 To 1
            For y = 1 To Teams(x).NumPlayers
                If TeamRosters(x, y).InjuryID > 0 Then
                    ' Once TimeInjured reaches half of TotalInjury, each rating is scaled by its
                    ' injury's effect percentage; below half, the scale moves toward 100 as
                    ' TimeInjured moves toward 0.
                    If TeamRosters(x, y).TimeInjured / TeamRosters(x, y).TotalInjury >= 0.5 Then
                        With TeamRosters(x, y)
                            ' Example: Rating_FGD 70 with EffShooting 80 becomes Int(56) + 1 = 57.
                            ' The +1 after rounding down means a rating of 0 comes out as 1.
                            .Rating_FGD = Int(.Rating_FGD * (InjuryList.Item(TeamRosters(x, y).InjuryID).EffShooting / 100)) + 1
                            .Rating_FGI = Int(.Rating_FGI * (InjuryList.Item(TeamRosters(x, y).InjuryID).EffShooting / 100)) + 1
                            .Rating_FGJ = Int(.Rating_FGJ * (InjuryList.Item(TeamRosters(x, y).InjuryID).EffShooting / 100)) + 1
                            .Rating_FT = Int(.Rating_FT * (InjuryList.Item(TeamRosters(x, y).InjuryID).EffShooting / 100)) + 1
                            .Rating_3PT = Int(.Rating_3PT * (InjuryList.Item(TeamRosters(x, y).InjuryID).EffShooting / 100)) + 1
                            .Rating_Scoring = Int(.Rating_Scoring * (InjuryList.Item(TeamRosters(x, y).InjuryID).EffScoring / 100)) + 1
                            .Rating_Passing = Int(.Rating_Passing * (InjuryList.Item(TeamRosters(x, y).InjuryID).EffPassing / 100)) + 1
                            .Rating_Handling = Int(.Rating_Handling * (InjuryList.Item(TeamRosters(x, y).InjuryID).EffHandling / 100)) + 1
                            .Rating_OReb = Int(.Rating_OReb * (InjuryList.Item(TeamRosters(x, y).InjuryID).EffRebounding / 100)) + 1
                            .Rating_DReb = Int(.Rating_DReb * (InjuryList.Item(TeamRosters(x, y).InjuryID).EffRebounding / 100)) + 1
                            .Rating_Block = Int(.Rating_Block * (InjuryList.Item(TeamRosters(x, y).InjuryID).EffBlocking / 100)) + 1
                            .Rating_Steal = Int(.Rating_Steal * (InjuryList.Item(TeamRosters(x, y).InjuryID).EffStealing / 100)) + 1
                            .Rating_Defender = Int(.Rating_Defender * (InjuryList.Item(TeamRosters(x, y).InjuryID).EffDefense / 100)) + 1
                            ' Athletic, Endurance and MaxHealth are all scaled by EffEndurance.
                            .Rating_Athletic = Int(.Rating_Athletic * (InjuryList.Item(TeamRosters(x, y).InjuryID).EffEndurance / 100)) + 1
                            .Rating_Endurance = Int(.Rating_Endurance * (InjuryList.Item(TeamRosters(x, y).InjuryID).EffEndurance / 100)) + 1
                            .Rating_MaxHealth = Int(.Rating_MaxHealth * (InjuryList.Item(TeamRosters(x, y).InjuryID).EffEndurance / 100)) + 1
                        End With
                    Else
                        With TeamRosters(x, y)
                            ' Worked example: EffShooting 80, TotalInjury 10 and TimeInjured 2
                            ' give (5 - 2) / 5 = 0.6, so the factor is 80 + 20 × 0.6 = 92, and an
                            ' FGD of 70 becomes Int(64.4) + 1 = 65. At TimeInjured 0 the factor is
                            ' 100, and at 5 it equals EffShooting.
                            .Rating_FGD = Int(.Rating_FGD * (InjuryList.Item(.InjuryID).EffShooting + (100 - InjuryList.Item(.InjuryID).EffShooting) * ((.TotalInjury / 2 - .TimeInjured) / (.TotalInjury / 2))) / 100) + 1
                            .Rating_FGI = Int(.Rating_FGI * (InjuryList.Item(.InjuryID).EffShooting + (100 - InjuryList.Item(.InjuryID).EffShooting) * ((.TotalInjury / 2 - .TimeInjured) / (.TotalInjury / 2))) / 100) + 1
                            .Rating_FGJ = Int(.Rating_FGJ * (InjuryList.Item(.InjuryID).EffShooting + (100 - InjuryList.Item(.InjuryID).EffShooting) * ((.TotalInjury / 2 - .TimeInjured) / (.TotalInjury / 2))) / 100) + 1
                            .Rating_FT = Int(.Rating_FT * (InjuryList.Item(.InjuryID).EffShooting + (100 - InjuryList.Item(.InjuryID).EffShooting) * ((.TotalInjury / 2 - .TimeInjured) / (.TotalInjury / 2))) / 100) + 1
                            .Rating_3PT = Int(.Rating_3PT * (InjuryList.Item(.InjuryID).EffShooting + (100 - InjuryList.Item(.InjuryID).EffShooting) * ((.TotalInjury / 2 - .TimeInjured) / (.TotalInjury / 2))) / 100) + 1
                            .Rating_Scoring = Int(.Rating_Scoring * (InjuryList.Item(.InjuryID).EffScoring + (100 - InjuryList.Item(.InjuryID).EffScoring) * ((.TotalInjury / 2 - .TimeInjured) / (.TotalInjury / 2))) / 100) + 1
                            .Rating_Passing = Int(.Rating_Passing * (InjuryList.Item(.InjuryID).EffPassing + (100 - InjuryList.Item(.InjuryID).EffPassing) * ((.TotalInjury / 2 - .TimeInjured) / (.TotalInjury / 2))) / 100) + 1
                            .Rating_Handling = Int(.Rating_Handling * (InjuryList.Item(.InjuryID).EffHandling + (100 - InjuryList.Item(.InjuryID).EffHandling) * ((.TotalInjury / 2 - .TimeInjured) / (.TotalInjury / 2))) / 100) + 1
                            .Rating_OReb = Int(.Rating_OReb * (InjuryList.Item(.InjuryID).EffRebounding + (100 - InjuryList.Item(.InjuryID).EffRebounding) * ((.TotalInjury / 2 - .TimeInjured) / (.TotalInjury / 2))) / 100) + 1
                            .Rating_DReb = Int(.Rating_DReb * (InjuryList.Item(.InjuryID).EffRebounding + (100 - InjuryList.Item(.InjuryID).EffRebounding) * ((.TotalInjury / 2 - .TimeInjured) / (.TotalInjury / 2))) / 100) + 1
                            .Rating_Block = Int(.Rating_Block * (InjuryList.Item(.InjuryID).EffBlocking + (100 - InjuryList.Item(.InjuryID).EffBlocking) * ((.TotalInjury / 2 - .TimeInjured) / (.TotalInjury / 2))) / 100) + 1
                            .Rating_Steal = Int(.Rating_Steal * (InjuryList.Item(.InjuryID).EffStealing + (100 - InjuryList.Item(.InjuryID).EffStealing) * ((.TotalInjury / 2 - .TimeInjured) / (.TotalInjury / 2))) / 100) + 1
                            .Rating_Defender = Int(.Rating_Defender * (InjuryList.Item(.InjuryID).EffDefense + (100 - InjuryList.Item(.InjuryID).EffDefense) * ((.TotalInjury / 2 - .TimeInjured) / (.TotalInjury / 2))) / 100) + 1
                            .Rating_Athletic = Int(.Rating_Athletic * (InjuryList.Item(.InjuryID).EffEndurance + (100 - InjuryList.Item(.InjuryID).EffEndurance) * ((.TotalInjury / 2 - .TimeInjured) / (.TotalInjury / 2))) / 100) + 1
                            .Rating_Endurance = Int(.Rating_Endurance * (InjuryList.Item(.InjuryID).EffEndurance + (100 - InjuryList.Item(.InjuryID).EffEndurance) * ((.TotalInjury / 2 - .TimeInjured) / (.TotalInjury / 2))) / 100) + 1
                            .Rating_MaxHealth = Int(.Rating_MaxHealth * (InjuryList.Item(.InjuryID).EffEndurance + (100 - InjuryList.Item(.InjuryID).EffEndurance) * ((.TotalInjury / 2 - .TimeInjured) / (.TotalInjury / 2))) / 100) + 1
                        End With
                    End If
                End If
                ' Energy is set here from the possibly reduced MaxHealth, so an injured player's
                ' starting energy matches his injury-scaled health.
                If TeamRosters(x, y).InjuryID <> 0 Then
                    If TeamRosters(x, y).InjuryID < 55 Then
                        ' Example: MaxHealth 61 with SubOut 60 meets the test because 61 <= 65.
                        If TeamRosters(x, y).Rating_MaxHealth <= TeamRosters(x, y).SubOut + 5 Then
                            ' And binds tighter than Or here, so this reads as (x = 0 And
                            ' HomeControl = 0) Or (x = 1 And VisitorControl = 0).
                            If x = 0 And HomeControl = 0 Or x = 1 And VisitorControl = 0 Then
                                ' Example: MaxHealth 61 is halved to Int(30.5) = 30, and
                                ' CurrentEnergy is set to 30 as well.
                                TeamRosters(x, y).Rating_MaxHealth = Int(TeamRosters(x, y).Rating_MaxHealth * 0.5)
                                TeamRosters(x, y).Rating_CurrentEnergy = TeamRosters(x, y).Rating_MaxHealth
                            Else
                                TeamRosters(x, y).Rating_CurrentEnergy = TeamRosters(x, y).Rating_MaxHealth
                            End If
                        Else
                            TeamRosters(x, y).Rating_CurrentEnergy = TeamRosters(x, y).Rating_MaxHealth
                        End If
                    ElseIf TeamRosters(x, y).InjuryID >= 55 Then
                        TeamRosters(x, y).Rating_CurrentEnergy = 0
                        TeamRosters(x, y).Rating_MaxHealth = 0
                        TeamRosters(x, y).IsOutOfGame = True
                    End If
                End If
            Next
        Next

        ' Each starting slot is matched to the roster player whose PlayerID equals depth-chart
        ' slot x, and only matched players add to the totals.
        DefenseTotal = 0
        OffenseTotal = 0
        For x = 1 To 5
            ' The slot's number is its matchup even when its depth-chart starter is not on the
            ' game roster; the player CheckForSubs then puts in the slot takes it over.
            CourtPlayers(0, x).DefendedBy = x
            For y = 1 To Teams(0).NumPlayers
                ' The search uses the home team's depth chart in TeamList, so a starter who was
                ' skipped at load finds no match and his slot keeps only its DefendedBy number.
                If TeamRosters(0, y).PlayerID = TeamList.Item(HomeID).GetDepthChart(x) Then
                    CourtPlayers(0, x) = TeamRosters(0, y)
                    ' The assignment above replaces the slot's contents, so DefendedBy is set
                    ' again afterwards to keep the matchup equal to the slot number.
                    CourtPlayers(0, x).DefendedBy = x
                    ' CourtStats takes the box-score row at the same packed index y, which the
                    ' player load lined up with TeamRosters.
                    CourtStats(0, x) = BoxScores(0, y)
                    DefenseTotal = DefenseTotal + CourtPlayers(0, x).Rating_Defender
                    OffenseTotal = OffenseTotal + CourtPlayers(0, x).Rating_Scoring
                    ' Setting y to the loop's end value makes Next step past it, so the search
                    ' stops at the first match.
                    y = Teams(0).NumPlayers
                End If
            Next
        Next
        ' The totals are always divided by 5, so an unmatched starter counts as 0; for example,
        ' four matched defenders totalling 320 give TeamDefense Int(64) = 64.
        Teams(0).TeamDefense = Int(DefenseTotal / 5)
        Teams(0).TeamOffense = Int(OffenseTotal / 5)
        DefenseTotal = 0
        OffenseTotal = 0
        ' This repeats the home pass for the visitor, using VisitorID's depth chart and index 1 of
        ' each array.
        For x = 1 To 5
            CourtPlayers(1, x).DefendedBy = x
            For y = 1 To Teams(1).NumPlayers
                If TeamRosters(1, y).PlayerID = TeamList.Item(VisitorID).GetDepthChart(x) Then
                    CourtPlayers(1, x) = TeamRosters(1, y)
                    CourtPlayers(1, x).DefendedBy = x
                    CourtStats(1, x) = BoxScores(1, y)
                    DefenseTotal = DefenseTotal + CourtPlayers(1, x).Rating_Defender
                    OffenseTotal = OffenseTotal + CourtPlayers(1, x).Rating_Scoring
                    y = Teams(1).NumPlayers
                End If
            Next
        Next
        Teams(1).TeamDefense = Int(DefenseTotal / 5)
        Teams(1).TeamOffense = Int(OffenseTotal / 5)

        'do ball check for subs
        '************
        CheckForSubs()
        ' The scoreboard and strategy page are updated only after substitutions are checked, so
        ' they show the lineup that CheckForSubs leaves.
        UpdateScoreboard()
        UpdateToStrategyPage()
        '*************
    End Sub

End Class
