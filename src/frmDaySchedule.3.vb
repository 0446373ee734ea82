' Runs a day-by-day schedule screen: combo boxes choose the conference, the day and how many days
' to run, and the play button calls SimulateDay repeatedly. SimulateDay works on
' ScheduleList(iGameDay_Counter) in two passes. First, each pending game that is not marked
' PlayWatch runs through a CSimEngine while a progress bar grows. Then the first pending PlayWatch
' game goes to CGameEngine and CGameCastEngine on frmLeagueGame, with this form hidden. Both
' passes block by pumping events until g_iProgress leaves 0, and the day closes with SimNextDay.
Option Strict Off
Option Explicit On

Imports EVBEMEX.modGlobal
Partial Public Class frmDaySchedule
    Inherits LoadOnceForm

    ''' <summary>
    ''' Index into ScheduleList for the day being shown and simulated. Sim To Date sets it to
    ''' League.GameDate - 196, so GameDate 206 is day 10.
    ''' </summary>
    Dim iGameDay_Counter As Short
    ''' <summary>
    ''' While 0, SimulateDay recomputes the progress total. SimulateDay sets it to 1 and never puts
    ''' it back to 0.
    ''' </summary>
    Dim bdn As Short
    Dim iStartDayDisplay As Short
    ''' <summary>
    ''' Message shown when CheckRosters returns False.
    ''' </summary>
    Dim bdr As String
    ''' <summary>
    ''' True only while cmbDaysToSim reads "Sim Entire Season".
    ''' </summary>
    Dim bdv As Boolean
    ''' <summary>
    ''' Stop flag for the play loop. The click handler clears it, and the demo branch of SimulateDay
    ''' sets it to end the run.
    ''' </summary>
    Dim bdz As Boolean

    Private Sub cmbConferences_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbConferences.SelectedIndexChanged
        ' A value of 0 or less means no conference is chosen, so the league's own logo and name
        ' are shown instead.
        ConferenceLoaded = CShort(cmbConferences.SelectedValue)
        If ConferenceLoaded > 0 Then
            If fileExists(League.GetLogoPath() & "assn/" & ConferenceList.Item(ConferenceLoaded).GetLogoPath()) Then
                imgConfLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & "assn/" & ConferenceList.Item(ConferenceLoaded).GetLogoPath())
            Else
                imgConfLogo.Image = Nothing
            End If
            labConf.Text = ConferenceList.Item(ConferenceLoaded).GetConfName()
        Else
            If fileExists(League.GetLogoPath() & "assn/" & League.GetLeagueLogoPath()) Then
                imgConfLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & "assn/" & League.GetLeagueLogoPath())
            Else
                imgConfLogo.Image = Nothing
            End If
            labConf.Text = League.GetLeagueName()
        End If
        ' Right-aligns the title 10 pixels left of the logo. With the logo at Left 500 and a label
        ' 120 wide, the label's Left becomes 370.
        labConf.Left = imgConfLogo.Left - labConf.Width - 10
        DisplayDaysGames()
    End Sub

    Private Sub cmbPickDay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPickDay.SelectedIndexChanged
        ' The combo's value is used directly as the ScheduleList index for the day.
        iGameDay_Counter = CShort(cmbPickDay.SelectedValue)
        ' Changing the day resets iStartDayDisplay to 1.
        iStartDayDisplay = 1
        DisplayDaysGames()
    End Sub

    Private Sub cmbDaysToSim_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDaysToSim.SelectedIndexChanged
        If cmbDaysToSim.Text = "Sim To Date" Then
            ' Uses the old iGameDay_Counter before iGameDay_Counter is moved to today. Swapping the two lines would always
            ' give 0. Example: iGameDay_Counter 20, GameDate 206 gives 20 - 10 = 10 days.
            DaysToSim = CShort(iGameDay_Counter - (League.GameDate - 196))
            iGameDay_Counter = CShort(League.GameDate - 196)
            DisplayDaysGames()
        Else
            ' Any choice other than Sim To Date takes its day count straight from the combo's
            ' value.
            DaysToSim = CShort(cmbDaysToSim.SelectedValue)
        End If
        If cmbDaysToSim.Text = "Sim Entire Season" Then
            bdv = True
        Else
            bdv = False
        End If
    End Sub

    Private Sub butPlaySimButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butPlaySimButton.Click
        bdz = False
        ' At the season's last date, no day is simulated and the button is disabled so it cannot
        ' be pressed again.
        If League.GameDate = 339 Then
            MsgBox("The season is over - please click the 'View Awards' button to proceed.", MsgBoxStyle.OkOnly)
            butPlaySimButton.Enabled = False
        Else
            ' One day always runs before the loop. The loop continues only while DaysToSim stays
            ' above 0 and bdz is still False. It uses And, so both tests are evaluated on every
            ' pass.
            SimulateDay()
            Do While DaysToSim > 0 And Not bdz
                If League.GameDate = 339 Then
                    MsgBox("The season is over - please click the 'View Awards' button to proceed.", MsgBoxStyle.OkOnly)
                    DaysToSim = 0
                    butPlaySimButton.Enabled = False
                Else
                    SimulateDay()
                End If
            Loop
        End If
    End Sub

    Private Sub SimulateDay()
        ' In demo mode nothing runs from GameDate 318 on. Zeroing DaysToSim and setting bdz
        ' together end the caller's loop, and frmDemo is shown instead.
        If IsDemo AndAlso League.GameDate >= 318 Then
            DaysToSim = 0
            bdz = True
            My.Forms.frmDemo.Visible = True
            Exit Sub
        End If
        Dim gameReady As Boolean
        Dim dayCount, gameToPlay, gameSlot, gameTotal, dayIndex As Short
        ' Sizes the progress bar once for the whole run rather than per day, so the bar keeps
        ' growing across every day simulated.
        If bdn = 0 Then
            iProgress2 = 0
            imgProgressBar.Width = 0
            iIncrements2 = 0
            dayCount = DaysToSim
            gameTotal = 0
            ' Totals games over days iGameDay_Counter to iGameDay_Counter + dayCount - 1. Empty days are skipped, e.g. 5,
            ' nothing, 7 gives 12.
            For dayIndex = iGameDay_Counter To CShort(iGameDay_Counter + dayCount) - 1
                If ScheduleList(dayIndex) IsNot Nothing Then
                    gameTotal = gameTotal + ScheduleList(dayIndex).Count()
                End If
            Next
            ' The floor of 2 keeps the divisor above zero when the run holds 0 or 1 games. With a
            ' single game, the bar reaches 1 / 2 * 228 = 114 pixels.
            If gameTotal > 1 Then
                iProgress2 = gameTotal
            Else
                iProgress2 = 2
            End If
            bdn = 1
        End If
        ' Every navigation and play control is locked while games run, leaving only the stop
        ' button active. PSDoevents lets the disabled state repaint before the long work starts.
        My.Forms.frmPowerBar.Timer1.Enabled = False
        butNext.Enabled = False
        butPrev.Enabled = False
        butPlaySimButton.Enabled = False
        butShowGames.Enabled = False
        butShowTourneys.Enabled = False
        butStopSim.Enabled = True
        PSDoevents()
        cmbPickDay.Enabled = False
        cmbDaysToSim.Enabled = False
        For gameSlot = 1 To ScheduleList(iGameDay_Counter).Count()
            ' A game counts as pending while its VisitorScore is 0. Pending games not marked
            ' PlayWatch are simulated here, PlayWatch games give -2, and finished games give -3.
            ' Only games with gameToPlay of 0 or more are run below.
            If Not ScheduleList(iGameDay_Counter).Item(gameSlot).PlayWatch And ScheduleList(iGameDay_Counter).Item(gameSlot).VisitorScore = 0 Then
                gameReady = CheckRosters(gameSlot)
                If gameReady Then
                    gameToPlay = gameSlot
                Else
                    gameToPlay = -1
                    MsgBox(bdr, MsgBoxStyle.OkOnly)
                    ' After a failed roster check, setting the loop variable to the last slot ends
                    ' the pass after this iteration. It also makes the test that calls SetupDay
                    ' true within this same iteration.
                    gameSlot = ScheduleList(iGameDay_Counter).Count()
                End If
            ElseIf ScheduleList(iGameDay_Counter).Item(gameSlot).PlayWatch Then
                gameToPlay = -2
            Else
                gameToPlay = -3
            End If
            iIncrements2 = iIncrements2 + 1
            ' The bar is 228 pixels at full width. With 12 games in the run, the third game sets
            ' the width to 3 / 12 * 228 = 57.
            imgProgressBar.Width = CInt(iIncrements2 / iProgress2 * 228)
            If gameToPlay >= 0 Then
                g_iProgress = 0
                If fileExists(League.GetLogoPath() & TeamList.Item(ScheduleList(iGameDay_Counter).Item(gameToPlay).Visitor).GetLogoPath()) Then
                    imgAwayLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & TeamList.Item(ScheduleList(iGameDay_Counter).Item(gameToPlay).Visitor).GetLogoPath())
                Else
                    imgAwayLogo.Image = Nothing
                End If
                If fileExists(League.GetLogoPath() & TeamList.Item(ScheduleList(iGameDay_Counter).Item(gameToPlay).Home).GetLogoPath()) Then
                    imgHomeLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & TeamList.Item(ScheduleList(iGameDay_Counter).Item(gameToPlay).Home).GetLogoPath())
                Else
                    imgHomeLogo.Image = Nothing
                End If
                labHomeScore.Text = " "
                labAwayScore.Text = " "
                labHomeColor.BackColor = ColorTranslator.FromOle(TeamList.Item(ScheduleList(iGameDay_Counter).Item(gameToPlay).Home).PrimeColor)
                labAwayColor.BackColor = ColorTranslator.FromOle(TeamList.Item(ScheduleList(iGameDay_Counter).Item(gameToPlay).Visitor).PrimeColor)
                If TeamList.Item(ScheduleList(iGameDay_Counter).Item(gameToPlay).Home).Rank > 0 Then
                    labHomeTeam.Text = "#" & CStr(TeamList.Item(ScheduleList(iGameDay_Counter).Item(gameToPlay).Home).Rank) & " " & TeamList.Item(ScheduleList(iGameDay_Counter).Item(gameToPlay).Home).GetSchoolName()
                Else
                    labHomeTeam.Text = TeamList.Item(ScheduleList(iGameDay_Counter).Item(gameToPlay).Home).GetSchoolName()
                End If
                If TeamList.Item(ScheduleList(iGameDay_Counter).Item(gameToPlay).Visitor).Rank > 0 Then
                    labAwayTeam.Text = "#" & CStr(TeamList.Item(ScheduleList(iGameDay_Counter).Item(gameToPlay).Visitor).Rank) & " " & TeamList.Item(ScheduleList(iGameDay_Counter).Item(gameToPlay).Visitor).GetSchoolName()
                Else
                    labAwayTeam.Text = TeamList.Item(ScheduleList(iGameDay_Counter).Item(gameToPlay).Visitor).GetSchoolName()
                End If
                labHomeScore.ForeColor = Color.White
                labAwayScore.ForeColor = Color.White
                labHomeTeam.ForeColor = Color.White
                labAwayTeam.ForeColor = Color.White
                butStopSim.Visible = True
                imgProgressBar.Visible = True
                fraSimming1.Visible = True
                ' A fresh CSimEngine is built for each game. The globals GamePosition,
                ' GamePlayedID and the two bonuses are reset before Initialize so that values from
                ' the previous game do not carry over.
                SimGame = New CSimEngine()
                GamePosition = gameToPlay
                GamePlayedID = CStr(ScheduleList(iGameDay_Counter).Item(gameToPlay).GameNo)
                HomeBonus = 0
                AwayBonus = 0
                SimGame.HomeID = ScheduleList(iGameDay_Counter).Item(gameToPlay).Home
                SimGame.VisitorID = ScheduleList(iGameDay_Counter).Item(gameToPlay).Visitor
                SimGame.Tournament = ScheduleList(iGameDay_Counter).Item(gameToPlay).Tournament
                SimGame.TournamentNumber = ScheduleList(iGameDay_Counter).Item(gameToPlay).TournamentNumber
                SimGame.TournamentRegion = ScheduleList(iGameDay_Counter).Item(gameToPlay).Region
                ' Any game up to League.GameDate 302 gets GameType 4. After that date, tournament
                ' numbers 10, 91 and 92 select 5, 61 and 62, and every other number falls back to
                ' 4.
                If League.GameDate - 196 <= 106 Then
                    SimGame.GameType = 4
                ElseIf ScheduleList(iGameDay_Counter).Item(gameToPlay).TournamentNumber = 10 Then
                    SimGame.GameType = 5
                ElseIf ScheduleList(iGameDay_Counter).Item(gameToPlay).TournamentNumber = 91 Then
                    SimGame.GameType = 61
                ElseIf ScheduleList(iGameDay_Counter).Item(gameToPlay).TournamentNumber = 92 Then
                    SimGame.GameType = 62
                Else
                    SimGame.GameType = 4
                End If
                SimGame.Initialize()
                ' g_iProgress was zeroed just above, so this loop only ends once something else
                ' sets it non-zero. Until then, PSDoevents keeps the interface responsive.
                Do While g_iProgress = 0
                    PSDoevents()
                Loop
                SimGame = Nothing
            ElseIf gameToPlay = -1 And gameSlot = ScheduleList(iGameDay_Counter).Count() Then
                SetupDay()
            End If
        Next
        ' Second pass over the same day, for pending PlayWatch games. Finding one moves gameSlot
        ' to the last slot, so at most one watched game is played per call.
        For gameSlot = 1 To ScheduleList(iGameDay_Counter).Count()
            If ScheduleList(iGameDay_Counter).Item(gameSlot).PlayWatch And ScheduleList(iGameDay_Counter).Item(gameSlot).VisitorScore = 0 Then
                gameReady = CheckRosters(gameSlot)
                If gameReady Then
                    gameToPlay = gameSlot
                Else
                    gameToPlay = -1
                    MsgBox(bdr, MsgBoxStyle.OkOnly)
                End If
                gameSlot = ScheduleList(iGameDay_Counter).Count()
            Else
                ' Slots that are not pending PlayWatch games also get -1. Reaching the last slot
                ' with -1, from either source, therefore calls SetupDay.
                gameToPlay = -1
            End If
            If gameToPlay >= 0 Then
                g_iProgress = 0
                ' The game engine and the cast engine receive identical team, tournament and
                ' GameType values. They use the 1, 2, 31 and 32 codes, which parallel the
                ' simulated pass's 4, 5, 61 and 62.
                PlayGame = New CGameEngine()
                PlayGameCast = New CGameCastEngine()
                GamePosition = gameToPlay
                GamePlayedID = CStr(ScheduleList(iGameDay_Counter).Item(gameToPlay).GameNo)
                HomeBonus = 0
                AwayBonus = 0
                PlayGame.HomeID = ScheduleList(iGameDay_Counter).Item(gameToPlay).Home
                PlayGame.VisitorID = ScheduleList(iGameDay_Counter).Item(gameToPlay).Visitor
                PlayGame.Tournament = ScheduleList(iGameDay_Counter).Item(gameToPlay).Tournament
                PlayGame.TournamentNumber = ScheduleList(iGameDay_Counter).Item(gameToPlay).TournamentNumber
                PlayGame.TournamentRegion = ScheduleList(iGameDay_Counter).Item(gameToPlay).Region
                If League.GameDate - 196 <= 106 Then
                    PlayGame.GameType = 1
                ElseIf ScheduleList(iGameDay_Counter).Item(gameToPlay).TournamentNumber = 10 Then
                    PlayGame.GameType = 2
                ElseIf ScheduleList(iGameDay_Counter).Item(gameToPlay).TournamentNumber = 91 Then
                    PlayGame.GameType = 31
                ElseIf ScheduleList(iGameDay_Counter).Item(gameToPlay).TournamentNumber = 92 Then
                    PlayGame.GameType = 32
                Else
                    PlayGame.GameType = 1
                End If
                PlayGameCast.HomeID = ScheduleList(iGameDay_Counter).Item(gameToPlay).Home
                PlayGameCast.VisitorID = ScheduleList(iGameDay_Counter).Item(gameToPlay).Visitor
                PlayGameCast.Tournament = ScheduleList(iGameDay_Counter).Item(gameToPlay).Tournament
                PlayGameCast.TournamentNumber = ScheduleList(iGameDay_Counter).Item(gameToPlay).TournamentNumber
                PlayGameCast.TournamentRegion = ScheduleList(iGameDay_Counter).Item(gameToPlay).Region
                If League.GameDate - 196 <= 106 Then
                    PlayGameCast.GameType = 1
                ElseIf ScheduleList(iGameDay_Counter).Item(gameToPlay).TournamentNumber = 10 Then
                    PlayGameCast.GameType = 2
                ElseIf ScheduleList(iGameDay_Counter).Item(gameToPlay).TournamentNumber = 91 Then
                    PlayGameCast.GameType = 31
                ElseIf ScheduleList(iGameDay_Counter).Item(gameToPlay).TournamentNumber = 92 Then
                    PlayGameCast.GameType = 32
                Else
                    PlayGameCast.GameType = 1
                End If
                My.Forms.frmLeagueGame.DisplayTeams()
                ' The game's screens are MDI children before they are shown, as this form is: under
                ' Mono, becoming one in their Load left their first windows over this one.
                My.Forms.frmLeagueGame.MdiParent = frmBackground
                My.Forms.frmLeagueGame.Visible = True
                ' The schedule is hidden while frmLeagueGame is played, and the simulation frame,
                ' stop button and bar are hidden with it. The wait loop that follows blocks until
                ' the game sets g_iProgress.
                Me.Visible = False
                fraSimming1.Visible = False
                butStopSim.Visible = False
                imgProgressBar.Visible = False
                Do While g_iProgress = 0
                    PSDoevents()
                Loop
            ElseIf gameToPlay = -1 And gameSlot = ScheduleList(iGameDay_Counter).Count() Then
                SetupDay()
            End If
        Next
        ' Runs after both passes, including when no game was played.
        SimNextDay()
    End Sub
End Class
