' Decides what the ball handler does on each offensive step (pass, shot, drive or dribble) and
' queues the matching play-by-play animation. GetPlayerDecision lets a called set play dictate the
' action. Otherwise it builds a percentage shot chance from the team's pass-style setting, pace,
' scoring ratings, team defense and score, then rolls against it. When that roll picks a shot,
' GetShotDesire rolls again against a location-based shooting preference and writes a finer
' outcome string into PlayCall.PlayerDecision, which GetPlayerDecision reads back, animates and
' reduces to plain "Pass" or "Shot". Both methods read and write the shared Game, PlayCall,
' CourtPlayers and Teams state, and every roll comes from Rnd.
Partial Public Class CGameEngine

    ''' <summary>
    ''' Indexed by the team in possession; its SelectedValue 1 to 5 picks which zone table sets the
    ''' starting ShotChance, and any other value leaves ShotChance at its default of 0 before the
    ''' multipliers are applied.
    ''' </summary>
    Dim PassingTeamBox() As ComboBox

    ''' <summary>
    ''' The pass variants (PassDef, PassHt, PassWt, PassDoubled) and shot variants (ShotDef, ShotHt,
    ''' ShotWt, ShotOpen) each trigger their own animation but are returned as plain "Pass" or
    ''' "Shot"; an action matched by none of the final branches is returned as it stands.
    ''' </summary>
    Public Function GetPlayerDecision() As String

        Dim Action As String
        Dim PercentageScorers(5) As Short
        Dim Chance As Short
        Dim HighestChance As Short
        Dim UseList(5) As Short
        Dim TempInt As Short
        Dim N As Short
        Dim K As Short
        Dim WillPass As Boolean
        Dim WillShoot As Boolean
        Dim UsageRand As Short
        Dim ShotChance As Short
        Dim AssistBy As Short

        Action = ""
        Chance = 0
        N = 0

        ' Int(100 * Rnd()) + 1 gives 1 to 100 inclusive; the same roll decides both whether a
        ' called play is dropped and, later, whether ShotChance is met.
        Chance = CShort(Int(100 * Rnd()) + 1)

        ' Past the first stage the coach's OffSkill decides whether the play continues; a matched
        ' play uses a threshold 5 lower, so with OffSkill 80 a matched play is dropped on rolls 76
        ' to 100 (25%) and an unmatched one on 81 to 100 (20%).
        If PlayCall.SpecificPlay = True And PlayCall.PlayStage > 1 Then
            If PlayCall.MatchedPlay Then
                If Chance > Coaches(Game.Possession).OffSkill - 5 Then
                    ' SpecificPlay is read again just below, so dropping the play here sends the
                    ' rest of this call down the free-play path with OffenseSet 0.
                    PlayCall.SpecificPlay = False
                    PlayCall.OffenseSet = 0
                End If
            Else
                If Chance > Coaches(Game.Possession).OffSkill Then
                    PlayCall.SpecificPlay = False
                    PlayCall.OffenseSet = 0
                End If
            End If

        End If

        ' Sets 11 to 13 script the action by stage and skip the shot-chance model entirely; only
        ' the end-of-clock overrides further down can still change it. Any other OffenseSet with
        ' SpecificPlay still True leaves Action empty here.
        If PlayCall.SpecificPlay = True Then
            If PlayCall.OffenseSet = 11 Then
                If PlayCall.PlayStage = 1 Then
                    Action = "Pass"
                Else
                    Action = "Shot"
                End If
            ElseIf PlayCall.OffenseSet = 12 Then
                If PlayCall.PlayStage = 1 Then
                    ' With Chance on 1 to 100, stage 1 of set 12 drives 35%, shoots 15% and passes
                    ' 50% of the time.
                    If Chance <= 35 Then
                        Action = "Drive"
                    ElseIf Chance <= 50 Then
                        Action = "Shot"
                    Else
                        Action = "Pass"
                    End If
                Else
                    Action = "Shot"
                End If
            ElseIf PlayCall.OffenseSet = 13 Then
                If PlayCall.PlayStage = 1 Then
                    Action = "Pass"
                Else
                    Action = "Shot"
                End If
            End If
        Else

            'Get those who will use play, not shoot
            WillPass = False
            TempInt = 0

            ' TempInt sums the five on-court Scoring ratings; the percentage step below needs this
            ' sum to be nonzero.
            For K = 1 To 5
                PercentageScorers(K) = CourtPlayers(Game.Possession, K).Rating_Scoring
                TempInt = TempInt + PercentageScorers(K)
            Next K

            'Set usage (%) percentage
            For K = 1 To 5
                ' Each player's share of the team's scoring rating, truncated to whole percent;
                ' ratings 80, 60, 40, 10, 10 (total 200) give 40, 30, 20, 5, 5. Element 0 is not
                ' used.
                UseList(K) = CShort(Int(PercentageScorers(K) / TempInt * 100))
            Next K

            ' WillPass only matters at the new-play check below, where True lets the handler skip
            ' the forced opening pass. With a share of 40, free play sets it on rolls 1 to 16 (40%
            ' of 40) and a called set on rolls 1 to 8 (20% of 40).
            If PlayCall.OffenseSet = 0 Then

                'Get the chance the player will pass
                UsageRand = CShort(Int(100 * Rnd()) + 1)
                If UsageRand <= UseList(Game.PlayerWithBall) * 0.4 Then
                    WillPass = True
                End If

            Else

                'Determine if man with ball passes
                'Return True to Pass
                UsageRand = CShort(Int(100 * Rnd()) + 1)
                ' This uses the ball handler's share, at 20% of that share.
                If UsageRand <= UseList(Game.PlayerWithBall) * 0.2 Then
                    WillPass = True
                End If
            End If

            ' A newly started play opens with a pass unless WillPass came up True or the period is
            ' down to its last five seconds.
            If PlayCall.NewPlayStarted = True And WillPass = False And (Game.Minutes > 0 Or (Game.Minutes = 0 And Game.Seconds > 5)) Then
                Action = "Pass"
            Else


                'Adjust for ball possession location
                If PassingTeamBox(Game.Possession).SelectedValue = 1 Then
                    If Game.BallPosition <= 5 Then
                        ShotChance = 65
                    ElseIf Game.BallPosition <= 11 Then
                        ShotChance = 95
                    Else
                        ShotChance = 105
                    End If

                ElseIf PassingTeamBox(Game.Possession).SelectedValue = 2 Then
                    If Game.BallPosition <= 5 Then
                        ShotChance = 85
                    ElseIf Game.BallPosition <= 11 Then
                        ShotChance = 97
                    Else
                        ShotChance = 100
                    End If

                ElseIf PassingTeamBox(Game.Possession).SelectedValue = 3 Then
                    ShotChance = 100

                ElseIf PassingTeamBox(Game.Possession).SelectedValue = 4 Then
                    If Game.BallPosition <= 5 Then
                        ShotChance = 105
                    ElseIf Game.BallPosition <= 11 Then
                        ShotChance = 100
                    Else
                        ShotChance = 97
                    End If

                ElseIf PassingTeamBox(Game.Possession).SelectedValue = 5 Then
                    If Game.BallPosition <= 5 Then
                        ShotChance = 110
                    ElseIf Game.BallPosition <= 11 Then
                        ShotChance = 100
                    Else
                        ShotChance = 90
                    End If
                End If

                'Offensive pace
                If PlayCall.OffensePace = 1 Then 'Very Slow
                    ShotChance = CShort(Int(ShotChance * 0.7))
                ElseIf PlayCall.OffensePace = 2 Then 'Slow
                    ShotChance = CShort(Int(ShotChance * 0.85))
                ElseIf PlayCall.OffensePace = 3 Then 'Average
                    ShotChance = CShort(Int(ShotChance * 0.95))
                ElseIf PlayCall.OffensePace = 4 Then 'Fast
                    ShotChance = CShort(Int(ShotChance * 1))
                ElseIf PlayCall.OffensePace = 5 Then 'Very Fast
                    ShotChance = CShort(Int(ShotChance * 1.1))
                End If

                'Offensive Set
                If PlayCall.OffenseSet > 0 And PlayCall.OffenseSet < 11 And PlayCall.PlayStage = 2 Then
                    ShotChance = CShort(Int(ShotChance * 0.8))
                End If

                'Reflect player's ability to shoot
                If CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Scoring >= 75 Then
                    ShotChance = CShort(Int(ShotChance * 1.25))
                ElseIf CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Scoring >= 65 Then
                    ShotChance = CShort(Int(ShotChance * 1.15))
                ElseIf CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Scoring >= 55 Then
                    ShotChance = CShort(Int(ShotChance * 1.1))
                ElseIf CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Scoring >= 45 Then
                    ShotChance = CShort(Int(ShotChance * 1.05))
                ElseIf CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Scoring >= 35 Then
                    ShotChance = CShort(Int(ShotChance * 1))
                ElseIf CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Scoring >= 25 Then
                    ShotChance = CShort(Int(ShotChance * 0.95))
                ElseIf CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Scoring >= 20 Then
                    ShotChance = CShort(Int(ShotChance * 0.9))
                ElseIf CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Scoring >= 15 Then
                    ShotChance = CShort(Int(ShotChance * 0.85))
                Else
                    ShotChance = CShort(Int(ShotChance * 0.8))
                End If

                'Make less likely to pass to worst shooter
                HighestChance = 0
                For K = 1 To 5
                    If CourtPlayers(Game.Possession, K).Rating_Scoring > HighestChance Then HighestChance = CourtPlayers(Game.Possession, K).Rating_Scoring
                Next K

                If CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Scoring = HighestChance Then
                    'only somewhat more likely to shoot
                    ShotChance = CShort(Int(ShotChance * 1.75))
                ElseIf CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Scoring < Int(HighestChance * 0.4) Then
                    'much less likely to shoot is bad shooters
                    ShotChance = CShort(Int(ShotChance * 0.35))
                ElseIf CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Scoring < Int(HighestChance * 0.7) Then
                    ShotChance = CShort(Int(ShotChance * 0.7))
                End If

                'Reflect Defensive rating. The more defensive team is better at defense
                'the less likely offense shoots
                If Teams(Game.Defenders).TeamDefense - Teams(Game.Possession).TeamOffense >= 20 Then
                    If Teams(Game.Defenders).TeamDefense >= 50 Then
                        ShotChance = CShort(Int(ShotChance * 0.7))
                    ElseIf Teams(Game.Defenders).TeamDefense >= 40 Then
                        ShotChance = CShort(Int(ShotChance * 0.8))
                    ElseIf Teams(Game.Defenders).TeamDefense >= 30 Then
                        ShotChance = CShort(Int(ShotChance * 0.9))
                    End If
                ElseIf Teams(Game.Defenders).TeamDefense - Teams(Game.Possession).TeamOffense >= 15 Then
                    If Teams(Game.Defenders).TeamDefense >= 50 Then
                        ShotChance = CShort(Int(ShotChance * 0.85))
                    ElseIf Teams(Game.Defenders).TeamDefense >= 40 Then
                        ShotChance = CShort(Int(ShotChance * 0.9))
                    ElseIf Teams(Game.Defenders).TeamDefense >= 30 Then
                        ShotChance = CShort(Int(ShotChance * 0.95))
                    End If
                End If

                'Score Differential
                If Game.Minutes = 0 Then
                    If Game.Possession = 0 Then
                        If Game.ScoreHome - Game.ScoreAway < -3 Then
                            ShotChance = 100 'Much more likely if losing big
                        ElseIf Game.ScoreHome - Game.ScoreAway > 3 Then
                            ShotChance = CShort(Int(ShotChance * 0.5)) 'less likely if ahead big
                        End If
                    Else
                        If Game.ScoreAway - Game.ScoreHome < -3 Then
                            ShotChance = 100 'Much more likely if losing big
                        ElseIf Game.ScoreAway - Game.ScoreHome > 3 Then
                            ShotChance = CShort(Int(ShotChance * 0.5)) 'less likely if ahead big
                        End If
                    End If
                End If

                ' Any ShotChance of 100 or more always picks a shot, as does ball position 16.
                If Chance <= ShotChance Or Game.BallPosition = 16 Then
                    Action = "Shot"
                Else
                    Action = "Pass"
                End If

                'Make him shoot if too close to basket, regardless
                If Game.BallPosition >= 14 And Game.DefenseLocation(Game.BallPosition) = 0 Then
                    Action = "Shot"
                End If

                'Make him shoot in last shot seconds, regardless
                If Game.Minutes = 0 And Game.Seconds <= 3 Or Game.ShotClock <= 3 Then
                    Action = "Shot"
                End If

                'Make him shoot if just passed off a drive - no need to pass it off again
                If PlayCall.PassedOffDrive = True Then
                    Action = "Shot"
                    PlayCall.PassedOffDrive = False
                End If

                'Reset Passed off a double
                If PlayCall.PassedOffDouble = True Then
                    ' PassedOffDouble is only cleared; it has no effect on the action.
                    PlayCall.PassedOffDouble = False
                End If

                'Reset Player Decision if shooting
                If Action = "Shot" Then

                    'Determine if he shoots
                    WillShoot = GetShotDesire()
                    ' The shot is re-rolled in GetShotDesire, and the action taken is the string
                    ' it leaves in PlayCall.PlayerDecision, which can turn this shot into a pass
                    ' variant, a drive or a plain pass.
                    Action = PlayCall.PlayerDecision

                End If

                'Make him shoot if just passed off to get a good shot
                If PlayCall.MadeRightPass = True Then
                    ' MadeRightPass overrides GetShotDesire's outcome and is cleared, so it forces
                    ' only one shot.
                    PlayCall.PlayerDecision = "Shot"
                    Action = PlayCall.PlayerDecision
                    PlayCall.MadeRightPass = False
                End If

            End If


        End If

        'Reset Special situations
        If Game.Minutes = 0 And Game.Seconds <= 3 Then
            ' Applies after both the set-play and free-play paths, so nothing earlier can avoid a
            ' shot in the last three seconds of a period.
            Action = "Shot"
        End If

        ' From the second half on, inside the last 10 seconds, a team trailing by 3 or more shoots
        ' from positions 1 to 5. As in the final-minute check, possession 0 is the home side.
        If Game.Half >= 2 And Game.Minutes = 0 And Game.Seconds <= 10 Then
            If Game.Possession = 0 Then
                If Game.ScoreAway - Game.ScoreHome >= 3 Then
                    If Game.BallPosition <= 5 Then
                        Action = "Shot"
                    End If
                End If
            Else
                If Game.ScoreHome - Game.ScoreAway >= 3 Then
                    If Game.BallPosition <= 5 Then
                        Action = "Shot"
                    End If
                End If
            End If
        End If

        'Reset New Play Started
        PlayCall.NewPlayStarted = False

        'Check if player just got the ball and potential assist var to see who passed it to him
        'This is important when trying to find active flex targets
        If Game.PotentialAssistBy > 0 Then
            ' A pass target is worked out only when a potential assist is recorded and no
            ' good-shot pass was flagged.
            If PlayCall.MadeRightPass = False Then
                'Determine the player's possible target
                DeterminePossiblePassTarget(2)
            Else
                'Reset Potential Assist Values
                AssistBy = 0
            End If
        End If

        'Alter decision if in a special play
        If PlayCall.OffenseSet > 13 And (Action = "Pass" Or Action = "PassDef" Or Action = "PassHt" Or Action = "PassWt" Or Action = "PassDoubled") Then
            ' Special plays start at set 14, and set 14 reads PlayIDs(1). The play's action for
            ' this stage turns any pass variant into plain "Pass" (0) or "Dribble" (1). This runs
            ' before the animation branch, so a replaced "PassDef" gets the normal pass animation.
            If PlayList.Item(Teams(Game.Possession).PlayIDs(PlayCall.OffenseSet - 13)).GetAction(PlayCall.PlayStage) = 0 Then
                Action = "Pass"
            ElseIf PlayList.Item(Teams(Game.Possession).PlayIDs(PlayCall.OffenseSet - 13)).GetAction(PlayCall.PlayStage) = 1 Then
                Action = "Dribble"
            End If
        End If

        Dim TargetNumber As Short

        ' Each pass variant picks a receiver with GetPassOption, stores it in PlayCall.PassTarget
        ' for the pass to use, plays its own animation and is then reported as plain "Pass".
        If Action = "Pass" Then

            'Determine Passing Target
            TargetNumber = GetPassOption()
            PlayCall.PassTarget = TargetNumber

            'Determine Animation
            PBP_BallHandling("PassNormal")

        ElseIf Action = "PassDef" Then
            TargetNumber = GetPassOption()
            PlayCall.PassTarget = TargetNumber
            PBP_BallHandling("PassDef")

            'If shooting is unlikely change play decision
            Action = "Pass"


        ElseIf Action = "PassHt" Then
            TargetNumber = GetPassOption()
            PlayCall.PassTarget = TargetNumber

            PBP_BallHandling("PassHt")

            'If shooting is unlikely change play decision
            Action = "Pass"


        ElseIf Action = "PassWt" Then
            TargetNumber = GetPassOption()
            PlayCall.PassTarget = TargetNumber

            PBP_BallHandling("PassWt")


            'If shooting is unlikely change play decision
            Action = "Pass"


        ElseIf Action = "PassDoubled" Then
            TargetNumber = GetPassOption()
            PlayCall.PassTarget = TargetNumber

            PBP_BallHandling("PassDoubled")


            'If shooting is unlikely change play decision
            Action = "Pass"


        ElseIf Action = "Shot" Then

            'Determine Animation
            PBP_BallHandling("ShotNormal")

        ElseIf Action = "ShotDef" Then
            ' Shot variants keep their own animation but are reported to the caller as plain
            ' "Shot".
            PBP_BallHandling("ShotDef")

            'If shooting is unlikely change play decision
            Action = "Shot"

        ElseIf Action = "ShotHt" Then
            PBP_BallHandling("ShotHt")

            'If shooting is unlikely change play decision
            Action = "Shot"

        ElseIf Action = "ShotWt" Then
            PBP_BallHandling("ShotWt")

            'If shooting is unlikely change play decision
            Action = "Shot"

        ElseIf Action = "ShotOpen" Then
            PBP_BallHandling("ShotOpen")

            'If shooting is unlikely change play decision
            Action = "Shot"

        ElseIf Action = "Drive" Then
            'Determine Animation
            PBP_BallHandling("DriveNormal")

        ElseIf Action = "Dribble" Then

            'Determine Animation
            PBP_BallHandling("Dribble")

        End If

        GetPlayerDecision = Action

    End Function

    ''' <summary>
    ''' Returns True to shoot and also leaves a detailed outcome in PlayCall.PlayerDecision. One
    ''' roll, Rando, is compared first with the adjusted preference BASE and then with BASE again
    ''' after each defender, height, weight and double-team adjustment. On the shooting side, the
    ''' first adjustment that drops BASE below Rando picks a pass variant. On the passing side, the
    ''' first that lifts BASE to Rando turns the decision back to a shot; if none does, a separate
    ''' roll chooses between drive and pass.
    ''' </summary>
    Public Function GetShotDesire() As Boolean

        Dim BASE As Short
        Dim Temp5 As Boolean
        Dim DoubledPenalty As Short
        Dim Rando As Short
        Dim DefBoost As Short
        Dim HeightBoost As Short = 0
        Dim WeightBoost As Short = 0

        Dim LastShot As Boolean = False

        DefBoost = 0
        Rando = 0
        ' Rando stays fixed through every comparison until the drive roll replaces it.
        Rando = CShort(Int(100 * Rnd()) + 1)


        Temp5 = True

        'Determine Shot Desire
        'Return true to shoot, else false to pass
        'Take base shooting percentage
        If Game.BallPosition < 6 Then
            BASE = CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_PrefPerim
        ElseIf (Game.BallPosition >= 6 And Game.BallPosition < 12) Or Game.BallPosition = 14 Then
            BASE = CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_PrefJumper
        Else
            BASE = CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_PrefPost
        End If


        ' In man-to-man, an unguarded spot sets DoubledPenalty to BASE, which later doubles the
        ' target. A second defender makes it negative; Int floors, so BASE 55 gives Int(-16.5) =
        ' -17. Otherwise, and in every zone set, it stays 0.
        If PlayCall.DefenseSet = 1 Then 'Man to Man
            If Game.DefenseLocation(Game.BallPosition) = 0 Then
                DoubledPenalty = BASE
            ElseIf Game.DefenseLocation2(Game.BallPosition) > 0 Then
                DoubledPenalty = CShort(Int(BASE * -0.3))
            End If
        ElseIf PlayCall.DefenseSet = 2 Then 'Zone Combination
            ' Zone sets scale BASE by 0.8 to 1.3 depending on the ball's spot; spots not listed
            ' for a set keep BASE unchanged.
            If Game.BallPosition >= 12 Then
                BASE = CShort(Int(BASE * 0.8))
            Else
                BASE = CShort(Int(BASE * 1.3))
            End If
        ElseIf PlayCall.DefenseSet = 3 Then 'Zone Combination
            If (Game.BallPosition = 10 Or Game.BallPosition = 11) Or Game.BallPosition <= 3 Then
                BASE = CShort(Int(BASE * 0.8))
            ElseIf Game.BallPosition <= 7 Then
                BASE = CShort(Int(BASE * 0.9))
            ElseIf Game.BallPosition = 8 Or Game.BallPosition = 9 Or Game.BallPosition = 12 Or Game.BallPosition = 13 Then
                BASE = CShort(Int(BASE * 1.3))
            End If
        ElseIf PlayCall.DefenseSet = 4 Then 'Zone Combination
            If Game.BallPosition >= 15 Then
                BASE = CShort(Int(BASE * 0.9))
            ElseIf Game.BallPosition <= 3 Or Game.BallPosition = 6 Or Game.BallPosition = 7 Then
                BASE = CShort(Int(BASE * 0.85))
            ElseIf Game.BallPosition = 4 Or Game.BallPosition = 5 Or Game.BallPosition = 8 Or Game.BallPosition = 9 Or Game.BallPosition = 10 Or Game.BallPosition = 11 Then
                BASE = CShort(Int(BASE * 1.3))
            End If
        ElseIf PlayCall.DefenseSet = 5 Then 'Zone Combination
            If Game.BallPosition >= 15 Then
                BASE = CShort(Int(BASE * 0.9))
            ElseIf Game.BallPosition = 2 Or Game.BallPosition = 3 Or Game.BallPosition = 6 Or Game.BallPosition = 7 Or Game.BallPosition = 10 Or Game.BallPosition = 11 Then
                BASE = CShort(Int(BASE * 0.85))
            ElseIf Game.BallPosition = 1 Or Game.BallPosition = 4 Or Game.BallPosition = 5 Or Game.BallPosition = 8 Or Game.BallPosition = 9 Then
                BASE = CShort(Int(BASE * 1.3))
            End If
        End If


        ' With ShootThrees on, positions 1 to 5 get BASE x3, or x10 once Minutes is 0 or less.
        ' Everywhere else it becomes x0.1, or 0 once Minutes is 1 or less.
        If Game.BallPosition < 6 Then
            'Shooting threes is more likely
            'and given a boost
            If Teams(Game.Possession).ShootThrees = 1 Then
                If Game.Minutes <= 0 Then
                    BASE = BASE * 10
                Else
                    BASE = BASE * 3
                End If
            End If
        Else
            If Teams(Game.Possession).ShootThrees = 1 Then
                If Game.Minutes <= 1 Then
                    BASE = 0
                Else
                    BASE = CShort(Int(BASE * 0.1))
                End If
            End If
        End If

        'Convert some 3's to a 2 for one
        If Game.Minutes = 0 And Game.Seconds >= 45 Then
            ' TwoForOne doubles the preference with 45 or more seconds left in the final minute.
            If Teams(Game.Possession).TwoForOne = 1 Then
                BASE = BASE * 2
            End If
        End If

        'Make team only shoot last second shot
        If Game.Minutes = 0 And Game.Seconds <= 35 And Game.ShotClock <= Game.Seconds Then
            ' LastShot scales BASE to 10% in the last 35 seconds when the shot clock runs out no
            ' later than the game clock, and to 15% otherwise. The second check reads Seconds
            ' without Minutes, so it is skipped whenever the seconds part of the clock is 5 or
            ' less.
            If Teams(Game.Possession).LastShot = 1 Then
                If Game.Seconds > 5 Then
                    BASE = CShort(Int(BASE * 0.1))
                    LastShot = True
                End If

            End If
        Else
            If Teams(Game.Possession).LastShot = 1 Then
                If Game.Seconds > 5 Then
                    BASE = CShort(Int(BASE * 0.15))
                    LastShot = True
                End If
            End If
        End If


        'Reflect defender's shot defense on shot percentage
        If Rando > BASE Then
            Temp5 = False
        End If

        'Make him shoot if last second of shot clock
        If Game.Minutes = 0 And Game.Seconds <= 3 Or Game.ShotClock <= 2 Then
            BASE = BASE + 100
            GetShotDesire = True
        Else
            GetShotDesire = Temp5
        End If

        'Reflect Defensive Players' competency on shot percentage
        If CourtPlayers(Game.Defenders, CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy).Rating_Defender <= 45 Then
            DefBoost = 10
        ElseIf CourtPlayers(Game.Defenders, CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy).Rating_Defender <= 60 Then
            DefBoost = 5
        ElseIf CourtPlayers(Game.Defenders, CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy).Rating_Defender <= 70 Then
            DefBoost = 0
        ElseIf CourtPlayers(Game.Defenders, CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy).Rating_Defender <= 85 Then
            DefBoost = -5
        ElseIf CourtPlayers(Game.Defenders, CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy).Rating_Defender <= 100 Then
            DefBoost = -10
        End If

        'Bigger/Stronger players are more likely to shoot from the post
        If Game.BallPosition >= 12 Then
            'Height
            If CourtPlayers(Game.Possession, Game.PlayerWithBall).Height - CourtPlayers(Game.Defenders, CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy).Height >= 4 Then
                HeightBoost = 3
            ElseIf CourtPlayers(Game.Possession, Game.PlayerWithBall).Height - CourtPlayers(Game.Defenders, CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy).Height <= -4 Then
                HeightBoost = -3
            End If

            'Weight
            If CourtPlayers(Game.Possession, Game.PlayerWithBall).Weight - CourtPlayers(Game.Defenders, CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy).Weight >= 30 Then
                WeightBoost = 3
            ElseIf CourtPlayers(Game.Possession, Game.PlayerWithBall).Weight - CourtPlayers(Game.Defenders, CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy).Weight <= -30 Then
                WeightBoost = -3
            End If
        End If


        ' Example: BASE 50, Rando 48, defender rated 90 (DefBoost -10) gives Int(50 x 0.9) = 45,
        ' which is below 48, so the decision becomes "PassDef".
        If Temp5 = True Then

            PlayCall.PlayerDecision = "Shot"

            'Reflect open statues on % chance
            BASE = CShort(Int(BASE * ((100 + DefBoost) / 100)))
            If Rando > BASE Then
                Temp5 = False
                PlayCall.PlayerDecision = "PassDef"
            End If

            If Temp5 = True Then
                BASE = CShort(Int(BASE * ((100 + HeightBoost) / 100)))
                If Rando > BASE Then
                    Temp5 = False
                    PlayCall.PlayerDecision = "PassHt"
                End If
            End If

            If Temp5 = True Then
                BASE = CShort(Int(BASE * ((100 + WeightBoost) / 100)))
                If Rando > BASE Then
                    Temp5 = False
                    PlayCall.PlayerDecision = "PassWt"
                End If
            End If

            'Reflect Play Doubling
            If Temp5 = True Then
                ' Only a negative DoubledPenalty can lower BASE here, so "PassDoubled" arises only
                ' when a second defender is at the spot in man-to-man.
                BASE = BASE + DoubledPenalty
                If Rando > BASE Then
                    Temp5 = False
                    PlayCall.PlayerDecision = "PassDoubled"
                End If
            End If

            'if shooting is too unlikely change play decision
            GetShotDesire = Temp5

        Else

            ' The mirror of the shooting branch. Example: BASE 40, Rando 43, defender rated 40
            ' (DefBoost +10) gives Int(40 x 1.1) = 44, which reaches 43, so the decision is turned
            ' back to a shot.
            BASE = CShort(Int(BASE * ((100 + DefBoost) / 100)))
            If Rando <= BASE Then
                Temp5 = True

                PlayCall.PlayerDecision = "ShotDef"


            End If


            If Temp5 = False Then

                BASE = CShort(Int(BASE * ((100 + HeightBoost) / 100)))
                If Rando <= BASE Then
                    Temp5 = True

                    PlayCall.PlayerDecision = "ShotHt"


                End If
            End If

            If Temp5 = False Then

                BASE = CShort(Int(BASE * ((100 + WeightBoost) / 100)))
                If Rando <= BASE Then
                    Temp5 = True

                    PlayCall.PlayerDecision = "ShotWt"


                End If
            End If

            'Reflect Play Doubling
            If Temp5 = False Then

                ' An unguarded man-to-man spot doubles BASE here, so it is the likeliest step to
                ' turn a missed roll into a shot.
                BASE = BASE + DoubledPenalty
                If Rando <= BASE Then
                    Temp5 = True
                    PlayCall.PlayerDecision = "ShotOpen"

                End If
            End If


            If Temp5 = True Then
                GetShotDesire = Temp5
                ' Whichever shot variant was set above is replaced by plain "Shot".
                PlayCall.PlayerDecision = "Shot"

            Else

                'Determine Possibility of driving
                Rando = CShort(Int((100 - BASE) * Rnd()) + 1)
                Temp5 = True

                'Get chance to drive
                If Game.BallPosition < 12 Or Game.BallPosition = 14 Then
                    ' The division gives a Double and CShort rounds half to even, so PrefDrive 50
                    ' with PrefDunk 45 gives 72.5, which becomes 72.
                    BASE = CShort(CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_PrefDrive + (CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_PrefDunk / 2))
                Else
                    BASE = CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_PrefDunk
                End If


                'Shooting 3pters is less likely
                If Teams(Game.Possession).ShootThrees = 1 Then
                    ' ShootThrees cuts the drive preference to 10% at every position.
                    BASE = CShort(Int(BASE * 0.1))
                End If

                'Make him drive 3's vs 2's
                If Game.Minutes = 0 And Game.Seconds >= 45 Then
                    If Teams(Game.Possession).TwoForOne = 1 Then
                        BASE = BASE * 2
                    End If
                End If

                'Make him drive 2's vs 3's if shotclock is low
                If Game.Minutes = 0 And Game.Seconds <= 35 And Game.ShotClock <= Game.Seconds Then
                    If Teams(Game.Possession).LastShot = 1 Then
                        If Game.Seconds > 5 Then
                            'minimize
                            BASE = CShort(Int(BASE * 0.1))
                            LastShot = True
                        End If
                    End If
                End If

                'Reflect defender's drive defense on drive percentage
                BASE = CShort(Int(BASE * ((100 + DefBoost) / 100)))
                If Rando > BASE Then
                    Temp5 = False
                    PlayCall.PlayerDecision = "Pass"

                Else 'IF DRIVING THEN FORCE TO DRIVE

                    PlayCall.PlayerDecision = "Drive"
                End If

                ' A second defender at the spot forces "Pass" even when the drive roll succeeded.
                If Game.DefenseLocation2(Game.BallPosition) > 0 Then
                    PlayCall.PlayerDecision = "Pass"
                    Temp5 = False
                End If

                GetShotDesire = Temp5

            End If
        End If


    End Function

End Class
