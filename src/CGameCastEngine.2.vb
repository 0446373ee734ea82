' Sets up everything one simulated game needs, with index 0 as the home side (HomeID) and 1 as the
' visitor (VisitorID) throughout. Initialize resets the clock, score and timeout state, draws a
' referee, and copies each team's settings, depth chart, substitution matrix and playbook into
' teams, and each head coach into TeamStrategy. A scouting quiz, random for computer coaches and a
' form for human ones, turns HomeBonus and AwayBonus into a GameBonus that must exist before
' players load. Eligible players then go into rosterPlayers with bonus, consistency and injury
' adjustments, and the five depth-chart starters go into courtPlayers before CheckForSubs runs.
Partial Public Class CGameCastEngine
    Inherits System.Object

    Public Sub Initialize()

        ' The explicit values below come after GameClock.Initialize, so they are the ones in
        ' effect whatever that call sets.
        GameClock.Initialize()

        ' A game opens in half 1 with 20:00 on the clock; HSeconds holds the same time in seconds
        ' (20 × 60 = 1200), and the shot clock starts at 35.
        GameClock.Half = 1
        GameClock.Minutes = 20
        GameClock.Seconds = 0
        GameClock.HSeconds = 1200
        GameClock.ShotClock = 35
        GameClock.ScoreHome = 0
        GameClock.ScoreAway = 0
        ' Momentum starts at 0 here but may be raised later in this method from the home team's
        ' Facilities.
        GameClock.Momentum = 0
        GameClock.Possession = 0
        GameClock.Defenders = 1

        GameClock.TeamFoulsHome = 0
        GameClock.TeamFoulsAway = 0
        ' Each side gets one full timeout and four 30-second timeouts.
        GameClock.HomeFullTimeOuts = 1
        GameClock.Home30sTimeOuts = 4
        GameClock.AwayFullTimeOuts = 1
        GameClock.Away30sTimeOuts = 4

        GameClock.BonusHome = False
        GameClock.BonusAway = False

        ' The game begins in a dead-ball state flagged as its start, with a new possession
        ' pending.
        GameClock.IsStartOfGame = True
        GameClock.IsEndOfGame = False
        GameClock.IsDeadball = True
        GameClock.IsTimeout = False

        GameClock.PossessionArrow = 0
        GameClock.BallPosition = 1

        GameClock.BasketScored = False
        GameClock.IsNewPossession = True

        GameClock.HomeTech = False
        GameClock.VisitorTech = False

        ' holdint and bonus2 serve as loop counters in some passes and as running counts in
        ' others, so their values only mean something within each pass.
        Dim k As Short
        Dim holdint As Short
        Dim innerint As Short
        Dim bonus2 As Short
        Dim holdvar As Short
        Dim QuizResult, ResultLevel As Short

        ' Per-period score slots 1 to 15 are cleared for both sides; index 0 of these arrays is
        ' not touched.
        For k = 1 To 15
            GameClock.HomeScore(k) = 0
            GameClock.VisitorScore(k) = 0
        Next k

        ' Court location slots 1 to 16 are cleared for the offense and for both defense arrays.
        For k = 1 To 16
            GameClock.OffenseLocation(k) = 0
            GameClock.DefenseLocation(k) = 0
            GameClock.DefenseLocation2(k) = 0
        Next k

        ' Game-long counters and the media timeout flag are reset for the new game.
        GameClock.LeadChanges = 0
        GameClock.Ties = 0
        GameClock.MediaTimeOut = False

        ShootingTeam = 0
        ShootingPlayer = 0

        Referee.RefID = 0
        Referee.RefName = "Referee"
        ' Tournament games give no home favor; otherwise the home team gets 2 when its current
        ' plus historical prestige reaches 90 and 1 below that, e.g. 50 + 40 = 90 gives 2 while 50
        ' + 39 gives 1. The visitor favor is always 0.
        If Tournament = True Then
            Referee.HomeFavor = 0
        Else
            If TeamList.Item(HomeID).CurrentPrestige + TeamList.Item(HomeID).HistoricalPrestige >= 90 Then
                Referee.HomeFavor = 2
            Else
                Referee.HomeFavor = 1
            End If
        End If
        Referee.VisitorFavor = 0

        ' Rnd returns a value in [0, 1), so Tolerance lands in 70 to 89 and FoulRate in 7 to 12,
        ' drawn fresh on each call.
        Referee.Tolerance = Int(Rnd() * 20) + 70
        Referee.FoulRate = Int(Rnd() * 6) + 7

        Referee.HomeTimesWorked = 0
        Referee.VisitorTimesWorked = 0
        Referee.HomeTechs = 0
        Referee.VisitorTechs = 0

        ' TeamID must be set before the loop because every TeamList lookup inside it is keyed by
        ' teams(k).TeamID.
        teams(0).TeamID = HomeID
        teams(1).TeamID = VisitorID

        For k = 0 To 1
            ' teams(k).Initialize runs first, so the assignments after it are the values that
            ' stick.
            teams(k).Initialize()
            teams(k).Arena = TeamList.Item(teams(k).TeamID).GetArena()
            teams(k).BiggestLead = 0
            teams(k).Capacity = TeamList.Item(teams(k).TeamID).Capacity
            ' Ten defensive and ten offensive set slots are copied slot by slot from the team
            ' record.
            For holdint = 1 To 10
                teams(k).DefensiveSets(holdint) = TeamList.Item(teams(k).TeamID).GetDefenseSets(holdint)
                teams(k).OffensiveSets(holdint) = TeamList.Item(teams(k).TeamID).GetOffenseSets(holdint)
            Next holdint

            ' Depth-chart slots 1 to 5 are the starters at PG, SG, SF, PF and C.
            teams(k).Depth_PG1 = TeamList.Item(teams(k).TeamID).GetDepthChart(1)
            teams(k).Depth_SG1 = TeamList.Item(teams(k).TeamID).GetDepthChart(2)
            teams(k).Depth_SF1 = TeamList.Item(teams(k).TeamID).GetDepthChart(3)
            teams(k).Depth_PF1 = TeamList.Item(teams(k).TeamID).GetDepthChart(4)
            teams(k).Depth_C1 = TeamList.Item(teams(k).TeamID).GetDepthChart(5)
            ' Bench slots 6 to 15 are compacted: only players who are not redshirted and have
            ' InjuryID below 55 are kept, in depth-chart order, and bonus2 counts them. For
            ' example, if only slots 6, 7 and 9 qualify, Depth_Bench(1..3) hold them and the pass
            ' below zeroes Depth_Bench(4..10).
            bonus2 = 0
            For holdint = 6 To 15
                If TeamList.Item(teams(k).TeamID).GetDepthChart(holdint) > 0 Then
                    If PlayerList.Item(TeamList.Item(teams(k).TeamID).GetDepthChart(holdint)).Redshirt = False And PlayerList.Item(TeamList.Item(teams(k).TeamID).GetDepthChart(holdint)).InjuryID < 55 Then
                        bonus2 = bonus2 + 1
                        teams(k).Depth_Bench(bonus2) = TeamList.Item(teams(k).TeamID).GetDepthChart(holdint)
                    End If
                End If
            Next holdint
            ' Every bench slot after the last eligible player is set to 0; when all ten qualify,
            ' nothing is cleared.
            If bonus2 < 10 Then
                For holdint = bonus2 + 1 To 10
                    teams(k).Depth_Bench(holdint) = 0
                Next holdint
            End If

            ' Facilities is forced to 1 for every tournament game except GameType 31, 32, 61 or 62
            ' played outside GameDate 135 to 138, which keep the team's own value; non-tournament
            ' games always use the team's own value.
            If Tournament = True Then
                If GameType = 31 Or GameType = 32 Or GameType = 61 Or GameType = 62 Then
                    If League.GameDate >= 135 And League.GameDate <= 138 Then
                        teams(k).Facilities = 1
                    Else
                        teams(k).Facilities = TeamList.Item(teams(k).TeamID).Facilities
                    End If
                Else
                    teams(k).Facilities = 1
                End If
            Else
                teams(k).Facilities = TeamList.Item(teams(k).TeamID).Facilities
            End If
            ' Only the home side's Facilities sets opening Momentum: 10 or more gives 2, at least
            ' 7 but below 10 gives 1, and anything lower leaves the 0 set above. A tournament game
            ' forced to Facilities 1 therefore starts at 0.
            If k = 0 Then
                If teams(k).Facilities >= 10 Then
                    GameClock.Momentum = 2
                ElseIf teams(k).Facilities >= 7 Then
                    GameClock.Momentum = 1
                End If
            End If

            teams(k).FastBreakPoints = 0

            ' HomeJersey and VisitorJersey pick 0 for home, 1 for away or 2 for alternate art,
            ' with the matching number colour; any other value leaves JerseyPath and NumberColor
            ' unassigned here.
            If k = 0 Then
                If HomeJersey = 0 Then
                    teams(k).JerseyPath = TeamList.Item(teams(k).TeamID).GetHomeJerseyPath()
                    teams(k).NumberColor = TeamList.Item(teams(k).TeamID).NumberColorHome
                ElseIf HomeJersey = 1 Then
                    teams(k).JerseyPath = TeamList.Item(teams(k).TeamID).GetAwayJerseyPath()
                    teams(k).NumberColor = TeamList.Item(teams(k).TeamID).NumberColorAway
                ElseIf HomeJersey = 2 Then
                    teams(k).JerseyPath = TeamList.Item(teams(k).TeamID).GetAlternateJerseyPath()
                    teams(k).NumberColor = TeamList.Item(teams(k).TeamID).NumberColorAlternate
                End If
            Else
                If VisitorJersey = 0 Then
                    teams(k).JerseyPath = TeamList.Item(teams(k).TeamID).GetHomeJerseyPath()
                    teams(k).NumberColor = TeamList.Item(teams(k).TeamID).NumberColorHome
                ElseIf VisitorJersey = 1 Then
                    teams(k).JerseyPath = TeamList.Item(teams(k).TeamID).GetAwayJerseyPath()
                    teams(k).NumberColor = TeamList.Item(teams(k).TeamID).NumberColorAway
                ElseIf VisitorJersey = 2 Then
                    teams(k).JerseyPath = TeamList.Item(teams(k).TeamID).GetAlternateJerseyPath()
                    teams(k).NumberColor = TeamList.Item(teams(k).TeamID).NumberColorAlternate
                End If
            End If

            teams(k).LastDefense = 0
            teams(k).LogoPath = TeamList.Item(teams(k).TeamID).GetLogoPath()
            teams(k).MascotName = TeamList.Item(teams(k).TeamID).GetMascotName()
            teams(k).NormalOff = TeamList.Item(teams(k).TeamID).NormalOff
            ' Five starters plus the eligible bench; the player load below replaces this with the
            ' count of eligible players it fills into rosterPlayers.
            teams(k).NumPlayers = bonus2 + 5
            teams(k).OffFocus = TeamList.Item(teams(k).TeamID).OffFocus
            teams(k).OffPace = TeamList.Item(teams(k).TeamID).OffPace
            ' PlayCalled, PlayerCalled, PointsInPaint, SecondChancePoints, TeamDefense and
            ' TeamOffense start at 0; TeamDefense and TeamOffense are recomputed from the starters
            ' near the end of this method.
            teams(k).PlayCalled = 0
            teams(k).PlayerCalled(1) = 0
            teams(k).PlayerCalled(2) = 0
            teams(k).PointsInPaint = 0
            teams(k).PressOpt = TeamList.Item(teams(k).TeamID).PressOpt
            teams(k).PrimeColor = TeamList.Item(teams(k).TeamID).PrimeColor
            teams(k).Rank = TeamList.Item(teams(k).TeamID).Rank
            teams(k).SchoolName = TeamList.Item(teams(k).TeamID).GetSchoolName()
            teams(k).SecondChancePoints = 0
            teams(k).SecondColor = TeamList.Item(teams(k).TeamID).SecondColor
            teams(k).TeamAbbrev = TeamList.Item(teams(k).TeamID).GetTeamAbbrev()
            teams(k).TeamDefense = 0
            teams(k).TeamOffense = 0
            ' TeamID is overwritten with the ID stored on the TeamList record itself, and the
            ' remaining lookups in this iteration use that value.
            teams(k).TeamID = TeamList.Item(teams(k).TeamID).TeamID
            teams(k).TeamLosses = TeamList.Item(teams(k).TeamID).TeamLosses
            teams(k).TeamWins = TeamList.Item(teams(k).TeamID).TeamWins
            teams(k).TransOff = TeamList.Item(teams(k).TeamID).TransOff
            ' bonus2 is reused here as the column counter, which is why NumPlayers has to be taken
            ' from it before this loop. Each of the five rows has 22 columns.
            For holdint = 1 To 5
                For bonus2 = 1 To 22
                    teams(k).SubMatrix(holdint, bonus2) = TeamList.Item(teams(k).TeamID).GetSubMatrix(holdint, bonus2)
                    ' A redshirt or a player with InjuryID 55 or more is not loaded below, so his
                    ' matrix slots are emptied for the bench passes of CheckForSubs to fill.
                    If teams(k).SubMatrix(holdint, bonus2) > 0 AndAlso (PlayerList.Item(teams(k).SubMatrix(holdint, bonus2)).Redshirt Or PlayerList.Item(teams(k).SubMatrix(holdint, bonus2)).InjuryID >= 55) Then
                        teams(k).SubMatrix(holdint, bonus2) = 0
                    End If
                Next bonus2
            Next holdint
            ' NumPlays ends as the highest slot with a nonzero playbook entry, not a count:
            ' entries in slots 1, 2 and 5 give NumPlays 5. Slots with a 0 entry are not written
            ' into PlayIDs, while PlaybookUse is zeroed for all ten. If no entry is nonzero,
            ' NumPlays is not set here.
            For holdint = 1 To 10
                teams(k).PlaybookUse(holdint) = 0
                If TeamList.Item(teams(k).TeamID).GetPlaybook(holdint) > 0 Then
                    teams(k).NumPlays = holdint
                    teams(k).PlayIDs(holdint) = TeamList.Item(teams(k).TeamID).GetPlaybook(holdint)
                End If
            Next holdint

        Next k

        ' TeamStrategy is indexed the same way as teams, 0 for home and 1 for visitor.
        TeamStrategy(0).TeamID = HomeID
        TeamStrategy(1).TeamID = VisitorID

        For k = 0 To 1
            ' Every field comes from the coach at the team's GetCoachID(1), and TeamID is then
            ' replaced by that coach's own TeamID.
            TeamStrategy(k).CoachName = CoachList.Item(TeamList.Item(teams(k).TeamID).GetCoachID(1)).GetFirstName() & " " & CoachList.Item(TeamList.Item(teams(k).TeamID).GetCoachID(1)).GetLastName()
            TeamStrategy(k).DefSkill = CoachList.Item(TeamList.Item(teams(k).TeamID).GetCoachID(1)).GetDefSkill(1)
            TeamStrategy(k).OffSkill = CoachList.Item(TeamList.Item(teams(k).TeamID).GetCoachID(1)).GetOffSkill(1)
            TeamStrategy(k).TeamID = CoachList.Item(TeamList.Item(teams(k).TeamID).GetCoachID(1)).TeamID
            TeamStrategy(k).CoachPhoto = CoachList.Item(TeamList.Item(teams(k).TeamID).GetCoachID(1)).GetCoachPhoto()
            TeamStrategy(k).Temper = CoachList.Item(TeamList.Item(teams(k).TeamID).GetCoachID(1)).Temper
            TeamStrategy(k).CrashDefReb = CoachList.Item(TeamList.Item(teams(k).TeamID).GetCoachID(1)).CrashDefReb
            TeamStrategy(k).CrashOffReb = CoachList.Item(TeamList.Item(teams(k).TeamID).GetCoachID(1)).CrashOffReb
            TeamStrategy(k).DefIntensity = CoachList.Item(TeamList.Item(teams(k).TeamID).GetCoachID(1)).DefIntesity
        Next k

        'Run the scouting quiz if necessary
        QuizHold = 0
        ' The coach checked here is GetCoachID(GetAssignedCoach(2)), not the GetCoachID(1) coach
        ' used for TeamStrategy. A computer coach takes six draws of 1 to 100 against Int(Scouting
        ' × 0.9), adding 1 to HomeBonus per hit and subtracting 1 per miss; with Scouting 80 the
        ' bar is 72, and four hits with two misses add a net 2. HomeBonus is not reset here, so
        ' the draws add to whatever it already holds.
        If CoachList.Item(TeamList.Item(teams(0).TeamID).GetCoachID(TeamList.Item(teams(0).TeamID).GetAssignedCoach(2))).IsHuman = False Then
            For k = 1 To 6
                QuizResult = Int(Rnd() * 100) + 1
                ResultLevel = Int(CoachList.Item(TeamList.Item(teams(0).TeamID).GetCoachID(TeamList.Item(teams(0).TeamID).GetAssignedCoach(2))).GetScouting(1) * 0.9)
                If QuizResult <= ResultLevel Then
                    HomeBonus = HomeBonus + 1
                Else
                    HomeBonus = HomeBonus - 1
                End If
            Next k
        Else
            ' For a human coach the quiz form is loaded and PSDoevents is pumped until QuizHold
            ' stops being 1; nothing in this method changes it, so setup does not continue until
            ' code run during that pumping does.
            QuizHold = 1
            frmScoutQuiz.LoadQuiz(0, teams(0).TeamID, teams(1).TeamID)
            Do While QuizHold = 1
                PSDoevents()
            Loop
        End If

        ' The visitor pass mirrors the home one, using AwayBonus and the visitor's coach, with the
        ' quiz loaded for index 1 against the home team.
        If CoachList.Item(TeamList.Item(teams(1).TeamID).GetCoachID(TeamList.Item(teams(1).TeamID).GetAssignedCoach(2))).IsHuman = False Then
            For k = 1 To 6
                QuizResult = Int(Rnd() * 100) + 1
                ResultLevel = Int(CoachList.Item(TeamList.Item(teams(1).TeamID).GetCoachID(TeamList.Item(teams(1).TeamID).GetAssignedCoach(2))).GetScouting(1) * 0.9)
                If QuizResult <= ResultLevel Then
                    AwayBonus = AwayBonus + 1
                Else
                    AwayBonus = AwayBonus - 1
                End If
            Next k
        Else
            QuizHold = 1
            frmScoutQuiz.LoadQuiz(1, teams(1).TeamID, teams(0).TeamID)
            Do While QuizHold = 1
                PSDoevents()
            Loop
        End If

        ' Int rounds down, so GameBonus is 1 for a bonus of 6 to 11, 0 for 0 to 5, and -1 for -1
        ' to -6; e.g. HomeBonus 4 gives Int(0.67) = 0, while -2 gives Int(-0.33) = -1.
        teams(0).GameBonus = Int(HomeBonus / 6)
        teams(1).GameBonus = Int(AwayBonus / 6)

        ' Only a bonus above 1 pays out, as ScoutPoints equal to the bonus minus 1: a HomeBonus of
        ' 4 adds 3 points, while 1 or less adds nothing and takes nothing away.
        If HomeBonus > 1 Then
            CoachList.Item(TeamList.Item(teams(0).TeamID).GetCoachID(TeamList.Item(teams(0).TeamID).GetAssignedCoach(2))).ScoutPoints = CoachList.Item(TeamList.Item(teams(0).TeamID).GetCoachID(TeamList.Item(teams(0).TeamID).GetAssignedCoach(2))).ScoutPoints + (HomeBonus - 1)
        End If
        If AwayBonus > 1 Then
            CoachList.Item(TeamList.Item(teams(1).TeamID).GetCoachID(TeamList.Item(teams(1).TeamID).GetAssignedCoach(2))).ScoutPoints = CoachList.Item(TeamList.Item(teams(1).TeamID).GetCoachID(TeamList.Item(teams(1).TeamID).GetAssignedCoach(2))).ScoutPoints + (AwayBonus - 1)
        End If

        ' The roster load applies the same filter as the bench pass (not redshirted, InjuryID
        ' below 55) over all 15 depth-chart slots, packing eligible players into rosterPlayers 1
        ' to bonus2 in depth-chart order. Ineligible players leave no gap.
        For k = 0 To 1
            bonus2 = 0
            For holdint = 1 To 15
                If TeamList.Item(teams(k).TeamID).GetDepthChart(holdint) > 0 Then
                    holdvar = TeamList.Item(teams(k).TeamID).GetDepthChart(holdint)
                    If PlayerList.Item(holdvar).Redshirt = False And PlayerList.Item(holdvar).InjuryID < 55 Then
                        bonus2 = bonus2 + 1
                        ' Each loaded player starts with no double team, no matchup (DefendedBy
                        ' 0), not ejected and not out of the game.
                        rosterPlayers(k, bonus2).Initialize()
                        rosterPlayers(k, bonus2).bBestOption = False
                        rosterPlayers(k, bonus2).Consistency = PlayerList.Item(holdvar).Consistency
                        rosterPlayers(k, bonus2).DefendedBy = 0
                        rosterPlayers(k, bonus2).DepthPG = PlayerList.Item(holdvar).DepthPG
                        rosterPlayers(k, bonus2).DepthSG = PlayerList.Item(holdvar).DepthSG
                        rosterPlayers(k, bonus2).DepthSF = PlayerList.Item(holdvar).DepthSF
                        rosterPlayers(k, bonus2).DepthPF = PlayerList.Item(holdvar).DepthPF
                        rosterPlayers(k, bonus2).DepthC = PlayerList.Item(holdvar).DepthC
                        rosterPlayers(k, bonus2).DisplayHeight = PlayerList.Item(holdvar).GetDisplayHeight()
                        rosterPlayers(k, bonus2).Doubled = 0
                        rosterPlayers(k, bonus2).Durability = PlayerList.Item(holdvar).Durability
                        rosterPlayers(k, bonus2).Ejected = False
                        rosterPlayers(k, bonus2).Experience = PlayerList.Item(holdvar).Experience
                        rosterPlayers(k, bonus2).FirstName = PlayerList.Item(holdvar).GetFirstName()
                        rosterPlayers(k, bonus2).Height = PlayerList.Item(holdvar).Height
                        rosterPlayers(k, bonus2).IsOutOfGame = False
                        rosterPlayers(k, bonus2).JerseyNumber = PlayerList.Item(holdvar).JerseyNum
                        rosterPlayers(k, bonus2).LastName = PlayerList.Item(holdvar).GetLastName()
                        rosterPlayers(k, bonus2).Photo = PlayerList.Item(holdvar).GetPhoto()
                        rosterPlayers(k, bonus2).PlayerID = PlayerList.Item(holdvar).PlayerID
                        ' Chr(32) is a space, so PlayerName is the first and last name separated
                        ' by one space.
                        rosterPlayers(k, bonus2).PlayerName = rosterPlayers(k, bonus2).FirstName & Chr(32) & rosterPlayers(k, bonus2).LastName
                        rosterPlayers(k, bonus2).Position = PlayerList.Item(holdvar).Position
                        ' 3-point ratings get an automatic boost
                        rosterPlayers(k, bonus2).Rating_3PT = PlayerList.Item(holdvar).GetFG3(1)
                        ' A 3-point rating of 0 stays 0; any positive rating gains 4, e.g. 60
                        ' becomes 64.
                        If rosterPlayers(k, bonus2).Rating_3PT > 0 Then rosterPlayers(k, bonus2).Rating_3PT = rosterPlayers(k, bonus2).Rating_3PT + 4
                        rosterPlayers(k, bonus2).Rating_Athletic = PlayerList.Item(holdvar).GetAthletic(1)
                        rosterPlayers(k, bonus2).Rating_Block = PlayerList.Item(holdvar).GetBlock(1)
                        rosterPlayers(k, bonus2).Rating_Defender = PlayerList.Item(holdvar).GetDefender(1)
                        ' The scouting GameBonus is added to Discipline, IQ and all ten defensive
                        ' and offensive awareness ratings, so a negative bonus lowers them.
                        rosterPlayers(k, bonus2).Rating_Discipline = PlayerList.Item(holdvar).GetDiscipline(1) + teams(k).GameBonus
                        rosterPlayers(k, bonus2).Rating_DrawFoul = PlayerList.Item(holdvar).GetDrawFoul(1)
                        rosterPlayers(k, bonus2).Rating_DReb = PlayerList.Item(holdvar).GetDReb(1)
                        rosterPlayers(k, bonus2).Rating_Endurance = PlayerList.Item(holdvar).Endurance
                        rosterPlayers(k, bonus2).Rating_FGD = PlayerList.Item(holdvar).GetFGD(1)
                        rosterPlayers(k, bonus2).Rating_FGI = PlayerList.Item(holdvar).GetFGI(1)
                        rosterPlayers(k, bonus2).Rating_FGJ = PlayerList.Item(holdvar).GetFGJ(1)
                        rosterPlayers(k, bonus2).Rating_FT = PlayerList.Item(holdvar).GetFT(1)
                        ' The free-throw rating is capped at 99, so 100 or more loads as 99; no
                        ' other rating is capped here.
                        If rosterPlayers(k, bonus2).Rating_FT >= 100 Then
                            rosterPlayers(k, bonus2).Rating_FT = 99
                        End If
                        rosterPlayers(k, bonus2).Rating_Handling = PlayerList.Item(holdvar).GetHandling(1)
                        rosterPlayers(k, bonus2).Rating_IQ = PlayerList.Item(holdvar).GetBballIQ(1) + teams(k).GameBonus
                        rosterPlayers(k, bonus2).Rating_OReb = PlayerList.Item(holdvar).GetOReb(1)
                        rosterPlayers(k, bonus2).Rating_Passing = PlayerList.Item(holdvar).GetPassing(1)
                        rosterPlayers(k, bonus2).Rating_PrefDrive = PlayerList.Item(holdvar).PrefDrive
                        rosterPlayers(k, bonus2).Rating_PrefDunk = PlayerList.Item(holdvar).PrefDunk
                        rosterPlayers(k, bonus2).Rating_PrefJumper = PlayerList.Item(holdvar).PrefJumper
                        rosterPlayers(k, bonus2).Rating_PrefPerim = PlayerList.Item(holdvar).PrefPerim
                        ' Shift part of the jumper preference to the perimeter preference
                        If rosterPlayers(k, bonus2).Rating_PrefPerim > 0 Then
                            Dim TempValue As Short
                            ' The perimeter preference grows by 15 percent, rounded down, and the
                            ' jumper preference loses exactly what it gained, so their sum is
                            ' kept. With PrefPerim 30, Int(34.5) − 30 = 4, so PrefPerim becomes 34
                            ' and PrefJumper drops by 4.
                            TempValue = Int(rosterPlayers(k, bonus2).Rating_PrefPerim * 1.15) - rosterPlayers(k, bonus2).Rating_PrefPerim
                            rosterPlayers(k, bonus2).Rating_PrefPerim = rosterPlayers(k, bonus2).Rating_PrefPerim + TempValue
                            rosterPlayers(k, bonus2).Rating_PrefJumper = rosterPlayers(k, bonus2).Rating_PrefJumper - TempValue
                        End If
                        rosterPlayers(k, bonus2).Rating_PrefPost = PlayerList.Item(holdvar).PrefPost
                        rosterPlayers(k, bonus2).Rating_Scoring = PlayerList.Item(holdvar).GetScoring(1)
                        rosterPlayers(k, bonus2).Rating_Steal = PlayerList.Item(holdvar).GetSteal(1)
                        ' Each awareness array covers indexes 1 to 10.
                        For innerint = 1 To 10
                            rosterPlayers(k, bonus2).Rating_DefenseAware(innerint) = PlayerList.Item(holdvar).GetDefenseAware(innerint) + teams(k).GameBonus
                            rosterPlayers(k, bonus2).Rating_OffenseAware(innerint) = PlayerList.Item(holdvar).GetOffenseAware(innerint) + teams(k).GameBonus
                        Next innerint
                        ' Energy and maximum health start full at 100; the injury pass below may
                        ' lower both.
                        rosterPlayers(k, bonus2).Rating_CurrentEnergy = 100
                        rosterPlayers(k, bonus2).Rating_MaxHealth = 100
                        rosterPlayers(k, bonus2).SubOut = PlayerList.Item(holdvar).SubOut
                        rosterPlayers(k, bonus2).Weight = PlayerList.Item(holdvar).Weight
                        rosterPlayers(k, bonus2).InjuryID = PlayerList.Item(holdvar).InjuryID
                        rosterPlayers(k, bonus2).TimeInjured = PlayerList.Item(holdvar).TimeInjured
                        rosterPlayers(k, bonus2).DayInjured = PlayerList.Item(holdvar).DayInjured
                        rosterPlayers(k, bonus2).TotalInjury = PlayerList.Item(holdvar).InjuryLength
                        rosterPlayers(k, bonus2).Today = League.GameDate
                        ' The stats row gets its PlayerID at the packed index bonus2. Because
                        ' bonus2 never exceeds holdint, that row has already been zeroed or is
                        ' zeroed in this iteration, and the reset never writes PlayerID, so the ID
                        ' survives.
                        rosterPlayerStats(k, bonus2).PlayerID = PlayerList.Item(holdvar).PlayerID
                    End If
                End If
                ' All 15 stat rows are zeroed whether or not their depth-chart slot held an
                ' eligible player, so rows past NumPlayers are cleared as well.
                rosterPlayerStats(k, holdint).SeasonID = 0
                rosterPlayerStats(k, holdint).GamesPlayedIn = 0
                rosterPlayerStats(k, holdint).GamesStarted = 0
                rosterPlayerStats(k, holdint).SecondsPlayed = 0
                rosterPlayerStats(k, holdint).FGA = 0
                rosterPlayerStats(k, holdint).FGM = 0
                rosterPlayerStats(k, holdint).FTA = 0
                rosterPlayerStats(k, holdint).FTM = 0
                rosterPlayerStats(k, holdint).FGA3 = 0
                rosterPlayerStats(k, holdint).FGM3 = 0
                rosterPlayerStats(k, holdint).Points = 0
                rosterPlayerStats(k, holdint).Assists = 0
                rosterPlayerStats(k, holdint).ORebs = 0
                rosterPlayerStats(k, holdint).DRebs = 0
                rosterPlayerStats(k, holdint).Steals = 0
                rosterPlayerStats(k, holdint).Blocks = 0
                rosterPlayerStats(k, holdint).Turnovers = 0
                rosterPlayerStats(k, holdint).Fouls = 0
                rosterPlayerStats(k, holdint).FGIA = 0
                rosterPlayerStats(k, holdint).FGIM = 0
                rosterPlayerStats(k, holdint).FGJA = 0
                rosterPlayerStats(k, holdint).FGJM = 0
                rosterPlayerStats(k, holdint).Touches = 0
                rosterPlayerStats(k, holdint).OnFloor = 0
                rosterPlayerStats(k, holdint).OffFloor = 0
                rosterPlayerStats(k, holdint).DrivesFaced = 0
                rosterPlayerStats(k, holdint).DrivesStopped = 0
                rosterPlayerStats(k, holdint).ShotsFaced = 0
                rosterPlayerStats(k, holdint).PointsAllowed = 0
                rosterPlayerStats(k, holdint).TOForced = 0
                rosterPlayerStats(k, holdint).Charges = 0
                rosterPlayerStats(k, holdint).Techs = 0
            Next holdint
            ' NumPlayers now holds the packed count, which includes the starters only when they
            ' passed the filter.
            teams(k).NumPlayers = bonus2
        Next k

        ' In non-tournament games only the visitor (k = 1) has ratings scaled by Consistency.
        ' Shooting ratings use 95 + Int(Consistency / 20) percent and the other skills 90 +
        ' Int(Consistency / 10) percent; with Consistency 60, FGD 70 becomes Int(70 × 0.98) = 68
        ' and Scoring 70 becomes Int(70 × 0.96) = 67. Consistency 100 leaves both at 100 percent.
        If Tournament = False Then
            For k = 1 To 1
                For holdint = 1 To teams(k).NumPlayers
                    bonus2 = 95 + Int(rosterPlayers(k, holdint).Consistency / 20)
                    rosterPlayers(k, holdint).Rating_FGD = Int(rosterPlayers(k, holdint).Rating_FGD * (bonus2 / 100))
                    rosterPlayers(k, holdint).Rating_FGI = Int(rosterPlayers(k, holdint).Rating_FGI * (bonus2 / 100))
                    rosterPlayers(k, holdint).Rating_FGJ = Int(rosterPlayers(k, holdint).Rating_FGJ * (bonus2 / 100))
                    rosterPlayers(k, holdint).Rating_FT = Int(rosterPlayers(k, holdint).Rating_FT * (bonus2 / 100))
                    rosterPlayers(k, holdint).Rating_3PT = Int(rosterPlayers(k, holdint).Rating_3PT * (bonus2 / 100))
                    bonus2 = 90 + Int(rosterPlayers(k, holdint).Consistency / 10)
                    rosterPlayers(k, holdint).Rating_Scoring = Int(rosterPlayers(k, holdint).Rating_Scoring * (bonus2 / 100))
                    rosterPlayers(k, holdint).Rating_Passing = Int(rosterPlayers(k, holdint).Rating_Passing * (bonus2 / 100))
                    rosterPlayers(k, holdint).Rating_Handling = Int(rosterPlayers(k, holdint).Rating_Handling * (bonus2 / 100))
                    rosterPlayers(k, holdint).Rating_OReb = Int(rosterPlayers(k, holdint).Rating_OReb * (bonus2 / 100))
                    rosterPlayers(k, holdint).Rating_DReb = Int(rosterPlayers(k, holdint).Rating_DReb * (bonus2 / 100))
                    rosterPlayers(k, holdint).Rating_Block = Int(rosterPlayers(k, holdint).Rating_Block * (bonus2 / 100))
                    rosterPlayers(k, holdint).Rating_Steal = Int(rosterPlayers(k, holdint).Rating_Steal * (bonus2 / 100))
                    rosterPlayers(k, holdint).Rating_Defender = Int(rosterPlayers(k, holdint).Rating_Defender * (bonus2 / 100))
                    rosterPlayers(k, holdint).Rating_Athletic = Int(rosterPlayers(k, holdint).Rating_Athletic * (bonus2 / 100))
                Next holdint
            Next k
        End If

        ' The injury pass runs after the consistency pass, so a visitor's ratings can be reduced
        ' by both in turn. Only an InjuryID above 0 has an effect; the InjuryList entry for that
        ' ID supplies a percentage per skill, with Athletic, Endurance and MaxHealth all using
        ' EffEndurance.
        For k = 0 To 1
            For holdint = 1 To teams(k).NumPlayers
                If rosterPlayers(k, holdint).InjuryID > 0 Then
                    ' Once TimeInjured is at least half of TotalInjury, each rating takes the full
                    ' percentage plus 1: with EffShooting 80, TotalInjury 10 and TimeInjured 6,
                    ' FGD 70 becomes Int(56) + 1 = 57, and MaxHealth 100 under EffEndurance 80
                    ' becomes 81.
                    If rosterPlayers(k, holdint).TimeInjured / rosterPlayers(k, holdint).TotalInjury >= 0.5 Then
                        rosterPlayers(k, holdint).Rating_FGD = Int(rosterPlayers(k, holdint).Rating_FGD * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffShooting / 100)) + 1
                        rosterPlayers(k, holdint).Rating_FGI = Int(rosterPlayers(k, holdint).Rating_FGI * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffShooting / 100)) + 1
                        rosterPlayers(k, holdint).Rating_FGJ = Int(rosterPlayers(k, holdint).Rating_FGJ * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffShooting / 100)) + 1
                        rosterPlayers(k, holdint).Rating_FT = Int(rosterPlayers(k, holdint).Rating_FT * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffShooting / 100)) + 1
                        rosterPlayers(k, holdint).Rating_3PT = Int(rosterPlayers(k, holdint).Rating_3PT * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffShooting / 100)) + 1
                        rosterPlayers(k, holdint).Rating_Scoring = Int(rosterPlayers(k, holdint).Rating_Scoring * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffScoring / 100)) + 1
                        rosterPlayers(k, holdint).Rating_Passing = Int(rosterPlayers(k, holdint).Rating_Passing * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffPassing / 100)) + 1
                        rosterPlayers(k, holdint).Rating_Handling = Int(rosterPlayers(k, holdint).Rating_Handling * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffHandling / 100)) + 1
                        rosterPlayers(k, holdint).Rating_OReb = Int(rosterPlayers(k, holdint).Rating_OReb * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffRebounding / 100)) + 1
                        rosterPlayers(k, holdint).Rating_DReb = Int(rosterPlayers(k, holdint).Rating_DReb * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffRebounding / 100)) + 1
                        rosterPlayers(k, holdint).Rating_Block = Int(rosterPlayers(k, holdint).Rating_Block * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffBlocking / 100)) + 1
                        rosterPlayers(k, holdint).Rating_Steal = Int(rosterPlayers(k, holdint).Rating_Steal * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffStealing / 100)) + 1
                        rosterPlayers(k, holdint).Rating_Defender = Int(rosterPlayers(k, holdint).Rating_Defender * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffDefense / 100)) + 1
                        rosterPlayers(k, holdint).Rating_Athletic = Int(rosterPlayers(k, holdint).Rating_Athletic * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffEndurance / 100)) + 1
                        rosterPlayers(k, holdint).Rating_Endurance = Int(rosterPlayers(k, holdint).Rating_Endurance * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffEndurance / 100)) + 1
                        rosterPlayers(k, holdint).Rating_MaxHealth = Int(rosterPlayers(k, holdint).Rating_MaxHealth * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffEndurance / 100)) + 1
                    Else
                        ' Below the halfway point the percentage is blended toward 100 by how far
                        ' TimeInjured is from half of TotalInjury. With EffShooting 80,
                        ' TotalInjury 10 and TimeInjured 2, the factor is 80 + 20 × (5 − 2) / 5 =
                        ' 92, so FGD 70 becomes Int(64.4) + 1 = 65; at TimeInjured 0 the factor is
                        ' 100 and 70 becomes 71.
                        rosterPlayers(k, holdint).Rating_FGD = Int(rosterPlayers(k, holdint).Rating_FGD * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffShooting + ((100 - InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffShooting) * (((rosterPlayers(k, holdint).TotalInjury / 2) - rosterPlayers(k, holdint).TimeInjured) / (rosterPlayers(k, holdint).TotalInjury / 2)))) / 100) + 1
                        rosterPlayers(k, holdint).Rating_FGI = Int(rosterPlayers(k, holdint).Rating_FGI * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffShooting + ((100 - InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffShooting) * (((rosterPlayers(k, holdint).TotalInjury / 2) - rosterPlayers(k, holdint).TimeInjured) / (rosterPlayers(k, holdint).TotalInjury / 2)))) / 100) + 1
                        rosterPlayers(k, holdint).Rating_FGJ = Int(rosterPlayers(k, holdint).Rating_FGJ * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffShooting + ((100 - InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffShooting) * (((rosterPlayers(k, holdint).TotalInjury / 2) - rosterPlayers(k, holdint).TimeInjured) / (rosterPlayers(k, holdint).TotalInjury / 2)))) / 100) + 1
                        rosterPlayers(k, holdint).Rating_FT = Int(rosterPlayers(k, holdint).Rating_FT * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffShooting + ((100 - InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffShooting) * (((rosterPlayers(k, holdint).TotalInjury / 2) - rosterPlayers(k, holdint).TimeInjured) / (rosterPlayers(k, holdint).TotalInjury / 2)))) / 100) + 1
                        rosterPlayers(k, holdint).Rating_3PT = Int(rosterPlayers(k, holdint).Rating_3PT * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffShooting + ((100 - InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffShooting) * (((rosterPlayers(k, holdint).TotalInjury / 2) - rosterPlayers(k, holdint).TimeInjured) / (rosterPlayers(k, holdint).TotalInjury / 2)))) / 100) + 1
                        rosterPlayers(k, holdint).Rating_Scoring = Int(rosterPlayers(k, holdint).Rating_Scoring * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffScoring + ((100 - InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffScoring) * (((rosterPlayers(k, holdint).TotalInjury / 2) - rosterPlayers(k, holdint).TimeInjured) / (rosterPlayers(k, holdint).TotalInjury / 2)))) / 100) + 1
                        rosterPlayers(k, holdint).Rating_Passing = Int(rosterPlayers(k, holdint).Rating_Passing * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffPassing + ((100 - InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffPassing) * (((rosterPlayers(k, holdint).TotalInjury / 2) - rosterPlayers(k, holdint).TimeInjured) / (rosterPlayers(k, holdint).TotalInjury / 2)))) / 100) + 1
                        rosterPlayers(k, holdint).Rating_Handling = Int(rosterPlayers(k, holdint).Rating_Handling * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffHandling + ((100 - InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffHandling) * (((rosterPlayers(k, holdint).TotalInjury / 2) - rosterPlayers(k, holdint).TimeInjured) / (rosterPlayers(k, holdint).TotalInjury / 2)))) / 100) + 1
                        rosterPlayers(k, holdint).Rating_OReb = Int(rosterPlayers(k, holdint).Rating_OReb * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffRebounding + ((100 - InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffRebounding) * (((rosterPlayers(k, holdint).TotalInjury / 2) - rosterPlayers(k, holdint).TimeInjured) / (rosterPlayers(k, holdint).TotalInjury / 2)))) / 100) + 1
                        rosterPlayers(k, holdint).Rating_DReb = Int(rosterPlayers(k, holdint).Rating_DReb * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffRebounding + ((100 - InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffRebounding) * (((rosterPlayers(k, holdint).TotalInjury / 2) - rosterPlayers(k, holdint).TimeInjured) / (rosterPlayers(k, holdint).TotalInjury / 2)))) / 100) + 1
                        rosterPlayers(k, holdint).Rating_Block = Int(rosterPlayers(k, holdint).Rating_Block * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffBlocking + ((100 - InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffBlocking) * (((rosterPlayers(k, holdint).TotalInjury / 2) - rosterPlayers(k, holdint).TimeInjured) / (rosterPlayers(k, holdint).TotalInjury / 2)))) / 100) + 1
                        rosterPlayers(k, holdint).Rating_Steal = Int(rosterPlayers(k, holdint).Rating_Steal * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffStealing + ((100 - InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffStealing) * (((rosterPlayers(k, holdint).TotalInjury / 2) - rosterPlayers(k, holdint).TimeInjured) / (rosterPlayers(k, holdint).TotalInjury / 2)))) / 100) + 1
                        rosterPlayers(k, holdint).Rating_Defender = Int(rosterPlayers(k, holdint).Rating_Defender * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffDefense + ((100 - InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffDefense) * (((rosterPlayers(k, holdint).TotalInjury / 2) - rosterPlayers(k, holdint).TimeInjured) / (rosterPlayers(k, holdint).TotalInjury / 2)))) / 100) + 1
                        rosterPlayers(k, holdint).Rating_Athletic = Int(rosterPlayers(k, holdint).Rating_Athletic * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffEndurance + ((100 - InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffEndurance) * (((rosterPlayers(k, holdint).TotalInjury / 2) - rosterPlayers(k, holdint).TimeInjured) / (rosterPlayers(k, holdint).TotalInjury / 2)))) / 100) + 1
                        rosterPlayers(k, holdint).Rating_Endurance = Int(rosterPlayers(k, holdint).Rating_Endurance * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffEndurance + ((100 - InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffEndurance) * (((rosterPlayers(k, holdint).TotalInjury / 2) - rosterPlayers(k, holdint).TimeInjured) / (rosterPlayers(k, holdint).TotalInjury / 2)))) / 100) + 1
                        rosterPlayers(k, holdint).Rating_MaxHealth = Int(rosterPlayers(k, holdint).Rating_MaxHealth * (InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffEndurance + ((100 - InjuryList.Item(rosterPlayers(k, holdint).InjuryID).EffEndurance) * (((rosterPlayers(k, holdint).TotalInjury / 2) - rosterPlayers(k, holdint).TimeInjured) / (rosterPlayers(k, holdint).TotalInjury / 2)))) / 100) + 1
                    End If
                End If
                ' A player with an injury starts with energy equal to his reduced MaxHealth rather
                ' than 100. When that MaxHealth is at or below SubOut + 5 and the side's control
                ' flag (HomeControl or VisitorControl) is 0, MaxHealth is halved first; e.g.
                ' MaxHealth 61 with SubOut 60 gives 30 for both values. With any other control
                ' value the player starts at the unhalved MaxHealth.
                If rosterPlayers(k, holdint).InjuryID <> 0 Then
                    If rosterPlayers(k, holdint).InjuryID < 55 Then
                        If rosterPlayers(k, holdint).Rating_MaxHealth <= rosterPlayers(k, holdint).SubOut + 5 Then
                            If (k = 0 And HomeControl = 0) Or (k = 1 And VisitorControl = 0) Then
                                rosterPlayers(k, holdint).Rating_MaxHealth = Int(rosterPlayers(k, holdint).Rating_MaxHealth * 0.5)
                                rosterPlayers(k, holdint).Rating_CurrentEnergy = rosterPlayers(k, holdint).Rating_MaxHealth
                            Else
                                rosterPlayers(k, holdint).Rating_CurrentEnergy = rosterPlayers(k, holdint).Rating_MaxHealth
                            End If
                        Else
                            rosterPlayers(k, holdint).Rating_CurrentEnergy = rosterPlayers(k, holdint).Rating_MaxHealth
                        End If
                    ElseIf rosterPlayers(k, holdint).InjuryID >= 55 Then
                        rosterPlayers(k, holdint).Rating_CurrentEnergy = 0
                        rosterPlayers(k, holdint).Rating_MaxHealth = 0
                        rosterPlayers(k, holdint).IsOutOfGame = True
                    End If
                End If
            Next holdint
        Next k

        ' TempDef and TempOff sum the starters' Defender and Scoring ratings, and each team value
        ' is that sum over 5 rounded down, e.g. 60 + 70 + 80 + 50 + 40 = 300 gives 60.
        Dim TempOff, TempDef As Short
        TempDef = 0
        TempOff = 0
        For k = 1 To 5
            ' The slot's number is its matchup even when its depth-chart starter is not on the
            ' game roster; the player CheckForSubs then puts in the slot takes it over.
            courtPlayers(0, k).DefendedBy = k
            ' Each starting slot k searches for the roster player whose PlayerID matches
            ' depth-chart slot k; setting holdint to NumPlayers makes Next end the search after
            ' the first match.
            For holdint = 1 To teams(0).NumPlayers
                If rosterPlayers(0, holdint).PlayerID = TeamList.Item(HomeID).GetDepthChart(k) Then
                    courtPlayers(0, k) = rosterPlayers(0, holdint)
                    ' DefendedBy is set again after the assignment because the roster entry
                    ' assigned in carries the DefendedBy of 0 given at load.
                    courtPlayers(0, k).DefendedBy = k
                    ' courtPlayerStats(0, k) takes the roster stats row that holds this player's
                    ' PlayerID and zeroed totals.
                    courtPlayerStats(0, k) = rosterPlayerStats(0, holdint)
                    TempDef = TempDef + courtPlayers(0, k).Rating_Defender
                    TempOff = TempOff + courtPlayers(0, k).Rating_Scoring
                    holdint = teams(0).NumPlayers
                End If
            Next holdint
        Next k
        teams(0).TeamDefense = Int(TempDef / 5)
        teams(0).TeamOffense = Int(TempOff / 5)
        TempDef = 0
        TempOff = 0
        ' The visitor side repeats the same starter search against VisitorID's depth chart.
        For k = 1 To 5
            courtPlayers(1, k).DefendedBy = k
            For holdint = 1 To teams(1).NumPlayers
                If rosterPlayers(1, holdint).PlayerID = TeamList.Item(VisitorID).GetDepthChart(k) Then
                    courtPlayers(1, k) = rosterPlayers(1, holdint)
                    courtPlayers(1, k).DefendedBy = k
                    courtPlayerStats(1, k) = rosterPlayerStats(1, holdint)
                    TempDef = TempDef + courtPlayers(1, k).Rating_Defender
                    TempOff = TempOff + courtPlayers(1, k).Rating_Scoring
                    holdint = teams(1).NumPlayers
                End If
            Next holdint
        Next k
        teams(1).TeamDefense = Int(TempDef / 5)
        teams(1).TeamOffense = Int(TempOff / 5)
        ' CheckForSubs is called once the rosters, starters and cleaned SubMatrix are all in
        ' place, and UpdateScoreboard and UpdateToStrategyPage follow so they read the finished
        ' setup.
        CheckForSubs()
        UpdateScoreboard()
        UpdateToStrategyPage()

    End Sub


End Class
