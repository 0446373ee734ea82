' Resolves parts of a possession in the game-cast simulation. GetOutlet picks one of the five
' on-court players of the team in possession by a rating-weighted random draw. GetShotResult
' builds a percent from the shooter's rating, team ratings, fatigue, passer, momentum, blockers
' and fouls, then rolls against it. The two coordinate functions map a court spot, half and
' possession to left and top coordinate values. GetShotResult reads and writes shared GameClock
' and CurrentPlay state, and sets the ShotBlocker1, ShotBlocker2, ShootingPlayer and ShootingTeam
' fields, which keep their values after the call.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class CGameCastEngine

    ''' <summary>
    ''' Returns a slot from 1 to 5 on the team in possession, drawn with odds in proportion to
    ''' Rating_Passing among the players who qualify; if nobody qualifies it returns slot 1. Slot
    ''' numbers match the second index of courtPlayers.
    ''' </summary>
    Public Function GetOutlet() As Short
        Dim Deflected As Boolean
        Dim iReceiver As Short
        Dim iPassScore As Short
        Dim PasserRating(5) As Short
        Dim TotalRating As Short
        Dim PasserPercent(5) As Short
        Dim iLoop As Short
        Deflected = False
        TotalRating = 0
        For iLoop = 1 To 5
            PasserRating(5) = 0
            PasserPercent(5) = 0
        Next iLoop

        ' A player qualifies only with Rating_Passing of at least 30 and Rating_Handling above 50.
        ' Everyone else keeps weight 0 and cannot be picked.
        For iLoop = 1 To 5
            If courtPlayers(GameClock.Possession, iLoop).Rating_Passing >= 30 And courtPlayers(GameClock.Possession, iLoop).Rating_Handling > 50 Then
                ' Deflected here only records that at least one player qualified, which later
                ' decides between the weighted draw and the fallback to slot 1.
                Deflected = True
                PasserRating(iLoop) = courtPlayers(GameClock.Possession, iLoop).Rating_Passing
                TotalRating = TotalRating + PasserRating(iLoop)
            End If
        Next iLoop
        ' The guard keeps the division below from running with a zero total when nobody qualified,
        ' so the shares then stay 0.
        If TotalRating > 0 Then
            For iLoop = 1 To 5
                ' Shares are truncated. For example, three qualifiers rated 50 each (total 150)
                ' get 33% apiece, which sums to 99, so the roll runs to 99.
                PasserPercent(iLoop) = Int((PasserRating(iLoop) / TotalRating) * 100)
            Next iLoop
        End If

        If Deflected = False Then
            ' With no qualifier every share is 0, so a draw would have no bands; slot 1 is
            ' returned instead.
            iReceiver = 1
        Else
            ' The roll runs from 1 to the total of the shares.
            iPassScore = Int((PasserPercent(1) + PasserPercent(2) + PasserPercent(3) + PasserPercent(4) + PasserPercent(5)) * Rnd()) + 1
            ' Each slot owns a band of rolls as wide as its share, laid end to end in slot order,
            ' and a slot with share 0 has an empty band and is skipped. For example, qualifiers
            ' rated 60 in slot 2 and 40 in slot 4 give shares 60 and 40: rolls 1 to 60 fail the
            ' first test, whose bound is 0, and land on slot 2, while rolls 61 to 100 land on slot
            ' 4.
            If iPassScore <= PasserPercent(1) Then
                iReceiver = 1
            ElseIf iPassScore > PasserPercent(1) And iPassScore <= PasserPercent(1) + PasserPercent(2) Then
                iReceiver = 2
            ElseIf iPassScore > PasserPercent(1) + PasserPercent(2) And iPassScore <= PasserPercent(1) + PasserPercent(2) + PasserPercent(3) Then
                iReceiver = 3
            ElseIf iPassScore > PasserPercent(1) + PasserPercent(2) + PasserPercent(3) And iPassScore <= PasserPercent(1) + PasserPercent(2) + PasserPercent(3) + PasserPercent(4) Then
                iReceiver = 4
            Else
                ' Only a roll in slot 5's own band lands here.
                iReceiver = 5
            End If
        End If
        ' Every branch above sets iReceiver, so the result is always between 1 and 5.
        Return iReceiver
    End Function
    ''' <summary>
    ''' Resolves one field-goal attempt by the player with the ball and returns "3 Points", "2
    ''' Points", "Miss", "Block" or "Block2". The working rating acts as a percent: a 1 to 100 roll
    ''' at or below it makes the shot. Side effects land on GameClock, CurrentPlay and class fields.
    ''' </summary>
    Public Function GetShotResult() As String
        'TEAM OFFENSE, TEAM DEFENSE as well as SHOOTING
        Dim ReturnResult As String
        Dim Rating3PT As Short
        Dim FGScore As Short
        Dim Fatigue As Short
        Dim RngBlocker, RngBlockAmt As Short
        Dim BlockAddInAt As Short
        Dim RngBlocker2, RngBlockAmt2 As Short
        Dim ShotBlocked As Boolean

        ' SecondsOff takes the current shot clock value before anything else is resolved.
        GameClock.SecondsOff = GameClock.ShotClock

        Rating3PT = 0
        FGScore = 0

        ' BallPosition picks the starting rating. Positions up to 5 use Rating_3PT and score three
        ' points below. Positions 6 to 11 and 14 use Rating_FGJ, and 12, 13 and 15 use Rating_FGI.
        ' Position 16 uses Rating_FGD for a player with Rating_PrefDunk above 0, else Rating_FGI.
        ' Any position above 16 leaves the rating at 0, so that shot scores only if later
        ' additions lift it.
        If GameClock.BallPosition <= 5 Then
            Rating3PT = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_3PT
        ElseIf GameClock.BallPosition < 12 Or GameClock.BallPosition = 14 Then
            Rating3PT = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_FGJ
        ElseIf GameClock.BallPosition < 16 Then
            Rating3PT = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_FGI
        ElseIf GameClock.BallPosition = 16 Then
            If courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_PrefDunk > 0 Then
                Rating3PT = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_FGD
            Else
                Rating3PT = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_FGI
            End If
        End If

        ' The roll runs from 1 to 100, since Rnd returns at least 0 and less than 1; it is
        ' compared with the final rating at the end.
        FGScore = Int(100 * Rnd()) + 1
        'DETERMINE MODIFICATION TO FG% FROM DEFENSE 

        If GameClock.Defenders = 0 And (GameClock.ScoreHome - GameClock.ScoreAway) >= 20 Then
            ' The first two branches apply when the defending team leads by 20 or more: for team 0
            ' that is ScoreHome minus ScoreAway, for team 1 the reverse. Their multipliers are 1
            ' or more, so a weaker defense lets the trailing shooter's rating rise, by up to 20%
            ' below TeamDefense 30.
            If teams(GameClock.Defenders).TeamDefense >= 50 Then
                Rating3PT = Int(Rating3PT * 1)
            ElseIf teams(GameClock.Defenders).TeamDefense >= 45 Then
                Rating3PT = Int(Rating3PT * 1.05)
            ElseIf teams(GameClock.Defenders).TeamDefense >= 40 Then
                Rating3PT = Int(Rating3PT * 1.1)
            ElseIf teams(GameClock.Defenders).TeamDefense >= 30 Then
                Rating3PT = Int(Rating3PT * 1.15)
            Else
                Rating3PT = Int(Rating3PT * 1.2)
            End If
        ElseIf GameClock.Defenders = 1 And (GameClock.ScoreAway - GameClock.ScoreHome) >= 20 Then
            If teams(GameClock.Defenders).TeamDefense >= 50 Then
                Rating3PT = Int(Rating3PT * 1)
            ElseIf teams(GameClock.Defenders).TeamDefense >= 45 Then
                Rating3PT = Int(Rating3PT * 1.05)
            ElseIf teams(GameClock.Defenders).TeamDefense >= 40 Then
                Rating3PT = Int(Rating3PT * 1.1)
            ElseIf teams(GameClock.Defenders).TeamDefense >= 30 Then
                Rating3PT = Int(Rating3PT * 1.15)
            Else
                Rating3PT = Int(Rating3PT * 1.2)
            End If
        ElseIf (teams(GameClock.Possession).TeamOffense / teams(GameClock.Defenders).TeamOffense) >= 1.25 Then
            ' Otherwise the ratio of the two teams' TeamOffense values picks a table: 1.25 or
            ' more, below 0.55, or in between. Within each table, a higher TeamDefense for the
            ' defenders cuts more. Int truncates each product: rating 41 at 0.97 here (TeamDefense
            ' 45 to 49) gives Int(39.77) = 39.
            If teams(GameClock.Defenders).TeamDefense >= 50 Then
                Rating3PT = Int(Rating3PT * 0.95)
            ElseIf teams(GameClock.Defenders).TeamDefense >= 45 Then
                Rating3PT = Int(Rating3PT * 0.97)
            ElseIf teams(GameClock.Defenders).TeamDefense >= 40 Then
                Rating3PT = Int(Rating3PT * 0.99)
            ElseIf teams(GameClock.Defenders).TeamDefense >= 30 Then
                Rating3PT = Int(Rating3PT * 1)
            ElseIf teams(GameClock.Defenders).TeamDefense >= 25 Then
                Rating3PT = Int(Rating3PT * 1.01)
            ElseIf teams(GameClock.Defenders).TeamDefense >= 20 Then
                Rating3PT = Int(Rating3PT * 1.03)
            Else
                Rating3PT = Int(Rating3PT * 1.05)
            End If
        ElseIf (teams(GameClock.Possession).TeamOffense / teams(GameClock.Defenders).TeamOffense) < 0.55 Then
            ' In this table the mildest defense, below TeamDefense 30, leaves the rating
            ' unchanged; no tier here raises it.
            If teams(GameClock.Defenders).TeamDefense >= 50 Then
                Rating3PT = Int(Rating3PT * 0.85)
            ElseIf teams(GameClock.Defenders).TeamDefense >= 45 Then
                Rating3PT = Int(Rating3PT * 0.9)
            ElseIf teams(GameClock.Defenders).TeamDefense >= 40 Then
                Rating3PT = Int(Rating3PT * 0.93)
            ElseIf teams(GameClock.Defenders).TeamDefense >= 35 Then
                Rating3PT = Int(Rating3PT * 0.95)
            ElseIf teams(GameClock.Defenders).TeamDefense >= 30 Then
                Rating3PT = Int(Rating3PT * 0.97)
            Else
                Rating3PT = Int(Rating3PT * 1)
            End If
        Else
            ' The in-between table cuts the rating at TeamDefense 40 and up and raises it below
            ' 25. For example, rating 40 against TeamDefense 47 gives Int(38.0) = 38.
            If teams(GameClock.Defenders).TeamDefense >= 50 Then
                Rating3PT = Int(Rating3PT * 0.92)
            ElseIf teams(GameClock.Defenders).TeamDefense >= 45 Then
                Rating3PT = Int(Rating3PT * 0.95)
            ElseIf teams(GameClock.Defenders).TeamDefense >= 40 Then
                Rating3PT = Int(Rating3PT * 0.98)
            ElseIf teams(GameClock.Defenders).TeamDefense >= 30 Then
                Rating3PT = Int(Rating3PT * 1)
            ElseIf teams(GameClock.Defenders).TeamDefense >= 25 Then
                Rating3PT = Int(Rating3PT * 1.02)
            ElseIf teams(GameClock.Defenders).TeamDefense >= 20 Then
                Rating3PT = Int(Rating3PT * 1.05)
            Else
                Rating3PT = Int(Rating3PT * 1.1)
            End If
        End If
        ' Energy below 90 costs one point for each full 10 missing, e.g. energy 70 gives Int(2) =
        ' 2. Int rounds down, so energy above 90 gives a negative value that adds to the rating:
        ' energy 95 gives Int(-0.5) = -1.
        Fatigue = Int((90 - courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_CurrentEnergy) / 10)
        Rating3PT = Rating3PT - Fatigue

        ' A PotentialAssistBy of 0 means no passer. The passer's Rating_Passing is read from
        ' rosterPlayers, not courtPlayers, and moves the rating by one point, and only at the
        ' extremes.
        If GameClock.PotentialAssistBy <> 0 Then
            If rosterPlayers(GameClock.Possession, GameClock.PotentialAssistBy).Rating_Passing >= 90 Then
                Rating3PT = Rating3PT + 1
            ElseIf rosterPlayers(GameClock.Possession, GameClock.PotentialAssistBy).Rating_Passing <= 45 Then
                Rating3PT = Rating3PT - 1
            End If
        End If

        'Check for momentum effecting the shot percent
        If GameClock.Possession = 0 And GameClock.Momentum > 0 Then
            ' Positive Momentum helps team 0 and negative Momentum helps team 1, each by a third
            ' of its size, truncated: momentum 8 adds Int(2.67) = 2. Momentum in the defending
            ' team's favour has no effect here.
            Rating3PT = Rating3PT + Int((GameClock.Momentum / 3))
        ElseIf GameClock.Possession = 1 And GameClock.Momentum < 0 Then
            Rating3PT = Rating3PT + Int((GameClock.Momentum * -1 / 3))
        End If

        'check for blockers
        'get defender on ball handler
        ShotBlocker1 = GameClock.DefenseLocation(GameClock.BallPosition)
        ' A DefenseLocation entry of 0 means no defender at the ball's position, so this blocker
        ' adds nothing. ShotBlocker1 is a class field, so its value stays set after this call.
        If ShotBlocker1 = 0 Then
            RngBlocker = 0
            RngBlockAmt = 0
        Else
            ' RngBlocker is a base penalty of one point per 6 of Rating_Block above 75: Block 87
            ' gives Int(2) = 2, while Block 60 gives Int(-2.5) = -3. RngBlockAmt is a block chance
            ' out of 100: Block 87 takes the 0.82 tier, giving Int(71.34) = 71.
            RngBlocker = Int((courtPlayers(GameClock.Defenders, ShotBlocker1).Rating_Block - 75) / 6)
            If courtPlayers(GameClock.Defenders, ShotBlocker1).Rating_Block >= 50 Then
                RngBlockAmt = Int(courtPlayers(GameClock.Defenders, ShotBlocker1).Rating_Block * 0.82)
            ElseIf courtPlayers(GameClock.Defenders, ShotBlocker1).Rating_Block >= 40 Then
                RngBlockAmt = Int(courtPlayers(GameClock.Defenders, ShotBlocker1).Rating_Block * 0.72)
            ElseIf courtPlayers(GameClock.Defenders, ShotBlocker1).Rating_Block <= 25 Then
                RngBlockAmt = Int(courtPlayers(GameClock.Defenders, ShotBlocker1).Rating_Block * 0.1)
            Else
                RngBlockAmt = Int(courtPlayers(GameClock.Defenders, ShotBlocker1).Rating_Block * 0.425)
            End If
            ' Position then scales the chance. It is halved for a dunk at 16, raised 10% at 8 to
            ' 11, raised 40% at 12 and beyond (including 14 and a non-dunk at 16), and cut to 30%
            ' at 7 and below. Block 87 at position 12 goes from 71 to Int(99.4) = 99.
            If GameClock.BallPosition = 16 And courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_PrefDunk > 0 Then
                RngBlockAmt = Int(RngBlockAmt * 0.5)
            ElseIf GameClock.BallPosition > 7 And GameClock.BallPosition < 12 Then
                RngBlockAmt = Int(RngBlockAmt * 1.1)
            ElseIf GameClock.BallPosition >= 12 Then
                RngBlockAmt = Int(RngBlockAmt * 1.4)
            Else
                RngBlockAmt = Int(RngBlockAmt * 0.3)
            End If
        End If

        'Check for blocks
        ShotBlocker2 = GameClock.DefenseLocation2(GameClock.BallPosition)
        If ShotBlocker2 = 0 Then
            RngBlocker2 = 0
            RngBlockAmt2 = 0
        Else
            ' The second defender, taken from DefenseLocation2, uses the same formulas except for
            ' a 0.9 factor at Rating_Block 50 and up and a 1.6 factor at position 12 and beyond.
            ' Block 87 there gives Int(78.3) = 78, then Int(124.8) = 124, a chance above 100 that
            ' any 1 to 100 roll meets.
            RngBlocker2 = Int((courtPlayers(GameClock.Defenders, ShotBlocker2).Rating_Block - 75) / 6)
            If courtPlayers(GameClock.Defenders, ShotBlocker2).Rating_Block >= 50 Then
                RngBlockAmt2 = Int(courtPlayers(GameClock.Defenders, ShotBlocker2).Rating_Block * 0.9)
            ElseIf courtPlayers(GameClock.Defenders, ShotBlocker2).Rating_Block >= 40 Then
                RngBlockAmt2 = Int(courtPlayers(GameClock.Defenders, ShotBlocker2).Rating_Block * 0.72)
            ElseIf courtPlayers(GameClock.Defenders, ShotBlocker2).Rating_Block <= 25 Then
                RngBlockAmt2 = Int(courtPlayers(GameClock.Defenders, ShotBlocker2).Rating_Block * 0.1)
            Else
                RngBlockAmt2 = Int(courtPlayers(GameClock.Defenders, ShotBlocker2).Rating_Block * 0.425)
            End If
            If GameClock.BallPosition = 16 And courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_PrefDunk > 0 Then
                RngBlockAmt2 = Int(RngBlockAmt2 * 0.5)
            ElseIf GameClock.BallPosition > 7 And GameClock.BallPosition < 12 Then
                RngBlockAmt2 = Int(RngBlockAmt2 * 1.1)
            ElseIf GameClock.BallPosition >= 12 Then
                RngBlockAmt2 = Int(RngBlockAmt2 * 1.6)
            Else
                RngBlockAmt2 = Int(RngBlockAmt2 * 0.3)
            End If
        End If

        ShotBlocked = False

        'Used to increase the block percentage
        BlockAddInAt = Int(Rnd() * 100) + 1
        ' The first defender rolls first, and the second rolls only if that fails. A block turns
        ' that defender's amount into the 1000 marker and zeroes the other, so every outcome
        ' leaves each amount at either 0 or 1000.
        If BlockAddInAt <= RngBlockAmt Then
            RngBlockAmt = 1000                      'Upped it to 1000 to auto block
            RngBlockAmt2 = 0
            ShotBlocked = True
        Else
            RngBlockAmt = 0
            BlockAddInAt = Int(Rnd() * 100) + 1
            If BlockAddInAt <= RngBlockAmt2 Then
                RngBlockAmt2 = 1000                      'Upped it to 1000 to auto block
                ShotBlocked = True
            Else
                RngBlockAmt2 = 0
            End If
        End If

        'Checks to see if blocker is in
        If ShotBlocked = False Then
            ' Without a block, positions 12 and up, except 14, subtract the base penalties,
            ' clamped at 0. Both amounts are already 0 by now, so only the Rating_Block-above-75
            ' term counts. Elsewhere the defenders cost nothing.
            If GameClock.BallPosition >= 12 And GameClock.BallPosition <> 14 Then
                RngBlocker = RngBlocker + RngBlockAmt
                RngBlocker2 = RngBlocker2 + RngBlockAmt2

                If RngBlocker < 0 Then RngBlocker = 0
                If RngBlocker2 < 0 Then RngBlocker2 = 0
            Else
                RngBlocker = 0
                RngBlocker2 = 0
            End If
        Else
            ' With a block, the 1000 marker carries into RngBlocker or RngBlocker2. This drops the
            ' rating far below any roll, so the shot misses even after the foul multiplier, and it
            ' marks which defender blocked for the labels below.
            RngBlocker = RngBlockAmt
            RngBlocker2 = RngBlockAmt2
        End If

        Rating3PT = Rating3PT - RngBlocker - RngBlocker2

        If ShotBlocker1 > 0 Then
            ' A foul is checked only when a primary defender is at the ball position. A fouled
            ' shot keeps 45% of its rating beyond position 7 and 15% at 7 or below, e.g. 50
            ' becomes 22 or 7.
            GameClock.FoulOnPlay = CheckForFoul()

            If GameClock.FoulOnPlay = True Then
                If GameClock.BallPosition > 7 Then
                    Rating3PT = Int(Rating3PT * 0.45)       ' If shooting a foul
                Else
                    Rating3PT = Int(Rating3PT * 0.15)       ' If shotting 3 then it lowers the chance
                End If
            End If
        End If


        ' Positions up to 5 score three points and all others two. MakeTheShot runs before the
        ' flags are set; a make ends with IsInbounds False and a miss with it True.
        If GameClock.BallPosition <= 5 Then
            If FGScore <= Rating3PT Then
                Call MakeTheShot()
                ReturnResult = "3 Points"
                GameClock.BasketScored = True
                GameClock.IsInbounds = False
            Else
                ReturnResult = "Miss"
                GameClock.BasketScored = False
                GameClock.IsInbounds = True
            End If
        Else
            If FGScore <= Rating3PT Then
                Call MakeTheShot()
                ReturnResult = "2 Points"
                GameClock.BasketScored = True
                GameClock.IsInbounds = False
            Else
                ReturnResult = "Miss"
                GameClock.BasketScored = False
                GameClock.IsInbounds = True
            End If
        End If
        'The shooter was blocked. If no foul the crowd says block
        If ReturnResult = "Miss" And GameClock.FoulOnPlay = False Then
            ' Block labels appear only on a miss without a foul, and only when a block happened.
            ' RngBlocker at 1000 names the first defender and RngBlocker2 the second.
            If ShotBlocked = True And RngBlocker >= 1000 Then
                ReturnResult = "Block"
            ElseIf ShotBlocked = True And RngBlocker2 >= 1000 Then
                ReturnResult = "Block2"
            Else
                ReturnResult = "Miss"
            End If
        End If

        'Determine Foul Shot Total
        'Group A = 3 pt, Group B = 2 pt
        If GameClock.FoulOnPlay = True Then
            CurrentPlay.IsShootingFoul = True
            ' A fouled miss or block earns three shots from positions up to 5 and two elsewhere,
            ' while a fouled make earns one. ShootingPlayer and ShootingTeam record who takes
            ' them.
            If GameClock.BallPosition <= 5 And (ReturnResult = "Miss" Or ReturnResult = "Block" Or ReturnResult = "Block2") Then
                CurrentPlay.FoulShotsLeft = 3
            ElseIf GameClock.BallPosition > 5 And (ReturnResult = "Miss" Or ReturnResult = "Block" Or ReturnResult = "Block2") Then
                CurrentPlay.FoulShotsLeft = 2
            Else
                CurrentPlay.FoulShotsLeft = 1
            End If
            ShootingPlayer = GameClock.PlayerWithBall
            ShootingTeam = GameClock.Possession
        End If

        Return ReturnResult
    End Function
    ''' <summary>
    ''' Returns the left coordinate for a court spot from 1 to 16, using one of two mirrored tables
    ''' picked by half and possession; any other spot returns 0. The return type is Object since
    ''' none is declared, and the ByRef arguments are only read.
    ''' </summary>
    Public Function GetLeftBallCord(ByRef Half As Short, ByRef spot As Short, ByRef Possession As Short)
        Dim Cord As Object
        Cord = 0

        'This handles 2nd Half Cords
        If Half = 2 Then
            'This handles Home team on 2nd half
            If Possession = 0 Then
                ' The tables swap at Half 2: Possession 0 in half 2 shares the table of Possession
                ' 1 in any other half, and vice versa. Matching spots in the two tables sum to
                ' 1011, e.g. 612 and 399 for spot 1, so one end mirrors the other.
                If spot = 1 Then
                    Cord = 612
                ElseIf spot = 2 Then
                    Cord = 654
                ElseIf spot = 3 Then
                    Cord = 651
                ElseIf spot = 4 Then
                    Cord = 842
                ElseIf spot = 5 Then
                    Cord = 826
                ElseIf spot = 6 Then
                    Cord = 768
                ElseIf spot = 7 Then
                    Cord = 758
                ElseIf spot = 8 Then
                    Cord = 880
                ElseIf spot = 9 Then
                    Cord = 874
                ElseIf spot = 10 Then
                    Cord = 732
                ElseIf spot = 11 Then
                    Cord = 736
                ElseIf spot = 12 Then
                    Cord = 846
                ElseIf spot = 13 Then
                    Cord = 842
                ElseIf spot = 14 Then
                    Cord = 718
                ElseIf spot = 15 Then
                    Cord = 795
                ElseIf spot = 16 Then
                    Cord = 866
                End If
                'This handles the Away team on 2nd half
            Else
                If spot = 1 Then
                    Cord = 399
                ElseIf spot = 2 Then
                    Cord = 357
                ElseIf spot = 3 Then
                    Cord = 360
                ElseIf spot = 4 Then
                    Cord = 169
                ElseIf spot = 5 Then
                    Cord = 185
                ElseIf spot = 6 Then
                    Cord = 243
                ElseIf spot = 7 Then
                    Cord = 253
                ElseIf spot = 8 Then
                    Cord = 131
                ElseIf spot = 9 Then
                    Cord = 137
                ElseIf spot = 10 Then
                    Cord = 279
                ElseIf spot = 11 Then
                    Cord = 275
                ElseIf spot = 12 Then
                    Cord = 165
                ElseIf spot = 13 Then
                    Cord = 169
                ElseIf spot = 14 Then
                    Cord = 293
                ElseIf spot = 15 Then
                    Cord = 216
                ElseIf spot = 16 Then
                    Cord = 145
                End If
            End If

        Else
            'This handles home on 1st Half
            If Possession = 0 Then
                If spot = 1 Then
                    Cord = 399
                ElseIf spot = 2 Then
                    Cord = 357
                ElseIf spot = 3 Then
                    Cord = 360
                ElseIf spot = 4 Then
                    Cord = 169
                ElseIf spot = 5 Then
                    Cord = 185
                ElseIf spot = 6 Then
                    Cord = 243
                ElseIf spot = 7 Then
                    Cord = 253
                ElseIf spot = 8 Then
                    Cord = 131
                ElseIf spot = 9 Then
                    Cord = 137
                ElseIf spot = 10 Then
                    Cord = 279
                ElseIf spot = 11 Then
                    Cord = 275
                ElseIf spot = 12 Then
                    Cord = 165
                ElseIf spot = 13 Then
                    Cord = 169
                ElseIf spot = 14 Then
                    Cord = 293
                ElseIf spot = 15 Then
                    Cord = 216
                ElseIf spot = 16 Then
                    Cord = 145
                End If
                'This handles the away team on 1st Half
            Else
                If spot = 1 Then
                    Cord = 612
                ElseIf spot = 2 Then
                    Cord = 654
                ElseIf spot = 3 Then
                    Cord = 651
                ElseIf spot = 4 Then
                    Cord = 842
                ElseIf spot = 5 Then
                    Cord = 826
                ElseIf spot = 6 Then
                    Cord = 768
                ElseIf spot = 7 Then
                    Cord = 758
                ElseIf spot = 8 Then
                    Cord = 880
                ElseIf spot = 9 Then
                    Cord = 874
                ElseIf spot = 10 Then
                    Cord = 732
                ElseIf spot = 11 Then
                    Cord = 736
                ElseIf spot = 12 Then
                    Cord = 846
                ElseIf spot = 13 Then
                    Cord = 842
                ElseIf spot = 14 Then
                    Cord = 718
                ElseIf spot = 15 Then
                    Cord = 795
                ElseIf spot = 16 Then
                    Cord = 866
                End If
            End If

        End If
        Return Cord
    End Function
    ''' <summary>
    ''' Returns the top coordinate for a spot from 1 to 16 in the same way as GetLeftBallCord, with
    ''' the same table swap at Half 2 and 0 for any other spot.
    ''' </summary>
    Public Function GetTopBallCord(ByRef Half As Short, ByRef spot As Short, ByRef Possession As Short)
        Dim Cord As Object
        Cord = 0

        'This handles 2nd Half Cords
        If Half = 2 Then
            'This handles Home team on 2nd half
            If Possession = 0 Then
                ' Matching spots in the two top tables sum to 620, e.g. 484 and 136 for spot 2, so
                ' the ends mirror about 310; spots 14 and 16 sit at 310 in both.
                If spot = 1 Then
                    Cord = 300
                ElseIf spot = 2 Then
                    Cord = 484
                ElseIf spot = 3 Then
                    Cord = 136
                ElseIf spot = 4 Then
                    Cord = 544
                ElseIf spot = 5 Then
                    Cord = 70
                ElseIf spot = 6 Then
                    Cord = 460
                ElseIf spot = 7 Then
                    Cord = 148
                ElseIf spot = 8 Then
                    Cord = 462
                ElseIf spot = 9 Then
                    Cord = 142
                ElseIf spot = 10 Then
                    Cord = 380
                ElseIf spot = 11 Then
                    Cord = 224
                ElseIf spot = 12 Then
                    Cord = 398
                ElseIf spot = 13 Then
                    Cord = 208
                ElseIf spot = 14 Then
                    Cord = 310
                ElseIf spot = 15 Then
                    Cord = 308
                ElseIf spot = 16 Then
                    Cord = 310
                End If
                'This handles the Away team on 2nd half
            Else
                If spot = 1 Then
                    Cord = 320
                ElseIf spot = 2 Then
                    Cord = 136
                ElseIf spot = 3 Then
                    Cord = 484
                ElseIf spot = 4 Then
                    Cord = 76
                ElseIf spot = 5 Then
                    Cord = 550
                ElseIf spot = 6 Then
                    Cord = 160
                ElseIf spot = 7 Then
                    Cord = 472
                ElseIf spot = 8 Then
                    Cord = 158
                ElseIf spot = 9 Then
                    Cord = 478
                ElseIf spot = 10 Then
                    Cord = 240
                ElseIf spot = 11 Then
                    Cord = 396
                ElseIf spot = 12 Then
                    Cord = 222
                ElseIf spot = 13 Then
                    Cord = 412
                ElseIf spot = 14 Then
                    Cord = 310
                ElseIf spot = 15 Then
                    Cord = 312
                ElseIf spot = 16 Then
                    Cord = 310
                End If
            End If

        Else
            'This handles home on 1st Half
            If Possession = 0 Then
                If spot = 1 Then
                    Cord = 320
                ElseIf spot = 2 Then
                    Cord = 136
                ElseIf spot = 3 Then
                    Cord = 484
                ElseIf spot = 4 Then
                    Cord = 76
                ElseIf spot = 5 Then
                    Cord = 550
                ElseIf spot = 6 Then
                    Cord = 160
                ElseIf spot = 7 Then
                    Cord = 472
                ElseIf spot = 8 Then
                    Cord = 158
                ElseIf spot = 9 Then
                    Cord = 478
                ElseIf spot = 10 Then
                    Cord = 240
                ElseIf spot = 11 Then
                    Cord = 396
                ElseIf spot = 12 Then
                    Cord = 222
                ElseIf spot = 13 Then
                    Cord = 412
                ElseIf spot = 14 Then
                    Cord = 310
                ElseIf spot = 15 Then
                    Cord = 312
                ElseIf spot = 16 Then
                    Cord = 310
                End If
                'This handles the away team on 1st Half
            Else
                If spot = 1 Then
                    Cord = 300
                ElseIf spot = 2 Then
                    Cord = 484
                ElseIf spot = 3 Then
                    Cord = 136
                ElseIf spot = 4 Then
                    Cord = 544
                ElseIf spot = 5 Then
                    Cord = 70
                ElseIf spot = 6 Then
                    Cord = 460
                ElseIf spot = 7 Then
                    Cord = 148
                ElseIf spot = 8 Then
                    Cord = 462
                ElseIf spot = 9 Then
                    Cord = 142
                ElseIf spot = 10 Then
                    Cord = 380
                ElseIf spot = 11 Then
                    Cord = 224
                ElseIf spot = 12 Then
                    Cord = 398
                ElseIf spot = 13 Then
                    Cord = 208
                ElseIf spot = 14 Then
                    Cord = 310
                ElseIf spot = 15 Then
                    Cord = 308
                ElseIf spot = 16 Then
                    Cord = 310
                End If
            End If

        End If
        Return Cord
    End Function

End Class
