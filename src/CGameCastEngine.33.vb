Option Strict Off
Option Explicit On

Partial Public Class CGameCastEngine

    ''' <summary>
    ''' Called by frmPreGame before Initialize. Sizes the sub matrix and ties every control array
    ''' of the engine to the controls of frmGameCast: index 0 is the home side and 1 the visitor,
    ''' the player rows run 1 to 5 (1 to 10 over both strategy panels).
    ''' </summary>
    Public Sub InitializeScreen()

        ReDim hcx(1, 5)

        PlayerNamesBody = New System.Collections.ArrayList
        PlayerNamesBody0 = New System.Collections.ArrayList
        CoachPlaceHolder = New System.Collections.ArrayList
        CoachPlaceHolder0 = New System.Collections.ArrayList
        PlayCalledPlaceHolder1 = New System.Collections.ArrayList
        PlayCalledPlaceHolder2 = New System.Collections.ArrayList
        PlayCalledPlaceHolder3 = New System.Collections.ArrayList
        PlayCalledPlaceHolder4 = New System.Collections.ArrayList

        With frmGameCast
            'team box score labels
            labOffRebs = New Label() {.labOffRebs0, .labOffRebs1}
            labRebs = New Label() {.labRebs0, .labRebs1}
            labBlocks = New Label() {.labBlocks0, .labBlocks1}
            labSteals = New Label() {.labSteals0, .labSteals1}
            labTurnovers = New Label() {.labTurnovers0, .labTurnovers1}
            labFG = New Label() {.labFG0, .labFG1}
            labFGPct = New Label() {.labFGPct0, .labFGPct1}
            labFT = New Label() {.labFT0, .labFT1}
            labFTPct = New Label() {.labFTPct0, .labFTPct1}
            lab3P = New Label() {.lab3P0, .lab3P1}
            lab3PPct = New Label() {.lab3PPct0, .lab3PPct1}

            'strategy page, one control per team
            Checkbox51 = New CheckBox() {.chkFoul0, .chkFoul1}
            Checkbox52 = New CheckBox() {.chkShootThrees0, .chkShootThrees1}
            Checkbox53 = New CheckBox() {.chk2For10, .chk2For11}
            Checkbox54 = New CheckBox() {.chkLastShot0, .chkLastShot1}
            hfa = Checkbox51
            hfb = Checkbox52
            hfc = Checkbox53
            hfd = Checkbox54

            TextBox58 = New TextBox() {.txtOffPace0, .txtOffPace1}
            TextBox60 = New TextBox() {.txtCrashOffReb0, .txtCrashOffReb1}
            TextBox61 = New TextBox() {.txtCrashDefReb0, .txtCrashDefReb1}
            TextBox62 = New TextBox() {.txtTransOff0, .txtTransOff1}
            TextBox63 = New TextBox() {.txtFullCtD0, .txtFullCtD1}
            TextBox64 = New TextBox() {.txtDefIntensity0, .txtDefIntensity1}
            mawayFoulOutReplace = TextBox60
            mhomeFoulOutReplace = TextBox61
            labOffensePace = TextBox58
            labDefensePressure = TextBox63
            labDefensivePressure = TextBox64
            labOffenseThrees = TextBox62

            labTeamSet = New Label() {.labPlay0, .labPlay1}
            labPressureSel = New ComboBox() {.cmbPressureSet0, .cmbPressureSet1}
            labDefenseSel = New ComboBox() {.cmbDefSet0, .cmbDefSet1}
            labOffensiveSel = New ComboBox() {.cmbOffSet0, .cmbOffSet1}
            BBAAA = New ComboBox() {.cmbOffFocus0, .cmbOffFocus1}

            'strategy page, one control per player row
            cmbDefense0 = New ComboBox() {Nothing, .cmbHomeDefender1, .cmbHomeDefender2, .cmbHomeDefender3, .cmbHomeDefender4, .cmbHomeDefender5}
            cmbDefense1 = New ComboBox() {Nothing, .cmbAwayDefender1, .cmbAwayDefender2, .cmbAwayDefender3, .cmbAwayDefender4, .cmbAwayDefender5}
            Checkbox55 = New CheckBox() {Nothing, .chkHomeDouble1, .chkHomeDouble2, .chkHomeDouble3, .chkHomeDouble4, .chkHomeDouble5}
            Checkbox56 = New CheckBox() {Nothing, .chkAwayDouble1, .chkAwayDouble2, .chkAwayDouble3, .chkAwayDouble4, .chkAwayDouble5}
            MiniLabel = New Label() {Nothing, .labOppPlayer1, .labOppPlayer2, .labOppPlayer3, .labOppPlayer4, .labOppPlayer5, .labOppPlayer6, .labOppPlayer7, .labOppPlayer8, .labOppPlayer9, .labOppPlayer10}
            PctTotalLen0 = New PictureBox() {Nothing, .imgHSlider1, .imgHSlider2, .imgHSlider3, .imgHSlider4, .imgHSlider5, .imgHSlider6}
            PctTotalLen1 = New PictureBox() {Nothing, .imgVSlider1, .imgVSlider2, .imgVSlider3, .imgVSlider4, .imgVSlider5, .imgVSlider6}
        End With

    End Sub

    ''' <summary>
    ''' Reads the lineups the user set on the sub page (frmGameCast.GetHomeLineup/GetAwayLineup)
    ''' into the court slots. A changed slot gives its player and his stats back to the roster and
    ''' takes the new player from the roster, keeping the slot's DefendedBy, as CheckForSubs does.
    ''' </summary>
    Public Sub UpdateFromSubPage()
        Dim team As Short
        Dim slot As Short
        Dim playerIndex As Short
        Dim lineupID As Short
        Dim defendedBy As Short

        For team = 0 To 1
            For slot = 1 To 5
                If team = 0 Then
                    lineupID = frmGameCast.GetHomeLineup(slot)
                Else
                    lineupID = frmGameCast.GetAwayLineup(slot)
                End If

                If lineupID > 0 And lineupID <> courtPlayers(team, slot).PlayerID Then
                    'the player leaving the floor goes back to the roster with his game stats
                    For playerIndex = 1 To teams(team).NumPlayers
                        If rosterPlayers(team, playerIndex).PlayerID = courtPlayers(team, slot).PlayerID Then
                            rosterPlayers(team, playerIndex) = courtPlayers(team, slot)
                            rosterPlayerStats(team, playerIndex) = courtPlayerStats(team, slot)
                        End If
                    Next playerIndex

                    For playerIndex = 1 To teams(team).NumPlayers
                        If rosterPlayers(team, playerIndex).PlayerID = lineupID Then
                            defendedBy = courtPlayers(team, slot).DefendedBy
                            courtPlayers(team, slot) = rosterPlayers(team, playerIndex)
                            courtPlayerStats(team, slot) = rosterPlayerStats(team, playerIndex)
                            courtPlayers(team, slot).DefendedBy = defendedBy
                            playerIndex = teams(team).NumPlayers 'Stop Looping
                        End If
                    Next playerIndex
                End If
                hcx(team, slot) = courtPlayers(team, slot).PlayerID
            Next slot
        Next team

    End Sub

    ''' <summary>
    ''' Writes the players now on the floor to the sub page: the lineup slots, the names, fouls
    ''' and energy bars of rows 1 to 5 (home) and 6 to 10 (visitor).
    ''' </summary>
    Private Sub UpdateToSubPage()
        Dim team As Short
        Dim slot As Short
        Dim row As Short

        With frmGameCast
            For team = 0 To 1
                For slot = 1 To 5
                    row = slot + team * 5
                    If team = 0 Then
                        .SetHomeLineup(courtPlayers(team, slot).PlayerID, slot)
                    Else
                        .SetAwayLineup(courtPlayers(team, slot).PlayerID, slot)
                    End If
                    .labPlayerName(row).Text = courtPlayers(team, slot).PlayerName
                    .labPFs(row).Text = CStr(courtPlayerStats(team, slot).Fouls)
                    If courtPlayers(team, slot).Rating_CurrentEnergy > 0 Then
                        .imgEN(row).Width = Int(courtPlayers(team, slot).Rating_CurrentEnergy)
                    Else
                        .imgEN(row).Width = 0
                    End If
                Next slot
            Next team
        End With

    End Sub

    ''' <summary>
    ''' A fast-break shooter drew the foul: the guarding defender (CorrectDefenderRating) is the
    ''' fouler for the play text. The foul counts themselves are kept by the caller.
    ''' </summary>
    Private Sub SetupDefenseFoul()
        ShotBlocker1 = CorrectDefenderRating
        doPlayText("Foul")
    End Sub

    ''' <summary>
    ''' The ball handler lost the ball to an offensive mistake. His defender is recorded in
    ''' ShotBlocker1, and a dribble or drive counts as a drive faced and stopped by him.
    ''' </summary>
    Private Sub CalculateDriveStats()
        ShotBlocker1 = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy

        If ShotBlocker1 > 0 And CurrentPlay.PlayerDecision <> "Shot" And CurrentPlay.PlayerDecision <> "Pass" Then
            courtPlayerStats(GameClock.Defenders, ShotBlocker1).DrivesFaced = courtPlayerStats(GameClock.Defenders, ShotBlocker1).DrivesFaced + 1
            courtPlayerStats(GameClock.Defenders, ShotBlocker1).DrivesStopped = courtPlayerStats(GameClock.Defenders, ShotBlocker1).DrivesStopped + 1
        End If
    End Sub

    ''' <summary>
    ''' True when the ball handler reads the play and makes the designed pass. The chance is his
    ''' IQ, averaged with his awareness of the offence being run for the sets that have one (1 to
    ''' 10).
    ''' </summary>
    Private Function DoCPUCheck() As Boolean
        Dim chance As Short
        Dim roll As Short

        chance = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_IQ
        If CurrentPlay.OffenseSet >= 1 And CurrentPlay.OffenseSet <= 10 Then
            chance = Int((chance + courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_OffenseAware(CurrentPlay.OffenseSet)) / 2)
        End If

        roll = Int(Rnd() * 100) + 1
        DoCPUCheck = (roll <= chance)
    End Function

    ''' <summary>
    ''' The shot is good. A shooter cannot assist his own basket, so a potential assist that still
    ''' names him is cleared before DetermineShotResult credits it.
    ''' </summary>
    Private Sub MakeTheShot()
        If GameClock.PotentialAssistBy = GameClock.PlayerWithBall Then
            GameClock.PotentialAssistBy = 0
        End If
    End Sub

    ''' <summary>
    ''' A new possession starts its own count of the seconds taken off the clock.
    ''' </summary>
    Private Sub RestartWaitTimers()
        GameClock.TimeOffClock = 0
    End Sub

End Class
