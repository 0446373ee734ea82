' Part of the game-cast engine that plays in-game sounds, passes through clock state, and picks
' each possession's tactics by weighted random draws. Defense set, defensive pressure, offensive
' pace and offensive set each roll 1 to 100, or 1 to a weight total, against bands set by per-team
' slider text and combo selections. Those controls are indexed by GameClock.Defenders or
' GameClock.Possession, where 0 is the home side. The chosen set names go to labTeamSet, and team
' state such as LastDefense and PlayCalled is updated. GetOffenseSet reads CurrentPlay.DefenseSet,
' so the defense stored there when it runs drives the offensive choice.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class CGameCastEngine
	
	
	''' <summary>
	''' Per-team label, index 0 home and 1 away, showing the name of the set each side is currently
	''' running; both GetDefenseSet and GetOffenseSet write to it.
	''' </summary>
	Private labTeamSet As System.Windows.Forms.Label()
	''' <summary>
	''' Per-team strategy inputs read through Val, so non-numeric text counts as 0; pace,
	''' three-point rate and two pressure levels feed the draws below.
	''' </summary>
	Private labOffensePace As System.Windows.Forms.TextBox()
	Private labOffenseThrees As System.Windows.Forms.TextBox()
	Private labDefensePressure As System.Windows.Forms.TextBox()
	Private labDefensivePressure As System.Windows.Forms.TextBox()
	''' <summary>
	''' Per-team combo boxes whose SelectedValue picks a fixed set; 0 (and 11 for the press list)
	''' means let the engine choose.
	''' </summary>
	Private labPressureSel As System.Windows.Forms.ComboBox()
	Private labDefenseSel As System.Windows.Forms.ComboBox()
	Private labOffensiveSel As System.Windows.Forms.ComboBox()
    
	''' <summary>
	''' Maps a sound keyword to a wav under the application folder; an unknown keyword plays
	''' nothing.
	''' </summary>
	Private Sub ProcessSound(ByRef sSound As String)
		Dim iSelect As Short
		
		' Every sound, including the recursive crowd calls below, is skipped unless sound is
		' switched on with value 1.
		If g_iSound <> 1 Then Exit Sub
		
		If sSound = "buzzer" Then
			PlayInGameNonLoopSound(False, "\audio\ingame\buzzer.wav", sSound)
		ElseIf sSound = "horn" Then 
			PlayInGameNonLoopSound(True, "\audio\ingame\horn.wav", sSound)
		ElseIf sSound = "whistle" Then 
			PlayInGameNonLoopSound(True, "\audio\ingame\whistle.wav", sSound)
		ElseIf sSound = "dunk" Then 
			PlayInGameNonLoopSound(False, "\audio\ingame\dunk.wav", sSound)
			' Home scores add a crowd cheer and the scorer's name clip by calling this method
			' again; away scores get only the basket sound.
			If GameClock.Possession = 0 Then
				ProcessSound("cheer")
				ProcessSound("homeplayer")
			End If
		ElseIf sSound = "layup" Then 
			PlayInGameNonLoopSound(False, "\audio\ingame\dunk.wav", sSound)
			If GameClock.Possession = 0 Then
				ProcessSound("cheer")
				ProcessSound("homeplayer")
			End If
		ElseIf sSound = "make" Then 
			PlayInGameNonLoopSound(False, "\audio\ingame\made1.wav", sSound)
			If GameClock.Possession = 0 Then
				ProcessSound("cheer")
				ProcessSound("homeplayer")
			End If
		ElseIf sSound = "miss" Then 
			PlayInGameNonLoopSound(False, "\audio\ingame\miss4.wav", sSound)
		ElseIf sSound = "ftmake" Then 
			PlayInGameNonLoopSound(False, "\audio\ingame\ftmade.wav", sSound)
		ElseIf sSound = "ftmiss" Then 
			PlayInGameNonLoopSound(False, "\audio\ingame\ftmiss.wav", sSound)
		ElseIf sSound = "cheer" Then 
			PlayInGameNonLoopSound(False, "\audio\ingame\cheers1.wav", sSound)
		ElseIf sSound = "boo" Then 
			PlayInGameNonLoopSound(False, "\audio\ingame\boos1.wav", sSound)
		ElseIf sSound = "ohh" Then 
			PlayInGameNonLoopSound(False, "\audio\ingame\ohh.wav", sSound)
		ElseIf sSound = "chant" Then 
			' Int(Rnd * 10) + 1 gives 1 to 10, so a chant plays only 20% of the time; the second
			' draw of 1 to 5 splits it as 1-2 chant1, 3-4 chant2, 5 side-specific.
			iSelect = Int(Rnd * 10) + 1
			If iSelect <= 2 Then
				iSelect = Int(Rnd * 5) + 1
				If iSelect = 1 Then
					PlayInGameNonLoopSound(False, "\audio\ingame\chant1.wav", sSound)
				ElseIf iSelect = 2 Then 
					PlayInGameNonLoopSound(False, "\audio\ingame\chant1.wav", sSound)
				ElseIf iSelect = 3 Then 
					PlayInGameNonLoopSound(False, "\audio\ingame\chant2.wav", sSound)
				ElseIf iSelect = 4 Then 
					PlayInGameNonLoopSound(False, "\audio\ingame\chant2.wav", sSound)
				ElseIf iSelect = 5 Then 
					' The side-specific chant is the home team's own file when home has the ball,
					' falling back to chant1 if that file is absent; otherwise the defense chant
					' plays.
					If GameClock.Possession = 0 Then
						If fileExists(My.Application.Info.DirectoryPath & "/audio/ingame/team" & TeamList.Item(teams(0).TeamID).GetTeamAbbrev & "chant.wav") Then
							PlayInGameNonLoopSound(False, "/audio/ingame/team" & TeamList.Item(teams(0).TeamID).GetTeamAbbrev & "chant.wav", sSound)
						Else
							PlayInGameNonLoopSound(False, "\audio\ingame\chant1.wav", sSound)
						End If
					Else
						PlayInGameNonLoopSound(False, "\audio\ingame\defense.wav", sSound)
					End If
				End If
			End If
		ElseIf sSound = "homeplayer" Then 
			' Looks for a clip named firstname_lastname.wav in lower case for the player holding
			' the ball; players without a clip stay silent.
			If fileExists(My.Application.Info.DirectoryPath & "/audio/ingame/" & LCase(courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).FirstName) & "_" & LCase(courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName) & ".wav") Then
				PlayInGameNonLoopSound(False, "/audio/ingame/" & LCase(courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).FirstName) & "_" & LCase(courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName) & ".wav", sSound)
			End If
		End If
		
	End Sub
	Public ReadOnly Property IsEndOfGame() As Boolean
		Get
			
			IsEndOfGame = GameClock.IsEndOfGame
			
		End Get
	End Property
	Public ReadOnly Property IsStartOfGame() As Boolean
		Get
			
			IsStartOfGame = GameClock.IsStartOfGame
			
		End Get
	End Property
	Public ReadOnly Property IsDeadball() As Boolean
		Get
			
			IsDeadball = GameClock.IsDeadball
			
			' This getter updates the top bar whenever play is dead: it shows Play and enables
			' timeout buttons only for user-controlled sides with timeouts left. It never disables
			' them here.
			If GameClock.IsDeadball Then
				frmTopBar.butPlay.Visible = True
				If HomeControl = 1 Then
					If GameClock.HomeFullTimeOuts > 0 Then
						frmTopBar.butFullTimeout0.Enabled = True
					End If
					If GameClock.Home30sTimeOuts > 0 Then
						frmTopBar.but30Timeout0.Enabled = True
					End If
				End If
				If VisitorControl = 1 Then
					If GameClock.AwayFullTimeOuts > 0 Then
						frmTopBar.butFullTimeout1.Enabled = True
					End If
					If GameClock.Away30sTimeOuts > 0 Then
						frmTopBar.but30Timeout1.Enabled = True
					End If
				End If
			End If
			
		End Get
	End Property
	Public ReadOnly Property Minutes() As Short
		Get
			
			Minutes = GameClock.Minutes
			
		End Get
	End Property
	Public ReadOnly Property Half() As Short
		Get
			
			Half = GameClock.Half
			
		End Get
	End Property
	Public Function GetJumpBall(ByVal low As Integer, ByVal high As Integer) As Integer
        ' Compares the players in slot 5 of each side. A gap above 6 gives the jump outright to
        ' the taller side; a gap above 3 up to 6 lets the taller side win two draws in three.
        If courtPlayers(0, 5).Height - courtPlayers(1, 5).Height > 6 Then
            GetJumpBall = 0
        ElseIf courtPlayers(1, 5).Height - courtPlayers(0, 5).Height > 6 Then
            GetJumpBall = 1
        ElseIf courtPlayers(0, 5).Height - courtPlayers(1, 5).Height > 3 And courtPlayers(0, 5).Height - courtPlayers(1, 5).Height <= 6 Then
            ' Int(3 * Rnd) yields 0, 1 or 2 and only 2 goes to the shorter player; e.g. home 80 vs
            ' away 76 (gap 4) gives home the ball unless 2 is drawn.
            GetJumpBall = Int(3 * Rnd)
            If GetJumpBall = 2 Then
                GetJumpBall = 1
            Else
                GetJumpBall = 0
            End If
        ElseIf courtPlayers(1, 5).Height - courtPlayers(0, 5).Height > 3 And courtPlayers(1, 5).Height - courtPlayers(0, 5).Height <= 6 Then
            GetJumpBall = Int(3 * Rnd)
            If GetJumpBall = 2 Then
                GetJumpBall = 0
            Else
                GetJumpBall = 1
            End If
        Else
            ' Gaps of 3 or less are a toss-up of Int((high - low + 1) * Rnd), giving 0 to high -
            ' low without adding low; low 0, high 1 gives 0 or 1.
            GetJumpBall = Int((high - low + 1) * Rnd)
        End If
		
	End Function
	Public Function GetTimeOffClock(ByVal low As Integer, ByVal high As Integer)
		
		' Uniform whole number from low to high inclusive; low 5, high 10 gives Int(6 * Rnd) + 5,
		' so 5 to 10. With no As clause the result is returned as Object.
		GetTimeOffClock = (Int((high - low + 1) * Rnd) + low)
		
	End Function
	''' <summary>
	''' Chooses the defenders' set 1 to 10, where 1-5 are half-court defenses and 6-10 are presses.
	''' It records the choice in LastDefense and shows its name on the defenders' label.
	''' </summary>
	Public Function GetDefenseSet() As Short
		Dim PlayDefense As Boolean
		Dim PlayZone As Boolean
		Dim PlayPress As Boolean
		' USES THE DEFENDERS TEAM CHARACTERISTICS TO DETERMINE WHAT DEFENSE TO RUN
        ' CONSIDERS ZONE VS MANTOMAN AND PRESSING ZONE VS PRESSING MANTOMAN
        Dim iDefenseSet As Short
        Dim DefenseRan As Short
        Dim defenseRangeMax(5) As Short
        Dim rangeMax As Short
        Dim i As Short

        PlayPress = False
        PlayDefense = False
        PlayZone = False

        ' A press is considered only with the ball in the backcourt and not on an inbound, and
        ' only when the pressure slider is above 1.
        If GameClock.BallPosition = 0 And Not GameClock.IsInbounds Then
            If Val(labDefensePressure(GameClock.Defenders).Text) > 1 Then
                DefenseRan = Int(Rnd() * 100) + 1
                ' Pressure 10 always presses, 8-9 press on 75% of rolls, 6-7 on 50%, 4-5 on 25%;
                ' 2-3 never press on the roll and only press late, below.
                If Val(labDefensePressure(GameClock.Defenders).Text) = 10 Then
                    PlayPress = True
                ElseIf Val(labDefensePressure(GameClock.Defenders).Text) >= 8 Then
                    If DefenseRan <= 75 Then
                        PlayPress = True
                    End If
                ElseIf Val(labDefensePressure(GameClock.Defenders).Text) >= 6 Then
                    If DefenseRan <= 50 Then
                        PlayPress = True
                    End If
                ElseIf Val(labDefensePressure(GameClock.Defenders).Text) >= 4 Then
                    If DefenseRan <= 25 Then
                        PlayPress = True
                    End If
                ElseIf Val(labDefensePressure(GameClock.Defenders).Text) >= 2 Then
                    ' Low-pressure teams press from the second half on: with more than 1 and at
                    ' most 3 minutes left when trailing by more than 3, with 1 minute or less when
                    ' trailing at all.
                    If GameClock.Half >= 2 And (GameClock.Minutes <= 3 And GameClock.Minutes > 1) Then
                        If GameClock.Defenders = 0 Then
                            If GameClock.ScoreHome + 3 < GameClock.ScoreAway Then
                                PlayPress = True
                            End If
                        Else
                            If GameClock.ScoreAway + 3 < GameClock.ScoreHome Then
                                PlayPress = True
                            End If
                        End If
                    ElseIf GameClock.Half >= 2 And GameClock.Minutes <= 1 Then
                        If GameClock.Defenders = 0 Then
                            If GameClock.ScoreHome < GameClock.ScoreAway Then
                                PlayPress = True
                            End If
                        Else
                            If GameClock.ScoreAway < GameClock.ScoreHome Then
                                PlayPress = True
                            End If
                        End If
                    End If
                End If
                ' Press selection 11 hands the press choice to the weighted draw; any other value
                ' is used directly as the set number.
                If PlayPress = True Then
                    If labPressureSel(GameClock.Defenders).SelectedValue = 11 Then
                        PlayZone = True
                    Else
                        iDefenseSet = CShort(labPressureSel(GameClock.Defenders).SelectedValue)
                    End If
                Else
                    ' Selection 0 means automatic half-court choice; otherwise the fixed set is
                    ' used, even if it is a press number.
                    If labDefenseSel(GameClock.Defenders).SelectedValue = 0 Then
                        PlayDefense = True
                    Else
                        iDefenseSet = CShort(labDefenseSel(GameClock.Defenders).SelectedValue)
                    End If
                End If
            Else
                If labDefenseSel(GameClock.Defenders).SelectedValue = 0 Then
                    PlayDefense = True
                Else
                    iDefenseSet = CShort(labDefenseSel(GameClock.Defenders).SelectedValue)
                End If
            End If
        Else
            If labDefenseSel(GameClock.Defenders).SelectedValue = 0 Then
                PlayDefense = True
            Else
                iDefenseSet = CShort(labDefenseSel(GameClock.Defenders).SelectedValue)
            End If
        End If

        ' DETERMINE IF THE DEFENDING TEAM SHOULD PLAY MAN-TO-MAN OR ZONELY DEPENDING UPON A
        ' MIX FACTOR FROM THAT TEAM'S DEFENSESETS() CHARACTERISTICS.
        If PlayDefense Then
            ' Automatic half-court defense re-rolls on 20% of possessions, or when the last
            ' defense was none or a press (0 or above 5); otherwise it repeats LastDefense.
            DefenseRan = Int(Rnd() * 100) + 1

            If DefenseRan <= 20 Or teams(GameClock.Defenders).LastDefense = 0 Or teams(GameClock.Defenders).LastDefense > 5 Then
                ' DETERMINE THE TYPE OF DEFENSE AND EMPLOYMENT
                DefenseRan = Int(Rnd() * 100) + 1
                ' Builds cumulative bands from DefensiveSets(1..5); weights 50,20,10,10,10 give
                ' 50,70,80,90,100, so a roll of 65 picks set 2.
                rangeMax = 0
                For i = 1 To 5
                    defenseRangeMax(i) = teams(GameClock.Defenders).DefensiveSets(i) + rangeMax
                    rangeMax = rangeMax + teams(GameClock.Defenders).DefensiveSets(i)
                    Next i
                If DefenseRan <= defenseRangeMax(1) Then
                    iDefenseSet = 1
                ElseIf DefenseRan <= defenseRangeMax(2) Then
                    iDefenseSet = 2
                ElseIf DefenseRan <= defenseRangeMax(3) Then
                    iDefenseSet = 3
                ElseIf DefenseRan <= defenseRangeMax(4) Then
                    iDefenseSet = 4
                ElseIf DefenseRan <= defenseRangeMax(5) Then
                    iDefenseSet = 5
                Else
                    ' Rolls above the last band, possible when the weights total under 100, fall
                    ' back to man-to-man.
                    iDefenseSet = 1
                End If
            Else
                ' OR, STICK WITH THE PLAYED DEFENSE
                iDefenseSet = teams(GameClock.Defenders).LastDefense
            End If
        ElseIf PlayZone Then
            ' Press draw works the same way over DefensiveSets(6..10), mapping band 1 to set 6
            ' through band 5 to set 10, with set 6 as the fallback.
            DefenseRan = Int(Rnd() * 100) + 1
            rangeMax = 0
            For i = 1 To 5
                defenseRangeMax(i) = teams(GameClock.Defenders).DefensiveSets(i + 5) + rangeMax
                rangeMax = rangeMax + teams(GameClock.Defenders).DefensiveSets(i + 5)
            Next i
            If DefenseRan <= defenseRangeMax(1) Then
                iDefenseSet = 6
            ElseIf DefenseRan <= defenseRangeMax(2) Then
                iDefenseSet = 7
            ElseIf DefenseRan <= defenseRangeMax(3) Then
                iDefenseSet = 8
            ElseIf DefenseRan <= defenseRangeMax(4) Then
                iDefenseSet = 9
            ElseIf DefenseRan <= defenseRangeMax(5) Then
                iDefenseSet = 10
            Else
                iDefenseSet = 6
            End If
        End If

        ' A computer-controlled side flagged with IntFoul switches any half-court set to man press
        ' in the backcourt outside inbounds; user-controlled sides keep their choice.
        If iDefenseSet <= 5 Then
            If teams(GameClock.Defenders).IntFoul = 1 And (GameClock.BallPosition = 0 And Not GameClock.IsInbounds) Then
                If GameClock.Defenders = 0 And HomeControl = 0 Then
                    iDefenseSet = 6
                ElseIf GameClock.Defenders = 1 And VisitorControl = 0 Then
                    iDefenseSet = 6
                End If
            End If
        End If
        ' Stored so the next call can keep the same half-court defense on 80% of possessions.
        teams(GameClock.Defenders).LastDefense = iDefenseSet


        ' Only sets 1 to 10 have names; any other value leaves the label text unchanged.
        With labTeamSet(GameClock.Defenders)

            If iDefenseSet = 1 Then
                .Text = "Man-to-Man"
            ElseIf iDefenseSet = 2 Then
                .Text = "2-3 Zone"
            ElseIf iDefenseSet = 3 Then
                .Text = "1-3-1 Zone"
            ElseIf iDefenseSet = 4 Then
                .Text = "1-2-2 Zone"
            ElseIf iDefenseSet = 5 Then
                .Text = "3-2 Zone"
            ElseIf iDefenseSet = 6 Then
                .Text = "Man Press"
            ElseIf iDefenseSet = 7 Then
                .Text = "1-2-1-1 Press"
            ElseIf iDefenseSet = 8 Then
                .Text = "1-2-2 Press"
            ElseIf iDefenseSet = 9 Then
                .Text = "2-2-1 Press"
            ElseIf iDefenseSet = 10 Then
                .Text = "Half Ct Trap"
            End If

        End With

        GetDefenseSet = iDefenseSet

	End Function
	''' <summary>
	''' Returns 2, 3 or 4 by rolling 1 to 100 against two bands from the defensive pressure slider:
	''' the first MediumAgg points give 2, the next HardAgg give 3, and the rest give 4.
	''' </summary>
	Public Function GetDefensePressure() As Short
		Dim Aggressive As Boolean
		Dim iDefensePressure As Short
		Dim DefenseRan As Short
		Dim MediumAgg As Short
		Dim HardAgg As Short
		
		Aggressive = True
		If Aggressive Then
			' Level 3, for example, sets 40/40, so rolls 1-40 give 2, 41-80 give 3 and 81-100 give
			' 4; levels 1 and below never reach 4.
			If Val(labDefensivePressure(GameClock.Defenders).Text) <= 1 Then
				MediumAgg = 80
				HardAgg = 20
				iDefensePressure = 0
			ElseIf Val(labDefensivePressure(GameClock.Defenders).Text) = 2 Then
				MediumAgg = 60
				HardAgg = 30
				iDefensePressure = 10
			ElseIf Val(labDefensivePressure(GameClock.Defenders).Text) = 3 Then
				MediumAgg = 40
				HardAgg = 40
				iDefensePressure = 20
			ElseIf Val(labDefensivePressure(GameClock.Defenders).Text) = 4 Then
				MediumAgg = 30
				HardAgg = 50
				iDefensePressure = 20
			ElseIf Val(labDefensivePressure(GameClock.Defenders).Text) = 5 Then
				MediumAgg = 25
				HardAgg = 55
				iDefensePressure = 20
			ElseIf Val(labDefensivePressure(GameClock.Defenders).Text) = 6 Then
				MediumAgg = 20
				HardAgg = 55
				iDefensePressure = 25
			ElseIf Val(labDefensivePressure(GameClock.Defenders).Text) = 7 Then
				MediumAgg = 20
				HardAgg = 40
				iDefensePressure = 40
			ElseIf Val(labDefensivePressure(GameClock.Defenders).Text) = 8 Then
				MediumAgg = 20
				HardAgg = 50
				iDefensePressure = 30
			ElseIf Val(labDefensivePressure(GameClock.Defenders).Text) = 9 Then
				MediumAgg = 10
				HardAgg = 30
				iDefensePressure = 60
			ElseIf Val(labDefensivePressure(GameClock.Defenders).Text) <= 10 Then
				MediumAgg = 0
				HardAgg = 20
				iDefensePressure = 80
			End If
			DefenseRan = Int(Rnd() * 100) + 1
			If DefenseRan <= MediumAgg Then
				GetDefensePressure = 2
			ElseIf DefenseRan > MediumAgg And DefenseRan <= MediumAgg + HardAgg Then 
				GetDefensePressure = 3
			Else
				GetDefensePressure = 4
			End If
		End If
		
	End Function
	''' <summary>
	''' Returns pace 1 to 5 from five weights per slider level, each level totalling 100, with
	''' higher levels shifting weight from slow toward the fastest bucket.
	''' </summary>
	Public Function GetOffensePace() As Short
		
		Dim Aggressive As Boolean
		Dim PaceRan As Short
		Dim Slow As Short
		Dim Med As Short
		Dim Fast As Short
		Dim Hurry As Short
		Dim Instant As Short
		
		
		Aggressive = True
		If Aggressive Then
			' Level 1 or lower gives 60/35/5/0/0, so paces 4 and 5 cannot occur; level 10 or
			' higher gives 5/5/10/20/60.
			If Val(labOffensePace(GameClock.Possession).Text) <= 1 Then
				Slow = 60
				Med = 35
				Fast = 5
				Hurry = 0
				Instant = 0
			ElseIf Val(labOffensePace(GameClock.Possession).Text) = 2 Then
				Slow = 50
				Med = 35
				Fast = 10
				Hurry = 5
				Instant = 0
			ElseIf Val(labOffensePace(GameClock.Possession).Text) = 3 Then
				Slow = 40
				Med = 35
				Fast = 15
				Hurry = 5
				Instant = 5
			ElseIf Val(labOffensePace(GameClock.Possession).Text) = 4 Then
				Slow = 35
				Med = 30
				Fast = 20
				Hurry = 10
				Instant = 5
			ElseIf Val(labOffensePace(GameClock.Possession).Text) = 5 Then
				Slow = 25
				Med = 30
				Fast = 20
				Hurry = 10
				Instant = 15
			ElseIf Val(labOffensePace(GameClock.Possession).Text) = 6 Then
				Slow = 20
				Med = 25
				Fast = 20
				Hurry = 15
				Instant = 20
			ElseIf Val(labOffensePace(GameClock.Possession).Text) = 7 Then
				Slow = 15
				Med = 20
				Fast = 15
				Hurry = 20
				Instant = 30
			ElseIf Val(labOffensePace(GameClock.Possession).Text) = 8 Then
				Slow = 10
				Med = 15
				Fast = 15
				Hurry = 15
				Instant = 45
			ElseIf Val(labOffensePace(GameClock.Possession).Text) = 9 Then
				Slow = 5
				Med = 10
				Fast = 15
				Hurry = 20
				Instant = 50
			ElseIf Val(labOffensePace(GameClock.Possession).Text) >= 10 Then
				Slow = 5
				Med = 5
				Fast = 10
				Hurry = 20
				Instant = 60
			End If
			' Rolls 1 to 100 and walks the cumulative bands; e.g. level 4 bands end at 35, 65, 85,
			' 95, so a roll of 90 gives pace 4.
			PaceRan = Int(Rnd() * 100) + 1
			If PaceRan <= Slow Then
				GetOffensePace = 1
			ElseIf PaceRan > Slow And PaceRan <= Slow + Med Then 
				GetOffensePace = 2
			ElseIf PaceRan > Slow + Med And PaceRan <= Slow + Med + Fast Then 
				GetOffensePace = 3
			ElseIf PaceRan > Slow + Med + Fast And PaceRan <= Slow + Med + Fast + Hurry Then 
				GetOffensePace = 4
			Else
				GetOffensePace = 5
			End If
			
			' Late-game hurry: from the second half on with under 3 minutes left, the side with
			' the ball plays pace 5 when trailing by more than Minutes * 2 + 8, e.g. down 13 with
			' 2 minutes left (limit 12).
			If GameClock.Half >= 2 And GameClock.Minutes < 3 Then
				If GameClock.Possession = 0 Then
					If GameClock.ScoreAway - GameClock.ScoreHome > GameClock.Minutes * 2 + 8 Then
						GetOffensePace = 5
					End If
				Else
					If GameClock.ScoreHome - GameClock.ScoreAway > GameClock.Minutes * 2 + 8 Then
						GetOffensePace = 5
					End If
				End If
			End If
			
		End If
		
	End Function
	''' <summary>
	''' Picks the offensive set: 0 means no set, 1-7 are half-court sets, 8-10 are zone offenses,
	''' and above 10 are called plays. It also resets play state for the new possession.
	''' </summary>
	Public Function GetOffenseSet() As Short
		Dim RunPlay As Boolean
		Dim iOffenseSet As Short
		Dim OffenseRan As Short
		Dim OffenseSetAdd As Short
		Dim GetOffenseSet_i As Short
		RunPlay = False
		
		OffenseSetAdd = 0
		
		' Against man-to-man, the three-point roll or the ShootThrees flag means no set, ahead of
		' any combo choice; against other defenses a fixed combo choice skips the three-point roll
		' entirely.
		If CurrentPlay.DefenseSet = 1 Then
			OffenseRan = Int(Rnd() * 100) + 1
			If OffenseRan <= Val(labOffenseThrees(GameClock.Possession).Text) Or teams(GameClock.Possession).ShootThrees = 1 Then
				iOffenseSet = 0
			ElseIf labOffensiveSel(GameClock.Possession).SelectedValue = 0 Then 
				RunPlay = True
			Else
				iOffenseSet = CShort(labOffensiveSel(GameClock.Possession).SelectedValue)
			End If
		ElseIf labOffensiveSel(GameClock.Possession).SelectedValue = 0 Then 
			' With automatic selection against a zone or press, a roll within the three-point rate
			' means no set; otherwise a set is drawn below.
			OffenseRan = Int(Rnd() * 100) + 1
			If OffenseRan <= Val(labOffenseThrees(GameClock.Possession).Text) Then
				iOffenseSet = 0
			Else
				RunPlay = True
			End If
		Else
			iOffenseSet = CShort(labOffensiveSel(GameClock.Possession).SelectedValue)
		End If
		
		' DETERMINE PLAY SET
		If RunPlay Then
			' Against man-to-man the set is drawn with weights OffensiveSets(1..7): the weights
			' are totalled, then 1 to the total is rolled and the sets are walked cumulatively.
			If CurrentPlay.DefenseSet = 1 Then
				OffenseSetAdd = 0
				For GetOffenseSet_i = 1 To 7
					OffenseSetAdd = OffenseSetAdd + teams(GameClock.Possession).OffensiveSets(GetOffenseSet_i)
				Next GetOffenseSet_i
				' Weights 3,2,0,... total 5; a roll of 4 passes the first band at 3 and lands in
				' the second at 5, giving set 2. If every weight is 0 the roll is 1, no band
				' reaches it, and the set stays 0.
				OffenseRan = Int(Rnd() * OffenseSetAdd) + 1
				OffenseSetAdd = 0
				For GetOffenseSet_i = 1 To 7
					OffenseSetAdd = OffenseSetAdd + teams(GameClock.Possession).OffensiveSets(GetOffenseSet_i)
					If OffenseRan <= OffenseSetAdd Then
						iOffenseSet = GetOffenseSet_i
						' Setting the loop variable to 7 makes Next step it to 8, ending the loop
						' after the first matching band.
						GetOffenseSet_i = 7
					End If
				Next GetOffenseSet_i
			Else
				' Against other defenses the zone offense follows the defense: 2-3 zone gives 9,
				' 1-3-1 gives 8, and anything else, including presses, gives 10.
				If CurrentPlay.DefenseSet = 2 Then
					iOffenseSet = 9
				ElseIf CurrentPlay.DefenseSet = 3 Then 
					iOffenseSet = 8
				Else
					iOffenseSet = 10
				End If
			End If
		End If
		
		' A computer-controlled offense facing a half-court zone (2 to 5) always runs the matching
		' zone offense, overriding the three-point roll and any combo choice; man-to-man and
		' presses keep the earlier result.
		If GameClock.Possession = 0 And HomeControl = 0 Then
			If CurrentPlay.DefenseSet = 2 Then
				iOffenseSet = 9
			ElseIf CurrentPlay.DefenseSet = 3 Then 
				iOffenseSet = 8
			ElseIf (CurrentPlay.DefenseSet = 4) Or (CurrentPlay.DefenseSet = 5) Then 
				iOffenseSet = 10
			End If
		ElseIf GameClock.Possession = 1 And VisitorControl = 0 Then 
			If CurrentPlay.DefenseSet = 2 Then
				iOffenseSet = 9
			ElseIf CurrentPlay.DefenseSet = 3 Then 
				iOffenseSet = 8
			ElseIf (CurrentPlay.DefenseSet = 4) Or (CurrentPlay.DefenseSet = 5) Then 
				iOffenseSet = 10
			End If
		End If
		
		' DON'T CALL A SET IF THE BALL IS TIED UP BECAUSE OF AN INBOUND SITUATION
		If GameClock.PlayerWithBall > 1 And GameClock.IsInbounds And iOffenseSet <= 7 Then iOffenseSet = 0
		
		' Both flags must be set before PlayCalled is cleared below. MatchedPlay needs equal
		' PlayCalled values and equal PlayerCalled(2), which also holds when neither side called a
		' play.
		If teams(GameClock.Possession).PlayCalled > 0 Then
			CurrentPlay.SpecificPlay = True
		Else
			CurrentPlay.SpecificPlay = False
		End If
		
		If teams(GameClock.Possession).PlayCalled = teams(GameClock.Defenders).PlayCalled And teams(GameClock.Possession).PlayerCalled(2) = teams(GameClock.Defenders).PlayerCalled(2) Then
			CurrentPlay.MatchedPlay = True
		Else
			CurrentPlay.MatchedPlay = False
		End If
		
		' A called play replaces the set as PlayCalled + 10, so play 1 becomes set 11. Clearing
		' both teams' calls makes a call last one possession only.
		If teams(GameClock.Possession).PlayCalled > 0 Then iOffenseSet = teams(GameClock.Possession).PlayCalled + 10
		teams(GameClock.Possession).PlayCalled = 0
		teams(GameClock.Defenders).PlayCalled = 0
		CurrentPlay.PlayStage = 1
		' Only sets 1 to 10 get a random variant 1 to 4; no set and called plays use variant 0.
		If iOffenseSet > 0 And iOffenseSet <= 10 Then
			CurrentPlay.PlayVersion = Int(Rnd() * 4) + 1
		Else
			CurrentPlay.PlayVersion = 0
		End If

        With labTeamSet(GameClock.Possession)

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
                ' Called plays (above 10) have no name and show a single space.
                .Text = " "
            End If

        End With

        Return iOffenseSet
	End Function
End Class
