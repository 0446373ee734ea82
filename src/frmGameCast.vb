' Runs the on-screen broadcast of one basketball game. On load it moves the court, stats grids,
' panels and team stat labels onto the base image, builds the player and defender control arrays,
' fills the play-calling combo boxes and centres everything in the MDI background. Timer1 drives
' play by calling PlayGameCast.RunPossession on each tick, and on a dead ball it stops if the
' pause box is checked or a stats grid shows a fouled-out player. sGameStatus is set to "No" on
' load and to "Yes" once PlayGameCast reports the end of the game, and ContinueGame branches on it
' to resume play, close out the game or open the post-game screen. Other timers show the halftime
' screen, blink the popup and cycle the power bar ticker through the day's scheduled games.
Partial Public Class frmGameCast
    Inherits LoadOnceForm

    Private Sub frmGameCast_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sActiveForm = ""

        ' Resize only recentres while this flag is True, so it stays False until every control is
        ' reparented, bound and centred.
        g_bFormLoaded = False

        'parent court picture and labels to base image
        imgCourt.Location = imgBase.PointToClient(Me.PointToScreen(imgCourt.Location))
        imgCourt.Parent = Me.imgBase

        labAwayStats.Location = imgBase.PointToClient(Me.PointToScreen(labAwayStats.Location))
        labAwayStats.Parent = Me.imgBase
        picAwayStripe1.Location = imgBase.PointToClient(Me.PointToScreen(picAwayStripe1.Location))
        picAwayStripe1.Parent = Me.imgBase
        picAwayStripe2.Location = imgBase.PointToClient(Me.PointToScreen(picAwayStripe2.Location))
        picAwayStripe2.Parent = Me.imgBase
        ModAwayStatsGrid.Location = imgBase.PointToClient(Me.PointToScreen(ModAwayStatsGrid.Location))
        ModAwayStatsGrid.Parent = Me.imgBase
        labHomeStats.Location = imgBase.PointToClient(Me.PointToScreen(labHomeStats.Location))
        labHomeStats.Parent = Me.imgBase
        picHomeStripe1.Location = imgBase.PointToClient(Me.PointToScreen(picHomeStripe1.Location))
        picHomeStripe1.Parent = Me.imgBase
        picHomeStripe2.Location = imgBase.PointToClient(Me.PointToScreen(picHomeStripe2.Location))
        picHomeStripe2.Parent = Me.imgBase
        ModHomeStatsGrid.Location = imgBase.PointToClient(Me.PointToScreen(ModHomeStatsGrid.Location))
        ModHomeStatsGrid.Parent = Me.imgBase

        fraPanel1.Location = imgBase.PointToClient(Me.PointToScreen(fraPanel1.Location))
        fraPanel1.Parent = Me.imgBase
        fraPanel2.Location = imgBase.PointToClient(Me.PointToScreen(fraPanel2.Location))
        fraPanel2.Parent = Me.imgBase
        fraPanel3.Location = imgBase.PointToClient(Me.PointToScreen(fraPanel3.Location))
        fraPanel3.Parent = Me.imgBase
        fraPanel4.Location = imgBase.PointToClient(Me.PointToScreen(fraPanel4.Location))
        fraPanel4.Parent = Me.imgBase
        fraPanel5.Location = imgBase.PointToClient(Me.PointToScreen(fraPanel5.Location))
        fraPanel5.Parent = Me.imgBase
        fraPanel6.Location = imgBase.PointToClient(Me.PointToScreen(fraPanel6.Location))
        fraPanel6.Parent = Me.imgBase
        fraPanel7.Location = imgBase.PointToClient(Me.PointToScreen(fraPanel7.Location))
        fraPanel7.Parent = Me.imgBase
        fraPanel8.Location = imgBase.PointToClient(Me.PointToScreen(fraPanel8.Location))
        fraPanel8.Parent = Me.imgBase
        fraPanel9.Location = imgBase.PointToClient(Me.PointToScreen(fraPanel9.Location))
        fraPanel9.Parent = Me.imgBase
        fraPanel10.Location = imgBase.PointToClient(Me.PointToScreen(fraPanel10.Location))
        fraPanel10.Parent = Me.imgBase

        txtPBP.Location = imgBase.PointToClient(Me.PointToScreen(txtPBP.Location))
        txtPBP.Parent = Me.imgBase

        labTeam0.Location = imgBase.PointToClient(Me.PointToScreen(labTeam0.Location))
        labTeam0.Parent = Me.imgBase
        labTeam1.Location = imgBase.PointToClient(Me.PointToScreen(labTeam1.Location))
        labTeam1.Parent = Me.imgBase
        labOffRebs0.Location = imgBase.PointToClient(Me.PointToScreen(labOffRebs0.Location))
        labOffRebs0.Parent = Me.imgBase
        labRebs0.Location = imgBase.PointToClient(Me.PointToScreen(labRebs0.Location))
        labRebs0.Parent = Me.imgBase
        labBlocks0.Location = imgBase.PointToClient(Me.PointToScreen(labBlocks0.Location))
        labBlocks0.Parent = Me.imgBase
        labSteals0.Location = imgBase.PointToClient(Me.PointToScreen(labSteals0.Location))
        labSteals0.Parent = Me.imgBase
        labTurnovers0.Location = imgBase.PointToClient(Me.PointToScreen(labTurnovers0.Location))
        labTurnovers0.Parent = Me.imgBase
        labFG0.Location = imgBase.PointToClient(Me.PointToScreen(labFG0.Location))
        labFG0.Parent = Me.imgBase
        labFGPct0.Location = imgBase.PointToClient(Me.PointToScreen(labFGPct0.Location))
        labFGPct0.Parent = Me.imgBase
        labFT0.Location = imgBase.PointToClient(Me.PointToScreen(labFT0.Location))
        labFT0.Parent = Me.imgBase
        labFTPct0.Location = imgBase.PointToClient(Me.PointToScreen(labFTPct0.Location))
        labFTPct0.Parent = Me.imgBase
        lab3P0.Location = imgBase.PointToClient(Me.PointToScreen(lab3P0.Location))
        lab3P0.Parent = Me.imgBase
        lab3PPct0.Location = imgBase.PointToClient(Me.PointToScreen(lab3PPct0.Location))
        lab3PPct0.Parent = Me.imgBase
        labFouls0.Location = imgBase.PointToClient(Me.PointToScreen(labFouls0.Location))
        labFouls0.Parent = Me.imgBase

        labOffRebs1.Location = imgBase.PointToClient(Me.PointToScreen(labOffRebs1.Location))
        labOffRebs1.Parent = Me.imgBase
        labRebs1.Location = imgBase.PointToClient(Me.PointToScreen(labRebs1.Location))
        labRebs1.Parent = Me.imgBase
        labBlocks1.Location = imgBase.PointToClient(Me.PointToScreen(labBlocks1.Location))
        labBlocks1.Parent = Me.imgBase
        labSteals1.Location = imgBase.PointToClient(Me.PointToScreen(labSteals1.Location))
        labSteals1.Parent = Me.imgBase
        labTurnovers1.Location = imgBase.PointToClient(Me.PointToScreen(labTurnovers1.Location))
        labTurnovers1.Parent = Me.imgBase
        labFG1.Location = imgBase.PointToClient(Me.PointToScreen(labFG1.Location))
        labFG1.Parent = Me.imgBase
        labFGPct1.Location = imgBase.PointToClient(Me.PointToScreen(labFGPct1.Location))
        labFGPct1.Parent = Me.imgBase
        labFT1.Location = imgBase.PointToClient(Me.PointToScreen(labFT1.Location))
        labFT1.Parent = Me.imgBase
        labFTPct1.Location = imgBase.PointToClient(Me.PointToScreen(labFTPct1.Location))
        labFTPct1.Parent = Me.imgBase
        lab3P1.Location = imgBase.PointToClient(Me.PointToScreen(lab3P1.Location))
        lab3P1.Parent = Me.imgBase
        lab3PPct1.Location = imgBase.PointToClient(Me.PointToScreen(lab3PPct1.Location))
        lab3PPct1.Parent = Me.imgBase
        labFouls1.Location = imgBase.PointToClient(Me.PointToScreen(labFouls1.Location))
        labFouls1.Parent = Me.imgBase

        'populate control arrays
        cmbAwayDefender = ControlArrayUtils.getControlArrayPanel(Me, fraStrategy1, "cmbAwayDefender", "")
        cmbHomeDefender = ControlArrayUtils.getControlArrayPanel(Me, fraStrategy0, "cmbHomeDefender", "")

        imgPlayer = ControlArrayUtils.getControlArrayTwoPanel(Me, fraStrategy0, fraStrategy1, "imgPlayer", "")
        labPlayerName = ControlArrayUtils.getControlArrayTwoPanel(Me, fraStrategy0, fraStrategy1, "labPlayerName", "")

        imgEN = ControlArrayUtils.getControlArrayTwoPanel(Me, fraStrategy0, fraStrategy1, "imgEN", "")
        labPFs = ControlArrayUtils.getControlArrayTwoPanel(Me, fraStrategy0, fraStrategy1, "labPFs", "")

        'assign handlers to dynamically added control arrays
        For x As Int16 = 1 To 5
            AddHandler cmbAwayDefender(x).SelectedIndexChanged, AddressOf LineupAwayChange
            AddHandler cmbHomeDefender(x).SelectedIndexChanged, AddressOf LineupHomeChange

        Next

        ' All ten player pictures and name labels share one click handler that opens player stats.
        For x As Int16 = 1 To 10
            AddHandler imgPlayer(x).Click, AddressOf butShowPlayerStats_Click
            AddHandler labPlayerName(x).Click, AddressOf butShowPlayerStats_Click

        Next

        ' Starts the game in its "not finished" state, so that ContinueGame's first branch resumes
        ' play. The ticker restarts from the first scheduled game.
        sGameStatus = "No"
        g_iTickerCount = 0

        frmPowerBar.labDay.Text = ""
        frmPowerBar.labGame.Text = ""

        frmPowerBar.labHighHome.Text = ""
        frmPowerBar.labHighVisitor.Text = ""

        ' The schedule ticker only runs for game types above zero. Otherwise the power bar labels
        ' stay blank after being cleared above.
        If (PlayGameCast.GameType > 0) Then
            TickerTimer.Enabled = True
        End If

        'populate playcalling comboboxes
        FillComboBox()

        frmTopBar.ShowGameBar(PlayGameCast.HomeID, PlayGameCast.VisitorID)

        ' Docking to fill the MDI background sets the form's size before CenterObjects measures
        ' Me.Width and Me.Height.
        Me.MdiParent = frmBackground
        Me.Dock = DockStyle.Fill

        'center MDI form objects
        CenterObjects()

        g_bFormLoaded = True

    End Sub

    Private Sub frmGameCast_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        ' The docked form is laid out again while CenterObjects moves it; that nested resize is
        ' left to the call already running.
        If g_bFormLoaded = True Then
            g_bFormLoaded = False
            'center MDI form objects
            CenterObjects()
            g_bFormLoaded = True
        End If
    End Sub

    Private Sub CenterObjects()
        ' Horizontal centring as half the spare width, truncated. For example, a form 1200 wide
        ' and a bar 900 wide gives Left = Int(300 / 2) = 150.
        frmTopBar.fraGameBar.Left = Int((Me.Width - frmTopBar.fraGameBar.Width) / 2)

        ' Pushes the form down by 107 and shortens it by the same amount only while it sits at the
        ' top edge, so repeated calls do not keep shifting it. For example, Top 0 and Height 800
        ' become Top 107 and Height 693, and later calls see Top 107 and skip this step.
        If (Me.Top = 0) Then
            Me.Top = 107
            Me.Height = Me.Height - 107
        End If

        ' imgBase is centred inside the adjusted form. Everything reparented onto it in Load moves
        ' along with it.
        imgBase.Top = Int((Me.Height - imgBase.Height) / 2)
        imgBase.Left = Int((Me.Width - imgBase.Width) / 2)

        'center child forms and controls on screen (relative to the base img)
        imgPopUp.Top = imgBase.Top + 280
        imgPopUp.Left = imgBase.Left + 21

        'strategy popups
        fraOptions.Top = imgCourt.Top
        fraOptions.Left = imgCourt.Left

        fraStrategy0.Top = imgCourt.Top
        ' Both strategy frames share the court's top edge but are centred across the full form
        ' width rather than on the court.
        fraStrategy0.Left = Int((Me.Width - fraStrategy0.Width) / 2)

        fraStrategy1.Top = imgCourt.Top
        fraStrategy1.Left = Int((Me.Width - fraStrategy1.Width) / 2)

        'hide widget forms
        frmWidget.Visible = False
        frmWidget2.Visible = False
        frmWidget3.Visible = False
        frmWidgetBottom.Visible = False

    End Sub

    Private Sub FillComboBox()
        'clear pattern arrays
        PlayChoice.Clear()
        PlayChoice2.Clear()
        FocusOffSet0.Clear()
        FocusOffSet1.Clear()
        PlayOffSet0.Clear()
        PlayOffSet1.Clear()
        PlayDefSet0.Clear()
        PlayDefSet1.Clear()
        PressureSet0.Clear()
        PressureSet1.Clear()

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

        ' Each team gets its own list, even where the contents are identical. Two combo boxes
        ' bound to the same list object would share one binding position on the form, so changing
        ' one team's selection would change the other's.
        FocusOffSet0.Add(New ValueDescriptionPair(1, "heavy inside"))
        FocusOffSet0.Add(New ValueDescriptionPair(2, "favor inside"))
        FocusOffSet0.Add(New ValueDescriptionPair(3, "balanced"))
        FocusOffSet0.Add(New ValueDescriptionPair(4, "favor outside"))
        FocusOffSet0.Add(New ValueDescriptionPair(5, "heavy outside"))

        ' Focus values run 1 to 5 in list order, so a value is always its index plus one. The
        ' default-focus assignment below depends on this.
        FocusOffSet1.Add(New ValueDescriptionPair(1, "heavy inside"))
        FocusOffSet1.Add(New ValueDescriptionPair(2, "favor inside"))
        FocusOffSet1.Add(New ValueDescriptionPair(3, "balanced"))
        FocusOffSet1.Add(New ValueDescriptionPair(4, "favor outside"))
        FocusOffSet1.Add(New ValueDescriptionPair(5, "heavy outside"))

        ' For the offensive and defensive sets, each value equals its list index, with "auto
        ' switch" at index 0.
        PlayOffSet0.Add(New ValueDescriptionPair(0, "auto switch"))
        PlayOffSet0.Add(New ValueDescriptionPair(1, "motion"))
        PlayOffSet0.Add(New ValueDescriptionPair(2, "flex"))
        PlayOffSet0.Add(New ValueDescriptionPair(3, "high post"))
        PlayOffSet0.Add(New ValueDescriptionPair(4, "shuffle"))
        PlayOffSet0.Add(New ValueDescriptionPair(5, "princeton"))
        PlayOffSet0.Add(New ValueDescriptionPair(6, "triangle"))
        PlayOffSet0.Add(New ValueDescriptionPair(7, "5 out"))
        PlayOffSet0.Add(New ValueDescriptionPair(8, "1-3-1 zone attack"))
        PlayOffSet0.Add(New ValueDescriptionPair(9, "2-3 zone attack"))
        PlayOffSet0.Add(New ValueDescriptionPair(10, "1-2-2 zone attack"))

        PlayOffSet1.Add(New ValueDescriptionPair(0, "auto switch"))
        PlayOffSet1.Add(New ValueDescriptionPair(1, "motion"))
        PlayOffSet1.Add(New ValueDescriptionPair(2, "flex"))
        PlayOffSet1.Add(New ValueDescriptionPair(3, "high post"))
        PlayOffSet1.Add(New ValueDescriptionPair(4, "shuffle"))
        PlayOffSet1.Add(New ValueDescriptionPair(5, "princeton"))
        PlayOffSet1.Add(New ValueDescriptionPair(6, "triangle"))
        PlayOffSet1.Add(New ValueDescriptionPair(7, "5 out"))
        PlayOffSet1.Add(New ValueDescriptionPair(8, "1-3-1 zone attack"))
        PlayOffSet1.Add(New ValueDescriptionPair(9, "2-3 zone attack"))
        PlayOffSet1.Add(New ValueDescriptionPair(10, "1-2-2 zone attack"))

        PlayDefSet0.Add(New ValueDescriptionPair(0, "auto switch"))
        PlayDefSet0.Add(New ValueDescriptionPair(1, "1/2 court man"))
        PlayDefSet0.Add(New ValueDescriptionPair(2, "2-3 zone"))
        PlayDefSet0.Add(New ValueDescriptionPair(3, "1-3-1 zone"))
        PlayDefSet0.Add(New ValueDescriptionPair(4, "1-2-2 zone"))
        PlayDefSet0.Add(New ValueDescriptionPair(5, "3-2 zone"))

        PlayDefSet1.Add(New ValueDescriptionPair(0, "auto switch"))
        PlayDefSet1.Add(New ValueDescriptionPair(1, "1/2 court man"))
        PlayDefSet1.Add(New ValueDescriptionPair(2, "2-3 zone"))
        PlayDefSet1.Add(New ValueDescriptionPair(3, "1-3-1 zone"))
        PlayDefSet1.Add(New ValueDescriptionPair(4, "1-2-2 zone"))
        PlayDefSet1.Add(New ValueDescriptionPair(5, "3-2 zone"))

        ' Here the value and the index differ: "auto switch" is first in the list but carries
        ' value 11, while the presses are 6 to 10. Code reading the choice must use SelectedValue,
        ' not SelectedIndex.
        PressureSet0.Add(New ValueDescriptionPair(11, "auto switch"))
        PressureSet0.Add(New ValueDescriptionPair(6, "full court man"))
        PressureSet0.Add(New ValueDescriptionPair(7, "1-2-1-1 full court press"))
        PressureSet0.Add(New ValueDescriptionPair(8, "1-2-2 full court press"))
        PressureSet0.Add(New ValueDescriptionPair(9, "2-2-1 full court press"))
        PressureSet0.Add(New ValueDescriptionPair(10, "2-2-1 half court trap"))

        PressureSet1.Add(New ValueDescriptionPair(11, "auto switch"))
        PressureSet1.Add(New ValueDescriptionPair(6, "full court man"))
        PressureSet1.Add(New ValueDescriptionPair(7, "1-2-1-1 full court press"))
        PressureSet1.Add(New ValueDescriptionPair(8, "1-2-2 full court press"))
        PressureSet1.Add(New ValueDescriptionPair(9, "2-2-1 full court press"))
        PressureSet1.Add(New ValueDescriptionPair(10, "2-2-1 half court trap"))

        PlayChoice.Add(New ValueDescriptionPair(0, "No Play"))
        PlayChoice.Add(New ValueDescriptionPair(1, "Isolation"))
        PlayChoice.Add(New ValueDescriptionPair(2, "Pick and Roll"))
        PlayChoice.Add(New ValueDescriptionPair(3, "Three Pointer"))

        PlayChoice2.Add(New ValueDescriptionPair(0, "No Play"))
        PlayChoice2.Add(New ValueDescriptionPair(1, "Isolation"))
        PlayChoice2.Add(New ValueDescriptionPair(2, "Pick and Roll"))
        PlayChoice2.Add(New ValueDescriptionPair(3, "Three Pointer"))

        ' DisplayMember and ValueMember are set before DataSource, so the box shows each pair's
        ' Description and reports its Value as soon as it is bound.
        cmbOffFocus0.DisplayMember = "Description"
        cmbOffFocus0.ValueMember = "Value"
        cmbOffFocus0.DataSource = FocusOffSet0

        cmbOffFocus1.DisplayMember = "Description"
        cmbOffFocus1.ValueMember = "Value"
        cmbOffFocus1.DataSource = FocusOffSet1

        cmbOffSet0.DisplayMember = "Description"
        cmbOffSet0.ValueMember = "Value"
        cmbOffSet0.DataSource = PlayOffSet0

        cmbOffSet1.DisplayMember = "Description"
        cmbOffSet1.ValueMember = "Value"
        cmbOffSet1.DataSource = PlayOffSet1

        cmbDefSet0.DisplayMember = "Description"
        cmbDefSet0.ValueMember = "Value"
        cmbDefSet0.DataSource = PlayDefSet0

        cmbDefSet1.DisplayMember = "Description"
        cmbDefSet1.ValueMember = "Value"
        cmbDefSet1.DataSource = PlayDefSet1

        cmbPressureSet0.DisplayMember = "Description"
        cmbPressureSet0.ValueMember = "Value"
        cmbPressureSet0.DataSource = PressureSet0

        cmbPressureSet1.DisplayMember = "Description"
        cmbPressureSet1.ValueMember = "Value"
        cmbPressureSet1.DataSource = PressureSet1

        cmbChoosePlay0.DisplayMember = "Description"
        cmbChoosePlay0.ValueMember = "Value"
        cmbChoosePlay0.DataSource = PlayChoice

        cmbChoosePlay1.DisplayMember = "Description"
        cmbChoosePlay1.ValueMember = "Value"
        cmbChoosePlay1.DataSource = PlayChoice2

        'assign default focus
        cmbOffFocus0.SelectedIndex = TeamList.Item(PlayGameCast.HomeID).OffFocus - 1
        cmbOffFocus1.SelectedIndex = TeamList.Item(PlayGameCast.VisitorID).OffFocus - 1

        'set default plays
        cmbOffSet0.SelectedIndex = 0
        cmbOffSet1.SelectedIndex = 0
        cmbDefSet0.SelectedIndex = 0
        cmbDefSet1.SelectedIndex = 0
        cmbPressureSet0.SelectedIndex = 0
        cmbPressureSet1.SelectedIndex = 0

    End Sub

    Private Sub HalfTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HalfTimer.Tick

        ' g_iHalftimeCounter counts ticks. On the fifth tick it shows the halftime screen, stops
        ' the timer and resets the count to 0, so the next halftime waits five ticks again.
        g_iHalftimeCounter = g_iHalftimeCounter + 1

        If g_iHalftimeCounter = 5 Then
            PlayGameCast.ShowHalftime()
            HalfTimer.Enabled = False
            g_iHalftimeCounter = 0
        End If

    End Sub

    Private Sub PopupTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopupTimer.Tick

        ' The first tick uses the designer interval. After that, the interval is four times
        ' Timer1's, so the popup stays up for that long. For example, Timer1 at 500 ms keeps it
        ' visible for 2000 ms.
        PopupTimer.Interval = Timer1.Interval * 4

        ' The popup's visibility acts as a toggle. The first tick shows the image, label and logo,
        ' and the second hides them and stops the timer, so each start gives one show and one
        ' hide.
        If imgPopUp.Visible = False Then
            labPopUp1.Visible = True
            imgPopUp.Visible = True
            imgPopupLogo.Visible = True
        Else
            labPopUp1.Visible = False
            imgPopUp.Visible = False
            imgPopupLogo.Visible = False
            PopupTimer.Enabled = False
        End If

    End Sub

    Private Sub TickerTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TickerTimer.Tick

        Dim liHours As Int16
        Dim liQuarter As Int16
        Dim lsQuarter As String
        Dim ls(2) As String 'string for ranks

        ' The counter steps through that day's schedule entries and wraps back to 1 after the last
        ' one. For example, with three games it runs 1, 2, 3, 1. Past day 338 it stays at 1 and
        ' nothing is drawn.
        g_iTickerCount = g_iTickerCount + 1

        If League.GameDate <= 338 Then
            ' The schedule list is indexed by GameDate minus 196, so the ticker only works for
            ' dates from 196 to 338.
            If g_iTickerCount > ScheduleList(League.GameDate - 196).Count() Then
                g_iTickerCount = 1
            End If
        Else
            g_iTickerCount = 1
        End If

        ' The current game's half and minutes are mapped onto ten 4-minute segments, 1 to 5 for
        ' the first half and 6 to 10 for the second. That segment number picks which of the ticker
        ' game's values to show.
        liQuarter = PlayGameCast.Half

        If liQuarter = 1 Then
            lsQuarter = "1st Half"

            ' Minutes counts down, so 16 or more is the earliest segment. For example, Half 2 with
            ' 9 minutes falls to the ">= 8" case and gives segment 8.
            If PlayGameCast.Minutes >= 16 Then
                liHours = 1
            ElseIf PlayGameCast.Minutes >= 12 Then
                liHours = 2
            ElseIf PlayGameCast.Minutes >= 8 Then
                liHours = 3
            ElseIf PlayGameCast.Minutes >= 4 Then
                liHours = 4
            Else
                ' With under 4 minutes left in the first half the ticker already reads "Half", and
                ' in the second half it reads "Final".
                liHours = 5
                lsQuarter = "Half"
            End If
        ElseIf liQuarter = 2 Then
            lsQuarter = "2nd Half"

            If PlayGameCast.Minutes >= 16 Then
                liHours = 6
            ElseIf PlayGameCast.Minutes >= 12 Then
                liHours = 7
            ElseIf PlayGameCast.Minutes >= 8 Then
                liHours = 8
            ElseIf PlayGameCast.Minutes >= 4 Then
                liHours = 9
            Else
                liHours = 10
                lsQuarter = "Final"
            End If
        Else
            ' Any Half value other than 1 or 2 is treated as the end of the game and shows segment
            ' 10.
            liHours = 10
            lsQuarter = "Final"
        End If

        ' The ticker only updates while g_iProgress is 0. Otherwise the power bar keeps its last
        ' text.
        If g_iProgress = 0 AndAlso League.GameDate <= 338 Then
            With ScheduleList(League.GameDate - 196).Item(g_iTickerCount)

                ' A rank prefix such as "#5 " is shown only for ranks above 0. Unranked teams get
                ' an empty prefix, so the line has no stray spaces.
                If TeamList.Item(.Visitor).Rank > 0 Then
                    ls(1) = "#" & CStr(TeamList.Item(.Visitor).Rank) & " "
                Else
                    ls(1) = ""
                End If

                If TeamList.Item(.Home).Rank > 0 Then
                    ls(2) = "#" & CStr(TeamList.Item(.Home).Rank) & " "
                Else
                    ls(2) = ""
                End If


                ' When the home value for the final segment is 0, the game is shown as a matchup
                ' with both teams' win-loss records. Otherwise both teams' values at the current
                ' segment are shown with the period text. The whole line is upper-cased.
                If .GetHomeInc(10) = 0 Then
                    frmPowerBar.labGame.Text = UCase(ls(1) & TeamList.Item(.Visitor).GetSchoolName() & " (" & TeamList.Item(.Visitor).Wins & "-" & TeamList.Item(.Visitor).Losses & ") @ " & ls(2) & TeamList.Item(.Home).GetSchoolName() & " (" & TeamList.Item(.Home).Wins & "-" & TeamList.Item(.Home).Losses & ")")
                Else
                    frmPowerBar.labGame.Text = UCase(ls(1) & TeamList.Item(.Visitor).GetSchoolName() & " - " & .GetVisitorInc(liHours) & "   @   " & ls(2) & TeamList.Item(.Home).GetSchoolName() & " - " & .GetHomeInc(liHours) & "     " & lsQuarter)
                End If
            End With
        End If

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' One possession runs on every tick. The checks below then decide, only on a dead ball,
        ' whether play keeps going.
        RunPossession()

        If PlayGameCast.IsDeadball = True Then

            ' The pause box is honoured only at a dead ball, so a live play is never cut off
            ' mid-possession.
            If chkPause.CheckState = CheckState.Checked Then
                Timer1.Enabled = False
            Else
                Dim bCheckFouls As Boolean = False

                ' Scans column 9 of the first five rows of both stats grids. A value of 5 in any
                ' of them stops the timer until ContinueGame is called after the lineup changes.
                For x As Int16 = 1 To 5
                    If ModHomeStatsGrid.Item(9, x - 1).Value = 5 Then
                        bCheckFouls = True
                    End If
                    If ModAwayStatsGrid.Item(9, x - 1).Value = 5 Then
                        bCheckFouls = True
                    End If
                Next

                If bCheckFouls = True Then
                    Timer1.Enabled = False
                    MsgBox("ATTENTION: A player has fouled out and must be replaced before continuing.")
                Else
                    Timer1.Enabled = True

                End If
            End If
        ElseIf PlayGameCast.IsDeadball = False Then
            Timer1.Enabled = True
        End If

    End Sub

    Private Sub RunPossession()

        With PlayGameCast
            ' Once PlayGameCast reports the end of the game, no more possessions are run. The
            ' status is set to "Yes" so that the next ContinueGame opens the post-game screen.
            If Not .IsEndOfGame Then
                .RunPossession()
            Else
                sGameStatus = "Yes"
            End If
        End With

    End Sub

    Public Sub ContinueGame()

        Dim bCheckFouls As Boolean = False

        ' Statuses other than "Yes" and "End" mean the game is still in progress. Play resumes
        ' only if no stats grid shows a 5 in column 9, using the same check as Timer1_Tick.
        If sGameStatus <> "Yes" And sGameStatus <> "End" Then

            For x As Int16 = 1 To 5
                If ModHomeStatsGrid.Item(9, x - 1).Value = 5 Then
                    bCheckFouls = True
                End If
                If ModAwayStatsGrid.Item(9, x - 1).Value = 5 Then
                    bCheckFouls = True
                End If
            Next

            If bCheckFouls = True Then
                MsgBox("ATTENTION: A player has fouled out and must be replaced before continuing.")
            Else
                Timer1.Enabled = True
                ' Clears the play-by-play box to a single space when play resumes.
                txtPBP.Text = " "
            End If

        ElseIf sGameStatus = "Yes" Then

            ' A finished game stops the looping sound if sound is on, stops the ticker, shows the
            ' post-game screen and hides this form.
            If g_iSound = 1 Then
                StopLoopSound()
            End If

            TickerTimer.Enabled = False

            PlayGameCast.ShowPostGame()

            Me.Visible = False

        Else
            ' The remaining case, status "End", does not show the post-game screen. It stops sound
            ' and play, checks the pause box and moves the status to "Yes", so the following
            ' ContinueGame call takes the post-game branch.
            If g_iSound = 1 Then
                StopLoopSound()
            End If

            sGameStatus = "Yes"
            Timer1.Enabled = False
            chkPause.CheckState = CheckState.Checked


        End If
    End Sub


End Class
