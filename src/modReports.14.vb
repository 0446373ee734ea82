' Ranks one block of teams held in the shared parallel standings arrays, using slot 17 of each
' array as swap space. The caller must fill GetID, GetWins, GetLosses and GetPct for the range;
' GetGB is always recomputed here. Games behind is worked out from wins and losses against the top
' slot, and a bubble sort orders the block by games behind, then percentage, then win-loss margin.
' The second stage reorders exact games-behind ties by head-to-head results read from
' ScheduleList, then by head-to-head points, then by TeamList RPI. Games behind is recomputed
' after each stage so that it matches the current top team.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.ControlChars
Partial Module modReports
    ''' <summary>
    ''' Orders slots firstTeam to firstTeam+teamCount-1 of the parallel arrays GetID, GetWins, GetLosses, GetPct
    ''' and GetGB, which are always swapped together. Slot 17 is scratch space for every swap, so the
    ''' sorted range must not include it.
    ''' </summary>
    Private Sub SortStandings(ByVal teamCount As Short, ByVal firstTeam As Short)
        Dim pass As Short
        ' The Short counters headWins, headLosses, pointsFor and pointsAgainst hold head-to-head
        ' totals for one adjacent pair and are reset for each tied pair.
        Dim i, j, o, game, headWins, headLosses, pointsFor, pointsAgainst As Short

        GetGB(firstTeam) = 0
        For i = firstTeam + 1 To firstTeam + teamCount - 1 Step 1
            ' Half the win gap plus half the loss gap against the team in firstTeam. With a 10-4
            ' leader and an 8-6 team, this gives (10-8)/2 + (6-4)/2 = 2. A 9-4 team under that
            ' leader gives 0.5.
            GetGB(i) = ((GetWins(firstTeam) - GetWins(i)) / 2) + ((GetLosses(i) - GetLosses(firstTeam)) / 2)
        Next i

        ' Bubble sort over teamCount passes. It sorts ascending by GetGB, puts the larger GetPct first
        ' on an GetGB tie, and puts the larger GetWins minus GetLosses first when GetPct ties.
        For j = 1 To teamCount Step 1
            ' Stopping one short of the last slot keeps o+1 inside the range. Running teamCount
            ' passes lets the largest value move the full length. A teamCount of 0 or 1 makes no
            ' comparisons.
            For o = firstTeam To firstTeam + teamCount - 2 Step 1
                ' These first values are measured against whichever team started in firstTeam, so
                ' they can be negative. The order is still right because the gap between two
                ' teams' values depends only on their wins minus losses. For example, an 8-6 team
                ' in firstTeam and a 10-4 team below it give 0 and -2, so the 10-4 team moves up.
                If GetGB(o) > GetGB(o + 1) Then
                    ' GetGB must move with its team so the tie checks below compare the right pair.
                    GetGB(17) = GetGB(o)
                    GetGB(o) = GetGB(o + 1)
                    GetGB(o + 1) = GetGB(17)
                    GetPct(17) = GetPct(o)
                    GetPct(o) = GetPct(o + 1)
                    GetPct(o + 1) = GetPct(17)
                    GetID(17) = GetID(o)
                    GetID(o) = GetID(o + 1)
                    GetID(o + 1) = GetID(17)
                    GetLosses(17) = GetLosses(o)
                    GetLosses(o) = GetLosses(o + 1)
                    GetLosses(o + 1) = GetLosses(17)
                    GetWins(17) = GetWins(o)
                    GetWins(o) = GetWins(o + 1)
                    GetWins(o + 1) = GetWins(17)
                ElseIf GetGB(o) = GetGB(o + 1) Then
                    If GetPct(o) < GetPct(o + 1) Then
                        GetGB(17) = GetGB(o)
                        GetGB(o) = GetGB(o + 1)
                        GetGB(o + 1) = GetGB(17)
                        GetPct(17) = GetPct(o)
                        GetPct(o) = GetPct(o + 1)
                        GetPct(o + 1) = GetPct(17)
                        GetID(17) = GetID(o)
                        GetID(o) = GetID(o + 1)
                        GetID(o + 1) = GetID(17)
                        GetLosses(17) = GetLosses(o)
                        GetLosses(o) = GetLosses(o + 1)
                        GetLosses(o + 1) = GetLosses(17)
                        GetWins(17) = GetWins(o)
                        GetWins(o) = GetWins(o + 1)
                        GetWins(o + 1) = GetWins(17)
                    End If

                End If
                ' This check runs after the first two on whatever pair now sits at o and o+1, and
                ' it is not limited to pairs with equal GetGB.
                If GetPct(o) = GetPct(o + 1) Then
                    If (GetWins(o) - GetLosses(o)) < (GetWins(o + 1) - GetLosses(o + 1)) Then
                        GetGB(17) = GetGB(o)
                        GetGB(o) = GetGB(o + 1)
                        GetGB(o + 1) = GetGB(17)
                        GetPct(17) = GetPct(o)
                        GetPct(o) = GetPct(o + 1)
                        GetPct(o + 1) = GetPct(17)
                        GetID(17) = GetID(o)
                        GetID(o) = GetID(o + 1)
                        GetID(o + 1) = GetID(17)
                        GetLosses(17) = GetLosses(o)
                        GetLosses(o) = GetLosses(o + 1)
                        GetLosses(o + 1) = GetLosses(17)
                        GetWins(17) = GetWins(o)
                        GetWins(o) = GetWins(o + 1)
                        GetWins(o + 1) = GetWins(17)
                    End If
                End If


            Next o
        Next j

        ' Re-measured against the team now in firstTeam so that the leader reads 0. In the earlier
        ' example, 0 and -2 become 0 and 2.
        GetGB(firstTeam) = 0
        For i = firstTeam + 1 To firstTeam + teamCount - 1 Step 1
            GetGB(i) = ((GetWins(firstTeam) - GetWins(i)) / 2) + ((GetLosses(i) - GetLosses(firstTeam)) / 2)
        Next i
        ' This stage only changes the order of neighbours whose GetGB is exactly equal.
        For pass = 1 To teamCount Step 1
            For o = firstTeam To firstTeam + teamCount - 2 Step 1
                ' Ties are settled only between neighbours, one pair at a time. Three tied teams
                ' are therefore ordered by repeated pairwise swaps across the passes, not compared
                ' as a group.
                If GetGB(o) = GetGB(o + 1) Then
                    headWins = 0
                    headLosses = 0
                    pointsFor = 0
                    pointsAgainst = 0
                    ' Schedule lists 43 to 106 are searched. Each list's first item is skipped
                    ' because game starts at 2, and a list with fewer than two items adds nothing.
                    For j = 43 To 106 Step 1
                        For game = 2 To ScheduleList(j).Count Step 1
                            ' All four totals are kept from the point of view of the team at slot
                            ' o, whether it played at home or away.
                            If ScheduleList(j).Item(game).Home = GetID(o) And ScheduleList(j).Item(game).Visitor = GetID(o + 1) Then
                                ' A level score is not a home win, so it counts as a loss for the
                                ' home side here and as a win for the visitor in the branch below.
                                If ScheduleList(j).Item(game).HomeScore > ScheduleList(j).Item(game).VisitorScore Then
                                    headWins += 1
                                Else
                                    headLosses += 1
                                End If
                                pointsFor += ScheduleList(j).Item(game).HomeScore
                                pointsAgainst += ScheduleList(j).Item(game).VisitorScore
                            ElseIf ScheduleList(j).Item(game).Visitor = GetID(o) And ScheduleList(j).Item(game).Home = GetID(o + 1) Then
                                If ScheduleList(j).Item(game).HomeScore > ScheduleList(j).Item(game).VisitorScore Then
                                    headLosses += 1
                                Else
                                    headWins += 1
                                End If
                                pointsFor += ScheduleList(j).Item(game).VisitorScore
                                pointsAgainst += ScheduleList(j).Item(game).HomeScore
                            End If
                        Next game
                    Next j
                    ' The pair swaps only when the lower team leads the head-to-head. For example,
                    ' headWins 1 and headLosses 2 swaps, while 2 and 1 keeps the order. Only an
                    ' even series moves on to points and then RPI.
                    If headWins <= headLosses Then
                        If headLosses > headWins Then
                            GetGB(17) = GetGB(o)
                            GetGB(o) = GetGB(o + 1)
                            GetGB(o + 1) = GetGB(17)
                            GetPct(17) = GetPct(o)
                            GetPct(o) = GetPct(o + 1)
                            GetPct(o + 1) = GetPct(17)
                            GetID(17) = GetID(o)
                            GetID(o) = GetID(o + 1)
                            GetID(o + 1) = GetID(17)
                            GetLosses(17) = GetLosses(o)
                            GetLosses(o) = GetLosses(o + 1)
                            GetLosses(o + 1) = GetLosses(17)
                            GetWins(17) = GetWins(o)
                            GetWins(o) = GetWins(o + 1)
                            GetWins(o + 1) = GetWins(17)
                        ElseIf pointsFor <= pointsAgainst Then
                            ' With head-to-head even, the team that scored more in those games
                            ' goes first. Equal points fall through to RPI.
                            If pointsAgainst > pointsFor Then
                                GetGB(17) = GetGB(o)
                                GetGB(o) = GetGB(o + 1)
                                GetGB(o + 1) = GetGB(17)
                                GetPct(17) = GetPct(o)
                                GetPct(o) = GetPct(o + 1)
                                GetPct(o + 1) = GetPct(17)
                                GetID(17) = GetID(o)
                                GetID(o) = GetID(o + 1)
                                GetID(o + 1) = GetID(17)
                                GetLosses(17) = GetLosses(o)
                                GetLosses(o) = GetLosses(o + 1)
                                GetLosses(o + 1) = GetLosses(17)
                                GetWins(17) = GetWins(o)
                                GetWins(o) = GetWins(o + 1)
                                GetWins(o + 1) = GetWins(17)
                            ElseIf TeamList.Item(GetID(o + 1)).RPI > TeamList.Item(GetID(o)).RPI Then
                                GetGB(17) = GetGB(o)
                                GetGB(o) = GetGB(o + 1)
                                GetGB(o + 1) = GetGB(17)
                                GetPct(17) = GetPct(o)
                                GetPct(o) = GetPct(o + 1)
                                GetPct(o + 1) = GetPct(17)
                                GetID(17) = GetID(o)
                                GetID(o) = GetID(o + 1)
                                GetID(o + 1) = GetID(17)
                                GetLosses(17) = GetLosses(o)
                                GetLosses(o) = GetLosses(o + 1)
                                GetLosses(o + 1) = GetLosses(17)
                                GetWins(17) = GetWins(o)
                                GetWins(o) = GetWins(o + 1)
                                GetWins(o + 1) = GetWins(17)
                            End If
                        End If
                    End If

                End If

            Next o
        Next pass

        ' Recomputed once more so the GetGB column matches the final order.
        GetGB(firstTeam) = 0
        For i = firstTeam + 1 To firstTeam + teamCount - 1 Step 1
            ' Uses the same half-gap formula, so a 9-5 team under a 10-4 leader reads 1/2 + 1/2 =
            ' 1.
            GetGB(i) = ((GetWins(firstTeam) - GetWins(i)) / 2) + ((GetLosses(i) - GetLosses(firstTeam)) / 2)
        Next i
    End Sub
End Module
