' Runs the in-game broadcast screen's own controls: leaving the game, the lineup index arrays, the
' two strategy panels, the roster and stats grids, motivation, the strategy text boxes and their
' slider bars, and keeping the five defender combo boxes distinct. PlayGameCast is the running
' game object that these handlers read from and push settings into. g_objGameState.PlayerChosen is
' the shared state that ties the handlers together: the four grid CellClick handlers set it, the
' panel switch buttons reset it to 0, and butShowPlayerStats_Click reads it before calling
' ShftPlayer. KillGame is the exit path that butExit reaches after a confirmation.
Partial Public Class frmGameCast
    Inherits LoadOnceForm

    ''' <summary>
    ''' Declared with an upper bound of 5, so each array has six slots, indexed 0 to 5; they are
    ''' read and written only through the Get/Set lineup methods below.
    ''' </summary>
    Dim g_iHomeLineupIndex(5) As Short
    Dim g_iAwayLineupIndex(5) As Short
    ''' <summary>
    ''' Its PlayerChosen value is 0 when no player is picked; a grid click sets it, and switching
    ''' strategy panels clears it.
    ''' </summary>
    Dim g_objGameState As SubPlayer


    ''' <summary>
    ''' Tears down the running game and reopens the screen it started from. GameType 0 shows the
    ''' main menu, hides the user frame and the top-bar menu, and releases all league data. Any
    ''' other GameType sets g_iProgress to 1, re-enables the Play Sim button, shows the day schedule
    ''' and keeps the user frame visible.
    ''' </summary>
    Public Sub KillGame()
        Dim iCount As Int16

        If PlayGameCast.GameType = 0 Then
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
        ' Closes every game-flow form, including this one. The statements after Me.Close still
        ' run, because closing a form does not end the method that is running.
        frmExhibitionGame.Close()
        frmLeagueGame.Close()
        frmPreGame.Close()
        Me.Close()
        frmPostGame.Close()

        ' Only the GameType 0 path drops the loaded league lists and deletes its save files; the
        ' other path keeps them for the schedule screen it returns to.
        If PlayGameCast.GameType = 0 Then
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
            ' The schedule array itself is kept and slots 1 to 142 are cleared one by one; slot 0
            ' is left as it is.
            For iCount = 1 To 142
                ScheduleList(iCount) = Nothing
            Next iCount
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

            ' Deletes the working save file, then every .coa file in the saves folder; Kill
            ' accepts the *.coa wildcard, so one call removes them all.
            If fileExists(My.Application.Info.DirectoryPath & "\saves\working.cbb") Then
                Kill(My.Application.Info.DirectoryPath & "\saves\working.cbb")
            End If

            If fileExists(My.Application.Info.DirectoryPath & "\saves\*.coa") Then
                Kill(My.Application.Info.DirectoryPath & "\saves\*.coa")
            End If
        End If
        ' Runs for both game types, so any later use of PlayGameCast or PlayGame needs a new
        ' instance.
        PlayGameCast = Nothing
        PlayGame = Nothing
    End Sub

    ''' <summary>
    ''' The lineup accessors take ByRef parameters but only read them; an index outside 0 to 5
    ''' raises IndexOutOfRangeException.
    ''' </summary>
    Public Function GetHomeLineup(ByRef iIndex As Int16) As Int16
        Return g_iHomeLineupIndex(iIndex)
    End Function
    Public Sub SetHomeLineup(ByRef iHomeLineup As Int16, ByRef iIndex As Int16)
        g_iHomeLineupIndex(iIndex) = iHomeLineup
    End Sub
    Public Function GetAwayLineup(ByRef iIndex As Int16) As Int16
        Return g_iAwayLineupIndex(iIndex)
    End Function
    Public Sub SetAwayLineup(ByRef iAwayLineup As Int16, ByRef iIndex As Int16)
        g_iAwayLineupIndex(iIndex) = iAwayLineup
    End Sub

    ''' <summary>
    ''' Sends the panel's settings into the game in this order: the strategy values first, then the
    ''' substitutions. It then hides the panel and restarts the timer only when txtInPlay reads "T".
    ''' Otherwise the game stays paused.
    ''' </summary>
    Private Sub butCloseStrategy0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCloseStrategy0.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        PlayGameCast.UpdateFromStrategyPage()
        PlayGameCast.UpdateFromSubPage()
        fraStrategy0.Visible = False
        If txtInPlay.Text = "T" Then
            Timer1.Enabled = True
            PlayGameCast.IsPaused = False
        End If
    End Sub

    ''' <summary>
    ''' Same as the side 0 close button, but for the side 1 panel; both buttons push the same two
    ''' updates.
    ''' </summary>
    Private Sub butCloseStrategy1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCloseStrategy1.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        PlayGameCast.UpdateFromStrategyPage()
        PlayGameCast.UpdateFromSubPage()
        fraStrategy1.Visible = False
        If txtInPlay.Text = "T" Then
            Timer1.Enabled = True
            PlayGameCast.IsPaused = False
        End If
    End Sub

    Private Sub butClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClose.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        fraOptions.Visible = False
    End Sub

    ''' <summary>
    ''' Stops the looping sound when sound is on (g_iSound = 1) and disables the timer before the
    ''' dialog appears, so the game does not move on while the question is open. Answering No leaves
    ''' both the timer and the looping sound stopped.
    ''' </summary>
    Private Sub butExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butExit.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        If g_iSound = 1 Then
            StopLoopSound()
        End If
        Timer1.Enabled = False
        b_MessageChoice = False
        If MessageBox.Show("ATTENTION : Are you sure you want to abort this game?", "Abort Game", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            KillGame()
        End If
    End Sub

    ''' <summary>
    ''' Switches from panel 0 to panel 1. Each cover picture is shown when that side's control value
    ''' is 0 and hidden for any other value. PlayerChosen is reset so a pick made before the switch
    ''' is not carried into the other panel.
    ''' </summary>
    Private Sub butOtherTeamStrategy0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOtherTeamStrategy0.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        If PlayGameCast.VisitorControl = 0 Then
            picStratCover1.Visible = True
        Else
            picStratCover1.Visible = False
        End If
        If PlayGameCast.HomeControl = 0 Then
            picStratCover0.Visible = True
        Else
            picStratCover0.Visible = False
        End If
        g_objGameState.PlayerChosen = 0
        fraStrategy0.Visible = False
        fraStrategy1.Visible = True
        fraStrategy1.BringToFront()
    End Sub

    ''' <summary>
    ''' Mirror of the panel 0 switch button: it sets the same covers and the same reset, then shows
    ''' panel 0 instead.
    ''' </summary>
    Private Sub butOtherTeamStrategy1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOtherTeamStrategy1.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        If PlayGameCast.VisitorControl = 0 Then
            picStratCover1.Visible = True
        Else
            picStratCover1.Visible = False
        End If
        If PlayGameCast.HomeControl = 0 Then
            picStratCover0.Visible = True
        Else
            picStratCover0.Visible = False
        End If
        g_objGameState.PlayerChosen = 0
        fraStrategy1.Visible = False
        fraStrategy0.Visible = True
        fraStrategy0.BringToFront()
    End Sub

    ''' <summary>
    ''' The Ratings and Stats buttons for each side swap which of that side's two grids is visible;
    ''' exactly one grid of the pair is shown after a click.
    ''' </summary>
    Private Sub butRatings0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butRatings0.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        HomeRosterGrid.Visible = True
        HomeStatsGrid.Visible = False
    End Sub

    Private Sub butStats0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butStats0.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        HomeRosterGrid.Visible = False
        HomeStatsGrid.Visible = True
    End Sub

    Private Sub butRatings1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butRatings1.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        VisitorRosterGrid.Visible = True
        VisitorStatsGrid.Visible = False
    End Sub

    Private Sub butStats1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butStats1.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        VisitorRosterGrid.Visible = False
        VisitorStatsGrid.Visible = True
    End Sub

    ''' <summary>
    ''' Both combo boxes must have a selection. Or evaluates both tests, which does no harm here.
    ''' The approach is passed one-based (first item gives 1), the target as the combo's
    ''' SelectedValue rather than its position, and 0 as the side.
    ''' </summary>
    Private Sub butMotivate0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butMotivate0.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        If cmbApproach0.SelectedIndex < 0 Or cmbTarget0.SelectedIndex < 0 Then
            MsgBox("You must first select both an approach and a target")
        Else
            PlayGameCast.MotivatePlayers(cmbApproach0.SelectedIndex + 1, cmbTarget0.SelectedValue, 0)
            ' Disabled after the call, so further clicks on this side's button do nothing while it
            ' stays disabled.
            butMotivate0.Enabled = False
        End If
    End Sub

    Private Sub butMotivate1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butMotivate1.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        If cmbApproach1.SelectedIndex < 0 Or cmbTarget1.SelectedIndex < 0 Then
            MsgBox("You must first select both an approach and a target")
        Else
            ' Passes side 1, with the same one-based approach and SelectedValue target as the side
            ' 0 button.
            PlayGameCast.MotivatePlayers(cmbApproach1.SelectedIndex + 1, cmbTarget1.SelectedValue, 1)
            butMotivate1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Clamps the box to 1..10. Val reads the leading number, so "12abc" gives 10, and empty or
    ''' non-numeric text gives 0 and is raised to 1. Writing Text fires this handler again; on that
    ''' pass the value is in range and only the bar is resized. The bar is 75 units at 10, and Int
    ''' rounds down, so 7 gives 52.
    ''' </summary>
    Private Sub txtOffPace0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOffPace0.TextChanged
        If Val(txtOffPace0.Text) > 10 Then
            txtOffPace0.Text = 10
        ElseIf Val(txtOffPace0.Text) < 1 Or txtOffPace0.Text = "" Or txtOffPace0.Text = " " Then
            txtOffPace0.Text = 1
        End If
        imgHSlider1.Width = Int(75 * (Val(txtOffPace0.Text) / 10))
    End Sub

    Private Sub txtCrashOffReb0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCrashOffReb0.TextChanged
        If Val(txtCrashOffReb0.Text) > 10 Then
            txtCrashOffReb0.Text = 10
        ElseIf Val(txtCrashOffReb0.Text) < 1 Or txtCrashOffReb0.Text = "" Or txtCrashOffReb0.Text = " " Then
            txtCrashOffReb0.Text = 1
        End If
        imgHSlider2.Width = Int(75 * (Val(txtCrashOffReb0.Text) / 10))
    End Sub

    Private Sub txtCrashDefReb0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCrashDefReb0.TextChanged
        If Val(txtCrashDefReb0.Text) > 10 Then
            txtCrashDefReb0.Text = 10
        ElseIf Val(txtCrashDefReb0.Text) < 1 Or txtCrashDefReb0.Text = "" Or txtCrashDefReb0.Text = " " Then
            txtCrashDefReb0.Text = 1
        End If
        imgHSlider3.Width = Int(75 * (Val(txtCrashDefReb0.Text) / 10))
    End Sub

    ''' <summary>
    ''' Transition offense uses a 1..100 range, so the bar scales by value/100; for example, 40
    ''' gives a width of 30.
    ''' </summary>
    Private Sub txtTransOff0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTransOff0.TextChanged
        If Val(txtTransOff0.Text) > 100 Then
            txtTransOff0.Text = 100
        ElseIf Val(txtTransOff0.Text) < 1 Or txtTransOff0.Text = "" Or txtTransOff0.Text = " " Then
            txtTransOff0.Text = 1
        End If
        imgHSlider4.Width = Int(75 * (Val(txtTransOff0.Text) / 100))
    End Sub

    Private Sub txtFullCtD0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFullCtD0.TextChanged
        If Val(txtFullCtD0.Text) > 10 Then
            txtFullCtD0.Text = 10
        ElseIf Val(txtFullCtD0.Text) < 1 Or txtFullCtD0.Text = "" Or txtFullCtD0.Text = " " Then
            txtFullCtD0.Text = 1
        End If
        imgHSlider5.Width = Int(75 * (Val(txtFullCtD0.Text) / 10))
    End Sub

    Private Sub txtDefIntensity0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDefIntensity0.TextChanged
        If Val(txtDefIntensity0.Text) > 10 Then
            txtDefIntensity0.Text = 10
        ElseIf Val(txtDefIntensity0.Text) < 1 Or txtDefIntensity0.Text = "" Or txtDefIntensity0.Text = " " Then
            txtDefIntensity0.Text = 1
        End If
        imgHSlider6.Width = Int(75 * (Val(txtDefIntensity0.Text) / 10))
    End Sub

    ''' <summary>
    ''' Side 1 handlers follow the same clamp rules as side 0 but drive the imgVSlider bars instead
    ''' of imgHSlider.
    ''' </summary>
    Private Sub txtOffPace1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOffPace1.TextChanged
        If Val(txtOffPace1.Text) > 10 Then
            txtOffPace1.Text = 10
        ElseIf Val(txtOffPace1.Text) < 1 Or txtOffPace1.Text = "" Or txtOffPace1.Text = " " Then
            txtOffPace1.Text = 1
        End If
        imgVSlider1.Width = Int(75 * (Val(txtOffPace1.Text) / 10))
    End Sub

    Private Sub txtCrashOffReb1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCrashOffReb1.TextChanged
        If Val(txtCrashOffReb1.Text) > 10 Then
            txtCrashOffReb1.Text = 10
        ElseIf Val(txtCrashOffReb1.Text) < 1 Or txtCrashOffReb1.Text = "" Or txtCrashOffReb1.Text = " " Then
            txtCrashOffReb1.Text = 1
        End If
        imgVSlider2.Width = Int(75 * (Val(txtCrashOffReb1.Text) / 10))
    End Sub

    Private Sub txtCrashDefReb1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCrashDefReb1.TextChanged
        If Val(txtCrashDefReb1.Text) > 10 Then
            txtCrashDefReb1.Text = 10
        ElseIf Val(txtCrashDefReb1.Text) < 1 Or txtCrashDefReb1.Text = "" Or txtCrashDefReb1.Text = " " Then
            txtCrashDefReb1.Text = 1
        End If
        imgVSlider3.Width = Int(75 * (Val(txtCrashDefReb1.Text) / 10))
    End Sub

    Private Sub txtTransOff1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTransOff1.TextChanged
        If Val(txtTransOff1.Text) > 100 Then
            txtTransOff1.Text = 100
        ElseIf Val(txtTransOff1.Text) < 1 Or txtTransOff1.Text = "" Or txtTransOff1.Text = " " Then
            txtTransOff1.Text = 1
        End If
        imgVSlider4.Width = Int(75 * (Val(txtTransOff1.Text) / 100))
    End Sub

    Private Sub txtFullCtD1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFullCtD1.TextChanged
        If Val(txtFullCtD1.Text) > 10 Then
            txtFullCtD1.Text = 10
        ElseIf Val(txtFullCtD1.Text) < 1 Or txtFullCtD1.Text = "" Or txtFullCtD1.Text = " " Then
            txtFullCtD1.Text = 1
        End If
        imgVSlider5.Width = Int(75 * (Val(txtFullCtD1.Text) / 10))
    End Sub

    Private Sub txtDefIntensity1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDefIntensity1.TextChanged
        If Val(txtDefIntensity1.Text) > 10 Then
            txtDefIntensity1.Text = 10
        ElseIf Val(txtDefIntensity1.Text) < 1 Or txtDefIntensity1.Text = "" Or txtDefIntensity1.Text = " " Then
            txtDefIntensity1.Text = 1
        End If
        imgVSlider6.Width = Int(75 * (Val(txtDefIntensity1.Text) / 10))
    End Sub

    ''' <summary>
    ''' Has no Handles clause. It finds the changed combo by comparing names with
    ''' cmbHomeDefender(1..5) and does nothing if none match. It then moves any other combo holding
    ''' the same position to a position no combo uses. Example: the combos hold 0,1,2,3,4 and combo
    ''' 2 is changed from 1 to 3; the positions in use are now 0,2,3,4, so iFree is 1 and combo 4,
    ''' which also held 3, is set to 1.
    ''' </summary>
    Private Sub LineupHomeChange(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim bSelected(5) As Boolean
        Dim iHold As Int16
        Dim iFree As Int16
        Dim iCurrent As Int16
        Dim iCount As Int16

        iHold = 0
        For iCount = 1 To 5
            If cmbHomeDefender(iCount).Name = sender.name Then iHold = iCount
        Next

        If iHold > 0 Then
            For iCount = 1 To 5
                bSelected(iCount) = False
            Next iCount

            ' Marks list positions 0 to 4 as used (bSelected slots 1 to 5). A SelectedIndex of -1,
            ' or one above 4, marks nothing.
            For iCount = 1 To 5
                For iCurrent = 1 To 5
                    If cmbHomeDefender(iCurrent).SelectedIndex = iCount - 1 Then
                        bSelected(iCount) = True
                    End If
                Next
            Next

            ' When more than one position is free, the last loop pass wins, so iFree ends as the
            ' highest free position. If none is free, it stays 0.
            For iCount = 1 To 5
                If bSelected(iCount) = False Then
                    iFree = iCount - 1
                End If
            Next

            For iCount = 1 To 5
                If iCount <> iHold Then
                    If cmbHomeDefender(iCount).SelectedIndex = cmbHomeDefender(iHold).SelectedIndex Then
                        cmbHomeDefender(iCount).SelectedIndex = iFree
                    End If
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Away-side copy of LineupHomeChange, working on cmbAwayDefender with the same free-position
    ''' rule.
    ''' </summary>
    Private Sub LineupAwayChange(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim bSelected(5) As Boolean
        Dim iHold As Int16
        Dim iFree As Int16
        Dim iCurrent As Int16
        Dim iCount As Int16

        iHold = 0
        For iCount = 1 To 5
            If cmbAwayDefender(iCount).Name = sender.name Then iHold = iCount
        Next

        If iHold > 0 Then
            For iCount = 1 To 5
                bSelected(iCount) = False
            Next iCount

            For iCount = 1 To 5
                For iCurrent = 1 To 5
                    If cmbAwayDefender(iCurrent).SelectedIndex = iCount - 1 Then
                        bSelected(iCount) = True
                    End If
                Next
            Next

            For iCount = 1 To 5
                If bSelected(iCount) = False Then
                    iFree = iCount - 1
                End If
            Next

            For iCount = 1 To 5
                If iCount <> iHold Then
                    If cmbAwayDefender(iCount).SelectedIndex = cmbAwayDefender(iHold).SelectedIndex Then
                        cmbAwayDefender(iCount).SelectedIndex = iFree
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' RowIndex -1 is the column header row and is ignored. Column 1 of the clicked row is taken as
    ''' the player's value and stored in PlayerChosen, converted implicitly.
    ''' </summary>
    Private Sub HomeRosterGrid_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles HomeRosterGrid.CellClick
        If e.RowIndex > -1 Then
            g_objGameState.PlayerChosen = HomeRosterGrid.Item(1, e.RowIndex).Value
        End If
    End Sub

    Private Sub HomeStatsGrid_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles HomeStatsGrid.CellClick
        If e.RowIndex > -1 Then
            g_objGameState.PlayerChosen = HomeStatsGrid.Item(1, e.RowIndex).Value
        End If
    End Sub

    Private Sub VisitorRosterGrid_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles VisitorRosterGrid.CellClick
        If e.RowIndex > -1 Then
            g_objGameState.PlayerChosen = VisitorRosterGrid.Item(1, e.RowIndex).Value
        End If
    End Sub

    Private Sub VisitorStatsGrid_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles VisitorStatsGrid.CellClick
        If e.RowIndex > -1 Then
            g_objGameState.PlayerChosen = VisitorStatsGrid.Item(1, e.RowIndex).Value
        End If
    End Sub

    ''' <summary>
    ''' Has no Handles clause. It compares the sender's name with the ten player pictures and the
    ''' ten name labels, so a click on either control of a slot selects that slot. If no name
    ''' matches, iArrayIndex stays 0 and that is the value passed on.
    ''' </summary>
    Private Sub butShowPlayerStats_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim iArrayIndex As Int16

        iArrayIndex = 0
        For iCount As Int32 = 1 To 10
            If imgPlayer(iCount).Name = sender.name Or labPlayerName(iCount).Name = sender.name Then
                iArrayIndex = iCount
            End If
        Next iCount

        ' The chosen player moves into the clicked slot only after he has been picked in one of the grids.
        If g_objGameState.PlayerChosen > 0 Then
            ShftPlayer(iArrayIndex)
        End If
    End Sub

End Class
