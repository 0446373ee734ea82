Partial Public Class frmTopBar
    Inherits LoadOnceForm

    Private Sub frmTopBar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        '-set form as MDI child, docked above every other screen
        Me.MdiParent = frmBackground
        Me.Dock = DockStyle.Top

        '-the in-league menus stay hidden until frmLoadLeague has loaded a coach
        fraTopBarMenu.Visible = False
        fraUser.Visible = False
        fraGameBar.Visible = False
        butLoad.Enabled = False
        butCreate.Enabled = False
        butSave.Enabled = False
        butWidgets.Enabled = False
        butOptions.Enabled = False
        cmbCoaches.Visible = False
        butClipboard.Visible = False
        butCoachLineage.Visible = False
        labCurrentDate.Visible = False
        labRecord.Visible = False
        labRank.Visible = False
        labRPI.Visible = False
        butAdvance.Visible = False
        butAction.Visible = False
        butPlaySim.Visible = False
        butOffice.Visible = False
        butStaff.Visible = False
        butRoster.Visible = False
        butSchedule.Visible = False
        butTeamInfo.Visible = False
        butTeamHistory.Visible = False
        butStandings.Visible = False
        butLeaders.Visible = False
        butTeamStats.Visible = False
        butAlmanac.Visible = False
        butSearch.Visible = False
        butRecruit.Visible = False
        butAssign.Visible = False

    End Sub

    ''' <summary>
    ''' Called by frmLoadLeague once League.CoachLoaded and League.TeamLoaded are set: fills the
    ''' coach list, refreshes the date and team and opens the loaded coach's office.
    ''' </summary>
    Public Sub LoadCoach()
        Dim i As Short
        Dim CoachNames As New ArrayList

        bCoachesFilling = True
        For i = 1 To CoachList.Count
            If CoachList.Item(i).IsHuman = True Then
                CoachNames.Add(New ValueDescriptionPair(CoachList.Item(i).CoachID, CoachList.Item(i).GetFirstName & " " & CoachList.Item(i).GetLastName))
            End If
        Next i
        CoachNames.Add(New ValueDescriptionPair(0, "Commissioner's Office"))
        With cmbCoaches
            .DataSource = Nothing
            .Items.Clear()
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = CoachNames
            .SelectedValue = CShort(League.CoachLoaded)
        End With
        bCoachesFilling = False

        ShowDate()
        ShowOffice()

    End Sub

    ''' <summary>
    ''' Refreshes the loaded team's logo, record, RPI and rank on the top bar.
    ''' </summary>
    Public Sub UpdateTeam()

        If League.TeamLoaded > 0 Then
            With TeamList.Item(League.TeamLoaded)
                labRecord.Text = "(" & .Wins & "-" & .Losses & ", " & .ConfWins & "-" & .ConfLosses & ")"
                labRPI.Text = CStr(.RPIRank)
                If .Rank > 0 Then
                    labRank.Text = "#" & .Rank
                Else
                    labRank.Text = "N/R"
                End If
            End With
        Else
            labRecord.Text = ""
            labRPI.Text = ""
            labRank.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Home: closes the other screens and shows the coach's office, or the commissioner's office
    ''' when no coach is loaded.
    ''' </summary>
    Public Sub ShowOffice()

        Call UnloadActiveForms()

        If League.CoachLoaded > 0 Then
            frmCoachOffice.Show()
            frmCoachOffice.Visible = True
            frmCoachOffice.DisplayCoach()
            ' Under Mono, showing the hidden office puts it first among the MDI children before its
            ' window is mapped, so BringToFront alone finds it in place and leaves the window behind
            ' the main menu: sent back first, it is raised (the layout held, as the order ends as it
            ' was: laid out in between, the docked office left the MDI scroll bars standing).
            frmCoachOffice.Parent.SuspendLayout()
            frmCoachOffice.SendToBack()
            frmCoachOffice.BringToFront()
            frmCoachOffice.Parent.ResumeLayout(False)
        Else
            frmCommishOffice.Show()
            frmCommishOffice.BringToFront()
        End If

    End Sub

    ''' <summary>
    ''' Closes the other screens, hides the coach's office (which stays loaded) and shows oForm.
    ''' A screen already open stays open: closing it here would show a disposed form while the
    ''' caller's next call (e.g. frmRecruiting.SetupPage) went to a new, never loaded instance.
    ''' </summary>
    ''' <summary>
    ''' The top bar as the game bar (play, pause, timeouts, referee) for the game or cast between
    ''' the two teams; KillGame turns it back.
    ''' </summary>
    Public Sub ShowGameBar(ByVal iHome As Short, ByVal iVisitor As Short)
        labTeam0.Text = TeamList.Item(iHome).GetSchoolName()
        labTeam1.Text = TeamList.Item(iVisitor).GetSchoolName()
        fraTopBarMenu.Visible = False
        fraMain.Visible = False
        fraMenu.Visible = False
        fraUser.Visible = False
        picDDSCBLogo.Visible = False
        fraGameBar.Visible = True
    End Sub

    Private Sub OpenScreen(ByVal oForm As Form)
        Dim f As Short

        Call UnloadActiveForms(oForm.Name)
        For f = CShort(My.Application.OpenForms.Count) To 1 Step -1
            If My.Application.OpenForms(f - 1).Name = "frmCoachOffice" Then
                My.Application.OpenForms(f - 1).Visible = False
            End If
        Next
        oForm.Show()
        oForm.BringToFront()

    End Sub

    Private bCoachesFilling As Boolean

    Private Sub cmbCoaches_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCoaches.SelectedIndexChanged
        If bCoachesFilling Or cmbCoaches.SelectedValue Is Nothing Then Exit Sub
        If CShort(cmbCoaches.SelectedValue) = League.CoachLoaded Then Exit Sub

        ' Another human coach of the league is taken over without a password only outside
        ' multiplayer leagues; frmLoadLeague asks for it there.
        If League.IsMPLeague = True Then
            bCoachesFilling = True
            cmbCoaches.SelectedValue = CShort(League.CoachLoaded)
            bCoachesFilling = False
            Exit Sub
        End If

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        If CShort(cmbCoaches.SelectedValue) > 0 Then
            If CoachList.Item(CShort(cmbCoaches.SelectedValue)).TeamID > 0 Then
                League.TeamLoaded = CoachList.Item(CShort(cmbCoaches.SelectedValue)).TeamID
            Else
                League.TeamLoaded = -1
            End If
        Else
            League.TeamLoaded = 0
        End If
        League.CoachLoaded = CShort(cmbCoaches.SelectedValue)
        UserLoaded = League.CoachLoaded

        ' The office of the former coach holds his data, so it is closed and built again.
        For f As Short = CShort(My.Application.OpenForms.Count) To 1 Step -1
            If My.Application.OpenForms(f - 1).Name = "frmCoachOffice" Then
                My.Application.OpenForms(f - 1).Close()
            End If
        Next
        ShowDate()
        ShowOffice()
    End Sub

    Private Sub butOffice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butOffice.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ShowOffice()
    End Sub

    Private Sub butStaff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butStaff.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        OpenScreen(frmStaff)
    End Sub

    Private Sub butRoster_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butRoster.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' frmRoster_Load runs SetupPage.
        OpenScreen(frmRoster)
    End Sub

    Private Sub butSchedule_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butSchedule.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        OpenScreen(frmTeamSchedule)
    End Sub

    Private Sub butTeamInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butTeamInfo.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        OpenScreen(frmTeamInfo)
    End Sub

    Private Sub butTeamHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butTeamHistory.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        OpenScreen(frmTeamHistory)
    End Sub

    Private Sub butStandings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butStandings.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        OpenScreen(frmStandings)
    End Sub

    Private Sub butLeaders_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butLeaders.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        OpenScreen(frmAssnStats)
    End Sub

    Private Sub butTeamStats_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butTeamStats.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        OpenScreen(frmTeamStats)
    End Sub

    Private Sub butAlmanac_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butAlmanac.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        OpenScreen(frmAlmanac)
    End Sub

    Private Sub butSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butSearch.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        OpenScreen(frmSearch)
    End Sub

    Private Sub butRecruit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butRecruit.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        OpenScreen(frmRecruiting)
        frmRecruiting.SetupPage()
    End Sub

    Private Sub butAssign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butAssign.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        OpenScreen(frmAssignments)
    End Sub

    Private Sub butCoachLineage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCoachLineage.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        OpenScreen(frmLineage)
    End Sub

    Private Sub butClipboard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butClipboard.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' The notepad belongs to a coach file; the commissioner has none.
        If League.CoachLoaded > 0 Then
            frmNotes.ShowNotes()
            frmNotes.BringToFront()
        End If
    End Sub

    Private Sub butOptions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butOptions.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        OpenScreen(frmOptions)
    End Sub

    Private Sub butMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butMain.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' Outside a league the main menu is already the screen below.
        If fraTopBarMenu.Visible = True Then
            frmExitLeague.Show()
            frmExitLeague.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' New and Load start from the main menu, so the league is left first.
    ''' </summary>
    Private Sub butCreate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCreate.Click, butLoad.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        frmExitLeague.Show()
        frmExitLeague.BringToFront()
    End Sub

    Private Sub butSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butSave.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.Cursor = Cursors.WaitCursor
        StoreBinary(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & ".cbb")
        Me.Cursor = Cursors.Default
        MsgBox("The league has been saved.")
    End Sub

    Private Sub butPlaySim_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butPlaySim.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' frmDaySchedule's Load runs SetupDay for League.GameDate.
        ' It is made an MDI child before it is shown: under Mono, becoming one in its Load replaces
        ' its window, and the box-score icons that Load shows stay in the old one, out of reach.
        frmDaySchedule.MdiParent = frmBackground
        OpenScreen(frmDaySchedule)
    End Sub

    ''' <summary>
    ''' Runs the off-season step of the current date. Each step moves League.GameDate on to the
    ''' next date on which ShowDate enables Advance again.
    ''' </summary>
    Private Sub butAdvance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butAdvance.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        butAdvance.Enabled = False

        Select Case League.GameDate
            Case 1
                Dim oReports As New CRecruitReports
                oReports.InitializeReports()
            Case 36, 40, 43, 47, 50, 53
                Dim oTransfers As New CTransfers
                oTransfers.InitializeTransfers()
            Case 56
                Dim oTravel As New CSummerTravel
                oTravel.InitializeTravel()
            Case 65, 68, 72, 75, 86, 89
                Dim oCamp As New CSummerCamp
                oCamp.InitializeCamp()
            Case 141
                ' Day 141's e-mail: the >> button finalizes the schedules.
                Dim oSchedule As New CSchedule
                oSchedule.FinalizeSchedule("")
                Dim oRecruiting As New CRecruiting
                oRecruiting.InitializeRecruiting(True)
            Case 316
                OpenScreen(frmSelectionShow)
            Case 344
                frmJobSearch.AdvanceJobSearch()
            Case 365
                Dim oEndSeason As New CEndSeason
                oEndSeason.InitializeEnd()
            Case Is >= 155
                If League.GameDate <= 190 Then
                    ' Practice runs the recruiting week after it.
                    Dim oPractice As New CPractice
                    oPractice.InitializePractice()
                Else
                    Dim oRecruiting As New CRecruiting
                    oRecruiting.InitializeRecruiting(True)
                End If
            Case 70, 77, 91, 154
                ' Not a recruiting week: CRecruiting moves these days on by one, to the camp on
                ' day 72 (through day 71's), day 78 and day 92.
                Dim oRecruiting As New CRecruiting
                oRecruiting.InitializeRecruiting(False)
            Case Else
                Dim oRecruiting As New CRecruiting
                oRecruiting.InitializeRecruiting(True)
        End Select

        ShowDate()
        If League.CoachLoaded > 0 Then
            For f As Short = CShort(My.Application.OpenForms.Count) To 1 Step -1
                If My.Application.OpenForms(f - 1).Name = "frmCoachOffice" Then
                    frmCoachOffice.DisplayCoach()
                End If
            Next
        Else
            For f As Short = CShort(My.Application.OpenForms.Count) To 1 Step -1
                If My.Application.OpenForms(f - 1).Name = "frmCommishOffice" Then
                    frmCommishOffice.CheckEmail()
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' The action of the season's phase; ShowDate sets the button's text and enables it.
    ''' </summary>
    Private Sub butAction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butAction.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        Select Case butAction.Text
            Case "buy reports"
                OpenScreen(frmBuyReports)
            Case "transfers"
                OpenScreen(frmRecruitTransfers)
            Case "summer travel"
                OpenScreen(frmSummerTravel)
            Case "scheduling"
                If League.CoachLoaded > 0 Then
                    ' An MDI child before it is shown, as the day schedule: under Mono, becoming one
                    ' in its Load left the first window's controls over the opponent list and the
                    ' Change Game button.
                    frmSetupSchedule.MdiParent = frmBackground
                    OpenScreen(frmSetupSchedule)
                Else
                    frmCommishSched.MdiParent = frmBackground
                    OpenScreen(frmCommishSched)
                End If
            Case "selection show"
                OpenScreen(frmSelectionShow)
            Case "view awards"
                OpenScreen(frmYearAwards)
            Case "open jobs"
                OpenScreen(frmJobSearch)
            Case "hire staff"
                OpenScreen(frmHireCoaches)
            Case "petition board"
                ShowOffice()
            Case "end season"
                Dim oEndSeason As New CEndSeason
                oEndSeason.InitializeEnd()
                ShowDate()
        End Select
    End Sub

    Private Sub butSound_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butSound.Click
        ' Like the widgets button, the text holds the state.
        If butSound.Text = "Sound On" Then
            g_iSound = 0
            butSound.Text = "Sound Off"
        Else
            g_iSound = 1
            butSound.Text = "Sound On"
            PlayNonLoopSound(True, "\audio\interface\beep.wav")
        End If
    End Sub

    Private Sub butWeb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butWeb.Click, butHelp.Click, butCredits.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' 1 is the normal-window show command.
        ShellExecute(0, vbNullString, "http://www.sportsgames.example", vbNullString, vbNullString, 1)
    End Sub

    '--- In-game bar: the game on screen is frmGameScreen (PlayType "2D") or frmGameCast ("GC") ---

    Private Sub butPlay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butPlay.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        If PlayType = "2D" Then
            frmGameScreen.chkPause.CheckState = CheckState.Unchecked
            PlayGame.IsPaused = False
            frmGameScreen.ContinueGame()
        ElseIf PlayType = "GC" Then
            frmGameCast.chkPause.CheckState = CheckState.Unchecked
            frmGameCast.ContinueGame()
        End If
    End Sub

    Private Sub butPause_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butPause.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' The game stops at the next dead ball.
        If PlayType = "2D" Then
            frmGameScreen.chkPause.CheckState = CheckState.Checked
        ElseIf PlayType = "GC" Then
            frmGameCast.chkPause.CheckState = CheckState.Checked
        End If
    End Sub

    Private Sub butFast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butFast.Click
        ' Speed runs from 1 (slowest) to 10 (fastest).
        If Val(labSimSpeed.Text) < 10 Then labSimSpeed.Text = CStr(Val(labSimSpeed.Text) + 1)
        SetGameSpeed()
    End Sub

    Private Sub butSlow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butSlow.Click
        If Val(labSimSpeed.Text) > 1 Then labSimSpeed.Text = CStr(Val(labSimSpeed.Text) - 1)
        SetGameSpeed()
    End Sub

    ''' <summary>
    ''' The game's Timer1 runs a possession step a tick: 1000 ms at speed 1 down to 100 ms at 10
    ''' (its MoveTimer ticks ten times as fast).
    ''' </summary>
    Private Sub SetGameSpeed()
        If PlayType = "2D" Then
            frmGameScreen.Timer1.Interval = (11 - Val(labSimSpeed.Text)) * 100
        ElseIf PlayType = "GC" Then
            frmGameCast.Timer1.Interval = (11 - Val(labSimSpeed.Text)) * 100
        End If
    End Sub

    Private Sub butStrategy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butStrategy.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' The closing buttons of the strategy panels push the changes back and restart the timer.
        If PlayType = "2D" Then
            ' txtInPlay tells the page's Close whether the game was running (its timer or a move).
            If frmGameScreen.Timer1.Enabled Or frmGameScreen.MoveTimer.Enabled Then frmGameScreen.txtInPlay.Text = "T" Else frmGameScreen.txtInPlay.Text = "F"
            frmGameScreen.Timer1.Enabled = False
            PlayGame.IsPaused = True
            PlayGame.UpdateToStrategyPage()
            frmGameScreen.fraStrategy0.Visible = True
            frmGameScreen.fraStrategy0.BringToFront()
        ElseIf PlayType = "GC" Then
            frmGameCast.Timer1.Enabled = False
            PlayGameCast.IsPaused = True
            PlayGameCast.UpdateToStrategyPage()
            frmGameCast.fraStrategy0.Visible = True
            frmGameCast.fraStrategy0.BringToFront()
        End If
    End Sub

    Private Sub butGameOptions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butGameOptions.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        If PlayType = "2D" Then
            frmGameScreen.fraOptions.Visible = True
            frmGameScreen.fraOptions.BringToFront()
        ElseIf PlayType = "GC" Then
            frmGameCast.fraOptions.Visible = True
            frmGameCast.fraOptions.BringToFront()
        End If
    End Sub

End Class
