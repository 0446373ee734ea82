Partial Public Class CGameCastEngine
    Inherits System.Object

    Public Sub Initialize()

        hei.Initialize()

        hei.Half = 1
        hei.Minutes = 20
        hei.Seconds = 0
        ' HSeconds must agree with Minutes and Seconds: 20 * 60 = 1200.
        hei.HSeconds = 1200
        hei.ShotClock = 35
        hei.ScoreHome = 0
        hei.ScoreAway = 0
        hei.Momentum = 0
        hei.Possession = 0
        hei.Defenders = 1

        hei.TeamFoulsHome = 0
        hei.TeamFoulsAway = 0
        hei.HomeFullTimeOuts = 1
        hei.Home30sTimeOuts = 4
        hei.AwayFullTimeOuts = 1
        hei.Away30sTimeOuts = 4

        hei.BonusHome = False
        hei.BonusAway = False

        hei.IsStartOfGame = True
        hei.IsEndOfGame = False
        hei.IsDeadball = True
        hei.IsTimeout = False

        hei.PossessionArrow = 0
        hei.BallPosition = 1

        hei.BasketScored = False
        hei.IsNewPossession = True

        hei.HomeTech = False
        hei.VisitorTech = False

        Dim k As Short
        Dim holdint As Short
        Dim innerint As Short
        Dim bonus2 As Short
        Dim holdvar As Short
        Dim QuizResult, ResultLevel As Short

        For k = 1 To 15
            hei.HomeScore(k) = 0
            hei.VisitorScore(k) = 0
        Next k

        For k = 1 To 16
            hei.OffenseLocation(k) = 0
            hei.DefenseLocation(k) = 0
            hei.DefenseLocation2(k) = 0
        Next k

        hei.LeadChanges = 0
        hei.Ties = 0
        hei.MediaTimeOut = False

        ShootingTeam = 0
        ShootingPlayer = 0

        heh.RefID = 0
        heh.RefName = "Referee"
        If Tournament = True Then
            heh.HomeFavor = 0
        Else
            ' Combined prestige of 90 or more doubles the referee's home favor. Tournament games
            ' give no home favor.
            If TeamList.Item(HomeID).CurrentPrestige + TeamList.Item(HomeID).HistoricalPrestige >= 90 Then
                heh.HomeFavor = 2
            Else
                heh.HomeFavor = 1
            End If
        End If
        heh.VisitorFavor = 0

        ' Tolerance falls in 70 to 89 and FoulRate in 7 to 12, drawn fresh each game.
        heh.Tolerance = Int(Rnd() * 20) + 70
        heh.FoulRate = Int(Rnd() * 6) + 7

        heh.HomeTimesWorked = 0
        heh.VisitorTimesWorked = 0
        heh.HomeTechs = 0
        heh.VisitorTechs = 0

        hee(0).TeamID = HomeID
        hee(1).TeamID = VisitorID

        For k = 0 To 1
            hee(k).Initialize()
            hee(k).Arena = TeamList.Item(hee(k).TeamID).GetArena()
            hee(k).BiggestLead = 0
            hee(k).Capacity = TeamList.Item(hee(k).TeamID).Capacity
            For holdint = 1 To 10
                hee(k).DefensiveSets(holdint) = TeamList.Item(hee(k).TeamID).GetDefenseSets(holdint)
                hee(k).OffensiveSets(holdint) = TeamList.Item(hee(k).TeamID).GetOffenseSets(holdint)
            Next holdint

            hee(k).Depth_PG1 = TeamList.Item(hee(k).TeamID).GetDepthChart(1)
            hee(k).Depth_SG1 = TeamList.Item(hee(k).TeamID).GetDepthChart(2)
            hee(k).Depth_SF1 = TeamList.Item(hee(k).TeamID).GetDepthChart(3)
            hee(k).Depth_PF1 = TeamList.Item(hee(k).TeamID).GetDepthChart(4)
            hee(k).Depth_C1 = TeamList.Item(hee(k).TeamID).GetDepthChart(5)
            bonus2 = 0
            For holdint = 6 To 15
                If TeamList.Item(hee(k).TeamID).GetDepthChart(holdint) > 0 Then
                    ' Bench entries skip redshirts and players with InjuryID 55 or higher.
                    ' Survivors are packed into Depth_Bench from 1, and the slots after them are
                    ' zeroed below.
                    If PlayerList.Item(TeamList.Item(hee(k).TeamID).GetDepthChart(holdint)).Redshirt = False And PlayerList.Item(TeamList.Item(hee(k).TeamID).GetDepthChart(holdint)).InjuryID < 55 Then
                        bonus2 = bonus2 + 1
                        hee(k).Depth_Bench(bonus2) = TeamList.Item(hee(k).TeamID).GetDepthChart(holdint)
                    End If
                End If
            Next holdint
            If bonus2 < 10 Then
                For holdint = bonus2 + 1 To 10
                    hee(k).Depth_Bench(holdint) = 0
                Next holdint
            End If

            If Tournament = True Then
                ' These tournament game types keep each team's own facilities except on GameDate
                ' 135 to 138. All other tournament games use facilities 1 for both sides.
                If GameType = 31 Or GameType = 32 Or GameType = 61 Or GameType = 62 Then
                    If League.GameDate >= 135 And League.GameDate <= 138 Then
                        hee(k).Facilities = 1
                    Else
                        hee(k).Facilities = TeamList.Item(hee(k).TeamID).Facilities
                    End If
                Else
                    hee(k).Facilities = 1
                End If
            Else
                hee(k).Facilities = TeamList.Item(hee(k).TeamID).Facilities
            End If
            ' Only the home side's facilities set the opening momentum: 10 or more gives 2, 7 to 9
            ' gives 1, and lower leaves the 0 set above.
            If k = 0 Then
                If hee(k).Facilities >= 10 Then
                    hei.Momentum = 2
                ElseIf hee(k).Facilities >= 7 Then
                    hei.Momentum = 1
                End If
            End If

            hee(k).FastBreakPoints = 0

            If k = 0 Then
                If HomeJersey = 0 Then
                    hee(k).JerseyPath = TeamList.Item(hee(k).TeamID).GetHomeJerseyPath()
                    hee(k).NumberColor = TeamList.Item(hee(k).TeamID).NumberColorHome
                ElseIf HomeJersey = 1 Then
                    hee(k).JerseyPath = TeamList.Item(hee(k).TeamID).GetAwayJerseyPath()
                    hee(k).NumberColor = TeamList.Item(hee(k).TeamID).NumberColorAway
                ElseIf HomeJersey = 2 Then
                    hee(k).JerseyPath = TeamList.Item(hee(k).TeamID).GetAlternateJerseyPath()
                    hee(k).NumberColor = TeamList.Item(hee(k).TeamID).NumberColorAlternate
                End If
            Else
                If VisitorJersey = 0 Then
                    hee(k).JerseyPath = TeamList.Item(hee(k).TeamID).GetHomeJerseyPath()
                    hee(k).NumberColor = TeamList.Item(hee(k).TeamID).NumberColorHome
                ElseIf VisitorJersey = 1 Then
                    hee(k).JerseyPath = TeamList.Item(hee(k).TeamID).GetAwayJerseyPath()
                    hee(k).NumberColor = TeamList.Item(hee(k).TeamID).NumberColorAway
                ElseIf VisitorJersey = 2 Then
                    hee(k).JerseyPath = TeamList.Item(hee(k).TeamID).GetAlternateJerseyPath()
                    hee(k).NumberColor = TeamList.Item(hee(k).TeamID).NumberColorAlternate
                End If
            End If

            hee(k).LastDefense = 0
            hee(k).LogoPath = TeamList.Item(hee(k).TeamID).GetLogoPath()
            hee(k).MascotName = TeamList.Item(hee(k).TeamID).GetMascotName()
            hee(k).NormalOff = TeamList.Item(hee(k).TeamID).NormalOff
            ' The count is five starters plus the eligible bench, so it assumes depth chart slots
            ' 1 to 5 are all playable.
            hee(k).NumPlayers = bonus2 + 5
            hee(k).OffFocus = TeamList.Item(hee(k).TeamID).OffFocus
            hee(k).OffPace = TeamList.Item(hee(k).TeamID).OffPace
            hee(k).PlayCalled = 0
            hee(k).PlayerCalled(1) = 0
            hee(k).PlayerCalled(2) = 0
            hee(k).PointsInPaint = 0
            hee(k).PressOpt = TeamList.Item(hee(k).TeamID).PressOpt
            hee(k).PrimeColor = TeamList.Item(hee(k).TeamID).PrimeColor
            hee(k).Rank = TeamList.Item(hee(k).TeamID).Rank
            hee(k).SchoolName = TeamList.Item(hee(k).TeamID).GetSchoolName()
            hee(k).SecondChancePoints = 0
            hee(k).SecondColor = TeamList.Item(hee(k).TeamID).SecondColor
            hee(k).TeamAbbrev = TeamList.Item(hee(k).TeamID).GetTeamAbbrev()
            hee(k).TeamDefense = 0
            hee(k).TeamOffense = 0
            ' TeamID is reloaded from the team record, which keeps the index used for the
            ' remaining lookups in this pass.
            hee(k).TeamID = TeamList.Item(hee(k).TeamID).TeamID
            hee(k).TeamLosses = TeamList.Item(hee(k).TeamID).TeamLosses
            hee(k).TeamWins = TeamList.Item(hee(k).TeamID).TeamWins
            hee(k).TransOff = TeamList.Item(hee(k).TeamID).TransOff
            For holdint = 1 To 5
                ' bonus2 is reused here as a loop counter, so NumPlayers must be taken from it
                ' before this loop. Moving this block above that line would make NumPlayers wrong.
                For bonus2 = 1 To 22
                    hee(k).SubMatrix(holdint, bonus2) = TeamList.Item(hee(k).TeamID).GetSubMatrix(holdint, bonus2)
                Next bonus2
            Next holdint
            For holdint = 1 To 10
                hee(k).PlaybookUse(holdint) = 0
                ' NumPlays ends as the highest index with a positive playbook entry. PlayIDs are
                ' written only for those entries, while every PlaybookUse count is zeroed.
                If TeamList.Item(hee(k).TeamID).GetPlaybook(holdint) > 0 Then
                    hee(k).NumPlays = holdint
                    hee(k).PlayIDs(holdint) = TeamList.Item(hee(k).TeamID).GetPlaybook(holdint)
                End If
            Next holdint

        Next k

        ' heg uses the same index order as hee: 0 is home and 1 is visitor.
        heg(0).TeamID = HomeID
        heg(1).TeamID = VisitorID

        For k = 0 To 1
            heg(k).CoachName = CoachList.Item(TeamList.Item(hee(k).TeamID).GetCoachID(1)).GetFirstName() & " " & CoachList.Item(TeamList.Item(hee(k).TeamID).GetCoachID(1)).GetLastName()
            heg(k).DefSkill = CoachList.Item(TeamList.Item(hee(k).TeamID).GetCoachID(1)).GetDefSkill(1)
            heg(k).OffSkill = CoachList.Item(TeamList.Item(hee(k).TeamID).GetCoachID(1)).GetOffSkill(1)
            heg(k).TeamID = CoachList.Item(TeamList.Item(hee(k).TeamID).GetCoachID(1)).TeamID
            heg(k).CoachPhoto = CoachList.Item(TeamList.Item(hee(k).TeamID).GetCoachID(1)).GetCoachPhoto()
            heg(k).Temper = CoachList.Item(TeamList.Item(hee(k).TeamID).GetCoachID(1)).Temper
            heg(k).CrashDefReb = CoachList.Item(TeamList.Item(hee(k).TeamID).GetCoachID(1)).CrashDefReb
            heg(k).CrashOffReb = CoachList.Item(TeamList.Item(hee(k).TeamID).GetCoachID(1)).CrashOffReb
            heg(k).DefIntensity = CoachList.Item(TeamList.Item(hee(k).TeamID).GetCoachID(1)).DefIntesity
        Next k

        'Run the scouting quiz if necessary
        QuizHold = 0
        ' The quiz runs interactively only when the home team's assigned second coach is human.
        ' Otherwise it is simulated.
        If CoachList.Item(TeamList.Item(hee(0).TeamID).GetCoachID(TeamList.Item(hee(0).TeamID).GetAssignedCoach(2))).IsHuman = False Then
            For k = 1 To 6
                QuizResult = Int(Rnd() * 100) + 1
                ' Each of six rolls from 1 to 100 succeeds when it is at or below 90 percent of
                ' scouting skill. Scouting 80 gives 72, about a 72 percent chance per roll. The
                ' result moves HomeBonus by +1 or -1 on top of whatever it already holds.
                ResultLevel = Int(CoachList.Item(TeamList.Item(hee(0).TeamID).GetCoachID(TeamList.Item(hee(0).TeamID).GetAssignedCoach(2))).GetScouting(1) * 0.9)
                If QuizResult <= ResultLevel Then
                    HomeBonus = HomeBonus + 1
                Else
                    HomeBonus = HomeBonus - 1
                End If
            Next k
        Else
            QuizHold = 1
            frmScoutQuiz.LoadQuiz(0, hee(0).TeamID, hee(1).TeamID)
            ' The loop stays here, pumping events, until QuizHold is set to something other than 1
            ' elsewhere. The visitor quiz and everything after it wait on this.
            Do While QuizHold = 1
                PSDoevents()
            Loop
        End If

        ' The visitor quiz runs only after the home quiz has finished.
        If CoachList.Item(TeamList.Item(hee(1).TeamID).GetCoachID(TeamList.Item(hee(1).TeamID).GetAssignedCoach(2))).IsHuman = False Then
            For k = 1 To 6
                QuizResult = Int(Rnd() * 100) + 1
                ResultLevel = Int(CoachList.Item(TeamList.Item(hee(1).TeamID).GetCoachID(TeamList.Item(hee(1).TeamID).GetAssignedCoach(2))).GetScouting(1) * 0.9)
                If QuizResult <= ResultLevel Then
                    AwayBonus = AwayBonus + 1
                Else
                    AwayBonus = AwayBonus - 1
                End If
            Next k
        Else
            QuizHold = 1
            frmScoutQuiz.LoadQuiz(1, hee(1).TeamID, hee(0).TeamID)
            Do While QuizHold = 1
                PSDoevents()
            Loop
        End If

        ' Int floors toward negative infinity, so HomeBonus 6 gives 1, 5 gives 0 and -1 gives -1.
        ' The per-game bonus is therefore negative after any net losing quiz. It is added to
        ' Discipline, IQ and both awareness arrays below.
        hee(0).GameBonus = Int(HomeBonus / 6)
        hee(1).GameBonus = Int(AwayBonus / 6)

        If HomeBonus > 1 Then
            ' Only a net bonus above 1 earns scout points, worth the bonus minus 1. HomeBonus 4
            ' adds 3 points.
            CoachList.Item(TeamList.Item(hee(0).TeamID).GetAssignedCoach(2)).ScoutPoints = CoachList.Item(TeamList.Item(hee(0).TeamID).GetAssignedCoach(2)).ScoutPoints + (HomeBonus - 1)
        End If
        If AwayBonus > 1 Then
            CoachList.Item(TeamList.Item(hee(1).TeamID).GetAssignedCoach(2)).ScoutPoints = CoachList.Item(TeamList.Item(hee(1).TeamID).GetAssignedCoach(2)).ScoutPoints + (AwayBonus - 1)
        End If

        For k = 0 To 1
            bonus2 = 0
            For holdint = 1 To 15
                If TeamList.Item(hee(k).TeamID).GetDepthChart(holdint) > 0 Then
                    holdvar = TeamList.Item(hee(k).TeamID).GetDepthChart(holdint)
                    ' Players who are redshirted or have InjuryID 55 or higher never get an hef
                    ' entry, matching the bench filter above.
                    If PlayerList.Item(holdvar).Redshirt = False And PlayerList.Item(holdvar).InjuryID < 55 Then
                        bonus2 = bonus2 + 1
                        ' hef slots are filled in compacted order over eligible players, so hef(k,
                        ' n) need not match depth chart slot n.
                        hef(k, bonus2).Initialize()
                        hef(k, bonus2).bBestOption = False
                        hef(k, bonus2).Consistency = PlayerList.Item(holdvar).Consistency
                        hef(k, bonus2).DefendedBy = 0
                        hef(k, bonus2).DepthPG = PlayerList.Item(holdvar).DepthPG
                        hef(k, bonus2).DepthSG = PlayerList.Item(holdvar).DepthSG
                        hef(k, bonus2).DepthSF = PlayerList.Item(holdvar).DepthSF
                        hef(k, bonus2).DepthPF = PlayerList.Item(holdvar).DepthPF
                        hef(k, bonus2).DepthC = PlayerList.Item(holdvar).DepthC
                        hef(k, bonus2).DisplayHeight = PlayerList.Item(holdvar).GetDisplayHeight()
                        hef(k, bonus2).Doubled = 0
                        hef(k, bonus2).Durability = PlayerList.Item(holdvar).Durability
                        hef(k, bonus2).Ejected = False
                        hef(k, bonus2).Experience = PlayerList.Item(holdvar).Experience
                        hef(k, bonus2).FirstName = PlayerList.Item(holdvar).GetFirstName()
                        hef(k, bonus2).Height = PlayerList.Item(holdvar).Height
                        hef(k, bonus2).IsOutOfGame = False
                        hef(k, bonus2).JerseyNumber = PlayerList.Item(holdvar).JerseyNum
                        hef(k, bonus2).LastName = PlayerList.Item(holdvar).GetLastName()
                        hef(k, bonus2).Photo = PlayerList.Item(holdvar).GetPhoto()
                        hef(k, bonus2).PlayerID = PlayerList.Item(holdvar).PlayerID
                        hef(k, bonus2).PlayerName = hef(k, bonus2).FirstName & Chr(32) & hef(k, bonus2).LastName
                        hef(k, bonus2).Position = PlayerList.Item(holdvar).Position
                        ' 3-point ratings get an automatic boost
                        hef(k, bonus2).Rating_3PT = PlayerList.Item(holdvar).GetFG3(1)
                        ' The +4 applies only to a nonzero rating, so a player with no three-point
                        ' rating stays at 0.
                        If hef(k, bonus2).Rating_3PT > 0 Then hef(k, bonus2).Rating_3PT = hef(k, bonus2).Rating_3PT + 4
                        hef(k, bonus2).Rating_Athletic = PlayerList.Item(holdvar).GetAthletic(1)
                        hef(k, bonus2).Rating_Block = PlayerList.Item(holdvar).GetBlock(1)
                        hef(k, bonus2).Rating_Defender = PlayerList.Item(holdvar).GetDefender(1)
                        ' GameBonus may be negative, so these ratings can drop below the player's
                        ' stored values.
                        hef(k, bonus2).Rating_Discipline = PlayerList.Item(holdvar).GetDiscipline(1) + hee(k).GameBonus
                        hef(k, bonus2).Rating_DrawFoul = PlayerList.Item(holdvar).GetDrawFoul(1)
                        hef(k, bonus2).Rating_DReb = PlayerList.Item(holdvar).GetDReb(1)
                        hef(k, bonus2).Rating_Endurance = PlayerList.Item(holdvar).Endurance
                        hef(k, bonus2).Rating_FGD = PlayerList.Item(holdvar).GetFGD(1)
                        hef(k, bonus2).Rating_FGI = PlayerList.Item(holdvar).GetFGI(1)
                        hef(k, bonus2).Rating_FGJ = PlayerList.Item(holdvar).GetFGJ(1)
                        hef(k, bonus2).Rating_FT = PlayerList.Item(holdvar).GetFT(1)
                        ' The free throw rating is capped at 99 before any consistency or injury
                        ' scaling.
                        If hef(k, bonus2).Rating_FT >= 100 Then
                            hef(k, bonus2).Rating_FT = 99
                        End If
                        hef(k, bonus2).Rating_Handling = PlayerList.Item(holdvar).GetHandling(1)
                        hef(k, bonus2).Rating_IQ = PlayerList.Item(holdvar).GetBballIQ(1) + hee(k).GameBonus
                        hef(k, bonus2).Rating_OReb = PlayerList.Item(holdvar).GetOReb(1)
                        hef(k, bonus2).Rating_Passing = PlayerList.Item(holdvar).GetPassing(1)
                        hef(k, bonus2).Rating_PrefDrive = PlayerList.Item(holdvar).PrefDrive
                        hef(k, bonus2).Rating_PrefDunk = PlayerList.Item(holdvar).PrefDunk
                        hef(k, bonus2).Rating_PrefJumper = PlayerList.Item(holdvar).PrefJumper
                        hef(k, bonus2).Rating_PrefPerim = PlayerList.Item(holdvar).PrefPerim
                        ' Shift part of the jumper preference to the perimeter preference
                        If hef(k, bonus2).Rating_PrefPerim > 0 Then
                            Dim TempValue As Short
                            ' The amount taken from jumper preference equals the amount added to
                            ' perimeter preference, so their sum is unchanged. Example: PrefPerim
                            ' 50 gives Int(57.5) - 50 = 7, so perimeter becomes 57 and jumper
                            ' loses 7.
                            TempValue = Int(hef(k, bonus2).Rating_PrefPerim * 1.15) - hef(k, bonus2).Rating_PrefPerim
                            hef(k, bonus2).Rating_PrefPerim = hef(k, bonus2).Rating_PrefPerim + TempValue
                            hef(k, bonus2).Rating_PrefJumper = hef(k, bonus2).Rating_PrefJumper - TempValue
                        End If
                        hef(k, bonus2).Rating_PrefPost = PlayerList.Item(holdvar).PrefPost
                        hef(k, bonus2).Rating_Scoring = PlayerList.Item(holdvar).GetScoring(1)
                        hef(k, bonus2).Rating_Steal = PlayerList.Item(holdvar).GetSteal(1)
                        For innerint = 1 To 10
                            hef(k, bonus2).Rating_DefenseAware(innerint) = PlayerList.Item(holdvar).GetDefenseAware(innerint) + hee(k).GameBonus
                            hef(k, bonus2).Rating_OffenseAware(innerint) = PlayerList.Item(holdvar).GetOffenseAware(innerint) + hee(k).GameBonus
                        Next innerint
                        ' Energy and health start full at 100 before injury adjustments lower
                        ' them.
                        hef(k, bonus2).Rating_CurrentEnergy = 100
                        hef(k, bonus2).Rating_MaxHealth = 100
                        hef(k, bonus2).SubOut = PlayerList.Item(holdvar).SubOut
                        hef(k, bonus2).Weight = PlayerList.Item(holdvar).Weight
                        hef(k, bonus2).InjuryID = PlayerList.Item(holdvar).InjuryID
                        hef(k, bonus2).TimeInjured = PlayerList.Item(holdvar).TimeInjured
                        hef(k, bonus2).DayInjured = PlayerList.Item(holdvar).DayInjured
                        hef(k, bonus2).TotalInjury = PlayerList.Item(holdvar).InjuryLength
                        hef(k, bonus2).Today = League.GameDate
                        hej(k, bonus2).PlayerID = PlayerList.Item(holdvar).PlayerID
                    End If
                End If
                ' Stat lines are reset for all 15 slots whether or not the player is eligible.
                ' PlayerID is not among the reset fields, so the value written above for slot
                ' bonus2 survives.
                hej(k, holdint).SeasonID = 0
                hej(k, holdint).GamesPlayedIn = 0
                hej(k, holdint).GamesStarted = 0
                hej(k, holdint).SecondsPlayed = 0
                hej(k, holdint).FGA = 0
                hej(k, holdint).FGM = 0
                hej(k, holdint).FTA = 0
                hej(k, holdint).FTM = 0
                hej(k, holdint).FGA3 = 0
                hej(k, holdint).FGM3 = 0
                hej(k, holdint).Points = 0
                hej(k, holdint).Assists = 0
                hej(k, holdint).ORebs = 0
                hej(k, holdint).DRebs = 0
                hej(k, holdint).Steals = 0
                hej(k, holdint).Blocks = 0
                hej(k, holdint).Turnovers = 0
                hej(k, holdint).Fouls = 0
                hej(k, holdint).FGIA = 0
                hej(k, holdint).FGIM = 0
                hej(k, holdint).FGJA = 0
                hej(k, holdint).FGJM = 0
                hej(k, holdint).Touches = 0
                hej(k, holdint).OnFloor = 0
                hej(k, holdint).OffFloor = 0
                hej(k, holdint).DrivesFaced = 0
                hej(k, holdint).DrivesStopped = 0
                hej(k, holdint).ShotsFaced = 0
                hej(k, holdint).PointsAllowed = 0
                hej(k, holdint).TOForced = 0
                hej(k, holdint).Charges = 0
                hej(k, holdint).Techs = 0
            Next holdint
        Next k

        If Tournament = False Then
            ' This only covers k = 1, so the consistency scaling touches visitor players only, and
            ' only outside tournaments.
            For k = 1 To 1
                For holdint = 1 To hee(k).NumPlayers
                    ' Shooting ratings are scaled by 95 plus Consistency/20 percent. Example:
                    ' Consistency 60 gives 98, so FGJ 70 becomes Int(68.6) = 68.
                    bonus2 = 95 + Int(hef(k, holdint).Consistency / 20)
                    hef(k, holdint).Rating_FGD = Int(hef(k, holdint).Rating_FGD * (bonus2 / 100))
                    hef(k, holdint).Rating_FGI = Int(hef(k, holdint).Rating_FGI * (bonus2 / 100))
                    hef(k, holdint).Rating_FGJ = Int(hef(k, holdint).Rating_FGJ * (bonus2 / 100))
                    hef(k, holdint).Rating_FT = Int(hef(k, holdint).Rating_FT * (bonus2 / 100))
                    hef(k, holdint).Rating_3PT = Int(hef(k, holdint).Rating_3PT * (bonus2 / 100))
                    ' Other skills use a wider band of 90 plus Consistency/10 percent. Example:
                    ' Consistency 60 gives 96, so Passing 50 becomes 48.
                    bonus2 = 90 + Int(hef(k, holdint).Consistency / 10)
                    hef(k, holdint).Rating_Scoring = Int(hef(k, holdint).Rating_Scoring * (bonus2 / 100))
                    hef(k, holdint).Rating_Passing = Int(hef(k, holdint).Rating_Passing * (bonus2 / 100))
                    hef(k, holdint).Rating_Handling = Int(hef(k, holdint).Rating_Handling * (bonus2 / 100))
                    hef(k, holdint).Rating_OReb = Int(hef(k, holdint).Rating_OReb * (bonus2 / 100))
                    hef(k, holdint).Rating_DReb = Int(hef(k, holdint).Rating_DReb * (bonus2 / 100))
                    hef(k, holdint).Rating_Block = Int(hef(k, holdint).Rating_Block * (bonus2 / 100))
                    hef(k, holdint).Rating_Steal = Int(hef(k, holdint).Rating_Steal * (bonus2 / 100))
                    hef(k, holdint).Rating_Defender = Int(hef(k, holdint).Rating_Defender * (bonus2 / 100))
                    hef(k, holdint).Rating_Athletic = Int(hef(k, holdint).Rating_Athletic * (bonus2 / 100))
                Next holdint
            Next k
        End If

        For k = 0 To 1
            For holdint = 1 To hee(k).NumPlayers
                ' Injury scaling runs after the consistency scaling above, so for a visitor
                ' outside tournaments both multipliers compound on the same rating.
                If hef(k, holdint).InjuryID > 0 Then
                    ' From half of TotalInjury onward the flat Eff percentage applies. The +1
                    ' keeps every scaled rating at 1 or more even when a percentage is 0.
                    If hef(k, holdint).TimeInjured / hef(k, holdint).TotalInjury >= 0.5 Then
                        hef(k, holdint).Rating_FGD = Int(hef(k, holdint).Rating_FGD * (InjuryList.Item(hef(k, holdint).InjuryID).EffShooting / 100)) + 1
                        hef(k, holdint).Rating_FGI = Int(hef(k, holdint).Rating_FGI * (InjuryList.Item(hef(k, holdint).InjuryID).EffShooting / 100)) + 1
                        hef(k, holdint).Rating_FGJ = Int(hef(k, holdint).Rating_FGJ * (InjuryList.Item(hef(k, holdint).InjuryID).EffShooting / 100)) + 1
                        hef(k, holdint).Rating_FT = Int(hef(k, holdint).Rating_FT * (InjuryList.Item(hef(k, holdint).InjuryID).EffShooting / 100)) + 1
                        hef(k, holdint).Rating_3PT = Int(hef(k, holdint).Rating_3PT * (InjuryList.Item(hef(k, holdint).InjuryID).EffShooting / 100)) + 1
                        hef(k, holdint).Rating_Scoring = Int(hef(k, holdint).Rating_Scoring * (InjuryList.Item(hef(k, holdint).InjuryID).EffScoring / 100)) + 1
                        hef(k, holdint).Rating_Passing = Int(hef(k, holdint).Rating_Passing * (InjuryList.Item(hef(k, holdint).InjuryID).EffPassing / 100)) + 1
                        hef(k, holdint).Rating_Handling = Int(hef(k, holdint).Rating_Handling * (InjuryList.Item(hef(k, holdint).InjuryID).EffHandling / 100)) + 1
                        hef(k, holdint).Rating_OReb = Int(hef(k, holdint).Rating_OReb * (InjuryList.Item(hef(k, holdint).InjuryID).EffRebounding / 100)) + 1
                        hef(k, holdint).Rating_DReb = Int(hef(k, holdint).Rating_DReb * (InjuryList.Item(hef(k, holdint).InjuryID).EffRebounding / 100)) + 1
                        hef(k, holdint).Rating_Block = Int(hef(k, holdint).Rating_Block * (InjuryList.Item(hef(k, holdint).InjuryID).EffBlocking / 100)) + 1
                        hef(k, holdint).Rating_Steal = Int(hef(k, holdint).Rating_Steal * (InjuryList.Item(hef(k, holdint).InjuryID).EffStealing / 100)) + 1
                        hef(k, holdint).Rating_Defender = Int(hef(k, holdint).Rating_Defender * (InjuryList.Item(hef(k, holdint).InjuryID).EffDefense / 100)) + 1
                        hef(k, holdint).Rating_Athletic = Int(hef(k, holdint).Rating_Athletic * (InjuryList.Item(hef(k, holdint).InjuryID).EffEndurance / 100)) + 1
                        hef(k, holdint).Rating_Endurance = Int(hef(k, holdint).Rating_Endurance * (InjuryList.Item(hef(k, holdint).InjuryID).EffEndurance / 100)) + 1
                        hef(k, holdint).Rating_MaxHealth = Int(hef(k, holdint).Rating_MaxHealth * (InjuryList.Item(hef(k, holdint).InjuryID).EffEndurance / 100)) + 1
                    Else
                        ' Recovering injury: the penalty grows with TimeInjured, from none at 0 to
                        ' the full Eff percentage at half of TotalInjury. Example: EffShooting 60,
                        ' TotalInjury 10, TimeInjured 2 gives 60 + 40 * (5 - 2) / 5 = 84 percent,
                        ' so a rating of 80 becomes Int(67.2) + 1 = 68.
                        hef(k, holdint).Rating_FGD = Int(hef(k, holdint).Rating_FGD * (InjuryList.Item(hef(k, holdint).InjuryID).EffShooting + ((100 - InjuryList.Item(hef(k, holdint).InjuryID).EffShooting) * (((hef(k, holdint).TotalInjury / 2) - hef(k, holdint).TimeInjured) / (hef(k, holdint).TotalInjury / 2)))) / 100) + 1
                        hef(k, holdint).Rating_FGI = Int(hef(k, holdint).Rating_FGI * (InjuryList.Item(hef(k, holdint).InjuryID).EffShooting + ((100 - InjuryList.Item(hef(k, holdint).InjuryID).EffShooting) * (((hef(k, holdint).TotalInjury / 2) - hef(k, holdint).TimeInjured) / (hef(k, holdint).TotalInjury / 2)))) / 100) + 1
                        hef(k, holdint).Rating_FGJ = Int(hef(k, holdint).Rating_FGJ * (InjuryList.Item(hef(k, holdint).InjuryID).EffShooting + ((100 - InjuryList.Item(hef(k, holdint).InjuryID).EffShooting) * (((hef(k, holdint).TotalInjury / 2) - hef(k, holdint).TimeInjured) / (hef(k, holdint).TotalInjury / 2)))) / 100) + 1
                        hef(k, holdint).Rating_FT = Int(hef(k, holdint).Rating_FT * (InjuryList.Item(hef(k, holdint).InjuryID).EffShooting + ((100 - InjuryList.Item(hef(k, holdint).InjuryID).EffShooting) * (((hef(k, holdint).TotalInjury / 2) - hef(k, holdint).TimeInjured) / (hef(k, holdint).TotalInjury / 2)))) / 100) + 1
                        hef(k, holdint).Rating_3PT = Int(hef(k, holdint).Rating_3PT * (InjuryList.Item(hef(k, holdint).InjuryID).EffShooting + ((100 - InjuryList.Item(hef(k, holdint).InjuryID).EffShooting) * (((hef(k, holdint).TotalInjury / 2) - hef(k, holdint).TimeInjured) / (hef(k, holdint).TotalInjury / 2)))) / 100) + 1
                        hef(k, holdint).Rating_Scoring = Int(hef(k, holdint).Rating_Scoring * (InjuryList.Item(hef(k, holdint).InjuryID).EffScoring + ((100 - InjuryList.Item(hef(k, holdint).InjuryID).EffScoring) * (((hef(k, holdint).TotalInjury / 2) - hef(k, holdint).TimeInjured) / (hef(k, holdint).TotalInjury / 2)))) / 100) + 1
                        hef(k, holdint).Rating_Passing = Int(hef(k, holdint).Rating_Passing * (InjuryList.Item(hef(k, holdint).InjuryID).EffPassing + ((100 - InjuryList.Item(hef(k, holdint).InjuryID).EffPassing) * (((hef(k, holdint).TotalInjury / 2) - hef(k, holdint).TimeInjured) / (hef(k, holdint).TotalInjury / 2)))) / 100) + 1
                        hef(k, holdint).Rating_Handling = Int(hef(k, holdint).Rating_Handling * (InjuryList.Item(hef(k, holdint).InjuryID).EffHandling + ((100 - InjuryList.Item(hef(k, holdint).InjuryID).EffHandling) * (((hef(k, holdint).TotalInjury / 2) - hef(k, holdint).TimeInjured) / (hef(k, holdint).TotalInjury / 2)))) / 100) + 1
                        hef(k, holdint).Rating_OReb = Int(hef(k, holdint).Rating_OReb * (InjuryList.Item(hef(k, holdint).InjuryID).EffRebounding + ((100 - InjuryList.Item(hef(k, holdint).InjuryID).EffRebounding) * (((hef(k, holdint).TotalInjury / 2) - hef(k, holdint).TimeInjured) / (hef(k, holdint).TotalInjury / 2)))) / 100) + 1
                        hef(k, holdint).Rating_DReb = Int(hef(k, holdint).Rating_DReb * (InjuryList.Item(hef(k, holdint).InjuryID).EffRebounding + ((100 - InjuryList.Item(hef(k, holdint).InjuryID).EffRebounding) * (((hef(k, holdint).TotalInjury / 2) - hef(k, holdint).TimeInjured) / (hef(k, holdint).TotalInjury / 2)))) / 100) + 1
                        hef(k, holdint).Rating_Block = Int(hef(k, holdint).Rating_Block * (InjuryList.Item(hef(k, holdint).InjuryID).EffBlocking + ((100 - InjuryList.Item(hef(k, holdint).InjuryID).EffBlocking) * (((hef(k, holdint).TotalInjury / 2) - hef(k, holdint).TimeInjured) / (hef(k, holdint).TotalInjury / 2)))) / 100) + 1
                        hef(k, holdint).Rating_Steal = Int(hef(k, holdint).Rating_Steal * (InjuryList.Item(hef(k, holdint).InjuryID).EffStealing + ((100 - InjuryList.Item(hef(k, holdint).InjuryID).EffStealing) * (((hef(k, holdint).TotalInjury / 2) - hef(k, holdint).TimeInjured) / (hef(k, holdint).TotalInjury / 2)))) / 100) + 1
                        hef(k, holdint).Rating_Defender = Int(hef(k, holdint).Rating_Defender * (InjuryList.Item(hef(k, holdint).InjuryID).EffDefense + ((100 - InjuryList.Item(hef(k, holdint).InjuryID).EffDefense) * (((hef(k, holdint).TotalInjury / 2) - hef(k, holdint).TimeInjured) / (hef(k, holdint).TotalInjury / 2)))) / 100) + 1
                        hef(k, holdint).Rating_Athletic = Int(hef(k, holdint).Rating_Athletic * (InjuryList.Item(hef(k, holdint).InjuryID).EffEndurance + ((100 - InjuryList.Item(hef(k, holdint).InjuryID).EffEndurance) * (((hef(k, holdint).TotalInjury / 2) - hef(k, holdint).TimeInjured) / (hef(k, holdint).TotalInjury / 2)))) / 100) + 1
                        hef(k, holdint).Rating_Endurance = Int(hef(k, holdint).Rating_Endurance * (InjuryList.Item(hef(k, holdint).InjuryID).EffEndurance + ((100 - InjuryList.Item(hef(k, holdint).InjuryID).EffEndurance) * (((hef(k, holdint).TotalInjury / 2) - hef(k, holdint).TimeInjured) / (hef(k, holdint).TotalInjury / 2)))) / 100) + 1
                        hef(k, holdint).Rating_MaxHealth = Int(hef(k, holdint).Rating_MaxHealth * (InjuryList.Item(hef(k, holdint).InjuryID).EffEndurance + ((100 - InjuryList.Item(hef(k, holdint).InjuryID).EffEndurance) * (((hef(k, holdint).TotalInjury / 2) - hef(k, holdint).TimeInjured) / (hef(k, holdint).TotalInjury / 2)))) / 100) + 1
                    End If
                End If
                If hef(k, holdint).InjuryID <> 0 Then
                    If hef(k, holdint).InjuryID < 55 Then
                        ' An injured player whose max health is within 5 of his SubOut threshold
                        ' keeps only half of it when the side's control value is 0. Example:
                        ' MaxHealth 70 and SubOut 70 give 35. In every case current energy starts
                        ' equal to max health.
                        If hef(k, holdint).Rating_MaxHealth <= hef(k, holdint).SubOut + 5 Then
                            If (k = 0 And HomeControl = 0) Or (k = 1 And VisitorControl = 0) Then
                                hef(k, holdint).Rating_MaxHealth = Int(hef(k, holdint).Rating_MaxHealth * 0.5)
                                hef(k, holdint).Rating_CurrentEnergy = hef(k, holdint).Rating_MaxHealth
                            Else
                                hef(k, holdint).Rating_CurrentEnergy = hef(k, holdint).Rating_MaxHealth
                            End If
                        Else
                            hef(k, holdint).Rating_CurrentEnergy = hef(k, holdint).Rating_MaxHealth
                        End If
                    ElseIf hef(k, holdint).InjuryID >= 55 Then
                        hef(k, holdint).Rating_CurrentEnergy = 0
                        hef(k, holdint).Rating_MaxHealth = 0
                        hef(k, holdint).IsOutOfGame = True
                    End If
                End If
            Next holdint
        Next k

        Dim TempOff, TempDef As Short
        TempDef = 0
        TempOff = 0
        For k = 1 To 5
            For holdint = 1 To hee(0).NumPlayers
                If hef(0, holdint).PlayerID = TeamList.Item(HomeID).GetDepthChart(k) Then
                    hec(0, k) = hef(0, holdint)
                    ' DefendedBy is set to the lineup slot 1 to 5 of this starter.
                    hec(0, k).DefendedBy = k
                    ' hed receives the stat line at the player's hef index, keeping hec and hed
                    ' paired by lineup slot.
                    hed(0, k) = hej(0, holdint)
                    TempDef = TempDef + hec(0, k).Rating_Defender
                    TempOff = TempOff + hec(0, k).Rating_Scoring
                    ' Setting the counter to NumPlayers ends the inner loop after the first match,
                    ' so each lineup slot takes one player.
                    holdint = hee(0).NumPlayers
                End If
            Next holdint
        Next k
        ' The team values are the floored mean over five slots. Defender ratings of 60, 70, 80, 50
        ' and 90 give 70. The divisor stays 5 even if a depth chart starter was not matched.
        hee(0).TeamDefense = Int(TempDef / 5)
        hee(0).TeamOffense = Int(TempOff / 5)
        TempDef = 0
        TempOff = 0
        For k = 1 To 5
            For holdint = 1 To hee(1).NumPlayers
                If hef(1, holdint).PlayerID = TeamList.Item(VisitorID).GetDepthChart(k) Then
                    hec(1, k) = hef(1, holdint)
                    hec(1, k).DefendedBy = k
                    hed(1, k) = hej(1, holdint)
                    TempDef = TempDef + hec(1, k).Rating_Defender
                    TempOff = TempOff + hec(1, k).Rating_Scoring
                    holdint = hee(1).NumPlayers
                End If
            Next holdint
        Next k
        hee(1).TeamDefense = Int(TempDef / 5)
        hee(1).TeamOffense = Int(TempOff / 5)
        ' Substitution checks run only after starters, energy and team averages are in place.
        CheckForSubs()
        UpdateScoreboard()
        UpdateToStrategyPage()

    End Sub


End Class
