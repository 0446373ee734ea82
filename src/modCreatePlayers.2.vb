' Builds one random basketball player for the team at index iTeam and registers it in the shared
' lists. Team prestige picks a star band through a table of cumulative roll cutoffs, and the band
' sets the odds of experience level 1 to 4, which in turn sets the age. Inside CurrentPlayer it
' draws name, photo, body size, home state and high school, and redraws them whenever they match a
' recent player; SAT and GPA then follow from the team's Academics rating. Only after those fields
' are set do the position generators, GenerateDefense and one ImproveShooter call per extra year
' run. Then the player is added to PlayerList, the team roster and League.TotalPIDs, and its
' credit values are computed from the resulting ratings.
Option Strict Off
Option Explicit On

Partial Module modCreatePlayers

    ''' <summary>
    ''' iPos selects the body-size table and attribute generator (1 PG through 5 C, any other value
    ''' is handled as a center), iTeam must be a valid TeamList index, and bScholarship is copied
    ''' onto the player; the name, photo and high school tables must already be loaded.
    ''' </summary>
    Sub CreatePlayer(ByVal iPos As Short, ByVal iPrestige As Short, ByVal iTeam As Short, ByVal bScholarship As Boolean)

        Dim NameDupe As Boolean
        Dim HSDupe As Boolean
        Dim SchoolRow As Short

        Dim dubCredits As Double

        ' Only slots 1 to 7 are used; each holds the highest 1-100 roll that lands in that star
        ' band or a better one.
        Dim PrestCutoff(7) As Short
        Dim num As Short
        Dim ExpCounter As Short
        Dim ExpNum As Short
        Dim ExpStars As Boolean
        Dim temp As Short
        Dim temptemp As Short
        Dim NewElite As Short

        Dim NewStar As Short

        CurrentPlayer = New clsPlayer

        ' Cutoffs are cumulative upper bounds for one roll of 1 to 100; with prestige 92 a roll of
        ' 1-3 gives 4.5 or 5 star, 4-13 gives 4 or 3.5, 14-29 gives 3 or 2.5, 30-52 gives 2 or
        ' 1.5, 53-95 gives 1 star and 96-100 gives 0 star.
        If iPrestige >= 90 Then
            PrestCutoff(1) = 3
            PrestCutoff(2) = 13
            PrestCutoff(3) = 29
            PrestCutoff(4) = 52
            PrestCutoff(5) = 95
            PrestCutoff(6) = 100
        ElseIf iPrestige >= 85 Then
            PrestCutoff(1) = 2
            PrestCutoff(2) = 9
            PrestCutoff(3) = 23
            PrestCutoff(4) = 41
            PrestCutoff(5) = 90
            PrestCutoff(6) = 100
        ElseIf iPrestige >= 80 Then
            PrestCutoff(1) = 1
            PrestCutoff(2) = 5
            PrestCutoff(3) = 18
            PrestCutoff(4) = 38
            PrestCutoff(5) = 85
            PrestCutoff(6) = 100
        ElseIf iPrestige >= 75 Then
            PrestCutoff(1) = 0
            PrestCutoff(2) = 3
            PrestCutoff(3) = 14
            PrestCutoff(4) = 32
            PrestCutoff(5) = 80
            PrestCutoff(6) = 100
        ElseIf iPrestige >= 70 Then
            PrestCutoff(1) = 0
            PrestCutoff(2) = 1
            PrestCutoff(3) = 11
            PrestCutoff(4) = 26
            PrestCutoff(5) = 75
            PrestCutoff(6) = 100
        ElseIf iPrestige >= 65 Then
            PrestCutoff(1) = 0
            PrestCutoff(2) = 0
            PrestCutoff(3) = 9
            PrestCutoff(4) = 23
            PrestCutoff(5) = 68
            PrestCutoff(6) = 100
        ElseIf iPrestige >= 60 Then
            PrestCutoff(1) = 0
            PrestCutoff(2) = 0
            PrestCutoff(3) = 8
            PrestCutoff(4) = 20
            PrestCutoff(5) = 62
            PrestCutoff(6) = 100
        ElseIf iPrestige >= 55 Then
            PrestCutoff(1) = 0
            PrestCutoff(2) = 0
            PrestCutoff(3) = 4
            PrestCutoff(4) = 13
            PrestCutoff(5) = 56
            PrestCutoff(6) = 100
        ElseIf iPrestige >= 50 Then
            PrestCutoff(1) = 0
            PrestCutoff(2) = 0
            PrestCutoff(3) = 0
            PrestCutoff(4) = 7
            PrestCutoff(5) = 50
            PrestCutoff(6) = 100
        ElseIf iPrestige >= 45 Then
            PrestCutoff(1) = 0
            PrestCutoff(2) = 0
            PrestCutoff(3) = 0
            PrestCutoff(4) = 6
            PrestCutoff(5) = 40
            PrestCutoff(6) = 100
        ElseIf iPrestige >= 40 Then
            PrestCutoff(1) = 0
            PrestCutoff(2) = 0
            PrestCutoff(3) = 0
            PrestCutoff(4) = 5
            PrestCutoff(5) = 25
            PrestCutoff(6) = 100
        ElseIf iPrestige >= 35 Then
            PrestCutoff(1) = 0
            PrestCutoff(2) = 0
            PrestCutoff(3) = 0
            PrestCutoff(4) = 2
            PrestCutoff(5) = 16
            PrestCutoff(6) = 100
        ElseIf iPrestige >= 30 Then
            PrestCutoff(1) = 0
            PrestCutoff(2) = 0
            PrestCutoff(3) = 0
            PrestCutoff(4) = 0
            PrestCutoff(5) = 8
            PrestCutoff(6) = 100
        ElseIf iPrestige >= 25 Then
            PrestCutoff(1) = 0
            PrestCutoff(2) = 0
            PrestCutoff(3) = 0
            PrestCutoff(4) = 0
            PrestCutoff(5) = 4
            PrestCutoff(6) = 100
        ElseIf iPrestige >= 20 Then
            PrestCutoff(1) = 0
            PrestCutoff(2) = 0
            PrestCutoff(3) = 0
            PrestCutoff(4) = 0
            PrestCutoff(5) = 3
            PrestCutoff(6) = 100
        ElseIf iPrestige >= 15 Then
            PrestCutoff(1) = 0
            PrestCutoff(2) = 0
            PrestCutoff(3) = 0
            PrestCutoff(4) = 0
            PrestCutoff(5) = 2
            PrestCutoff(6) = 100
        ElseIf iPrestige >= 5 Then
            PrestCutoff(1) = 0
            PrestCutoff(2) = 0
            PrestCutoff(3) = 0
            PrestCutoff(4) = 0
            PrestCutoff(5) = 1
            PrestCutoff(6) = 100
        ElseIf iPrestige >= 0 Then
            PrestCutoff(1) = 0
            PrestCutoff(2) = 0
            PrestCutoff(3) = 0
            PrestCutoff(4) = 0
            PrestCutoff(5) = 0
            PrestCutoff(6) = 100
        ElseIf iPrestige < 0 Then
            PrestCutoff(1) = 0
            PrestCutoff(2) = 0
            PrestCutoff(3) = 0
            PrestCutoff(4) = 0
            PrestCutoff(5) = 0
            PrestCutoff(6) = 0
            PrestCutoff(7) = 100
        End If


        ' Rnd() is in [0, 1), so Int(100 * Rnd() + 1) gives a whole number from 1 to 100.
        NewStar = Int(100 * Rnd() + 1)

        ' The ElseIf chain tests the cutoffs from best to worst, so the first cutoff at or above
        ' the roll picks the band; equal cutoffs (such as the zeros) make a band impossible.
        If NewStar <= PrestCutoff(1) Then
            NewStar = Int(100 * Rnd() + 1)
            If NewStar <= 75 Then '75% chance of 4-5
                PlayerStar = "4.5star"
            Else
                PlayerStar = "5star"
            End If
        ElseIf NewStar <= PrestCutoff(2) Then
            ' Each two-star band takes a fresh second roll to choose between its higher and lower
            ' half-star, here 42% 4star and 58% 3.5star.
            NewStar = Int(100 * Rnd() + 1)
            If NewStar <= 42 Then
                PlayerStar = "4star"
            Else
                PlayerStar = "3.5star"
            End If
        ElseIf NewStar <= PrestCutoff(3) Then
            NewStar = Int(100 * Rnd() + 1)
            If NewStar <= 32 Then
                PlayerStar = "3star"
            Else
                PlayerStar = "2.5star"
            End If
        ElseIf NewStar <= PrestCutoff(4) Then
            NewStar = Int(100 * Rnd() + 1)
            If NewStar <= 41 Then
                PlayerStar = "2star"
            Else
                PlayerStar = "1.5star"
            End If
        ElseIf NewStar <= PrestCutoff(5) Then
            ' The 1star and 0star bands have no second roll.
            PlayerStar = "1star"
        ElseIf NewStar <= PrestCutoff(6) Then
            PlayerStar = "0star"
        Else
            PlayerStar = "sub0star"
        End If

        ' A new roll sets the experience level NewElite from 1 to 4, with odds that depend on the
        ' star rating chosen above.
        NewStar = Int(100 * Rnd() + 1)

        ' The top two ratings split 50/50 between levels 1 and 2 and never reach 3 or 4.
        If PlayerStar = "4.5star" Or PlayerStar = "5star" Then
            If NewStar <= 50 Then
                NewElite = 1
            Else
                NewElite = 2
            End If
        ElseIf PlayerStar = "4star" Then 'chances of being red shirted or not going to prep (junior college)
            If NewStar <= 40 Then
                NewElite = 1
            ElseIf NewStar <= 60 Then
                NewElite = 2
            ElseIf NewStar <= 80 Then
                NewElite = 3
            Else
                NewElite = 4
            End If
        ElseIf PlayerStar = "3.5star" Then
            If NewStar <= 43 Then
                NewElite = 1
            ElseIf NewStar <= 72 Then
                NewElite = 2
            ElseIf NewStar <= 86 Then
                NewElite = 3
            Else
                NewElite = 4
            End If
        ElseIf PlayerStar = "3star" Then
            If NewStar <= 37 Then
                NewElite = 1
            ElseIf NewStar <= 69 Then
                NewElite = 2
            ElseIf NewStar <= 90 Then
                NewElite = 3
            Else
                NewElite = 4
            End If
        Else
            If NewStar <= 26 Then
                NewElite = 1
            ElseIf NewStar <= 53 Then
                NewElite = 2
            ElseIf NewStar <= 80 Then
                NewElite = 3
            Else
                NewElite = 4
            End If
        End If

        ' Counts the team's current players at the chosen level; with five or more, the level is
        ' redrawn uniformly from 1 to 4 and counted again, until a level with fewer than five is
        ' found.
        ExpStars = False
        Do Until ExpStars
            ExpCounter = 0
            For num = 1 To TeamList.Item(iTeam).NumPlayers
                If PlayerList.Item(TeamList.Item(iTeam).GetCurrentPlayers(num)).Experience = NewElite Then
                    ExpCounter = ExpCounter + 1
                End If
            Next num
            If ExpCounter >= 5 Then
                ExpStars = False
                NewElite = Int(4 * Rnd()) + 1  'if 5 already at this experience, then set to random experience
            Else
                ExpStars = True
            End If
        Loop
        ' Age is 17 plus the level, or 18 plus the level with 10% odds, so a level 1 player is 18
        ' or 19 and a level 4 player is 21 or 22.
        NewStar = Int(100 * Rnd() + 1)
        If NewStar <= 10 Then 'elite frosh are 10% at age 18 overall
            ExpNum = 18 + NewElite
        Else
            ExpNum = 17 + NewElite
        End If

        With CurrentPlayer
            ' The ID is one past the current count, so it equals the list position this player
            ' gets from the Add below. Later lookups through PlayerList.Item(CurrentPlayer.PlayerID) depend
            ' on that.
            .PlayerID = PlayerList.Count + 1


            .TeamID = iTeam

            '... Player's background data


            .Destiny = Int(Rnd() * 200) + 1


            ' NameDupe is True when the draw is accepted; the loop below repeats the whole
            ' identity, body, state and school draw until no match is found.
            NameDupe = False

            Do Until NameDupe = True
                temp = 0
                ' Indexes run from 1 to dbFirstNameCount, so the name tables are read as 1-based.
                temp = Int(Rnd() * dbFirstNameCount) + 1
                .SetFirstName(dbFirstNames(temp))

                '... Select player's last name and change
                '... to reflect name customs

                temptemp = 0
                temptemp = Int(Rnd() * dbLastNameCount) + 1
                .SetLastName(dbLastNames(temptemp))
                '... Select a random 3-character photo name
                If Rand(1, 100) > 20 Then 'black
                    If BlackEnd > 0 Then
                        .SetPhoto(Format(Rand(1, BlackEnd), "000") & ".jpg")
                    Else
                        .SetPhoto("default.jpg")
                    End If
                Else
                    If WhiteEnd > 0 Then
                        .SetPhoto(Format(Rand(500, WhiteEnd + 499), "000") & ".jpg")
                    Else
                        .SetPhoto("default.jpg")
                    End If
                End If

                ' Depth and redshirt flags start cleared on every pass, so a redraw after a
                ' duplicate starts from the same state.
                .DepthPG = False
                .DepthSG = False
                .DepthSF = False
                .DepthPF = False
                .DepthC = False
                .Redshirt = False
                .RedshirtMed = False
                .RedshirtUsed = False


                .Scholarship = bScholarship

                .Position = iPos
                ' Age and Experience come from the roll made before the loop and stay the same
                ' across redraws.
                .Age = ExpNum
                .Experience = NewElite
                .JerseyNum = 0

                ' Heights are whole inches; for a PG, 15% are 65-71, 43% are 72-74, 40% are 75-77
                ' and 2% are 77-78.
                If iPos = 1 Then '... Set physical attributes
                    NewStar = Int(100 * Rnd()) + 1
                    If NewStar <= 15 Then
                        .Height = Int(7 * Rnd()) + 65
                        ' The display height is feet and remaining inches; for 75 inches, Int(75 /
                        ' 12) is 6 and 75 - 72 is 3, giving 6-3.
                        .SetDisplayHeight(Int((.Height / 12)) & "-" & (.Height - Int((.Height / 12)) * 12))
                        .Weight = Int(20 * Rnd()) + 155
                    ElseIf NewStar <= 58 Then
                        .Height = Int(3 * Rnd()) + 72
                        .SetDisplayHeight(Int((.Height / 12)) & "-" & (.Height - Int((.Height / 12)) * 12))
                        .Weight = Int(40 * Rnd()) + 170
                    ElseIf NewStar <= 98 Then
                        .Height = Int(3 * Rnd()) + 75
                        .SetDisplayHeight(Int((.Height / 12)) & "-" & (.Height - Int((.Height / 12)) * 12))
                        .Weight = Int(50 * Rnd()) + 170
                    Else
                        .Height = Int(2 * Rnd()) + 77
                        .SetDisplayHeight(Int((.Height / 12)) & "-" & (.Height - Int((.Height / 12)) * 12))
                        .Weight = Int(50 * Rnd()) + 170
                    End If
                ElseIf iPos = 2 Then
                    '... Set physical attributes
                    NewStar = Int(100 * Rnd()) + 1
                    If NewStar <= 58 Then
                        .Height = Int(3 * Rnd()) + 72
                        .SetDisplayHeight(Int((.Height / 12)) & "-" & (.Height - Int((.Height / 12)) * 12))
                        .Weight = Int(40 * Rnd()) + 170
                    ElseIf NewStar <= 96 Then
                        .Height = Int(3 * Rnd()) + 75
                        .SetDisplayHeight(Int((.Height / 12)) & "-" & (.Height - Int((.Height / 12)) * 12))
                        .Weight = Int(50 * Rnd()) + 170
                    Else
                        .Height = Int(2 * Rnd()) + 77
                        .SetDisplayHeight(Int((.Height / 12)) & "-" & (.Height - Int((.Height / 12)) * 12))
                        .Weight = Int(50 * Rnd()) + 170
                    End If
                ElseIf iPos = 3 Then
                    NewStar = Int(100 * Rnd()) + 1
                    ' A small forward is 75-77 inches with 17% odds and 78-80 inches otherwise,
                    ' the taller group also being heavier.
                    If NewStar <= 17 Then
                        .Height = Int(3 * Rnd()) + 75
                        .SetDisplayHeight(Int((.Height / 12)) & "-" & (.Height - Int((.Height / 12)) * 12))
                        .Weight = Int(50 * Rnd()) + 185
                    Else
                        .Height = Int(3 * Rnd()) + 78
                        .SetDisplayHeight(Int((.Height / 12)) & "-" & (.Height - Int((.Height / 12)) * 12))
                        .Weight = Int(50 * Rnd()) + 195
                    End If

                ElseIf iPos = 4 Then
                    NewStar = Int(100 * Rnd()) + 1
                    If NewStar <= 92 Then
                        .Height = Int(3 * Rnd()) + 78
                        .SetDisplayHeight(Int((.Height / 12)) & "-" & (.Height - Int((.Height / 12)) * 12))
                        .Weight = Int(50 * Rnd()) + 190
                    Else
                        .Height = Int(3 * Rnd()) + 81
                        .SetDisplayHeight(Int((.Height / 12)) & "-" & (.Height - Int((.Height / 12)) * 12))
                        .Weight = Int(40 * Rnd()) + 210
                    End If
                ElseIf iPos = 5 Then
                    NewStar = Int(100 * Rnd()) + 1
                    If NewStar <= 5 Then
                        ' A center rolling 1 to 5 is fixed at 79 inches; higher rolls move to
                        ' 80-82, 83-85 and, on a roll of 100, 86-88 inches.
                        .Height = 79
                        .SetDisplayHeight(Int((.Height / 12)) & "-" & (.Height - Int((.Height / 12)) * 12))
                        .Weight = Int(50 * Rnd()) + 220
                    ElseIf NewStar <= 90 Then
                        .Height = Int(3 * Rnd()) + 80
                        .SetDisplayHeight(Int((.Height / 12)) & "-" & (.Height - Int((.Height / 12)) * 12))
                        .Weight = Int(50 * Rnd()) + 230
                    ElseIf NewStar <= 99 Then
                        .Height = Int(3 * Rnd()) + 83
                        .SetDisplayHeight(Int((.Height / 12)) & "-" & (.Height - Int((.Height / 12)) * 12))
                        .Weight = Int(60 * Rnd()) + 250
                    Else
                        .Height = Int(3 * Rnd()) + 86
                        .SetDisplayHeight(Int((.Height / 12)) & "-" & (.Height - Int((.Height / 12)) * 12))
                        .Weight = Int(60 * Rnd()) + 250
                    End If
                End If

                ' Higher prestige widens recruiting: at 85 and up 45% come from the team's own
                ' state, 25% from GetRegionState and 30% from GetAnyState; from 60, 60/30/10; from
                ' 25, 90/10 with no any-state draws; below 25 always the team's state.
                NewStar = Int(100 * Rnd()) + 1
                If iPrestige >= 85 Then 'set state of origin
                    If NewStar <= 45 Then
                        .SetHomeState(TeamList.Item(iTeam).GetState)
                    ElseIf NewStar <= 70 Then
                        .SetHomeState(GetRegionState(iTeam))
                    Else
                        .SetHomeState(GetAnyState(iTeam))
                    End If
                ElseIf iPrestige >= 60 Then
                    If NewStar <= 60 Then
                        .SetHomeState(TeamList.Item(iTeam).GetState)
                    ElseIf NewStar <= 90 Then
                        .SetHomeState(GetRegionState(iTeam))
                    Else
                        .SetHomeState(GetAnyState(iTeam))
                    End If
                ElseIf iPrestige >= 25 Then
                    If NewStar <= 90 Then
                        .SetHomeState(TeamList.Item(iTeam).GetState)
                    Else
                        .SetHomeState(GetRegionState(iTeam))
                    End If
                Else  '<25
                    .SetHomeState(TeamList.Item(iTeam).GetState)
                End If

                '... Search cities for random state
                HSDupe = False
                ' Rows are drawn at random until one's state equals the home state; school and
                ' hometown come from that same row, so they always agree with each other.
                Do Until HSDupe = True
                    SchoolRow = 0
                    SchoolRow = Int(dbHighSchoolCount * Rnd()) + 1
                    If dbState(SchoolRow) = .GetHomeState Then
                        .SetHighSchool(dbHighSchools(SchoolRow))
                        .SetHomeTown(dbHometown(SchoolRow))
                        HSDupe = True
                    End If
                Loop

                'don't let frosh be dups
                NameDupe = True

                ' From PlayerID 50 on, only the 49 most recently added players (offsets 0 to 48
                ' from the end of PlayerList) are checked for the same first name, last name and
                ' high school.
                If .PlayerID >= 50 Then
                    temp = 0

                    Do
                        If PlayerList.Item(PlayerList.Count - temp).GetFirstName = .GetFirstName And PlayerList.Item(PlayerList.Count - temp).GetLastName = .GetLastName And PlayerList.Item(PlayerList.Count - temp).GetHighSchool = .GetHighSchool Then
                            NameDupe = False
                        End If
                        temp = temp + 1
                    Loop Until temp > 48
                Else
                    ' Below 50, Count is PlayerID - 1, so offsets 0 to PlayerID - 2 cover every
                    ' existing player from Count down to 1; for the first player the loop does not
                    ' run.
                    For temp = 0 To .PlayerID - 2
                        If PlayerList.Item(PlayerList.Count - temp).GetFirstName = .GetFirstName And PlayerList.Item(PlayerList.Count - temp).GetLastName = .GetLastName And PlayerList.Item(PlayerList.Count - temp).GetHighSchool = .GetHighSchool Then
                            NameDupe = False
                        End If
                    Next temp
                End If


                ' After a match, one or two Rnd values are drawn and discarded when PlayerID Mod 3
                ' is 1 or 2, shifting the random sequence before the redraw; a remainder of 0
                ' discards none.
                If NameDupe = False Then
                    If (.PlayerID Mod 3) = 1 Then
                        For temptemp = 1 To 1
                            SchoolRow = Int(Rnd() * 10)
                        Next temptemp
                    ElseIf (.PlayerID Mod 3) = 2 Then
                        For temptemp = 1 To 2
                            SchoolRow = Int(Rnd() * 10)
                        Next temptemp
                    ElseIf (.PlayerID Mod 3) = 3 Then
                        For temptemp = 1 To 3
                            SchoolRow = Int(Rnd() * 10)
                        Next temptemp
                    End If

                End If
            Loop

            ' SAT is a multiple of 10 set by the team's Academics rating; rating 12 gives 1300 to
            ' 1590, and rating 1 gives 800 to 990.
            If TeamList.Item(iTeam).Academics = 12 Then
                .SAT = Int(Rnd() * 30) * 10 + 1300
            ElseIf TeamList.Item(iTeam).Academics = 11 Then
                .SAT = Int(Rnd() * 30) * 10 + 1100
            ElseIf TeamList.Item(iTeam).Academics = 10 Then
                .SAT = Int(Rnd() * 35) * 10 + 1050
            ElseIf TeamList.Item(iTeam).Academics = 9 Then
                .SAT = Int(Rnd() * 35) * 10 + 1000
            ElseIf TeamList.Item(iTeam).Academics = 8 Then
                .SAT = Int(Rnd() * 30) * 10 + 975
            ElseIf TeamList.Item(iTeam).Academics = 7 Then
                .SAT = Int(Rnd() * 25) * 10 + 950
            ElseIf TeamList.Item(iTeam).Academics = 6 Then
                .SAT = Int(Rnd() * 20) * 10 + 925
            ElseIf TeamList.Item(iTeam).Academics = 5 Then
                .SAT = Int(Rnd() * 10) * 10 + 900
            ElseIf TeamList.Item(iTeam).Academics = 4 Then
                .SAT = Int(Rnd() * 12) * 10 + 875
            ElseIf TeamList.Item(iTeam).Academics = 3 Then
                .SAT = Int(Rnd() * 15) * 10 + 850
            ElseIf TeamList.Item(iTeam).Academics = 2 Then
                .SAT = Int(Rnd() * 17) * 10 + 825
            ElseIf TeamList.Item(iTeam).Academics = 1 Then
                .SAT = Int(Rnd() * 20) * 10 + 800
            End If

            ' GPA steps of 0.1 are tied to SAT tiers; from 1300 the draw is 3.6 to 4.3 and is
            ' capped at 4.0, from 1100 it is 3.1 to 4.0, and below 825 it is 1.8 to 2.4.
            If .SAT >= 1300 Then
                .GPA = (Int(Rnd() * 8) + 1) / 10 + 3.5
                If .GPA > 4 Then
                    .GPA = 4
                End If
            ElseIf .SAT >= 1100 Then
                .GPA = (Int(Rnd() * 10) + 1) / 10 + 3
            ElseIf .SAT >= 1000 Then
                .GPA = (Int(Rnd() * 5) + 1) / 10 + 2.7
            ElseIf .SAT >= 925 Then
                .GPA = (Int(Rnd() * 9) + 1) / 10 + 2
            ElseIf .SAT >= 875 Then
                .GPA = (Int(Rnd() * 5) + 1) / 10 + 2
            ElseIf .SAT >= 825 Then
                .GPA = (Int(Rnd() * 3) + 1) / 10 + 2
            Else
                .GPA = (Int(Rnd() * 7) + 1) / 10 + 1.7
            End If

            ' Players past level 1 get both attitude values at 100; level 1 players get AttitudeC
            ' from 30 to 54 and AttitudeT of 0.
            If NewElite > 1 Then
                .AttitudeC = 100
                .AttitudeT = 100
            Else
                .AttitudeC = Int(Rnd() * 25) + 30
                .AttitudeT = 0
            End If

            .Rhythm = 0

        End With

        ' These generators run only after the With block, so the size, age, experience and
        ' academic fields set above are already in place.
        ApplyAttributesToRandomPlayers()

        ' One generator is chosen per position; any iPos outside 1 to 4 goes to
        ' AssignCenterAttributes.
        If iPos = 1 Then '... Assign attributes - Position 1 (PG)
            GenerateSkills()
        ElseIf iPos = 2 Then  '... Assign attributes - Position 2 (SG)
            RollPlayerProfile()
        ElseIf iPos = 3 Then  '... Assign attributes - Position 3 (SF)
            AssignSmallForwardAttributes()
        ElseIf iPos = 4 Then  '... Assign attributes - Position 4 (PF)
            PopulateStandardAttributes()
        Else   '... Assign attributes - Position 5 (C)
            AssignCenterAttributes()
        End If

        GenerateDefense()

        ' ImproveShooter runs once for each level past 1, so a level 4 player gets three calls and
        ' a level 1 player none.
        If CurrentPlayer.Experience > 1 Then
            For num = 2 To CurrentPlayer.Experience
                ImproveShooter()
            Next num
        End If

        ' UniquePID is taken from TotalPIDs before the counter is raised below, so the two stay in
        ' step and each new player gets the next number.
        CurrentPlayer.UniquePID = League.TotalPIDs + 1

        '... Update the player database
        PlayerList.Add(CurrentPlayer)
        League.TotalPIDs = League.TotalPIDs + 1

        '... Update the team's player list
        TeamList.Item(iTeam).NumPlayers = TeamList.Item(iTeam).NumPlayers + 1
        ' The roster count is raised first, so the player's ID is stored in the new last slot,
        ' which equals the updated NumPlayers.
        TeamList.Item(iTeam).SetCurrentPlayers(CurrentPlayer.PlayerID, TeamList.Item(iTeam).NumPlayers)
        ' The jersey is set on the stored list entry through PlayerID, which works because
        ' PlayerID equals the player's position in PlayerList.
        PlayerList.Item(CurrentPlayer.PlayerID).JerseyNum = MakeJerseyNumber(iTeam, iPos)

        '... CREDITS



        '' CREDITS SCRIPT START
        With PlayerList.Item(CurrentPlayer.PlayerID)
            ' Each of six ratings adds a piece: 10 to 29 adds (value - 10) × 0.053, and 30 or more
            ' adds (value - 29) × rate + base, where rate + base is 1, so a value of 30 adds
            ' exactly 1.0 and values under 10 add nothing.
            dubCredits = 0
            'offense
            'points
            If .GetScoring(1) >= 30 Then
                dubCredits = dubCredits + (.GetScoring(1) - 29) * 0.4143 + 0.5857
            ElseIf .GetScoring(1) >= 10 Then
                dubCredits += (.GetScoring(1) - 10) * 0.053
            End If
            'ast
            If .GetPassing(1) >= 30 Then
                dubCredits = dubCredits + (.GetPassing(1) - 29) * 0.1429 + 0.8571
            ElseIf .GetPassing(1) >= 10 Then
                dubCredits += (.GetPassing(1) - 10) * 0.053
            End If
            'oreb
            If .GetOReb(1) >= 30 Then
                dubCredits = dubCredits + (.GetOReb(1) - 29) * 0.05 + 0.95
            ElseIf .GetOReb(1) >= 10 Then
                dubCredits += (.GetOReb(1) - 10) * 0.053
            End If
            'dreb
            If .GetDReb(1) >= 30 Then
                dubCredits = dubCredits + (.GetDReb(1) - 29) * 0.1429 + 0.8571
            ElseIf .GetDReb(1) >= 10 Then
                dubCredits += (.GetDReb(1) - 10) * 0.053
            End If
            'blk
            If .GetBlock(1) >= 30 Then
                dubCredits = dubCredits + (.GetBlock(1) - 29) * 0.0357 + 0.9643
            ElseIf .GetBlock(1) >= 10 Then
                dubCredits += (.GetBlock(1) - 10) * 0.053
            End If
            'stl
            If .GetSteal(1) >= 30 Then
                dubCredits = dubCredits + (.GetSteal(1) - 29) * 0.0214 + 0.9786
            ElseIf .GetSteal(1) >= 10 Then
                dubCredits += (.GetSteal(1) - 10) * 0.053
            End If
            ' Example: scoring 40 adds 11 × 0.4143 + 0.5857 = 5.143, passing 20 adds 0.53, the
            ' rest under 10 add 0; 5.673 × 82 is 465.19, plus 200 more if the defender rating is
            ' at least 85.
            dubCredits *= 82

            If .GetDefender(1) >= 85 Then
                dubCredits += 200
            End If

            .Credits = Int(dubCredits - (0))
            ' Continuing the example, Int gives 465, which is at least 400, so Credits becomes
            ' 275; a total of 300 would instead be halved to 150.
            If .Credits >= 400 Then
                .Credits -= 190
            Else
                .Credits = Int(.Credits * 0.5)
            End If

            ' The same formula is repeated on the index 2 ratings, and its result goes to
            ' CreditsPot instead of Credits.
            dubCredits = 0
            'offense
            'points
            If .GetScoring(2) >= 30 Then
                dubCredits = dubCredits + (.GetScoring(2) - 29) * 0.4143 + 0.5857
            ElseIf .GetScoring(2) >= 10 Then
                dubCredits += (.GetScoring(2) - 10) * 0.053
            End If
            'ast
            If .GetPassing(2) >= 30 Then
                dubCredits = dubCredits + (.GetPassing(2) - 29) * 0.1429 + 0.8571
            ElseIf .GetPassing(2) >= 10 Then
                dubCredits += (.GetPassing(2) - 10) * 0.053
            End If
            'oreb
            If .GetOReb(2) >= 30 Then
                dubCredits = dubCredits + (.GetOReb(2) - 29) * 0.05 + 0.95
            ElseIf .GetOReb(2) >= 10 Then
                dubCredits += (.GetOReb(2) - 10) * 0.053
            End If
            'dreb
            If .GetDReb(2) >= 30 Then
                dubCredits = dubCredits + (.GetDReb(2) - 29) * 0.1429 + 0.8571
            ElseIf .GetDReb(2) >= 10 Then
                dubCredits += (.GetDReb(2) - 10) * 0.053
            End If
            'blk
            If .GetBlock(2) >= 30 Then
                dubCredits = dubCredits + (.GetBlock(2) - 29) * 0.0357 + 0.9643
            ElseIf .GetBlock(2) >= 10 Then
                dubCredits += (.GetBlock(2) - 10) * 0.053
            End If
            'stl
            If .GetSteal(2) >= 30 Then
                dubCredits = dubCredits + (.GetSteal(2) - 29) * 0.0214 + 0.9786
            ElseIf .GetSteal(2) >= 10 Then
                dubCredits += (.GetSteal(2) - 10) * 0.053
            End If
            dubCredits *= 82

            If .GetDefender(2) >= 85 Then
                dubCredits += 200
            End If

            ' CreditsPot subtracts a flat 390 with no halving, so a player whose index 2 ratings
            ' are all under 10 gets -390.
            .CreditsPot = Int(dubCredits - 390)

        End With


        ''CREDITS SCRIPT END

        CurrentPlayer = Nothing

    End Sub


End Module
