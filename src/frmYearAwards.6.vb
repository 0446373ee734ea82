' Closes out a season for the coaching staff. It counts appearances in fixed postseason schedule
' slots toward team and head-coach tallies, and ages every coach. For each coach attached to a
' team, it updates career counters, appends a CoachHistory row to the working save database, and
' turns the season's accumulated recruiting, scouting and development points into capped rating
' gains. ScheduleList is indexed by fixed slot numbers (121 to 142), and games within a slot are
' told apart by TournamentNumber. Team Wins, Losses, Rank and the postseason games are read as
' they stand, so they must still hold the finished season when this runs.
Option Strict Off
Option Explicit On

Partial Public Class frmYearAwards
    Inherits LoadOnceForm
    '==========================================================
    '= shared Variables =
    '==========================================================
    Dim db As DAO.Database
    ''' <summary>
    ''' Module-level DAO handles. AdvanceCoaches opens both for each coach that gets a history row
    ''' and closes them again before moving to the next coach.
    ''' </summary>
    Dim rs As DAO.Recordset

    Private Sub AdvanceCoaches()
        'advances to next year -- part 3 of 3
        Dim LoopC As Short
        Dim LoopT As Short
        Dim LoopCO As Short
        Dim LoopDP As Short
        ' Elements 1 and 2 hold the offense and defense shares of the skill gain.
        Dim TempArray(2) As Short
        Dim T As Short
        Dim tempstr1 As String
        Dim tmpint As Short
        Dim RndInt As Short
        ' Set to W or L only when a team's last game sits in a tournament's final slot, and read
        ' only in that same case. A value left over from an earlier coach therefore never reaches
        ' a label.
        Dim HoldWin As String

        'increment games won in role for active teams based on Postseason results

        HoldWin = ""

        ' Every team listed as home or visitor in slots 131 and 132 gets one TeamSweet16s per
        ' game, and its GetCoachID(1) coach gets one Sweet16s. A team appearing in both slots is
        ' counted twice.
        For LoopC = 131 To 132
            For LoopT = 1 To ScheduleList(LoopC).Count
                'get total games won by coaches in each round
                TeamList.Item(ScheduleList(LoopC).Item(LoopT).Home).TeamSweet16s = TeamList.Item(ScheduleList(LoopC).Item(LoopT).Home).TeamSweet16s + 1
                TeamList.Item(ScheduleList(LoopC).Item(LoopT).Visitor).TeamSweet16s = TeamList.Item(ScheduleList(LoopC).Item(LoopT).Visitor).TeamSweet16s + 1
                CoachList.Item(TeamList.Item(ScheduleList(LoopC).Item(LoopT).Home).GetCoachID(1)).Sweet16s = CoachList.Item(TeamList.Item(ScheduleList(LoopC).Item(LoopT).Home).GetCoachID(1)).Sweet16s + 1
                CoachList.Item(TeamList.Item(ScheduleList(LoopC).Item(LoopT).Visitor).GetCoachID(1)).Sweet16s = CoachList.Item(TeamList.Item(ScheduleList(LoopC).Item(LoopT).Visitor).GetCoachID(1)).Sweet16s + 1
            Next LoopT
        Next LoopC

        ' Same tally for both sides of each game in slot 140, feeding TeamFinal4s and the
        ' GetCoachID(1) coach's Final4s.
        For LoopT = 1 To ScheduleList(140).Count
            'get total games won by coaches in each round
            TeamList.Item(ScheduleList(140).Item(LoopT).Home).TeamFinal4s = TeamList.Item(ScheduleList(140).Item(LoopT).Home).TeamFinal4s + 1
            TeamList.Item(ScheduleList(140).Item(LoopT).Visitor).TeamFinal4s = TeamList.Item(ScheduleList(140).Item(LoopT).Visitor).TeamFinal4s + 1
            CoachList.Item(TeamList.Item(ScheduleList(140).Item(LoopT).Home).GetCoachID(1)).Final4s = CoachList.Item(TeamList.Item(ScheduleList(140).Item(LoopT).Home).GetCoachID(1)).Final4s + 1
            CoachList.Item(TeamList.Item(ScheduleList(140).Item(LoopT).Visitor).GetCoachID(1)).Final4s = CoachList.Item(TeamList.Item(ScheduleList(140).Item(LoopT).Visitor).GetCoachID(1)).Final4s + 1
        Next LoopT
        'next: handle normal advancemnet
        For LoopC = 1 To CoachList.Count 'increment age of all coaches in league -- inactive coaches included
            ' Age is the only change for coaches with TeamID 0 or less. Everything below applies
            ' to coaches with TeamID > 0.
            CoachList.Item(LoopC).CoachAge = CoachList.Item(LoopC).CoachAge + 1
            If CoachList.Item(LoopC).TeamID > 0 Then 'deal with ACTIVE coaches
                'increment experience stat, two winseasons stat if teams this coach is head coach of
                If TeamList.Item(CoachList.Item(LoopC).TeamID).GetCoachID(1) = CoachList.Item(LoopC).CoachID Then
                    ' Only the coach in staff slot 1 gains experience, and that coach gains a
                    ' twenty-win season when the team won 20 or more games.
                    CoachList.Item(LoopC).CoachExperience = CoachList.Item(LoopC).CoachExperience + 1
                    If TeamList.Item(CoachList.Item(LoopC).TeamID).Wins >= 20 Then CoachList.Item(LoopC).TwentyWinSeasons = CoachList.Item(LoopC).TwentyWinSeasons + 1
                End If

                'increment coach history
                If TeamList.Item(CoachList.Item(LoopC).TeamID).GetCoachID(1) = CoachList.Item(LoopC).CoachID Or TeamList.Item(CoachList.Item(LoopC).TeamID).GetCoachID(2) = CoachList.Item(LoopC).CoachID Or TeamList.Item(CoachList.Item(LoopC).TeamID).GetCoachID(3) = CoachList.Item(LoopC).CoachID _
                Or TeamList.Item(CoachList.Item(LoopC).TeamID).GetCoachID(4) = CoachList.Item(LoopC).CoachID Then
                    ' A row is written for a coach found in any of the team's four staff slots.
                    ' The database is opened exclusive and writable once per coach, and each pass
                    ' only appends, leaving earlier seasons' rows in place.
                    db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, False)
                    rs = db.OpenRecordset("CoachHistory")
                    'add single record to table - dont not clear existing data
                    rs.AddNew()
                    rs.Fields("Season").Value = League.SeasonID
                    ' Staff slots 1 to 4 map to the HC, 1st, 2nd and 3rd assistant labels. The
                    ' enclosing If guarantees one of these branches matches.
                    If TeamList.Item(CoachList.Item(LoopC).TeamID).GetCoachID(1) = CoachList.Item(LoopC).CoachID Then
                        rs.Fields("Team").Value = TeamList.Item(CoachList.Item(LoopC).TeamID).GetSchoolName() & " (HC)"
                    ElseIf TeamList.Item(CoachList.Item(LoopC).TeamID).GetCoachID(2) = CoachList.Item(LoopC).CoachID Then
                        rs.Fields("Team").Value = TeamList.Item(CoachList.Item(LoopC).TeamID).GetSchoolName() & " (1st Asst)"
                    ElseIf TeamList.Item(CoachList.Item(LoopC).TeamID).GetCoachID(3) = CoachList.Item(LoopC).CoachID Then
                        rs.Fields("Team").Value = TeamList.Item(CoachList.Item(LoopC).TeamID).GetSchoolName() & " (2nd Asst)"
                    ElseIf TeamList.Item(CoachList.Item(LoopC).TeamID).GetCoachID(4) = CoachList.Item(LoopC).CoachID Then
                        rs.Fields("Team").Value = TeamList.Item(CoachList.Item(LoopC).TeamID).GetSchoolName() & " (3rd Asst)"
                    End If
                    rs.Fields("TeamID").Value = CoachList.Item(LoopC).TeamID
                    rs.Fields("CoachName").Value = CoachList.Item(LoopC).GetFirstName() & " " & CoachList.Item(LoopC).GetLastName()
                    ' The history row identifies the coach by UniqueCID, not by the CoachID used
                    ' to match staff slots.
                    rs.Fields("CoachID").Value = CoachList.Item(LoopC).UniqueCID
                    rs.Fields("Wins").Value = TeamList.Item(CoachList.Item(LoopC).TeamID).Wins
                    rs.Fields("Losses").Value = TeamList.Item(CoachList.Item(LoopC).TeamID).Losses
                    rs.Fields("ConfWins").Value = TeamList.Item(CoachList.Item(LoopC).TeamID).ConfWins
                    rs.Fields("ConfLosses").Value = TeamList.Item(CoachList.Item(LoopC).TeamID).ConfLosses
                    ' determine postseason tournament and result for history purposes
                    tempstr1 = ""
                    ' These scans find which event the team played in by searching the early slots
                    ' for its games with TournamentNumber 91, 92 or 10. They run in that order and
                    ' each match overwrites tempstr1, so a main-tournament game wins over the
                    ' others. A team found in none of them keeps an empty string, matches no
                    ' branch below, and gets an empty Postseason value.
                    For LoopT = 121 To 122
                        For LoopDP = 1 To ScheduleList(LoopT).Count
                            If (ScheduleList(LoopT).Item(LoopDP).Home = CoachList.Item(LoopC).TeamID Or ScheduleList(LoopT).Item(LoopDP).Visitor = CoachList.Item(LoopC).TeamID) And ScheduleList(LoopT).Item(LoopDP).TournamentNumber = 91 Then tempstr1 = League.GetSecondTourn() & " Tournament"
                        Next LoopDP
                    Next LoopT
                    For LoopT = 122 To 123
                        For LoopDP = 1 To ScheduleList(LoopT).Count
                            If (ScheduleList(LoopT).Item(LoopDP).Home = CoachList.Item(LoopC).TeamID Or ScheduleList(LoopT).Item(LoopDP).Visitor = CoachList.Item(LoopC).TeamID) And ScheduleList(LoopT).Item(LoopDP).TournamentNumber = 92 Then tempstr1 = League.GetThirdTourn() & " Tournament"
                        Next LoopDP
                    Next LoopT
                    For LoopT = 122 To 125
                        For LoopDP = 1 To ScheduleList(LoopT).Count
                            If (ScheduleList(LoopT).Item(LoopDP).Home = CoachList.Item(LoopC).TeamID Or ScheduleList(LoopT).Item(LoopDP).Visitor = CoachList.Item(LoopC).TeamID) And ScheduleList(LoopT).Item(LoopDP).TournamentNumber = 10 Then tempstr1 = League.GetMainTourn() & " Tournament"
                        Next LoopDP
                    Next LoopT
                    If tempstr1 = League.GetSecondTourn() & " Tournament" Then
                        tmpint = 121
                        ' When the scan ends, tmpint holds the highest slot from 121 to 138
                        ' containing one of this team's TournamentNumber 91 games, which shows how
                        ' far the team went. Reaching slot 138 also records whether it won that
                        ' game.
                        For LoopT = 121 To 138
                            For LoopDP = 1 To ScheduleList(LoopT).Count
                                If (ScheduleList(LoopT).Item(LoopDP).Home = CoachList.Item(LoopC).TeamID Or ScheduleList(LoopT).Item(LoopDP).Visitor = CoachList.Item(LoopC).TeamID) And ScheduleList(LoopT).Item(LoopDP).TournamentNumber = 91 Then
                                    tmpint = LoopT
                                    If LoopT = 138 Then
                                        HoldWin = "L"
                                        ' Scores are compared strictly, so an equal score leaves
                                        ' HoldWin as L.
                                        If ScheduleList(LoopT).Item(LoopDP).Home = CoachList.Item(LoopC).TeamID And ScheduleList(LoopT).Item(LoopDP).HomeScore > ScheduleList(LoopT).Item(LoopDP).VisitorScore Then HoldWin = "W"
                                        If ScheduleList(LoopT).Item(LoopDP).Visitor = CoachList.Item(LoopC).TeamID And ScheduleList(LoopT).Item(LoopDP).VisitorScore > ScheduleList(LoopT).Item(LoopDP).HomeScore Then HoldWin = "W"
                                    End If
                                End If
                            Next LoopDP
                        Next LoopT
                        ' Slot ranges map to round names. For example, a last game in slot 127
                        ' gives " (Quarterfinals)", and slot 138 with a win gives " (Champions)".
                        ' A last slot of 130 to 135 or 137 matches none of the branches and gets
                        ' no round suffix.
                        If tmpint <= 122 Then
                            tempstr1 = tempstr1 & " (1st Round)"
                        ElseIf tmpint <= 124 Then
                            tempstr1 = tempstr1 & " (2nd Round)"
                        ElseIf tmpint <= 129 Then
                            tempstr1 = tempstr1 & " (Quarterfinals)"
                        ElseIf tmpint = 136 Then
                            tempstr1 = tempstr1 & " (Semifinals)"
                        ElseIf tmpint = 138 Then
                            If HoldWin = "L" Then
                                tempstr1 = tempstr1 & " (Finals)"
                            Else
                                tempstr1 = tempstr1 & " (Champions)"
                            End If
                        End If
                    ElseIf tempstr1 = League.GetThirdTourn() & " Tournament" Then
                        tmpint = 122
                        ' Same scheme for TournamentNumber 92 over slots 122 to 137. The search
                        ' starts at 122 and the final is decided at slot 137.
                        For LoopT = 122 To 137
                            For LoopDP = 1 To ScheduleList(LoopT).Count
                                If (ScheduleList(LoopT).Item(LoopDP).Home = CoachList.Item(LoopC).TeamID Or ScheduleList(LoopT).Item(LoopDP).Visitor = CoachList.Item(LoopC).TeamID) And ScheduleList(LoopT).Item(LoopDP).TournamentNumber = 92 Then
                                    tmpint = LoopT
                                    If LoopT = 137 Then
                                        HoldWin = "L"
                                        If ScheduleList(LoopT).Item(LoopDP).Home = CoachList.Item(LoopC).TeamID And ScheduleList(LoopT).Item(LoopDP).HomeScore > ScheduleList(LoopT).Item(LoopDP).VisitorScore Then HoldWin = "W"
                                        If ScheduleList(LoopT).Item(LoopDP).Visitor = CoachList.Item(LoopC).TeamID And ScheduleList(LoopT).Item(LoopDP).VisitorScore > ScheduleList(LoopT).Item(LoopDP).HomeScore Then HoldWin = "W"
                                    End If
                                End If
                            Next LoopDP
                        Next LoopT
                        ' A last game in slot 126 gives " (Quarterfinals)", and 135 gives "
                        ' (Semifinals)". Slots 131 to 134 and 136 get no round suffix.
                        If tmpint <= 123 Then
                            tempstr1 = tempstr1 & " (1st Round)"
                        ElseIf tmpint <= 130 Then
                            tempstr1 = tempstr1 & " (Quarterfinals)"
                        ElseIf tmpint = 135 Then
                            tempstr1 = tempstr1 & " (Semifinals)"
                        ElseIf tmpint = 137 Then
                            If HoldWin = "L" Then
                                tempstr1 = tempstr1 & " (Finals)"
                            Else
                                tempstr1 = tempstr1 & " (Champions)"
                            End If
                        End If
                    ElseIf tempstr1 = League.GetMainTourn() & " Tournament" Then
                        tmpint = 122
                        ' Same search for main-tournament games (TournamentNumber 10) over slots
                        ' 122 to 142, with slot 142 deciding Finals or Champions.
                        For LoopT = 122 To 142
                            For LoopDP = 1 To ScheduleList(LoopT).Count
                                If (ScheduleList(LoopT).Item(LoopDP).Home = CoachList.Item(LoopC).TeamID Or ScheduleList(LoopT).Item(LoopDP).Visitor = CoachList.Item(LoopC).TeamID) And ScheduleList(LoopT).Item(LoopDP).TournamentNumber = 10 Then
                                    tmpint = LoopT
                                    If LoopT = 142 Then
                                        HoldWin = "L"
                                        If ScheduleList(LoopT).Item(LoopDP).Home = CoachList.Item(LoopC).TeamID And ScheduleList(LoopT).Item(LoopDP).HomeScore > ScheduleList(LoopT).Item(LoopDP).VisitorScore Then HoldWin = "W"
                                        If ScheduleList(LoopT).Item(LoopDP).Visitor = CoachList.Item(LoopC).TeamID And ScheduleList(LoopT).Item(LoopDP).VisitorScore > ScheduleList(LoopT).Item(LoopDP).HomeScore Then HoldWin = "W"
                                    End If
                                End If
                            Next LoopDP
                        Next LoopT
                        ' A last game in slot 122 is the Play-In. The ranges then run through
                        ' Round of 8 (slots 133 to 134), with 140 as Semifinals; for example, slot
                        ' 130 gives " (Round of 16)". Slots 135 to 139 and 141 get no round
                        ' suffix.
                        If tmpint = 122 Then
                            tempstr1 = tempstr1 & " (Play-In)"
                        ElseIf tmpint <= 125 Then
                            tempstr1 = tempstr1 & " (1st Round)"
                        ElseIf tmpint <= 127 Then
                            tempstr1 = tempstr1 & " (2nd Round)"
                        ElseIf tmpint <= 132 Then
                            tempstr1 = tempstr1 & " (Round of 16)"
                        ElseIf tmpint <= 134 Then
                            tempstr1 = tempstr1 & " (Round of 8)"
                        ElseIf tmpint = 140 Then
                            tempstr1 = tempstr1 & " (Semifinals)"
                        ElseIf tmpint = 142 Then
                            If HoldWin = "L" Then
                                tempstr1 = tempstr1 & " (Finals)"
                            Else
                                tempstr1 = tempstr1 & " (Champions)"
                            End If
                        End If
                    End If
                    ' Labels longer than 50 characters are cut to their first 50 and trimmed
                    ' before being stored.
                    If Len(tempstr1) <= 50 Then
                        rs.Fields("Postseason").Value = tempstr1
                    Else : rs.Fields("Postseason").Value = Trim(Mid(tempstr1, 1, 50))
                    End If

                    rs.Fields("Rank").Value = TeamList.Item(CoachList.Item(LoopC).TeamID).Rank
                    ' Saves the new row, then releases both handles before the next coach is
                    ' processed.
                    rs.Update(1)
                    rs.Close()
                    db.Close()
                End If
                ' Int(Rnd() * 100 + 1) yields 1 to 100, so values up to 50 grant a bonus point
                ' about half the time.
                RndInt = Int((Rnd() * 100) + 1)
                If RndInt <= 50 Then
                    LoopCO = 1
                Else : LoopCO = 0
                End If
                ' The recruiting gain is the bonus plus one per full 10 RecPoints. For example, 37
                ' RecPoints gives 3, or 4 with the bonus.
                LoopCO = LoopCO + Int(CoachList.Item(LoopC).RecPoints / 10)
                'add recruiting points if there is capacity
                If CoachList.Item(LoopC).GetRecruiting(1) + LoopCO > CoachList.Item(LoopC).GetRecruiting(2) Then
                    ' GetRecruiting(2) acts as the ceiling for GetRecruiting(1). Any result above
                    ' it, including a current value already past it, is set to the ceiling
                    ' instead.
                    CoachList.Item(LoopC).SetRecruiting(CoachList.Item(LoopC).GetRecruiting(2), 1)
                Else : CoachList.Item(LoopC).SetRecruiting((CoachList.Item(LoopC).GetRecruiting(1) + LoopCO), 1)
                End If
                CoachList.Item(LoopC).RecPoints = 0 'reset recruiting points
                RndInt = Int((Rnd() * 100) + 1)
                If RndInt <= 50 Then
                    LoopCO = 1
                Else : LoopCO = 0
                End If
                ' Scouting uses the same coin-flip bonus but needs 500 points per step, so 1200
                ' ScoutPoints gives 2 or 3. The result is capped by GetScouting(2).
                LoopCO = LoopCO + Int(CoachList.Item(LoopC).ScoutPoints / 500)
                'add scouting points if there is capacity
                If CoachList.Item(LoopC).GetScouting(1) + LoopCO > CoachList.Item(LoopC).GetScouting(2) Then
                    CoachList.Item(LoopC).SetScouting(CoachList.Item(LoopC).GetScouting(2), 1)
                Else : CoachList.Item(LoopC).SetScouting((CoachList.Item(LoopC).GetScouting(1) + LoopCO), 1)
                End If
                CoachList.Item(LoopC).ScoutPoints = 0 'reset scouting points

                'determine how many development points are available based on postseason results, etc
                T = 0 'use T to hold available points
                ' T is a postseason bonus. Either team in the first game of slot 142 gets 40, and
                ' the winner gets 50; the home side needs the higher score, otherwise the
                ' visitor's side gets 50. Teams in the first two games of slot 140 get 40. Other
                ' teams get 10 for a winning record, 20 for 20 or more wins, or 30 if listed in
                ' the first four games of slot 131 or 132. The code expects these slots to hold at
                ' least that many games.
                If ScheduleList(142).Item(1).Home = CoachList.Item(LoopC).TeamID Or ScheduleList(142).Item(1).Visitor = CoachList.Item(LoopC).TeamID Then
                    T = 40 'F4
                    If ScheduleList(142).Item(1).HomeScore > ScheduleList(142).Item(1).VisitorScore Then
                        If ScheduleList(142).Item(1).Home = CoachList.Item(LoopC).TeamID Then T = 50
                    Else
                        If ScheduleList(142).Item(1).Visitor = CoachList.Item(LoopC).TeamID Then T = 50
                    End If
                ElseIf ScheduleList(140).Item(1).Home = CoachList.Item(LoopC).TeamID Or ScheduleList(140).Item(1).Visitor = CoachList.Item(LoopC).TeamID Or ScheduleList(140).Item(2).Home = CoachList.Item(LoopC).TeamID Or ScheduleList(140).Item(2).Visitor = CoachList.Item(LoopC).TeamID Then
                    T = 40 'F4
                Else
                    ' The later checks overwrite T, so the highest matching tier is kept.
                    If TeamList.Item(CoachList.Item(LoopC).TeamID).Wins > TeamList.Item(CoachList.Item(LoopC).TeamID).Losses Then T = 10
                    If TeamList.Item(CoachList.Item(LoopC).TeamID).Wins >= 20 Then T = 20
                    For LoopDP = 1 To 4
                        If (ScheduleList(131).Item(LoopDP).Home = CoachList.Item(LoopC).TeamID Or ScheduleList(131).Item(LoopDP).Visitor = CoachList.Item(LoopC).TeamID) Then T = 30
                    Next LoopDP
                    For LoopDP = 1 To 4
                        If (ScheduleList(132).Item(LoopDP).Home = CoachList.Item(LoopC).TeamID Or ScheduleList(132).Item(LoopDP).Visitor = CoachList.Item(LoopC).TeamID) Then T = 30
                    Next LoopDP
                End If
                'adjust points if not head coach
                If TeamList.Item(CoachList.Item(LoopC).TeamID).GetCoachID(1) <> CoachList.Item(LoopC).CoachID Then T = Int(T * (CoachList.Item(LoopC).DevPoints / 26) / 2)

                'next line adds randomization
                RndInt = Int((Rnd() * 100) + 1)
                If RndInt <= 50 Then
                    LoopCO = 1
                Else
                    LoopCO = 0
                End If
                ' For a coach who is not in staff slot 1, T was first scaled by DevPoints/26 and
                ' halved; T 30 with 13 DevPoints becomes Int(30 * 0.5 / 2) = 7. The gain is the
                ' coin-flip bonus plus one per 15 of DevPoints plus T. A head coach with 25
                ' DevPoints and T 50 gets 5 or 6, capped by GetDevPlayer(2).
                LoopCO = LoopCO + Int((CoachList.Item(LoopC).DevPoints + T) / 15)
                'add development points if there is capacity
                If CoachList.Item(LoopC).GetDevPlayer(1) + LoopCO > CoachList.Item(LoopC).GetDevPlayer(2) Then
                    CoachList.Item(LoopC).SetDevPlayer(CoachList.Item(LoopC).GetDevPlayer(2), 1)
                Else
                    CoachList.Item(LoopC).SetDevPlayer((CoachList.Item(LoopC).GetDevPlayer(1) + LoopCO), 1)
                End If
                CoachList.Item(LoopC).DevPoints = 0 'reset Development points

                'improve coach profile points
                LoopCO = LoopCO * 2
                ' The development gain, taken before capping, has been doubled. It is split
                ' between offense and defense in proportion to GetOffSkill(2) and GetDefSkill(2),
                ' or evenly when both are zero. Example: a gain of 5 becomes 10, and with 60 and
                ' 40 offense gets Int(10 * 0.6) = 6.
                If CoachList.Item(LoopC).GetOffSkill(2) + CoachList.Item(LoopC).GetDefSkill(2) > 0 Then
                    TempArray(1) = Int(LoopCO * (CoachList.Item(LoopC).GetOffSkill(2) / (CoachList.Item(LoopC).GetOffSkill(2) + CoachList.Item(LoopC).GetDefSkill(2))))
                Else : TempArray(1) = Int(LoopCO / 2)
                End If
                ' Defense takes the remainder, so the two shares always add up to the doubled gain
                ' (4 in the example).
                TempArray(2) = LoopCO - TempArray(1)

                ' Each skill is capped at its index-2 value, the same way as the ratings above.
                If CoachList.Item(LoopC).GetOffSkill(1) + TempArray(1) > CoachList.Item(LoopC).GetOffSkill(2) Then
                    CoachList.Item(LoopC).SetOffSkill(CoachList.Item(LoopC).GetOffSkill(2), 1)
                Else
                    CoachList.Item(LoopC).SetOffSkill((CoachList.Item(LoopC).GetOffSkill(1) + TempArray(1)), 1)
                End If

                If CoachList.Item(LoopC).GetDefSkill(1) + TempArray(2) > CoachList.Item(LoopC).GetDefSkill(2) Then
                    CoachList.Item(LoopC).SetDefSkill(CoachList.Item(LoopC).GetDefSkill(2), 1)
                Else
                    CoachList.Item(LoopC).SetDefSkill((CoachList.Item(LoopC).GetDefSkill(1) + TempArray(2)), 1)
                End If

            End If
        Next LoopC

    End Sub


End Class
