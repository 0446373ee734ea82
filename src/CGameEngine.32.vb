' Resolves three parts of a possession: which of the five on-court players takes the outlet pass,
' what a shot attempt produces, and where the ball sits for a given spot. GetShotResult reads
' shared state in Game, CourtPlayers and Teams: ball position, possession, defenders, the shooter
' and defensive assignments. It also writes back to that state: the basket and inbound flags, the
' foul flag, PlayCall foul-shot data and the shooter fields. It calls CheckForFoul and, on a make,
' DidScore, so Game.BallPosition and the defense location arrays must be set before it runs.
' GetLeftBallCord and GetTopBallCord are fixed lookups keyed by half, spot and possession, with no
' shared state.
Partial Public Class CGameEngine

    ''' <summary>
    ''' Class-level, so after GetShotResult returns it still holds the primary defender slot for the
    ''' last shot's ball position; 0 means no defender was assigned there.
    ''' </summary>
    Private rX1 As Int16 'Defense X Location
    ''' <summary>
    ''' Same as rX1 but for the second defender, read from DefenseLocation2; 0 again means nobody
    ''' there.
    ''' </summary>
    Private rX2 As Int16 'Defense X Location2


    ''' <summary>
    ''' Picks an outlet player slot (1 to 5) for the team in possession. Only players with passing
    ''' of at least 30 and handling above 50 qualify. Each qualifier is weighted by its passing
    ''' rating as a percentage of the qualifiers' total. When no one qualifies, slot 1 is returned.
    ''' </summary>
    Public Function GetOutlet() As Int16

        Dim BadRebound As Boolean
        Dim rMatchChance(5) As Int16
        Dim rMatchUp(5) As Int16
        Dim tot As Int16
        Dim i As Int16
        Dim Outlet As Int16


        ' Set True as soon as any player qualifies, and used only to choose between the weighted
        ' draw and the slot 1 default.
        BadRebound = False

        tot = 0
        For i = 1 To 5
            rMatchChance(5) = 0
            rMatchUp(5) = 0
        Next

        ' Non-qualifying slots keep the zero that Dim gives new array elements, so they add
        ' nothing to tot and get a zero band in the draw.
        For i = 1 To 5

            If CourtPlayers(Game.Possession, i).Rating_Passing >= 30 And CourtPlayers(Game.Possession, i).Rating_Handling > 50 Then
                BadRebound = True
                rMatchChance(i) = CourtPlayers(Game.Possession, i).Rating_Passing
                tot = tot + rMatchChance(i)
            End If
        Next

        ' Shares are truncated with Int, so they can sum to under 100. Three qualifiers at 50 each
        ' give tot 150 and shares of 33, 33 and 33, so the roll runs 1 to 99.
        If tot > 0 Then
            For i = 1 To 5
                rMatchUp(i) = Int(rMatchChance(i) / tot * 100)
            Next
        End If

        ' With no qualifier every share is zero and the draw below would have no range, so slot 1
        ' is used instead.
        If BadRebound = False Then
            Outlet = 1
        Else
            ' Roll 1 to the total of the shares and walk the cumulative bands of slots 1 to 4 in order.
            i = Int((rMatchUp(1) + rMatchUp(2) + rMatchUp(3) + rMatchUp(4) + rMatchUp(5)) * Rnd()) + 1
            ' Example: passing 60 in slot 1 and 40 in slot 2, with nobody else qualifying, gives
            ' shares 60 and 40. A roll of 1 to 60 picks slot 1, and 61 to 100 falls through to
            ' slot 2. The Else catches slot 5 and any roll beyond the first four bands.
            If i <= rMatchUp(1) Then
                Outlet = 1
            ElseIf i > rMatchUp(1) And i <= (rMatchUp(1) + rMatchUp(2)) Then
                Outlet = 2
            ElseIf i > (rMatchUp(1) + rMatchUp(2)) And i <= ((rMatchUp(1) + rMatchUp(2)) + rMatchUp(3)) Then
                Outlet = 3
            ElseIf i > ((rMatchUp(1) + rMatchUp(2)) + rMatchUp(3)) And i <= (((rMatchUp(1) + rMatchUp(2)) + rMatchUp(3)) + rMatchUp(4)) Then
                Outlet = 4
            Else
                Outlet = 5
            End If
        End If
        GetOutlet = Outlet
    End Function
    ''' <summary>
    ''' Resolves the current shot and returns "3 Points", "2 Points", "Miss", "Block" or "Block2".
    ''' Callers compare these literals, so their spelling must stay as is. It starts from the
    ''' shooter's rating for the ball position and adjusts it for score margin, team strength,
    ''' fatigue, passer, momentum, shot blocking and fouls. It then compares the result with a 1 to
    ''' 100 roll.
    ''' </summary>
    Public Function GetShotResult() As String
        Dim shotresult As String
        Dim ShootingPercentage As Int16
        Dim dx1 As Int16
        Dim dX2 As Int16
        Dim hndx1 As Int16
        Dim hndx2 As Int16
        Dim ChanceBlock As Boolean
        Dim BlockChance1 As Int16
        Dim BlockChance2 As Int16
        Dim Fatigue As Int16
        Dim rand1, rand2 As Int16
        Dim blkdx1 As Int16
        Dim blkdx2 As Int16
        Dim ShotChance As Int16

        ' Records the full shot clock as seconds taken off for this possession before anything
        ' else is computed.
        Game.SecondsOff = Game.ShotClock

        ShootingPercentage = 0
        rand2 = 0

        ' Positions 1 to 5 use the three-point rating, and 6 to 11 plus 14 use FGJ. Positions 12,
        ' 13 and 15 use FGI. Position 16 uses FGD only for a player with a dunk preference, else
        ' FGI. Any position above 16 leaves the percentage at 0, so the shot can only miss.
        If Game.BallPosition <= 5 Then
            ShootingPercentage = CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_3PT
        ElseIf Game.BallPosition < 12 Or Game.BallPosition = 14 Then
            ShootingPercentage = CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_FGJ
        ElseIf Game.BallPosition < 16 Then
            ShootingPercentage = CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_FGI
        ElseIf Game.BallPosition = 16 Then
            If CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_PrefDunk > 0 Then
                ShootingPercentage = CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_FGD
            Else
                ShootingPercentage = CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_FGI
            End If
        End If

        ' The scoring roll is drawn here, before any adjustment, and is compared with the final
        ' percentage near the end. Its range is 1 to 100.
        rand2 = Int(100 * Rnd()) + 1


        ' Blowout case: the defending side is ahead by 20 or more, with side 0 paired with
        ' ScoreHome and side 1 with ScoreAway. Here defense never cuts the percentage. Defense of
        ' 50 or more leaves it unchanged, and weaker defense raises it by up to 20 percent.
        If Game.Defenders = 0 And Game.ScoreHome - Game.ScoreAway >= 20 Then
            If Teams(Game.Defenders).TeamDefense >= 50 Then
                ShootingPercentage = Int(ShootingPercentage * 1)
            ElseIf Teams(Game.Defenders).TeamDefense >= 45 Then
                ShootingPercentage = Int(ShootingPercentage * 1.05)
            ElseIf Teams(Game.Defenders).TeamDefense >= 40 Then
                ShootingPercentage = Int(ShootingPercentage * 1.1)
            ElseIf Teams(Game.Defenders).TeamDefense >= 30 Then
                ShootingPercentage = Int(ShootingPercentage * 1.15)
            Else
                ShootingPercentage = Int(ShootingPercentage * 1.2)
            End If

        ElseIf Game.Defenders = 1 And Game.ScoreAway - Game.ScoreHome >= 20 Then

            If Teams(Game.Defenders).TeamDefense >= 50 Then
                ShootingPercentage = Int(ShootingPercentage * 1)
            ElseIf Teams(Game.Defenders).TeamDefense >= 45 Then
                ShootingPercentage = Int(ShootingPercentage * 1.05)
            ElseIf Teams(Game.Defenders).TeamDefense >= 40 Then
                ShootingPercentage = Int(ShootingPercentage * 1.1)
            ElseIf Teams(Game.Defenders).TeamDefense >= 30 Then
                ShootingPercentage = Int(ShootingPercentage * 1.15)
            Else
                ShootingPercentage = Int(ShootingPercentage * 1.2)
            End If

        ElseIf Teams(Game.Possession).TeamOffense / Teams(Game.Defenders).TeamOffense >= 1.25 Then

            ' Reached when the offense rating is at least 1.25 times the defense side's offense
            ' rating. The multiplier runs from 0.95 for strong defense to 1.05 for defense below
            ' 20.
            If Teams(Game.Defenders).TeamDefense >= 50 Then
                ShootingPercentage = Int(ShootingPercentage * 0.95)
            ElseIf Teams(Game.Defenders).TeamDefense >= 45 Then
                ShootingPercentage = Int(ShootingPercentage * 0.97)
            ElseIf Teams(Game.Defenders).TeamDefense >= 40 Then
                ShootingPercentage = Int(ShootingPercentage * 0.99)
            ElseIf Teams(Game.Defenders).TeamDefense >= 30 Then
                ShootingPercentage = Int(ShootingPercentage * 1)
            ElseIf Teams(Game.Defenders).TeamDefense >= 25 Then
                ShootingPercentage = Int(ShootingPercentage * 1.01)
            ElseIf Teams(Game.Defenders).TeamDefense >= 20 Then
                ShootingPercentage = Int(ShootingPercentage * 1.03)
            Else
                ShootingPercentage = Int(ShootingPercentage * 1.05)
            End If

        ElseIf Teams(Game.Possession).TeamOffense / Teams(Game.Defenders).TeamOffense < 0.55 Then

            ' Reached when the offense rating is under 0.55 times the defenders' offense rating.
            ' This branch has the steepest cuts, down to 0.85, and never raises the percentage.
            If Teams(Game.Defenders).TeamDefense >= 50 Then
                ShootingPercentage = Int(ShootingPercentage * 0.85)
            ElseIf Teams(Game.Defenders).TeamDefense >= 45 Then
                ShootingPercentage = Int(ShootingPercentage * 0.9)
            ElseIf Teams(Game.Defenders).TeamDefense >= 40 Then
                ShootingPercentage = Int(ShootingPercentage * 0.93)
            ElseIf Teams(Game.Defenders).TeamDefense >= 35 Then
                ShootingPercentage = Int(ShootingPercentage * 0.95)
            ElseIf Teams(Game.Defenders).TeamDefense >= 30 Then
                ShootingPercentage = Int(ShootingPercentage * 0.97)
            Else
                ShootingPercentage = Int(ShootingPercentage * 1)
            End If
        Else
            ' Default when no earlier case applies. Example: a rating of 45 against defense of 47
            ' gives Int(45 * 0.95) = Int(42.75) = 42. Int truncates every step, so small ratings
            ' can lose a whole point even at multipliers just under 1.
            If Teams(Game.Defenders).TeamDefense >= 50 Then
                ShootingPercentage = Int(ShootingPercentage * 0.92)
            ElseIf Teams(Game.Defenders).TeamDefense >= 45 Then
                ShootingPercentage = Int(ShootingPercentage * 0.95)
            ElseIf Teams(Game.Defenders).TeamDefense >= 40 Then
                ShootingPercentage = Int(ShootingPercentage * 0.98)
            ElseIf Teams(Game.Defenders).TeamDefense >= 30 Then
                ShootingPercentage = Int(ShootingPercentage * 1)
            ElseIf Teams(Game.Defenders).TeamDefense >= 25 Then
                ShootingPercentage = Int(ShootingPercentage * 1.02)
            ElseIf Teams(Game.Defenders).TeamDefense >= 20 Then
                ShootingPercentage = Int(ShootingPercentage * 1.05)
            Else
                ShootingPercentage = Int(ShootingPercentage * 1.1)
            End If
        End If

        ' Energy of 70 costs Int(20 / 10) = 2 points. Energy above 90 makes the value negative,
        ' and Int floors toward minus infinity. So energy 95 gives Int(-0.5) = -1, which adds a
        ' point.
        Fatigue = Int((90 - CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_CurrentEnergy) / 10)
        ShootingPercentage = ShootingPercentage - Fatigue


        ' A passer slot of 0 means no passer is recorded. An elite passer (90 or more) adds 1, a
        ' weak one (45 or less) takes 1 away, and anything between has no effect.
        If Game.PotentialAssistBy <> 0 Then
            If CourtPlayers(Game.Possession, Game.PotentialAssistBy).Rating_Passing >= 90 Then
                ShootingPercentage = ShootingPercentage + 1
            ElseIf CourtPlayers(Game.Possession, Game.PotentialAssistBy).Rating_Passing <= 45 Then
                ShootingPercentage = ShootingPercentage - 1
            End If
        End If

        ' Positive momentum helps side 0 and negative momentum helps side 1. Either way the bonus
        ' is a third of its size, truncated. Momentum 7 for side 0 adds Int(7 / 3) = 2, and
        ' momentum -7 gives side 1 the same 2.
        If Game.Possession = 0 And Game.Momentum > 0 Then
            ShootingPercentage = ShootingPercentage + Int(Game.Momentum / 3)
        ElseIf Game.Possession = 1 And Game.Momentum < 0 Then
            ShootingPercentage = ShootingPercentage + (Int(Game.Momentum * -1 / 3))
        End If

        ' Looks up which defender guards the ball's spot. A zero slot means no block chance and no
        ' block penalty from this defender.
        rX1 = Game.DefenseLocation(Game.BallPosition)
        If rX1 = 0 Then
            blkdx1 = 0
            BlockChance1 = 0
        Else
            ' Penalty from a good shot blocker, applied only on a shot that is not blocked. Block
            ' 87 gives Int(12 / 6) = 2. Ratings under 75 give negative values, which are clamped
            ' to 0 later.
            blkdx1 = Int((CourtPlayers(Game.Defenders, rX1).Rating_Block - 75) / 6)
            ' Block chance tiers on the block rating: 50 and up times 0.82, 40 to 49 times 0.72,
            ' 26 to 39 times 0.425, and 25 or less times 0.1.
            If CourtPlayers(Game.Defenders, rX1).Rating_Block >= 50 Then
                BlockChance1 = Int(CourtPlayers(Game.Defenders, rX1).Rating_Block * 0.82)
            ElseIf CourtPlayers(Game.Defenders, rX1).Rating_Block >= 40 Then
                BlockChance1 = Int(CourtPlayers(Game.Defenders, rX1).Rating_Block * 0.72)
            ElseIf CourtPlayers(Game.Defenders, rX1).Rating_Block <= 25 Then
                BlockChance1 = Int(CourtPlayers(Game.Defenders, rX1).Rating_Block * 0.1)
            Else
                BlockChance1 = Int(CourtPlayers(Game.Defenders, rX1).Rating_Block * 0.425)
            End If

            ' Scales by distance. A preferred dunk at 16 halves the chance, and positions 8 to 11
            ' get 1.1. Position 12 and above (including a non-dunk at 16) get 1.4, and 7 and below
            ' get 0.3. Example: block 70 at position 10 gives Int(57.4) = 57, then Int(62.7) = 62.
            If Game.BallPosition = 16 And CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_PrefDunk > 0 Then
                BlockChance1 = Int(BlockChance1 * 0.5)
            ElseIf Game.BallPosition > 7 And Game.BallPosition < 12 Then
                BlockChance1 = Int(BlockChance1 * 1.1)
            ElseIf Game.BallPosition >= 12 Then
                BlockChance1 = Int(BlockChance1 * 1.4)
            Else
                BlockChance1 = Int(BlockChance1 * 0.3)
            End If
        End If

        ' Second defender, computed the same way as the first except for two multipliers: 0.9
        ' instead of 0.82 for the top block tier, and 1.6 instead of 1.4 near the basket.
        rX2 = Game.DefenseLocation2(Game.BallPosition)
        If rX2 = 0 Then
            blkdx2 = 0
            BlockChance2 = 0
        Else
            blkdx2 = Int((CourtPlayers(Game.Defenders, rX2).Rating_Block - 75) / 6)
            If CourtPlayers(Game.Defenders, rX2).Rating_Block >= 50 Then
                BlockChance2 = Int(CourtPlayers(Game.Defenders, rX2).Rating_Block * 0.9)
            ElseIf CourtPlayers(Game.Defenders, rX2).Rating_Block >= 40 Then
                BlockChance2 = Int(CourtPlayers(Game.Defenders, rX2).Rating_Block * 0.72)
            ElseIf CourtPlayers(Game.Defenders, rX2).Rating_Block <= 25 Then
                BlockChance2 = Int(CourtPlayers(Game.Defenders, rX2).Rating_Block * 0.1)
            Else
                BlockChance2 = Int(CourtPlayers(Game.Defenders, rX2).Rating_Block * 0.425)
            End If

            If Game.BallPosition = 16 And CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_PrefDunk > 0 Then
                BlockChance2 = Int(BlockChance2 * 0.5)
            ElseIf Game.BallPosition > 7 And Game.BallPosition < 12 Then
                BlockChance2 = Int(BlockChance2 * 1.1)
            ElseIf Game.BallPosition >= 12 Then
                BlockChance2 = Int(BlockChance2 * 1.6)
            Else
                BlockChance2 = Int(BlockChance2 * 0.3)
            End If
        End If

        ChanceBlock = False
        ' The primary defender rolls first. Only if that roll fails does the second defender get a
        ' separate roll, so at most one block happens and the first defender has priority.
        rand1 = Int(Rnd() * 100) + 1
        If rand1 <= BlockChance1 Then
            ' 1000 marks the blocker and later flows into blkdx1 or blkdx2. It pulls the
            ' percentage far below 1, so a roll of 1 to 100 can never score.
            BlockChance1 = 1000
            BlockChance2 = 0
            ChanceBlock = True
        Else
            BlockChance1 = 0
            rand1 = Int(Rnd() * 100) + 1
            If rand1 <= BlockChance2 Then
                BlockChance2 = 1000
                ChanceBlock = True
            Else
                BlockChance2 = 0
            End If
        End If

        ' Without a block both chances are already 0, so only the rating-over-75 penalty applies.
        ' It is kept only at positions 12 and above other than 14, and floored at 0. All other
        ' positions carry no block penalty.
        If Not ChanceBlock Then
            If Game.BallPosition >= 12 And Game.BallPosition <> 14 Then
                blkdx1 = BlockChance1 + blkdx1
                blkdx2 = BlockChance2 + blkdx2
                If blkdx1 < 0 Then blkdx1 = 0
                If blkdx2 < 0 Then blkdx2 = 0
            Else
                blkdx1 = 0
                blkdx2 = 0
            End If
        Else
            ' After a block, one of these is 1000 and the other 0. The 1000 is also what the
            ' result relabelling below looks for.
            blkdx1 = BlockChance1
            blkdx2 = BlockChance2
        End If

        ' Example without a block: a percentage of 50 facing a block-87 primary defender at
        ' position 13 drops to 48.
        ShootingPercentage = ShootingPercentage - blkdx1 - blkdx2

        ' A foul is checked only when a primary defender is at the ball's spot. A foul cuts the
        ' percentage to 45 percent at positions above 7 and to 15 percent at 7 and below. A
        ' negative percentage stays negative, so a blocked shot still cannot score.
        If rX1 > 0 Then
            Game.FoulOnPlay = CheckForFoul()
            If Game.FoulOnPlay Then
                If Game.BallPosition > 7 Then
                    ShootingPercentage = Int(ShootingPercentage * 0.45)
                Else
                    ShootingPercentage = Int(ShootingPercentage * 0.15)
                End If
            End If
        End If

        'controls chance of shooting percentage
        If Game.BallPosition <= 5 Then
            ' A make calls DidScore and clears IsInbounds. A miss sets IsInbounds. Positions 1 to
            ' 5 score as three points, and every other position as two.
            If rand2 <= ShootingPercentage Then
                DidScore()
                shotresult = "3 Points"
                Game.BasketScored = True
                Game.IsInbounds = False
            Else
                shotresult = "Miss"
                Game.BasketScored = False
                Game.IsInbounds = True
            End If
        Else
            If rand2 <= ShootingPercentage Then
                DidScore()
                shotresult = "2 Points"
                Game.BasketScored = True
                Game.IsInbounds = False
            Else
                shotresult = "Miss"
                Game.BasketScored = False
                Game.IsInbounds = True
            End If
        End If


        ' A missed shot is relabelled as a block only when there was no foul. "Block" is for the
        ' primary defender and "Block2" for the second. A fouled, blocked shot is therefore
        ' reported as "Miss".
        If shotresult = "Miss" And Game.FoulOnPlay = False Then
            If ChanceBlock = True And blkdx1 >= 1000 Then
                shotresult = "Block"
            ElseIf ChanceBlock = True And blkdx2 >= 1000 Then
                shotresult = "Block2"
            Else
                shotresult = "Miss"
            End If
        End If

        ' Foul shots awarded: 3 for a missed three-point attempt, 2 for a missed two, and 1 when
        ' the basket counted.
        If Game.FoulOnPlay = True Then
            PlayCall.IsShootingFoul = True
            If Game.BallPosition <= 5 And (shotresult = "Miss" Or shotresult = "Block" Or shotresult = "Block2") Then
                PlayCall.FoulShotsLeft = 3
            ElseIf Game.BallPosition > 5 And (shotresult = "Miss" Or shotresult = "Block" Or shotresult = "Block2") Then
                PlayCall.FoulShotsLeft = 2
            Else
                PlayCall.FoulShotsLeft = 1
            End If
            ' Stores the shooter and team for the foul-shot sequence that uses
            ' PlayCall.FoulShotsLeft.
            ShootingPlayer = Game.PlayerWithBall
            ShootingTeam = Game.Possession
        End If

        GetShotResult = shotresult
    End Function
    ''' <summary>
    ''' Returns the horizontal coordinate for ball spot 1 to 16 as an Object holding an Integer. The
    ''' ByRef arguments are only read. Two tables are used: side 0 in half 2 and side 1 in any other
    ''' half share one, and the other two cases share the second. For every spot the two tables'
    ''' values sum to 1011, so each table mirrors the other.
    ''' </summary>
    Public Function GetLeftBallCord(ByRef Half As Int16, ByRef spot As Int16, ByRef Possession As Int16) As Object
        ' Default for any spot outside 1 to 16, which matches no branch below.
        GetLeftBallCord = 0

        ' Only the value 2 selects this branch. Any other half, including values beyond 2, takes
        ' the Else path with the tables swapped.
        If Half = 2 Then
            If Possession = 0 Then

                ' Example: spot 8 gives 880 here and 131 in the other table, and 880 + 131 = 1011.
                If spot = 1 Then
                    GetLeftBallCord = 612
                ElseIf spot = 2 Then
                    GetLeftBallCord = 654
                ElseIf spot = 3 Then
                    GetLeftBallCord = 651
                ElseIf spot = 4 Then
                    GetLeftBallCord = 842
                ElseIf spot = 5 Then
                    GetLeftBallCord = 826
                ElseIf spot = 6 Then
                    GetLeftBallCord = 768
                ElseIf spot = 7 Then
                    GetLeftBallCord = 758
                ElseIf spot = 8 Then
                    GetLeftBallCord = 880
                ElseIf spot = 9 Then
                    GetLeftBallCord = 874
                ElseIf spot = 10 Then
                    GetLeftBallCord = 732
                ElseIf spot = 11 Then
                    GetLeftBallCord = 736
                ElseIf spot = 12 Then
                    GetLeftBallCord = 846
                ElseIf spot = 13 Then
                    GetLeftBallCord = 842
                ElseIf spot = 14 Then
                    GetLeftBallCord = 718
                ElseIf spot = 15 Then
                    GetLeftBallCord = 795
                ElseIf spot = 16 Then
                    GetLeftBallCord = 866
                End If

            Else
                If spot = 1 Then
                    GetLeftBallCord = 399
                ElseIf spot = 2 Then
                    GetLeftBallCord = 357
                ElseIf spot = 3 Then
                    GetLeftBallCord = 360
                ElseIf spot = 4 Then
                    GetLeftBallCord = 169
                ElseIf spot = 5 Then
                    GetLeftBallCord = 185
                ElseIf spot = 6 Then
                    GetLeftBallCord = 243
                ElseIf spot = 7 Then
                    GetLeftBallCord = 253
                ElseIf spot = 8 Then
                    GetLeftBallCord = 131
                ElseIf spot = 9 Then
                    GetLeftBallCord = 137
                ElseIf spot = 10 Then
                    GetLeftBallCord = 279
                ElseIf spot = 11 Then
                    GetLeftBallCord = 275
                ElseIf spot = 12 Then
                    GetLeftBallCord = 165
                ElseIf spot = 13 Then
                    GetLeftBallCord = 169
                ElseIf spot = 14 Then
                    GetLeftBallCord = 293
                ElseIf spot = 15 Then
                    GetLeftBallCord = 216
                ElseIf spot = 16 Then
                    GetLeftBallCord = 145
                End If

            End If
        Else
            ' Same two tables as above, with the possession mapping reversed: side 0 here gets the
            ' values side 1 gets in half 2.
            If Possession = 0 Then

                If spot = 1 Then
                    GetLeftBallCord = 399
                ElseIf spot = 2 Then
                    GetLeftBallCord = 357
                ElseIf spot = 3 Then
                    GetLeftBallCord = 360
                ElseIf spot = 4 Then
                    GetLeftBallCord = 169
                ElseIf spot = 5 Then
                    GetLeftBallCord = 185
                ElseIf spot = 6 Then
                    GetLeftBallCord = 243
                ElseIf spot = 7 Then
                    GetLeftBallCord = 253
                ElseIf spot = 8 Then
                    GetLeftBallCord = 131
                ElseIf spot = 9 Then
                    GetLeftBallCord = 137
                ElseIf spot = 10 Then
                    GetLeftBallCord = 279
                ElseIf spot = 11 Then
                    GetLeftBallCord = 275
                ElseIf spot = 12 Then
                    GetLeftBallCord = 165
                ElseIf spot = 13 Then
                    GetLeftBallCord = 169
                ElseIf spot = 14 Then
                    GetLeftBallCord = 293
                ElseIf spot = 15 Then
                    GetLeftBallCord = 216
                ElseIf spot = 16 Then
                    GetLeftBallCord = 145
                End If
            Else
                If spot = 1 Then
                    GetLeftBallCord = 612
                ElseIf spot = 2 Then
                    GetLeftBallCord = 654
                ElseIf spot = 3 Then
                    GetLeftBallCord = 651
                ElseIf spot = 4 Then
                    GetLeftBallCord = 842
                ElseIf spot = 5 Then
                    GetLeftBallCord = 826
                ElseIf spot = 6 Then
                    GetLeftBallCord = 768
                ElseIf spot = 7 Then
                    GetLeftBallCord = 758
                ElseIf spot = 8 Then
                    GetLeftBallCord = 880
                ElseIf spot = 9 Then
                    GetLeftBallCord = 874
                ElseIf spot = 10 Then
                    GetLeftBallCord = 732
                ElseIf spot = 11 Then
                    GetLeftBallCord = 736
                ElseIf spot = 12 Then
                    GetLeftBallCord = 846
                ElseIf spot = 13 Then
                    GetLeftBallCord = 842
                ElseIf spot = 14 Then
                    GetLeftBallCord = 718
                ElseIf spot = 15 Then
                    GetLeftBallCord = 795
                ElseIf spot = 16 Then
                    GetLeftBallCord = 866
                End If

            End If
        End If

    End Function

    ''' <summary>
    ''' Returns the vertical coordinate for ball spot 1 to 16 as an Object holding an Integer, using
    ''' the same half and possession switch as GetLeftBallCord. For every spot the two tables'
    ''' values sum to 620. Spots 14 and 16 give 310 in both.
    ''' </summary>
    Public Function GetTopBallCord(ByRef Half As Int16, ByRef spot As Int16, ByRef Possession As Int16) As Object
        ' Any spot outside 1 to 16 returns this 0.
        GetTopBallCord = 0

        ' A half of 2 selects the first pair of tables, and every other value swaps them.
        If Half = 2 Then

            If Possession = 0 Then

                ' Example: spot 4 gives 544 here and 76 in the other table, and 544 + 76 = 620.
                If spot = 1 Then
                    GetTopBallCord = 300
                ElseIf spot = 2 Then
                    GetTopBallCord = 484
                ElseIf spot = 3 Then
                    GetTopBallCord = 136
                ElseIf spot = 4 Then
                    GetTopBallCord = 544
                ElseIf spot = 5 Then
                    GetTopBallCord = 70
                ElseIf spot = 6 Then
                    GetTopBallCord = 460
                ElseIf spot = 7 Then
                    GetTopBallCord = 148
                ElseIf spot = 8 Then
                    GetTopBallCord = 462
                ElseIf spot = 9 Then
                    GetTopBallCord = 142
                ElseIf spot = 10 Then
                    GetTopBallCord = 380
                ElseIf spot = 11 Then
                    GetTopBallCord = 224
                ElseIf spot = 12 Then
                    GetTopBallCord = 398
                ElseIf spot = 13 Then
                    GetTopBallCord = 208
                ElseIf spot = 14 Then
                    GetTopBallCord = 310
                ElseIf spot = 15 Then
                    GetTopBallCord = 308
                ElseIf spot = 16 Then
                    GetTopBallCord = 310
                End If
            Else
                If spot = 1 Then
                    GetTopBallCord = 320
                ElseIf spot = 2 Then
                    GetTopBallCord = 136
                ElseIf spot = 3 Then
                    GetTopBallCord = 484
                ElseIf spot = 4 Then
                    GetTopBallCord = 76
                ElseIf spot = 5 Then
                    GetTopBallCord = 550
                ElseIf spot = 6 Then
                    GetTopBallCord = 160
                ElseIf spot = 7 Then
                    GetTopBallCord = 472
                ElseIf spot = 8 Then
                    GetTopBallCord = 158
                ElseIf spot = 9 Then
                    GetTopBallCord = 478
                ElseIf spot = 10 Then
                    GetTopBallCord = 240
                ElseIf spot = 11 Then
                    GetTopBallCord = 396
                ElseIf spot = 12 Then
                    GetTopBallCord = 222
                ElseIf spot = 13 Then
                    GetTopBallCord = 412
                ElseIf spot = 14 Then
                    GetTopBallCord = 310
                ElseIf spot = 15 Then
                    GetTopBallCord = 312
                ElseIf spot = 16 Then
                    GetTopBallCord = 310
                End If
            End If
        Else
            ' Mirror of the half 2 case: side 0 here uses the values side 1 gets in half 2, and
            ' side 1 below uses side 0's.
            If Possession = 0 Then

                If spot = 1 Then
                    GetTopBallCord = 320
                ElseIf spot = 2 Then
                    GetTopBallCord = 136
                ElseIf spot = 3 Then
                    GetTopBallCord = 484
                ElseIf spot = 4 Then
                    GetTopBallCord = 76
                ElseIf spot = 5 Then
                    GetTopBallCord = 550
                ElseIf spot = 6 Then
                    GetTopBallCord = 160
                ElseIf spot = 7 Then
                    GetTopBallCord = 472
                ElseIf spot = 8 Then
                    GetTopBallCord = 158
                ElseIf spot = 9 Then
                    GetTopBallCord = 478
                ElseIf spot = 10 Then
                    GetTopBallCord = 240
                ElseIf spot = 11 Then
                    GetTopBallCord = 396
                ElseIf spot = 12 Then
                    GetTopBallCord = 222
                ElseIf spot = 13 Then
                    GetTopBallCord = 412
                ElseIf spot = 14 Then
                    GetTopBallCord = 310
                ElseIf spot = 15 Then
                    GetTopBallCord = 312
                ElseIf spot = 16 Then
                    GetTopBallCord = 310
                End If
            Else
                If spot = 1 Then
                    GetTopBallCord = 300
                ElseIf spot = 2 Then
                    GetTopBallCord = 484
                ElseIf spot = 3 Then
                    GetTopBallCord = 136
                ElseIf spot = 4 Then
                    GetTopBallCord = 544
                ElseIf spot = 5 Then
                    GetTopBallCord = 70
                ElseIf spot = 6 Then
                    GetTopBallCord = 460
                ElseIf spot = 7 Then
                    GetTopBallCord = 148
                ElseIf spot = 8 Then
                    GetTopBallCord = 462
                ElseIf spot = 9 Then
                    GetTopBallCord = 142
                ElseIf spot = 10 Then
                    GetTopBallCord = 380
                ElseIf spot = 11 Then
                    GetTopBallCord = 224
                ElseIf spot = 12 Then
                    GetTopBallCord = 398
                ElseIf spot = 13 Then
                    GetTopBallCord = 208
                ElseIf spot = 14 Then
                    GetTopBallCord = 310
                ElseIf spot = 15 Then
                    GetTopBallCord = 308
                ElseIf spot = 16 Then
                    GetTopBallCord = 310
                End If
            End If
        End If

    End Function

End Class
