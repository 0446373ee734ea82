' Runs the screen for a live simulated game: it fills the strategy combo boxes for both sides,
' drives the game through several timers, and handles the coaching buttons and slider text boxes.
' Side 0 controls belong to the home team and side 1 controls to the visitor, as FillComboBoxes
' seeds them from HomeID and VisitorID and MotivatePlayers is passed 0 or 1. Timer1 runs one
' possession per tick through the shared PlayGame engine and stops itself at a dead ball when
' paused or when a player has fouled out. RunPossession sets strConfirm to "Yes" once the game
' ends, and ContinueGame then either resumes play or moves to the post-game. MoveTimer and
' PopupTimer take their intervals from Timer1, TickerTimer scrolls other games of the day, and
' KillGame closes the game forms and, for game type 0, releases the global league data.
Partial Class frmGameScreen
    Inherits LoadOnceForm

    ' Who runs a side of the game (CGameEngine.HomeControl / VisitorControl).
    Private Enum PlayerTypeEnum As Short
        ''' <summary>
        ''' Zero marks a computer-run side: the strategy buttons compare HomeControl and
        ''' VisitorControl with these values to decide which cover pictures to show.
        ''' </summary>
        AI = 0
        Human = 1
    End Enum

    ''' <summary>
    ''' Safe to call more than once, since every collection and item list is cleared before
    ''' refilling. Each combo box gets its own collection, even where the two sides' lists are
    ''' identical, because two combo boxes bound to one list on the same form share a binding
    ''' position, and choosing in one would change the other.
    ''' </summary>
    Private Sub FillComboBoxes()
        Dim DefaultChoice As Short

        'Initialize combo boxes
        colChoosePlay0.Clear()
        colChoosePlay1.Clear()
        colOffFocus0.Clear()
        colOffFocus1.Clear()
        colOffSet0.Clear()
        colOffSet1.Clear()
        colDefSet0.Clear()
        colDefSet1.Clear()
        colPressureSet0.Clear()
        colPressureSet1.Clear()
        cmbOffSet0.Items.Clear()
        cmbOffFocus0.Items.Clear()
        cmbDefSet0.Items.Clear()
        cmbPressureSet0.Items.Clear()
        cmbChoosePlay0.Items.Clear()
        cmbOffSet1.Items.Clear()
        cmbOffFocus1.Items.Clear()
        cmbDefSet1.Items.Clear()
        cmbPressureSet1.Items.Clear()
        cmbChoosePlay1.Items.Clear()

        'Add In Offense Focus
        colOffFocus0.Add(New ValueDescriptionPair(1, "heavy inside"))
        colOffFocus0.Add(New ValueDescriptionPair(2, "favor inside"))
        colOffFocus0.Add(New ValueDescriptionPair(3, "balanced"))
        colOffFocus0.Add(New ValueDescriptionPair(4, "favor outside"))
        colOffFocus0.Add(New ValueDescriptionPair(5, "heavy outside"))

        colOffFocus1.Add(New ValueDescriptionPair(1, "heavy inside"))
        colOffFocus1.Add(New ValueDescriptionPair(2, "favor inside"))
        colOffFocus1.Add(New ValueDescriptionPair(3, "balanced"))
        colOffFocus1.Add(New ValueDescriptionPair(4, "favor outside"))
        colOffFocus1.Add(New ValueDescriptionPair(5, "heavy outside"))

        'Add In Offense Set
        colOffSet0.Add(New ValueDescriptionPair(0, "auto switch"))
        colOffSet0.Add(New ValueDescriptionPair(1, "motion"))
        colOffSet0.Add(New ValueDescriptionPair(2, "flex"))
        colOffSet0.Add(New ValueDescriptionPair(3, "high post"))
        colOffSet0.Add(New ValueDescriptionPair(4, "shuffle"))
        colOffSet0.Add(New ValueDescriptionPair(5, "princeton"))
        colOffSet0.Add(New ValueDescriptionPair(6, "triangle"))
        colOffSet0.Add(New ValueDescriptionPair(7, "5 out"))
        colOffSet0.Add(New ValueDescriptionPair(8, "1-3-1 zone attack"))
        colOffSet0.Add(New ValueDescriptionPair(9, "2-3 zone attack"))
        colOffSet0.Add(New ValueDescriptionPair(10, "1-2-2 zone attack"))

        colOffSet1.Add(New ValueDescriptionPair(0, "auto switch"))
        colOffSet1.Add(New ValueDescriptionPair(1, "motion"))
        colOffSet1.Add(New ValueDescriptionPair(2, "flex"))
        colOffSet1.Add(New ValueDescriptionPair(3, "high post"))
        colOffSet1.Add(New ValueDescriptionPair(4, "shuffle"))
        colOffSet1.Add(New ValueDescriptionPair(5, "princeton"))
        colOffSet1.Add(New ValueDescriptionPair(6, "triangle"))
        colOffSet1.Add(New ValueDescriptionPair(7, "5 out"))
        colOffSet1.Add(New ValueDescriptionPair(8, "1-3-1 zone attack"))
        colOffSet1.Add(New ValueDescriptionPair(9, "2-3 zone attack"))
        colOffSet1.Add(New ValueDescriptionPair(10, "1-2-2 zone attack"))

        'Add In Defense Set
        colDefSet0.Add(New ValueDescriptionPair(0, "auto switch"))
        colDefSet0.Add(New ValueDescriptionPair(1, "1/2 court man"))
        colDefSet0.Add(New ValueDescriptionPair(2, "2-3 zone"))
        colDefSet0.Add(New ValueDescriptionPair(3, "1-3-1 zone"))
        colDefSet0.Add(New ValueDescriptionPair(4, "1-2-2 zone"))
        colDefSet0.Add(New ValueDescriptionPair(5, "3-2 zone"))

        colDefSet1.Add(New ValueDescriptionPair(0, "auto switch"))
        colDefSet1.Add(New ValueDescriptionPair(1, "1/2 court man"))
        colDefSet1.Add(New ValueDescriptionPair(2, "2-3 zone"))
        colDefSet1.Add(New ValueDescriptionPair(3, "1-3-1 zone"))
        colDefSet1.Add(New ValueDescriptionPair(4, "1-2-2 zone"))
        colDefSet1.Add(New ValueDescriptionPair(5, "3-2 zone"))

        'Add in ChoosePress
        colPressureSet0.Add(New ValueDescriptionPair(11, "auto switch"))
        colPressureSet0.Add(New ValueDescriptionPair(6, "full court man"))
        colPressureSet0.Add(New ValueDescriptionPair(7, "1-2-1-1 full court press"))
        colPressureSet0.Add(New ValueDescriptionPair(8, "1-2-2 full court press"))
        colPressureSet0.Add(New ValueDescriptionPair(9, "2-2-1 full court press"))
        colPressureSet0.Add(New ValueDescriptionPair(10, "2-2-1 half court trap"))

        colPressureSet1.Add(New ValueDescriptionPair(11, "auto switch"))
        colPressureSet1.Add(New ValueDescriptionPair(6, "full court man"))
        colPressureSet1.Add(New ValueDescriptionPair(7, "1-2-1-1 full court press"))
        colPressureSet1.Add(New ValueDescriptionPair(8, "1-2-2 full court press"))
        colPressureSet1.Add(New ValueDescriptionPair(9, "2-2-1 full court press"))
        colPressureSet1.Add(New ValueDescriptionPair(10, "2-2-1 half court trap"))

        'Add In ChooseStyle
        colChoosePlay0.Add(New ValueDescriptionPair(0, "No Play"))
        colChoosePlay0.Add(New ValueDescriptionPair(1, "Isolation"))
        colChoosePlay0.Add(New ValueDescriptionPair(2, "Pick and Roll"))
        colChoosePlay0.Add(New ValueDescriptionPair(3, "Three Pointer"))

        colChoosePlay1.Add(New ValueDescriptionPair(0, "No Play"))
        colChoosePlay1.Add(New ValueDescriptionPair(1, "Isolation"))
        colChoosePlay1.Add(New ValueDescriptionPair(2, "Pick and Roll"))
        colChoosePlay1.Add(New ValueDescriptionPair(3, "Three Pointer"))

        'Set styles of Combos
        cmbOffFocus0.DisplayMember = "Description"
        cmbOffFocus0.ValueMember = "Value"
        cmbOffFocus0.DataSource = colOffFocus0

        cmbOffFocus1.DisplayMember = "Description"
        cmbOffFocus1.ValueMember = "Value"
        cmbOffFocus1.DataSource = colOffFocus1

        cmbOffSet0.DisplayMember = "Description"
        cmbOffSet0.ValueMember = "Value"
        cmbOffSet0.DataSource = colOffSet0

        cmbOffSet1.DisplayMember = "Description"
        cmbOffSet1.ValueMember = "Value"
        cmbOffSet1.DataSource = colOffSet1

        cmbDefSet0.DisplayMember = "Description"
        cmbDefSet0.ValueMember = "Value"
        cmbDefSet0.DataSource = colDefSet0

        cmbDefSet1.DisplayMember = "Description"
        cmbDefSet1.ValueMember = "Value"
        cmbDefSet1.DataSource = colDefSet1

        cmbPressureSet0.DisplayMember = "Description"
        cmbPressureSet0.ValueMember = "Value"
        cmbPressureSet0.DataSource = colPressureSet0

        cmbPressureSet1.DisplayMember = "Description"
        cmbPressureSet1.ValueMember = "Value"
        cmbPressureSet1.DataSource = colPressureSet1

        cmbChoosePlay0.DisplayMember = "Description"
        cmbChoosePlay0.ValueMember = "Value"
        cmbChoosePlay0.DataSource = colChoosePlay0

        cmbChoosePlay1.DisplayMember = "Description"
        cmbChoosePlay1.ValueMember = "Value"
        cmbChoosePlay1.DataSource = colChoosePlay1

        ' The team's stored focus is turned into an index by subtracting one, so focus 3 selects
        ' index 2, "balanced". A stored value outside 1 to 5 is an out-of-range index and makes
        ' the ComboBox throw.
        DefaultChoice = TeamList.Item(PlayGame.HomeID).OffFocus
        cmbOffFocus0.SelectedIndex = DefaultChoice - 1
        DefaultChoice = TeamList.Item(PlayGame.VisitorID).OffFocus
        cmbOffFocus1.SelectedIndex = DefaultChoice - 1
        ' Index 0 is "auto switch" in every remaining list, which is value 0 for the sets and
        ' value 11 for pressure.
        cmbOffSet0.SelectedIndex = 0
        cmbOffSet1.SelectedIndex = 0
        cmbDefSet0.SelectedIndex = 0
        cmbDefSet1.SelectedIndex = 0
        cmbPressureSet0.SelectedIndex = 0
        cmbPressureSet1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Counts ticks in the shared iHalftimer field. On the fifth tick it shows halftime, stops this
    ''' timer and resets the count, so the next enabling again waits five ticks.
    ''' </summary>
    Private Sub HalfTimer_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HalfTimer.Tick
        iHalftimer = iHalftimer + 1
        If iHalftimer = 5 Then
            PlayGame.ShowHalftime()
            HalfTimer.Enabled = False
            iHalftimer = 0
        End If

    End Sub


    Private Sub MoveTimer_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MoveTimer.Tick


        ' One tenth of Timer1, truncated: a 1000 ms possession tick gives a 100 ms move tick, so
        ' players take several movement steps per possession.
        MoveTimer.Interval = Int(Timer1.Interval / 10)

        iMoveCounter = iMoveCounter + 1
        ' The extra parentheses make VB pass a copy, so MovePlayers cannot change the counter even
        ' if it takes its argument ByRef.
        PlayGame.MovePlayers((iMoveCounter))

        ' The step count shrinks as the speed label rises. At speed 6 the limit is (11 - 6) * 2 =
        ' 10, so MovePlayers sees steps 1 to 10 before the counter returns to 0. At speed 10 the
        ' limit is 2.
        If iMoveCounter >= (11 - Val(frmTopBar.labSimSpeed.Text)) * 2 Then
            iMoveCounter = 0
        End If

    End Sub
    ''' <summary>
    ''' Toggles the popup. The first tick after enabling shows it, and the next tick hides it, along
    ''' with the green and red boxes, and disables the timer. Setting the interval to four Timer1
    ''' ticks controls how long the popup stays visible.
    ''' </summary>
    Private Sub PopupTimer_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PopupTimer.Tick

        PopupTimer.Interval = Timer1.Interval * 4

        If Not imgPopUp.Visible Then
            labPopUp1.Visible = True
            imgPopUp.Visible = True
            imgPopupLogo.Visible = True

        Else
            labPopUp1.Visible = False
            imgPopUp.Visible = False
            imgPopupLogo.Visible = False
            PopupTimer.Enabled = False
            imgGreenBox.Visible = False
            imgRedBox.Visible = False

        End If
    End Sub
    Private Sub TickerTimer_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TickerTimer.Tick
        Dim iHalfValue, iScoringPeriod As Short
        Dim strHalt As String
        Dim varTemp(2) As String
        Dim tmpSchedule As clsSchedule

        ' Cycles through the games of the current day, 1 to Count. The day's list is
        ' ScheduleList(GameDate - 196), so GameDate 338 maps to list 142. Past that date the
        ' counter is pinned to 1 and the text below is not updated.
        iScrollerCount = iScrollerCount + 1

        If League.GameDate <= 338 Then
            If iScrollerCount > ScheduleList(League.GameDate - 196).Count() Then
                iScrollerCount = 1
            End If
        Else
            iScrollerCount = 1
        End If


        'Game progress bar
        iHalfValue = PlayGame.Half
        If iHalfValue = 1 Then
            strHalt = "1st Half"

            If PlayGame.Minutes >= 16 Then
                iScoringPeriod = 1

            ElseIf PlayGame.Minutes >= 12 Then
                iScoringPeriod = 2

            ElseIf PlayGame.Minutes >= 8 Then
                iScoringPeriod = 3

            ElseIf PlayGame.Minutes >= 4 Then
                iScoringPeriod = 4

            Else
                iScoringPeriod = 5
                strHalt = "Half"

            End If

        ElseIf iHalfValue = 2 Then
            strHalt = "2nd Half"

            If PlayGame.Minutes >= 16 Then
                iScoringPeriod = 6

            ElseIf PlayGame.Minutes >= 12 Then
                iScoringPeriod = 7

            ElseIf PlayGame.Minutes >= 8 Then
                iScoringPeriod = 8

            ElseIf PlayGame.Minutes >= 4 Then
                iScoringPeriod = 9

            Else
                iScoringPeriod = 10
                strHalt = "Final"

            End If

        Else
            iScoringPeriod = 10
            strHalt = "Final"

        End If


        'Modify Text in Scroll Labels
        If g_iProgress = 0 AndAlso League.GameDate <= 338 Then

            tmpSchedule = ScheduleList(League.GameDate - 196).Item(iScrollerCount)
            ' Ranked teams get a "#n " prefix, and unranked ones (rank 0 or below) get nothing.
            If TeamList.Item(tmpSchedule.Visitor).Rank > 0 Then
                varTemp(1) = "#" & TeamList.Item(tmpSchedule.Visitor).Rank & " "
            Else
                varTemp(1) = ""
            End If
            If TeamList.Item(tmpSchedule.Home).Rank > 0 Then
                varTemp(2) = "#" & TeamList.Item(tmpSchedule.Home).Rank & " "
            Else
                varTemp(2) = ""
            End If

            ' A zero home value for period 10 makes the line show win-loss records, such as "#3
            ' NAME (10-2) @ NAME (8-4)" in upper case. Otherwise each team's value for the current
            ' period is shown, so other games' scores advance in step with this game's clock.
            If tmpSchedule.GetHomeInc(10) = 0 Then
                frmPowerBar.labGame.Text = UCase(varTemp(1) & TeamList.Item(tmpSchedule.Visitor).GetSchoolName() & " (" & TeamList.Item(tmpSchedule.Visitor).Wins & "-" & TeamList.Item(tmpSchedule.Visitor).Losses & ") @ " & varTemp(2) & TeamList.Item(tmpSchedule.Home).GetSchoolName() & " (" & TeamList.Item(tmpSchedule.Home).Wins & "-" & TeamList.Item(tmpSchedule.Home).Losses & ")")
            Else
                frmPowerBar.labGame.Text = UCase(varTemp(1) & TeamList.Item(tmpSchedule.Visitor).GetSchoolName() & " - " & tmpSchedule.GetVisitorInc(iScoringPeriod) & "   @   " & varTemp(2) & TeamList.Item(tmpSchedule.Home).GetSchoolName() & " - " & tmpSchedule.GetHomeInc(iScoringPeriod) & "     " & strHalt)
            End If

            tmpSchedule = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Runs a possession first and then decides whether the timer keeps running. Play only stops at
    ''' a dead ball, and only when pause is checked or a player has fouled out.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Dim i As Short
        Dim BBB_1 As Boolean

        RunPossession()


        If PlayGame.IsDeadball = True Then

            If chkPause.CheckState = System.Windows.Forms.CheckState.Checked Then

                Timer1.Enabled = False

            Else
                BBB_1 = False
                ' Column 9 holding 5 in any of the first five rows of either stats grid counts as
                ' a foul-out. The flag is only set, never cleared, inside the loop, so one such
                ' row on either team is enough to stop the game.
                For i = 1 To 5
                    If ModHomeStatsGrid(9, i - 1).Value = 5 Then
                        BBB_1 = True
                    End If
                    If ModAwayStatsGrid(9, i - 1).Value = 5 Then
                        BBB_1 = True
                    End If
                Next i
                If BBB_1 = True Then
                    Timer1.Enabled = False
                    MsgBox("ATTENTION: A player has fouled out and must be replaced before continuing.")
                Else
                    Timer1.Enabled = True

                End If


            End If

        ElseIf PlayGame.IsDeadball = False Then
            Timer1.Enabled = True

        End If

    End Sub
    ''' <summary>
    ''' Hands the possession to the engine while the game is running. Once it has ended, this only
    ''' sets strConfirm to "Yes", which ContinueGame reads to go to the post-game screen.
    ''' </summary>
    Private Sub RunPossession()
        Dim g As CGameEngine = PlayGame

        If g.IsEndOfGame = False Then
            g.RunPossession()
        Else
            strConfirm = "Yes"
        End If

        g = Nothing
    End Sub

    ''' <summary>
    ''' Branches on strConfirm. Any value other than "Yes" or "End" resumes play unless a player has
    ''' fouled out. "Yes" leaves for the post-game. "End" stops play and rewrites strConfirm to
    ''' "Yes", so the post-game appears on the next call.
    ''' </summary>
    Public Sub ContinueGame()
        Dim intTemp As Short
        Dim BB_4 As Boolean
        BB_4 = False

        If strConfirm <> "Yes" And strConfirm <> "End" Then
            For intTemp = 1 To 5
                If ModHomeStatsGrid(9, intTemp - 1).Value = 5 Then
                    BB_4 = True
                End If
                If ModAwayStatsGrid(9, intTemp - 1).Value = 5 Then
                    BB_4 = True
                End If
            Next intTemp
            If BB_4 = True Then
                MsgBox("ATTENTION: A player has fouled out and must be replaced before continuing.")
            Else
                ' Play only restarts when no foul-out was found; otherwise Timer1 stays as it was,
                ' and the user must substitute and call again.
                Timer1.Enabled = True
                txtPBP.Text = " "
            End If

        ElseIf strConfirm = "Yes" Then
            If g_iSound = 1 Then
                StopLoopSound()
            End If
            ' The ticker is stopped before the post-game is shown, so it no longer rewrites the
            ' scroll label once this form is hidden.
            TickerTimer.Enabled = False

            PlayGame.ShowPostGame()

            Me.Visible = False

        Else
            If g_iSound = 1 Then
                StopLoopSound()
            End If
            strConfirm = "Yes"

            Timer1.Enabled = False
            ' Checking pause makes sure that Timer1_Tick stops again at the next dead ball if the
            ' timer is restarted elsewhere.
            chkPause.CheckState = System.Windows.Forms.CheckState.Checked
        End If
    End Sub
    '-----------------------------------------------------------------------------------------------------
    'This routine will close out the current game
    '-----------------------------------------------------------------------------------------------------

    Public Sub KillGame()
        ' Game type 0 returns to the main menu with the game and user frames hidden. Any other
        ' type sets g_iProgress to 1, re-enables the sim button and returns to the day schedule.
        Dim intTemp As Short

        If PlayGame.GameType = 0 Then
            frmMainMenu.Visible = True

            With frmTopBar
                .fraTopBarMenu.Visible = False
                .fraMain.Visible = True
                .fraMenu.Visible = True
                .fraUser.Visible = False
                .picDDSCBLogo.Visible = True
                .fraGameBar.Visible = False
            End With
        Else
            g_iProgress = 1

            frmTopBar.butPlaySim.Enabled = True
            frmDaySchedule.Visible = True
            With frmTopBar
                .fraTopBarMenu.Visible = True
                .fraMain.Visible = True
                .fraMenu.Visible = True
                .fraUser.Visible = True
                .picDDSCBLogo.Visible = True
                .fraGameBar.Visible = False
            End With
        End If

        frmExhibitionGame.Close()
        frmLeagueGame.Close()
        frmPreGame.Close()
        Me.Close()
        frmPostGame.Close()

        ' PlayGame is still set here although this form has been closed, because it is only
        ' cleared at the end of the method.
        If PlayGame.GameType = 0 Then

            Config = Nothing
            PlayerList = Nothing
            CoachList = Nothing
            TeamList = Nothing
            ConferenceList = Nothing

            CurrentStatsList = Nothing


            Tourn1StatsList = Nothing
            Tourn2StatsList = Nothing
            Tourn3StatsList = Nothing

            InjuryList = Nothing

            ' Clears the same 142 schedule slots the ticker reads, covering GameDate 197 to 338.
            For intTemp = 1 To 142
                ScheduleList(intTemp) = Nothing
            Next intTemp

            League = Nothing
            TeamStatsList = Nothing
            AwardList = Nothing
            RecruitList = Nothing
            TeamGameRecordList = Nothing
            TeamSeasonRecordList = Nothing
            TeamCareerRecordList = Nothing
            ConfGameRecordList = Nothing
            ConfSeasonRecordList = Nothing
            ConfCareerRecordList = Nothing
            LeagueGameRecord = Nothing
            LeagueSeasonRecord = Nothing
            LeagueCareerRecord = Nothing
            SuggestionList = Nothing
            RecruitReportList = Nothing
            TransferList = Nothing

            ' The working save and every .coa file in the saves folder are deleted, since Kill
            ' accepts wildcards.
            If fileExists(My.Application.Info.DirectoryPath & "\saves\working.cbb") Then
                Kill(My.Application.Info.DirectoryPath & "\saves\working.cbb")
            End If

            If fileExists(My.Application.Info.DirectoryPath & "\saves\*.coa") Then
                Kill(My.Application.Info.DirectoryPath & "\saves\*.coa")
            End If
        End If

        ' Cleared last because both GameType tests above read PlayGame.
        PlayGame = Nothing
        PlayGameCast = Nothing

    End Sub

    ''' <summary>
    ''' The index must be within the bounds of iHomeLineup. ByRef parameters are only read, so the
    ''' caller's variables are never changed.
    ''' </summary>
    Public Function GetHomeLineup(ByRef iIndex As Short) As Short
        GetHomeLineup = iHomeLineup(iIndex)
    End Function
    ''' <summary>
    ''' The parameter shares the field's name, so Me. is needed to reach the array. Without it the
    ''' assignment would index the Short parameter.
    ''' </summary>
    Public Sub SetHomeLineup(ByRef iHomeLineup As Short, ByRef iIndex As Short)
        Me.iHomeLineup(iIndex) = iHomeLineup
    End Sub
    Public Function GetAwayLineup(ByRef iIndex As Short) As Short
        GetAwayLineup = iAwayLineup(iIndex)
    End Function
    Public Sub SetAwayLineup(ByRef iAwayLineup As Short, ByRef iIndex As Short)
        Me.iAwayLineup(iIndex) = iAwayLineup
    End Sub

    ''' <summary>
    ''' Pushes the strategy page and then the substitution page into the engine before hiding the
    ''' panel. Timer1 restarts only when txtInPlay holds "T"; otherwise play stays stopped.
    ''' </summary>
    Private Sub butCloseStrategy0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butCloseStrategy0.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        PlayGame.UpdateFromStrategyPage()
        PlayGame.UpdateFromSubPage()
        fraStrategy0.Visible = False

        If txtInPlay.Text = "T" Then
            Timer1.Enabled = True
            PlayGame.IsPaused = False
        End If
    End Sub
    Private Sub butCloseStrategy1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butCloseStrategy1.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        PlayGame.UpdateFromStrategyPage()
        PlayGame.UpdateFromSubPage()
        fraStrategy1.Visible = False


        If txtInPlay.Text = "T" Then
            Timer1.Enabled = True
            PlayGame.IsPaused = False
        End If

    End Sub
    ''' <summary>
    ''' Hides the options panel and shows all ten player images again, five for each team.
    ''' </summary>
    Private Sub butClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butClose.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        fraOptions.Visible = False

        imgAwayEN1.Visible = True
        imgAwayEN2.Visible = True
        imgAwayEN3.Visible = True
        imgAwayEN4.Visible = True
        imgAwayEN5.Visible = True

        imgHomeEN1.Visible = True
        imgHomeEN2.Visible = True
        imgHomeEN3.Visible = True
        imgHomeEN4.Visible = True
        imgHomeEN5.Visible = True

    End Sub

    Private Sub butExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butExit.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        If g_iSound = 1 Then
            StopLoopSound()
        End If

        ' Timer1 is stopped before the prompt so that no possessions run while it is open.
        ' Answering No leaves the timer off, so play stays stopped until it is resumed elsewhere.
        Timer1.Enabled = False
        b_MessageChoice = False
        If System.Windows.Forms.MessageBox.Show("ATTENTION : Are you sure you want to abort this game?", "Abort Game", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            KillGame()

        End If
    End Sub
    ''' <summary>
    ''' Switches from the side 0 strategy panel to the side 1 panel. Both cover pictures are
    ''' recomputed from the current control settings, so each side that is run by the computer shows
    ''' its cover.
    ''' </summary>
    Private Sub butOtherTeamStrategy0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butOtherTeamStrategy0.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        If PlayGame.VisitorControl = PlayerTypeEnum.AI Then
            picStratCover1.Visible = True
        Else
            picStratCover1.Visible = False
        End If
        If PlayGame.HomeControl = PlayerTypeEnum.AI Then
            picStratCover0.Visible = True
        Else
            picStratCover0.Visible = False
        End If

        ' Clears any player choice left on the substitution form from the other panel.
        TimeoutAutoSubForm.PlayerChosen = 0

        fraStrategy0.Visible = False
        fraStrategy1.Visible = True
        fraStrategy1.BringToFront()


    End Sub

    Private Sub butOtherTeamStrategy1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butOtherTeamStrategy1.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        If PlayGame.VisitorControl = PlayerTypeEnum.AI Then
            picStratCover1.Visible = True
        Else
            picStratCover1.Visible = False
        End If
        If PlayGame.HomeControl = PlayerTypeEnum.AI Then
            picStratCover0.Visible = True
        Else
            picStratCover0.Visible = False
        End If

        TimeoutAutoSubForm.PlayerChosen = 0

        fraStrategy1.Visible = False
        fraStrategy0.Visible = True
        fraStrategy0.BringToFront()
    End Sub

    ''' <summary>
    ''' These four buttons only swap which grid a side shows, ratings or stats; no data is reloaded.
    ''' </summary>
    Private Sub butRatings0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butRatings0.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        HomeRosterGrid.Visible = True
        HomeStatsGrid.Visible = False

    End Sub
    Private Sub butStats0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butStats0.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        HomeRosterGrid.Visible = False
        HomeStatsGrid.Visible = True

    End Sub
    Private Sub butRatings1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butRatings1.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        VisitorRosterGrid.Visible = True
        VisitorStatsGrid.Visible = False

    End Sub
    Private Sub butStats1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butStats1.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        VisitorRosterGrid.Visible = False
        VisitorStatsGrid.Visible = True
    End Sub

    ''' <summary>
    ''' Needs both an approach and a target, since an unselected combo box has SelectedIndex -1. The
    ''' approach is sent as its index plus one, the target as its bound value, and 0 marks side 0.
    ''' The button is then disabled, so each side can use it once until something re-enables it.
    ''' </summary>
    Private Sub butMotivate0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butMotivate0.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        If cmbApproach0.SelectedIndex < 0 Or cmbTarget0.SelectedIndex < 0 Then
            MsgBox("You must first select both an approach and a target")
        Else
            PlayGame.MotivatePlayers(cmbApproach0.SelectedIndex + 1, cmbTarget0.SelectedValue, 0)
            butMotivate0.Enabled = False
        End If
    End Sub
    Private Sub butMotivate1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butMotivate1.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        If cmbApproach1.SelectedIndex < 0 Or cmbTarget1.SelectedIndex < 0 Then
            MsgBox("You must first select both an approach and a target")
        Else
            PlayGame.MotivatePlayers(cmbApproach1.SelectedIndex + 1, cmbTarget1.SelectedValue, 1)
            butMotivate1.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Clamps the text to 1 to 10. Text that is empty, a single space or not a number reads as 0
    ''' and becomes 1. Assigning Text raises this event again, and the second pass finds the value
    ''' in range and stops. The bar width scales into 75 pixels, so 7 gives Int(52.5) = 52.
    ''' </summary>
    Private Sub txtOffPace0_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOffPace0.TextChanged
        'update slider bar
        If Val(txtOffPace0.Text) > 10 Then
            txtOffPace0.Text = 10
        ElseIf Val(txtOffPace0.Text) < 1 Or txtOffPace0.Text = "" Or txtOffPace0.Text = " " Then
            txtOffPace0.Text = 1
        End If
        imgHSlider1.Width = Int((Val(txtOffPace0.Text) / 10) * 75)

    End Sub
    Private Sub txtCrashOffReb0_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCrashOffReb0.TextChanged
        'update slider bar
        If Val(txtCrashOffReb0.Text) > 10 Then
            txtCrashOffReb0.Text = 10
        ElseIf Val(txtCrashOffReb0.Text) < 1 Or txtCrashOffReb0.Text = "" Or txtCrashOffReb0.Text = " " Then
            txtCrashOffReb0.Text = 1
        End If
        imgHSlider2.Width = Int((Val(txtCrashOffReb0.Text) / 10) * 75)

    End Sub
    Private Sub txtCrashDefReb0_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCrashDefReb0.TextChanged
        'update slider bar
        If Val(txtCrashDefReb0.Text) > 10 Then
            txtCrashDefReb0.Text = 10
        ElseIf Val(txtCrashDefReb0.Text) < 1 Or txtCrashDefReb0.Text = "" Or txtCrashDefReb0.Text = " " Then
            txtCrashDefReb0.Text = 1
        End If
        imgHSlider3.Width = Int((Val(txtCrashDefReb0.Text) / 10) * 75)

    End Sub
    ''' <summary>
    ''' Same pattern as the other sliders but on a 1 to 100 scale, so 40 gives Int(0.4 * 75) = 30
    ''' pixels.
    ''' </summary>
    Private Sub txtTransOff0_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTransOff0.TextChanged
        'update slider bar
        If Val(txtTransOff0.Text) > 100 Then
            txtTransOff0.Text = 100
        ElseIf Val(txtTransOff0.Text) < 1 Or txtTransOff0.Text = "" Or txtTransOff0.Text = " " Then
            txtTransOff0.Text = 1
        End If
        imgHSlider4.Width = Int((Val(txtTransOff0.Text) / 100) * 75)

    End Sub
End Class
