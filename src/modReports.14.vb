Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.ControlChars
Partial Module modReports
    ''' <summary>
    ''' Orders slots firstTeam to firstTeam+teamCount-1 of the parallel arrays hsz, hta, htb, htc
    ''' and htd, which are always swapped together. Slot 17 is scratch space for every swap, so the
    ''' sorted range must not include it.
    ''' </summary>
    Private Sub hte(ByVal teamCount As Short, ByVal firstTeam As Short)
        Dim pass As Short
        Dim i, j, o, game, headWins, headLosses, pointsFor, pointsAgainst As Short

        htd(firstTeam) = 0
        For i = firstTeam + 1 To firstTeam + teamCount - 1 Step 1
            ' Games behind is measured from whichever team sits in slot firstTeam. The "/" keeps
            ' half games, so 10-4 against 8-6 gives (10-8)/2 + (6-4)/2 = 2. Values can be negative
            ' before sorting, which still orders correctly because each one shifts by the same
            ' amount.
            htd(i) = ((hta(firstTeam) - hta(i)) / 2) + ((htb(i) - htb(firstTeam)) / 2)
        Next i

        ' Bubble sort over teamCount passes. It sorts ascending by htd, puts the larger htc first
        ' on an htd tie, and puts the larger hta minus htb first when htc ties.
        For j = 1 To teamCount Step 1
            For o = firstTeam To firstTeam + teamCount - 2 Step 1
                If htd(o) > htd(o + 1) Then
                    ' htd must move with its team so the tie checks below compare the right pair.
                    htd(17) = htd(o)
                    htd(o) = htd(o + 1)
                    htd(o + 1) = htd(17)
                    htc(17) = htc(o)
                    htc(o) = htc(o + 1)
                    htc(o + 1) = htc(17)
                    hsz(17) = hsz(o)
                    hsz(o) = hsz(o + 1)
                    hsz(o + 1) = hsz(17)
                    htb(17) = htb(o)
                    htb(o) = htb(o + 1)
                    htb(o + 1) = htb(17)
                    hta(17) = hta(o)
                    hta(o) = hta(o + 1)
                    hta(o + 1) = hta(17)
                ElseIf htd(o) = htd(o + 1) Then
                    If htc(o) < htc(o + 1) Then
                        htd(17) = htd(o)
                        htd(o) = htd(o + 1)
                        htd(o + 1) = htd(17)
                        htc(17) = htc(o)
                        htc(o) = htc(o + 1)
                        htc(o + 1) = htc(17)
                        hsz(17) = hsz(o)
                        hsz(o) = hsz(o + 1)
                        hsz(o + 1) = hsz(17)
                        htb(17) = htb(o)
                        htb(o) = htb(o + 1)
                        htb(o + 1) = htb(17)
                        hta(17) = hta(o)
                        hta(o) = hta(o + 1)
                        hta(o + 1) = hta(17)
                    End If

                End If
                If htc(o) = htc(o + 1) Then
                    If (hta(o) - htb(o)) < (hta(o + 1) - htb(o + 1)) Then
                        htd(17) = htd(o)
                        htd(o) = htd(o + 1)
                        htd(o + 1) = htd(17)
                        htc(17) = htc(o)
                        htc(o) = htc(o + 1)
                        htc(o + 1) = htc(17)
                        hsz(17) = hsz(o)
                        hsz(o) = hsz(o + 1)
                        hsz(o + 1) = hsz(17)
                        htb(17) = htb(o)
                        htb(o) = htb(o + 1)
                        htb(o + 1) = htb(17)
                        hta(17) = hta(o)
                        hta(o) = hta(o + 1)
                        hta(o + 1) = hta(17)
                    End If
                End If


            Next o
        Next j

        ' Recomputed so the team now on top reads 0 and every other team is measured from it.
        htd(firstTeam) = 0
        For i = firstTeam + 1 To firstTeam + teamCount - 1 Step 1
            htd(i) = ((hta(firstTeam) - hta(i)) / 2) + ((htb(i) - htb(firstTeam)) / 2)
        Next i
        ' This stage only changes the order of neighbours whose htd is exactly equal.
        For pass = 1 To teamCount Step 1
            For o = firstTeam To firstTeam + teamCount - 2 Step 1
                If htd(o) = htd(o + 1) Then
                    headWins = 0
                    headLosses = 0
                    pointsFor = 0
                    pointsAgainst = 0
                    ' Only ScheduleList entries 43 to 106 are scanned, and each starts at item 2.
                    ' A list with fewer than two items adds nothing.
                    For j = 43 To 106 Step 1
                        For game = 2 To ScheduleList(j).Count Step 1
                            If ScheduleList(j).Item(game).Home = hsz(o) And ScheduleList(j).Item(game).Visitor = hsz(o + 1) Then
                                ' A drawn score counts as a home loss, which in turn credits the
                                ' visiting side with a win.
                                If ScheduleList(j).Item(game).HomeScore > ScheduleList(j).Item(game).VisitorScore Then
                                    headWins += 1
                                Else
                                    headLosses += 1
                                End If
                                pointsFor += ScheduleList(j).Item(game).HomeScore
                                pointsAgainst += ScheduleList(j).Item(game).VisitorScore
                            ElseIf ScheduleList(j).Item(game).Visitor = hsz(o) And ScheduleList(j).Item(game).Home = hsz(o + 1) Then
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
                    ' The lower slot moves up on more head-to-head wins. An even record falls
                    ' through to the head-to-head points, and equal points fall through to RPI.
                    If headWins <= headLosses Then
                        If headLosses > headWins Then
                            htd(17) = htd(o)
                            htd(o) = htd(o + 1)
                            htd(o + 1) = htd(17)
                            htc(17) = htc(o)
                            htc(o) = htc(o + 1)
                            htc(o + 1) = htc(17)
                            hsz(17) = hsz(o)
                            hsz(o) = hsz(o + 1)
                            hsz(o + 1) = hsz(17)
                            htb(17) = htb(o)
                            htb(o) = htb(o + 1)
                            htb(o + 1) = htb(17)
                            hta(17) = hta(o)
                            hta(o) = hta(o + 1)
                            hta(o + 1) = hta(17)
                        ElseIf pointsFor <= pointsAgainst Then
                            If pointsAgainst > pointsFor Then
                                htd(17) = htd(o)
                                htd(o) = htd(o + 1)
                                htd(o + 1) = htd(17)
                                htc(17) = htc(o)
                                htc(o) = htc(o + 1)
                                htc(o + 1) = htc(17)
                                hsz(17) = hsz(o)
                                hsz(o) = hsz(o + 1)
                                hsz(o + 1) = hsz(17)
                                htb(17) = htb(o)
                                htb(o) = htb(o + 1)
                                htb(o + 1) = htb(17)
                                hta(17) = hta(o)
                                hta(o) = hta(o + 1)
                                hta(o + 1) = hta(17)
                            ElseIf TeamList.Item(hsz(o + 1)).RPI > TeamList.Item(hsz(o)).RPI Then
                                htd(17) = htd(o)
                                htd(o) = htd(o + 1)
                                htd(o + 1) = htd(17)
                                htc(17) = htc(o)
                                htc(o) = htc(o + 1)
                                htc(o + 1) = htc(17)
                                hsz(17) = hsz(o)
                                hsz(o) = hsz(o + 1)
                                hsz(o + 1) = hsz(17)
                                htb(17) = htb(o)
                                htb(o) = htb(o + 1)
                                htb(o + 1) = htb(17)
                                hta(17) = hta(o)
                                hta(o) = hta(o + 1)
                                hta(o + 1) = hta(17)
                            End If
                        End If
                    End If

                End If

            Next o
        Next pass

        ' Recomputed once more so the htd column matches the final order.
        htd(firstTeam) = 0
        For i = firstTeam + 1 To firstTeam + teamCount - 1 Step 1
            htd(i) = ((hta(firstTeam) - hta(i)) / 2) + ((htb(i) - htb(firstTeam)) / 2)
        Next i
    End Sub
End Module
