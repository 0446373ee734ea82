' Advances the playoff brackets for the current League.GameDate by reading finished tournament
' games from ScheduleList and writing the winners into open games on a later day. ScheduleList is
' indexed by day, and day k corresponds to GameDate k + 196. Tournaments 1 and 2 have seeds
' running to 16 and alternate days: each results pass reads one day and posts to the day two
' places ahead. Tournaments 3 to 8 are eight-seed brackets that share one table-driven loop,
' reading one day and posting to the next. Afterwards, each human-coached team has RatePlayers run
' against its opponent in every qualifying tournament game on the current day, and g_iProgress is
' set to 1.
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class frmDaySchedule
#Disable Warning IDE1006 ' Naming Styles
    Inherits LoadOnceForm
#Enable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Two scratch arrays, sTeam and sSeed, hold bracket slots 1 to 8. Each results pass writes the
    ''' winning team and its seed into a slot, and the posting pass that follows reads those slots
    ''' to build the pairings. Several branches can run on the same date. For example, GameDate 203
    ''' posts tournament 2's final in the If chain and also tournament 3's semis in the iExit loop.
    ''' </summary>
    Private Sub GetWinners()

        ' Set anew for every game in the rating loop; it decides whether that game on the current
        ' day is rated for a human-coached team.
        Dim blnProceed As Boolean

        Dim iGame As Int16
        ' Used to clear the slots and to walk the team list, and it also counts open games while
        ' pairings are posted.
        Dim iCount As Int16
        ' Holds the final-round day index in the eight-seed loop, and later an opponent's team ID
        ' in the rating loop.
        Dim c As Int16
        ' Declared with upper bound 8, so indices 0 to 8 exist; slot 0 is never written, and slots
        ' 1 to 8 are bracket positions.
        Dim sTeam(8) As Int16
        Dim sSeed(8) As Int16
        ' The slot a game's winner is written to, taken either straight from the home seed or from
        ' the seed-group lookup.
        Dim sawValue As Int16

        '' find out winners from each round of playoffs
        '' post next rounds games to those winners
        '' get next round's AutoSim_ME() game for the latest round
        '' get teams for that series and AutoSim_ME() it
        '' repeat last three steps until there are no teams left

        '' Clear winner array
        For iCount = 1 To 8
            ' Slots start at 0, so a slot whose game is not found in the results keeps team 0 and
            ' seed 0, and those values are what gets posted into the next round.
            sTeam(iCount) = 0
            sSeed(iCount) = 0
        Next iCount

        ' Reused: first as the tournament number 3 to 8 in the eight-seed loop, then as the day
        ' index GameDate - 196 in the rating loop.
        Dim iExit As Int16

        ' GameDate 198 handles tournament 1's first round: results come from day 1 (GameDate 197)
        ' and pairings go to day 3 (GameDate 199).
        If League.GameDate = 198 Then
            '' 2nd Round
            '' Make AL Tourney Winners recordset
            For iGame = 1 To ScheduleList.Item(1).Count
                ' Each day's list mixes games from several tournaments, so only games tagged with
                ' tournament 1 are read here.
                If ScheduleList.Item(1).Item(iGame).TournamentNumber = 1 Then
                    ' Only first-round games hosted by seeds 1 to 8 are read. The winner lands in
                    ' the slot equal to the home seed, so the game hosted by seed 3 fills slot 3
                    ' whether seed 3 or its opponent won.
                    If ScheduleList.Item(1).Item(iGame).HomeSeed <= 8 Then ''' No wild cards
                        sawValue = ScheduleList.Item(1).Item(iGame).HomeSeed
                        ' The comparison is strict, so on equal scores the visitor is recorded as
                        ' the winner.
                        If ScheduleList.Item(1).Item(iGame).HomeScore > ScheduleList.Item(1).Item(iGame).VisitorScore Then
                            sTeam(sawValue) = ScheduleList.Item(1).Item(iGame).Home
                            sSeed(sawValue) = ScheduleList.Item(1).Item(iGame).HomeSeed
                        Else
                            sTeam(sawValue) = ScheduleList.Item(1).Item(iGame).Visitor
                            sSeed(sawValue) = ScheduleList.Item(1).Item(iGame).VisitorSeed
                        End If
                    End If
                End If
            Next iGame

            '' Make round 2 match ups
            iCount = 0

            ' Open games are filled in the order they appear in day 3. Each one takes the next
            ' pairing in the sequence 1v8, 2v7, 3v6, 4v5, so the top slot always meets the bottom
            ' one.
            For iGame = 1 To ScheduleList.Item(3).Count
                If ScheduleList.Item(3).Item(iGame).TournamentNumber = 1 Then
                    ' Home = 0 marks an unfilled game. Already posted games are skipped, so a
                    ' repeated call on the same date leaves them unchanged, and open games beyond
                    ' the fourth stay empty.
                    If ScheduleList.Item(3).Item(iGame).Home = 0 Then
                        iCount = iCount + 1
                        ' iCount counts only open tournament 1 games, so filled games or other
                        ' tournaments' games between them do not shift the pairings.
                        If iCount = 1 Then
                            ScheduleList.Item(3).Item(iGame).Home = sTeam(1)
                            ScheduleList.Item(3).Item(iGame).HomeSeed = sSeed(1)
                            ScheduleList.Item(3).Item(iGame).Visitor = sTeam(8)
                            ScheduleList.Item(3).Item(iGame).VisitorSeed = sSeed(8)
                        ElseIf iCount = 2 Then
                            ScheduleList.Item(3).Item(iGame).Home = sTeam(2)
                            ScheduleList.Item(3).Item(iGame).HomeSeed = sSeed(2)
                            ScheduleList.Item(3).Item(iGame).Visitor = sTeam(7)
                            ScheduleList.Item(3).Item(iGame).VisitorSeed = sSeed(7)
                        ElseIf iCount = 3 Then
                            ScheduleList.Item(3).Item(iGame).Home = sTeam(3)
                            ScheduleList.Item(3).Item(iGame).HomeSeed = sSeed(3)
                            ScheduleList.Item(3).Item(iGame).Visitor = sTeam(6)
                            ScheduleList.Item(3).Item(iGame).VisitorSeed = sSeed(6)
                        ElseIf iCount = 4 Then
                            ScheduleList.Item(3).Item(iGame).Home = sTeam(4)
                            ScheduleList.Item(3).Item(iGame).HomeSeed = sSeed(4)
                            ScheduleList.Item(3).Item(iGame).Visitor = sTeam(5)
                            ScheduleList.Item(3).Item(iGame).VisitorSeed = sSeed(5)
                        End If
                    End If
                End If
            Next iGame
        ElseIf League.GameDate = 200 Then

            '' Make round 2 winners recordset
            For iGame = 1 To ScheduleList.Item(3).Count
                ' GameDate 200 reads tournament 1's round 2 results from day 3 and posts the
                ' conference semis to day 5.
                If ScheduleList.Item(3).Item(iGame).TournamentNumber = 1 Then
                    ' Each round 2 game is mapped to a quarter of the bracket by its home seed: 1,
                    ' 16, 8, 9 go to slot 1; 2, 15, 7, 10 to slot 2; 3, 14, 6, 11 to slot 3; and
                    ' 4, 13, 5, 12 to slot 4. A game whose home seed is 16 still fills slot 1. A
                    ' home seed in none of the lists leaves the game unread.
                    If ScheduleList.Item(3).Item(iGame).HomeSeed = 1 Or ScheduleList.Item(3).Item(iGame).HomeSeed = 16 Or ScheduleList.Item(3).Item(iGame).HomeSeed = 8 Or ScheduleList.Item(3).Item(iGame).HomeSeed = 9 Then
                        sawValue = 1
                        If ScheduleList.Item(3).Item(iGame).HomeScore > ScheduleList.Item(3).Item(iGame).VisitorScore Then
                            sTeam(sawValue) = ScheduleList.Item(3).Item(iGame).Home
                            sSeed(sawValue) = ScheduleList.Item(3).Item(iGame).HomeSeed
                        Else
                            sTeam(sawValue) = ScheduleList.Item(3).Item(iGame).Visitor
                            sSeed(sawValue) = ScheduleList.Item(3).Item(iGame).VisitorSeed
                        End If
                    ElseIf ScheduleList.Item(3).Item(iGame).HomeSeed = 2 Or ScheduleList.Item(3).Item(iGame).HomeSeed = 15 Or ScheduleList.Item(3).Item(iGame).HomeSeed = 7 Or ScheduleList.Item(3).Item(iGame).HomeSeed = 10 Then
                        sawValue = 2
                        If ScheduleList.Item(3).Item(iGame).HomeScore > ScheduleList.Item(3).Item(iGame).VisitorScore Then
                            sTeam(sawValue) = ScheduleList.Item(3).Item(iGame).Home
                            sSeed(sawValue) = ScheduleList.Item(3).Item(iGame).HomeSeed
                        Else
                            sTeam(sawValue) = ScheduleList.Item(3).Item(iGame).Visitor
                            sSeed(sawValue) = ScheduleList.Item(3).Item(iGame).VisitorSeed
                        End If
                    ElseIf ScheduleList.Item(3).Item(iGame).HomeSeed = 3 Or ScheduleList.Item(3).Item(iGame).HomeSeed = 14 Or ScheduleList.Item(3).Item(iGame).HomeSeed = 6 Or ScheduleList.Item(3).Item(iGame).HomeSeed = 11 Then
                        sawValue = 3
                        If ScheduleList.Item(3).Item(iGame).HomeScore > ScheduleList.Item(3).Item(iGame).VisitorScore Then
                            sTeam(sawValue) = ScheduleList.Item(3).Item(iGame).Home
                            sSeed(sawValue) = ScheduleList.Item(3).Item(iGame).HomeSeed
                        Else
                            sTeam(sawValue) = ScheduleList.Item(3).Item(iGame).Visitor
                            sSeed(sawValue) = ScheduleList.Item(3).Item(iGame).VisitorSeed
                        End If
                    ElseIf ScheduleList.Item(3).Item(iGame).HomeSeed = 4 Or ScheduleList.Item(3).Item(iGame).HomeSeed = 13 Or ScheduleList.Item(3).Item(iGame).HomeSeed = 5 Or ScheduleList.Item(3).Item(iGame).HomeSeed = 12 Then
                        sawValue = 4
                        If ScheduleList.Item(3).Item(iGame).HomeScore > ScheduleList.Item(3).Item(iGame).VisitorScore Then
                            sTeam(sawValue) = ScheduleList.Item(3).Item(iGame).Home
                            sSeed(sawValue) = ScheduleList.Item(3).Item(iGame).HomeSeed
                        Else
                            sTeam(sawValue) = ScheduleList.Item(3).Item(iGame).Visitor
                            sSeed(sawValue) = ScheduleList.Item(3).Item(iGame).VisitorSeed
                        End If
                    End If
                End If
            Next iGame

            '' Make conference semis 
            iCount = 0
            ' Open semis in day 5 are filled in list order: the first gets slot 1 against slot 4,
            ' the second slot 2 against slot 3, and any further open games stay empty.
            For iGame = 1 To ScheduleList.Item(5).Count
                If ScheduleList.Item(5).Item(iGame).TournamentNumber = 1 Then
                    If ScheduleList.Item(5).Item(iGame).Home = 0 Then
                        iCount = iCount + 1
                        If iCount = 1 Then
                            ScheduleList.Item(5).Item(iGame).Home = sTeam(1)
                            ScheduleList.Item(5).Item(iGame).HomeSeed = sSeed(1)
                            ScheduleList.Item(5).Item(iGame).Visitor = sTeam(4)
                            ScheduleList.Item(5).Item(iGame).VisitorSeed = sSeed(4)
                        ElseIf iCount = 2 Then
                            ScheduleList.Item(5).Item(iGame).Home = sTeam(2)
                            ScheduleList.Item(5).Item(iGame).HomeSeed = sSeed(2)
                            ScheduleList.Item(5).Item(iGame).Visitor = sTeam(3)
                            ScheduleList.Item(5).Item(iGame).VisitorSeed = sSeed(3)
                        End If
                    End If
                End If
            Next iGame

        ElseIf League.GameDate = 202 Then
            '' Make conference semis
            For iGame = 1 To ScheduleList.Item(5).Count
                ' GameDate 202 reads tournament 1's conference semis from day 5 and posts the
                ' final to day 7.
                If ScheduleList.Item(5).Item(iGame).TournamentNumber = 1 Then
                    ' Home seeds from the slot 1 and slot 4 quarters fill slot 1. Every other home
                    ' seed, including one not listed anywhere, falls to the Else branch and fills
                    ' slot 2.
                    If ScheduleList.Item(5).Item(iGame).HomeSeed = 1 Or ScheduleList.Item(5).Item(iGame).HomeSeed = 16 Or ScheduleList.Item(5).Item(iGame).HomeSeed = 8 Or ScheduleList.Item(5).Item(iGame).HomeSeed = 9 Or ScheduleList.Item(5).Item(iGame).HomeSeed = 4 Or ScheduleList.Item(5).Item(iGame).HomeSeed = 13 Or ScheduleList.Item(5).Item(iGame).HomeSeed = 5 Or ScheduleList.Item(5).Item(iGame).HomeSeed = 12 Then
                        sawValue = 1
                        If ScheduleList.Item(5).Item(iGame).HomeScore > ScheduleList.Item(5).Item(iGame).VisitorScore Then
                            sTeam(sawValue) = ScheduleList.Item(5).Item(iGame).Home
                            sSeed(sawValue) = ScheduleList.Item(5).Item(iGame).HomeSeed
                        Else
                            sTeam(sawValue) = ScheduleList.Item(5).Item(iGame).Visitor
                            sSeed(sawValue) = ScheduleList.Item(5).Item(iGame).VisitorSeed
                        End If
                    Else
                        sawValue = 2
                        If ScheduleList.Item(5).Item(iGame).HomeScore > ScheduleList.Item(5).Item(iGame).VisitorScore Then
                            sTeam(sawValue) = ScheduleList.Item(5).Item(iGame).Home
                            sSeed(sawValue) = ScheduleList.Item(5).Item(iGame).HomeSeed
                        Else
                            sTeam(sawValue) = ScheduleList.Item(5).Item(iGame).Visitor
                            sSeed(sawValue) = ScheduleList.Item(5).Item(iGame).VisitorSeed
                        End If
                    End If
                End If
            Next iGame

            '' Make conference finals
            For iGame = 1 To ScheduleList.Item(7).Count
                ' No counter is kept here, so every open tournament 1 game in day 7 receives the
                ' same slot 1 against slot 2 pairing.
                If ScheduleList.Item(7).Item(iGame).TournamentNumber = 1 Then
                    If ScheduleList.Item(7).Item(iGame).Home = 0 Then
                        ScheduleList.Item(7).Item(iGame).Home = sTeam(1)
                        ScheduleList.Item(7).Item(iGame).HomeSeed = sSeed(1)
                        ScheduleList.Item(7).Item(iGame).Visitor = sTeam(2)
                        ScheduleList.Item(7).Item(iGame).VisitorSeed = sSeed(2)
                    End If
                End If
            Next iGame

        ElseIf League.GameDate = 199 Then
            '' 2nd Round
            '' Make NL Tourney Winners recordset
            For iGame = 1 To ScheduleList.Item(2).Count
                ' GameDate 199 runs the GameDate 198 steps for tournament 2: it reads day 2 and
                ' posts round 2 into day 4.
                If ScheduleList.Item(2).Item(iGame).TournamentNumber = 2 Then
                    If ScheduleList.Item(2).Item(iGame).HomeSeed <= 8 Then ''' No wild cards
                        sawValue = ScheduleList.Item(2).Item(iGame).HomeSeed
                        If ScheduleList.Item(2).Item(iGame).HomeScore > ScheduleList.Item(2).Item(iGame).VisitorScore Then
                            sTeam(sawValue) = ScheduleList.Item(2).Item(iGame).Home
                            sSeed(sawValue) = ScheduleList.Item(2).Item(iGame).HomeSeed
                        Else
                            sTeam(sawValue) = ScheduleList.Item(2).Item(iGame).Visitor
                            sSeed(sawValue) = ScheduleList.Item(2).Item(iGame).VisitorSeed
                        End If
                    End If
                End If
            Next iGame

            '' Make round 2 match ups
            iCount = 0
            ' Same fill order and slot pairings as tournament 1's round 2, applied to the open
            ' tournament 2 games of day 4.
            For iGame = 1 To ScheduleList.Item(4).Count
                If ScheduleList.Item(4).Item(iGame).TournamentNumber = 2 Then
                    If ScheduleList.Item(4).Item(iGame).Home = 0 Then
                        iCount = iCount + 1
                        If iCount = 1 Then
                            ScheduleList.Item(4).Item(iGame).Home = sTeam(1)
                            ScheduleList.Item(4).Item(iGame).HomeSeed = sSeed(1)
                            ScheduleList.Item(4).Item(iGame).Visitor = sTeam(8)
                            ScheduleList.Item(4).Item(iGame).VisitorSeed = sSeed(8)
                        ElseIf iCount = 2 Then
                            ScheduleList.Item(4).Item(iGame).Home = sTeam(2)
                            ScheduleList.Item(4).Item(iGame).HomeSeed = sSeed(2)
                            ScheduleList.Item(4).Item(iGame).Visitor = sTeam(7)
                            ScheduleList.Item(4).Item(iGame).VisitorSeed = sSeed(7)
                        ElseIf iCount = 3 Then
                            ScheduleList.Item(4).Item(iGame).Home = sTeam(3)
                            ScheduleList.Item(4).Item(iGame).HomeSeed = sSeed(3)
                            ScheduleList.Item(4).Item(iGame).Visitor = sTeam(6)
                            ScheduleList.Item(4).Item(iGame).VisitorSeed = sSeed(6)
                        ElseIf iCount = 4 Then
                            ScheduleList.Item(4).Item(iGame).Home = sTeam(4)
                            ScheduleList.Item(4).Item(iGame).HomeSeed = sSeed(4)
                            ScheduleList.Item(4).Item(iGame).Visitor = sTeam(5)
                            ScheduleList.Item(4).Item(iGame).VisitorSeed = sSeed(5)
                        End If
                    End If
                End If
            Next iGame

        ElseIf League.GameDate = 201 Then
            '' Make round 2 winners recordset
            For iGame = 1 To ScheduleList.Item(4).Count
                ' GameDate 201 reads tournament 2's round 2 results from day 4 and uses the same
                ' seed groups as GameDate 200.
                If ScheduleList.Item(4).Item(iGame).TournamentNumber = 2 Then
                    If ScheduleList.Item(4).Item(iGame).HomeSeed = 1 Or ScheduleList.Item(4).Item(iGame).HomeSeed = 16 Or ScheduleList.Item(4).Item(iGame).HomeSeed = 8 Or ScheduleList.Item(4).Item(iGame).HomeSeed = 9 Then
                        sawValue = 1
                        If ScheduleList.Item(4).Item(iGame).HomeScore > ScheduleList.Item(4).Item(iGame).VisitorScore Then
                            sTeam(sawValue) = ScheduleList.Item(4).Item(iGame).Home
                            sSeed(sawValue) = ScheduleList.Item(4).Item(iGame).HomeSeed
                        Else
                            sTeam(sawValue) = ScheduleList.Item(4).Item(iGame).Visitor
                            sSeed(sawValue) = ScheduleList.Item(4).Item(iGame).VisitorSeed
                        End If
                    ElseIf ScheduleList.Item(4).Item(iGame).HomeSeed = 2 Or ScheduleList.Item(4).Item(iGame).HomeSeed = 15 Or ScheduleList.Item(4).Item(iGame).HomeSeed = 7 Or ScheduleList.Item(4).Item(iGame).HomeSeed = 10 Then
                        sawValue = 2
                        If ScheduleList.Item(4).Item(iGame).HomeScore > ScheduleList.Item(4).Item(iGame).VisitorScore Then
                            sTeam(sawValue) = ScheduleList.Item(4).Item(iGame).Home
                            sSeed(sawValue) = ScheduleList.Item(4).Item(iGame).HomeSeed
                        Else
                            sTeam(sawValue) = ScheduleList.Item(4).Item(iGame).Visitor
                            sSeed(sawValue) = ScheduleList.Item(4).Item(iGame).VisitorSeed
                        End If
                    ElseIf ScheduleList.Item(4).Item(iGame).HomeSeed = 3 Or ScheduleList.Item(4).Item(iGame).HomeSeed = 14 Or ScheduleList.Item(4).Item(iGame).HomeSeed = 6 Or ScheduleList.Item(4).Item(iGame).HomeSeed = 11 Then
                        sawValue = 3
                        If ScheduleList.Item(4).Item(iGame).HomeScore > ScheduleList.Item(4).Item(iGame).VisitorScore Then
                            sTeam(sawValue) = ScheduleList.Item(4).Item(iGame).Home
                            sSeed(sawValue) = ScheduleList.Item(4).Item(iGame).HomeSeed
                        Else
                            sTeam(sawValue) = ScheduleList.Item(4).Item(iGame).Visitor
                            sSeed(sawValue) = ScheduleList.Item(4).Item(iGame).VisitorSeed
                        End If
                    ElseIf ScheduleList.Item(4).Item(iGame).HomeSeed = 4 Or ScheduleList.Item(4).Item(iGame).HomeSeed = 13 Or ScheduleList.Item(4).Item(iGame).HomeSeed = 5 Or ScheduleList.Item(4).Item(iGame).HomeSeed = 12 Then
                        sawValue = 4
                        If ScheduleList.Item(4).Item(iGame).HomeScore > ScheduleList.Item(4).Item(iGame).VisitorScore Then
                            sTeam(sawValue) = ScheduleList.Item(4).Item(iGame).Home
                            sSeed(sawValue) = ScheduleList.Item(4).Item(iGame).HomeSeed
                        Else
                            sTeam(sawValue) = ScheduleList.Item(4).Item(iGame).Visitor
                            sSeed(sawValue) = ScheduleList.Item(4).Item(iGame).VisitorSeed
                        End If
                    End If
                End If
            Next iGame

            '' Make conference semis 
            iCount = 0
            ' Tournament 2's semis go to day 6: the first open game gets slots 1 and 4, the second
            ' slots 2 and 3.
            For iGame = 1 To ScheduleList.Item(6).Count
                If ScheduleList.Item(6).Item(iGame).TournamentNumber = 2 Then
                    If ScheduleList.Item(6).Item(iGame).Home = 0 Then
                        iCount = iCount + 1
                        If iCount = 1 Then
                            ScheduleList.Item(6).Item(iGame).Home = sTeam(1)
                            ScheduleList.Item(6).Item(iGame).HomeSeed = sSeed(1)
                            ScheduleList.Item(6).Item(iGame).Visitor = sTeam(4)
                            ScheduleList.Item(6).Item(iGame).VisitorSeed = sSeed(4)
                        ElseIf iCount = 2 Then
                            ScheduleList.Item(6).Item(iGame).Home = sTeam(2)
                            ScheduleList.Item(6).Item(iGame).HomeSeed = sSeed(2)
                            ScheduleList.Item(6).Item(iGame).Visitor = sTeam(3)
                            ScheduleList.Item(6).Item(iGame).VisitorSeed = sSeed(3)
                        End If
                    End If
                End If
            Next iGame
        ElseIf League.GameDate = 203 Then
            '' Make conference semis
            For iGame = 1 To ScheduleList.Item(6).Count
                ' GameDate 203 reads tournament 2's semis from day 6 and posts its final to day 8.
                If ScheduleList.Item(6).Item(iGame).TournamentNumber = 2 Then
                    If ScheduleList.Item(6).Item(iGame).HomeSeed = 1 Or ScheduleList.Item(6).Item(iGame).HomeSeed = 16 Or ScheduleList.Item(6).Item(iGame).HomeSeed = 8 Or ScheduleList.Item(6).Item(iGame).HomeSeed = 9 Or ScheduleList.Item(6).Item(iGame).HomeSeed = 4 Or ScheduleList.Item(6).Item(iGame).HomeSeed = 13 Or ScheduleList.Item(6).Item(iGame).HomeSeed = 5 Or ScheduleList.Item(6).Item(iGame).HomeSeed = 12 Then
                        sawValue = 1
                        If ScheduleList.Item(6).Item(iGame).HomeScore > ScheduleList.Item(6).Item(iGame).VisitorScore Then
                            sTeam(sawValue) = ScheduleList.Item(6).Item(iGame).Home
                            sSeed(sawValue) = ScheduleList.Item(6).Item(iGame).HomeSeed
                        Else
                            sTeam(sawValue) = ScheduleList.Item(6).Item(iGame).Visitor
                            sSeed(sawValue) = ScheduleList.Item(6).Item(iGame).VisitorSeed
                        End If
                    Else
                        sawValue = 2
                        If ScheduleList.Item(6).Item(iGame).HomeScore > ScheduleList.Item(6).Item(iGame).VisitorScore Then
                            sTeam(sawValue) = ScheduleList.Item(6).Item(iGame).Home
                            sSeed(sawValue) = ScheduleList.Item(6).Item(iGame).HomeSeed
                        Else
                            sTeam(sawValue) = ScheduleList.Item(6).Item(iGame).Visitor
                            sSeed(sawValue) = ScheduleList.Item(6).Item(iGame).VisitorSeed
                        End If
                    End If
                End If
            Next iGame

            '' Make conference finals
            For iGame = 1 To ScheduleList.Item(8).Count
                ' Every open tournament 2 game in day 8 gets slot 1 against slot 2.
                If ScheduleList.Item(8).Item(iGame).TournamentNumber = 2 Then
                    If ScheduleList.Item(8).Item(iGame).Home = 0 Then
                        ScheduleList.Item(8).Item(iGame).Home = sTeam(1)
                        ScheduleList.Item(8).Item(iGame).HomeSeed = sSeed(1)
                        ScheduleList.Item(8).Item(iGame).Visitor = sTeam(2)
                        ScheduleList.Item(8).Item(iGame).VisitorSeed = sSeed(2)
                    End If
                End If
            Next iGame
        End If

        ' Tournaments 3 to 8 share one path; iExit is the tournament number and selects the three
        ' day indexes used.
        For iExit = 3 To 8
            '' 1st Round
            '' Make team winners recordset
            For iCount = 1 To 8
                ' The arrays are shared with the earlier branches and with earlier iterations, so
                ' they are cleared before each tournament.
                sTeam(iCount) = 0
                sSeed(iCount) = 0
            Next iCount
            ' Both sA and sB are Int16. sA is the first-round day, sB the semifinal day and c the
            ' final day, each an index into ScheduleList.
            Dim sA, sB As Int16

            ' For example, tournament 3 uses days 6, 7 and 8, so its semis are posted at GameDate
            ' 203 and its final at GameDate 204. Tournament 6 uses days 27 to 29, which gives
            ' GameDates 224 and 225.
            If iExit = 3 Then
                sA = 6
                sB = 7
                c = 8
            ElseIf iExit = 4 Then
                sA = 9
                sB = 10
                c = 11
            ElseIf iExit = 5 Then
                sA = 13
                sB = 14
                c = 15
            ElseIf iExit = 6 Then
                sA = 27
                sB = 28
                c = 29
            ElseIf iExit = 7 Then
                sA = 34
                sB = 35
                c = 36
            ElseIf iExit = 8 Then
                sA = 41
                sB = 42
                c = 43
            End If

            ' Semis are posted on the semifinal day itself, when GameDate = sB + 196, from the
            ' results of day sA.
            If League.GameDate = sB + 196 Then
                ''get first round bust-outs
                For iGame = 1 To ScheduleList.Item(sA).Count
                    If ScheduleList.Item(sA).Item(iGame).TournamentNumber = iExit Then
                        ' Only games hosted by seeds 1 to 4 are read. Each winner goes into the
                        ' slot equal to the home seed, so slots 5 to 8 stay 0 in these brackets.
                        If ScheduleList.Item(sA).Item(iGame).HomeSeed <= 4 Then ''' No wild cards
                            sawValue = ScheduleList.Item(sA).Item(iGame).HomeSeed
                            If ScheduleList.Item(sA).Item(iGame).HomeScore > ScheduleList.Item(sA).Item(iGame).VisitorScore Then
                                sTeam(sawValue) = ScheduleList.Item(sA).Item(iGame).Home
                                sSeed(sawValue) = ScheduleList.Item(sA).Item(iGame).HomeSeed
                            Else
                                sTeam(sawValue) = ScheduleList.Item(sA).Item(iGame).Visitor
                                sSeed(sawValue) = ScheduleList.Item(sA).Item(iGame).VisitorSeed
                            End If
                        End If
                    End If
                Next iGame
                '' Make quarterfinals
                iCount = 0

                ' Open semis are filled in list order: the first gets slot 1 against slot 4, the
                ' second slot 2 against slot 3.
                For iGame = 1 To ScheduleList.Item(sB).Count
                    If ScheduleList.Item(sB).Item(iGame).TournamentNumber = iExit Then
                        If ScheduleList.Item(sB).Item(iGame).Home = 0 Then
                            iCount = iCount + 1
                            If iCount = 1 Then
                                ScheduleList.Item(sB).Item(iGame).Home = sTeam(1)
                                ScheduleList.Item(sB).Item(iGame).HomeSeed = sSeed(1)
                                ScheduleList.Item(sB).Item(iGame).Visitor = sTeam(4)
                                ScheduleList.Item(sB).Item(iGame).VisitorSeed = sSeed(4)
                            ElseIf iCount = 2 Then
                                ScheduleList.Item(sB).Item(iGame).Home = sTeam(2)
                                ScheduleList.Item(sB).Item(iGame).HomeSeed = sSeed(2)
                                ScheduleList.Item(sB).Item(iGame).Visitor = sTeam(3)
                                ScheduleList.Item(sB).Item(iGame).VisitorSeed = sSeed(3)
                            End If
                        End If
                    End If
                Next iGame
            ElseIf League.GameDate = c + 196 Then
                ' On the final's day, when GameDate = c + 196, the semifinal results are read back
                ' from day sB.
                For iGame = 1 To ScheduleList.Item(sB).Count
                    If ScheduleList.Item(sB).Item(iGame).TournamentNumber = iExit Then
                        ' Semis hosted by seeds 1, 8, 4 or 5 fill slot 1; any other home seed
                        ' fills slot 2.
                        If ScheduleList.Item(sB).Item(iGame).HomeSeed = 1 Or ScheduleList.Item(sB).Item(iGame).HomeSeed = 8 Or ScheduleList.Item(sB).Item(iGame).HomeSeed = 4 Or ScheduleList.Item(sB).Item(iGame).HomeSeed = 5 Then
                            sawValue = 1
                            If ScheduleList.Item(sB).Item(iGame).HomeScore > ScheduleList.Item(sB).Item(iGame).VisitorScore Then
                                sTeam(sawValue) = ScheduleList.Item(sB).Item(iGame).Home
                                sSeed(sawValue) = ScheduleList.Item(sB).Item(iGame).HomeSeed
                            Else
                                sTeam(sawValue) = ScheduleList.Item(sB).Item(iGame).Visitor
                                sSeed(sawValue) = ScheduleList.Item(sB).Item(iGame).VisitorSeed
                            End If
                        Else
                            sawValue = 2
                            If ScheduleList.Item(sB).Item(iGame).HomeScore > ScheduleList.Item(sB).Item(iGame).VisitorScore Then
                                sTeam(sawValue) = ScheduleList.Item(sB).Item(iGame).Home
                                sSeed(sawValue) = ScheduleList.Item(sB).Item(iGame).HomeSeed
                            Else
                                sTeam(sawValue) = ScheduleList.Item(sB).Item(iGame).Visitor
                                sSeed(sawValue) = ScheduleList.Item(sB).Item(iGame).VisitorSeed
                            End If
                        End If
                    End If
                Next iGame

                '' Make next round
                For iGame = 1 To ScheduleList.Item(c).Count
                    ' Every open game of this tournament on day c gets slot 1 against slot 2.
                    If ScheduleList.Item(c).Item(iGame).TournamentNumber = iExit Then
                        If ScheduleList.Item(c).Item(iGame).Home = 0 Then
                            ScheduleList.Item(c).Item(iGame).Home = sTeam(1)
                            ScheduleList.Item(c).Item(iGame).HomeSeed = sSeed(1)
                            ScheduleList.Item(c).Item(iGame).Visitor = sTeam(2)
                            ScheduleList.Item(c).Item(iGame).VisitorSeed = sSeed(2)
                        End If
                    End If
                Next iGame
            End If
        Next iExit

        ' The rating pass looks at the current day's games, not at the games just posted.
        blnProceed = False
        For iCount = 1 To TeamList.Count
            ' A team qualifies if either coach is human: the one whose ID GetCoachID(1) returns,
            ' or the one whose ID GetCoachID returns for the index given by GetAssignedCoach(2).
            ' Both are looked up in CoachList.
            If CoachList.Item(TeamList.Item(iCount).GetCoachID(1)).IsHuman Or CoachList.Item(TeamList.Item(iCount).GetCoachID(TeamList.Item(iCount).GetAssignedCoach(2))).IsHuman Then
                ' Converts the date to a day index; for example, GameDate 224 gives day 28. When a
                ' qualifying team exists, ScheduleList must hold that day.
                iExit = League.GameDate - 196
                For iGame = 1 To ScheduleList.Item(iExit).Count
                    ' Games without the Tournament flag are never rated here.
                    If ScheduleList.Item(iExit).Item(iGame).Tournament Then
                        blnProceed = True
                        ' Each tournament has a date gate: its games are rated only once GameDate
                        ' is past 197, 198, 202, 205, 209, 223, 230 or 237, for tournaments 1 to 8
                        ' in that order. Tournament numbers outside 1 to 8 keep blnProceed True.
                        ' For example, a tournament 6 game is skipped at GameDate 223 and rated at
                        ' 224.
                        If ScheduleList.Item(iExit).Item(iGame).TournamentNumber = 1 Then
                            If League.GameDate <= 197 Then
                                blnProceed = False
                            End If
                        ElseIf ScheduleList.Item(iExit).Item(iGame).TournamentNumber = 2 Then
                            If League.GameDate <= 198 Then
                                blnProceed = False
                            End If
                        ElseIf ScheduleList.Item(iExit).Item(iGame).TournamentNumber = 3 Then
                            If League.GameDate <= 202 Then
                                blnProceed = False
                            End If
                        ElseIf ScheduleList.Item(iExit).Item(iGame).TournamentNumber = 4 Then
                            If League.GameDate <= 205 Then
                                blnProceed = False
                            End If
                        ElseIf ScheduleList.Item(iExit).Item(iGame).TournamentNumber = 5 Then
                            If League.GameDate <= 209 Then
                                blnProceed = False
                            End If
                        ElseIf ScheduleList.Item(iExit).Item(iGame).TournamentNumber = 6 Then
                            If League.GameDate <= 223 Then
                                blnProceed = False
                            End If
                        ElseIf ScheduleList.Item(iExit).Item(iGame).TournamentNumber = 7 Then
                            If League.GameDate <= 230 Then
                                blnProceed = False
                            End If
                        ElseIf ScheduleList.Item(iExit).Item(iGame).TournamentNumber = 8 Then
                            If League.GameDate <= 237 Then
                                blnProceed = False
                            End If
                        End If
                    Else
                        ' Setting the flag for every game keeps one game's True from carrying over
                        ' to the next.
                        blnProceed = False
                    End If
                    If blnProceed Then
                        ' c is reused for the opponent's team ID. A game the team does not play in
                        ' gives 0 and is skipped.
                        If ScheduleList.Item(iExit).Item(iGame).Home = TeamList.Item(iCount).TeamID Then
                            c = ScheduleList.Item(iExit).Item(iGame).Visitor
                        ElseIf ScheduleList.Item(iExit).Item(iGame).Visitor = TeamList.Item(iCount).TeamID Then
                            c = ScheduleList.Item(iExit).Item(iGame).Home
                        Else
                            c = 0
                        End If
                        If c > 0 Then
                            ' Called once per qualifying game, so a human team with several such
                            ' games on one day gets several calls.
                            RatePlayers(TeamList.Item(iCount).TeamID, c)
                        End If
                    End If
                Next iGame
            End If
        Next iCount
        ' Set to 1 at the end of every call, whichever branches ran.
        g_iProgress = 1
    End Sub

End Class
