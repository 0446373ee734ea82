' Prepares one simulated game between the teams at HomeID and VisitorID, then starts it.
' Initialize opens an appending text log under the save's logs folder and resets the shared
' GameStatus, referee, team, coach, player and box-score structures. It copies ratings from the
' league lists into per-game copies, adjusts them for scouting, consistency and injuries, and
' fills each side's five court slots from its depth chart. Index 0 is the home side and index 1
' the visitor in GameTeams, GameCoaches, GamePlayers and OnCourt. CheckForSubs then settles the
' lineups and Setup_Plays sets the jump-ball state. The welcome lines are written and
' RunPossession begins play, so all state must be set before that last call.
Imports EVBEMEX.modGlobal
Imports EVBEMEX.CSimEngine

Partial Public Class CSimEngine

#Region "Game Initialization Subs"
    ''' <summary>
    ''' Reads HomeID, VisitorID, Tournament, TournamentNumber, GameType, the jersey choices and the
    ''' control flags as already set on the engine. It ends by calling RunPossession, so it returns
    ''' only when that call returns.
    ''' </summary>
    Public Sub Initialize()
        Dim i As Int16, j As Int16, k As Int16
        Dim Temp As Int16
        Dim iPercent As Int16
        Dim iBench As Int16
        ' Holds the depth-chart player ID during the second roster pass, the one that loads
        ' GamePlayers.
        Dim temPlayerID As Int16

        ' Dir with FileAttribute.Directory returns an empty string when the logs folder is absent.
        ' MkDir creates only that last level, so the save folder itself must already exist.
        Dim strSaveDir As String = Dir(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName() & "\logs", FileAttribute.Directory)

        If (strSaveDir = "") Then
            MkDir(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName() & "\logs")
        End If

        ' The writer is opened in append mode, so rerunning a game with the same date and matchup
        ' adds to the existing file. The name is GameDate minus 196, then the visitor
        ' abbreviation, "@" and the home abbreviation. Every log line written later in this method
        ' goes through GameLog.
        GameLog = My.Computer.FileSystem.OpenTextFileWriter(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName() & "\logs\" & League.GameDate - 196 & TeamList.Item(VisitorID).GetTeamAbbrev() & "@" & TeamList.Item(HomeID).GetTeamAbbrev() & ".txt", True)

        'Assign Final Game Structure Variables
        frmDaySchedule.labAwayScore.Text = " "
        frmDaySchedule.labHomeScore.Text = " "
        PSDoevents()

        ' The fields below are set explicitly after GameStatus.Initialize, so these values are
        ' what the opening tip starts from.
        Call GameStatus.Initialize()

        GameStatus.Half = 1
        GameStatus.Minutes = 20
        GameStatus.Seconds = 0
        ' HSeconds starts at 1200, the same 20:00 that Minutes and Seconds hold, expressed in
        ' seconds.
        GameStatus.HSeconds = 1200
        GameStatus.ShotClock = 35
        GameStatus.ScoreHome = 0
        GameStatus.ScoreAway = 0
        ' Momentum starts at 0 here. The team loop below may raise it to 1 or 2 for home
        ' facilities, so this line must run before that loop.
        GameStatus.Momentum = 0
        GameStatus.Possession = 0
        GameStatus.Defenders = 1
        GameStatus.TeamFoulsHome = 0
        GameStatus.TeamFoulsAway = 0
        ' Each side begins with one full timeout and four 30-second timeouts.
        GameStatus.HomeFullTimeOuts = 1
        GameStatus.Home30sTimeOuts = 4
        GameStatus.AwayFullTimeOuts = 1
        GameStatus.Away30sTimeOuts = 4
        GameStatus.BonusHome = False
        GameStatus.BonusAway = False
        GameStatus.IsStartOfGame = True
        GameStatus.IsEndOfGame = False
        ' The game opens dead-ball, with IsStartOfGame and IsNewPossession set, to match the
        ' JumpBall flag that Setup_Plays sets.
        GameStatus.IsDeadball = True
        GameStatus.IsTimeout = False
        GameStatus.PossessionArrow = 0
        GameStatus.BallPosition = 1
        GameStatus.BasketScored = False
        GameStatus.IsNewPossession = True
        GameStatus.HomeTech = False
        GameStatus.VisitorTech = False

        ' Clears slots 1 to 15 of both score arrays and, below, slots 1 to 16 of the three
        ' location arrays.
        For i = 1 To 15
            GameStatus.HomeScore(i) = 0
            GameStatus.VisitorScore(i) = 0
        Next i

        For i = 1 To 16
            GameStatus.OffenseLocation(i) = 0
            GameStatus.DefenseLocation(i) = 0
            GameStatus.DefenseLocation2(i) = 0
        Next i

        GameStatus.LeadChanges = 0
        GameStatus.Ties = 0
        GameStatus.MediaTimeOut = False

        ShootingTeam = 0
        ShootingPlayer = 0

        GameReferee.RefID = 0
        GameReferee.RefName = "Referee"
        ' Home favor is 0 in tournaments. Otherwise it is 2 when current plus historical prestige
        ' reaches 90 and 1 below that; for example 50 + 45 = 95 gives 2 and 50 + 39 = 89 gives 1.
        ' The visitor's favor is always 0.
        If Tournament Then
            GameReferee.HomeFavor = 0
        Else
            If (TeamList.Item(HomeID).CurrentPrestige + TeamList.Item(HomeID).HistoricalPrestige) >= 90 Then
                GameReferee.HomeFavor = 2
            Else
                GameReferee.HomeFavor = 1
            End If
        End If
        GameReferee.VisitorFavor = 0
        ' Rnd returns a value in [0, 1), so Tolerance falls in 70..89 and FoulRate in 7..12.
        GameReferee.Tolerance = Int(Rnd() * 20) + 70
        GameReferee.FoulRate = Int(Rnd() * 6) + 7
        GameReferee.HomeTimesWorked = 0
        GameReferee.VisitorTimesWorked = 0
        GameReferee.HomeTechs = 0
        GameReferee.VisitorTechs = 0

        ' Home goes in slot 0 and the visitor in slot 1. Later steps rely on this order, such as
        ' the home-only momentum bonus and the HomeControl and VisitorControl checks.
        GameTeams(0).TeamID = HomeID
        GameTeams(1).TeamID = VisitorID

        For i = 0 To 1
            ' The first pass copies team-level settings, starters, the bench list, sets, playbook
            ' and substitution matrix. Individual players are loaded in the later pass.
            Call GameTeams(i).Initialize()

            GameTeams(i).Arena = TeamList.Item(GameTeams(i).TeamID).GetArena()
            GameTeams(i).BiggestLead = 0
            GameTeams(i).Capacity = TeamList.Item(GameTeams(i).TeamID).Capacity
            For j = 1 To 10
                GameTeams(i).DefensiveSets(j) = TeamList.Item(GameTeams(i).TeamID).GetDefenseSets(j)
                GameTeams(i).OffensiveSets(j) = TeamList.Item(GameTeams(i).TeamID).GetOffenseSets(j)
            Next j
            ' Depth slots 1 to 5 are copied as stored. The redshirt and injury filter used for the
            ' bench is not applied to them.
            GameTeams(i).Depth_PG1 = TeamList.Item(GameTeams(i).TeamID).GetDepthChart(1)
            GameTeams(i).Depth_SG1 = TeamList.Item(GameTeams(i).TeamID).GetDepthChart(2)
            GameTeams(i).Depth_SF1 = TeamList.Item(GameTeams(i).TeamID).GetDepthChart(3)
            GameTeams(i).Depth_PF1 = TeamList.Item(GameTeams(i).TeamID).GetDepthChart(4)
            GameTeams(i).Depth_C1 = TeamList.Item(GameTeams(i).TeamID).GetDepthChart(5)
            'Populate Bench Array
            iBench = 0
            ' Slots 6 to 15 are filtered. Empty slots, redshirts and players with InjuryID 55 or
            ' more are skipped, and the rest are packed from Depth_Bench(1). For example, eligible
            ' players in slots 6, 8 and 9 land in bench slots 1, 2 and 3.
            For j = 6 To 15
                If TeamList.Item(GameTeams(i).TeamID).GetDepthChart(j) > 0 Then
                    If PlayerList.Item(TeamList.Item(GameTeams(i).TeamID).GetDepthChart(j)).Redshirt = False And PlayerList.Item(TeamList.Item(GameTeams(i).TeamID).GetDepthChart(j)).InjuryID < 55 Then
                        iBench = iBench + 1
                        GameTeams(i).Depth_Bench(iBench) = TeamList.Item(GameTeams(i).TeamID).GetDepthChart(j)
                    End If
                End If
            Next
            ' Every bench slot past the packed players is set to 0, so no earlier value remains
            ' there.
            If iBench < 10 Then
                For j = iBench + 1 To 10
                    GameTeams(i).Depth_Bench(j) = 0
                Next
            End If
            'End Populate Bench Array
            If Tournament Then
                ' In tournaments, GameType 31, 32, 61 or 62 uses the team's own facilities except
                ' on GameDate 135 to 138, where facilities are 1. Every other tournament game type
                ' uses 1. Non-tournament games always use the team's value.
                If GameType = 31 Or GameType = 32 Or GameType = 61 Or GameType = 62 Then
                    If League.GameDate >= 135 And League.GameDate <= 138 Then
                        GameTeams(i).Facilities = 1
                    Else
                        GameTeams(i).Facilities = TeamList.Item(GameTeams(i).TeamID).Facilities
                    End If
                Else
                    GameTeams(i).Facilities = 1
                End If
            Else
                GameTeams(i).Facilities = TeamList.Item(GameTeams(i).TeamID).Facilities
            End If
            ' Only the home side affects momentum: facilities of 10 or more give 2, facilities of
            ' 7 to 9 give 1, and anything lower leaves the 0 set earlier.
            If i = 0 Then 'Bonus for playing at home
                If GameTeams(i).Facilities >= 10 Then
                    GameStatus.Momentum = 2
                ElseIf GameTeams(i).Facilities >= 7 Then
                    GameStatus.Momentum = 1
                End If
            End If
            GameTeams(i).FastBreakPoints = 0
            If i = 0 Then
                ' Jersey choice 0, 1 or 2 selects the home, away or alternate path and its
                ' matching number color. Any other value leaves both fields unset by this code.
                ' The visitor branch below uses the same scheme.
                If HomeJersey = 0 Then
                    GameTeams(i).JerseyPath = TeamList.Item(GameTeams(i).TeamID).GetHomeJerseyPath()
                    GameTeams(i).NumberColor = TeamList.Item(GameTeams(i).TeamID).NumberColorHome
                ElseIf HomeJersey = 1 Then
                    GameTeams(i).JerseyPath = TeamList.Item(GameTeams(i).TeamID).GetAwayJerseyPath()
                    GameTeams(i).NumberColor = TeamList.Item(GameTeams(i).TeamID).NumberColorAway
                ElseIf HomeJersey = 2 Then
                    GameTeams(i).JerseyPath = TeamList.Item(GameTeams(i).TeamID).GetAlternateJerseyPath()
                    GameTeams(i).NumberColor = TeamList.Item(GameTeams(i).TeamID).NumberColorAlternate
                End If
            Else
                If VisitorJersey = 0 Then
                    GameTeams(i).JerseyPath = TeamList.Item(GameTeams(i).TeamID).GetHomeJerseyPath()
                    GameTeams(i).NumberColor = TeamList.Item(GameTeams(i).TeamID).NumberColorHome
                ElseIf VisitorJersey = 1 Then
                    GameTeams(i).JerseyPath = TeamList.Item(GameTeams(i).TeamID).GetAwayJerseyPath()
                    GameTeams(i).NumberColor = TeamList.Item(GameTeams(i).TeamID).NumberColorAway
                ElseIf VisitorJersey = 2 Then
                    GameTeams(i).JerseyPath = TeamList.Item(GameTeams(i).TeamID).GetAlternateJerseyPath()
                    GameTeams(i).NumberColor = TeamList.Item(GameTeams(i).TeamID).NumberColorAlternate
                End If
            End If
            GameTeams(i).LastDefense = 0
            GameTeams(i).LogoPath = TeamList.Item(GameTeams(i).TeamID).GetLogoPath()
            GameTeams(i).MascotName = TeamList.Item(GameTeams(i).TeamID).GetMascotName()
            GameTeams(i).NormalOff = TeamList.Item(GameTeams(i).TeamID).NormalOff
            ' Five starters plus the eligible bench count from above. The second pass below
            ' replaces this with the count of eligible players actually filled into GamePlayers.
            GameTeams(i).NumPlayers = iBench + 5
            GameTeams(i).OffFocus = TeamList.Item(GameTeams(i).TeamID).OffFocus
            GameTeams(i).OffPace = TeamList.Item(GameTeams(i).TeamID).OffPace
            GameTeams(i).PlayCalled = 0
            GameTeams(i).PlayerCalled(1) = 0
            GameTeams(i).PlayerCalled(2) = 0
            GameTeams(i).PointsInPaint = 0
            GameTeams(i).PressOpt = TeamList.Item(GameTeams(i).TeamID).PressOpt
            GameTeams(i).PrimeColor = TeamList.Item(GameTeams(i).TeamID).PrimeColor
            GameTeams(i).Rank = TeamList.Item(GameTeams(i).TeamID).Rank
            GameTeams(i).SchoolName = TeamList.Item(GameTeams(i).TeamID).GetSchoolName()
            GameTeams(i).SecondChancePoints = 0
            GameTeams(i).SecondColor = TeamList.Item(GameTeams(i).TeamID).SecondColor
            GameTeams(i).TeamAbbrev = TeamList.Item(GameTeams(i).TeamID).GetTeamAbbrev()
            GameTeams(i).TeamDefense = 0
            GameTeams(i).TeamOffense = 0
            GameTeams(i).TeamID = TeamList.Item(GameTeams(i).TeamID).TeamID
            GameTeams(i).TeamLosses = TeamList.Item(GameTeams(i).TeamID).TeamLosses
            GameTeams(i).TeamWins = TeamList.Item(GameTeams(i).TeamID).TeamWins
            GameTeams(i).TransOff = TeamList.Item(GameTeams(i).TeamID).TransOff
            ' Copies the team's 5 by 22 substitution matrix entry by entry, so the
            ' ineligible-player check can run on each entry as it arrives.
            For j = 1 To 5
                For k = 1 To 22
                    GameTeams(i).SubMatrix(j, k) = TeamList.Item(GameTeams(i).TeamID).GetSubMatrix(j, k)
                    ' A redshirt or a player with InjuryID 55 or more is not loaded below, so his
                    ' matrix slots are emptied for the bench passes of CheckForSubs to fill.
                    If GameTeams(i).SubMatrix(j, k) > 0 AndAlso (PlayerList.Item(GameTeams(i).SubMatrix(j, k)).Redshirt Or PlayerList.Item(GameTeams(i).SubMatrix(j, k)).InjuryID >= 55) Then
                        GameTeams(i).SubMatrix(j, k) = 0
                    End If
                Next k
            Next j
            GameTeams(i).IntFoul = 0
            GameTeams(i).ShootThrees = 0
            GameTeams(i).LastShot = 0
            GameTeams(i).TwoForOne = 0


            ' PlaybookUse is cleared for all ten slots. NumPlays ends as the highest index holding
            ' a positive play. Zero slots are skipped but not compacted, so with plays in slots 1,
            ' 2 and 4 NumPlays is 4 and PlayIDs(3) is not written here. If no slot is positive,
            ' this loop does not set NumPlays.
            For j = 1 To 10
                GameTeams(i).PlaybookUse(j) = 0

                If TeamList.Item(GameTeams(i).TeamID).GetPlaybook(j) > 0 Then
                    GameTeams(i).NumPlays = j
                    GameTeams(i).PlayIDs(j) = TeamList.Item(GameTeams(i).TeamID).GetPlaybook(j)
                End If
            Next j
        Next i

        GameCoaches(0).TeamID = HomeID
        GameCoaches(1).TeamID = VisitorID

        For i = 0 To 1
            ' Each side's game coach is the one at GetCoachID(1). Name, skills, temper and
            ' rebounding and defense settings are copied from that coach.
            With CoachList.Item(TeamList.Item(GameTeams(i).TeamID).GetCoachID(1))
                GameCoaches(i).CoachName = .GetFirstName & " " & .GetLastName
                GameCoaches(i).DefSkill = .GetDefSkill(1)
                GameCoaches(i).OffSkill = .GetOffSkill(1)
                GameCoaches(i).TeamID = .TeamID
                GameCoaches(i).CoachPhoto = .GetCoachPhoto()
                GameCoaches(i).Temper = CoachList.Item(TeamList.Item(GameTeams(i).TeamID).GetCoachID(1)).Temper
                GameCoaches(i).CrashDefReb = .CrashDefReb
                GameCoaches(i).CrashOffReb = .CrashOffReb
                GameCoaches(i).DefIntensity = .DefIntesity
            End With
        Next i

        'Check Condition
        For i = 1 To 6
            ' Six rolls are made against the scouting of the coach selected through
            ' GetAssignedCoach(2). Each roll is 1..100 and succeeds at or below Int(scouting *
            ' 0.9); scouting 80 gives a 72% chance. A success adds 1 and a failure subtracts 1, so
            ' six rolls move HomeBonus by an even amount between -6 and +6.
            iPercent = Int(Rnd() * 100) + 1
            If iPercent <= Int(CoachList.Item(TeamList.Item(GameTeams(0).TeamID).GetCoachID(TeamList.Item(GameTeams(0).TeamID).GetAssignedCoach(2))).GetScouting(1) * 0.9) Then
                HomeBonus = HomeBonus + 1
            Else
                HomeBonus = HomeBonus - 1
            End If
        Next
        ' The same six scouting rolls for the visitor, accumulated in AwayBonus.
        For i = 1 To 6
            iPercent = Int(Rnd() * 100) + 1
            If iPercent <= Int(CoachList.Item(TeamList.Item(GameTeams(1).TeamID).GetCoachID(TeamList.Item(GameTeams(1).TeamID).GetAssignedCoach(2))).GetScouting(1) * 0.9) Then
                AwayBonus = AwayBonus + 1
            Else
                AwayBonus = AwayBonus - 1
            End If
        Next
        ' Int rounds toward negative infinity. Starting from 0, a net of +6 gives 1, a net of 0,
        ' +2 or +4 gives 0, and any negative net gives -1. HomeBonus and AwayBonus are not reset
        ' in this method, so any value they held before the rolls carries into the result.
        GameTeams(0).GameBonus = Int(HomeBonus / 6)
        GameTeams(1).GameBonus = Int(AwayBonus / 6)
        ' A net above 1 adds net minus 1 to the scouting coach's ScoutPoints: a net of 4 adds 3
        ' and a net of 2 adds 1.
        If HomeBonus > 1 Then
            CoachList.Item(TeamList.Item(GameTeams(0).TeamID).GetCoachID(TeamList.Item(GameTeams(0).TeamID).GetAssignedCoach(2))).ScoutPoints = CoachList.Item(TeamList.Item(GameTeams(0).TeamID).GetCoachID(TeamList.Item(GameTeams(0).TeamID).GetAssignedCoach(2))).ScoutPoints + (HomeBonus - 1)
        End If
        If AwayBonus > 1 Then
            CoachList.Item(TeamList.Item(GameTeams(1).TeamID).GetCoachID(TeamList.Item(GameTeams(1).TeamID).GetAssignedCoach(2))).ScoutPoints = CoachList.Item(TeamList.Item(GameTeams(1).TeamID).GetCoachID(TeamList.Item(GameTeams(1).TeamID).GetAssignedCoach(2))).ScoutPoints + (AwayBonus - 1)
        End If
        ' The second pass walks all 15 depth slots, starters included, and packs eligible players
        ' into GamePlayers(i, 1..) using the same redshirt and InjuryID filter. A starter's
        ' GamePlayers index can therefore differ from his depth slot, which is why the court fill
        ' below searches by PlayerID.
        For i = 0 To 1
            iBench = 0
            For j = 1 To 15
                If TeamList.Item(GameTeams(i).TeamID).GetDepthChart(j) > 0 Then
                    temPlayerID = TeamList.Item(GameTeams(i).TeamID).GetDepthChart(j)
                    With PlayerList.Item(temPlayerID)
                        If .Redshirt = False And .InjuryID < 55 Then
                            iBench = iBench + 1

                            ' iBench is reused here as the running count of loaded players, and it
                            ' is also their GamePlayers index.
                            Call GamePlayers(i, iBench).Initialize()

                            GamePlayers(i, iBench).bBestOption = False
                            GamePlayers(i, iBench).Consistency = .Consistency
                            GamePlayers(i, iBench).DefendedBy = 0
                            GamePlayers(i, iBench).DepthPG = .DepthPG
                            GamePlayers(i, iBench).DepthSG = .DepthSG
                            GamePlayers(i, iBench).DepthSF = .DepthSF
                            GamePlayers(i, iBench).DepthPF = .DepthPF
                            GamePlayers(i, iBench).DepthC = .DepthC
                            GamePlayers(i, iBench).DisplayHeight = .GetDisplayHeight()
                            GamePlayers(i, iBench).Doubled = 0
                            GamePlayers(i, iBench).Durability = .Durability
                            GamePlayers(i, iBench).Ejected = False
                            GamePlayers(i, iBench).Experience = .Experience
                            GamePlayers(i, iBench).FirstName = .GetFirstName()
                            GamePlayers(i, iBench).Height = .Height
                            GamePlayers(i, iBench).IsOutOfGame = False
                            GamePlayers(i, iBench).JerseyNumber = .JerseyNum
                            GamePlayers(i, iBench).LastName = .GetLastName()
                            GamePlayers(i, iBench).Photo = .GetPhoto()
                            GamePlayers(i, iBench).PlayerID = .PlayerID
                            GamePlayers(i, iBench).PlayerName = GamePlayers(i, iBench).FirstName & " " & GamePlayers(i, iBench).LastName
                            GamePlayers(i, iBench).Position = .Position
                            GamePlayers(i, iBench).Rating_3PT = .GetFG3(1)
                            ' The 4 is added only to a positive rating, so a zero stays zero. A 70
                            ' becomes 74, and the consistency and injury scaling later start from
                            ' 74.
                            If GamePlayers(i, iBench).Rating_3PT > 0 Then
                                GamePlayers(i, iBench).Rating_3PT = GamePlayers(i, iBench).Rating_3PT + 4 'Correct Range
                            End If
                            GamePlayers(i, iBench).Rating_Athletic = .GetAthletic(1)
                            GamePlayers(i, iBench).Rating_Block = .GetBlock(1)
                            GamePlayers(i, iBench).Rating_Defender = .GetDefender(1)
                            ' GameBonus (-1, 0 or 1 when the bonus started from 0) is added to
                            ' discipline, IQ and each of the ten awareness entries. These are the
                            ' only ratings the scouting rolls affect.
                            GamePlayers(i, iBench).Rating_Discipline = .GetDiscipline(1) + GameTeams(i).GameBonus
                            GamePlayers(i, iBench).Rating_DrawFoul = .GetDrawFoul(1)
                            GamePlayers(i, iBench).Rating_DReb = .GetDReb(1)
                            GamePlayers(i, iBench).Rating_Endurance = .Endurance
                            GamePlayers(i, iBench).Rating_FGD = .GetFGD(1)
                            GamePlayers(i, iBench).Rating_FGI = .GetFGI(1)
                            GamePlayers(i, iBench).Rating_FGJ = .GetFGJ(1)
                            GamePlayers(i, iBench).Rating_FT = .GetFT(1)
                            ' Free-throw rating is capped at 99 before any later scaling.
                            If GamePlayers(i, iBench).Rating_FT >= 100 Then GamePlayers(i, iBench).Rating_FT = 99
                            GamePlayers(i, iBench).Rating_Handling = .GetHandling(1)
                            GamePlayers(i, iBench).Rating_IQ = .GetBballIQ(1) + GameTeams(i).GameBonus
                            GamePlayers(i, iBench).Rating_OReb = .GetOReb(1)
                            GamePlayers(i, iBench).Rating_Passing = .GetPassing(1)
                            GamePlayers(i, iBench).Rating_PrefDrive = .PrefDrive
                            GamePlayers(i, iBench).Rating_PrefDunk = .PrefDunk
                            GamePlayers(i, iBench).Rating_PrefJumper = .PrefJumper
                            GamePlayers(i, iBench).Rating_PrefPerim = .PrefPerim
                            ' About 15% of the perimeter preference is moved out of the jumper
                            ' preference. With PrefPerim 50, Int(57.5) = 57 gives Temp 7, so
                            ' PrefPerim becomes 57 and PrefJumper drops by 7.
                            If GamePlayers(i, iBench).Rating_PrefPerim > 0 Then
                                Temp = Int(GamePlayers(i, iBench).Rating_PrefPerim * 1.15) - GamePlayers(i, iBench).Rating_PrefPerim
                                GamePlayers(i, iBench).Rating_PrefPerim = GamePlayers(i, iBench).Rating_PrefPerim + Temp
                                GamePlayers(i, iBench).Rating_PrefJumper = GamePlayers(i, iBench).Rating_PrefJumper - Temp
                            End If
                            GamePlayers(i, iBench).Rating_PrefPost = .PrefPost
                            GamePlayers(i, iBench).Rating_Scoring = .GetScoring(1)
                            GamePlayers(i, iBench).Rating_Steal = .GetSteal(1)
                            For k = 1 To 10
                                GamePlayers(i, iBench).Rating_DefenseAware(k) = .GetDefenseAware(k) + GameTeams(i).GameBonus
                                GamePlayers(i, iBench).Rating_OffenseAware(k) = .GetOffenseAware(k) + GameTeams(i).GameBonus
                            Next k
                            ' Each loaded player starts at 100 energy and 100 max health. The
                            ' injury steps below can lower both.
                            GamePlayers(i, iBench).Rating_CurrentEnergy = 100
                            GamePlayers(i, iBench).Rating_MaxHealth = 100
                            GamePlayers(i, iBench).SubOut = .SubOut
                            GamePlayers(i, iBench).Weight = .Weight
                            GamePlayers(i, iBench).InjuryID = .InjuryID
                            GamePlayers(i, iBench).TimeInjured = .TimeInjured
                            GamePlayers(i, iBench).DayInjured = .DayInjured
                            GamePlayers(i, iBench).TotalInjury = .InjuryLength
                            GamePlayers(i, iBench).Today = League.GameDate
                            ' The stats slot gets its PlayerID at the packed index. The zeroing
                            ' below clears only counts, so this ID is kept.
                            GamePlayerStats(i, iBench).PlayerID = .PlayerID
                        End If
                    End With
                End If
                ' This block runs for every j from 1 to 15, whether or not a player was loaded. By
                ' the end of the loop all fifteen stat slots are zeroed, including those the
                ' packing moved players into.
                With GamePlayerStats(i, j)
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
            Next j
            ' NumPlayers now becomes the number of players actually loaded, replacing the iBench +
            ' 5 estimate from the first pass.
            GameTeams(i).NumPlayers = iBench
        Next i
        If Tournament = False Then 'Tournament Games use more "random" skill levels each time.  
            ' In non-tournament games only index 1, the visitor, is scaled. Shooting ratings use
            ' (95 + Int(Consistency / 20))%: Consistency 60 gives 98%, so FGD 70 becomes 68.
            ' Consistency 100 gives 100% in both steps and leaves ratings unchanged.
            For i = 1 To 1
                For j = 1 To GameTeams(i).NumPlayers
                    Temp = 95 + Int(GamePlayers(i, j).Consistency / 20)
                    'School Level
                    GamePlayers(i, j).Rating_FGD = Int(GamePlayers(i, j).Rating_FGD * (Temp / 100))
                    GamePlayers(i, j).Rating_FGI = Int(GamePlayers(i, j).Rating_FGI * (Temp / 100))
                    GamePlayers(i, j).Rating_FGJ = Int(GamePlayers(i, j).Rating_FGJ * (Temp / 100))
                    GamePlayers(i, j).Rating_FT = Int(GamePlayers(i, j).Rating_FT * (Temp / 100))
                    GamePlayers(i, j).Rating_3PT = Int(GamePlayers(i, j).Rating_3PT * (Temp / 100))
                    ' The other ratings use (90 + Int(Consistency / 10))%: Consistency 60 gives
                    ' 96%, so Scoring 80 becomes 76.
                    Temp = 90 + Int(GamePlayers(i, j).Consistency / 10)
                    'School Level
                    GamePlayers(i, j).Rating_Scoring = Int(GamePlayers(i, j).Rating_Scoring * (Temp / 100))
                    GamePlayers(i, j).Rating_Passing = Int(GamePlayers(i, j).Rating_Passing * (Temp / 100))
                    GamePlayers(i, j).Rating_Handling = Int(GamePlayers(i, j).Rating_Handling * (Temp / 100))
                    GamePlayers(i, j).Rating_OReb = Int(GamePlayers(i, j).Rating_OReb * (Temp / 100))
                    GamePlayers(i, j).Rating_DReb = Int(GamePlayers(i, j).Rating_DReb * (Temp / 100))
                    GamePlayers(i, j).Rating_Block = Int(GamePlayers(i, j).Rating_Block * (Temp / 100))
                    GamePlayers(i, j).Rating_Steal = Int(GamePlayers(i, j).Rating_Steal * (Temp / 100))
                    GamePlayers(i, j).Rating_Defender = Int(GamePlayers(i, j).Rating_Defender * (Temp / 100))
                    GamePlayers(i, j).Rating_Athletic = Int(GamePlayers(i, j).Rating_Athletic * (Temp / 100))
                Next
            Next
        End If
        ' An injured player's ratings are scaled by the injury's Eff values out of 100, with 1
        ' added to each result. Shooting Eff covers all five shooting ratings, and Endurance Eff
        ' covers athletic, endurance and max health.
        For i = 0 To 1
            For j = 1 To GameTeams(i).NumPlayers
                With GamePlayers(i, j)
                    If .InjuryID > 0 Then
                        ' From the halfway point of the injury on, the full Eff factor applies.
                        ' Eff 60 with rating 70 gives Int(42) + 1 = 43.
                        If (.TimeInjured / .TotalInjury) >= 0.5 Then
                            .Rating_FGD = Int(.Rating_FGD * (InjuryList.Item(GamePlayers(i, j).InjuryID).EffShooting / 100)) + 1
                            .Rating_FGI = Int(.Rating_FGI * (InjuryList.Item(GamePlayers(i, j).InjuryID).EffShooting / 100)) + 1
                            .Rating_FGJ = Int(.Rating_FGJ * (InjuryList.Item(GamePlayers(i, j).InjuryID).EffShooting / 100)) + 1
                            .Rating_FT = Int(.Rating_FT * (InjuryList.Item(GamePlayers(i, j).InjuryID).EffShooting / 100)) + 1
                            .Rating_3PT = Int(.Rating_3PT * (InjuryList.Item(GamePlayers(i, j).InjuryID).EffShooting / 100)) + 1
                            .Rating_Scoring = Int(.Rating_Scoring * (InjuryList.Item(GamePlayers(i, j).InjuryID).EffScoring / 100)) + 1
                            .Rating_Passing = Int(.Rating_Passing * (InjuryList.Item(GamePlayers(i, j).InjuryID).EffPassing / 100)) + 1
                            .Rating_Handling = Int(.Rating_Handling * (InjuryList.Item(GamePlayers(i, j).InjuryID).EffHandling / 100)) + 1
                            .Rating_OReb = Int(.Rating_OReb * (InjuryList.Item(GamePlayers(i, j).InjuryID).EffRebounding / 100)) + 1
                            .Rating_DReb = Int(.Rating_DReb * (InjuryList.Item(GamePlayers(i, j).InjuryID).EffRebounding / 100)) + 1
                            .Rating_Block = Int(.Rating_Block * (InjuryList.Item(GamePlayers(i, j).InjuryID).EffBlocking / 100)) + 1
                            .Rating_Steal = Int(.Rating_Steal * (InjuryList.Item(GamePlayers(i, j).InjuryID).EffStealing / 100)) + 1
                            .Rating_Defender = Int(.Rating_Defender * (InjuryList.Item(GamePlayers(i, j).InjuryID).EffDefense / 100)) + 1
                            .Rating_Athletic = Int(.Rating_Athletic * (InjuryList.Item(GamePlayers(i, j).InjuryID).EffEndurance / 100)) + 1
                            .Rating_Endurance = Int(.Rating_Endurance * (InjuryList.Item(GamePlayers(i, j).InjuryID).EffEndurance / 100)) + 1
                            .Rating_MaxHealth = Int(.Rating_MaxHealth * (InjuryList.Item(GamePlayers(i, j).InjuryID).EffEndurance / 100)) + 1
                        Else
                            ' Before halfway, the factor eases from 100 at TimeInjured 0 down to
                            ' Eff at the halfway point. With Eff 60, TotalInjury 10 and
                            ' TimeInjured 2: (5 - 2) / 5 = 0.6, and 60 + 40 * 0.6 = 84. A rating
                            ' of 70 becomes Int(58.8) + 1 = 59.
                            .Rating_FGD = Int(.Rating_FGD * ((InjuryList.Item(.InjuryID).EffShooting + ((100 - InjuryList.Item(.InjuryID).EffShooting) * (((.TotalInjury / 2) - .TimeInjured) / (.TotalInjury / 2)))) / 100)) + 1
                            .Rating_FGI = Int(.Rating_FGI * ((InjuryList.Item(.InjuryID).EffShooting + ((100 - InjuryList.Item(.InjuryID).EffShooting) * (((.TotalInjury / 2) - .TimeInjured) / (.TotalInjury / 2)))) / 100)) + 1
                            .Rating_FGJ = Int(.Rating_FGJ * ((InjuryList.Item(.InjuryID).EffShooting + ((100 - InjuryList.Item(.InjuryID).EffShooting) * (((.TotalInjury / 2) - .TimeInjured) / (.TotalInjury / 2)))) / 100)) + 1
                            .Rating_FT = Int(.Rating_FT * ((InjuryList.Item(.InjuryID).EffShooting + ((100 - InjuryList.Item(.InjuryID).EffShooting) * (((.TotalInjury / 2) - .TimeInjured) / (.TotalInjury / 2)))) / 100)) + 1
                            .Rating_3PT = Int(.Rating_3PT * ((InjuryList.Item(.InjuryID).EffShooting + ((100 - InjuryList.Item(.InjuryID).EffShooting) * (((.TotalInjury / 2) - .TimeInjured) / (.TotalInjury / 2)))) / 100)) + 1
                            .Rating_Scoring = Int(.Rating_Scoring * ((InjuryList.Item(.InjuryID).EffScoring + ((100 - InjuryList.Item(.InjuryID).EffScoring) * (((.TotalInjury / 2) - .TimeInjured) / (.TotalInjury / 2)))) / 100)) + 1
                            .Rating_Passing = Int(.Rating_Passing * ((InjuryList.Item(.InjuryID).EffPassing + ((100 - InjuryList.Item(.InjuryID).EffPassing) * (((.TotalInjury / 2) - .TimeInjured) / (.TotalInjury / 2)))) / 100)) + 1
                            .Rating_Handling = Int(.Rating_Handling * ((InjuryList.Item(.InjuryID).EffHandling + ((100 - InjuryList.Item(.InjuryID).EffHandling) * (((.TotalInjury / 2) - .TimeInjured) / (.TotalInjury / 2)))) / 100)) + 1
                            .Rating_OReb = Int(.Rating_OReb * ((InjuryList.Item(.InjuryID).EffRebounding + ((100 - InjuryList.Item(.InjuryID).EffRebounding) * (((.TotalInjury / 2) - .TimeInjured) / (.TotalInjury / 2)))) / 100)) + 1
                            .Rating_DReb = Int(.Rating_DReb * ((InjuryList.Item(.InjuryID).EffRebounding + ((100 - InjuryList.Item(.InjuryID).EffRebounding) * (((.TotalInjury / 2) - .TimeInjured) / (.TotalInjury / 2)))) / 100)) + 1
                            .Rating_Block = Int(.Rating_Block * ((InjuryList.Item(.InjuryID).EffBlocking + ((100 - InjuryList.Item(.InjuryID).EffBlocking) * (((.TotalInjury / 2) - .TimeInjured) / (.TotalInjury / 2)))) / 100)) + 1
                            .Rating_Steal = Int(.Rating_Steal * ((InjuryList.Item(.InjuryID).EffStealing + ((100 - InjuryList.Item(.InjuryID).EffStealing) * (((.TotalInjury / 2) - .TimeInjured) / (.TotalInjury / 2)))) / 100)) + 1
                            .Rating_Defender = Int(.Rating_Defender * ((InjuryList.Item(.InjuryID).EffDefense + ((100 - InjuryList.Item(.InjuryID).EffDefense) * (((.TotalInjury / 2) - .TimeInjured) / (.TotalInjury / 2)))) / 100)) + 1
                            .Rating_Athletic = Int(.Rating_Athletic * ((InjuryList.Item(.InjuryID).EffEndurance + ((100 - InjuryList.Item(.InjuryID).EffEndurance) * (((.TotalInjury / 2) - .TimeInjured) / (.TotalInjury / 2)))) / 100)) + 1
                            .Rating_Endurance = Int(.Rating_Endurance * ((InjuryList.Item(.InjuryID).EffEndurance + ((100 - InjuryList.Item(.InjuryID).EffEndurance) * (((.TotalInjury / 2) - .TimeInjured) / (.TotalInjury / 2)))) / 100)) + 1
                            .Rating_MaxHealth = Int(.Rating_MaxHealth * ((InjuryList.Item(.InjuryID).EffEndurance + ((100 - InjuryList.Item(.InjuryID).EffEndurance) * (((.TotalInjury / 2) - .TimeInjured) / (.TotalInjury / 2)))) / 100)) + 1
                        End If
                    End If
                    ' Uninjured players keep the energy of 100 set at load.
                    If .InjuryID = 0 Then
                    ElseIf .InjuryID < 55 Then
                        ' Below InjuryID 55, a player whose max health is within 5 of his SubOut
                        ' value loses half his max health on a side whose control flag is 0. For
                        ' example, MaxHealth 40 with SubOut 40 passes 40 <= 45 and drops to 20.
                        ' Energy then starts at whatever max health remains.
                        If .Rating_MaxHealth <= (.SubOut + 5) Then
                            If (i = 0 And HomeControl = 0) Or (i = 1 And VisitorControl = 0) Then
                                .Rating_MaxHealth = Int(.Rating_MaxHealth * 0.5)
                                .Rating_CurrentEnergy = .Rating_MaxHealth
                            Else
                                .Rating_CurrentEnergy = .Rating_MaxHealth
                            End If
                        Else
                            .Rating_CurrentEnergy = .Rating_MaxHealth
                        End If
                    ' At 55 or above the player has no energy or health and is marked out of the
                    ' game.
                    ElseIf .InjuryID >= 55 Then
                        .Rating_CurrentEnergy = 0
                        .Rating_MaxHealth = 0
                        .IsOutOfGame = True
                    End If
                End With
            Next j
        Next i
        ' Holds the sums of the five starters' defender and scoring ratings, which are averaged
        ' into TeamDefense and TeamOffense.
        Dim TotalDefense As Int16
        Dim TotalOffense As Int16

        TotalDefense = 0
        TotalOffense = 0
        'Set Defense
        For i = 1 To 5
            ' The slot's number is its matchup even when its depth-chart starter is not on the
            ' game roster; the player CheckForSubs then puts in the slot takes it over.
            OnCourt(0, i).DefendedBy = i
            ' Finds the loaded player whose PlayerID equals depth slot i and copies him and his
            ' stats into court slot i. DefendedBy is set again after the copy because the loaded
            ' player carries DefendedBy 0.
            For j = 1 To GameTeams(0).NumPlayers
                If GamePlayers(0, j).PlayerID = TeamList.Item(HomeID).GetDepthChart(i) Then
                    OnCourt(0, i) = GamePlayers(0, j)
                    OnCourt(0, i).DefendedBy = i
                    OnCourtStats(0, i) = GamePlayerStats(0, j)
                    TotalDefense = TotalDefense + OnCourt(0, i).Rating_Defender
                    TotalOffense = TotalOffense + OnCourt(0, i).Rating_Scoring
                    ' Setting j to NumPlayers makes Next step past the limit, ending the search
                    ' once a match is found.
                    j = GameTeams(0).NumPlayers
                End If
            Next j
        Next i
        ' The sum is divided by 5 even when fewer starters were found. Four starters with a
        ' defender total of 280 give 56.
        GameTeams(0).TeamDefense = Int(TotalDefense / 5)
        GameTeams(0).TeamOffense = Int(TotalOffense / 5)
        TotalDefense = 0
        TotalOffense = 0
        ' The same court fill and averaging for the visitor, matched against VisitorID's depth
        ' chart.
        For i = 1 To 5
            OnCourt(1, i).DefendedBy = i
            For j = 1 To GameTeams(1).NumPlayers
                If GamePlayers(1, j).PlayerID = TeamList.Item(VisitorID).GetDepthChart(i) Then
                    OnCourt(1, i) = GamePlayers(1, j)
                    OnCourt(1, i).DefendedBy = i
                    OnCourtStats(1, i) = GamePlayerStats(1, j)
                    TotalDefense = TotalDefense + OnCourt(1, i).Rating_Defender
                    TotalOffense = TotalOffense + OnCourt(1, i).Rating_Scoring
                    j = GameTeams(1).NumPlayers
                End If
            Next
        Next i
        GameTeams(1).TeamDefense = Int(TotalDefense / 5)
        GameTeams(1).TeamOffense = Int(TotalOffense / 5)

        'Write Opening Dialogue
        CheckForSubs()
        'Setup Plays
        Setup_Plays()
        '----------------------
        If Tournament Then
            ' Tournament numbers 1 to 8, 91, 92 and 10 have their own welcome lines. Because 91
            ' and 92 are tested first, any other value under 100 names conference TournamentNumber
            ' minus 10, so 15 uses ConferenceList item 5. Values of 100 or more, and
            ' non-tournament games, welcome to the home arena.
            If TournamentNumber = 1 Then
                GameLog.WriteLine("Welcome to the Coaches Classic Tournament")
            ElseIf TournamentNumber = 2 Then
                GameLog.WriteLine("Welcome to the Preseason " & League.GetSecondTourn & " Tournament")
            ElseIf TournamentNumber = 3 Then
                GameLog.WriteLine("Welcome to the Hawaiian Shootout Tournament")
            ElseIf TournamentNumber = 4 Then
                GameLog.WriteLine("Welcome to the Heartland Midwest Invitational Tournament")
            ElseIf TournamentNumber = 5 Then
                GameLog.WriteLine("Welcome to the Alaskan Classic Tournament")
            ElseIf TournamentNumber = 6 Then
                GameLog.WriteLine("Welcome to the Sunshine Shootout Tournament")
            ElseIf TournamentNumber = 7 Then
                GameLog.WriteLine("Welcome to the Las Vegas Winter Jam Tournament")
            ElseIf TournamentNumber = 8 Then
                GameLog.WriteLine("Welcome to the JAG Holiday Invitational Tournament")
            ElseIf TournamentNumber = 91 Then
                GameLog.WriteLine("Welcome to the " & League.GetSecondTourn & " Tournament")
            ElseIf TournamentNumber = 92 Then
                GameLog.WriteLine("Welcome to the " & League.GetThirdTourn & " Tournament")
            ElseIf TournamentNumber = 10 Then
                GameLog.WriteLine("Welcome to the " & League.GetMainTourn & " Tournament")
            ElseIf TournamentNumber < 100 Then
                GameLog.WriteLine("Welcome to the " & ConferenceList.Item(TournamentNumber - 10).GetConfName & " Tournament")
            Else

                GameLog.WriteLine("Welcome to " & TeamList.Item(HomeID).GetArena)
            End If
        Else
            GameLog.WriteLine("Welcome to " & TeamList.Item(HomeID).GetArena)
        End If

        ' The vbCrLf breaks split the matchup over several lines of the log, with the visitor
        ' named first.
        GameLog.WriteLine("Tonights game features " & vbCrLf & TeamList.Item(VisitorID).GetSchoolName & vbCrLf & " against " & vbCrLf & TeamList.Item(HomeID).GetSchoolName)
        GameLog.WriteLine("It's time for the opening tip")
        ' Called last, after CheckForSubs has set the lineups and Setup_Plays the jump-ball state,
        ' so the first possession sees a fully prepared game.
        Call RunPossession()
    End Sub

    ''' <summary>
    ''' Sets the play state for the opening tip: no set, scheme, decision or pass yet, stage 1,
    ''' and no play or player called by either bench, so the first StartPossession draws fresh.
    ''' </summary>
    Private Sub Setup_Plays()
        Dim i As Int16

        ' This method resets only play state. Lineups, GameStatus and the log are left as
        ' Initialize set them.
        CurrentPlay.DefenseSet = 0
        CurrentPlay.DefensePressure = 0
        CurrentPlay.OffensePace = 0
        CurrentPlay.OffenseSet = 0
        CurrentPlay.SpecificPlay = False
        CurrentPlay.MatchedPlay = False
        CurrentPlay.PlayStage = 1
        CurrentPlay.PlayVersion = 0
        CurrentPlay.PressStage = 0
        CurrentPlay.PlayerDecision = ""
        CurrentPlay.DesiredLocation = ""
        CurrentPlay.PlayResult = ""
        CurrentPlay.PassTarget = 0
        CurrentPlay.IsShootingFoul = False
        CurrentPlay.FoulShotsLeft = 0
        CurrentPlay.PassesNeeded = 0
        CurrentPlay.NewPlayStarted = True
        CurrentPlay.PassedOffDrive = False
        CurrentPlay.PassedOffDouble = False
        CurrentPlay.MadeRightPass = False
        CurrentPlay.SecondChance = False
        ' The JumpBall flag pairs with the dead-ball, start-of-game status that Initialize sets.
        CurrentPlay.PlayFlag = "JumpBall"

        ' This repeats the PlayCalled and PlayerCalled reset from Initialize's team loop, so
        ' calling Setup_Plays on its own also clears them.
        For i = 0 To 1
            GameTeams(i).PlayCalled = 0
            GameTeams(i).PlayerCalled(1) = 0
            GameTeams(i).PlayerCalled(2) = 0
        Next i
    End Sub
#End Region

End Class
