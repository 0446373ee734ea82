Option Strict Off
Option Explicit On

Partial Public Class CGameEngine
    ' Engine arrays that had no declaration in any piece.
    Private chkFoulsOn() As CheckBox

#Region "Screen"

    ''' <summary>
    ''' Collects the game screen's controls into the engine's control arrays. Arrays indexed by
    ''' team hold entries 0 and 1, arrays indexed by court slot hold entries 1 to 5. A control that
    ''' the screen lacks is replaced by one that is shown nowhere, so its state is still kept.
    ''' </summary>
    Public Sub InitializeScreen()
        Dim i As Short

        ReDim PlayerImagesHome(5)
        ReDim PlayerImagesAway(5)
        ReDim LabelHome(5)
        ReDim LabelVisitor(5)
        ReDim HomeDots(5)
        ReDim AwayDots(5)
        ReDim HomeNum(5)
        ReDim AwayNum(5)
        ReDim HomeEne(5)
        ReDim AwayEne(5)
        ReDim chkArray(5)
        ReDim chkArray2(5)
        ReDim cmbPlayerDef(5)
        ReDim cmbPlayerOff(5)
        For i = 1 To 5
            PlayerImagesHome(i) = ScreenControl("imgHome" & i, GetType(PictureBox))
            PlayerImagesAway(i) = ScreenControl("imgAway" & i, GetType(PictureBox))
            LabelHome(i) = ScreenControl("imgHomeEN" & i, GetType(PictureBox))
            LabelVisitor(i) = ScreenControl("imgAwayEN" & i, GetType(PictureBox))
            HomeDots(i) = PlayerImagesHome(i)
            AwayDots(i) = PlayerImagesAway(i)
            HomeNum(i) = ScreenControl("labHomeNumber" & i, GetType(Label))
            AwayNum(i) = ScreenControl("labAwayNumber" & i, GetType(Label))
            HomeEne(i) = LabelHome(i)
            AwayEne(i) = LabelVisitor(i)
            ' The home page (fraStrategy0) sets who guards each visitor and whom to double; the
            ' visitor page (fraStrategy1) does the same for the home players.
            cmbPlayerDef(i) = ScreenControl("cmbHomeDefender" & i, GetType(ComboBox))
            cmbPlayerOff(i) = ScreenControl("cmbAwayDefender" & i, GetType(ComboBox))
            chkArray(i) = ScreenControl("chkHomeDouble" & i, GetType(CheckBox))
            chkArray2(i) = ScreenControl("chkAwayDouble" & i, GetType(CheckBox))
        Next i

        ReDim lblPlayers(10)
        ReDim lblAttrBarValues0(6)
        ReDim lblAttrBarValues1(6)
        For i = 1 To 10
            lblPlayers(i) = ScreenControl("labOppPlayer" & i, GetType(Label))
        Next i
        For i = 1 To 6
            lblAttrBarValues0(i) = ScreenControl("imgHSlider" & i, GetType(PictureBox))
            lblAttrBarValues1(i) = ScreenControl("imgVSlider" & i, GetType(PictureBox))
        Next i

        ReDim homebox(1)
        ReDim awaybox(1)
        ReDim homebox_ft(1)
        ReDim awaybox_ft(1)
        ReDim chkFoulsOn(1)
        ReDim chkIntFoul(1)
        ReDim chkShootThrees(1)
        ReDim RiskyShot(1)
        ReDim chkTwoForOne(1)
        ReDim chkLastShot(1)
        ReDim txtDef(1)
        ReDim txtRebound(1)
        ReDim txtOff(1)
        ReDim txtArray(1)
        ReDim txtPressOpt(1)
        ReDim txtDefIntensity(1)
        ReDim txtOffReb(1)
        ReDim txtDefReb(1)
        ReDim m_oSetLabel(1)
        ReDim m_oThreePointRate(1)
        ReDim m_oFreelanceRate(1)
        ReDim m_oPressureRate(1)
        ReDim m_oHalfCourtRate(1)
        ReDim m_oPressSets(1)
        ReDim m_oDefensiveSets(1)
        ReDim m_oOffensiveSets(1)
        ReDim PassingTeamBox(1)
        ReDim labTeamORebs(1)
        ReDim labTeamRebs(1)
        ReDim labTeamBlocks(1)
        ReDim labTeamSteals(1)
        ReDim labTeamTurnovers(1)
        ReDim labTeamFG(1)
        ReDim labTeamFGPct(1)
        ReDim labTeamFT(1)
        ReDim labTeamFTPct(1)
        ReDim labTeamFG3(1)
        ReDim labTeamFG3Pct(1)
        For i = 0 To 1
            homebox(i) = New CheckBox
            awaybox(i) = New CheckBox
            homebox_ft(i) = New CheckBox
            awaybox_ft(i) = New CheckBox
            chkFoulsOn(i) = ScreenControl("chkFoul" & i, GetType(CheckBox))
            chkIntFoul(i) = chkFoulsOn(i)
            chkShootThrees(i) = ScreenControl("chkShootThrees" & i, GetType(CheckBox))
            RiskyShot(i) = chkShootThrees(i)
            chkTwoForOne(i) = ScreenControl("chk2For1" & i, GetType(CheckBox))
            chkLastShot(i) = ScreenControl("chkLastShot" & i, GetType(CheckBox))
            txtDef(i) = ScreenControl("txtOffPace" & i, GetType(TextBox))
            txtRebound(i) = ScreenControl("txtCrashOffReb" & i, GetType(TextBox))
            txtOff(i) = ScreenControl("txtCrashDefReb" & i, GetType(TextBox))
            txtArray(i) = ScreenControl("txtTransOff" & i, GetType(TextBox))
            txtPressOpt(i) = ScreenControl("txtFullCtD" & i, GetType(TextBox))
            txtDefIntensity(i) = ScreenControl("txtDefIntensity" & i, GetType(TextBox))
            txtOffReb(i) = txtRebound(i)
            txtDefReb(i) = txtOff(i)
            m_oSetLabel(i) = ScreenControl("labPlay" & i, GetType(Label))
            m_oThreePointRate(i) = txtDef(i)
            m_oFreelanceRate(i) = txtArray(i)
            m_oPressureRate(i) = txtPressOpt(i)
            m_oHalfCourtRate(i) = txtDefIntensity(i)
            m_oPressSets(i) = ScreenControl("cmbPressureSet" & i, GetType(ComboBox))
            m_oDefensiveSets(i) = ScreenControl("cmbDefSet" & i, GetType(ComboBox))
            m_oOffensiveSets(i) = ScreenControl("cmbOffSet" & i, GetType(ComboBox))
            PassingTeamBox(i) = ScreenControl("cmbOffFocus" & i, GetType(ComboBox))
            labTeamORebs(i) = ScreenControl("labOffRebs" & i, GetType(Label))
            labTeamRebs(i) = ScreenControl("labRebs" & i, GetType(Label))
            labTeamBlocks(i) = ScreenControl("labBlocks" & i, GetType(Label))
            labTeamSteals(i) = ScreenControl("labSteals" & i, GetType(Label))
            labTeamTurnovers(i) = ScreenControl("labTurnovers" & i, GetType(Label))
            labTeamFG(i) = ScreenControl("labFG" & i, GetType(Label))
            labTeamFGPct(i) = ScreenControl("labFGPct" & i, GetType(Label))
            labTeamFT(i) = ScreenControl("labFT" & i, GetType(Label))
            labTeamFTPct(i) = ScreenControl("labFTPct" & i, GetType(Label))
            labTeamFG3(i) = ScreenControl("lab3P" & i, GetType(Label))
            labTeamFG3Pct(i) = ScreenControl("lab3PPct" & i, GetType(Label))
        Next i


        Game.Possession = 0
        SetHomeAway()
    End Sub

    ''' <summary>
    ''' Returns the game screen's control of that name, searched through its panels too, or a new
    ''' control of the given type when the screen has none.
    ''' </summary>
    Private Function ScreenControl(ByVal sName As String, ByVal ControlType As Type) As Control
        Dim Found() As Control = frmGameScreen.Controls.Find(sName, True)
        If Found.Length > 0 Then
            ScreenControl = Found(0)
        Else
            ScreenControl = Activator.CreateInstance(ControlType)
            ScreenControl.Name = sName
        End If
    End Function

    ''' <summary>
    ''' PicOffense holds the pictures of the team with the ball and PicDefense the other team's.
    ''' </summary>
    Private Sub SetHomeAway()
        If Game.Possession = 0 Then
            PicOffense = PlayerImagesHome
            PicDefense = PlayerImagesAway
        Else
            PicOffense = PlayerImagesAway
            PicDefense = PlayerImagesHome
        End If
    End Sub

    ''' <summary>
    ''' Puts the players picked on the substitution page on the court. The screen's lineups hold
    ''' a PlayerID for each court slot 1 to 5; a slot whose ID is already there or 0 stays as is.
    ''' The players who leave keep their game stats in the rosters.
    ''' </summary>
    Public Sub UpdateFromSubPage()
        Dim SubTeam, Position, PlayerSpot, NewID, BufferPlayer As Short

        For SubTeam = 0 To 1
            For Position = 1 To 15
                For PlayerSpot = 1 To 5
                    If TeamRosters(SubTeam, Position).PlayerID = CourtPlayers(SubTeam, PlayerSpot).PlayerID Then
                        TeamRosters(SubTeam, Position) = CourtPlayers(SubTeam, PlayerSpot)
                        BoxScores(SubTeam, Position) = CourtStats(SubTeam, PlayerSpot)
                    End If
                Next PlayerSpot
            Next Position
        Next SubTeam

        For SubTeam = 0 To 1
            For Position = 1 To 5
                If SubTeam = 0 Then
                    NewID = frmGameScreen.GetHomeLineup(Position)
                Else
                    NewID = frmGameScreen.GetAwayLineup(Position)
                End If
                If NewID <> 0 And NewID <> CourtPlayers(SubTeam, Position).PlayerID Then
                    For PlayerSpot = 1 To Teams(SubTeam).NumPlayers
                        If TeamRosters(SubTeam, PlayerSpot).PlayerID = NewID Then
                            BufferPlayer = CourtPlayers(SubTeam, Position).DefendedBy
                            CourtPlayers(SubTeam, Position) = TeamRosters(SubTeam, PlayerSpot)
                            CourtStats(SubTeam, Position) = BoxScores(SubTeam, PlayerSpot)
                            CourtPlayers(SubTeam, Position).DefendedBy = BufferPlayer
                            Exit For
                        End If
                    Next PlayerSpot
                End If
            Next Position
        Next SubTeam

        UpdateScoreboard()
    End Sub

    ''' <summary>
    ''' Fills the strategy page's substitution grids (HomeRosterGrid, VisitorRosterGrid) with each
    ''' team's roster as it stands: a click on a row picks the PlayerID of column 1, and the photo
    ''' click then reads the name in column 3 and the energy in column 22.
    ''' </summary>
    Private Sub UpdateToRosterGrids()
        Dim t, j, k As Short
        Dim Player As GamePlayer
        Dim Row As GamePlayerStats
        Dim Table As DataTable

        For t = 0 To 1
            Table = New DataTable
            For Each ColName As String In New String() {"#", "ID", "Pos", "Player", "Ht", "Exp", "Sco", "Pas", "Han", "OR", "DR", "Blk", "Stl", "Def", "FT", "3PT", "End", "IQ", "Ath", "Dis", "PF", "Min", "EN"}
                Table.Columns.Add(ColName)
            Next
            For j = 1 To Teams(t).NumPlayers
                Player = TeamRosters(t, j)
                Row = BoxScores(t, j)
                For k = 1 To 5
                    If CourtPlayers(t, k).PlayerID = Player.PlayerID Then Player = CourtPlayers(t, k) : Row = CourtStats(t, k)
                Next k
                Table.Rows.Add(New Object() {Player.JerseyNumber, Player.PlayerID, Player.Position, Player.PlayerName, Player.DisplayHeight, Player.Experience,
                    Player.Rating_Scoring, Player.Rating_Passing, Player.Rating_Handling, Player.Rating_OReb, Player.Rating_DReb, Player.Rating_Block, Player.Rating_Steal,
                    Player.Rating_Defender, Player.Rating_FT, Player.Rating_3PT, Player.Rating_Endurance, Player.Rating_IQ, Player.Rating_Athletic, Player.Rating_Discipline,
                    Row.Fouls, Int(Row.SecondsPlayed / 60), Int(Player.Rating_CurrentEnergy)})
            Next j
            If t = 0 Then frmGameScreen.HomeRosterGrid.DataSource = Table Else frmGameScreen.VisitorRosterGrid.DataSource = Table
        Next t
    End Sub

    ''' <summary>
    ''' Brings the rosters up to date from the court and sums each team's box score into the team
    ''' totals shown on the post-game page (home in HomeTotalPoints to HomeTotalFouls, visitor in AwayTotalPoints to AwayTotalFouls) and into
    ''' the two box-score tables, HomeBoxTable for home and AwayBoxTable for the visitor.
    ''' </summary>
    Private Sub UpdateToSubPage()
        Dim t, j, k As Short
        Dim Row As GamePlayerStats
        Dim Tot(1, 13) As Short
        Dim Table As DataTable

        For t = 0 To 1
            If t = 0 Then Table = HomeBoxTable Else Table = AwayBoxTable
            Table.Clear()
            If Table.Columns.Count = 0 Then
                For Each ColName As String In New String() {"#", "ID", "Player", "Min", "Pts", "PF", "FG", "FG%", "3P", "3P%", "FT", "FT%", "OR", "Reb", "Ast", "Stl", "Blk", "TO", "GS", "Touches", "Charges", "TOF", "Techs", "DF", "PA"}
                    Table.Columns.Add(ColName)
                Next
            End If
            For j = 1 To Teams(t).NumPlayers
                Row = BoxScores(t, j)
                For k = 1 To 5
                    If CourtPlayers(t, k).PlayerID = TeamRosters(t, j).PlayerID Then Row = CourtStats(t, k)
                Next k
                Tot(t, 0) = Tot(t, 0) + Row.Points
                Tot(t, 1) = Tot(t, 1) + Row.FGM
                Tot(t, 2) = Tot(t, 2) + Row.FGA
                Tot(t, 3) = Tot(t, 3) + Row.FTM
                Tot(t, 4) = Tot(t, 4) + Row.FTA
                Tot(t, 5) = Tot(t, 5) + Row.FGM3
                Tot(t, 6) = Tot(t, 6) + Row.FGA3
                Tot(t, 7) = Tot(t, 7) + Row.Assists
                Tot(t, 8) = Tot(t, 8) + Row.ORebs
                Tot(t, 9) = Tot(t, 9) + Row.DRebs
                Tot(t, 10) = Tot(t, 10) + Row.Steals
                Tot(t, 11) = Tot(t, 11) + Row.Blocks
                Tot(t, 12) = Tot(t, 12) + Row.Turnovers
                Tot(t, 13) = Tot(t, 13) + Row.Fouls
                Table.Rows.Add(New Object() {TeamRosters(t, j).JerseyNumber, TeamRosters(t, j).PlayerID, TeamRosters(t, j).PlayerName, Int(Row.SecondsPlayed / 60), Row.Points, Row.Fouls,
                    Row.FGM & "-" & Row.FGA, ShotPct(Row.FGM, Row.FGA), Row.FGM3 & "-" & Row.FGA3, ShotPct(Row.FGM3, Row.FGA3), Row.FTM & "-" & Row.FTA, ShotPct(Row.FTM, Row.FTA),
                    Row.ORebs, Row.ORebs + Row.DRebs, Row.Assists, Row.Steals, Row.Blocks, Row.Turnovers, Row.GamesStarted, Row.Touches, Row.Charges, Row.TOForced, Row.Techs, Row.DrivesFaced, Row.PointsAllowed})
            Next j
        Next t

        HomeTotalPoints = Tot(0, 0) : HomeTotalFGM = Tot(0, 1) : HomeTotalFGA = Tot(0, 2) : him = Tot(0, 3) : HomeTotalFTA = Tot(0, 4) : HomeTotalFGM3 = Tot(0, 5) : HomeTotalFGA3 = Tot(0, 6)
        HomeTotalAssists = Tot(0, 7) : HomeTotalORebs = Tot(0, 8) : HomeTotalDRebs = Tot(0, 9) : HomeTotalSteals = Tot(0, 10) : his = Tot(0, 11) : hit = Tot(0, 12) : HomeTotalFouls = Tot(0, 13)
        AwayTotalPoints = Tot(1, 0) : AwayTotalFGM = Tot(1, 1) : AwayTotalFGA = Tot(1, 2) : AwayTotalFTM = Tot(1, 3) : AwayTotalFTA = Tot(1, 4) : AwayTotalFGM3 = Tot(1, 5) : AwayTotalFGA3 = Tot(1, 6)
        AwayTotalAssists = Tot(1, 7) : AwayTotalORebs = Tot(1, 8) : AwayTotalDRebs = Tot(1, 9) : AwayTotalSteals = Tot(1, 10) : AwayTotalBlocks = Tot(1, 11) : AwayTotalTurnovers = Tot(1, 12) : AwayTotalFouls = Tot(1, 13)
    End Sub

    Private Function ShotPct(ByVal Made As Short, ByVal Tried As Short) As String
        If Tried > 0 Then ShotPct = Format(Made / Tried, ".000") Else ShotPct = ".000"
    End Function

#End Region

#Region "Possession helpers"

    ''' <summary>
    ''' A new possession starts with a full shot clock, at the first stage of a fresh play.
    ''' </summary>
    Private Sub PossessionChange()
        ResetShotClock()
        PlayCall.PlayStage = 1
        PlayCall.PressStage = 0
        PlayCall.SpecificPlay = False
        SetHomeAway()
    End Sub

    ''' <summary>
    ''' Teams change roles, so nobody keeps a court spot from the last possession.
    ''' </summary>
    Private Sub SwitchPlayerPositions()
        ClearPlayZones()
    End Sub

    Private Sub ClearPlayZones()
        Dim j As Short
        For j = 1 To 16
            Game.OffenseLocation(j) = 0
            Game.DefenseLocation(j) = 0
            Game.DefenseLocation2(j) = 0
        Next j
    End Sub

    ''' <summary>
    ''' The defence is cleared after a turnover: nobody is doubled and no spot is guarded.
    ''' </summary>
    Private Sub MC_ClearDefense()
        Dim i As Short
        For i = 1 To 16
            Game.DefenseLocation(i) = 0
            Game.DefenseLocation2(i) = 0
        Next i
        For i = 1 To 5
            CourtPlayers(Game.Defenders, i).Doubled = 0
        Next i
    End Sub

    ''' <summary>
    ''' The ball handler takes the inbound pass in the backcourt.
    ''' </summary>
    Private Sub GrabBallInbounds()
        Game.PotentialAssistBy = 0
        SetHomeAway()
        UpdatePossessPlayerIndicator()
    End Sub

    ''' <summary>
    ''' A frontcourt inbound: the offense picks its set and play against the defence's set.
    ''' </summary>
    Private Sub ChooseBallUpAction()
        PlayCall.DefenseSet = GetDefenseSet()
        PlayCall.DefensePressure = GetDefensePressure()
        PlayCall.OffensePace = GetOffensePace()
        PlayCall.OffenseSet = GetOffenseSet()
        PlayCall.PlayStage = 1
        Game.IsNewPossession = False
    End Sub

    ''' <summary>
    ''' A press meets the ball in the backcourt: the press play takes over from its first stage.
    ''' </summary>
    Private Sub BallUpAssessDefense()
        PlayCall.PlayFlag = "RunPress"
        ResolvePressPlay()
    End Sub

    ''' <summary>
    ''' Lays out the offense for the press play. "BallUp" takes the team into its half-court
    ''' spots; "PressPass" leaves the spots and credits the receiver with the touch.
    ''' </summary>
    Private Sub SetOffensePositions(ByVal sType As String)
        If sType = "BallUp" Then
            PlayCall.PlayStage = 1
            PlayCall.PressStage = 0
            PlayCall.OffenseSet = GetOffenseSet()
            DefenseMod()
            Game.BallPosition = 1
        ElseIf sType = "PressPass" Then
            CourtStats(Game.Possession, Game.PlayerWithBall).Touches = CourtStats(Game.Possession, Game.PlayerWithBall).Touches + 1
        End If
    End Sub

    ''' <summary>
    ''' The ball handler's defender contests him. True when the ball is stolen, in which case the
    ''' ball handler is booked the turnover by RunResolution.
    ''' </summary>
    Private Function LetPlayHappen() As Boolean
        Dim Defender As Short = CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy
        If Defender < 1 Or Defender > 5 Then Defender = Game.PlayerWithBall
        Game.PotentialAssistBy = Game.PlayerWithBall
        LetPlayHappen = CheckForSteal(Game.PlayerWithBall, Defender)
        If LetPlayHappen = False Then Game.PotentialAssistBy = 0
    End Function

    ''' <summary>
    ''' Ends a press possession lost by a steal, a mistake or ten seconds: the turnover is booked
    ''' and the ball goes to the other team.
    ''' </summary>
    Private Sub RunResolution()
        HandleFoulOnPlay()
        StartNewPeriod()
    End Sub

    ''' <summary>
    ''' Shows the ball-handler frame around the player with the ball.
    ''' </summary>
    Private Sub UpdatePossessPlayerIndicator()
        Dim Pic As PictureBox
        If Game.PlayerWithBall < 1 Or Game.PlayerWithBall > 5 Then Exit Sub
        If Game.Possession = 0 Then Pic = PlayerImagesHome(Game.PlayerWithBall) Else Pic = PlayerImagesAway(Game.PlayerWithBall)
        frmGameScreen.picWithBall.Width = Pic.Width + 8
        frmGameScreen.picWithBall.Height = Pic.Height + 8
        frmGameScreen.picWithBall.Left = Pic.Left - 4
        frmGameScreen.picWithBall.Top = Pic.Top - 4
        frmGameScreen.picWithBall.Visible = True
    End Sub

    ''' <summary>
    ''' A foul drawn on a fast break sends the ball to the free-throw line (spot 14).
    ''' </summary>
    Private Sub PlaceBallFTBDX()
        Game.BallPosition = 14
    End Sub

    Private Sub PlayFreeThrowBzz()
        playSound("whistle")
    End Sub

    Private Sub PlayTechBzz()
        playSound("whistle")
    End Sub

    ''' <summary>
    ''' Momentum runs from -20 (visitor) to 20 (home); a team's good play moves it its way.
    ''' </summary>
    Private Sub UpdateMomentum(ByVal Team As Short, ByVal Amount As Short)
        If Team = 0 Then
            Game.Momentum = Game.Momentum + Amount
        Else
            Game.Momentum = Game.Momentum - Amount
        End If
        If Game.Momentum > 20 Then Game.Momentum = 20
        If Game.Momentum < -20 Then Game.Momentum = -20
    End Sub

    ''' <summary>
    ''' A made shot swings momentum a point toward the scoring team.
    ''' </summary>
    Private Sub DidScore()
        UpdateMomentum(Game.Possession, 1)
    End Sub

    ''' <summary>
    ''' Plays it safe with a lead late in the second half or overtime.
    ''' </summary>
    Private Function IsPlaySafe() As Boolean
        Dim Lead As Short
        If Game.Possession = 0 Then Lead = Game.ScoreHome - Game.ScoreAway Else Lead = Game.ScoreAway - Game.ScoreHome
        IsPlaySafe = (Game.Half >= 2 And Game.Minutes < 2 And Lead > 0)
    End Function

    ''' <summary>
    ''' The man-to-man matchups: a defender guards only one man. A defender met twice is replaced
    ''' on the later spot by a defender guarding nobody.
    ''' </summary>
    Private Sub InYourFace()
        Dim Used(5) As Boolean
        Dim j, d As Short
        For j = 1 To 16
            If Game.DefenseLocation(j) > 0 Then
                If Used(Game.DefenseLocation(j)) Then
                    For d = 1 To 5
                        If Not Used(d) Then
                            Game.DefenseLocation(j) = d
                            If Game.OffenseLocation(j) > 0 Then CourtPlayers(Game.Possession, Game.OffenseLocation(j)).DefendedBy = d
                            Exit For
                        End If
                    Next d
                End If
                Used(Game.DefenseLocation(j)) = True
            End If
        Next j
    End Sub

    ''' <summary>
    ''' The ball handler looks for the teammate to pass to next.
    ''' </summary>
    Private Sub DeterminePossiblePassTarget(ByVal Stage As Short)
        PlayCall.PassTarget = GetPassOption()
    End Sub

    ''' <summary>
    ''' One tick of a press animation: the players move as in any other animation and the ball
    ''' follows the ball handler.
    ''' </summary>
    Private Sub MoveOtherPlayers_Adv1211(ByVal iStep As Short)
        Dim Pic As PictureBox
        MovePlayersStep(iStep)
        If Game.PlayerWithBall < 1 Or Game.PlayerWithBall > 5 Then Exit Sub
        If Game.Possession = 0 Then Pic = PlayerImagesHome(Game.PlayerWithBall) Else Pic = PlayerImagesAway(Game.PlayerWithBall)
        frmGameScreen.imgBall.Left = Pic.Left + 30
        frmGameScreen.imgBall.Top = Pic.Top + 8
    End Sub

#End Region
End Class
