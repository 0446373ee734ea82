' Picks which of the ten players on the court ends up with a missed shot, moves the ball to him
' and hands control to the next stage of the simulation. Each player gets a weight from his
' offensive or defensive rebounding rating, but only when his court zone is close enough to where
' the ball came off. The two team totals are then nudged by the team rebounding settings read from
' txtOffReb and txtDefReb. A weighted roll picks the team and a second roll picks the player,
' after which another roll can turn the result into a team rebound. Every outcome takes two to
' three seconds off the clock, updates Game and PlayCall state, writes play-by-play and starts a
' move animation through frmGameScreen.MoveTimer.
Option Strict Off
Option Explicit On

Partial Public Class CGameEngine


    ''' <summary>
    ''' Team rebounding settings indexed by team, 0 for home and 1 for away. The Text is read with
    ''' Val, so a blank or non-numeric box counts as 0. The offensive setting scales the offense's
    ''' weight and the chance its players crash the boards.
    ''' </summary>
    Private txtOffReb() As TextBox
    ''' <summary>
    ''' Defensive counterpart of txtOffReb, with the same indexing. It is compared against the other
    ''' team's offensive setting to tilt the rebound odds.
    ''' </summary>
    Private txtDefReb() As TextBox

    'This sub picks the player who collects the rebound and moves the ball to him
    Private Sub SelectRebounder()

        Dim Counter As Short
        ' HomeControl and VisitControl hold one weight per player slot 1 to 5, with index 0
        ' unused. TeamControl and AddText become the home and away totals, whichever team is on
        ' offense.
        Dim HomeControl(5) As Short
        Dim VisitControl(5) As Short
        Dim TeamControl As Short
        Dim AddText As Short
        Dim C As Short
        Dim D As Short
        Dim ReselectBlocker As Boolean
        Dim Team As String
        Dim ReboundType As String
        Dim TeamRebControl As String
        ' RandomNum is reused for every successive roll: team choice, team-rebound chance, crash
        ' moves and putback.
        Dim RandomNum As Short
        Dim RandomNum2 As Short
        Dim TimeChunk As Short

        TeamControl = 0
        AddText = 0

        ' Reset every weight so a player not found in any zone, or found outside the counting
        ' zones, weighs 0.
        For Counter = 1 To 5
            HomeControl(Counter) = 0
            VisitControl(Counter) = 0
        Next

        Game.BasketScored = False 'for a made FT or a block rebound
        ' Cleared so the player stored before the miss is no longer held as a potential assister.
        Game.PotentialAssistBy = 0

        Team = ""
        ReboundType = ""
        TeamRebControl = ""

        ' For each player slot, find his zone (the index D where a location array holds his slot
        ' number) and weight him if that zone is near enough to the ball. An attacker weighs half
        ' his Rating_OReb, rounded down, while a defender weighs his full Rating_DReb, so with
        ' equal ratings the defender is about twice as likely to win the ball.
        For Counter = 1 To 5


            'if the ball is at the hoop
            If Game.Possession = 0 Then
                ' Ball in zone 12, 13, 15 or 16: only players in those same zones count, and zone
                ' 14 and every zone below 12 weigh 0.
                If (Game.BallPosition >= 12 And Game.BallPosition <> 14) Then
                    For D = 1 To 16
                        ' OffenseLocation maps zone to player slot. A defender may be listed in
                        ' either DefenseLocation or DefenseLocation2.
                        If Game.OffenseLocation(D) = Counter Then
                            If D = 12 Or D = 13 Or D > 14 Then
                                ' For example, Rating_OReb 9 gives Int(4.5) = 4.
                                HomeControl(Counter) = CShort(Int(CourtPlayers(Game.Possession, Counter).Rating_OReb / 2))
                            Else
                                HomeControl(Counter) = 0
                            End If
                            ' Setting D to 16 ends the search after the first zone that holds this
                            ' player, because Next then pushes D past the limit.
                            D = 16
                        End If
                    Next

                    For D = 1 To 16
                        If Game.DefenseLocation(D) = Counter Or Game.DefenseLocation2(D) = Counter Then
                            If D = 12 Or D = 13 Or D > 14 Then
                                VisitControl(Counter) = Int(CourtPlayers(Game.Defenders, Counter).Rating_DReb)
                            Else
                                VisitControl(Counter) = 0
                            End If
                            D = 16
                        End If
                    Next

                    'if the ball is at the key
                ElseIf Game.BallPosition >= 10 Then
                    ' Ball in zone 10, 11 or 14: attackers count in zones 12 and up except 14,
                    ' while defenders count in every zone from 12 up, zone 14 included.
                    For D = 1 To 16
                        If Game.OffenseLocation(D) = Counter Then
                            If D >= 12 And D <> 14 Then
                                HomeControl(Counter) = CShort(Int(CourtPlayers(Game.Possession, Counter).Rating_OReb / 2))
                            Else
                                HomeControl(Counter) = 0
                            End If
                            D = 16
                        End If
                    Next

                    For D = 1 To 16
                        If Game.DefenseLocation(D) = Counter Or Game.DefenseLocation2(D) = Counter Then
                            If D >= 12 Then
                                VisitControl(Counter) = Int(CourtPlayers(Game.Defenders, Counter).Rating_DReb)
                            Else
                                VisitControl(Counter) = 0
                            End If
                            D = 16
                        End If
                    Next

                    'if the ball is just outside the key
                ElseIf Game.BallPosition > 5 Then
                    ' Ball in zones 6 to 9: anyone in a zone above 5 counts on either side.
                    For D = 1 To 16
                        If Game.OffenseLocation(D) = Counter Then
                            If D > 5 Then
                                HomeControl(Counter) = CShort(Int(CourtPlayers(Game.Possession, Counter).Rating_OReb / 2))
                            Else
                                HomeControl(Counter) = 0
                            End If
                            D = 16
                        End If
                    Next

                    For D = 1 To 16
                        If Game.DefenseLocation(D) = Counter Or Game.DefenseLocation2(D) = Counter Then
                            If D > 5 Then
                                VisitControl(Counter) = Int(CourtPlayers(Game.Defenders, Counter).Rating_DReb)
                            Else
                                VisitControl(Counter) = 0
                            End If
                            D = 16
                        End If
                    Next

                    'if the ball is anywhere else
                Else
                    ' Ball in zone 5 or below: attackers still need a zone above 5, but every
                    ' defender counts wherever he stands.
                    For D = 1 To 16
                        If Game.OffenseLocation(D) = Counter Then
                            If D > 5 Then
                                HomeControl(Counter) = CShort(Int(CourtPlayers(Game.Possession, Counter).Rating_OReb / 2))
                            Else
                                HomeControl(Counter) = 0
                            End If
                            D = 16
                        End If
                    Next

                    For D = 1 To 16
                        If Game.DefenseLocation(D) = Counter Or Game.DefenseLocation2(D) = Counter Then
                            VisitControl(Counter) = Int(CourtPlayers(Game.Defenders, Counter).Rating_DReb)
                            D = 16
                        End If
                    Next

                End If

                'if the visiting team has the ball and is rebounding their own miss
            ElseIf Game.Possession = 1 Then
                ' Mirror of the home-offense case with the arrays swapped. The visiting offense
                ' fills VisitControl from Game.Possession, and the home defense fills HomeControl
                ' from Game.Defenders, using the same zone rules for each ball range. A Possession
                ' other than 0 or 1 leaves every weight at 0.
                If Game.BallPosition >= 12 And Game.BallPosition <> 14 Then
                    For D = 1 To 16
                        If Game.OffenseLocation(D) = Counter Then
                            If D = 12 Or D = 13 Or D > 14 Then
                                VisitControl(Counter) = CShort(Int(CourtPlayers(Game.Possession, Counter).Rating_OReb / 2))
                            Else
                                VisitControl(Counter) = 0
                            End If
                            D = 16
                        End If
                    Next

                    For D = 1 To 16
                        If Game.DefenseLocation(D) = Counter Or Game.DefenseLocation2(D) = Counter Then
                            If D = 12 Or D = 13 Or D > 14 Then
                                HomeControl(Counter) = Int(CourtPlayers(Game.Defenders, Counter).Rating_DReb)
                            Else
                                HomeControl(Counter) = 0
                            End If
                            D = 16
                        End If
                    Next

                ElseIf Game.BallPosition >= 10 Then
                    For D = 1 To 16
                        If Game.OffenseLocation(D) = Counter Then
                            If D >= 12 And D <> 14 Then
                                VisitControl(Counter) = CShort(Int(CourtPlayers(Game.Possession, Counter).Rating_OReb / 2))
                            Else
                                VisitControl(Counter) = 0
                            End If
                            D = 16
                        End If
                    Next

                    For D = 1 To 16
                        If Game.DefenseLocation(D) = Counter Or Game.DefenseLocation2(D) = Counter Then
                            If D >= 12 Then
                                HomeControl(Counter) = Int(CourtPlayers(Game.Defenders, Counter).Rating_DReb)
                            Else
                                HomeControl(Counter) = 0
                            End If
                            D = 16
                        End If
                    Next

                ElseIf Game.BallPosition > 5 Then
                    For D = 1 To 16
                        If Game.OffenseLocation(D) = Counter Then
                            If D > 5 Then
                                VisitControl(Counter) = CShort(Int(CourtPlayers(Game.Possession, Counter).Rating_OReb / 2))
                            Else
                                VisitControl(Counter) = 0
                            End If
                            D = 16
                        End If
                    Next

                    For D = 1 To 16
                        If Game.DefenseLocation(D) = Counter Or Game.DefenseLocation2(D) = Counter Then
                            If D > 5 Then
                                HomeControl(Counter) = Int(CourtPlayers(Game.Defenders, Counter).Rating_DReb)
                            Else
                                HomeControl(Counter) = 0
                            End If
                            D = 16
                        End If
                    Next

                Else
                    For D = 1 To 16
                        If Game.OffenseLocation(D) = Counter Then
                            If D > 5 Then
                                VisitControl(Counter) = CShort(Int(CourtPlayers(Game.Possession, Counter).Rating_OReb / 2))
                            Else
                                VisitControl(Counter) = 0
                            End If
                            D = 16
                        End If
                    Next

                    For D = 1 To 16
                        If Game.DefenseLocation(D) = Counter Or Game.DefenseLocation2(D) = Counter Then
                            HomeControl(Counter) = Int(CourtPlayers(Game.Defenders, Counter).Rating_DReb)
                            D = 16
                        End If
                    Next
                End If
            End If
        Next

        ' TeamControl ends as the home total and AddText as the away total, regardless of which
        ' side shot.
        For Counter = 1 To 5
            TeamControl = TeamControl + HomeControl(Counter)
            AddText = AddText + VisitControl(Counter)
        Next

        'neutralize home court advantage
        If Game.Possession = 0 Then
            ' Only the gap between the offense's setting and the defense's setting matters. A
            ' defensive edge raises the defenders' total by the gap as a percent, and an offensive
            ' edge raises the attackers' total by the gap over 60. For example, an away total of
            ' 100 with away defense 8 against home offense 5 gives 100 + Int(100 * 3 / 100) = 103.
            ' A home total of 40 with home offense 8 against away defense 5 gives 40 + Int(40 * 3
            ' / 60) = 42. Equal settings change nothing.
            If Val(txtDefReb(1).Text) > Val(txtOffReb(0).Text) Then
                AddText = CShort(AddText + Int(AddText * ((Val(txtDefReb(1).Text) - Val(txtOffReb(0).Text)) / 100)))
            ElseIf Val(txtOffReb(0).Text) > Val(txtDefReb(1).Text) Then
                TeamControl = CShort(TeamControl + Int(TeamControl * ((Val(txtOffReb(0).Text) - Val(txtDefReb(1).Text)) / 60)))
            End If
        Else
            ' Same adjustment with the visitors on offense. A home defensive edge scales
            ' TeamControl by the gap over 100, and a visiting offensive edge scales AddText by the
            ' gap over 60.
            If Val(txtDefReb(0).Text) > Val(txtOffReb(1).Text) Then
                TeamControl = CShort(TeamControl + Int(TeamControl * ((Val(txtDefReb(0).Text) - Val(txtOffReb(1).Text)) / 100)))
            ElseIf Val(txtOffReb(1).Text) > Val(txtDefReb(0).Text) Then
                AddText = CShort(AddText + Int(AddText * ((Val(txtOffReb(1).Text) - Val(txtDefReb(0).Text)) / 60)))
            End If
        End If

        ' The roll falls in 1 to the combined total. Values up to TeamControl go to home and the
        ' rest to away, so with home 42 and away 103 a roll of 42 goes home and 43 goes away. If
        ' both totals are 0 the roll is 1, which exceeds TeamControl, so the away team gets it.
        RandomNum2 = TeamControl + AddText
        RandomNum = Int(RandomNum2 * Rnd()) + 1

        If RandomNum <= TeamControl Then
            Team = "Home"
            ' The rebound is offensive when the winning side is the side that had the ball.
            If Game.Possession = 0 Then ReboundType = "Offensive" Else ReboundType = "Defensive"
        ElseIf RandomNum > TeamControl Then
            Team = "Away"
            If Game.Possession = 1 Then ReboundType = "Offensive" Else ReboundType = "Defensive"
        End If

        If Team = "Home" Then
            ' A second roll within the winning team's total picks a player by cumulative weight
            ' ranges. With weights 10, 20, 0, 5 and 15 (total 50), rolls 1-10 give slot 1 and
            ' 11-30 give slot 2. Slot 3 has an empty range, 31-35 give slot 4 and 36-50 give slot
            ' 5.
            C = Int(TeamControl * Rnd()) + 1
            If C <= HomeControl(1) Then Game.PlayerWithBall = 1
            If C > HomeControl(1) And C <= HomeControl(1) + HomeControl(2) Then Game.PlayerWithBall = 2
            If C > HomeControl(1) + HomeControl(2) And C <= HomeControl(1) + HomeControl(2) + HomeControl(3) Then Game.PlayerWithBall = 3
            If C > HomeControl(1) + HomeControl(2) + HomeControl(3) And C <= HomeControl(1) + HomeControl(2) + HomeControl(3) + HomeControl(4) Then Game.PlayerWithBall = 4
            ' A total of zero makes C = 1 and leaves slot 5 as the only match.
            If C > HomeControl(1) + HomeControl(2) + HomeControl(3) + HomeControl(4) Then Game.PlayerWithBall = 5
        ElseIf Team = "Away" Then
            ' Same weighted pick over the visitors' weights and total.
            C = Int(AddText * Rnd()) + 1
            If C <= VisitControl(1) Then Game.PlayerWithBall = 1
            If C > VisitControl(1) And C <= VisitControl(1) + VisitControl(2) Then Game.PlayerWithBall = 2
            If C > VisitControl(1) + VisitControl(2) And C <= VisitControl(1) + VisitControl(2) + VisitControl(3) Then Game.PlayerWithBall = 3
            If C > VisitControl(1) + VisitControl(2) + VisitControl(3) And C <= VisitControl(1) + VisitControl(2) + VisitControl(3) + VisitControl(4) Then Game.PlayerWithBall = 4
            If C > VisitControl(1) + VisitControl(2) + VisitControl(3) + VisitControl(4) Then Game.PlayerWithBall = 5
        End If


        'find the ball carrier's position
        For D = 1 To 16
            ' The whole loop runs without stopping, so if the player appears in more than one
            ' zone, the highest-numbered one becomes BallPosition. Defensive rebounders are looked
            ' up in both defense arrays.
            If ReboundType = "Offensive" Then
                If Game.OffenseLocation(D) = Game.PlayerWithBall Then
                    Game.BallPosition = D
                End If
            Else
                If Game.DefenseLocation(D) = Game.PlayerWithBall Or Game.DefenseLocation2(D) = Game.PlayerWithBall Then
                    Game.BallPosition = D
                End If
            End If
        Next

        ' ReselectBlocker turns true only when the rebound becomes a team rebound. TeamRebControl
        ' then holds the play-by-play code for that case.
        ReselectBlocker = False

        If ReboundType = "Defensive" Then
            ' Near the basket (zones 12, 13, 15 and 16), a defensive rebound becomes a team
            ' rebound 15 times in 100. Anywhere else it does so 2 times in 100.
            If Game.BallPosition >= 12 And Game.BallPosition <> 14 Then
                RandomNum = Int(Rnd() * 100) + 1
                If RandomNum <= 15 Then
                    ReselectBlocker = True
                    TeamRebControl = "TeamReb1"
                End If
            Else
                RandomNum = Int(Rnd() * 100) + 1
                If RandomNum <= 2 Then
                    ReselectBlocker = True
                    TeamRebControl = "TeamReb2"
                End If
            End If
        ElseIf ReboundType = "Offensive" Then
            ' An offensive rebound can become a team rebound only near the basket, also 15 times
            ' in 100. Elsewhere the player always keeps it.
            If Game.BallPosition >= 12 And Game.BallPosition <> 14 Then
                RandomNum = Int(Rnd() * 100) + 1
                If RandomNum <= 15 Then
                    ReselectBlocker = True
                    TeamRebControl = "TeamReb3"
                End If
            End If
        End If

        'Rebound used up 2-3 seconds
        TimeChunk = CShort(GetTimeOffClock(2, 3))
        ' The clock runs before any branch, so individual and team rebounds alike cost the time.
        TakeTimeOff(TimeChunk)

        If ReselectBlocker = False Then

            'record the rebound in the player's game stats
            If Game.FoulOnPlay = False Or PlayCall.PlayResult = "FT Miss" And Game.FoulOnPlay = True Then
                ' The condition above reads as FoulOnPlay False, or a missed free throw with a
                ' foul, because And binds tighter than Or. Any other rebound during a foul is not
                ' credited. Stats are indexed by Team (0 home, 1 away), not by Game.Possession.
                If Team = "Home" And ReboundType = "Defensive" Then
                    CourtStats(0, Game.PlayerWithBall).DRebs = CourtStats(0, Game.PlayerWithBall).DRebs + 1
                ElseIf Team = "Home" And ReboundType = "Offensive" Then
                    CourtStats(0, Game.PlayerWithBall).ORebs = CourtStats(0, Game.PlayerWithBall).ORebs + 1
                ElseIf Team = "Away" And ReboundType = "Defensive" Then
                    CourtStats(1, Game.PlayerWithBall).DRebs = CourtStats(1, Game.PlayerWithBall).DRebs + 1
                ElseIf Team = "Away" And ReboundType = "Offensive" Then
                    CourtStats(1, Game.PlayerWithBall).ORebs = CourtStats(1, Game.PlayerWithBall).ORebs + 1
                End If
            End If

            ' On Block and Block2 plays the zones stay put unless the defense wins the ball. Every
            ' other play clears them.
            If CurrentPlay = "Block" Or CurrentPlay = "Block2" Then
                'on a block play, clear zones only for a defensive rebound
                If ReboundType = "Defensive" Then
                    ClearPlayZones()
                End If
            Else
                ClearPlayZones()
            End If

            ' Reset once the rebound is settled, so the next credit check starts from no foul.
            Game.FoulOnPlay = False

            'assign the rebounder, assign the ball to him
            If ReboundType = "Defensive" Then
                ' StartNewPeriod runs before the popup is built, so the popup reads
                ' Game.Possession and CourtStats as they stand after that call.
                StartNewPeriod()

                PlayCall.PlayFlag = "ContinuePossession"

                PBP_BallHandling("DefRebound")

                ' Only the plain Block play suppresses the popup; Block2 still shows it.
                If CurrentPlay <> "Block" Then
                    With frmGameScreen
                        ' The shown total is DRebs plus ORebs for the player at Game.Possession
                        ' and Game.PlayerWithBall.
                        .labPopUp1.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " (" & Teams(Game.Possession).TeamAbbrev & ") - " & CourtStats(Game.Possession, Game.PlayerWithBall).DRebs + CourtStats(Game.Possession, Game.PlayerWithBall).ORebs & " REB"
                        .imgPopupLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & Teams(Game.Possession).LogoPath)
                        .PopupTimer.Enabled = True
                    End With
                End If

                ' MoveName tells the MoveTimer handler which move to play, and enabling the timer
                ' hands control on.
                MoveName = "DefReb"
                frmGameScreen.MoveTimer.Enabled = True
            Else
                ' With DefenseSet 1, each defender is put in the zone of the attacker he guards
                ' (DefendedBy). The second defense array is then emptied so no defender is listed
                ' twice. The crash toward the basket below also runs only in this case.
                If PlayCall.DefenseSet = 1 Then
                    For Counter = 1 To 16
                        If Game.OffenseLocation(Counter) > 0 Then Game.DefenseLocation(Counter) = CourtPlayers(Game.Possession, Game.OffenseLocation(Counter)).DefendedBy
                    Next
                    For Counter = 1 To 16
                        Game.DefenseLocation2(Counter) = 0
                    Next

                    ' From the key or closer, players in zones 2 to 9 may crash toward the basket.
                    ' Each tries zone+4, then 15, then 14, and moves only if a 1-10 roll is at or
                    ' below his team's setting. A setting of 7 moves a player 7 times in 10; a
                    ' setting of 0 or a blank box never moves him, and 10 or more always does.
                    If Game.BallPosition >= 10 Then
                        ' Walking downward means each target zone, always higher than its source,
                        ' has already been visited, so nobody moves twice in one pass.
                        For Counter = 9 To 2 Step -1

                            'move the offensive player
                            If Game.OffenseLocation(Counter) > 0 Then
                                If Game.OffenseLocation(Counter + 4) = 0 Then
                                    RandomNum = Int(Rnd() * 10) + 1
                                    If RandomNum <= Val(txtOffReb(Game.Possession).Text) Then
                                        Game.OffenseLocation(Counter + 4) = Game.OffenseLocation(Counter)
                                        Game.OffenseLocation(Counter) = 0
                                    End If
                                ElseIf Game.OffenseLocation(15) = 0 Then
                                    RandomNum = Int(Rnd() * 10) + 1
                                    If RandomNum <= Val(txtOffReb(Game.Possession).Text) Then
                                        Game.OffenseLocation(15) = Game.OffenseLocation(Counter)
                                        Game.OffenseLocation(Counter) = 0
                                    End If
                                ElseIf Game.OffenseLocation(14) = 0 Then
                                    RandomNum = Int(Rnd() * 10) + 1
                                    If RandomNum <= Val(txtOffReb(Game.Possession).Text) Then
                                        Game.OffenseLocation(14) = Game.OffenseLocation(Counter)
                                        Game.OffenseLocation(Counter) = 0
                                    End If
                                End If
                            End If

                            'move the defender
                            If Game.DefenseLocation(Counter) > 0 Then
                                If Game.DefenseLocation(Counter + 4) = 0 Then
                                    RandomNum = Int(Rnd() * 10) + 1
                                    ' Defenders use the defending team's setting, indexed by
                                    ' Game.Defenders.
                                    If RandomNum <= Val(txtDefReb(Game.Defenders).Text) Then
                                        Game.DefenseLocation(Counter + 4) = Game.DefenseLocation(Counter)
                                        Game.DefenseLocation(Counter) = 0
                                    End If
                                ElseIf Game.DefenseLocation(15) = 0 Then
                                    RandomNum = Int(Rnd() * 10) + 1
                                    If RandomNum <= Val(txtDefReb(Game.Defenders).Text) Then
                                        Game.DefenseLocation(15) = Game.DefenseLocation(Counter)
                                        Game.DefenseLocation(Counter) = 0
                                    End If
                                ElseIf Game.DefenseLocation(14) = 0 Then
                                    RandomNum = Int(Rnd() * 10) + 1
                                    If RandomNum <= Val(txtDefReb(Game.Defenders).Text) Then
                                        Game.DefenseLocation(14) = Game.DefenseLocation(Counter)
                                        Game.DefenseLocation(Counter) = 0
                                    End If
                                End If
                            End If
                        Next Counter
                    End If
                End If

                ' A rebound in zone 12, 13, 15 or 16 usually leads to an immediate putback. Rolls
                ' of 10 to 100 (91 in 100) set a shot with CarryOutAction. Otherwise, and anywhere
                ' farther out, the possession simply continues.
                If Game.BallPosition = 12 Or Game.BallPosition = 13 Or Game.BallPosition >= 15 Then
                    'There's a shot when he rebounds
                    RandomNum = Int(100 * Rnd()) + 1
                    If RandomNum >= 10 Then
                        PlayCall.PlayerDecision = "Shot"
                        PlayCall.PlayFlag = "CarryOutAction"
                    Else
                        PlayCall.PlayFlag = "ContinuePossession"
                    End If
                Else
                    PlayCall.PlayFlag = "ContinuePossession"
                End If

                PlayCall.SecondChance = True 'an offensive rebound starts a second-chance possession
                ' An offensive rebound counts as a touch for the rebounder; the defensive branch
                ' adds none here.
                CourtStats(Game.Possession, Game.PlayerWithBall).Touches = CourtStats(Game.Possession, Game.PlayerWithBall).Touches + 1
                PBP_BallHandling("OffRebound")

                If CurrentPlay <> "Block" Then
                    With frmGameScreen
                        .labPopUp1.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " (" & Teams(Game.Possession).TeamAbbrev & ") - " & CourtStats(Game.Possession, Game.PlayerWithBall).DRebs + CourtStats(Game.Possession, Game.PlayerWithBall).ORebs & " REB"
                        .imgPopupLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & Teams(Game.Possession).LogoPath)
                        .PopupTimer.Enabled = True
                    End With
                End If

                ' The offense keeps the ball, so the HC move plays instead of DefReb.
                MoveName = "HC"
                frmGameScreen.MoveTimer.Enabled = True
            End If

        ElseIf TeamRebControl = "TeamReb3" Then
            'team rebound for the offense
            Game.FoulOnPlay = False
            ' Offensive team rebound: the ball is dead and out of bounds at zone 1. Zones and
            ' possession are left as they are, no player is credited, and substitutions are
            ' checked during the stoppage.
            Game.IsDeadball = True
            Game.BallPosition = 1
            ' The play-by-play code is the team-rebound label TeamReb3.
            PBP_BallHandling(TeamRebControl)
            Game.IsInbounds = False

            CheckForSubs()

            PlayCall.PlayFlag = "ContinuePossession"

            MoveName = "ShotOB"
            frmGameScreen.MoveTimer.Enabled = True

        Else
            'team rebound for the defense
            ClearPlayZones()
            ' Defensive team rebound (TeamReb1 or TeamReb2): the zones are cleared, the ball is
            ' dead at zone 0, and StartNewPeriod runs as on a player's defensive rebound. No
            ' player is credited even though one was selected.
            Game.FoulOnPlay = False
            Game.IsDeadball = True
            StartNewPeriod()
            Game.BallPosition = 0
            PBP_BallHandling(TeamRebControl)
            Game.IsInbounds = False

            CheckForSubs()

            PlayCall.PlayFlag = "ContinuePossession"

            MoveName = "ShotOB"
            frmGameScreen.MoveTimer.Enabled = True
        End If

    End Sub

End Class
