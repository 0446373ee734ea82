Option Strict Off
Option Explicit On

Partial Public Class CGameCastEngine

    ''' <summary>
    ''' Called by frmPreGame before Initialize. Sizes the sub matrix and ties every control array
    ''' of the engine to the controls of frmGameCast: index 0 is the home side and 1 the visitor,
    ''' the player rows run 1 to 5 (1 to 10 over both strategy panels).
    ''' </summary>
    Public Sub InitializeScreen()

        ReDim SubLineup(1, 5)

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
            IntFoulBoxes = Checkbox51
            ShootThreesBoxes = Checkbox52
            FullCourtPressBoxes = Checkbox53
            ProtectLeadBoxes = Checkbox54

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
            OffFocusCombos = New ComboBox() {.cmbOffFocus0, .cmbOffFocus1}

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
                SubLineup(team, slot) = courtPlayers(team, slot).PlayerID
            Next slot
        Next team

    End Sub

    ''' <summary>
    ''' Brings the box score up to date for the half-time and post-game pages (DisplayConclusion):
    ''' each player's line, from his court slot while he is on the floor, goes into the two
    ''' box-score tables (HomeBoxTable home, AwayBoxTable visitor), and the team totals into HomeTotalPoints to HomeTotalFouls (home) and
    ''' AwayTotalPoints to AwayTotalFouls (visitor), in the order points, FG, FT, 3P, assists, rebounds, steals,
    ''' blocks, turnovers, fouls.
    ''' </summary>
    Private Sub UpdateToSubPage()
        Dim team, j, k As Short
        Dim Row As PlayerStats
        Dim Tot(1, 13) As Short
        Dim Table As System.Data.DataTable

        If HomeBoxTable Is Nothing Then HomeBoxTable = New System.Data.DataTable
        If AwayBoxTable Is Nothing Then AwayBoxTable = New System.Data.DataTable
        For team = 0 To 1
            If team = 0 Then Table = HomeBoxTable Else Table = AwayBoxTable
            Table.Clear()
            If Table.Columns.Count = 0 Then
                For Each ColName As String In New String() {"#", "ID", "Player", "Min", "Pts", "PF", "FG", "FG%", "3P", "3P%", "FT", "FT%", "OR", "Reb", "Ast", "Stl", "Blk", "TO", "GS", "Touches", "Charges", "TOF", "Techs", "DF", "PA"}
                    Table.Columns.Add(ColName)
                Next
            End If
            For j = 1 To teams(team).NumPlayers
                Row = rosterPlayerStats(team, j)
                For k = 1 To 5
                    If courtPlayers(team, k).PlayerID = rosterPlayers(team, j).PlayerID Then Row = courtPlayerStats(team, k)
                Next k
                Tot(team, 0) += Row.Points
                Tot(team, 1) += Row.FGM
                Tot(team, 2) += Row.FGA
                Tot(team, 3) += Row.FTM
                Tot(team, 4) += Row.FTA
                Tot(team, 5) += Row.FGM3
                Tot(team, 6) += Row.FGA3
                Tot(team, 7) += Row.Assists
                Tot(team, 8) += Row.ORebs
                Tot(team, 9) += Row.DRebs
                Tot(team, 10) += Row.Steals
                Tot(team, 11) += Row.Blocks
                Tot(team, 12) += Row.Turnovers
                Tot(team, 13) += Row.Fouls
                Table.Rows.Add(New Object() {rosterPlayers(team, j).JerseyNumber, rosterPlayers(team, j).PlayerID, rosterPlayers(team, j).PlayerName, Int(Row.SecondsPlayed / 60), Row.Points, Row.Fouls, _
                    Row.FGM & "-" & Row.FGA, ShotPct(Row.FGM, Row.FGA), Row.FGM3 & "-" & Row.FGA3, ShotPct(Row.FGM3, Row.FGA3), Row.FTM & "-" & Row.FTA, ShotPct(Row.FTM, Row.FTA), _
                    Row.ORebs, Row.ORebs + Row.DRebs, Row.Assists, Row.Steals, Row.Blocks, Row.Turnovers, Row.GamesStarted, Row.Touches, Row.Charges, Row.TOForced, Row.Techs, Row.DrivesFaced, Row.PointsAllowed})
            Next j
        Next team

        HomeTotalPoints = Tot(0, 0) : HomeTotalFGM = Tot(0, 1) : HomeTotalFGA = Tot(0, 2) : HomeTotalFTM = Tot(0, 3) : HomeTotalFTA = Tot(0, 4) : HomeTotalFGM3 = Tot(0, 5) : HomeTotalFGA3 = Tot(0, 6)
        HomeTotalAssists = Tot(0, 7) : HomeTotalORebs = Tot(0, 8) : HomeTotalDRebs = Tot(0, 9) : HomeTotalSteals = Tot(0, 10) : HomeTotalBlocks = Tot(0, 11) : HomeTotalTurnovers = Tot(0, 12) : HomeTotalFouls = Tot(0, 13)
        AwayTotalPoints = Tot(1, 0) : AwayTotalFGM = Tot(1, 1) : AwayTotalFGA = Tot(1, 2) : AwayTotalFTM = Tot(1, 3) : AwayTotalFTA = Tot(1, 4) : AwayTotalFGM3 = Tot(1, 5) : AwayTotalFGA3 = Tot(1, 6)
        AwayTotalAssists = Tot(1, 7) : AwayTotalORebs = Tot(1, 8) : AwayTotalDRebs = Tot(1, 9) : AwayTotalSteals = Tot(1, 10) : AwayTotalBlocks = Tot(1, 11) : AwayTotalTurnovers = Tot(1, 12) : AwayTotalFouls = Tot(1, 13)
    End Sub

    Private Function ShotPct(ByVal Made As Short, ByVal Tried As Short) As String
        If Tried > 0 Then ShotPct = Format(Made / Tried, ".000") Else ShotPct = ".000"
    End Function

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
