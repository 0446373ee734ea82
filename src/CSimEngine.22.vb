' Draws the random coaching and player choices for a simulated basketball possession: who wins the
' jump ball, how much clock runs off, the defensive set and pressure, the offensive pace and set,
' and what the ball handler does on each touch. Almost every choice rolls 1 to 100 with Rnd
' against a cumulative percentage table built from team, coach or player ratings, then applies
' score-and-clock overrides. Side 0 is scored against ScoreHome and side 1 against ScoreAway
' throughout. CurrentPlay carries state between calls. GetOffenseSet reads CurrentPlay.DefenseSet,
' so the defense set must be stored there first. GetOffenseSet then sets PlayStage, SpecificPlay
' and MatchedPlay, which GetPlayerDecision reads together with OffenseSet and OffensePace.
Partial Public Class CSimEngine


    ''' <summary>
    ''' These read-only properties pass GameStatus fields straight through, so callers can query the
    ''' clock and game phase without reaching into GameStatus.
    ''' </summary>
    Public ReadOnly Property IsEndOfGame As Boolean
        Get
            Return GameStatus.IsEndOfGame
        End Get
    End Property
    Public ReadOnly Property IsStartOfGame As Boolean
        Get
            Return GameStatus.IsStartOfGame
        End Get
    End Property
    Public ReadOnly Property IsDeadball As Boolean
        Get
            Return GameStatus.IsDeadball
        End Get
    End Property
    Public ReadOnly Property Minutes As Short
        Get
            Return GameStatus.Minutes
        End Get
    End Property
    Public ReadOnly Property Half As Short
        Get
            Return GameStatus.Half
        End Get
    End Property

    ''' <summary>
    ''' Compares the heights in slot 5 of each side's OnCourt row. A gap over 6 always gives the
    ''' ball to the taller side. A gap of 4 to 6 gives it to the taller side two times in three.
    ''' Otherwise low and high set the range of the roll.
    ''' </summary>
    Function GetJumpBall(ByVal low As Short, ByVal high As Short) As Short
        Dim WhoGetsBall As Short

        ' Subtracting in both directions lets each branch test a one-sided gap without using Abs.
        ' Example: heights 84 and 77 differ by 7, so side 0 wins outright.
        If OnCourt(0, 5).Height - OnCourt(1, 5).Height > 6 Then
            WhoGetsBall = 0
        ElseIf OnCourt(1, 5).Height - OnCourt(0, 5).Height > 6 Then
            WhoGetsBall = 1
        ElseIf OnCourt(0, 5).Height - OnCourt(1, 5).Height > 3 And OnCourt(0, 5).Height - OnCourt(1, 5).Height <= 6 Then
            WhoGetsBall = Int(3 * Rnd())
            If WhoGetsBall = 2 Then
                WhoGetsBall = 1
            Else
                WhoGetsBall = 0
            End If
        ElseIf OnCourt(1, 5).Height - OnCourt(0, 5).Height > 3 And OnCourt(1, 5).Height - OnCourt(0, 5).Height <= 6 Then
            WhoGetsBall = Int(3 * Rnd())
            If WhoGetsBall = 2 Then
                WhoGetsBall = 0
            Else
                WhoGetsBall = 1
            End If
        Else
            ' The roll counts high - low + 1 outcomes starting at 0 and does not add low. With low
            ' 0 and high 1 it returns 0 or 1 evenly.
            WhoGetsBall = Int((high - low + 1) * Rnd())
        End If

        Return WhoGetsBall

    End Function

    ''' <summary>
    ''' Returns a whole number drawn evenly from low to high inclusive. Example: low 5 and high 10
    ''' gives Int(6 * Rnd()) + 5, which is one of 5 to 10. There is no As clause, so the result
    ''' comes back as Object and callers convert it.
    ''' </summary>
    Function GetTimeOffClock(ByRef low As Short, ByRef high As Short)

        Dim Amount As Object
        Amount = Int((high - low + 1) * Rnd()) + low

        Return Amount

    End Function

    ''' <summary>
    ''' Picks the defending team's set, returning 6 to 10 when a press is chosen and 1 to 5
    ''' otherwise. The chosen value is stored in LastDefense so the next call can repeat it.
    ''' running_total doubles as scratch storage for the rolls.
    ''' </summary>
    Public Function GetDefenseSet() As Short

        Dim hold1 As Short
        Dim StillTesting As Boolean
        Dim DecisionGen As Short
        Dim IsPressDefense As Short
        Dim i As Short
        Dim PressStretch As Boolean = False
        Dim IsHalfDefense As Boolean = False

        Dim running_total(5) As Short

        StillTesting = False

        ' A press is only considered when the ball is at position 0 and not being inbounded.
        ' PressOpt 0 or 1 never presses.
        If GameStatus.BallPosition = 0 And GameStatus.IsInbounds = False Then

            ' running_total(0) holds the press roll. Select Case tests from the top, so PressOpt
            ' 10 presses always, 8 or 9 on a roll of 75 or less, 6 or 7 on 50 or less, and 4 or 5
            ' on 25 or less. Values above 10 fall into the >= 8 case.
            If GameTeams(GameStatus.Defenders).PressOpt > 1 Then
                running_total(0) = Int(100 * Rnd()) + 1
                Select Case GameTeams(GameStatus.Defenders).PressOpt
                    Case Is = 10
                        PressStretch = True
                    Case Is >= 8
                        If running_total(0) <= 75 Then PressStretch = True
                    Case Is >= 6
                        If running_total(0) <= 50 Then PressStretch = True
                    Case Is >= 4
                        If running_total(0) <= 25 Then PressStretch = True
                    Case Is >= 2
                        ' PressOpt 2 or 3 ignores the roll and presses only in half 2 or later.
                        ' With more than 1 and at most 3 minutes left, the defenders must trail by
                        ' more than 3. With 1 minute or less, they need only trail.
                        If GameStatus.Half >= 2 And GameStatus.Minutes <= 3 And GameStatus.Minutes > 1 Then
                            If GameStatus.Defenders = 0 Then
                                If GameStatus.ScoreHome + 3 < GameStatus.ScoreAway Then
                                    PressStretch = True
                                End If
                            Else
                                If GameStatus.ScoreAway + 3 < GameStatus.ScoreHome Then
                                    PressStretch = True
                                End If
                            End If
                        ElseIf GameStatus.Half >= 2 And GameStatus.Minutes <= 1 Then
                            If GameStatus.Defenders = 0 Then
                                If GameStatus.ScoreHome < GameStatus.ScoreAway Then
                                    PressStretch = True
                                End If
                            Else
                                If GameStatus.ScoreAway < GameStatus.ScoreHome Then
                                    PressStretch = True
                                End If
                            End If
                        End If
                End Select
                ' IsHalfDefense routes to the 6 to 10 table below. StillTesting routes to the 1 to
                ' 5 table. Exactly one of them ends up True.
                If PressStretch = True Then
                    IsHalfDefense = True
                Else
                    StillTesting = True
                End If
            Else
                StillTesting = True
            End If

        Else
            StillTesting = True
        End If

        ' running_total(5) is borrowed for the repeat roll before the loop overwrites it. A
        ' previous set from 1 to 5 is kept on rolls 21 to 100, which is 80 percent. A LastDefense
        ' of 0 or above 5 always forces a fresh pick.
        If StillTesting = True Then

            'determine if player wants full court press
            running_total(5) = Int(100 * Rnd()) + 1
            If running_total(5) <= 20 Or GameTeams(GameStatus.Defenders).LastDefense = 0 Or GameTeams(GameStatus.Defenders).LastDefense > 5 Then
                'no press, chance to repeat defense
                hold1 = Int(100 * Rnd()) + 1
                DecisionGen = 0
                For i = 1 To 5
                    ' Builds cumulative weights from DefensiveSets(1..5). Example: weights 40, 30,
                    ' 20, 10, 0 give totals 40, 70, 90, 100, 100, so a roll of 75 selects set 3.
                    running_total(i) = GameTeams(GameStatus.Defenders).DefensiveSets(i) + DecisionGen
                    DecisionGen = DecisionGen + GameTeams(GameStatus.Defenders).DefensiveSets(i)
                Next i
                If hold1 <= running_total(1) Then
                    GetDefenseSet = 1
                ElseIf hold1 <= running_total(2) Then
                    GetDefenseSet = 2
                ElseIf hold1 <= running_total(3) Then
                    GetDefenseSet = 3
                ElseIf hold1 <= running_total(4) Then
                    GetDefenseSet = 4
                ElseIf hold1 <= running_total(5) Then
                    GetDefenseSet = 5
                Else
                    ' If the weights sum to less than the roll, for example a total of 90 against
                    ' a roll of 95, the pick falls back to set 1.
                    GetDefenseSet = 1
                End If
            Else
                'repeat a press
                GetDefenseSet = GameTeams(GameStatus.Defenders).LastDefense
            End If
        ElseIf IsHalfDefense Then
            'get 1-5 defense following previous selection
            hold1 = Int(100 * Rnd()) + 1
            DecisionGen = 0
            For i = 1 To 5
                ' This uses the same cumulative pick over DefensiveSets(6..10), mapped to results
                ' 6 to 10. The fallback is 6.
                running_total(i) = GameTeams(GameStatus.Defenders).DefensiveSets(i + 5) + DecisionGen
                DecisionGen = DecisionGen + GameTeams(GameStatus.Defenders).DefensiveSets(i + 5)
            Next i
            If hold1 <= running_total(1) Then
                GetDefenseSet = 6
            ElseIf hold1 <= running_total(2) Then
                GetDefenseSet = 7
            ElseIf hold1 <= running_total(3) Then
                GetDefenseSet = 8
            ElseIf hold1 <= running_total(4) Then
                GetDefenseSet = 9
            ElseIf hold1 <= running_total(5) Then
                GetDefenseSet = 10
            Else
                GetDefenseSet = 6
            End If

        End If

        'if HFD, can't be man to man
        If GetDefenseSet <= 5 Then
            ' A 1 to 5 result becomes 6 when the defenders have IntFoul set to 1, the ball is at
            ' position 0 and not inbounds, and that side's control flag (HomeControl for side 0,
            ' VisitorControl for side 1) is 0.
            If GameTeams(GameStatus.Defenders).IntFoul = 1 And GameStatus.BallPosition = 0 And GameStatus.IsInbounds = False Then
                If GameStatus.Defenders = 0 And HomeControl = 0 Then
                    GetDefenseSet = 6
                ElseIf GameStatus.Defenders = 1 And VisitorControl = 0 Then
                    GetDefenseSet = 6
                End If
            End If
        End If

        ' This is written after the IntFoul override, so the repeat logic on the next call sees
        ' the set that was actually used.
        GameTeams(GameStatus.Defenders).LastDefense = GetDefenseSet

        Return GetDefenseSet

    End Function

    ''' <summary>
    ''' Maps the defending coach's DefIntensity to a three-way split that sums to 100, then rolls 1
    ''' to 100. The result is 2 when the roll is at or below high, 3 when it is at or below high +
    ''' med, and 4 otherwise.
    ''' </summary>
    Function GetDefensePressure() As Short

        Dim hold1 As Short
        Dim StillTesting As Boolean
        Dim DecisionGen As Short
        Dim press As Short
        Dim high, med, low As Short

        StillTesting = True

        If StillTesting = True Then

            ' Example: intensity 5 gives 25/55/20, so rolls 1 to 25 return 2, rolls 26 to 80
            ' return 3, and rolls 81 to 100 return 4.
            If GameCoaches(GameStatus.Defenders).DefIntensity <= 1 Then
                high = 80
                med = 20
                low = 0
            ElseIf GameCoaches(GameStatus.Defenders).DefIntensity = 2 Then
                high = 60
                med = 30
                low = 10
            ElseIf GameCoaches(GameStatus.Defenders).DefIntensity = 3 Then
                high = 40
                med = 40
                low = 20
            ElseIf GameCoaches(GameStatus.Defenders).DefIntensity = 4 Then
                high = 30
                med = 50
                low = 20
            ElseIf GameCoaches(GameStatus.Defenders).DefIntensity = 5 Then
                high = 25
                med = 55
                low = 20
            ElseIf GameCoaches(GameStatus.Defenders).DefIntensity = 6 Then
                high = 20
                med = 55
                low = 25
            ElseIf GameCoaches(GameStatus.Defenders).DefIntensity = 7 Then
                high = 20
                med = 40
                low = 40
            ElseIf GameCoaches(GameStatus.Defenders).DefIntensity = 8 Then
                high = 20
                med = 50
                low = 30
            ElseIf GameCoaches(GameStatus.Defenders).DefIntensity = 9 Then
                high = 10
                med = 30
                low = 60
            ElseIf GameCoaches(GameStatus.Defenders).DefIntensity <= 10 Then
                high = 0
                med = 20
                low = 80
            End If

            ' The range is 1 to 100 inclusive, which matches tables that sum to 100.
            hold1 = Int(100 * Rnd()) + 1

            ' The hold1 > high half of the next test is already implied by reaching it.
            If hold1 <= high Then
                press = 2
            ElseIf hold1 > high And hold1 <= high + med Then
                press = 3
            Else
                press = 4
            End If
        End If

        Return press

    End Function

    ''' <summary>
    ''' Chooses the possessing team's pace from 1 to 5 using a five-way table keyed on OffPace,
    ''' where each row sums to 100. A trailing team is forced to 5 late in the game.
    ''' </summary>
    Function GetOffensePace() As Short

        Dim hold1 As Short
        Dim StillTesting As Boolean
        Dim DecisionGen As Short

        Dim low1, med1, med2, low2, hi1 As Short
        Dim low1RT, med1RT, med2RT, low2RT, hi1RT As Short

        StillTesting = True

        If StillTesting = True Then

            ' Values at or below 1 use the first row and values of 10 or more use the last. Higher
            ' OffPace moves weight from pace 1 toward pace 5.
            If GameTeams(GameStatus.Possession).OffPace <= 1 Then
                low1 = 60 : med1 = 35 : med2 = 5 : low2 = 0 : hi1 = 0
            ElseIf GameTeams(GameStatus.Possession).OffPace = 2 Then
                low1 = 50 : med1 = 35 : med2 = 10 : low2 = 5 : hi1 = 0
            ElseIf GameTeams(GameStatus.Possession).OffPace = 3 Then
                low1 = 40 : med1 = 35 : med2 = 15 : low2 = 5 : hi1 = 5
            ElseIf GameTeams(GameStatus.Possession).OffPace = 4 Then
                low1 = 35 : med1 = 30 : med2 = 20 : low2 = 10 : hi1 = 5
            ElseIf GameTeams(GameStatus.Possession).OffPace = 5 Then
                low1 = 25 : med1 = 30 : med2 = 20 : low2 = 10 : hi1 = 15
            ElseIf GameTeams(GameStatus.Possession).OffPace = 6 Then
                low1 = 20 : med1 = 25 : med2 = 20 : low2 = 15 : hi1 = 20
            ElseIf GameTeams(GameStatus.Possession).OffPace = 7 Then
                low1 = 15 : med1 = 20 : med2 = 15 : low2 = 20 : hi1 = 30
            ElseIf GameTeams(GameStatus.Possession).OffPace = 8 Then
                low1 = 10 : med1 = 15 : med2 = 15 : low2 = 15 : hi1 = 45
            ElseIf GameTeams(GameStatus.Possession).OffPace = 9 Then
                low1 = 5 : med1 = 10 : med2 = 15 : low2 = 20 : hi1 = 50
            ElseIf GameTeams(GameStatus.Possession).OffPace >= 10 Then
                low1 = 5 : med1 = 5 : med2 = 10 : low2 = 20 : hi1 = 60
            End If

            ' Example: OffPace 5 gives cumulative limits 25, 55, 75 and 85. A roll of 80 lands in
            ' the fourth band and returns 4. Rolls 86 to 100 return 5.
            hold1 = Int(100 * Rnd()) + 1

            If hold1 <= low1 Then
                GetOffensePace = 1
            ElseIf hold1 > low1 And hold1 <= low1 + med1 Then
                GetOffensePace = 2
            ElseIf hold1 > low1 + med1 And hold1 <= low1 + med1 + med2 Then
                GetOffensePace = 3
            ElseIf hold1 > low1 + med1 + med2 And hold1 <= low1 + med1 + med2 + low2 Then
                GetOffensePace = 4
            Else
                GetOffensePace = 5
            End If

            ' In half 2 or later with under 3 minutes left, a deficit above Minutes * 2 + 8 forces
            ' pace 5. With 2 minutes left, trailing by 13 triggers it (13 > 12), while trailing by
            ' 12 does not.
            If GameStatus.Half >= 2 And GameStatus.Minutes < 3 Then
                If GameStatus.Possession = 0 Then
                    If GameStatus.ScoreAway - GameStatus.ScoreHome > GameStatus.Minutes * 2 + 8 Then
                        GetOffensePace = 5
                    End If
                Else
                    If GameStatus.ScoreHome - GameStatus.ScoreAway > GameStatus.Minutes * 2 + 8 Then
                        GetOffensePace = 5
                    End If
                End If
            End If

        End If

        Return GetOffensePace

    End Function

    ''' <summary>
    ''' Chooses the offensive set. 0 is transition. 1 to 7 are weighted picks against defense 1. 8
    ''' to 10 answer defenses 3, 2 and 4 or above. A called play becomes PlayCalled + 10. It also
    ''' resets per-play state in CurrentPlay.
    ''' </summary>
    Function GetOffenseSet() As Short

        Dim hold1 As Short
        Dim StillTesting As Boolean
        Dim DecisionGen As Short

        Dim low1 As Short

        StillTesting = False

        ' Against defense 1 a team with ShootThrees = 1 always goes to transition. Otherwise a
        ' roll at or below TransOff picks set 0. Example: TransOff 30 gives transition on 30
        ' percent of rolls.
        If CurrentPlay.DefenseSet = 1 Then
            hold1 = Int(100 * Rnd()) + 1
            If hold1 <= GameTeams(GameStatus.Possession).TransOff Or GameTeams(GameStatus.Possession).ShootThrees = 1 Then
                GetOffenseSet = 0
            Else
                StillTesting = True
            End If
        Else
            hold1 = Int(100 * Rnd()) + 1
            If hold1 <= GameTeams(GameStatus.Possession).TransOff Then
                GetOffenseSet = 0
            Else
                StillTesting = True
            End If
        End If

        If StillTesting = True Then

            ' The first loop totals OffensiveSets(1..7) so the roll can run from 1 to that total,
            ' even when the weights do not sum to 100.
            If CurrentPlay.DefenseSet = 1 Then
                DecisionGen = 0
                For low1 = 1 To 7
                    DecisionGen = DecisionGen + GameTeams(GameStatus.Possession).OffensiveSets(low1)
                Next low1
                ' Example: weights 10, 20, 30, 0, 0, 0, 40 total 100. A roll of 55 passes the
                ' running totals 10 and 30 and stops at 60, giving set 3. With a total of 0 the
                ' roll is 1, no total reaches it, and the function value stays 0.
                hold1 = Int(DecisionGen * Rnd()) + 1
                DecisionGen = 0
                For low1 = 1 To 7
                    DecisionGen = DecisionGen + GameTeams(GameStatus.Possession).OffensiveSets(low1)
                    If hold1 <= DecisionGen Then
                        GetOffenseSet = low1
                        ' Setting the loop variable to 7 makes Next end the loop, so the first
                        ' matching set wins.
                        low1 = 7
                    End If
                Next low1

            ElseIf CurrentPlay.DefenseSet = 2 Then
                ' Against defense 2, 3 or 4 and above, the set is fixed rather than rolled.
                GetOffenseSet = 9
            ElseIf CurrentPlay.DefenseSet = 3 Then
                GetOffenseSet = 8
            Else
                GetOffenseSet = 10
            End If

        End If

        'override the above if player is calling plays
        If GameStatus.Possession = 0 And HomeControl = 0 Then
            ' When the offense's control flag is 0, the response to defenses 2 to 5 is forced
            ' again. This replaces even a transition result of 0 that was chosen above.
            If CurrentPlay.DefenseSet = 2 Then
                GetOffenseSet = 9
            ElseIf CurrentPlay.DefenseSet = 3 Then
                GetOffenseSet = 8
            ElseIf CurrentPlay.DefenseSet = 4 Or CurrentPlay.DefenseSet = 5 Then
                GetOffenseSet = 10
            End If
        ElseIf GameStatus.Possession = 1 And VisitorControl = 0 Then
            If CurrentPlay.DefenseSet = 2 Then
                GetOffenseSet = 9
            ElseIf CurrentPlay.DefenseSet = 3 Then
                GetOffenseSet = 8
            ElseIf CurrentPlay.DefenseSet = 4 Or CurrentPlay.DefenseSet = 5 Then
                GetOffenseSet = 10
            End If
        End If

        'first player always initiates fast break
        If GameStatus.PlayerWithBall > 1 And GameStatus.IsInbounds = True And GetOffenseSet <= 7 Then
            ' After an inbound, when PlayerWithBall is above 1, any set from 0 to 7 becomes
            ' transition 0. Sets 8 and above are kept.
            GetOffenseSet = 0
        End If

        'if either team called a play
        If GameTeams(GameStatus.Possession).PlayCalled > 0 Then
            ' SpecificPlay tells GetPlayerDecision to follow the scripted actions for sets 11 to
            ' 13 instead of rolling shot odds.
            CurrentPlay.SpecificPlay = True
        Else
            CurrentPlay.SpecificPlay = False
        End If
        'if both teams call the same play
        If GameTeams(GameStatus.Possession).PlayCalled = GameTeams(GameStatus.Defenders).PlayCalled And GameTeams(GameStatus.Possession).PlayerCalled(2) = GameTeams(GameStatus.Defenders).PlayerCalled(2) Then
            ' MatchedPlay compares the called play and PlayerCalled(2) of both sides. If neither
            ' side called anything, both values are equal and this is True. GetPlayerDecision then
            ' lowers the chance of sticking with the play.
            CurrentPlay.MatchedPlay = True
        Else
            CurrentPlay.MatchedPlay = False
        End If

        ' Example: PlayCalled 3 gives set 13, and PlayCalled 4 gives set 14. Sets above 13 are
        ' looked up in the team's PlayIDs by GetPlayerDecision.
        If GameTeams(GameStatus.Possession).PlayCalled > 0 Then
            GetOffenseSet = GameTeams(GameStatus.Possession).PlayCalled + 10
        End If
        ' Both calls are cleared only after the MatchedPlay comparison has read them, so each call
        ' applies to one possession.
        GameTeams(GameStatus.Possession).PlayCalled = 0
        GameTeams(GameStatus.Defenders).PlayCalled = 0

        ' Stage 1 marks the first action of the play. GetPlayerDecision treats stage 1 and stages
        ' above 1 differently.
        CurrentPlay.PlayStage = 1

        ' Only the generic sets 1 to 10 get a random version from 1 to 4. Transition and called
        ' plays get 0.
        If GetOffenseSet > 0 And GetOffenseSet <= 10 Then
            CurrentPlay.PlayVersion = Int(4 * Rnd()) + 1
        Else
            CurrentPlay.PlayVersion = 0
        End If

        Return GetOffenseSet

    End Function

    ''' <summary>
    ''' Decides the ball handler's action and returns "Pass", "Shot", "Drive" or "Dribble". Variant
    ''' strings are logged with their own phrase and then collapsed to "Pass" or "Shot". Pass
    ''' variants also store a target in CurrentPlay.PassTarget. A single roll, hold1, is reused for
    ''' the play-abandon check, scripted drives and the shot test.
    ''' </summary>
    Function GetPlayerDecision() As String

        Dim hold1 As Short
        Dim StillTesting As Boolean
        Dim DecisionGen As Short

        Dim shoot(5) As Short
        Dim conv(5) As Short
        Dim driv(5) As Short
        Dim pass(5) As Short
        Dim RunningTotal As Short
        Dim ShotTreshold As Short
        Dim OldShotTreshold As Short
        Dim TempAction As String

        TempAction = ""
        DecisionGen = 0

        'if player doesn't have ball, is already driven or isn't trailing because of turnover, new pass desire

        hold1 = Int(100 * Rnd()) + 1

        'add check to force player type
        If CurrentPlay.SpecificPlay = True And CurrentPlay.PlayStage > 1 Then
            ' Past stage 1 a called play is dropped when the roll exceeds the coach's OffSkill, or
            ' OffSkill - 5 when MatchedPlay is set. Example: OffSkill 70 keeps the play on rolls
            ' up to 70, or up to 65 when matched. Dropping it also zeroes OffenseSet, so the
            ' generic logic takes over.
            If CurrentPlay.MatchedPlay = True Then
                If hold1 > GameCoaches(GameStatus.Possession).OffSkill - 5 Then
                    CurrentPlay.SpecificPlay = False
                    CurrentPlay.OffenseSet = 0
                End If
            Else
                If hold1 > GameCoaches(GameStatus.Possession).OffSkill Then
                    CurrentPlay.SpecificPlay = False
                    CurrentPlay.OffenseSet = 0
                End If
            End If
        End If

        If CurrentPlay.SpecificPlay = True Then

            ' Scripted plays pass or drive at stage 1 and shoot at later stages. For set 12, a
            ' stage-1 roll of 1 to 35 drives, 36 to 50 shoots, and 51 to 100 passes.
            If CurrentPlay.OffenseSet = 11 Then
                If CurrentPlay.PlayStage = 1 Then
                    TempAction = "Pass"
                Else
                    TempAction = "Shot"
                End If

            ElseIf CurrentPlay.OffenseSet = 12 Then
                If CurrentPlay.PlayStage = 1 Then
                    If hold1 <= 35 Then
                        TempAction = "Drive"
                    ElseIf hold1 <= 50 Then
                        TempAction = "Shot"
                    Else
                        TempAction = "Pass"
                    End If
                Else
                    TempAction = "Shot"
                End If

            ElseIf CurrentPlay.OffenseSet = 13 Then
                If CurrentPlay.PlayStage = 1 Then
                    TempAction = "Pass"
                Else
                    TempAction = "Shot"
                End If
            End If

        Else

            StillTesting = False

            ' conv holds each player's percentage share of the lineup's total Rating_Scoring,
            ' rounded down. Example: ratings 60, 40, 50, 30, 20 total 200, so the player rated 60
            ' has a share of 30.
            RunningTotal = 0
            For OldShotTreshold = 1 To 5
                shoot(OldShotTreshold) = OnCourt(GameStatus.Possession, OldShotTreshold).Rating_Scoring
                RunningTotal = RunningTotal + shoot(OldShotTreshold)
            Next OldShotTreshold
            For OldShotTreshold = 1 To 5
                conv(OldShotTreshold) = Int(shoot(OldShotTreshold) / RunningTotal * 100)
            Next OldShotTreshold
            'determine if player wants to refuse the play based on shooting role
            If CurrentPlay.OffenseSet = 0 Then
                ' The chance to skip the automatic first pass is 40% of the handler's share in
                ' transition. In a set it is 20% of the handler's share. A share of 40 gives 16% or 8%.
                OldShotTreshold = Int(100 * Rnd()) + 1
                ' The handler's share sets how likely the automatic first pass is skipped. A share
                ' of 30 gives a skip on rolls up to 12 in transition, or up to 6 in a set.
                If OldShotTreshold <= conv(GameStatus.PlayerWithBall) * 0.4 Then
                    StillTesting = True
                End If
            Else
                OldShotTreshold = Int(100 * Rnd()) + 1
                If OldShotTreshold <= conv(GameStatus.PlayerWithBall) * 0.2 Then
                    StillTesting = True
                End If
            End If

            ' On the first touch of a new play the handler passes, unless the skip roll succeeded
            ' or 5 seconds or fewer remain in the last minute. NewPlayStarted is cleared further
            ' down, so this applies once per play.
            If CurrentPlay.NewPlayStarted = True And StillTesting = False And (GameStatus.Minutes > 0 Or (GameStatus.Minutes = 0 And GameStatus.Seconds > 5)) Then

                TempAction = "Pass"

            Else

                ' The base threshold depends on OffFocus and on BallPosition in three bands: up to
                ' 5, 6 to 11, and 12 and above. An OffFocus outside 1 to 5 leaves it at 0, and the
                ' multipliers below keep it at 0.
                If GameTeams(GameStatus.Possession).OffFocus = 1 Then
                    If GameStatus.BallPosition <= 5 Then
                        ShotTreshold = 65
                    ElseIf GameStatus.BallPosition <= 11 Then
                        ShotTreshold = 95
                    Else
                        ShotTreshold = 105
                    End If
                ElseIf GameTeams(GameStatus.Possession).OffFocus = 2 Then
                    If GameStatus.BallPosition <= 5 Then
                        ShotTreshold = 85
                    ElseIf GameStatus.BallPosition <= 11 Then
                        ShotTreshold = 97
                    Else
                        ShotTreshold = 100
                    End If
                ElseIf GameTeams(GameStatus.Possession).OffFocus = 3 Then
                    ShotTreshold = 100
                ElseIf GameTeams(GameStatus.Possession).OffFocus = 4 Then
                    If GameStatus.BallPosition <= 5 Then
                        ShotTreshold = 105
                    ElseIf GameStatus.BallPosition <= 11 Then
                        ShotTreshold = 100
                    Else
                        ShotTreshold = 97
                    End If
                ElseIf GameTeams(GameStatus.Possession).OffFocus = 5 Then
                    If GameStatus.BallPosition <= 5 Then
                        ShotTreshold = 110
                    ElseIf GameStatus.BallPosition <= 11 Then
                        ShotTreshold = 100
                    Else
                        ShotTreshold = 90
                    End If
                End If

                ' Each multiplier step truncates with Int, so rounding builds up across the steps.
                ' Slower paces lower the threshold and pace 5 raises it.
                If CurrentPlay.OffensePace = 1 Then
                    ShotTreshold = Int(ShotTreshold * 0.7)
                ElseIf CurrentPlay.OffensePace = 2 Then
                    ShotTreshold = Int(ShotTreshold * 0.85)
                ElseIf CurrentPlay.OffensePace = 3 Then
                    ShotTreshold = Int(ShotTreshold * 0.95)
                ElseIf CurrentPlay.OffensePace = 4 Then
                    ShotTreshold = Int(ShotTreshold * 1)
                ElseIf CurrentPlay.OffensePace = 5 Then
                    ShotTreshold = Int(ShotTreshold * 1.1)
                End If

                ' Generic sets 1 to 10 are less willing to shoot at stage 2, which scales the
                ' threshold by 0.8.
                If CurrentPlay.OffenseSet > 0 And CurrentPlay.OffenseSet < 11 And CurrentPlay.PlayStage = 2 Then
                    ShotTreshold = Int(ShotTreshold * 0.8)
                End If

                ' The handler's own Rating_Scoring scales the threshold from 0.8 (under 15) to
                ' 1.25 (75 or above).
                If OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Scoring >= 75 Then
                    ShotTreshold = Int(ShotTreshold * 1.25)
                ElseIf OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Scoring >= 65 Then
                    ShotTreshold = Int(ShotTreshold * 1.15)
                ElseIf OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Scoring >= 55 Then
                    ShotTreshold = Int(ShotTreshold * 1.1)
                ElseIf OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Scoring >= 45 Then
                    ShotTreshold = Int(ShotTreshold * 1.05)
                ElseIf OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Scoring >= 35 Then
                    ShotTreshold = Int(ShotTreshold * 1)
                ElseIf OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Scoring >= 25 Then
                    ShotTreshold = Int(ShotTreshold * 0.95)
                ElseIf OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Scoring >= 20 Then
                    ShotTreshold = Int(ShotTreshold * 0.9)
                ElseIf OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Scoring >= 15 Then
                    ShotTreshold = Int(ShotTreshold * 0.85)
                Else
                    ShotTreshold = Int(ShotTreshold * 0.8)
                End If

                OldShotTreshold = 0
                ' This finds the highest Rating_Scoring on the floor. The loop reuses RunningTotal
                ' and OldShotTreshold as scratch variables, since their earlier values are no
                ' longer needed.
                For RunningTotal = 1 To 5
                    If OnCourt(GameStatus.Possession, RunningTotal).Rating_Scoring > OldShotTreshold Then
                        OldShotTreshold = OnCourt(GameStatus.Possession, RunningTotal).Rating_Scoring
                    End If
                Next RunningTotal
                'if ball handler is best shooter
                If OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Scoring = OldShotTreshold Then
                    ' A handler tied for the best rating gets 1.75. One below 40 percent of the
                    ' best gets 0.35, and one below 70 percent gets 0.7. Example: focus 1 at
                    ' position 3 gives 65. Pace 1 makes it 45, and rating 30 makes it 42. The best
                    ' rating is 70, and 30 is under 49, so the threshold ends at 29.
                    ShotTreshold = Int(ShotTreshold * 1.75)
                ElseIf OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Scoring < Int(OldShotTreshold * 0.4) Then
                    ShotTreshold = Int(ShotTreshold * 0.35)
                ElseIf OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Scoring < Int(OldShotTreshold * 0.7) Then
                    ShotTreshold = Int(ShotTreshold * 0.7)
                End If


                ' A defense that outrates the offense's TeamOffense by 15 or more cuts the
                ' threshold. The cut is larger for a gap of 20 and above and for a higher absolute
                ' TeamDefense. A TeamDefense below 30 makes no cut.
                If GameTeams(GameStatus.Defenders).TeamDefense - GameTeams(GameStatus.Possession).TeamOffense >= 20 Then
                    If GameTeams(GameStatus.Defenders).TeamDefense >= 50 Then
                        ShotTreshold = Int(ShotTreshold * 0.7)
                    ElseIf GameTeams(GameStatus.Defenders).TeamDefense >= 40 Then
                        ShotTreshold = Int(ShotTreshold * 0.8)
                    ElseIf GameTeams(GameStatus.Defenders).TeamDefense >= 30 Then
                        ShotTreshold = Int(ShotTreshold * 0.9)
                    End If
                ElseIf GameTeams(GameStatus.Defenders).TeamDefense - GameTeams(GameStatus.Possession).TeamOffense >= 15 Then
                    If GameTeams(GameStatus.Defenders).TeamDefense >= 50 Then
                        ShotTreshold = Int(ShotTreshold * 0.85)
                    ElseIf GameTeams(GameStatus.Defenders).TeamDefense >= 40 Then
                        ShotTreshold = Int(ShotTreshold * 0.9)
                    ElseIf GameTeams(GameStatus.Defenders).TeamDefense >= 30 Then
                        ShotTreshold = Int(ShotTreshold * 0.95)
                    End If
                End If

                ' In the final minute an offense trailing by more than 3 sets the threshold to
                ' exactly 100, so every roll shoots. One leading by more than 3 halves it.
                If GameStatus.Minutes = 0 Then
                    If GameStatus.Possession = 0 Then
                        If (GameStatus.ScoreHome - GameStatus.ScoreAway) < -3 Then
                            ShotTreshold = 100
                        ElseIf (GameStatus.ScoreHome - GameStatus.ScoreAway) > 3 Then
                            ShotTreshold = Int(ShotTreshold * 0.5)
                        End If
                    Else
                        If (GameStatus.ScoreAway - GameStatus.ScoreHome) < -3 Then
                            ShotTreshold = 100
                        ElseIf (GameStatus.ScoreAway - GameStatus.ScoreHome) > 3 Then
                            ShotTreshold = Int(ShotTreshold * 0.5)
                        End If
                    End If
                End If

                ' The roll is 1 to 100, so any threshold of 100 or more always shoots.
                ' BallPosition 16 also always shoots.
                If hold1 <= ShotTreshold Or GameStatus.BallPosition = 16 Then
                    'shot
                    TempAction = "Shot"
                Else
                    'pass
                    TempAction = "Pass"
                End If

                ' At position 14 or above with no defender recorded at that spot in
                ' DefenseLocation, the handler shoots.
                If GameStatus.BallPosition >= 14 And GameStatus.DefenseLocation(GameStatus.BallPosition) = 0 Then
                    TempAction = "Shot"
                End If
                ' With 3 seconds or less left in the last minute, or 3 or less on the shot clock,
                ' the action becomes a shot.
                If (GameStatus.Minutes = 0 And GameStatus.Seconds <= 3) Or GameStatus.ShotClock <= 3 Then
                    TempAction = "Shot"
                End If

                'if The Offense just drove, shoot
                If CurrentPlay.PassedOffDrive = True Then
                    ' The drive flag forces a shot only once. Clearing it here stops it from
                    ' carrying into the next touch.
                    TempAction = "Shot"
                    CurrentPlay.PassedOffDrive = False
                End If

                If CurrentPlay.PassedOffDouble = True Then
                    CurrentPlay.PassedOffDouble = False
                End If

                'if the player gets to SHOOT
                If TempAction = "Shot" Then

                    ' GetShotDesire leaves its verdict in CurrentPlay.PlayerDecision. That string
                    ' replaces TempAction, so the dispatch below handles whichever shot or pass
                    ' variant it contains.
                    GetShotDesire()
                    TempAction = CurrentPlay.PlayerDecision

                End If

                'if the server decided to overrule the pass and say shoot
                If CurrentPlay.MadeRightPass = True Then
                    CurrentPlay.PlayerDecision = "Shot"
                    TempAction = CurrentPlay.PlayerDecision
                    CurrentPlay.MadeRightPass = False
                End If

            End If
        End If

        ' This check runs after both the scripted and the generic branches, so it overrides a
        ' called play in the last 3 seconds.
        If GameStatus.Minutes = 0 And GameStatus.Seconds <= 3 Then
            TempAction = "Shot"
        End If

        'if the game time is about to expire in period 2 and 3 shoot it
        If GameStatus.Half >= 2 And GameStatus.Minutes = 0 And GameStatus.Seconds <= 10 Then
            ' In half 2 or later with 10 seconds or less left, a side trailing by 3 or more shoots
            ' when BallPosition is 5 or lower.
            If GameStatus.Possession = 0 Then
                If GameStatus.ScoreAway - GameStatus.ScoreHome >= 3 Then
                    If GameStatus.BallPosition <= 5 Then
                        TempAction = "Shot"
                    End If
                End If
            Else
                If GameStatus.ScoreHome - GameStatus.ScoreAway >= 3 Then
                    If GameStatus.BallPosition <= 5 Then
                        TempAction = "Shot"
                    End If
                End If
            End If
        End If

        ' NewPlayStarted is cleared so the forced first pass above happens only on the first touch
        ' of a play.
        CurrentPlay.NewPlayStarted = False

        'make sure not to race another player against a pass
        If GameStatus.PotentialAssistBy > 0 Then
            If CurrentPlay.MadeRightPass = False Then
                GetPassOption()
            Else
                DecisionGen = 0
            End If
        End If

        'if player is playing with play
        If CurrentPlay.OffenseSet > 13 And (TempAction = "Pass" Or TempAction = "PassDef" Or TempAction = "PassHt" Or TempAction = "PassWt" Or TempAction = "PassDoubled") Then
            ' For a stored play, OffenseSet - 13 selects the entry in the team's PlayIDs, so set
            ' 14 uses PlayIDs(1). That play's action code for the current PlayStage turns a pass
            ' into "Pass" (0) or "Dribble" (1). Other codes keep the pass variant.
            If PlayList.Item(GameTeams(GameStatus.Possession).PlayIDs(CurrentPlay.OffenseSet - 13)).GetAction(CurrentPlay.PlayStage) = 0 Then
                TempAction = "Pass"
            ElseIf PlayList.Item(GameTeams(GameStatus.Possession).PlayIDs(CurrentPlay.OffenseSet - 13)).GetAction(CurrentPlay.PlayStage) = 1 Then
                TempAction = "Dribble"
            End If
        End If

        ' Each variant writes its own log phrase before being collapsed to "Pass" or "Shot". The
        ' pass target is picked through GetPassOption before logging. Any string not listed here
        ' is returned unchanged.
        If TempAction = "Pass" Then
            CurrentPlay.PassTarget = GetPassOption()
            WriteGameLogPhrase("PassNormal")
        ElseIf TempAction = "PassDef" Then
            CurrentPlay.PassTarget = GetPassOption()
            WriteGameLogPhrase("PassDef")
            TempAction = "Pass"
        ElseIf TempAction = "PassHt" Then
            CurrentPlay.PassTarget = GetPassOption()
            WriteGameLogPhrase("PassHt")
            TempAction = "Pass"
        ElseIf TempAction = "PassWt" Then
            CurrentPlay.PassTarget = GetPassOption()
            WriteGameLogPhrase("PassWt")
            TempAction = "Pass"
        ElseIf TempAction = "PassDoubled" Then
            CurrentPlay.PassTarget = GetPassOption()
            WriteGameLogPhrase("PassDoubled")
            TempAction = "Pass"
        ElseIf TempAction = "Shot" Then
            WriteGameLogPhrase("ShotNormal")
        ElseIf TempAction = "ShotDef" Then
            WriteGameLogPhrase("ShotDef")
            TempAction = "Shot"
        ElseIf TempAction = "ShotHt" Then
            WriteGameLogPhrase("ShotHt")
            TempAction = "Shot"
        ElseIf TempAction = "ShotWt" Then
            WriteGameLogPhrase("ShotWt")
            TempAction = "Shot"
        ElseIf TempAction = "ShotOpen" Then
            WriteGameLogPhrase("ShotOpen")
            TempAction = "Shot"
        ElseIf TempAction = "Drive" Then
            WriteGameLogPhrase("DriveNormal")
        ElseIf TempAction = "Dribble" Then
            WriteGameLogPhrase("Dribble")
        End If

        Return TempAction

    End Function

End Class
