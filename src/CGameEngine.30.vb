' Picks the sets and tempo for each possession of a basketball game simulation, plays the in-game
' sound effects, and exposes game-state values to the caller. GetDefenseSet is meant to run before
' GetOffenseSet, because the offense choice reads PlayCall.DefenseSet and falls back to zone
' offenses that match a zone defense. Each picker reads the per-team form controls, indexed by
' Game.Defenders or Game.Possession (0 or 1). It mixes in team weight tables from Teams and Rnd
' rolls, then writes the chosen set's name into that team's set label. GetOffenseSet also uses up
' any play both teams called, clearing PlayCalled so the call drives a single possession.
Option Strict Off
Option Explicit On

Partial Public Class CGameEngine
    ''' <summary>
    ''' Does nothing unless g_iSound is 1. Sound names that match no branch are ignored without
    ''' error. For "dunk", "layup" and "make", the call recurses when possession is 0, so one call
    ''' can queue three sounds: the shot, "cheer", then "homeplayer".
    ''' </summary>
    Private Sub playSound(ByRef aSound As String)
        If g_iSound = 1 Then
            If aSound = "buzzer" Then
                PlayInGameNonLoopSound(False, "\audio\ingame\buzzer.wav", aSound)
            ElseIf aSound = "horn" Then
                PlayInGameNonLoopSound(True, "\audio\ingame\horn.wav", aSound)
            ElseIf aSound = "whistle" Then
                PlayInGameNonLoopSound(True, "\audio\ingame\whistle.wav", aSound)
            ElseIf aSound = "dunk" Then
                PlayInGameNonLoopSound(False, "\audio\ingame\dunk.wav", aSound)
                If Game.Possession = 0 Then
                    Me.playSound("cheer")
                    Me.playSound("homeplayer")
                End If
            ElseIf aSound = "layup" Then
                PlayInGameNonLoopSound(False, "\audio\ingame\dunk.wav", aSound)
                If Game.Possession = 0 Then
                    Me.playSound("cheer")
                    Me.playSound("homeplayer")
                End If
            ElseIf aSound = "make" Then
                PlayInGameNonLoopSound(False, "\audio\ingame\made1.wav", aSound)
                If Game.Possession = 0 Then
                    Me.playSound("cheer")
                    Me.playSound("homeplayer")
                End If
            ElseIf aSound = "miss" Then
                PlayInGameNonLoopSound(False, "\audio\ingame\miss4.wav", aSound)
            ElseIf aSound = "ftmake" Then
                PlayInGameNonLoopSound(False, "\audio\ingame\ftmade.wav", aSound)
            ElseIf aSound = "ftmiss" Then
                PlayInGameNonLoopSound(False, "\audio\ingame\ftmiss.wav", aSound)
            ElseIf aSound = "cheer" Then
                PlayInGameNonLoopSound(False, "\audio\ingame\cheers1.wav", aSound)
            ElseIf aSound = "boo" Then
                PlayInGameNonLoopSound(False, "\audio\ingame\boos1.wav", aSound)
            ElseIf aSound = "ohh" Then
                PlayInGameNonLoopSound(False, "\audio\ingame\ohh.wav", aSound)
            ElseIf aSound = "chant" Then
                Dim iRandom As Short
                ' Rolls 1 to 10, so only a roll of 1 or 2 (about 20% of calls) plays any chant. A
                ' second roll of 1 to 5 then gives chant1 for 1 or 2, chant2 for 3 or 4, and the
                ' possession-dependent branch for 5.
                iRandom = CShort(Int((10 * Rnd()) + 1))
                If iRandom <= 2 Then
                    iRandom = CShort(Int((5 * Rnd()) + 1))
                    If iRandom = 1 Then
                        PlayInGameNonLoopSound(False, "\audio\ingame\chant1.wav", aSound)
                    ElseIf iRandom = 2 Then
                        PlayInGameNonLoopSound(False, "\audio\ingame\chant1.wav", aSound)
                    ElseIf iRandom = 3 Then
                        PlayInGameNonLoopSound(False, "\audio\ingame\chant2.wav", aSound)
                    ElseIf iRandom = 4 Then
                        PlayInGameNonLoopSound(False, "\audio\ingame\chant2.wav", aSound)
                    ElseIf iRandom = 5 Then
                        If Game.Possession = 0 Then
                            ' The team-specific chant file is named by the abbreviation of team 0.
                            ' When that file is absent, chant1 plays instead.
                            If fileExists(My.Application.Info.DirectoryPath & "/audio/ingame/team" & TeamList.Item(Teams(0).TeamID).GetTeamAbbrev() & "chant.wav") Then
                                PlayInGameNonLoopSound(False, "/audio/ingame/team" & TeamList.Item(Teams(0).TeamID).GetTeamAbbrev() & "chant.wav", aSound)
                            Else
                                PlayInGameNonLoopSound(False, "\audio\ingame\chant1.wav", aSound)
                            End If
                        Else
                            PlayInGameNonLoopSound(False, "\audio\ingame\defense.wav", aSound)
                        End If
                    End If
                End If
            ElseIf aSound = "homeplayer" Then
                ' Builds the file name as lowercased first_last of the player holding the ball.
                ' Nothing plays if that file does not exist.
                If fileExists(My.Application.Info.DirectoryPath & "/audio/ingame/" & LCase(CourtPlayers(Game.Possession, Game.PlayerWithBall).FirstName) & "_" & LCase(CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName) & ".wav") Then
                    PlayInGameNonLoopSound(False, "/audio/ingame/" & LCase(CourtPlayers(Game.Possession, Game.PlayerWithBall).FirstName) & "_" & LCase(CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName) & ".wav", aSound)
                End If
            End If
        End If
    End Sub



    ''' <summary>
    ''' Per-team control arrays, indexed by team side 0 or 1. Rates are read with Val, so a text box
    ''' that is empty or non-numeric counts as 0.
    ''' </summary>
    Private m_oSetLabel() As System.Windows.Forms.Label
    Private m_oThreePointRate() As System.Windows.Forms.TextBox
    Private m_oFreelanceRate() As System.Windows.Forms.TextBox
    Private m_oPressureRate() As System.Windows.Forms.TextBox
    Private m_oHalfCourtRate() As System.Windows.Forms.TextBox
    Private m_oPressSets() As System.Windows.Forms.ComboBox
    Private m_oDefensiveSets() As System.Windows.Forms.ComboBox
    Private m_oOffensiveSets() As System.Windows.Forms.ComboBox

    Public ReadOnly Property IsEndOfGame() As Boolean
        Get
            IsEndOfGame = Game.IsEndOfGame
        End Get
    End Property

    Public ReadOnly Property IsStartOfGame() As Boolean
        Get
            IsStartOfGame = Game.IsStartOfGame
        End Get
    End Property

    ''' <summary>
    ''' Reading this property also changes the UI. On a dead ball it shows the play button and
    ''' enables the timeout buttons of each side whose control flag is 1 and which still has
    ''' timeouts left. It never disables or hides them.
    ''' </summary>
    Public ReadOnly Property IsDeadball() As Boolean
        Get
            IsDeadball = Game.IsDeadball
            If Game.IsDeadball Then
                frmTopBar.butPlay.Visible = True
                If HomeControl = 1 Then
                    If Game.HomeFullTimeOuts > 0 Then
                        frmTopBar.butFullTimeout0.Enabled = True
                    End If
                    If Game.Home30sTimeOuts > 0 Then
                        frmTopBar.but30Timeout0.Enabled = True
                    End If
                End If
                If VisitorControl = 1 Then
                    If Game.AwayFullTimeOuts > 0 Then
                        frmTopBar.butFullTimeout1.Enabled = True
                    End If
                    If Game.Away30sTimeOuts > 0 Then
                        frmTopBar.but30Timeout1.Enabled = True
                    End If
                End If
            End If
        End Get
    End Property

    Public ReadOnly Property Minutes() As Short
        Get
            Minutes = Game.Minutes
        End Get
    End Property

    Public ReadOnly Property Half() As Short
        Get
            Half = Game.Half
        End Get
    End Property

    ''' <summary>
    ''' Decides the jump ball from the height gap between slot 5 of each side. A gap of more than 6
    ''' always goes to the taller player. A gap of more than 3 and up to 6 goes to the taller player
    ''' on two of the three Rnd outcomes (0 and 1 of 0..2). Otherwise the result is Int((high - low
    ''' + 1) * Rnd), so low 0 and high 1 gives 0 or 1 evenly.
    ''' </summary>
    Public Function GetJumpBall(ByVal low As Integer, ByVal high As Integer) As Integer
        If CourtPlayers(0, 5).Height - CourtPlayers(1, 5).Height > 6 Then
            GetJumpBall = 0
        ElseIf CourtPlayers(1, 5).Height - CourtPlayers(0, 5).Height > 6 Then
            GetJumpBall = 1
        ElseIf CourtPlayers(0, 5).Height - CourtPlayers(1, 5).Height > 3 And CourtPlayers(0, 5).Height - CourtPlayers(1, 5).Height <= 6 Then
            GetJumpBall = CInt(Int(3 * Rnd()))
            If GetJumpBall = 2 Then
                GetJumpBall = 1
            Else
                GetJumpBall = 0
            End If
        ElseIf CourtPlayers(1, 5).Height - CourtPlayers(0, 5).Height > 3 And CourtPlayers(1, 5).Height - CourtPlayers(0, 5).Height <= 6 Then
            GetJumpBall = CInt(Int(3 * Rnd()))
            If GetJumpBall = 2 Then
                GetJumpBall = 0
            Else
                GetJumpBall = 1
            End If
        Else
            GetJumpBall = CInt(Int(((high - low) + 1) * Rnd()))
        End If
    End Function

    ''' <summary>
    ''' Returns an integer from low to high inclusive. For example, low 5 and high 10 gives Int(6 *
    ''' Rnd) + 5, which ranges over 5..10. With no declared type the result is an Object, which
    ''' Option Strict Off allows.
    ''' </summary>
    Public Function GetTimeOffClock(ByVal low As Integer, ByVal high As Integer)
        GetTimeOffClock = Int(((high - low) + 1) * Rnd()) + low
    End Function

    ''' <summary>
    ''' Result codes: 1 to 5 are half-court defenses and 6 to 10 are presses, as mapped to label
    ''' text at the end. A combo value of 0 (defensive) or 11 (press) means the pick comes from the
    ''' team's weight table rather than being fixed.
    ''' </summary>
    Public Function GetDefenseSet() As Short
        Dim bPressure As Boolean
        Dim bThree As Boolean
        Dim bSkip As Boolean
        Dim iRandom As Short
        Dim iDenfenseSet As Short
        Dim aSets(5) As Short
        Dim iSet As Short
        Dim iTotal As Short
        bPressure = False
        bSkip = False
        bThree = False
        'First we pick between pressure and half court
        If (Game.BallPosition = 0) And (Not Game.IsInbounds) Then
            If Val(m_oPressureRate(Game.Defenders).Text) > 1 Then
                iRandom = CShort(Int((100 * Rnd()) + 1))
                ' Pressure rate mapping: 10 always presses, 8–9 presses on 75 of 100 rolls, 6–7 on
                ' 50, and 4–5 on 25. Rate 2–3 presses only in half 2 or later, either trailing by
                ' more than 3 with 2–3 minutes left, or trailing at all with 1 minute or less.
                If Val(m_oPressureRate(Game.Defenders).Text) = 10 Then
                    bPressure = True
                ElseIf Val(m_oPressureRate(Game.Defenders).Text) >= 8 Then
                    If iRandom <= 75 Then
                        bPressure = True
                    End If
                ElseIf Val(m_oPressureRate(Game.Defenders).Text) >= 6 Then
                    If iRandom <= 50 Then
                        bPressure = True
                    End If
                ElseIf Val(m_oPressureRate(Game.Defenders).Text) >= 4 Then
                    If iRandom <= 25 Then
                        bPressure = True
                    End If
                ElseIf Val(m_oPressureRate(Game.Defenders).Text) >= 2 Then
                    If Game.Half >= 2 And (Game.Minutes <= 3 And Game.Minutes > 1) Then
                        If Game.Defenders = 0 Then
                            If Game.ScoreHome + 3 < Game.ScoreAway Then
                                bPressure = True
                            End If
                        Else
                            If Game.ScoreAway + 3 < Game.ScoreHome Then
                                bPressure = True
                            End If
                        End If
                    ElseIf Game.Half >= 2 And Game.Minutes <= 1 Then
                        If Game.Defenders = 0 Then
                            If Game.ScoreHome < Game.ScoreAway Then
                                bPressure = True
                            End If
                        Else
                            If Game.ScoreAway < Game.ScoreHome Then
                                bPressure = True
                            End If
                        End If
                    End If
                End If
                If bPressure Then
                    ' A press combo value of 11 defers the choice to the press weights below. Any
                    ' other value is returned as the set directly.
                    If m_oPressSets(Game.Defenders).SelectedValue = 11 Then
                        bThree = True
                    Else
                        GetDefenseSet = CShort(m_oPressSets(Game.Defenders).SelectedValue)
                    End If
                Else
                    If m_oDefensiveSets(Game.Defenders).SelectedValue = 0 Then
                        bSkip = True
                    Else
                        GetDefenseSet = CShort(m_oDefensiveSets(Game.Defenders).SelectedValue)
                    End If
                End If
            Else
                If m_oDefensiveSets(Game.Defenders).SelectedValue = 0 Then
                    bSkip = True
                Else
                    GetDefenseSet = CShort(m_oDefensiveSets(Game.Defenders).SelectedValue)
                End If
            End If
        Else
            If m_oDefensiveSets(Game.Defenders).SelectedValue = 0 Then
                bSkip = True
            Else
                GetDefenseSet = CShort(m_oDefensiveSets(Game.Defenders).SelectedValue)
            End If
        End If

        ' With no fixed defense, the previous set is kept on about 80% of rolls, but only if it
        ' was a half-court set from 1 to 5. Otherwise a weighted pick runs.
        If bSkip Then
            iDenfenseSet = CShort(Int((100 * Rnd()) + 1))
            If iDenfenseSet <= 20 Or Teams(Game.Defenders).LastDefense = 0 Or Teams(Game.Defenders).LastDefense > 5 Then
                iRandom = CShort(Int((100 * Rnd()) + 1))
                iTotal = 0
                ' Turns the weights into running totals. For example, weights 40,30,10,10,10 give
                ' 40,70,80,90,100, and a roll of 75 falls in the third band, giving set 3. If the
                ' weights sum to less than the roll, the result falls back to set 1.
                For iSet = 1 To 5
                    aSets(iSet) = CShort(Teams(Game.Defenders).DefensiveSets(iSet) + iTotal)
                    iTotal = CShort(iTotal + Teams(Game.Defenders).DefensiveSets(iSet))
                Next iSet
                If iRandom <= aSets(1) Then
                    GetDefenseSet = 1
                ElseIf iRandom <= aSets(2) Then
                    GetDefenseSet = 2
                ElseIf iRandom <= aSets(3) Then
                    GetDefenseSet = 3
                ElseIf iRandom <= aSets(4) Then
                    GetDefenseSet = 4
                ElseIf iRandom <= aSets(5) Then
                    GetDefenseSet = 5
                Else
                    GetDefenseSet = 1
                End If
            Else
                GetDefenseSet = Teams(Game.Defenders).LastDefense
            End If
        ElseIf bThree Then
            iRandom = CShort(Int((100 * Rnd()) + 1))
            iTotal = 0
            ' Same running-total pick, using weight slots 6 to 10 and returning press codes 6 to
            ' 10. A roll past the total falls back to 6.
            For iSet = 1 To 5
                aSets(iSet) = CShort(Teams(Game.Defenders).DefensiveSets(iSet + 5) + iTotal)
                iTotal = CShort(iTotal + Teams(Game.Defenders).DefensiveSets(iSet + 5))
            Next iSet
            If iRandom <= aSets(1) Then
                GetDefenseSet = 6
            ElseIf iRandom <= aSets(2) Then
                GetDefenseSet = 7
            ElseIf iRandom <= aSets(3) Then
                GetDefenseSet = 8
            ElseIf iRandom <= aSets(4) Then
                GetDefenseSet = 9
            ElseIf iRandom <= aSets(5) Then
                GetDefenseSet = 10
            Else
                GetDefenseSet = 6
            End If
        End If
        If GetDefenseSet <= 5 Then
            ' Overrides any half-court result with Man Press (6) when the defending team's IntFoul
            ' flag is 1 on a live backcourt play and that side's control flag is 0.
            If Teams(Game.Defenders).IntFoul = 1 And Game.BallPosition = 0 And Not Game.IsInbounds Then
                If Game.Defenders = 0 And HomeControl = 0 Then
                    GetDefenseSet = 6
                ElseIf Game.Defenders = 1 And VisitorControl = 0 Then
                    GetDefenseSet = 6
                End If
            End If
        End If
        ' LastDefense is saved here so that the next bSkip call can repeat it. A code outside 1 to
        ' 10 leaves the label text unchanged.
        Teams(Game.Defenders).LastDefense = GetDefenseSet
        With m_oSetLabel(Game.Defenders)
            If GetDefenseSet = 1 Then
                .Text = "Man-to-Man"
            ElseIf GetDefenseSet = 2 Then
                .Text = "2-3 Zone"
            ElseIf GetDefenseSet = 3 Then
                .Text = "1-3-1 Zone"
            ElseIf GetDefenseSet = 4 Then
                .Text = "1-2-2 Zone"
            ElseIf GetDefenseSet = 5 Then
                .Text = "3-2 Zone"
            ElseIf GetDefenseSet = 6 Then
                .Text = "Man Press"
            ElseIf GetDefenseSet = 7 Then
                .Text = "1-2-1-1 Press"
            ElseIf GetDefenseSet = 8 Then
                .Text = "1-2-2 Press"
            ElseIf GetDefenseSet = 9 Then
                .Text = "2-2-1 Press"
            ElseIf GetDefenseSet = 10 Then
                .Text = "Half Ct Trap"
            End If
        End With
    End Function

    ''' <summary>
    ''' Returns 2, 3 or 4 from three percentage bands picked by the half-court rate of the defending
    ''' team. For example, rate 3 gives bands 40/40/20, so a roll of 65 falls into the second band
    ''' and returns 3. The third band is the remainder; only the first two are compared.
    ''' </summary>
    Public Function GetDefensePressure() As Short
        Dim bSet As Boolean = True
        Dim iDefensePressure As Short
        Dim iRandom As Short
        Dim iPressure As Short
        Dim iMetal As Short
        Dim iPlease As Short
        If bSet Then
            ' Non-integer rates between 1 and 10 (such as 2.5) match no equality row and take the
            ' last row, 0/20/80. Rates above 10 leave both bands at 0, so the result is always 4.
            If Val(m_oHalfCourtRate(Game.Defenders).Text) <= 1 Then
                iPressure = 80
                iMetal = 20
                iPlease = 0
            ElseIf Val(m_oHalfCourtRate(Game.Defenders).Text) = 2 Then
                iPressure = 60
                iMetal = 30
                iPlease = 10
            ElseIf Val(m_oHalfCourtRate(Game.Defenders).Text) = 3 Then
                iPressure = 40
                iMetal = 40
                iPlease = 20
            ElseIf Val(m_oHalfCourtRate(Game.Defenders).Text) = 4 Then
                iPressure = 30
                iMetal = 50
                iPlease = 20
            ElseIf Val(m_oHalfCourtRate(Game.Defenders).Text) = 5 Then
                iPressure = 25
                iMetal = 55
                iPlease = 20
            ElseIf Val(m_oHalfCourtRate(Game.Defenders).Text) = 6 Then
                iPressure = 20
                iMetal = 55
                iPlease = 25
            ElseIf Val(m_oHalfCourtRate(Game.Defenders).Text) = 7 Then
                iPressure = 20
                iMetal = 40
                iPlease = 40
            ElseIf Val(m_oHalfCourtRate(Game.Defenders).Text) = 8 Then
                iPressure = 20
                iMetal = 50
                iPlease = 30
            ElseIf Val(m_oHalfCourtRate(Game.Defenders).Text) = 9 Then
                iPressure = 10
                iMetal = 30
                iPlease = 60
            ElseIf Val(m_oHalfCourtRate(Game.Defenders).Text) <= 10 Then
                iPressure = 0
                iMetal = 20
                iPlease = 80
            End If
            iRandom = CShort(Int((100 * Rnd()) + 1))
            If iRandom <= iPressure Then
                iDefensePressure = 2
            ElseIf iRandom > iPressure And iRandom <= iPressure + iMetal Then
                iDefensePressure = 3
            Else
                iDefensePressure = 4
            End If
        End If
        GetDefensePressure = iDefensePressure
    End Function

    ''' <summary>
    ''' Returns a pace from 1 to 5, driven by the three-point rate of the team with the ball. Each
    ''' row's five bands sum to 100. Pace 5 takes whatever the roll leaves after the first four
    ''' bands, so iMRun itself is never compared.
    ''' </summary>
    Public Function GetOffensePace() As Short
        Dim bSet As Boolean = True
        Dim iOffensePace As Short
        Dim iRandom As Short
        Dim iPlane As Short
        Dim iDisturb As Short
        Dim iPRun As Short
        Dim iHRun As Short
        Dim iMRun As Short
        If bSet Then
            ' Non-integer rates strictly between 1 and 10 (such as 4.5) match no row and leave
            ' every band at 0, so the roll always yields pace 5.
            If Val(m_oThreePointRate(Game.Possession).Text) <= 1 Then
                iPlane = 60
                iDisturb = 35
                iPRun = 5
                iHRun = 0
                iMRun = 0
            ElseIf Val(m_oThreePointRate(Game.Possession).Text) = 2 Then
                iPlane = 50
                iDisturb = 35
                iPRun = 10
                iHRun = 5
                iMRun = 0
            ElseIf Val(m_oThreePointRate(Game.Possession).Text) = 3 Then
                iPlane = 40
                iDisturb = 35
                iPRun = 15
                iHRun = 5
                iMRun = 5
            ElseIf Val(m_oThreePointRate(Game.Possession).Text) = 4 Then
                iPlane = 35
                iDisturb = 30
                iPRun = 20
                iHRun = 10
                iMRun = 5
            ElseIf Val(m_oThreePointRate(Game.Possession).Text) = 5 Then
                iPlane = 25
                iDisturb = 30
                iPRun = 20
                iHRun = 10
                iMRun = 15
            ElseIf Val(m_oThreePointRate(Game.Possession).Text) = 6 Then
                iPlane = 20
                iDisturb = 25
                iPRun = 20
                iHRun = 15
                iMRun = 20
            ElseIf Val(m_oThreePointRate(Game.Possession).Text) = 7 Then
                iPlane = 15
                iDisturb = 20
                iPRun = 15
                iHRun = 20
                iMRun = 30
            ElseIf Val(m_oThreePointRate(Game.Possession).Text) = 8 Then
                iPlane = 10
                iDisturb = 15
                iPRun = 15
                iHRun = 15
                iMRun = 45
            ElseIf Val(m_oThreePointRate(Game.Possession).Text) = 9 Then
                iPlane = 5
                iDisturb = 10
                iPRun = 15
                iHRun = 20
                iMRun = 50
            ElseIf Val(m_oThreePointRate(Game.Possession).Text) >= 10 Then
                iPlane = 5
                iDisturb = 5
                iPRun = 10
                iHRun = 20
                iMRun = 60
            End If
            iRandom = CShort(Int((100 * Rnd()) + 1))
            If iRandom <= iPlane Then
                iOffensePace = 1
            ElseIf iRandom > iPlane And iRandom <= iPlane + iDisturb Then
                iOffensePace = 2
            ElseIf iRandom > iPlane + iDisturb And iRandom <= iPlane + iDisturb + iPRun Then
                iOffensePace = 3
            ElseIf iRandom > iPlane + iDisturb + iPRun And iRandom <= iPlane + iDisturb + iPRun + iHRun Then
                iOffensePace = 4
            Else
                iOffensePace = 5
            End If
            'Push the pace late when trailing by a wide margin
            If Game.Half >= 2 And Game.Minutes < 3 Then
                If Game.Possession = 0 Then
                    If Game.ScoreAway - Game.ScoreHome > (Game.Minutes * 2) + 8 Then
                        iOffensePace = 5
                    End If
                Else
                    If Game.ScoreHome - Game.ScoreAway > (Game.Minutes * 2) + 8 Then
                        iOffensePace = 5
                    End If
                End If
            End If
        End If
        GetOffensePace = iOffensePace
    End Function

    ''' <summary>
    ''' Must run after the defense set is chosen, since every branch reads PlayCall.DefenseSet.
    ''' Codes 0 to 7 are free-lance or man sets, 8 to 10 are zone offenses, and a called play
    ''' becomes PlayCalled + 10. The method also updates PlayCall's flags, stage and version and
    ''' clears both teams' called plays.
    ''' </summary>
    Public Function GetOffenseSet() As Short
        Dim bSkip As Boolean = False
        Dim iOffenseSet As Short
        Dim iRandom As Short
        Dim iPlay As Short = 0
        Dim iSet As Short
        ' Against defense set 1, the offense free-lances (set 0) when a 1–100 roll is at or below
        ' the free-lance rate, read as a percentage, or when ShootThrees is 1. Against other
        ' defenses, free-lance is rolled only when no offensive set is fixed in the combo.
        If PlayCall.DefenseSet = 1 Then
            iRandom = CShort(Int((100 * Rnd()) + 1))
            If iRandom <= Val(m_oFreelanceRate(Game.Possession).Text) Or Teams(Game.Possession).ShootThrees = 1 Then
                iOffenseSet = 0
            ElseIf m_oOffensiveSets(Game.Possession).SelectedValue = 0 Then
                bSkip = True
            Else
                iOffenseSet = CShort(m_oOffensiveSets(Game.Possession).SelectedValue)
            End If
        ElseIf m_oOffensiveSets(Game.Possession).SelectedValue = 0 Then
            iRandom = CShort(Int((100 * Rnd()) + 1))
            If iRandom <= Val(m_oFreelanceRate(Game.Possession).Text) Then
                iOffenseSet = 0
            Else
                bSkip = True
            End If
        Else
            iOffenseSet = CShort(m_oOffensiveSets(Game.Possession).SelectedValue)
        End If
        If bSkip Then
            If PlayCall.DefenseSet = 1 Then
                iPlay = 0
                ' Weighted pick over offensive weights 1 to 7. For example, weights
                ' 10,20,0,0,0,0,10 total 40, and a roll of 25 passes the running totals 10 and 30,
                ' giving set 2. Setting iSet to 7 ends the loop after the first match. If every
                ' weight is 0 the roll is 1, nothing matches, and the set stays 0.
                For iSet = 1 To 7
                    iPlay = CShort(iPlay + Teams(Game.Possession).OffensiveSets(iSet))
                Next iSet
                iRandom = CShort(Int((iPlay * Rnd()) + 1))
                iPlay = 0
                For iSet = 1 To 7
                    iPlay = CShort(iPlay + Teams(Game.Possession).OffensiveSets(iSet))
                    If iRandom <= iPlay Then
                        iOffenseSet = iSet
                        iSet = 7
                    End If
                Next iSet
            ElseIf PlayCall.DefenseSet = 2 Then
                iOffenseSet = 9
            ElseIf PlayCall.DefenseSet = 3 Then
                iOffenseSet = 8
            Else
                iOffenseSet = 10
            End If
        End If
        ' For a side whose control flag is 0, defenses 2 to 5 always force the matching zone
        ' offense, even over a set fixed in the combo. Defense 1 and the presses leave the choice
        ' alone.
        If Game.Possession = 0 And HomeControl = 0 Then
            If PlayCall.DefenseSet = 2 Then
                iOffenseSet = 9
            ElseIf PlayCall.DefenseSet = 3 Then
                iOffenseSet = 8
            ElseIf PlayCall.DefenseSet = 4 Or PlayCall.DefenseSet = 5 Then
                iOffenseSet = 10
            End If
        ElseIf Game.Possession = 1 And VisitorControl = 0 Then
            If PlayCall.DefenseSet = 2 Then
                iOffenseSet = 9
            ElseIf PlayCall.DefenseSet = 3 Then
                iOffenseSet = 8
            ElseIf PlayCall.DefenseSet = 4 Or PlayCall.DefenseSet = 5 Then
                iOffenseSet = 10
            End If
        End If
        ' This reads the new iOffenseSet, not the OffenseSet that PlayCall held before it was
        ' picked.
        If Game.PlayerWithBall > 1 And Game.IsInbounds And iOffenseSet <= 7 Then
            iOffenseSet = 0
        End If
        ' SpecificPlay and MatchedPlay are set from PlayCalled before it is cleared below.
        ' MatchedPlay also holds when neither team called a play, provided both PlayerCalled(2)
        ' values are equal.
        If Teams(Game.Possession).PlayCalled > 0 Then
            PlayCall.SpecificPlay = True
        Else
            PlayCall.SpecificPlay = False
        End If
        If Teams(Game.Possession).PlayCalled = Teams(Game.Defenders).PlayCalled And Teams(Game.Possession).PlayerCalled(2) = Teams(Game.Defenders).PlayerCalled(2) Then
            PlayCall.MatchedPlay = True
        Else
            PlayCall.MatchedPlay = False
        End If
        ' A called play replaces every earlier choice, including the zone and inbound overrides.
        ' Its code is above 10, so it gets PlayVersion 0 and a blank label.
        If Teams(Game.Possession).PlayCalled > 0 Then
            iOffenseSet = CShort(Teams(Game.Possession).PlayCalled + 10)
        End If
        ' Clearing both sides makes a called play apply to this possession only.
        Teams(Game.Possession).PlayCalled = 0
        Teams(Game.Defenders).PlayCalled = 0
        PlayCall.PlayStage = 1
        If iOffenseSet > 0 And iOffenseSet <= 10 Then
            ' Only sets 1 to 10 get a random version from 1 to 4. Free-lance (0) and called plays
            ' get 0.
            PlayCall.PlayVersion = CShort(Int((4 * Rnd()) + 1))
        Else
            PlayCall.PlayVersion = 0
        End If
        With m_oSetLabel(Game.Possession)
            If iOffenseSet = 0 Then
                .Text = "none"
            ElseIf iOffenseSet = 1 Then
                .Text = "Motion"
            ElseIf iOffenseSet = 2 Then
                .Text = "Flex"
            ElseIf iOffenseSet = 3 Then
                .Text = "High Post"
            ElseIf iOffenseSet = 4 Then
                .Text = "Shuffle"
            ElseIf iOffenseSet = 5 Then
                .Text = "Princeton"
            ElseIf iOffenseSet = 6 Then
                .Text = "Triangle"
            ElseIf iOffenseSet = 7 Then
                .Text = "5 Out"
            ElseIf iOffenseSet = 8 Then
                .Text = "1-3-1 Zone Off"
            ElseIf iOffenseSet = 9 Then
                .Text = "2-3 Zone Off"
            ElseIf iOffenseSet = 10 Then
                .Text = "1-2-2 Zone Off"
            Else
                .Text = " "
            End If
        End With
        GetOffenseSet = iOffenseSet
    End Function
End Class
