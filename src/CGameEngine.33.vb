' Declares the per-game structures the engine keeps for players, teams, referees, box-score lines,
' the play in progress, coaches and the game situation, and adds lookups over that state.
' Structures with array fields need Initialize called on each new value before those arrays are
' indexed, because a structure's array fields start as Nothing. GetLeftCord and GetTopCord map a
' half, a team, a possession value and a spot number from 1 to 16 to a left and a top coordinate
' taken from fixed tables. Between halves they swap which team uses which table. IsInFoulTrouble,
' IsPlayerTired and CanPlayPosition find a player by PlayerID among roster slots 1 to
' Teams(team).NumPlayers of TeamRosters. They then read that slot's energy, foul count or position
' flags, and take fouls from BoxScores at the same slot.
Partial Public Class CGameEngine
    ''' <summary>
    ''' One player's ratings and in-game condition. Assigning one GamePlayer to another copies the
    ''' references to the two awareness arrays, not the array contents, so both copies then share
    ''' the same arrays.
    ''' </summary>
    Private Structure GamePlayer
        ''' <summary>
        ''' IsInFoulTrouble, IsPlayerTired and CanPlayPosition match this against their intPlayer
        ''' argument to find the player's roster slot. When no slot matches, each of them returns
        ''' False.
        ''' </summary>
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
        ''' Unlike the other ratings this is a Double, so fractional energy survives and counts in
        ''' the comparison IsPlayerTired makes against SubOut.
        ''' </summary>
        Dim Rating_CurrentEnergy As Double
        Dim Rating_MaxHealth As Short
        ''' <summary>
        ''' Both awareness arrays are Nothing until Initialize runs, so reading an element before
        ''' then raises NullReferenceException.
        ''' </summary>
        Dim Rating_OffenseAware() As Short
        Dim Rating_DefenseAware() As Short
        ''' <summary>
        ''' Energy threshold for IsPlayerTired: the player counts as tired once Rating_CurrentEnergy
        ''' is at or below this value. With a SubOut of 0, energy must reach 0 or less.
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
        ''' Secondary-position flags, which CanPlayPosition checks in addition to Position.
        ''' </summary>
        Dim DepthPG As Boolean
        Dim DepthSG As Boolean
        Dim DepthSF As Boolean
        Dim DepthPF As Boolean
        Dim DepthC As Boolean
        Dim Photo As String
        Dim DefendedBy As Short
        Dim Doubled As Short '0- standard 1- On Ball Only 2 All in Pick
        ''' <summary>
        ''' Must run on each new GamePlayer before either awareness array is used. Calling it again
        ''' replaces both arrays with fresh zero-filled ones and drops the earlier values.
        ''' </summary>
        Public Sub Initialize()
            ' Upper bound 10 gives each array 11 elements, indexes 0 to 10, and index 11 raises
            ' IndexOutOfRangeException.
            ReDim Rating_OffenseAware(10)
            ReDim Rating_DefenseAware(10)
        End Sub
    End Structure
    ''' <summary>
    ''' Team settings, depth chart and per-game team totals. As with GamePlayer, every array field
    ''' is Nothing until Initialize runs, and copying a GameTeam shares those arrays between the
    ''' copies.
    ''' </summary>
    Private Structure GameTeam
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
        ''' Upper bound of the roster loops in IsInFoulTrouble, IsPlayerTired and CanPlayPosition,
        ''' which scan slots 1 to NumPlayers. Those loops never read slot 0, and with NumPlayers at
        ''' 0 they run no times, so each function returns False.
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
        Dim TeamDefense As Short
        Dim TeamOffense As Short
        Dim PointsInPaint As Short
        Dim SecondChancePoints As Short
        Dim FastBreakPoints As Short
        Dim BiggestLead As Short
        ''' <summary>
        ''' Must run before any array field of a new GameTeam is indexed. A second call discards
        ''' every array together with its contents, SubMatrix included.
        ''' </summary>
        Public Sub Initialize()
            ' PlayerCalled gets three entries (0 to 2) and MotivatesUsed gets four (0 to 3). The
            ' other one-dimensional arrays get eleven each (0 to 10).
            ReDim PlayerCalled(2)
            ReDim PlayIDs(10)
            ReDim PlaybookUse(10)
            ReDim MotivatesUsed(3)
            ReDim Depth_Bench(10)
            ReDim OffensiveSets(10)
            ReDim DefensiveSets(10)
            ' Bounds (5, 22) give 6 rows by 23 columns once index 0 is counted in each dimension.
            ReDim SubMatrix(5, 22)
        End Sub
    End Structure
    ''' <summary>
    ''' Referee figures for the game, all of them scalar fields, so a GameReferee needs no
    ''' initialization and each copy is independent.
    ''' </summary>
    Private Structure GameReferee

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
    ''' One player's box-score line. IsInFoulTrouble reads Fouls from BoxScores at the same team and
    ''' slot index where it found the player in TeamRosters, so both tables must list a team's
    ''' players in the same slot order.
    ''' </summary>
    Private Structure GamePlayerStats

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
    ''' <summary>
    ''' State of the play in progress. It holds only scalar and string fields, so unlike the
    ''' structures above it needs no Initialize call before use.
    ''' </summary>
    Private Structure PlayState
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
        Dim FoulShotsLeft As Short
        Dim PassesNeeded As Short
        Dim PlayFlag As String
        Dim NewPlayStarted As Boolean
        Dim PassedOffDrive As Boolean
        Dim PassedOffDouble As Boolean
        Dim MadeRightPass As Boolean
        Dim SecondChance As Boolean
    End Structure
    ''' <summary>
    ''' Coaching tendencies for one team. The fields are plain scalars declared Public, which gives
    ''' a structure member the same access that Dim gives.
    ''' </summary>
    Private Structure GameCoach
        Public TeamID As Short
        Public CoachName As String
        Public OffSkill As Short
        Public DefSkill As Short
        Public Temper As Short
        Public CoachPhoto As String
        Public DefIntensity As Short
        Public CrashDefReb As Short
        Public CrashOffReb As Short

    End Structure
    ''' <summary>
    ''' Clock, score, fouls, timeouts, possession and ball placement for the game. Its five array
    ''' fields stay Nothing until Initialize is called.
    ''' </summary>
    Private Structure GameSituation
        Public Half As Short
        Public Minutes As Short
        Public Seconds As Short
        Public HSeconds As Short
        Public ShotClock As Short
        Public SecondsOff As Short
        Public ScoreHome As Short
        Public ScoreAway As Short
        Public TeamFoulsHome As Short
        Public TeamFoulsAway As Short
        Public HomeFullTimeOuts As Short
        Public Home30sTimeOuts As Short
        Public AwayFullTimeOuts As Short
        Public Away30sTimeOuts As Short
        Public MediaTimeOut As Boolean
        Public PossessionArrow As Short
        Public BonusHome As Boolean
        Public BonusAway As Boolean
        Public Momentum As Short
        Public HomeScore() As Short
        Public VisitorScore() As Short
        Public Possession As Short
        Public Defenders As Short
        Public BallPosition As Short
        Public PlayerWithBall As Short
        Public PotentialAssistBy As Short
        Public BasketScored As Boolean
        Public IsEndOfGame As Boolean
        Public IsStartOfGame As Boolean
        Public IsInbounds As Boolean
        Public IsDeadball As Boolean
        Public IsTimeout As Boolean
        Public IsNewPossession As Boolean
        Public FoulOnPlay As Boolean
        Public EndGameCalled As Boolean
        Public TimeOffClock As Short
        Public OffenseLocation() As Short
        Public DefenseLocation() As Short
        Public DefenseLocation2() As Short
        Public HomeTech As Boolean
        Public VisitorTech As Boolean
        Public FastSim As Boolean
        Public LeadChanges As Short
        Public Ties As Short
        ''' <summary>
        ''' HomeScore and VisitorScore get upper bound 15 (16 entries, 0 to 15). The three location
        ''' arrays get upper bound 16 (17 entries), which is enough to index them by the spot
        ''' numbers 1 to 16 that GetLeftCord and GetTopCord accept.
        ''' </summary>
        Public Sub Initialize()
            ReDim HomeScore(15)
            ReDim VisitorScore(15)
            ReDim OffenseLocation(16)
            ReDim DefenseLocation(16)
            ReDim DefenseLocation2(16)

        End Sub
    End Structure
#Region "Player Stuff"
    ''' <summary>
    ''' Returns the left coordinate of a spot from one of four fixed 16-entry tables, chosen by
    ''' half, team and possession. With no declared return type the function returns Object holding
    ''' an Integer. All four parameters are ByRef but none is assigned, so the caller's variables
    ''' are left unchanged.
    ''' </summary>
    Public Function GetLeftCord(ByRef Half As Short, ByRef spot As Short, ByRef Team As Short, ByRef Possession As Short)

        ' Any spot outside 1 to 16 falls through every branch and returns this 0.
        GetLeftCord = 0

        ' Only a Half of exactly 1 uses the first-half branches. Every other value, including 0 or
        ' anything above 2, takes the second-half branch.
        If Half = 1 Then
            ' In the first half only Team 0 is tested explicitly, and any other Team value is
            ' handled as the home team further down.
            If Team = 0 Then 'away

                ' Team 0 with Possession 0 uses the table that starts with 630 at spot 1. In the
                ' second half the same table goes to Team 1 with Possession 1. For example, Half
                ' 1, Team 0, Possession 0, spot 4 returns 860.
                If Possession = 0 Then 'offense if away team has the ball
                    If spot = 1 Then
                        ' These values run from 630 to 898, the same band as the home-defense
                        ' table below (660 to 910), so offense and defense for one possession draw
                        ' from the same band.
                        GetLeftCord = 630
                    ElseIf spot = 2 Then
                        GetLeftCord = 672
                    ElseIf spot = 3 Then
                        GetLeftCord = 669
                    ElseIf spot = 4 Then
                        GetLeftCord = 860
                    ElseIf spot = 5 Then
                        GetLeftCord = 844
                    ElseIf spot = 6 Then
                        GetLeftCord = 786
                    ElseIf spot = 7 Then
                        GetLeftCord = 776
                    ElseIf spot = 8 Then
                        GetLeftCord = 898
                    ElseIf spot = 9 Then
                        GetLeftCord = 892
                    ElseIf spot = 10 Then
                        GetLeftCord = 750
                    ElseIf spot = 11 Then
                        GetLeftCord = 754
                    ElseIf spot = 12 Then
                        GetLeftCord = 864
                    ElseIf spot = 13 Then
                        GetLeftCord = 860
                    ElseIf spot = 14 Then
                        GetLeftCord = 736
                    ElseIf spot = 15 Then
                        GetLeftCord = 813
                    ElseIf spot = 16 Then
                        GetLeftCord = 884
                    End If

                Else 'Defending out half 1
                    ' Reached for Team 0 with any Possession other than 0, not only 1. This table
                    ' (339 at spot 1, values 89 to 339) returns in the second half for Team 1 with
                    ' any Possession other than 1.
                    If spot = 1 Then
                        GetLeftCord = 339
                    ElseIf spot = 2 Then
                        GetLeftCord = 293
                    ElseIf spot = 3 Then
                        GetLeftCord = 301
                    ElseIf spot = 4 Then
                        GetLeftCord = 133
                    ElseIf spot = 5 Then
                        GetLeftCord = 163
                    ElseIf spot = 6 Then
                        GetLeftCord = 183
                    ElseIf spot = 7 Then
                        GetLeftCord = 197
                    ElseIf spot = 8 Then
                        GetLeftCord = 97
                    ElseIf spot = 9 Then
                        GetLeftCord = 107
                    ElseIf spot = 10 Then
                        GetLeftCord = 221
                    ElseIf spot = 11 Then
                        GetLeftCord = 217
                    ElseIf spot = 12 Then
                        GetLeftCord = 115
                    ElseIf spot = 13 Then
                        GetLeftCord = 115
                    ElseIf spot = 14 Then
                        GetLeftCord = 233
                    ElseIf spot = 15 Then
                        GetLeftCord = 157
                    ElseIf spot = 16 Then
                        GetLeftCord = 89
                    End If

                End If

            ElseIf Possession = 1 Then 'offense if home team has the ball
                ' Reached in the first half for any Team other than 0 with Possession 1. The same
                ' values return in the second half for any Team other than 1 with Possession 0, so
                ' spot 1 gives 369 in both cases.
                If spot = 1 Then
                    GetLeftCord = 369
                ElseIf spot = 2 Then
                    GetLeftCord = 327
                ElseIf spot = 3 Then
                    GetLeftCord = 330
                ElseIf spot = 4 Then
                    GetLeftCord = 139
                ElseIf spot = 5 Then
                    GetLeftCord = 155
                ElseIf spot = 6 Then
                    GetLeftCord = 213
                ElseIf spot = 7 Then
                    GetLeftCord = 223
                ElseIf spot = 8 Then
                    GetLeftCord = 101
                ElseIf spot = 9 Then
                    GetLeftCord = 107
                ElseIf spot = 10 Then
                    GetLeftCord = 249
                ElseIf spot = 11 Then
                    GetLeftCord = 245
                ElseIf spot = 12 Then
                    GetLeftCord = 135
                ElseIf spot = 13 Then
                    GetLeftCord = 139
                ElseIf spot = 14 Then
                    GetLeftCord = 263
                ElseIf spot = 15 Then
                    GetLeftCord = 186
                ElseIf spot = 16 Then
                    GetLeftCord = 115
                End If

            Else 'Defending our half
                ' Any Team other than 0 with a Possession other than 1 lands here. The values (660
                ' at spot 1) match the second-half table for a Team other than 1 with a Possession
                ' other than 0.
                If spot = 1 Then
                    GetLeftCord = 660
                ElseIf spot = 2 Then
                    GetLeftCord = 706
                ElseIf spot = 3 Then
                    GetLeftCord = 698
                ElseIf spot = 4 Then
                    GetLeftCord = 866
                ElseIf spot = 5 Then
                    GetLeftCord = 836
                ElseIf spot = 6 Then
                    GetLeftCord = 816
                ElseIf spot = 7 Then
                    GetLeftCord = 802
                ElseIf spot = 8 Then
                    GetLeftCord = 902
                ElseIf spot = 9 Then
                    GetLeftCord = 892
                ElseIf spot = 10 Then
                    GetLeftCord = 778
                ElseIf spot = 11 Then
                    GetLeftCord = 782
                ElseIf spot = 12 Then
                    GetLeftCord = 884
                ElseIf spot = 13 Then
                    GetLeftCord = 884
                ElseIf spot = 14 Then
                    GetLeftCord = 766
                ElseIf spot = 15 Then
                    GetLeftCord = 842
                ElseIf spot = 16 Then
                    GetLeftCord = 910
                End If

            End If

        Else 'It is half 2
            ' In the second half the explicit test flips to Team 1, so any Team value other than
            ' 1, not only 0, takes the away branch below.
            If Team = 1 Then  'Home Team

                ' Home offense in the second half returns the first-half away-offense values. For
                ' example, spot 4 gives 860 here, just as it does for Half 1, Team 0, Possession
                ' 0.
                If Possession = 1 Then   'Home Team is on Offense in half 2

                    If spot = 1 Then
                        GetLeftCord = 630
                    ElseIf spot = 2 Then
                        GetLeftCord = 672
                    ElseIf spot = 3 Then
                        GetLeftCord = 669
                    ElseIf spot = 4 Then
                        GetLeftCord = 860
                    ElseIf spot = 5 Then
                        GetLeftCord = 844
                    ElseIf spot = 6 Then
                        GetLeftCord = 786
                    ElseIf spot = 7 Then
                        GetLeftCord = 776
                    ElseIf spot = 8 Then
                        GetLeftCord = 898
                    ElseIf spot = 9 Then
                        GetLeftCord = 892
                    ElseIf spot = 10 Then
                        GetLeftCord = 750
                    ElseIf spot = 11 Then
                        GetLeftCord = 754
                    ElseIf spot = 12 Then
                        GetLeftCord = 864
                    ElseIf spot = 13 Then
                        GetLeftCord = 860
                    ElseIf spot = 14 Then
                        GetLeftCord = 736
                    ElseIf spot = 15 Then
                        GetLeftCord = 813
                    ElseIf spot = 16 Then
                        GetLeftCord = 884
                    End If

                Else 'Home Team is on defense in half 2
                    ' Any Possession other than 1 reaches this copy of the first-half away-defense
                    ' table, which gives 339 at spot 1.
                    If spot = 1 Then
                        GetLeftCord = 339
                    ElseIf spot = 2 Then
                        GetLeftCord = 293
                    ElseIf spot = 3 Then
                        GetLeftCord = 301
                    ElseIf spot = 4 Then
                        GetLeftCord = 133
                    ElseIf spot = 5 Then
                        GetLeftCord = 163
                    ElseIf spot = 6 Then
                        GetLeftCord = 183
                    ElseIf spot = 7 Then
                        GetLeftCord = 197
                    ElseIf spot = 8 Then
                        GetLeftCord = 97
                    ElseIf spot = 9 Then
                        GetLeftCord = 107
                    ElseIf spot = 10 Then
                        GetLeftCord = 221
                    ElseIf spot = 11 Then
                        GetLeftCord = 217
                    ElseIf spot = 12 Then
                        GetLeftCord = 115
                    ElseIf spot = 13 Then
                        GetLeftCord = 115
                    ElseIf spot = 14 Then
                        GetLeftCord = 233
                    ElseIf spot = 15 Then
                        GetLeftCord = 157
                    ElseIf spot = 16 Then
                        GetLeftCord = 89
                    End If
                End If
            Else 'Away Team
                ' Here only Possession 0 counts as away offense. It reuses the first-half
                ' home-offense table, so spot 1 gives 369.
                If Possession = 0 Then 'Away Team is on Offense in half 2

                    If spot = 1 Then
                        GetLeftCord = 369
                    ElseIf spot = 2 Then
                        GetLeftCord = 327
                    ElseIf spot = 3 Then
                        GetLeftCord = 330
                    ElseIf spot = 4 Then
                        GetLeftCord = 139
                    ElseIf spot = 5 Then
                        GetLeftCord = 155
                    ElseIf spot = 6 Then
                        GetLeftCord = 213
                    ElseIf spot = 7 Then
                        GetLeftCord = 223
                    ElseIf spot = 8 Then
                        GetLeftCord = 101
                    ElseIf spot = 9 Then
                        GetLeftCord = 107
                    ElseIf spot = 10 Then
                        GetLeftCord = 249
                    ElseIf spot = 11 Then
                        GetLeftCord = 245
                    ElseIf spot = 12 Then
                        GetLeftCord = 135
                    ElseIf spot = 13 Then
                        GetLeftCord = 139
                    ElseIf spot = 14 Then
                        GetLeftCord = 263
                    ElseIf spot = 15 Then
                        GetLeftCord = 186
                    ElseIf spot = 16 Then
                        GetLeftCord = 115
                    End If

                Else 'Away Team is on defense in half 2
                    ' Any Possession other than 0 uses the first-half home-defense values, for
                    ' example 910 at spot 16.
                    If spot = 1 Then
                        GetLeftCord = 660
                    ElseIf spot = 2 Then
                        GetLeftCord = 706
                    ElseIf spot = 3 Then
                        GetLeftCord = 698
                    ElseIf spot = 4 Then
                        GetLeftCord = 866
                    ElseIf spot = 5 Then
                        GetLeftCord = 836
                    ElseIf spot = 6 Then
                        GetLeftCord = 816
                    ElseIf spot = 7 Then
                        GetLeftCord = 802
                    ElseIf spot = 8 Then
                        GetLeftCord = 902
                    ElseIf spot = 9 Then
                        GetLeftCord = 892
                    ElseIf spot = 10 Then
                        GetLeftCord = 778
                    ElseIf spot = 11 Then
                        GetLeftCord = 782
                    ElseIf spot = 12 Then
                        GetLeftCord = 884
                    ElseIf spot = 13 Then
                        GetLeftCord = 884
                    ElseIf spot = 14 Then
                        GetLeftCord = 766
                    ElseIf spot = 15 Then
                        GetLeftCord = 842
                    ElseIf spot = 16 Then
                        GetLeftCord = 910
                    End If

                End If

            End If


        End If


    End Function
    ''' <summary>
    ''' Top-coordinate counterpart of GetLeftCord, with the same branch structure, the same 0
    ''' default and the same ByRef parameters left unchanged. With matching arguments the two
    ''' functions together give both coordinates of a spot. For example, Half 1, Team 0, Possession
    ''' 0, spot 4 gives left 860 and top 536.
    ''' </summary>
    Public Function GetTopCord(ByRef Half As Short, ByRef spot As Short, ByRef Team As Short, ByRef Possession As Short)

        ' Returned unchanged for a spot outside 1 to 16.
        GetTopCord = 0

        ' As in GetLeftCord, every Half other than 1 is treated as the second half.
        If Half = 1 Then
            If Team = 0 Then 'away

                ' Between the two offense tables, spots 2 and 3 (476 and 128 here, 128 and 476 for
                ' home offense) swap which one is larger. Spots 4 and 5 and spots 6 and 7 swap the
                ' same way, while spot 1 stays between 292 and 312 in every table.
                If Possession = 0 Then 'offense if away team has the ball
                    If spot = 1 Then
                        GetTopCord = 292
                    ElseIf spot = 2 Then
                        GetTopCord = 476
                    ElseIf spot = 3 Then
                        GetTopCord = 128
                    ElseIf spot = 4 Then
                        GetTopCord = 536
                    ElseIf spot = 5 Then
                        GetTopCord = 62
                    ElseIf spot = 6 Then
                        GetTopCord = 452
                    ElseIf spot = 7 Then
                        GetTopCord = 140
                    ElseIf spot = 8 Then
                        GetTopCord = 454
                    ElseIf spot = 9 Then
                        GetTopCord = 134
                    ElseIf spot = 10 Then
                        GetTopCord = 372
                    ElseIf spot = 11 Then
                        GetTopCord = 216
                    ElseIf spot = 12 Then
                        GetTopCord = 390
                    ElseIf spot = 13 Then
                        GetTopCord = 200
                    ElseIf spot = 14 Then
                        ' Spots 14 and 16 give 302 in all four tables, and spot 15 stays between
                        ' 298 and 306.
                        GetTopCord = 302
                    ElseIf spot = 15 Then
                        GetTopCord = 300
                    ElseIf spot = 16 Then
                        GetTopCord = 302
                    End If

                Else 'home is offense, away is defense
                    ' Any Possession other than 0 for Team 0 reaches this table. Its values return
                    ' in the second half for Team 1 with a Possession other than 1.
                    If spot = 1 Then
                        GetTopCord = 304
                    ElseIf spot = 2 Then
                        GetTopCord = 148
                    ElseIf spot = 3 Then
                        GetTopCord = 454
                    ElseIf spot = 4 Then
                        GetTopCord = 106
                    ElseIf spot = 5 Then
                        GetTopCord = 504
                    ElseIf spot = 6 Then
                        GetTopCord = 170
                    ElseIf spot = 7 Then
                        GetTopCord = 442
                    ElseIf spot = 8 Then
                        GetTopCord = 190
                    ElseIf spot = 9 Then
                        GetTopCord = 434
                    ElseIf spot = 10 Then
                        GetTopCord = 238
                    ElseIf spot = 11 Then
                        GetTopCord = 378
                    ElseIf spot = 12 Then
                        GetTopCord = 236
                    ElseIf spot = 13 Then
                        GetTopCord = 382
                    ElseIf spot = 14 Then
                        GetTopCord = 302
                    ElseIf spot = 15 Then
                        GetTopCord = 306
                    ElseIf spot = 16 Then
                        GetTopCord = 302
                    End If


                End If

            ElseIf Possession = 1 Then 'offense if home team has the ball
                ' First-half home offense. The second half reuses it for the away team with
                ' Possession 0, so spot 5 gives 542 in both cases.
                If spot = 1 Then
                    GetTopCord = 312
                ElseIf spot = 2 Then
                    GetTopCord = 128
                ElseIf spot = 3 Then
                    GetTopCord = 476
                ElseIf spot = 4 Then
                    GetTopCord = 68
                ElseIf spot = 5 Then
                    GetTopCord = 542
                ElseIf spot = 6 Then
                    GetTopCord = 152
                ElseIf spot = 7 Then
                    GetTopCord = 464
                ElseIf spot = 8 Then
                    GetTopCord = 150
                ElseIf spot = 9 Then
                    GetTopCord = 470
                ElseIf spot = 10 Then
                    GetTopCord = 232
                ElseIf spot = 11 Then
                    GetTopCord = 388
                ElseIf spot = 12 Then
                    GetTopCord = 214
                ElseIf spot = 13 Then
                    GetTopCord = 404
                ElseIf spot = 14 Then
                    GetTopCord = 302
                ElseIf spot = 15 Then
                    GetTopCord = 304
                ElseIf spot = 16 Then
                    GetTopCord = 302
                End If

            Else 'Away is offense, home is defense
                ' Any Team other than 0 with a Possession other than 1 lands here. The second half
                ' repeats these values in the away-defense table.
                If spot = 1 Then
                    GetTopCord = 300
                ElseIf spot = 2 Then
                    GetTopCord = 456
                ElseIf spot = 3 Then
                    GetTopCord = 150
                ElseIf spot = 4 Then
                    GetTopCord = 498
                ElseIf spot = 5 Then
                    GetTopCord = 100
                ElseIf spot = 6 Then
                    GetTopCord = 434
                ElseIf spot = 7 Then
                    GetTopCord = 162
                ElseIf spot = 8 Then
                    GetTopCord = 414
                ElseIf spot = 9 Then
                    GetTopCord = 170
                ElseIf spot = 10 Then
                    GetTopCord = 366
                ElseIf spot = 11 Then
                    GetTopCord = 226
                ElseIf spot = 12 Then
                    GetTopCord = 368
                ElseIf spot = 13 Then
                    GetTopCord = 222
                ElseIf spot = 14 Then
                    GetTopCord = 302
                ElseIf spot = 15 Then
                    GetTopCord = 298
                ElseIf spot = 16 Then
                    GetTopCord = 302
                End If

            End If

        Else 'It is half 2
            ' The second-half branches test Team 1 first, so any other Team value is handled as
            ' away.
            If Team = 1 Then  'Home Team

                ' Copies the first-half away-offense values: Half 2, Team 1, Possession 1, spot 2
                ' returns 476, just as Half 1, Team 0, Possession 0 does.
                If Possession = 1 Then   'Home Team is on Offense in half 2

                    If spot = 1 Then
                        GetTopCord = 292
                    ElseIf spot = 2 Then
                        GetTopCord = 476
                    ElseIf spot = 3 Then
                        GetTopCord = 128
                    ElseIf spot = 4 Then
                        GetTopCord = 536
                    ElseIf spot = 5 Then
                        GetTopCord = 62
                    ElseIf spot = 6 Then
                        GetTopCord = 452
                    ElseIf spot = 7 Then
                        GetTopCord = 140
                    ElseIf spot = 8 Then
                        GetTopCord = 454
                    ElseIf spot = 9 Then
                        GetTopCord = 134
                    ElseIf spot = 10 Then
                        GetTopCord = 372
                    ElseIf spot = 11 Then
                        GetTopCord = 216
                    ElseIf spot = 12 Then
                        GetTopCord = 390
                    ElseIf spot = 13 Then
                        GetTopCord = 200
                    ElseIf spot = 14 Then
                        GetTopCord = 302
                    ElseIf spot = 15 Then
                        GetTopCord = 300
                    ElseIf spot = 16 Then
                        GetTopCord = 302
                    End If

                Else 'Home Team is on defense in half 2
                    ' Any Possession other than 1 returns the first-half away-defense values, for
                    ' example 504 at spot 5.
                    If spot = 1 Then
                        GetTopCord = 304
                    ElseIf spot = 2 Then
                        GetTopCord = 148
                    ElseIf spot = 3 Then
                        GetTopCord = 454
                    ElseIf spot = 4 Then
                        GetTopCord = 106
                    ElseIf spot = 5 Then
                        GetTopCord = 504
                    ElseIf spot = 6 Then
                        GetTopCord = 170
                    ElseIf spot = 7 Then
                        GetTopCord = 442
                    ElseIf spot = 8 Then
                        GetTopCord = 190
                    ElseIf spot = 9 Then
                        GetTopCord = 434
                    ElseIf spot = 10 Then
                        GetTopCord = 238
                    ElseIf spot = 11 Then
                        GetTopCord = 378
                    ElseIf spot = 12 Then
                        GetTopCord = 236
                    ElseIf spot = 13 Then
                        GetTopCord = 382
                    ElseIf spot = 14 Then
                        GetTopCord = 302
                    ElseIf spot = 15 Then
                        GetTopCord = 306
                    ElseIf spot = 16 Then
                        GetTopCord = 302
                    End If
                End If
            Else 'Away Team
                ' Only Possession 0 counts as away offense here, and the values repeat the
                ' first-half home-offense table.
                If Possession = 0 Then 'Away Team is on Offense in half 2

                    If spot = 1 Then
                        GetTopCord = 312
                    ElseIf spot = 2 Then
                        GetTopCord = 128
                    ElseIf spot = 3 Then
                        GetTopCord = 476
                    ElseIf spot = 4 Then
                        GetTopCord = 68
                    ElseIf spot = 5 Then
                        GetTopCord = 542
                    ElseIf spot = 6 Then
                        GetTopCord = 152
                    ElseIf spot = 7 Then
                        GetTopCord = 464
                    ElseIf spot = 8 Then
                        GetTopCord = 150
                    ElseIf spot = 9 Then
                        GetTopCord = 470
                    ElseIf spot = 10 Then
                        GetTopCord = 232
                    ElseIf spot = 11 Then
                        GetTopCord = 388
                    ElseIf spot = 12 Then
                        GetTopCord = 214
                    ElseIf spot = 13 Then
                        GetTopCord = 404
                    ElseIf spot = 14 Then
                        GetTopCord = 302
                    ElseIf spot = 15 Then
                        GetTopCord = 304
                    ElseIf spot = 16 Then
                        GetTopCord = 302
                    End If

                Else 'Away Team is on defense in half 2
                    ' Any Possession other than 0 reaches this repeat of the first-half
                    ' home-defense table, for example 498 at spot 4.
                    If spot = 1 Then
                        GetTopCord = 300
                    ElseIf spot = 2 Then
                        GetTopCord = 456
                    ElseIf spot = 3 Then
                        GetTopCord = 150
                    ElseIf spot = 4 Then
                        GetTopCord = 498
                    ElseIf spot = 5 Then
                        GetTopCord = 100
                    ElseIf spot = 6 Then
                        GetTopCord = 434
                    ElseIf spot = 7 Then
                        GetTopCord = 162
                    ElseIf spot = 8 Then
                        GetTopCord = 414
                    ElseIf spot = 9 Then
                        GetTopCord = 170
                    ElseIf spot = 10 Then
                        GetTopCord = 366
                    ElseIf spot = 11 Then
                        GetTopCord = 226
                    ElseIf spot = 12 Then
                        GetTopCord = 368
                    ElseIf spot = 13 Then
                        GetTopCord = 222
                    ElseIf spot = 14 Then
                        GetTopCord = 302
                    ElseIf spot = 15 Then
                        GetTopCord = 298
                    ElseIf spot = 16 Then
                        GetTopCord = 302
                    End If

                End If

            End If

        End If

    End Function
#End Region
    ''' <summary>
    ''' Compares intPlayer with the five slots of SubLineup for that team. A slot still holding its
    ''' default 0 matches an intPlayer of 0.
    ''' </summary>
    Public Function IsInGameAlready(ByVal intTeam As Short, ByVal intPlayer As Short) As Boolean
        'This function tests to see if an incoming player is already in the game.
        Dim b As Boolean
        Dim i As Short
        b = False
        ' Only slots 1 to 5 are compared, so slot 0 of SubLineup is never read. The loop does not
        ' stop at a match, so it checks all five slots on every call.
        For i = 1 To 5
            ' A match in any slot sets b, and nothing later resets it, so a player listed in two
            ' slots still returns True.
            If intPlayer = SubLineup(intTeam, i) Then b = True
        Next i
        Return b
    End Function
    ''' <summary>
    ''' Returns True when a player's foul count reaches the limit for the current Game.Half and
    ''' Game.Minutes. When the PlayerID is in no roster slot, the count stays at 0, which meets no
    ''' limit, so the result is False.
    ''' </summary>
    Public Function IsInFoulTrouble(ByVal intTeam As Short, ByVal intPlayer As Short) As Boolean
        'This function checks to see if a player has to much on his card.
        Dim intPlayerFouls As Short
        Dim i As Short
        Dim b As Boolean
        b = False
        ' Scans slots 1 to NumPlayers without stopping. If the same PlayerID sits in two slots,
        ' the later slot's values are the ones used.
        For i = 1 To Teams(intTeam).NumPlayers
            If TeamRosters(intTeam, i).PlayerID = intPlayer Then
                ' Fouls are read at the same slot index i, which relies on TeamRosters and
                ' BoxScores listing the team's players in the same order.
                intPlayerFouls = BoxScores(intTeam, i).Fouls
                ' A player already out of the game is forced to 5 so that the first test below
                ' returns True whatever fouls are recorded.
                If TeamRosters(intTeam, i).IsOutOfGame = True Then intPlayerFouls = 5
            End If
        Next i
        ' A count of 5 returns True in every half and at every Minutes value. The branches below
        ' handle the other counts.
        If intPlayerFouls = 5 Then
            b = True
        ElseIf Game.Half = 1 And (Game.Minutes > 6 Or Game.Minutes <= 1) Then
            If intPlayerFouls >= 2 Then b = True
        ElseIf Game.Half = 1 And Game.Minutes <= 6 Then
            If intPlayerFouls >= 3 Then b = True
        ElseIf Game.Half = 2 And Game.Minutes > 14 Then
            If intPlayerFouls >= 3 Then b = True
        ElseIf Game.Half = 2 And Game.Minutes > 5 Then
            If intPlayerFouls >= 4 Then b = True
        End If
        Return b
    End Function
    ''' <summary>
    ''' Returns True when the player's current energy is at or below that player's own SubOut
    ''' threshold. A PlayerID found in no roster slot returns False.
    ''' </summary>
    Public Function IsPlayerTired(ByVal intTeam As Short, ByVal intPlayer As Short) As Boolean
        'This function is used to test if a player is tired and needs to come out of the game.
        Dim i As Short
        Dim b As Boolean
        b = False
        ' Checks every slot from 1 to NumPlayers. Once any matching slot sets b, it stays True.
        For i = 1 To Teams(intTeam).NumPlayers
            If TeamRosters(intTeam, i).PlayerID = intPlayer Then
                ' The Short SubOut is widened to Double for the comparison, so fractional energy
                ' counts. For example, energy 40.5 against SubOut 40 gives False, while 40.0 gives
                ' True.
                If TeamRosters(intTeam, i).Rating_CurrentEnergy <= TeamRosters(intTeam, i).SubOut Then b = True
            End If
        Next i
        Return b
    End Function
    ''' <summary>
    ''' Returns True when the player's Position equals intPositionNeeded, or when the Depth flag for
    ''' that position number is set. Position numbers 1 to 5 map to DepthPG, DepthSG, DepthSF,
    ''' DepthPF and DepthC. A position number outside 1 to 5 can match only through Position, and a
    ''' PlayerID in no roster slot returns False.
    ''' </summary>
    Public Function CanPlayPosition(ByVal intTeam As Short, ByVal intPlayer As Short, ByVal intPositionNeeded As Short) As Boolean
        Dim bIsSuitable As Boolean
        Dim i As Short
        bIsSuitable = False
        ' Every slot is scanned, and a match in any slot for this PlayerID sets the result, which
        ' no later slot clears.
        For i = 1 To Teams(intTeam).NumPlayers
            If TeamRosters(intTeam, i).PlayerID = intPlayer Then
                ' Position is tested first, so a player with Position 2 and DepthPG set qualifies
                ' for both 1 and 2.
                If TeamRosters(intTeam, i).Position = intPositionNeeded Then
                    bIsSuitable = True
                ElseIf TeamRosters(intTeam, i).DepthPG And intPositionNeeded = 1 Then
                    bIsSuitable = True
                ElseIf TeamRosters(intTeam, i).DepthSG And intPositionNeeded = 2 Then
                    bIsSuitable = True
                ElseIf TeamRosters(intTeam, i).DepthSF And intPositionNeeded = 3 Then
                    bIsSuitable = True
                ElseIf TeamRosters(intTeam, i).DepthPF And intPositionNeeded = 4 Then
                    bIsSuitable = True
                ElseIf TeamRosters(intTeam, i).DepthC And intPositionNeeded = 5 Then
                    bIsSuitable = True
                End If

            End If
        Next i
        Return bIsSuitable
    End Function

End Class
