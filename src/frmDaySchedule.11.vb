' Advances the bracketed tournaments in the schedule after a game day has been played, then rates
' players for teams with a human coach. ScheduleList is indexed by League.GameDate minus 196. Each
' bracket step reads the finished results of the previous day and takes the winner of each
' tournament game, with a tied score going to the visitor. It writes those winners into later
' games whose HomeSeed is still 0. Tournament numbers 92, 91 and 10 each have their own If chain,
' so one date such as 319 can advance all three, and afterwards g_iProgress is set to 1.
Partial Public Class frmDaySchedule
    Inherits LoadOnceForm
    ''' <summary>
    ''' The only input is League.GameDate, and a date that matches no tournament case goes straight
    ''' to the rating loop. Schedule entries are reached with 1-based Item indexes and updated
    ''' through Item, so the teams filled in here are what later days read back.
    ''' </summary>
    Private Sub NextDayF()
        'next batch

        Dim Limit As Short
        Dim i As Short
        Dim x As Short
        Dim RecordCounter As Short
        ' Reset to True for each game in the rating loop. It stays True only for a tournament game
        ' whose cut-off day has passed, and only such a game is rated.
        Dim fNextStep As Boolean
        Dim OpponentX As Short
        ' Cut-off day index for rating a tournament game. It starts at 0 on each call and keeps
        ' its last value when a tournament game has a number other than 9 or 10.
        Dim TourneyDateY As Short
        Dim CurrentRegion As Short


        ' Declared 0 to 8 so slots 1 to 8 can hold winner team IDs. Eight slots are needed for the
        ' first round of tournament 10, whose winners are stored under home seeds 1 to 8.
        Dim TournamentWinner(8) As Short
        ' Runs in parallel with TournamentWinner and holds the seed of the team in the same slot,
        ' so a team and its seed always move together into the next game.
        Dim TournamentWinnerSeed(8) As Short
        ' The team ID of the opponent faced by the human-coached team in the current game, or 0
        ' when that team is not in the game.
        Dim LastRecord As Short

        ' Tournament 92, first round into semifinals. For date 319 the results are read from day
        ' 122 and the semifinals are written to day 129 (319 + 6 - 196). For date 320 the results
        ' come from day 123 and the semifinals go to day 130.
        If (League.GameDate = 319 Or League.GameDate = 320) Then
            'PlayOffs start here
            For CurrentRegion = 1 To 2
                'Get regional winners
                'Find the team(s) scheduled for the 8 game

                For i = 1 To 4
                    ' Cleared for each region, so a region with missing results places team 0
                    ' rather than reusing the previous region's winners.
                    TournamentWinner(i) = 0
                    TournamentWinnerSeed(i) = 0
                Next

                ' Limit is read once before the loop. The For bound therefore does not change when
                ' the counter is moved inside the loop further down.
                Limit = ScheduleList(League.GameDate - 1 - 196).Count()
                For RecordCounter = 1 To Limit
                    'best 2 of 3 series
                    If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).TournamentNumber = 92 And ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Region = CurrentRegion Then
                        ' The test is strictly greater than, so a tie counts as a visitor win.
                        If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeScore > ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorScore Then
                            'the home team won
                            TournamentWinner(ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Home
                            ' The slot is picked by the home seed, not by the winner's seed. In
                            ' this round the home seeds are 1 to 4, so each slot names a line of
                            ' the bracket and stays the same whichever team won.
                            TournamentWinnerSeed(ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed

                        Else
                            'the visitor won
                            TournamentWinner(ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Visitor
                            ' The visitor keeps its own seed. For example, seed 7 beating home
                            ' seed 2 lands in slot 2 with seed 7.
                            TournamentWinnerSeed(ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorSeed
                        End If

                    End If
                Next RecordCounter

                ' Two semifinals per region. OpponentX 1 meets slot 4 and OpponentX 2 meets slot 3
                ' (5 - OpponentX), which keeps 1-8 against 4-5 and 2-7 against 3-6.
                For OpponentX = 1 To 2
                    ' Looks on the target day for the first game of this tournament and region
                    ' whose HomeSeed is still 0, which marks a game not yet filled. Once filled,
                    ' HomeSeed holds a real seed, so the next OpponentX pass lands on the next
                    ' open game.
                    Limit = ScheduleList(League.GameDate + 6 - 196).Count()
                    For RecordCounter = 1 To Limit
                        'best 2 of 3 series
                        If ScheduleList(League.GameDate + 6 - 196).Item(RecordCounter).TournamentNumber = 92 And ScheduleList(League.GameDate + 6 - 196).Item(RecordCounter).Region = CurrentRegion And ScheduleList(League.GameDate + 6 - 196).Item(RecordCounter).HomeSeed = 0 Then
                            'this is it
                            ScheduleList(League.GameDate + 6 - 196).Item(RecordCounter).Home = TournamentWinner(OpponentX)
                            ScheduleList(League.GameDate + 6 - 196).Item(RecordCounter).HomeSeed = TournamentWinnerSeed(OpponentX)
                            ScheduleList(League.GameDate + 6 - 196).Item(RecordCounter).Visitor = TournamentWinner(5 - OpponentX)
                            ScheduleList(League.GameDate + 6 - 196).Item(RecordCounter).VisitorSeed = TournamentWinnerSeed(5 - OpponentX)
                            ' Moves the counter to the last index. Next then steps past Limit and
                            ' the search stops at the first open game.
                            RecordCounter = ScheduleList(League.GameDate + 6 - 196).Count
                        End If
                    Next RecordCounter
                Next OpponentX
            Next CurrentRegion


        ElseIf (League.GameDate = 326 Or League.GameDate = 327) Then
            ' Tournament 92, semifinals into regional finals. Date 326 reads day 129 and date 327
            ' reads day 130, and both write into the fixed day 135.
            For CurrentRegion = 1 To 2
                'Get regional winners
                'Find the team(s) scheduled for the 8 game

                For i = 1 To 2
                    ' Only two slots are used here, one for each half of the regional bracket.
                    TournamentWinner(i) = 0
                    TournamentWinnerSeed(i) = 0
                Next

                Limit = ScheduleList(League.GameDate - 1 - 196).Count()
                For RecordCounter = 1 To Limit
                    'best 2 of 3 series
                    If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).TournamentNumber = 92 And ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Region = CurrentRegion Then
                        If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeScore > ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorScore Then
                            'the home team won
                            If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 1 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 8 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 4 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 5 Then
                                ' Home seeds 1, 8, 4 and 5 come from the half fed by the 1-8 and
                                ' 4-5 games, so that semifinal's winner takes slot 1. Any other
                                ' home seed sends the winner to slot 2.
                                TournamentWinner(1) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Home
                                TournamentWinnerSeed(1) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed
                            Else
                                TournamentWinner(2) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Home
                                TournamentWinnerSeed(2) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed
                            End If

                        Else
                            'the visitor won
                            If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 1 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 8 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 4 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 5 Then
                                ' The half is still chosen by the home seed, because both teams in
                                ' a semifinal come from the same half of the bracket.
                                TournamentWinner(1) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Visitor
                                TournamentWinnerSeed(1) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorSeed
                            Else
                                TournamentWinner(2) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Visitor
                                TournamentWinnerSeed(2) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorSeed
                            End If
                        End If

                    End If
                Next RecordCounter

                ' The regional finals on day 135 are tagged Region 5 instead of the teams' own
                ' region. Region 1 fills the first open game there, and on its own pass region 2
                ' finds the next game still at HomeSeed 0.
                Limit = ScheduleList(135).Count()
                For RecordCounter = 1 To Limit
                    'best 2 of 3 series
                    If ScheduleList(135).Item(RecordCounter).TournamentNumber = 92 And ScheduleList(135).Item(RecordCounter).Region = 5 And ScheduleList(135).Item(RecordCounter).HomeSeed = 0 Then
                        'this is it
                        ScheduleList(135).Item(RecordCounter).Home = TournamentWinner(1)
                        ScheduleList(135).Item(RecordCounter).HomeSeed = TournamentWinnerSeed(1)
                        ScheduleList(135).Item(RecordCounter).Visitor = TournamentWinner(2)
                        ScheduleList(135).Item(RecordCounter).VisitorSeed = TournamentWinnerSeed(2)
                        ' Ends the search after the first open region-5 game is filled.
                        RecordCounter = ScheduleList(135).Count
                    End If
                Next RecordCounter
            Next CurrentRegion

        ElseIf League.GameDate = 332 Then
            ' here's the final series
            For i = 1 To 2
                ' Tournament 92 final. Its two teams are the winners of the tournament 92 games
                ' played on day 135, and the final itself goes into day 137.
                TournamentWinner(i) = 0
                TournamentWinnerSeed(i) = 0
            Next
            ' x numbers the matching games in list order, so the first finished tournament 92 game
            ' fills slot 1 and the second fills slot 2.
            x = 0
            ' There is no region filter here, so every tournament 92 game on day 135 is counted.
            Limit = ScheduleList(League.GameDate - 1 - 196).Count()
            For RecordCounter = 1 To Limit
                'best 2 of 3 series
                If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).TournamentNumber = 92 Then
                    ' For example, with two matching games, the first winner goes to slot 1 and
                    ' the second to slot 2. Only slots 1 and 2 are placed in the final below.
                    x = x + 1
                    If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeScore > ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorScore Then
                        'the home team won
                        TournamentWinner(x) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Home
                        TournamentWinnerSeed(x) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed
                    Else
                        'the visitor won
                        TournamentWinner(x) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Visitor
                        TournamentWinnerSeed(x) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorSeed
                    End If
                End If
            Next RecordCounter

            ' The final is the open region-5 tournament 92 game on day 137, with the slot 1 winner
            ' at home.
            Limit = ScheduleList(137).Count()
            For RecordCounter = 1 To Limit
                'best 2 of 3 series
                If ScheduleList(137).Item(RecordCounter).TournamentNumber = 92 And ScheduleList(137).Item(RecordCounter).Region = 5 And ScheduleList(137).Item(RecordCounter).HomeSeed = 0 Then
                    'this is it
                    ScheduleList(137).Item(RecordCounter).Home = TournamentWinner(1)
                    ScheduleList(137).Item(RecordCounter).HomeSeed = TournamentWinnerSeed(1)
                    ScheduleList(137).Item(RecordCounter).Visitor = TournamentWinner(2)
                    ScheduleList(137).Item(RecordCounter).VisitorSeed = TournamentWinnerSeed(2)
                    RecordCounter = ScheduleList(137).Count
                End If
            Next RecordCounter
        End If


        ' Tournament 91 has its own If chain, so date 319 also runs here after the tournament 92
        ' step. Date 318 reads day 121 and writes day 123, and date 319 reads day 122 and writes
        ' day 124.
        If (League.GameDate = 318 Or League.GameDate = 319) Then
            'PlayOffs start here
            For CurrentRegion = 1 To 4
                'Get regional winners
                'Find the team(s) scheduled for the 8 game

                For i = 1 To 4
                    ' Cleared for each region so earlier regions' winners do not carry over.
                    TournamentWinner(i) = 0
                    TournamentWinnerSeed(i) = 0
                Next

                ' Reads the previous day's results for this region only, filtered by tournament
                ' number 91.
                Limit = ScheduleList(League.GameDate - 1 - 196).Count()
                For RecordCounter = 1 To Limit
                    'best 2 of 3 series
                    If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).TournamentNumber = 91 And ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Region = CurrentRegion Then
                        If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeScore > ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorScore Then
                            'the home team won
                            TournamentWinner(ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Home
                            ' As in tournament 92, the first-round home seed (1 to 4) names the
                            ' slot, and the winner's actual seed is kept beside it.
                            TournamentWinnerSeed(ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed
                        Else
                            'the visitor won
                            TournamentWinner(ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Visitor
                            TournamentWinnerSeed(ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorSeed
                        End If
                    End If
                Next RecordCounter


                ' Slot 1 meets slot 4 and slot 2 meets slot 3, each written into the next open
                ' region game.
                For OpponentX = 1 To 2
                    ' The target is the day after GameDate: day 123 for date 318 and day 124 for
                    ' date 319.
                    Limit = ScheduleList(League.GameDate + 1 - 196).Count()
                    For RecordCounter = 1 To Limit
                        'best 2 of 3 series
                        If ScheduleList(League.GameDate + 1 - 196).Item(RecordCounter).TournamentNumber = 91 And ScheduleList(League.GameDate + 1 - 196).Item(RecordCounter).Region = CurrentRegion And ScheduleList(League.GameDate + 1 - 196).Item(RecordCounter).HomeSeed = 0 Then
                            'this is it
                            ScheduleList(League.GameDate + 1 - 196).Item(RecordCounter).Home = TournamentWinner(OpponentX)
                            ScheduleList(League.GameDate + 1 - 196).Item(RecordCounter).HomeSeed = TournamentWinnerSeed(OpponentX)
                            ScheduleList(League.GameDate + 1 - 196).Item(RecordCounter).Visitor = TournamentWinner(5 - OpponentX)
                            ScheduleList(League.GameDate + 1 - 196).Item(RecordCounter).VisitorSeed = TournamentWinnerSeed(5 - OpponentX)
                            RecordCounter = ScheduleList(League.GameDate + 1 - 196).Count
                        End If

                    Next RecordCounter
                Next OpponentX

            Next CurrentRegion

        ElseIf (League.GameDate = 320 Or League.GameDate = 321) Then
            'Series starts here
            For CurrentRegion = 1 To 4
                'Get regional winners
                'Find the team(s) scheduled for the 8 game

                For i = 1 To 2
                    ' Two slots, one for each half of the region's bracket.
                    TournamentWinner(i) = 0
                    TournamentWinnerSeed(i) = 0
                Next

                ' Date 320 reads day 123 and date 321 reads day 124, which are the games filled by
                ' the 318/319 step.
                Limit = ScheduleList(League.GameDate - 1 - 196).Count()
                For RecordCounter = 1 To Limit
                    'best 2 of 3 series
                    If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).TournamentNumber = 91 And ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Region = CurrentRegion Then
                        If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeScore > ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorScore Then
                            'the home team won
                            If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 1 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 8 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 4 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 5 Then
                                ' Same halves as tournament 92: home seeds 1, 8, 4 and 5 go to
                                ' slot 1, and everything else goes to slot 2.
                                TournamentWinner(1) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Home
                                TournamentWinnerSeed(1) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed
                            Else
                                TournamentWinner(2) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Home
                                TournamentWinnerSeed(2) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed
                            End If
                        Else
                            'the visitor won
                            If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 1 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 8 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 4 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 5 Then
                                TournamentWinner(1) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Visitor
                                TournamentWinnerSeed(1) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorSeed
                            Else
                                TournamentWinner(2) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Visitor
                                TournamentWinnerSeed(2) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorSeed

                            End If
                        End If

                    End If
                Next RecordCounter

                ' Writes one regional final per region, on day 128 for date 320 and day 129 for
                ' date 321 (GameDate + 4 - 196).
                Limit = ScheduleList(League.GameDate + 4 - 196).Count()
                For RecordCounter = 1 To Limit
                    'best 2 of 3 series
                    If ScheduleList(League.GameDate + 4 - 196).Item(RecordCounter).TournamentNumber = 91 And ScheduleList(League.GameDate + 4 - 196).Item(RecordCounter).Region = CurrentRegion And ScheduleList(League.GameDate + 4 - 196).Item(RecordCounter).HomeSeed = 0 Then
                        'this is it
                        ScheduleList(League.GameDate + 4 - 196).Item(RecordCounter).Home = TournamentWinner(1)
                        ScheduleList(League.GameDate + 4 - 196).Item(RecordCounter).HomeSeed = TournamentWinnerSeed(1)
                        ScheduleList(League.GameDate + 4 - 196).Item(RecordCounter).Visitor = TournamentWinner(2)
                        ScheduleList(League.GameDate + 4 - 196).Item(RecordCounter).VisitorSeed = TournamentWinnerSeed(2)
                        RecordCounter = ScheduleList(League.GameDate + 4 - 196).Count
                    End If
                Next RecordCounter
            Next CurrentRegion

        ElseIf (League.GameDate = 325 Or League.GameDate = 326) Then
            'PlayOffs start here
            For i = 1 To 4
                ' Cleared once for all four regions, since each region's winner gets its own slot.
                TournamentWinner(i) = 0
                TournamentWinnerSeed(i) = 0
            Next


            ' Each region's winner from the previous day goes into the slot numbered by the
            ' region. If a region has more than one matching game, the last one in the list takes
            ' the slot.
            For CurrentRegion = 1 To 4
                '(4 team winners)
                Limit = ScheduleList(League.GameDate - 1 - 196).Count()
                For RecordCounter = 1 To Limit
                    'best 2 of 3 series
                    If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).TournamentNumber = 91 And ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Region = CurrentRegion Then
                        If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeScore > ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorScore Then
                            'the home team won
                            TournamentWinner(CurrentRegion) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Home
                            TournamentWinnerSeed(CurrentRegion) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed
                        Else
                            'the visitor won
                            TournamentWinner(CurrentRegion) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Visitor
                            TournamentWinnerSeed(CurrentRegion) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorSeed
                        End If
                    End If
                Next RecordCounter
            Next CurrentRegion

            ' When For CurrentRegion = 1 To 4 finishes, CurrentRegion holds 5, so the Region test
            ' below matches the region-5 games on day 136. Date 325 (results from day 128) pairs
            ' region 1 against region 2.
            If League.GameDate = 325 Then
                Limit = ScheduleList(136).Count()
                For RecordCounter = 1 To Limit
                    'best 2 of 3 series
                    If ScheduleList(136).Item(RecordCounter).TournamentNumber = 91 And ScheduleList(136).Item(RecordCounter).Region = CurrentRegion And ScheduleList(136).Item(RecordCounter).HomeSeed = 0 Then
                        'this is it
                        ScheduleList(136).Item(RecordCounter).Home = TournamentWinner(1)
                        ScheduleList(136).Item(RecordCounter).HomeSeed = TournamentWinnerSeed(1)
                        ScheduleList(136).Item(RecordCounter).Visitor = TournamentWinner(2)
                        ScheduleList(136).Item(RecordCounter).VisitorSeed = TournamentWinnerSeed(2)
                        RecordCounter = ScheduleList(136).Count
                    End If
                Next RecordCounter
            ElseIf League.GameDate = 326 Then
                ' Date 326 (results from day 129) pairs the region 3 and region 4 winners into the
                ' next open region-5 game on day 136.
                Limit = ScheduleList(136).Count()
                For RecordCounter = 1 To Limit
                    'best 2 of 3 series
                    If ScheduleList(136).Item(RecordCounter).TournamentNumber = 91 And ScheduleList(136).Item(RecordCounter).Region = CurrentRegion And ScheduleList(136).Item(RecordCounter).HomeSeed = 0 Then
                        'this is it
                        ScheduleList(136).Item(RecordCounter).Home = TournamentWinner(3)
                        ScheduleList(136).Item(RecordCounter).HomeSeed = TournamentWinnerSeed(3)
                        ScheduleList(136).Item(RecordCounter).Visitor = TournamentWinner(4)
                        ScheduleList(136).Item(RecordCounter).VisitorSeed = TournamentWinnerSeed(4)
                        RecordCounter = ScheduleList(136).Count
                    End If
                Next RecordCounter
            End If

        ElseIf League.GameDate = 333 Then
            ' here's the final series
            For i = 1 To 2
                ' Tournament 91 final. It is built from the two region-5 semifinals played on day
                ' 136.
                TournamentWinner(i) = 0
                TournamentWinnerSeed(i) = 0
            Next
            x = 0
            ' Reads day 136 (333 - 1 - 196). Only region-5 games of tournament 91 are counted, in
            ' list order.
            Limit = ScheduleList(League.GameDate - 1 - 196).Count()
            For RecordCounter = 1 To Limit
                'best 2 of 3 series
                If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).TournamentNumber = 91 And ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Region = 5 Then
                    ' The first matching game fills slot 1 and the second fills slot 2, and those
                    ' two slots make up the final.
                    x = x + 1
                    If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeScore > ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorScore Then
                        'the home team won
                        TournamentWinner(x) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Home
                        TournamentWinnerSeed(x) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed
                    Else
                        'the visitor won
                        TournamentWinner(x) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Visitor
                        TournamentWinnerSeed(x) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorSeed
                    End If
                End If
            Next RecordCounter

            ' The final is written into the open region-5 tournament 91 game on day 138.
            Limit = ScheduleList(138).Count()
            For RecordCounter = 1 To Limit
                'best 2 of 3 series
                If ScheduleList(138).Item(RecordCounter).TournamentNumber = 91 And ScheduleList(138).Item(RecordCounter).Region = 5 And ScheduleList(138).Item(RecordCounter).HomeSeed = 0 Then
                    'this is it
                    ScheduleList(138).Item(RecordCounter).Home = TournamentWinner(1)
                    ScheduleList(138).Item(RecordCounter).HomeSeed = TournamentWinnerSeed(1)
                    ScheduleList(138).Item(RecordCounter).Visitor = TournamentWinner(2)
                    ScheduleList(138).Item(RecordCounter).VisitorSeed = TournamentWinnerSeed(2)
                    RecordCounter = ScheduleList(138).Count
                End If
            Next RecordCounter
        End If


        'pre-half season

        If League.GameDate = 319 Then
            'PlayOffs start here
            For i = 1 To 4
                ' Tournament 10 play-in step on date 319. The winners of day 122 are placed by
                ' region, not by seed.
                TournamentWinner(i) = 0
                TournamentWinnerSeed(i) = 0
            Next


            ' All tournament 10 games on day 122 are read, and the region decides which of slots 1
            ' to 4 gets the winner.
            Limit = ScheduleList(League.GameDate - 1 - 196).Count()
            For RecordCounter = 1 To Limit
                'best 2 of 3 series
                If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).TournamentNumber = 10 Then
                    ' Regions 1 to 4 are tested one at a time, and a game in any other region is
                    ' ignored. Within a region, a later matching game overwrites an earlier one.
                    If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Region = 1 Then
                        If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeScore > ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorScore Then
                            'the home team won
                            TournamentWinner(1) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Home
                            TournamentWinnerSeed(1) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed
                        Else
                            'the visitor won
                            TournamentWinner(1) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Visitor
                            TournamentWinnerSeed(1) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorSeed
                        End If
                    ElseIf ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Region = 2
                        If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeScore > ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorScore Then
                            'the home team won
                            TournamentWinner(2) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Home
                            TournamentWinnerSeed(2) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed
                        Else
                            'the visitor won
                            TournamentWinner(2) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Visitor
                            TournamentWinnerSeed(2) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorSeed
                        End If
                    ElseIf ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Region = 3 Then
                        If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeScore > ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorScore Then
                            'the home team won
                            TournamentWinner(3) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Home
                            TournamentWinnerSeed(3) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed
                        Else
                            'the visitor won
                            TournamentWinner(3) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Visitor
                            TournamentWinnerSeed(3) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorSeed
                        End If
                    ElseIf ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Region = 4 Then
                        If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeScore > ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorScore Then
                            'the home team won
                            TournamentWinner(4) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Home
                            TournamentWinnerSeed(4) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed
                        Else
                            'the visitor won
                            TournamentWinner(4) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Visitor
                            TournamentWinnerSeed(4) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorSeed
                        End If
                    End If
                End If
            Next RecordCounter

            ' Games of tournament 10 on day 124 that still have no visitor (Visitor = 0) receive
            ' the play-in winner of their own region. There is no early exit, so every such game
            ' is filled.
            Limit = ScheduleList(124).Count()
            For RecordCounter = 1 To Limit
                If ScheduleList(124).Item(RecordCounter).TournamentNumber = 10 And ScheduleList(124).Item(RecordCounter).Visitor = 0 Then
                    ' Region indexes the slot arrays directly, so it has to fall within 0 to 8.
                    ScheduleList(124).Item(RecordCounter).Visitor = TournamentWinner(ScheduleList(124).Item(RecordCounter).Region)
                    ScheduleList(124).Item(RecordCounter).VisitorSeed = TournamentWinnerSeed(ScheduleList(124).Item(RecordCounter).Region)
                End If
            Next RecordCounter

            ' The same filling is done on day 125, so play-in winners also reach the games
            ' scheduled that day.
            Limit = ScheduleList(125).Count()
            For RecordCounter = 1 To Limit
                If ScheduleList(125).Item(RecordCounter).TournamentNumber = 10 And ScheduleList(125).Item(RecordCounter).Visitor = 0 Then
                    ScheduleList(125).Item(RecordCounter).Visitor = TournamentWinner(ScheduleList(125).Item(RecordCounter).Region)
                    ScheduleList(125).Item(RecordCounter).VisitorSeed = TournamentWinnerSeed(ScheduleList(125).Item(RecordCounter).Region)
                End If
            Next RecordCounter

        ElseIf (League.GameDate = 321 Or League.GameDate = 322) Then
            'PlayOffs start here
            For CurrentRegion = 1 To 4
                'Get regional winners
                'Find the team(s) scheduled for the 8 game

                For i = 1 To 8
                    ' All eight slots are cleared, matching the 16-seed first round whose home
                    ' seeds run from 1 to 8.
                    TournamentWinner(i) = 0
                    TournamentWinnerSeed(i) = 0
                Next

                ' Date 321 reads day 124 and date 322 reads day 125.
                Limit = ScheduleList(League.GameDate - 1 - 196).Count()
                For RecordCounter = 1 To Limit
                    'best 2 of 3 series
                    If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).TournamentNumber = 10 And ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Region = CurrentRegion Then
                        If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeScore > ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorScore Then
                            'the home team won
                            TournamentWinner(ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Home
                            ' The slot is the home seed, as in the other first rounds.
                            TournamentWinnerSeed(ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed
                        Else
                            'the visitor won
                            TournamentWinner(ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Visitor
                            TournamentWinnerSeed(ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorSeed
                        End If
                    End If
                Next RecordCounter


                ' Four second-round games per region: slot 1 meets slot 8, 2 meets 7, 3 meets 6
                ' and 4 meets 5 (9 - OpponentX).
                For OpponentX = 1 To 4
                    ' Written to day 126 for date 321 and day 127 for date 322.
                    Limit = ScheduleList(League.GameDate + 1 - 196).Count()
                    For RecordCounter = 1 To Limit
                        'best 2 of 3 series
                        If ScheduleList(League.GameDate + 1 - 196).Item(RecordCounter).TournamentNumber = 10 And ScheduleList(League.GameDate + 1 - 196).Item(RecordCounter).Region = CurrentRegion And ScheduleList(League.GameDate + 1 - 196).Item(RecordCounter).HomeSeed = 0 Then
                            'this is it
                            ScheduleList(League.GameDate + 1 - 196).Item(RecordCounter).Home = TournamentWinner(OpponentX)
                            ScheduleList(League.GameDate + 1 - 196).Item(RecordCounter).HomeSeed = TournamentWinnerSeed(OpponentX)
                            ScheduleList(League.GameDate + 1 - 196).Item(RecordCounter).Visitor = TournamentWinner(9 - OpponentX)
                            ScheduleList(League.GameDate + 1 - 196).Item(RecordCounter).VisitorSeed = TournamentWinnerSeed(9 - OpponentX)
                            ' Stops at the first open game, so each OpponentX fills exactly one
                            ' game when one is available.
                            RecordCounter = ScheduleList(League.GameDate + 1 - 196).Count
                        End If

                    Next RecordCounter
                Next OpponentX

            Next CurrentRegion

        ElseIf (League.GameDate = 323 Or League.GameDate = 324) Then
            'PlayOffs start here
            For CurrentRegion = 1 To 4
                'Get regional winners
                'Find the team(s) scheduled for the 8 game

                For i = 1 To 4
                    ' Four slots, one per quarter of the 16-seed bracket.
                    TournamentWinner(i) = 0
                    TournamentWinnerSeed(i) = 0
                Next

                ' Date 323 reads day 126 and date 324 reads day 127, which are the second-round
                ' games filled above.
                Limit = ScheduleList(League.GameDate - 1 - 196).Count()
                For RecordCounter = 1 To Limit
                    'best 2 of 3 series
                    If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).TournamentNumber = 10 And ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Region = CurrentRegion Then
                        If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeScore > ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorScore Then
                            'the home team won
                            If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 1 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 16 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 8 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 9 Then
                                ' Home seeds 1, 16, 8 and 9 form quarter 1, seeds 2, 15, 7 and 10
                                ' form quarter 2, and seeds 3, 14, 6 and 11 form quarter 3. For
                                ' example, home seed 15 losing to visitor seed 7 puts seed 7 in
                                ' slot 2.
                                TournamentWinner(1) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Home
                                TournamentWinnerSeed(1) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed
                            ElseIf ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 2 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 15 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 7 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 10 Then
                                TournamentWinner(2) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Home
                                TournamentWinnerSeed(2) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed
                            ElseIf ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 3 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 14 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 6 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 11 Then
                                TournamentWinner(3) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Home
                                TournamentWinnerSeed(3) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed
                            Else
                                ' Any other home seed (4, 13, 5 or 12 in a full bracket) falls to
                                ' quarter 4.
                                TournamentWinner(4) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Home
                                TournamentWinnerSeed(4) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed
                            End If
                        Else
                            'the visitor won
                            If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 1 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 16 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 8 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 9 Then
                                TournamentWinner(1) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Visitor
                                TournamentWinnerSeed(1) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorSeed
                            ElseIf ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 2 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 15 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 7 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 10 Then
                                TournamentWinner(2) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Visitor
                                TournamentWinnerSeed(2) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorSeed
                            ElseIf ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 3 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 14 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 6 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 11 Then
                                TournamentWinner(3) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Visitor
                                TournamentWinnerSeed(3) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorSeed
                            Else
                                TournamentWinner(4) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Visitor
                                TournamentWinnerSeed(4) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorSeed
                            End If
                        End If

                    End If
                Next RecordCounter


                ' Quarter 1 meets quarter 4 and quarter 2 meets quarter 3. The games go to day 127
                ' for date 323 and day 128 for date 324 (GameDate + 4 - 196).
                For OpponentX = 1 To 2
                    Limit = ScheduleList(League.GameDate + 4 - 196).Count()
                    For RecordCounter = 1 To Limit
                        'best 2 of 3 series
                        If ScheduleList(League.GameDate + 4 - 196).Item(RecordCounter).TournamentNumber = 10 And ScheduleList(League.GameDate + 4 - 196).Item(RecordCounter).Region = CurrentRegion And ScheduleList(League.GameDate + 4 - 196).Item(RecordCounter).HomeSeed = 0 Then
                            'this is it
                            ScheduleList(League.GameDate + 4 - 196).Item(RecordCounter).Home = TournamentWinner(OpponentX)
                            ScheduleList(League.GameDate + 4 - 196).Item(RecordCounter).HomeSeed = TournamentWinnerSeed(OpponentX)
                            ScheduleList(League.GameDate + 4 - 196).Item(RecordCounter).Visitor = TournamentWinner(5 - OpponentX)
                            ScheduleList(League.GameDate + 4 - 196).Item(RecordCounter).VisitorSeed = TournamentWinnerSeed(5 - OpponentX)
                            RecordCounter = ScheduleList(League.GameDate + 4 - 196).Count
                        End If

                    Next RecordCounter
                Next OpponentX

            Next CurrentRegion
        ElseIf (League.GameDate = 328 Or League.GameDate = 329) Then
            'Series starts here
            For CurrentRegion = 1 To 4
                'Get regional winners
                'Find the team(s) scheduled for the 8 game

                For i = 1 To 2
                    ' Two slots, one for each half of the region's 16-seed bracket.
                    TournamentWinner(i) = 0
                    TournamentWinnerSeed(i) = 0
                Next

                ' Date 328 reads day 131 and date 329 reads day 132.
                Limit = ScheduleList(League.GameDate - 1 - 196).Count()
                For RecordCounter = 1 To Limit
                    'best 2 of 3 series
                    If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).TournamentNumber = 10 And ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Region = CurrentRegion Then
                        If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeScore > ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorScore Then
                            'the home team won
                            If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 1 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 16 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 8 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 9 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 4 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 13 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 5 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 12 Then
                                ' Home seeds 1, 16, 8, 9, 4, 13, 5 and 12 make up quarters 1 and
                                ' 4, which were paired above, so that semifinal's winner takes
                                ' slot 1. Any other home seed sends the winner to slot 2.
                                TournamentWinner(1) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Home
                                TournamentWinnerSeed(1) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed
                            Else
                                TournamentWinner(2) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Home
                                TournamentWinnerSeed(2) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed
                            End If
                        Else
                            'the visitor won
                            If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 1 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 16 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 8 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 9 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 4 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 13 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 5 Or ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed = 12 Then
                                TournamentWinner(1) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Visitor
                                TournamentWinnerSeed(1) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorSeed
                            Else
                                TournamentWinner(2) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Visitor
                                TournamentWinnerSeed(2) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorSeed
                            End If
                        End If

                    End If
                Next RecordCounter

                ' Writes one regional final per region, into day 133 for date 328 and day 134 for
                ' date 329.
                Limit = ScheduleList(League.GameDate + 1 - 196).Count()
                For RecordCounter = 1 To Limit
                    'best 2 of 3 series
                    If ScheduleList(League.GameDate + 1 - 196).Item(RecordCounter).TournamentNumber = 10 And ScheduleList(League.GameDate + 1 - 196).Item(RecordCounter).Region = CurrentRegion And ScheduleList(League.GameDate + 1 - 196).Item(RecordCounter).HomeSeed = 0 Then
                        'this is it
                        ScheduleList(League.GameDate + 1 - 196).Item(RecordCounter).Home = TournamentWinner(1)
                        ScheduleList(League.GameDate + 1 - 196).Item(RecordCounter).HomeSeed = TournamentWinnerSeed(1)
                        ScheduleList(League.GameDate + 1 - 196).Item(RecordCounter).Visitor = TournamentWinner(2)
                        ScheduleList(League.GameDate + 1 - 196).Item(RecordCounter).VisitorSeed = TournamentWinnerSeed(2)
                        RecordCounter = ScheduleList(League.GameDate + 1 - 196).Count
                    End If
                Next RecordCounter

            Next CurrentRegion

        ElseIf (League.GameDate = 330 Or League.GameDate = 331) Then
            'PlayOffs start here

            For i = 1 To 4
                ' Cleared once, because each of the four regions fills its own slot.
                TournamentWinner(i) = 0
                TournamentWinnerSeed(i) = 0
            Next


            ' Date 330 reads day 133 and date 331 reads day 134. Each region's winner is stored
            ' under the region number.
            For CurrentRegion = 1 To 4
                '(4 team winners)
                Limit = ScheduleList(League.GameDate - 1 - 196).Count()
                For RecordCounter = 1 To Limit
                    'best 2 of 3 series
                    If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).TournamentNumber = 10 And ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Region = CurrentRegion Then
                        If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeScore > ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorScore Then
                            'the home team won
                            TournamentWinner(CurrentRegion) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Home
                            TournamentWinnerSeed(CurrentRegion) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed
                        Else
                            'the visitor won
                            TournamentWinner(CurrentRegion) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Visitor
                            TournamentWinnerSeed(CurrentRegion) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorSeed
                        End If
                    End If
                Next RecordCounter
            Next CurrentRegion

            ' CurrentRegion is 5 here, so region-5 games on day 140 are matched. Date 330 pairs
            ' the region 1 and 2 winners.
            If League.GameDate = 330 Then
                Limit = ScheduleList(140).Count()
                For RecordCounter = 1 To Limit
                    'best 2 of 3 series
                    If ScheduleList(140).Item(RecordCounter).TournamentNumber = 10 And ScheduleList(140).Item(RecordCounter).Region = CurrentRegion And ScheduleList(140).Item(RecordCounter).HomeSeed = 0 Then
                        'this is it
                        ScheduleList(140).Item(RecordCounter).Home = TournamentWinner(1)
                        ScheduleList(140).Item(RecordCounter).HomeSeed = TournamentWinnerSeed(1)
                        ScheduleList(140).Item(RecordCounter).Visitor = TournamentWinner(2)
                        ScheduleList(140).Item(RecordCounter).VisitorSeed = TournamentWinnerSeed(2)
                        RecordCounter = ScheduleList(140).Count
                    End If
                Next RecordCounter
            ElseIf League.GameDate = 331 Then
                ' Date 331 pairs the region 3 and 4 winners into the next open region-5 game on
                ' the same day.
                Limit = ScheduleList(140).Count()
                For RecordCounter = 1 To Limit
                    'best 2 of 3 series
                    If ScheduleList(140).Item(RecordCounter).TournamentNumber = 10 And ScheduleList(140).Item(RecordCounter).Region = CurrentRegion And ScheduleList(140).Item(RecordCounter).HomeSeed = 0 Then
                        'this is it
                        ScheduleList(140).Item(RecordCounter).Home = TournamentWinner(3)
                        ScheduleList(140).Item(RecordCounter).HomeSeed = TournamentWinnerSeed(3)
                        ScheduleList(140).Item(RecordCounter).Visitor = TournamentWinner(4)
                        ScheduleList(140).Item(RecordCounter).VisitorSeed = TournamentWinnerSeed(4)
                        RecordCounter = ScheduleList(140).Count
                    End If
                Next RecordCounter
            End If

        ElseIf League.GameDate = 337 Then
            ' here's the final series
            For i = 1 To 2
                ' Tournament 10 final. It is built from the region-5 semifinals on day 140.
                TournamentWinner(i) = 0
                TournamentWinnerSeed(i) = 0
            Next
            x = 0
            ' Reads day 140 (337 - 1 - 196) and counts the region-5 games of tournament 10 in list
            ' order.
            Limit = ScheduleList(League.GameDate - 1 - 196).Count()
            For RecordCounter = 1 To Limit
                'best 2 of 3 series
                If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).TournamentNumber = 10 And ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Region = 5 Then
                    ' The first matching game fills slot 1 and the second fills slot 2.
                    x = x + 1
                    If ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeScore > ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorScore Then
                        'the home team won
                        TournamentWinner(x) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Home
                        TournamentWinnerSeed(x) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).HomeSeed
                    Else
                        'the visitor won
                        TournamentWinner(x) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).Visitor
                        TournamentWinnerSeed(x) = ScheduleList(League.GameDate - 1 - 196).Item(RecordCounter).VisitorSeed
                    End If
                End If
            Next RecordCounter

            ' The final is written into the open region-5 tournament 10 game on day 142.
            Limit = ScheduleList(142).Count()
            For RecordCounter = 1 To Limit
                'best 2 of 3 series
                If ScheduleList(142).Item(RecordCounter).TournamentNumber = 10 And ScheduleList(142).Item(RecordCounter).Region = 5 And ScheduleList(142).Item(RecordCounter).HomeSeed = 0 Then
                    'this is it
                    ScheduleList(142).Item(RecordCounter).Home = TournamentWinner(1)
                    ScheduleList(142).Item(RecordCounter).HomeSeed = TournamentWinnerSeed(1)
                    ScheduleList(142).Item(RecordCounter).Visitor = TournamentWinner(2)
                    ScheduleList(142).Item(RecordCounter).VisitorSeed = TournamentWinnerSeed(2)
                    RecordCounter = ScheduleList(142).Count
                End If
            Next RecordCounter
        End If

        ' A team is checked only if it has a human coach. The test looks at the coach at ID
        ' position 1 and at the coach ID position returned by GetAssignedCoach(2).
        For i = 1 To TeamList.Count
            'iterate thru the team list and see if the team has a human coach
            If (CoachList.Item(TeamList.Item(i).GetCoachID(1)).IsHuman Or CoachList.Item(TeamList.Item(i).GetCoachID(TeamList.Item(i).GetAssignedCoach(2))).IsHuman) _
            Then
                'if we are still in pre-season (games are tournies) don't run this part of the code to determine if the computer is gonna win
                For RecordCounter = 1 To ScheduleList(League.GameDate - 196).Count()
                    'check to see if we are still in preseason or not
                    fNextStep = True
                    ' A non-tournament game sets fNextStep to False and is not rated by this loop.
                    ' A tournament game is rated only after GameDate passes its cut-off day plus
                    ' 196.
                    If ScheduleList(League.GameDate - 196).Item(RecordCounter).Tournament Then
                        ' Cut-off for tournament 9 is day 121 for regions 1 and 2 and day 122 for
                        ' other regions.
                        If ScheduleList(League.GameDate - 196).Item(RecordCounter).TournamentNumber = 9 And ScheduleList(League.GameDate - 196).Item(RecordCounter).Region <= 2 Then
                            TourneyDateY = 121
                        ElseIf ScheduleList(League.GameDate - 196).Item(RecordCounter).TournamentNumber = 9 Then
                            TourneyDateY = 122
                        ElseIf ScheduleList(League.GameDate - 196).Item(RecordCounter).TournamentNumber = 10 And ScheduleList(League.GameDate - 196).Item(RecordCounter).Region <= 2 Then
                            ' In tournament 10, regions 1 and 2 use day 122 for a game with home
                            ' seed 16 and day 124 otherwise. Regions above 2 use day 125.
                            If ScheduleList(League.GameDate - 196).Item(RecordCounter).HomeSeed = 16 Then
                                TourneyDateY = 122
                            Else
                                TourneyDateY = 124
                            End If
                        ElseIf ScheduleList(League.GameDate - 196).Item(RecordCounter).TournamentNumber = 10 Then
                            TourneyDateY = 125
                        End If
                        ' For example, a tournament 9 game in region 1 has cut-off 121, so it is
                        ' skipped on date 317 and rated from 318 onward.
                        If League.GameDate <= TourneyDateY + 196 Then
                            fNextStep = False
                        End If
                    Else
                        fNextStep = False
                    End If

                    If fNextStep = True Then
                        ' Finds team i's opponent in this game. A game without team i gives 0.
                        If ScheduleList(League.GameDate - 196).Item(RecordCounter).Home = TeamList.Item(i).TeamID Then
                            LastRecord = ScheduleList(League.GameDate - 196).Item(RecordCounter).Visitor
                        ElseIf ScheduleList(League.GameDate - 196).Item(RecordCounter).Visitor = TeamList.Item(i).TeamID Then
                            LastRecord = ScheduleList(League.GameDate - 196).Item(RecordCounter).Home
                        Else
                            LastRecord = 0
                        End If
                        ' RatePlayers receives team i's ID and the opponent's ID, once for each
                        ' qualifying game of the day.
                        If LastRecord > 0 Then
                            'don't wanna rate the all-star game
                            modRatePlayers.RatePlayers(TeamList.Item(i).TeamID, LastRecord)
                        End If
                    End If
                Next RecordCounter
            End If
        Next i


        ' Set after all bracket and rating work, and it is set whether or not any tournament case
        ' matched.
        g_iProgress = 1
        Exit Sub


    End Sub
End Class
