' Runs two steps of the daily schedule: weekly award selection and the creation of bracket-buster
' games. bfa first runs steps gated on the game date (player declarations, finals, rankings) and
' resets practice and recruiting. Up to game date 294 it then rates upcoming opponents for
' human-coached teams, makes new recruit stat lines, and picks freshman and overall weekly winners
' per conference and nationally, adding clsAward records to AwardList. bfb ranks non-independent
' conferences by prestige and pairs those ranked 9 to 16. It then schedules six locked games per
' pair on schedule day 99, numbered after the highest existing game number.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class frmDaySchedule
    Inherits LoadOnceForm

#Region "Functions to handle weekly awarding - Player/Freshman of the Week"

    ''' <summary>
    ''' Awards the best player and freshman from each conference as well as the nation
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub bfa()

        Dim p As Long
        Dim AID As Long
        Dim lJ As Short
        Dim T As Short
        Dim deAward As New clsAward
        Dim dtPractice As New CPractice
        Dim dtRecruiting As New CRecruiting
        Dim iSeasonStart As Short
        Dim lPlayer As Short
        Dim deEndSeason As New CEndSeason
        Dim i As Short
        Dim j As Short
        Dim P2 As Short

        iSeasonStart = modGlobal.League.SeasonID
        ' GameDate 308 is the only date that triggers PlayerDeclare. Finals and rankings run on
        ' every call up to and including date 316.
        If modGlobal.League.GameDate = 308 Then
            PlayerDeclare()
        End If

        If modGlobal.League.GameDate <= 316 Then
            Finals()
            modGameActions.UpdateRankings()
        End If


        ' Practice and recruiting are reinitialised, and DumpDDSPBRookies runs, on every call
        ' before the date check below.
        dtPractice.InitializePractice()
        dtRecruiting.InitializeRecruiting(False)

        deEndSeason.DumpDDSPBRookies()

        ' Everything after this, including award selection and the weekly counter reset, happens
        ' only while GameDate is 294 or earlier.
        If modGlobal.League.GameDate <= 294 Then

            For T = 1 To modGlobal.TeamList.Count()

                ' A team qualifies when its coach in slot 1, or the coach chosen by
                ' GetAssignedCoach(2), is human.
                If modGlobal.CoachList.Item(modGlobal.TeamList.Item(T).GetCoachID(1)).IsHuman Or  _
                     modGlobal.CoachList.Item(modGlobal.TeamList.Item(T).GetCoachID(modGlobal.TeamList.Item(T).GetAssignedCoach(2))).IsHuman Then
                    ' Schedule days are GameDate minus 196, so this covers the days 8 to 14 after
                    ' the current one. For example, GameDate 200 scans ScheduleList(12) through
                    ' ScheduleList(18). Days past 142 are skipped by the check below.
                    For j = modGlobal.League.GameDate - 196 + 8 To modGlobal.League.GameDate - 196 + 14
                        If j <= 142 Then
                            For i = 1 To modGlobal.ScheduleList(j).Count
                                ' P2 becomes the opponent's team ID when team T plays in game i,
                                ' otherwise 0 so the game is ignored.
                                If modGlobal.ScheduleList(j).Item(i).Home = modGlobal.TeamList.Item(T).TeamID Then
                                    P2 = modGlobal.ScheduleList(j).Item(i).Visitor
                                ElseIf modGlobal.ScheduleList(j).Item(i).Visitor = modGlobal.TeamList.Item(T).TeamID Then
                                    P2 = modGlobal.ScheduleList(j).Item(i).Home
                                Else
                                    P2 = 0
                                End If

                                If P2 > 0 Then
                                    modRatePlayers.RatePlayers(modGlobal.TeamList.Item(T).TeamID, P2)
                                End If
                            Next i
                        End If
                    Next j
                End If
            Next T

            ' Each recruit gets a new random stat line. p is a whole number from -5 to 9, so every
            ' stat of that recruit is scaled by one shared factor from 0.95 to 1.09.
            For i = 1 To modGlobal.RecruitList.Count()
                With modGlobal.RecruitList.Item(i)

                    p = VB.Int(VB.Rnd() * 15) - 5

                    ' Worked example: scoring rating 50 gives (50-10)*0.25 + 8 = 18, plus up to 3
                    ' random points, then the factor, so roughly 17 to 23 PPG.
                    .PPG = (1 + p / 100) * ((.GetScoring(2) - 10) * 0.25 + VB.Rnd() * 3 + 8)
                    .APG = (1 + p / 100) * ((.GetPassing(2) - 15) * 0.16 + VB.Rnd() * 1 + 0)
                    ' Positions 1 to 3 get a random rebound bonus below 3, higher positions below
                    ' 6. Rebounding weights the defensive rating 0.7 and the offensive rating 0.3.
                    If .Position <= 3 Then
                        .RPG = (1 + p / 100) * ((.GetOReb(2) * 0.3 + .GetDReb(2) * 0.7 - 20) * 0.225 + VB.Rnd() * 3)
                    Else
                        .RPG = (1 + p / 100) * ((.GetOReb(2) * 0.3 + .GetDReb(2) * 0.7 - 20) * 0.225 + VB.Rnd() * 6)
                    End If
                    .BPG = (1 + p / 100) * ((.GetBlock(2) - 15) * 0.11)
                    .SPG = (1 + p / 100) * ((.GetSteal(2) - 15) * 0.095)

                    ' Low ratings make the formulas negative, so each stat is floored at zero. For
                    ' example, block rating 10 gives (10-15)*0.11 = -0.55.
                    If .PPG < 0 Then
                        .PPG = 0
                    End If
                    If .APG < 0 Then
                        .APG = 0
                    End If
                    If .RPG < 0 Then
                        .RPG = 0
                    End If
                    If .BPG < 0 Then
                        .BPG = 0
                    End If
                    If .SPG < 0 Then
                        .SPG = 0
                    End If

                End With
            Next i

            ' Index i runs one past the conference count, and that extra pass is the national
            ' award over every player. AID holds the best score so far and lPlayer its owner; both
            ' reset for each award.
            For i = 1 To modGlobal.ConferenceList.Count() + 1
                AID = 0
                lPlayer = 0

                If i = modGlobal.ConferenceList.Count() + 1 Then
                    For j = 1 To modGlobal.PlayerList.Count()
                        With modGlobal.PlayerList.Item(j)
                            ' Only players with Experience 1 count as freshmen here.
                            If .Experience = 1 Then
                                ' The score is the per-game average, truncated, when WeekG is
                                ' positive, otherwise the raw WeekScore. T is reused here; the
                                ' team loop that set it has already ended.
                                p = .WeekScore
                                T = .WeekG

                                If T > 0 Then
                                    p = VB.Int(p / T)
                                End If
                                ' A strict comparison against a start of 0 means ties keep the
                                ' earliest player found, and a week with no positive score gives
                                ' no award.
                                If p > AID Then
                                    lPlayer = .PlayerID
                                    AID = p
                                End If
                            End If

                        End With

                    Next j
                Else
                    ' Conferences abbreviated "Ind" get no conference award, but their players
                    ' still compete in the national pass.
                    If modGlobal.ConferenceList.Item(i).GetConfAbbrev() <> "Ind" Then
                        For j = 1 To modGlobal.TeamList.Count()
                            If modGlobal.TeamList.Item(j).ConferenceID = modGlobal.ConferenceList.Item(i).ConferenceID Then
                                For lJ = 1 To modGlobal.TeamList.Item(j).NumPlayers
                                    ' GetCurrentPlayers yields a PlayerID that is used directly as
                                    ' the PlayerList key, as P2 is at the award step.
                                    With modGlobal.PlayerList.Item(modGlobal.TeamList.Item(j).GetCurrentPlayers((lJ)))
                                        If .Experience = 1 Then
                                            p = .WeekScore
                                            T = .WeekG

                                            If T > 0 Then
                                                p = VB.Int(p / T)
                                            End If
                                            If p > AID Then
                                                lPlayer = .PlayerID
                                                AID = p
                                            End If
                                        End If
                                    End With
                                Next lJ
                            End If
                        Next j
                    End If
                End If

                P2 = lPlayer

                If P2 > 0 Then
                    With modGlobal.PlayerList.Item(P2)
                        ' Freshman awards also add to PlayerOfWeek, the same counter the overall
                        ' award increments.
                        .PlayerOfWeek += 1
                        deAward = New clsAward
                        If (i = modGlobal.ConferenceList.Count() + 1) Then
                            deAward.SetAward("National Freshman of the Week")
                        Else
                            deAward.SetAward(modGlobal.ConferenceList.Item(i).GetConfName() & " Freshman of the Week")
                        End If
                        deAward.Season = modGlobal.League.SeasonID
                        ' Week is GameDate / 7 rounded down, so GameDate 203 gives week 29.
                        deAward.Week = VB.Int(modGlobal.League.GameDate / 7)
                        deAward.SetPlayerName(.GetFirstName() & " " & .GetLastName())
                        deAward.SetTeamName(modGlobal.TeamList.Item(.TeamID).GetSchoolName())
                        deAward.PlayerID = P2
                        modGlobal.AwardList.Add(deAward)
                    End With
                End If
            Next i
            ' Overall Player of the Week uses the same selection without the freshman filter. It
            ' must run after the freshman loop, because its national pass zeroes the weekly totals
            ' both loops read.
            For i = 1 To modGlobal.ConferenceList.Count() + 1

                AID = 0
                lPlayer = 0
                If i = modGlobal.ConferenceList.Count() + 1 Then

                    For j = 1 To modGlobal.PlayerList.Count()

                        With modGlobal.PlayerList.Item(j)

                            p = .WeekScore
                            T = .WeekG

                            If T > 0 Then
                                p = VB.Int(p / T)
                            End If
                            If p > AID Then
                                lPlayer = .PlayerID
                                AID = p
                            End If

                            ' Counters are cleared only in the national pass, which comes last, so
                            ' every conference pass has already read them; this starts the next
                            ' week's tally from zero.
                            .WeekG = 0
                            .WeekScore = 0

                        End With

                    Next j

                Else
                    If modGlobal.ConferenceList.Item(i).GetConfAbbrev() <> "Ind" Then

                        For j = 1 To modGlobal.TeamList.Count()

                            If modGlobal.TeamList.Item(j).ConferenceID = modGlobal.ConferenceList.Item(i).ConferenceID Then
                                For lJ = 1 To modGlobal.TeamList.Item(j).NumPlayers
                                    With modGlobal.PlayerList.Item(modGlobal.TeamList.Item(j).GetCurrentPlayers((lJ)))

                                        p = .WeekScore
                                        T = .WeekG

                                        If T > 0 Then
                                            p = VB.Int(p / T)
                                        End If
                                        If p > AID Then
                                            lPlayer = .PlayerID
                                            AID = p
                                        End If

                                    End With
                                Next lJ
                            End If

                        Next j
                    End If

                End If

                P2 = lPlayer

                If P2 > 0 Then
                    With modGlobal.PlayerList.Item(P2)
                        .PlayerOfWeek += 1
                        deAward = New clsAward
                        If (i = modGlobal.ConferenceList.Count() + 1) Then
                            deAward.SetAward("National Player of the Week")
                        Else
                            deAward.SetAward(modGlobal.ConferenceList.Item(i).GetConfName() & " Player of the Week")
                        End If
                        deAward.Season = modGlobal.League.SeasonID
                        deAward.Week = VB.Int(modGlobal.League.GameDate / 7)
                        deAward.SetPlayerName(.GetFirstName() & " " & .GetLastName())
                        deAward.SetTeamName(modGlobal.TeamList.Item(.TeamID).GetSchoolName())
                        deAward.PlayerID = P2
                        modGlobal.AwardList.Add(deAward)
                    End With
                End If

            Next i
        End If

    End Sub
#End Region


    ''' <summary>
    ''' Creates bracket-buster games between pairs of mid-prestige conferences and adds them to
    ''' schedule day 99.
    ''' </summary>
    Private Sub bfb()
        Dim Variable_1 As Double
        Dim BWin(16) As Double
        Dim BLose(16) As Double
        Dim Champ(8) As Short
        Dim Important(50) As Short
        Dim iPrestige(50) As Short
        Dim C As Short
        Dim J As Short
        Dim P As Short
        Dim L As Short
        Dim Iteam1 As Short
        Dim p1 As Short
        Dim p2 As Short
        Dim p3 As Short
        Dim p4 As Short
        Dim WTeam(16) As Short
        Dim LTeam(16) As Short
        Dim irordSpot As Short
        Dim Bust As clsSchedule
        Dim lGameNo As Long

        ' New games must take GameNo values above every existing one on days 1 to 142, so the
        ' current maximum is found first.
        lGameNo = 0
        For C = 1 To 142
            For P = 1 To modGlobal.ScheduleList(C).Count()
                If modGlobal.ScheduleList(C).Item(P).GameNo > lGameNo Then
                    lGameNo = modGlobal.ScheduleList(C).Item(P).GameNo
                End If
            Next P
        Next C

        p3 = 0
        For C = 1 To 50
            Important(C) = 0
            iPrestige(C) = 0
        Next C
        For C = 1 To 8
            Champ(C) = 0
        Next C

        ' Collects the ID and prestige of each conference not abbreviated "Ind"; Important and
        ' iPrestige have room for indexes 1 to 50.
        For C = 1 To modGlobal.ConferenceList.Count()
            If modGlobal.ConferenceList.Item(C).GetConfAbbrev() <> "Ind" Then
                p3 = p3 + 1
                Important(p3) = modGlobal.ConferenceList.Item(C).ConferenceID
                iPrestige(p3) = modGlobal.ConferenceList.Item(C).Prestige
            End If
        Next C

        ' Bubble sort, descending by prestige, swapping IDs in step, so Important(1) ends as the
        ' most prestigious conference.
        For C = 1 To p3
            For P = 1 To p3 - 1
                If iPrestige(P) < iPrestige(P + 1) Then
                    irordSpot = iPrestige(P)
                    iPrestige(P) = iPrestige(P + 1)
                    iPrestige(P + 1) = irordSpot
                    p4 = Important(P)
                    Important(P) = Important(P + 1)
                    Important(P + 1) = p4
                End If
            Next P
        Next C

        ' p1 is 1 to 10. Values 1-4 pair prestige ranks 9/10, 11/12, 13/14 and 15/16. Values 5-8
        ' pair 9/11, 10/12, 13/15 and 14/16. Values 9-10 pair 9/12, 10/14, 11/15 and 13/16.
        ' Conferences ranked 1 to 8 or below 16 never take part.
        p1 = VB.Int(VB.Rnd() * 10) + 1
        If p1 <= 4 Then
            For P = 9 To 16
                Champ(P - 8) = Important(P)
            Next P
        ElseIf p1 <= 8 Then
            Champ(1) = Important(9)
            Champ(2) = Important(11)
            Champ(3) = Important(10)
            Champ(4) = Important(12)
            Champ(5) = Important(13)
            Champ(6) = Important(15)
            Champ(7) = Important(14)
            Champ(8) = Important(16)
        Else
            Champ(1) = Important(9)
            Champ(2) = Important(12)
            Champ(3) = Important(10)
            Champ(4) = Important(14)
            Champ(5) = Important(11)
            Champ(6) = Important(15)
            Champ(7) = Important(13)
            Champ(8) = Important(16)
        End If

        ' For each of the four pairs, odd Champ entries fill WTeam/BWin and even entries fill
        ' LTeam/BLose, with team RPI as the sort key. Champ holds ConferenceIDs, which are used as
        ' ConferenceList keys.
        For C = 1 To 4
            For P = 1 To 16
                WTeam(P) = 0
                LTeam(P) = 0
                BWin(P) = 0
                BLose(P) = 0
            Next P
            For P = 1 To modGlobal.ConferenceList.Item(Champ(C * 2 - 1)).NumTeams
                WTeam(P) = modGlobal.ConferenceList.Item(Champ(C * 2 - 1)).GetTeams(P)
                BWin(P) = modGlobal.TeamList.Item(WTeam(P)).RPI
            Next P
            For P = 1 To modGlobal.ConferenceList.Item(Champ(C * 2)).NumTeams
                LTeam(P) = modGlobal.ConferenceList.Item(Champ(C * 2)).GetTeams(P)
                BLose(P) = modGlobal.TeamList.Item(LTeam(P)).RPI
            Next P
            ' Both lists are bubble-sorted by RPI, highest first, keeping team IDs aligned with
            ' their RPI values.
            For L = 1 To modGlobal.ConferenceList.Item(Champ(C * 2 - 1)).NumTeams
                For P = 1 To modGlobal.ConferenceList.Item(Champ(C * 2 - 1)).NumTeams - 1
                    If BWin(P) < BWin(P + 1) Then
                        Variable_1 = BWin(P)
                        BWin(P) = BWin(P + 1)
                        BWin(P + 1) = Variable_1
                        irordSpot = WTeam(P)
                        WTeam(P) = WTeam(P + 1)
                        WTeam(P + 1) = irordSpot
                    End If
                Next P
            Next L
            For L = 1 To modGlobal.ConferenceList.Item(Champ(C * 2)).NumTeams
                For P = 1 To modGlobal.ConferenceList.Item(Champ(C * 2)).NumTeams - 1
                    If BLose(P) < BLose(P + 1) Then
                        Variable_1 = BLose(P)
                        BLose(P) = BLose(P + 1)
                        BLose(P + 1) = Variable_1
                        irordSpot = LTeam(P)
                        LTeam(P) = LTeam(P + 1)
                        LTeam(P + 1) = irordSpot
                    End If
                Next P
            Next L
            ' The P-th best team of one conference meets the P-th best of the other, for the top
            ' six of each. The higher RPI hosts, and on a tie the team from the even Champ
            ' conference hosts.
            For P = 1 To 6
                If modGlobal.TeamList.Item(WTeam(P)).RPI > modGlobal.TeamList.Item(LTeam(P)).RPI Then
                    Iteam1 = WTeam(P)
                    p1 = LTeam(P)
                Else
                    Iteam1 = LTeam(P)
                    p1 = WTeam(P)
                End If
                ' The visiting team records its host's team ID in BracketBuster.
                modGlobal.TeamList.Item(p1).BracketBuster = Iteam1
                Bust = New clsSchedule
                With Bust
                    ' Each game goes on schedule day 99, locked, flagged as tournament number 100
                    ' with no seeds, and takes the next free GameNo.
                    .GameDate = 99
                    .Home = Iteam1
                    .HomeSeed = 0
                    .Locked = True
                    .Tournament = True
                    .TournamentNumber = 100
                    .Visitor = p1
                    .VisitorSeed = 0
                    lGameNo = lGameNo + 1
                    .GameNo = lGameNo
                    modGlobal.ScheduleList(99).Add(Bust)
                End With
            Next P
        Next C

        ' g_iProgress is set to 1 once all 24 games (four pairs of six) have been added.
        modGlobal.g_iProgress = 1

    End Sub

End Class
