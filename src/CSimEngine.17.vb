' Picks substitutes for each computer-run side, changes momentum after plays, decides steals on
' post entries, screens and dribbles, and moves first-string depth slots for players who can no
' longer play. CheckForSubs chooses a SubMatrix column from the half, the minutes and the score
' margin, then fills the five slots of SubLineup in several passes that relax the rules each time.
' It then logs the changes and copies the chosen players into OnCourt and OnCourtStats. Finally it
' calls AutoChangeDepthChart (except at the start of the game) and CheckForTimeOut. Each steal
' check stores the stealing defender's slot in the shared HelpNeeded field and, on a steal,
' credits that slot and gives it the ball.
Imports System.IO

Partial Public Class CSimEngine
    'initializing variables

    Public Sub CheckForSubs()
        'initializing variables
        Dim Subbed As Boolean
        Dim InGameAlready As Boolean
        Dim CanPlay As Boolean
        Dim IsTired As Boolean
        Dim PossSub As Boolean
        Dim FoulTroubleSub As Boolean
        Dim Temp As Short
        Dim SwapID As Short
        Dim Fouls As Short
        Dim DefenderTemp As Short
        Dim RowLimit As Short
        Dim i, j, k, m As Short
        Dim Count As Short
        ' Snapshot of the depth chart: index 1 to 5 holds the first-string PG, SG, SF, PF and C,
        ' and 6 to 15 holds the bench; index 0 is unused.
        Dim PlayersOrig(1, 15) As Short
        ' PossSub marks a blowout that sends only the leading side to column 22, and Temp then
        ' holds that side (0 home, 1 away); 100 matches neither side.
        PossSub = False
        Temp = 100
        For i = 0 To 1
            PlayersOrig(i, 1) = GameTeams(i).Depth_PG1
            PlayersOrig(i, 2) = GameTeams(i).Depth_SG1
            PlayersOrig(i, 3) = GameTeams(i).Depth_SF1
            PlayersOrig(i, 4) = GameTeams(i).Depth_PF1
            PlayersOrig(i, 5) = GameTeams(i).Depth_C1
            For Count = 1 To 10
                PlayersOrig(i, Count + 5) = GameTeams(i).Depth_Bench(Count)
            Next Count
        Next i
        'Creating the "matrix"
        For i = 0 To 1
            ' A zero in SubLineup marks an empty slot; every pass below fills only slots that are
            ' still zero.
            For Count = 1 To 5
                SubLineup(i, Count) = 0
            Next Count
        Next i
        'Setting the matrix's first dimension position numbers to the proper player ID so that fouls, assists, etc. can be
        'Tracked in the event that the sub is the player's first substitution
        For i = 0 To 1
            For Count = 1 To 15
                For k = 1 To 5
                    ' Copies the live court records back into the roster arrays, so the foul
                    ' lookups in the later passes see the fouls taken on the court.
                    If GamePlayers(i, Count).PlayerID = OnCourt(i, k).PlayerID Then
                        GamePlayers(i, Count) = OnCourt(i, k)
                        'set up the player's games stats
                        GamePlayerStats(i, Count) = OnCourtStats(i, k)
                    End If
                Next k
            Next Count
        Next i

        ' Each two-minute band is a row; for example, Minutes = 11 falls in the >= 10 band, so
        ' RowLimit = 5.
        If GameStatus.Minutes >= 18 Then
            RowLimit = 1
        ElseIf GameStatus.Minutes >= 16 Then
            RowLimit = 2
        ElseIf GameStatus.Minutes >= 14 Then
            RowLimit = 3
        ElseIf GameStatus.Minutes >= 12 Then
            RowLimit = 4
        ElseIf GameStatus.Minutes >= 10 Then
            RowLimit = 5
        ElseIf GameStatus.Minutes >= 8 Then
            RowLimit = 6
        ElseIf GameStatus.Minutes >= 6 Then
            RowLimit = 7
        ElseIf GameStatus.Minutes >= 4 Then
            RowLimit = 8
        ElseIf GameStatus.Minutes >= 2 Then
            RowLimit = 9
        Else
            RowLimit = 10
        End If
        j = 0
        ' Columns 1 to 10 serve the first half and 11 to 20 the second; half 2 with RowLimit 5
        ' gives column 15.
        j = (GameStatus.Half - 1) * 10 + RowLimit

        ' Any half after the second uses column 21. Late in the second half a 30-point margin
        ' sends both sides to column 22, because PossSub stays False and the later passes only
        ' reset j when PossSub is True.
        If GameStatus.Half > 2 Then
            j = 21
        ElseIf GameStatus.Half = 2 And GameStatus.Minutes <= 4 Then
            If (GameStatus.ScoreHome - GameStatus.ScoreAway >= 30 Or GameStatus.ScoreAway - GameStatus.ScoreHome >= 30) Then
                j = 22
                PossSub = False
            End If
        ElseIf GameStatus.Half = 2 And GameStatus.Minutes > 4 Then
            ' A 40-point lead after the last four minutes, or 55 in the first half, sends only the
            ' leading side to column 22.
            If (GameStatus.ScoreHome - GameStatus.ScoreAway >= 40 Or GameStatus.ScoreAway - GameStatus.ScoreHome >= 40) Then
                PossSub = True
                If GameStatus.ScoreHome > GameStatus.ScoreAway Then
                    Temp = 0
                Else
                    Temp = 1
                End If
            End If
        ElseIf GameStatus.Half = 1 Then
            If (GameStatus.ScoreHome - GameStatus.ScoreAway >= 55 Or GameStatus.ScoreAway - GameStatus.ScoreHome >= 55) Then
                PossSub = True
                If GameStatus.ScoreHome > GameStatus.ScoreAway Then
                    Temp = 0
                Else
                    Temp = 1
                End If
            End If
        End If
        '********************************* CHECKING FOR SHOOTING PLAYER SUBS
        If ShootingPlayer > 0 Then
            If (ShootingTeam = 0 And HomeControl = 0) Or (ShootingTeam = 1 And VisitorControl = 0) Then
                Dim IncludeShootingPlayer As Boolean
                IncludeShootingPlayer = False
                ' A blowout sends the shooting side to column 22 only if it is the side in the
                ' lead; otherwise it keeps the regular column.
                If PossSub = True And Temp = ShootingTeam Then j = 22
                If PossSub = True And Temp <> ShootingTeam Then j = (GameStatus.Half - 1) * 10 + RowLimit

                For i = 1 To 5
                    If GameTeams(ShootingTeam).SubMatrix(i, j) = OnCourt(ShootingTeam, ShootingPlayer).PlayerID Then
                        IncludeShootingPlayer = True
                        SubLineup(ShootingTeam, i) = OnCourt(ShootingTeam, ShootingPlayer).PlayerID
                        ' The shooter is renumbered to his new slot so that the shot and the ball
                        ' follow him after OnCourt is rebuilt.
                        ShootingPlayer = i
                        GameStatus.PlayerWithBall = ShootingPlayer
                        Exit For
                    End If
                Next i
                If IncludeShootingPlayer = False Then
                    ' Filling his current slot makes it non-zero, so the first pass leaves it
                    ' alone.
                    SubLineup(ShootingTeam, ShootingPlayer) = OnCourt(ShootingTeam, ShootingPlayer).PlayerID
                End If
            End If
        End If
        '************************************************************
        For i = 0 To 1
            'Determines whether or not the player is controlled by the computer
            If (i = 0 And HomeControl = 0) Or (i = 1 And VisitorControl = 0) Then
                ' j is worked out again for each side because in a blowout only the leading side
                ' (Temp) moves to column 22.
                If PossSub = True And Temp = i Then
                    j = 22
                ElseIf PossSub = True And Temp <> i Then
                    j = (GameStatus.Half - 1) * 10 + RowLimit
                End If
                ' First pass: each empty slot takes the player the SubMatrix lists for it, unless
                ' that player is in foul trouble or tired.
                For Count = 1 To 5
                    'If the player has not played Already ..
                    If SubLineup(i, Count) = 0 Then
                        'Checking to see if the player's depth position needs to be subbed in
                        FoulTroubleSub = IsInFoulTrouble(i, GameTeams(i).SubMatrix(Count, j))
                        'if player not in foul trouble then check if the player is tired, if tired is in play, then make this the sub
                        If FoulTroubleSub = False Then
                            IsTired = IsPlayerTired(i, GameTeams(i).SubMatrix(Count, j))
                            If IsTired = False Then
                                SubLineup(i, Count) = GameTeams(i).SubMatrix(Count, j)
                            End If
                        End If
                    End If
                Next Count
            End If
        Next i
        ' Second pass: each empty slot takes the first bench player, in depth order, who can play
        ' that position, who IsInGameAlready reports as not in the game, and who is neither in
        ' foul trouble nor tired.
        For i = 0 To 1
            If (i = 0 And HomeControl = 0) Or (i = 1 And VisitorControl = 0) Then 'Determines whether or not the player is controlled by the computer
                If PossSub = True And Temp = i Then
                    j = 22
                ElseIf PossSub = True And Temp <> i Then
                    j = (GameStatus.Half - 1) * 10 + RowLimit
                End If
                For Count = 1 To 5
                    'If the player has not played  ..
                    If SubLineup(i, Count) = 0 Then
                        'Checking to see if the player's depth position needs to be subbed in
                        'Have to check to see if the depth position needed to be subbed in has ever played in the game
                        For k = 6 To 15
                            CanPlay = CanPlayPosition(i, PlayersOrig(i, k), Count)
                            If CanPlay = True Then
                                InGameAlready = IsInGameAlready(i, PlayersOrig(i, k))
                                If InGameAlready = False Then
                                    FoulTroubleSub = IsInFoulTrouble(i, PlayersOrig(i, k))
                                    'if player not in foul trouble then check if the player is tired, if tired is in play, then make this the sub
                                    If FoulTroubleSub = False Then
                                        IsTired = IsPlayerTired(i, PlayersOrig(i, k))
                                        If IsTired = False Then
                                            SubLineup(i, Count) = PlayersOrig(i, k)
                                            ' Setting k to 15 ends the loop, because Next then
                                            ' steps it to 16.
                                            k = 15
                                        End If
                                    End If
                                End If
                            End If
                        Next k
                    End If
                Next Count
            End If
        Next i

        'Checking for other players at other positions (position changes, not too tired or foul trouble, etc.)
        For i = 0 To 1
            'Determines whether or not the player is controlled by the computer
            If (i = 0 And HomeControl = 0) Or (i = 1 And VisitorControl = 0) Then
                If PossSub = True And Temp = i Then
                    j = 22
                ElseIf PossSub = True And Temp <> i Then
                    j = (GameStatus.Half - 1) * 10 + RowLimit
                End If
                ' Third pass: first-string players who can play the position and are not in foul
                ' trouble; being tired is no longer a bar.
                For Count = 1 To 5
                    'If the player has not played Already ..
                    If SubLineup(i, Count) = 0 Then
                        For k = 1 To 5
                            CanPlay = CanPlayPosition(i, PlayersOrig(i, k), Count)
                            If CanPlay = True Then
                                InGameAlready = IsInGameAlready(i, PlayersOrig(i, k))
                                If InGameAlready = False Then
                                    FoulTroubleSub = IsInFoulTrouble(i, PlayersOrig(i, k))
                                    If FoulTroubleSub = False Then
                                        SubLineup(i, Count) = PlayersOrig(i, k)
                                        k = 5
                                    End If
                                End If
                            End If
                        Next k
                    End If
                Next Count
            End If
        Next i

        For i = 0 To 1
            'Determines whether or not the player is controlled by the computer
            If (i = 0 And HomeControl = 0) Or (i = 1 And VisitorControl = 0) Then
                If PossSub = True And Temp = i Then
                    j = 22
                ElseIf PossSub = True And Temp <> i Then
                    j = (GameStatus.Half - 1) * 10 + RowLimit
                End If
                ' Fourth pass: bench players who can play the position, now judged only on having
                ' fewer than five fouls rather than on foul trouble or being tired.
                For Count = 1 To 5
                    'If the player has not played Already ..
                    If SubLineup(i, Count) = 0 Then
                        'Checking to see if the player's depth position needs to be subbed in
                        'Have to check to see if the depth position needed to be subbed in has ever played in the game
                        For k = 6 To 15
                            CanPlay = CanPlayPosition(i, PlayersOrig(i, k), Count)
                            If CanPlay = True Then
                                InGameAlready = IsInGameAlready(i, PlayersOrig(i, k))
                                If InGameAlready = False Then
                                    For m = 1 To GameTeams(i).NumPlayers
                                        If GamePlayers(i, m).PlayerID = PlayersOrig(i, k) Then
                                            Fouls = GamePlayerStats(i, m).Fouls
                                            If GamePlayers(i, m).IsOutOfGame = True Then
                                                ' A player who is out of the game counts as five
                                                ' fouls, so the Fouls < 5 test rejects him.
                                                Fouls = 5
                                            End If
                                        End If
                                    Next m
                                    If Fouls < 5 Then
                                        SubLineup(i, Count) = PlayersOrig(i, k)
                                        k = 15
                                    End If
                                End If
                            End If
                        Next k
                    End If
                Next Count
            End If
        Next i
        'For individual control assign the matrix players if there is no one left in the depth chart

        For i = 0 To 1
            'Determines whether or not the player is controlled by the computer
            If (i = 0 And HomeControl = 0) Or (i = 1 And VisitorControl = 0) Then
                ' Last pass: any of the 15 depth players, whatever his position, with fewer than
                ' five fouls. FoulTroubleSub is reused here to record that this pass filled a
                ' slot.
                FoulTroubleSub = False
                For Count = 1 To 5
                    'If the player has not played Already ..
                    If SubLineup(i, Count) = 0 Then
                        For k = 1 To 15
                            InGameAlready = IsInGameAlready(i, PlayersOrig(i, k))
                            If InGameAlready = False Then
                                For m = 1 To GameTeams(i).NumPlayers
                                    If GamePlayers(i, m).PlayerID = PlayersOrig(i, k) Then
                                        Fouls = GamePlayerStats(i, m).Fouls
                                        If GamePlayers(i, m).IsOutOfGame = True Then
                                            Fouls = 5
                                        End If
                                    End If
                                Next m
                                If Fouls < 5 Then
                                    SubLineup(i, Count) = PlayersOrig(i, k)
                                    k = 15
                                    FoulTroubleSub = True
                                End If
                            End If
                        Next k
                    End If
                Next Count
                'Sets up the players in proper position - in case of midgame sub (not EndOfPeriod),
                'this will be the point that the on the court lineup is set.
                If FoulTroubleSub = True Then
                    ' A bubble sort on PlayerList Position; five passes of four neighbour
                    ' comparisons are enough to order five slots. It runs only when the last pass
                    ' placed someone who may be out of position.
                    SwapID = 0
                    For Count = 1 To 5
                        For k = 1 To 4
                            If modGlobal.PlayerList.Item(SubLineup(i, k)).Position > modGlobal.PlayerList.Item(SubLineup(i, k + 1)).Position Then
                                SwapID = SubLineup(i, k)
                                SubLineup(i, k) = SubLineup(i, k + 1)
                                SubLineup(i, k + 1) = SwapID
                            End If
                        Next k
                    Next Count
                End If
            End If
        Next i
        For i = 0 To 1
            'Determines whether or not the player is controlled by the computer
            If (i = 0 And HomeControl = 0) Or (i = 1 And VisitorControl = 0) Then
                Subbed = False
                For Count = 1 To 5
                    ' FoulTroubleSub is reused as a "new to the court" flag: a slot counts as a
                    ' substitution only if it is non-zero and matches none of the five current
                    ' OnCourt IDs.
                    FoulTroubleSub = True
                    'If the player is not equal to the position in one of the game lineup arrays OR the position is an out of bounds player
                    For k = 1 To 5
                        If SubLineup(i, Count) = OnCourt(i, k).PlayerID Or SubLineup(i, Count) = 0 Then FoulTroubleSub = False
                    Next k
                    If FoulTroubleSub = True Then
                        ' The school heading is written once per side, before that side's first
                        ' new name.
                        If Subbed = False Then
                            GameLog.WriteLine(GameTeams(i).SchoolName & " Substitutions")
                            Subbed = True
                        End If
                        GameLog.WriteLine("#" & modGlobal.PlayerList.Item(SubLineup(i, Count)).JerseyNum & " " & modGlobal.PlayerList.Item(SubLineup(i, Count)).GetFirstName() & " " & modGlobal.PlayerList.Item(SubLineup(i, Count)).GetLastName())
                    End If
                Next Count
            End If
        Next i
        ' Rebuilds OnCourt for both sides. A slot is replaced only when a roster entry has the
        ' chosen ID, and the slot keeps its DefendedBy value, so defensive matchups stay tied to
        ' slot numbers.
        For i = 0 To 1
            For Count = 1 To 5
                For k = 1 To GameTeams(i).NumPlayers
                    If GamePlayers(i, k).PlayerID = SubLineup(i, Count) Then
                        DefenderTemp = OnCourt(i, Count).DefendedBy
                        OnCourt(i, Count) = GamePlayers(i, k)
                        OnCourtStats(i, Count) = GamePlayerStats(i, k)
                        OnCourt(i, Count).DefendedBy = DefenderTemp
                        k = GameTeams(i).NumPlayers
                    End If
                Next k
            Next Count
        Next i
        ' AutoChangeDepthChart runs only after the game has started, and it reads the OnCourt
        ' slots that were just rebuilt.
        If GameStatus.IsStartOfGame = False Then
            Call AutoChangeDepthChart()
        End If
        Call CheckForTimeOut()

    End Sub
    ''' <summary>
    ''' Moves GameStatus.Momentum by a step based on Amount; home (Team 0) pushes it up and away
    ''' (Team 1) pushes it down. Every branch scales the step by the home side's Facilities only, so
    ''' better home facilities help home gains and damp away gains.
    ''' </summary>
    Private Sub ChangeMomentum(ByVal Team As Short, ByVal Amount As Short)
        'initializing variables
        Dim i, j As Short
        If (Team = 0 And GameStatus.Momentum >= 0) Then
            If GameTeams(0).Facilities >= 10 Then
                i = Amount
            ElseIf GameTeams(0).Facilities >= 7 Then
                If Amount > 1 Then
                    i = Amount - 1
                Else
                    i = 1
                End If
            ElseIf GameTeams(0).Facilities >= 4 Then
                If Amount > 1 Then
                    i = Amount - 1
                Else
                    ' Int(Rnd() * 10) + 1 is a whole number from 1 to 10, so j <= 6 is a 60%
                    ' chance of a one-point step.
                    j = Int(Rnd() * 10) + 1
                    If j <= 6 Then
                        i = 1
                    Else
                        i = 0
                    End If
                End If
            ElseIf GameTeams(0).Facilities >= 1 Then
                If Amount > 2 Then
                    i = Amount - 2
                Else
                    j = Int(Rnd() * 10) + 1
                    If j <= 4 Then
                        i = 1
                    Else
                        i = 0
                    End If
                End If
            Else
                j = Int(Rnd() * 10) + 1
                If j <= 2 Then
                    i = 1
                Else
                    i = 0
                End If
            End If
        ElseIf (Team = 0 And GameStatus.Momentum < 0) Then
            ' When home is recovering from negative momentum, the step is larger with better
            ' facilities; for example, Amount 3 gives 6, 5, 4, 3 or 2 from the top band down.
            If GameTeams(0).Facilities >= 10 Then
                i = Amount * 2
            ElseIf GameTeams(0).Facilities >= 7 Then
                i = Int(Amount * 1.5) + 1
            ElseIf GameTeams(0).Facilities >= 4 Then
                i = Amount + 1
            ElseIf GameTeams(0).Facilities >= 1 Then
                i = Amount
            Else
                i = Int(Amount * 0.5) + 1
            End If
            ' The step is capped so it lifts momentum only to zero. For example, with Momentum -3,
            ' Amount 2 and Facilities 7: i = Int(3) + 1 = 4, and -3 + 4 > 0, so i becomes 3 and
            ' momentum ends at 0.
            If GameStatus.Momentum + i > 0 Then
                i = Int(GameStatus.Momentum * -1)
            End If
        ElseIf (Team = 1 And GameStatus.Momentum <= 0) Then
            ' When away momentum is already zero or better for the away side, an Amount above 1
            ' moves it by just 1. Otherwise there is a chance of 1 that rises as home facilities
            ' drop: 20%, 40%, 60%, 80%, then always.
            If Amount > 1 Then
                i = 1
            ElseIf GameTeams(0).Facilities >= 10 Then
                j = Int(Rnd() * 10) + 1
                If j <= 2 Then
                    i = 1
                Else
                    i = 0
                End If
            ElseIf GameTeams(0).Facilities >= 7 Then
                j = Int(Rnd() * 10) + 1
                If j <= 4 Then
                    i = 1
                Else
                    i = 0
                End If
            ElseIf GameTeams(0).Facilities >= 4 Then
                j = Int(Rnd() * 10) + 1
                If j <= 6 Then
                    i = 1
                Else
                    i = 0
                End If
            ElseIf GameTeams(0).Facilities >= 1 Then
                j = Int(Rnd() * 10) + 1
                If j <= 8 Then
                    i = 1
                Else
                    i = 0
                End If
            Else
                i = 1
            End If
        ElseIf (Team = 1 And GameStatus.Momentum > 0) Then
            ' When away is cutting into home momentum, weaker home facilities give a larger step,
            ' and the cap below stops it at zero.
            If GameTeams(0).Facilities >= 10 Then
                i = Amount
            ElseIf GameTeams(0).Facilities >= 7 Then
                i = Amount + 1
            ElseIf GameTeams(0).Facilities >= 4 Then
                i = Int(Amount * 1.5) + 1
            ElseIf GameTeams(0).Facilities >= 1 Then
                i = Int(Amount * 1.75) + 1
            Else
                i = Amount * 2
            End If
            If GameStatus.Momentum - i < 0 Then
                i = GameStatus.Momentum
            End If
        End If

        ' No change is made while the gaining side already leads by 25 points or more.
        If Team = 0 Then
            If GameStatus.ScoreHome - GameStatus.ScoreAway < 25 Then
                GameStatus.Momentum = GameStatus.Momentum + i
            End If
        Else
            If GameStatus.ScoreAway - GameStatus.ScoreHome < 25 Then
                GameStatus.Momentum = GameStatus.Momentum - i
            End If
        End If
    End Sub
    'checks for a steal when the defense is playing any other defense, including zone
    Private Function CheckForPostScreenStealZone() As Boolean
        'initializing variables
        Dim DoesPlayerSteal As Boolean
        Dim TeamAwareness As Short
        Dim StealRating As Short
        Dim DefenseTempo As Short
        Dim Count As Short
        If CurrentPlay.DefenseSet = 1 Or CurrentPlay.DefenseSet = 6 Then
            ' Man sets 1 and 6: the ball handler's own defender tries for the steal, with his
            ' rating cut by 31% to 35% depending on how deep the ball is.
            StealRating = OnCourt(GameStatus.Defenders, OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy).Rating_Steal * 0.22 + 50
            HelpNeeded = OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy
            If GameStatus.BallPosition <= 5 Then
                StealRating = Int(StealRating * 0.65)
            ElseIf GameStatus.BallPosition <= 9 Then
                StealRating = Int(StealRating * 0.67)
            Else
                StealRating = Int(StealRating * 0.69)
            End If
        ElseIf CurrentPlay.DefenseSet <= 5 Then
            ' Other sets up to 5 use the defender stationed at the ball's location, scaled by the
            ' five defenders' average awareness for this set plus 35, capped at 100. For example,
            ' Steal 80 gives 107; an average awareness of 60 gives 95, so Int(107 * 0.95) = 101.
            HelpNeeded = GameStatus.DefenseLocation(GameStatus.BallPosition)
            If HelpNeeded > 0 Then
                StealRating = OnCourt(GameStatus.Defenders, HelpNeeded).Rating_Steal * 0.65 + 55
                TeamAwareness = 0
                For Count = 1 To 5
                    TeamAwareness = TeamAwareness + OnCourt(GameStatus.Defenders, Count).Rating_DefenseAware(CurrentPlay.DefenseSet)
                Next Count
                TeamAwareness = Int(TeamAwareness / 5) + 35
                If TeamAwareness > 100 Then
                    TeamAwareness = 100
                End If
                StealRating = Int(StealRating * (TeamAwareness / 100))
            Else
                ' With no defender at that spot the rating is -100 and HelpNeeded is 0, so no
                ' steal can be credited.
                StealRating = -100
                HelpNeeded = 0
            End If
            If GameStatus.BallPosition <= 5 Then
                StealRating = Int(StealRating * 1)
            ElseIf GameStatus.BallPosition <= 9 Then
                StealRating = Int(StealRating * 1.1)
            ElseIf GameStatus.BallPosition <= 11 Or GameStatus.BallPosition = 14 Then
                StealRating = Int(StealRating * 1.15)
            Else
                StealRating = Int(StealRating * 1.2)
            End If
        End If

        'added 4/24/06
        Dim BallTempo As Short
        ' The pass is judged against the handling of the player in PotentialAssistBy, not the ball
        ' holder.
        BallTempo = 40 + Int(0.25 * OnCourt(GameStatus.Possession, GameStatus.PotentialAssistBy).Rating_Handling)

        ' A side whose TeamOffense is at least 1.25 times the defenders' loses 20% of the steal
        ' rating against it; under 0.75 times, the rating rises by 10%.
        If GameTeams(GameStatus.Possession).TeamOffense / GameTeams(GameStatus.Defenders).TeamOffense >= 1.25 Then
            StealRating = Int(StealRating * 0.8)
        ElseIf GameTeams(GameStatus.Possession).TeamOffense / GameTeams(GameStatus.Defenders).TeamOffense < 0.75 Then
            StealRating = Int(StealRating * 1.1)
        End If
        ' Defenders who lead by 20 or more have their steal rating halved.
        If GameStatus.Defenders = 0 And GameStatus.ScoreHome - GameStatus.ScoreAway >= 20 Then
            StealRating = Int(StealRating * 0.5)
        ElseIf GameStatus.Defenders = 1 And GameStatus.ScoreAway - GameStatus.ScoreHome >= 20 Then
            StealRating = Int(StealRating * 0.5)
        End If
        'checking for tired defensive player penalty
        DefenseTempo = Int((100 - OnCourt(GameStatus.Defenders, OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy).Rating_CurrentEnergy) / 10)
        StealRating = StealRating - DefenseTempo
        DefenseTempo = Int((100 - OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_CurrentEnergy) / 10)
        BallTempo = BallTempo - DefenseTempo
        Dim RandomNumber As Short
        ' Only a real helper gets the random 1 to 60 added. Otherwise the rating is reset to -100,
        ' which can never beat the ball tempo: handling adds at least 40 and the random term at
        ' least 15, minus at most 10 for energy.
        If HelpNeeded > 0 Then
            RandomNumber = Int(60 * Rnd()) + 1
            StealRating = StealRating + RandomNumber
        Else
            StealRating = -100
        End If

        RandomNumber = Int(180 * Rnd()) + 15
        BallTempo = BallTempo + RandomNumber

        If StealRating > BallTempo Then
            DoesPlayerSteal = True
        Else
            DoesPlayerSteal = False
        End If
        If DoesPlayerSteal = True Then
            OnCourtStats(GameStatus.Defenders, HelpNeeded).Steals = OnCourtStats(GameStatus.Defenders, HelpNeeded).Steals + 1
            GameStatus.BasketScored = False
            Dim temppossession As Short
            temppossession = GameStatus.PlayerWithBall
            ' PlayerWithBall now holds the defender's slot index, which the rest of the play reads
            ' on the defending side.
            GameStatus.PlayerWithBall = HelpNeeded
            Call WriteGameLogPhrase("PassStolen")
        End If
        CheckForPostScreenStealZone = DoesPlayerSteal
    End Function
    ''' <summary>
    ''' Decides whether DefendedBy steals a post entry to PlayerWithBall, using both as slot
    ''' indexes. The random terms are small (1 to 10 against 1 to 15), so ratings decide most cases.
    ''' For example, Steal 80, Athletic 85 and energy 80 give 55, then 71, then 67, which plus 1 to
    ''' 10 is 68 to 77. Against that, Handling 60 with energy 90 gives 54, which plus 1 to 15 is 55
    ''' to 69.
    ''' </summary>
    Private Function CheckForPostScreenSteal(ByVal PlayerWithBall As Short, ByVal DefendedBy As Short) As Boolean
        'initializing variables
        Dim DoesPlayerSteal As Boolean
        Dim StealRating As Short
        Dim RandomNumber As Short
        HelpNeeded = DefendedBy
        StealRating = OnCourt(GameStatus.Defenders, DefendedBy).Rating_Steal * 0.25 + 35
        'If the post player is guarded closely, then the steal rating will be higher.  The higher
        'the defenders athletic rating, the more success he'll have
        If OnCourt(GameStatus.Defenders, DefendedBy).Rating_Athletic >= 90 Then
            StealRating = Int(StealRating * 1.5)
        ElseIf OnCourt(GameStatus.Defenders, DefendedBy).Rating_Athletic >= 80 Then
            StealRating = Int(StealRating * 1.3)
        ElseIf OnCourt(GameStatus.Defenders, DefendedBy).Rating_Athletic >= 70 Then
            StealRating = Int(StealRating * 1.1)
        ElseIf OnCourt(GameStatus.Defenders, DefendedBy).Rating_Athletic >= 50 Then
            StealRating = Int(StealRating * 1)
        Else
            StealRating = Int(StealRating * 0.9)
        End If

        'added 4/24/06
        Dim BallTempo As Short
        Dim DefenseTempo As Short
        BallTempo = 40 + Int(0.25 * OnCourt(GameStatus.Possession, PlayerWithBall).Rating_Handling)

        'checking for tired defensive player penalty
        DefenseTempo = Int((100 - OnCourt(GameStatus.Defenders, DefendedBy).Rating_CurrentEnergy) / 5)
        StealRating = StealRating - DefenseTempo
        'checking for tired ball player penalty
        DefenseTempo = Int((100 - OnCourt(GameStatus.Possession, PlayerWithBall).Rating_CurrentEnergy) / 10)
        BallTempo = BallTempo - DefenseTempo
        RandomNumber = Int(10 * Rnd()) + 1
        StealRating = StealRating + RandomNumber
        RandomNumber = Int(15 * Rnd()) + 1
        BallTempo = BallTempo + RandomNumber

        If StealRating > BallTempo Then
            DoesPlayerSteal = True
        Else
            DoesPlayerSteal = False
        End If
        If DoesPlayerSteal = True Then
            ' The play is marked as a pass before the stolen-pass phrase is logged.
            CurrentPlay.PlayerDecision = "Pass"
            OnCourtStats(GameStatus.Defenders, DefendedBy).Steals = OnCourtStats(GameStatus.Defenders, DefendedBy).Steals + 1
            GameStatus.BasketScored = False
            Dim temppossession As Short
            temppossession = PlayerWithBall
            GameStatus.PlayerWithBall = DefendedBy
            Call WriteGameLogPhrase("PassStolen")
        End If
        CheckForPostScreenSteal = DoesPlayerSteal
    End Function
    ''' <summary>
    ''' Decides whether the dribbler loses the ball. The defender at the ball's spot tries for it,
    ''' or the man defender when BallPosition is 0, at half his steal rating. A rating of -1000 with
    ''' HelpNeeded 0 stands when no one covers the spot.
    ''' </summary>
    Private Function CheckForDribbleSteal() As Boolean
        'initializing variables
        Dim IsDribbleStolen As Boolean
        Dim StealRating As Short
        Dim DribbleTempo As Short
        Dim TempoLoss As Short

        If GameStatus.BallPosition = 0 Then
            StealRating = OnCourt(GameStatus.Defenders, OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy).Rating_Steal
            HelpNeeded = OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy
        ElseIf GameStatus.DefenseLocation(GameStatus.BallPosition) > 0 Then
            StealRating = OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(GameStatus.BallPosition)).Rating_Steal
            HelpNeeded = GameStatus.DefenseLocation(GameStatus.BallPosition)
        Else
            StealRating = -1000
            HelpNeeded = 0
        End If

        DribbleTempo = OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Handling
        StealRating = Int(StealRating * 0.5)

        ' Light pressure (2 or less) costs 5 and heavy pressure (4 or more) adds 5.
        If CurrentPlay.DefensePressure <= 2 Then
            StealRating = StealRating - 5
        ElseIf CurrentPlay.DefensePressure >= 4 Then
            StealRating = StealRating + 5
        End If

        ' As in the zone pass check, the tiredness penalty reads the ball handler's own defender,
        ' not HelpNeeded.
        TempoLoss = Int((100 - OnCourt(GameStatus.Defenders, OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy).Rating_CurrentEnergy) / 10)
        StealRating = StealRating - TempoLoss
        TempoLoss = Int((100 - OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_CurrentEnergy) / 10)
        DribbleTempo = DribbleTempo - TempoLoss

        Dim RandomNumber As Short
        RandomNumber = Int(60 * Rnd()) + 1
        StealRating = StealRating + RandomNumber

        ' The dribbler's random term of 1 to 180 is three times the defender's 1 to 60, so
        ' handling is weighed against half the steal rating plus a much wider roll.
        RandomNumber = Int(180 * Rnd()) + 1
        DribbleTempo = DribbleTempo + RandomNumber

        ' Outside man sets 1 and 6, the steal rating is zeroed and the foul check below is
        ' skipped.
        If Not (CurrentPlay.DefenseSet = 1 Or CurrentPlay.DefenseSet = 6) Then
            StealRating = 0
        End If
        If StealRating > DribbleTempo Then
            IsDribbleStolen = True
        Else
            IsDribbleStolen = False
        End If
        'determine if the defender fouls
        If Not (CurrentPlay.DefenseSet = 1 Or CurrentPlay.DefenseSet = 6) Then
            GameStatus.FoulOnPlay = False
        Else
            GameStatus.FoulOnPlay = CheckForFoul()
        End If

        ' A foul cancels the steal, so no steal is credited on a fouled dribble.
        If GameStatus.FoulOnPlay = True Then
            IsDribbleStolen = False
        ElseIf IsDribbleStolen = True And GameStatus.FoulOnPlay = False Then
            OnCourtStats(GameStatus.Defenders, HelpNeeded).Steals = OnCourtStats(GameStatus.Defenders, HelpNeeded).Steals + 1
            GameStatus.BasketScored = False
            Call WriteGameLogPhrase("DribbleStolen")
        End If
        CheckForDribbleSteal = IsDribbleStolen
    End Function

    ''' <summary>
    ''' For a side run by the computer, a first-string depth slot (PG to C) whose player can no
    ''' longer play, being out of the game or on five fouls, goes to the player who now holds that
    ''' court slot; the player who cannot play takes the newcomer's old place on the bench. A
    ''' player already in another first-string slot is not moved.
    ''' </summary>
    Private Sub AutoChangeDepthChart()
        Dim i, Count, k, m As Short
        Dim FloorID As Short
        Dim CannotPlay As Boolean
        ' Working copy of the depth chart with the same layout as PlayersOrig: slots 1 to 5 first
        ' string, 6 to 15 bench.
        Dim Depth(15) As Short

        For i = 0 To 1
            If (i = 0 And HomeControl = 0) Or (i = 1 And VisitorControl = 0) Then
                Depth(1) = GameTeams(i).Depth_PG1
                Depth(2) = GameTeams(i).Depth_SG1
                Depth(3) = GameTeams(i).Depth_SF1
                Depth(4) = GameTeams(i).Depth_PF1
                Depth(5) = GameTeams(i).Depth_C1
                For k = 1 To 10
                    Depth(k + 5) = GameTeams(i).Depth_Bench(k)
                Next k

                For Count = 1 To 5
                    CannotPlay = False
                    For m = 1 To GameTeams(i).NumPlayers
                        If GamePlayers(i, m).PlayerID = Depth(Count) Then
                            If GamePlayers(i, m).IsOutOfGame = True Or GamePlayerStats(i, m).Fouls >= 5 Then CannotPlay = True
                        End If
                    Next m
                    ' Depth slot Count is paired with court slot Count, so the court slots are
                    ' read as positions PG to C.
                    FloorID = OnCourt(i, Count).PlayerID
                    If CannotPlay = True And FloorID > 0 And FloorID <> Depth(Count) Then
                        ' Only a court player found on the bench is swapped in; the player who
                        ' cannot play takes his bench index.
                        For k = 6 To 15
                            If Depth(k) = FloorID Then
                                Depth(k) = Depth(Count)
                                Depth(Count) = FloorID
                                GameLog.WriteLine(GameTeams(i).SchoolName & " moves #" & modGlobal.PlayerList.Item(FloorID).JerseyNum & " " & OnCourt(i, Count).PlayerName & " into the starting five")
                                ' Setting k to 15 stops the search after the first match.
                                k = 15
                            End If
                        Next k
                    End If
                Next Count

                ' The changed copy is written back to the team, so later CheckForSubs calls start
                ' from the new chart.
                GameTeams(i).Depth_PG1 = Depth(1)
                GameTeams(i).Depth_SG1 = Depth(2)
                GameTeams(i).Depth_SF1 = Depth(3)
                GameTeams(i).Depth_PF1 = Depth(4)
                GameTeams(i).Depth_C1 = Depth(5)
                For k = 1 To 10
                    GameTeams(i).Depth_Bench(k) = Depth(k + 5)
                Next k
            End If
        Next i
    End Sub
End Class
