' Drives a day-by-day schedule screen: Load reparents labels onto background images, fills the
' date and conference pickers, and calls SetupDay. SetupDay turns League.GameDate into the shared
' day counter iGameDay_Counter, sets the navigation and sim buttons, and builds the days-to-sim
' choices. DisplayDaysGames lists up to two pages of 16 games for that day, filtered by the chosen
' conference or by ranking. It stores their game numbers in daGames, which the box-score and
' checkbox click handlers use to map a clicked slot back to a game. Checkboxes write PlayWatch on
' the matching schedule entry, but only on the day recorded when SetupDay last ran.
Imports EVBEMEX.modGlobal
Imports EVBEMEX.modAudio
Partial Public Class frmDaySchedule
    Inherits LoadOnceForm
#Region "GUI Designer Controls"
    Friend WithEvents imgBase As PictureBox
    Friend WithEvents imgStripBase As PictureBox
#End Region
    Dim BoxID() As System.Windows.Forms.PictureBox
    Dim GameLabel() As System.Windows.Forms.Label
    Dim GameChk() As System.Windows.Forms.CheckBox
    ' Game numbers of the games listed for the day, two pages of 16.
    Dim daGames(32) As Short
    ''' <summary>
    ''' Day counter captured by SetupDay; DisplayDaysGames compares the shown day against it so
    ''' checkboxes and the sim button work only on that day.
    ''' </summary>
    Dim iOldGameDay_Counter As Short
    ''' <summary>
    ''' 0 while DisplayDaysGames unchecks every box, 1 otherwise; GameChkClick writes PlayWatch only
    ''' when it is 1.
    ''' </summary>
    Dim iScreenLoadFlag As Short
    Dim iDayPickFlag As Short
    ''' <summary>
    ''' Stays False until Load finishes, so Resize events raised during setup do not lay out
    ''' controls that are not yet arranged.
    ''' </summary>
    Dim DoneLoadFlag As Boolean
    ''' <summary>
    ''' Bound as DataSource of cmbPickDay, cmbDaysToSim and cmbConferences; each holds
    ''' ValueDescriptionPair items shown by Description and read by Value.
    ''' </summary>
    Dim Schedule_Dates As ArrayList = New ArrayList
    Dim DayOfSim As ArrayList = New ArrayList
    Dim ConfListLoaded As ArrayList = New ArrayList

    Private Sub Schedule_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim o As Short
        Dim iHoldInt1(35) As String
        Dim iHoldArray1(35) As Short
        Dim i, j, k As Short
        Dim iHold As String
        Dim iHold2 As Short

        sActiveForm = ""
        DoneLoadFlag = False
        iGameDay_Counter = 0

        ' Mirror the league's stop flags into the two checkboxes.
        If League.StopOnEmail = True Then
            chkEmailStop.CheckState = CheckState.Checked
        Else
            chkEmailStop.CheckState = CheckState.Unchecked
        End If
        If League.StopOnInjury = True Then
            chkInjuryStop.CheckState = CheckState.Checked
        Else
            chkInjuryStop.CheckState = CheckState.Unchecked
        End If

        ' Collect numbered controls into arrays; later loops start at index 1, so every array is
        ' used from slot 1.
        BoxID = ControlArrayUtils.getControlArray(Me, "imgBoxScore", "")
        GameLabel = ControlArrayUtils.getControlArray(Me, "labGame", "")
        GameChk = ControlArrayUtils.getControlArray(Me, "chkPlay", "")
        labPoints = ControlArrayUtils.getControlArray(Me, "labPPG", "")
        labRebounds = ControlArrayUtils.getControlArray(Me, "labRPG", "")
        labAssists = ControlArrayUtils.getControlArray(Me, "labAPG", "")
        labBlocks = ControlArrayUtils.getControlArray(Me, "labBPG", "")
        labSteals = ControlArrayUtils.getControlArray(Me, "labSPG", "")

        ' Reparenting keeps the control at the same screen spot: its form-relative point goes to
        ' screen coordinates, then into the new parent's client coordinates.
        imgConfLogo.Location = imgHeader.PointToClient(Me.PointToScreen(imgConfLogo.Location))
        imgConfLogo.Parent = imgHeader
        labConf.Location = imgHeader.PointToClient(Me.PointToScreen(labConf.Location))
        labConf.Parent = imgHeader

        ' The 16 game labels move onto imgBase. The checkboxes and box-score images stay on the
        ' form, so DisplayWidgets must shift them by hand.
        For o = 1 To 16

            GameLabel(o).Location = imgBase.PointToClient(Me.PointToScreen(GameLabel(o).Location))
            GameLabel(o).Parent = imgBase

        Next o

        For o = 1 To 10

            labPoints(o).Location = imgBase.PointToClient(Me.PointToScreen(labPoints(o).Location))
            labPoints(o).Parent = imgBase

        Next o

        For o = 1 To 5

            labRebounds(o).Location = imgBase.PointToClient(Me.PointToScreen(labRebounds(o).Location))
            labRebounds(o).Parent = imgBase
            labAssists(o).Location = imgBase.PointToClient(Me.PointToScreen(labAssists(o).Location))
            labAssists(o).Parent = imgBase
            labBlocks(o).Location = imgBase.PointToClient(Me.PointToScreen(labBlocks(o).Location))
            labBlocks(o).Parent = imgBase
            labSteals(o).Location = imgBase.PointToClient(Me.PointToScreen(labSteals(o).Location))
            labSteals(o).Parent = imgBase

        Next o

        labNewInjury.Location = imgStripBase.PointToClient(Me.PointToScreen(labNewInjury.Location))
        labNewInjury.Parent = imgStripBase

        DaysToSim = 0

        Schedule_Dates.Clear()

        cmbPickDay.DataSource = Nothing
        cmbPickDay.Items.Clear()
        ' One entry per schedule day 1 to 142; the date text comes from ConvertFullDate of the day
        ' plus 196, the same offset SetupDay subtracts.
        For i = 1 To 142
            Schedule_Dates.Add(New ValueDescriptionPair(i, ConvertFullDate(i + 196)))
        Next
        With cmbPickDay
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = Schedule_Dates
        End With
        cmbPickDay.Visible = True
        cmbDaysToSim.Visible = True

        iDayPickFlag = 0

        ' All 16 box images and checkboxes share one handler each; the handler finds the clicked
        ' slot by matching control names.
        For i = 1 To 16
            AddHandler BoxID(i).Click, AddressOf Me.BoxIDScore
            AddHandler GameChk(i).Click, AddressOf Me.GameChkClick
        Next i

        ConfListLoaded.Clear()

        cmbConferences.DataSource = Nothing
        cmbConferences.Items.Clear()
        ' Copy names and IDs into parallel arrays from index 1. The arrays hold 36 slots, so this
        ' needs at most 35 conferences.
        For i = 1 To (ConferenceList.Count)
            iHoldInt1(i) = ConferenceList.Item(i).GetConfName
            iHoldArray1(i) = ConferenceList.Item(i).ConferenceID
        Next i

        ' Bubble sort by name string comparison, swapping the ID with the name so each pair stays
        ' together; Count passes of Count-1 comparisons always finish sorted.
        For i = 1 To (ConferenceList.Count)
            For j = 1 To (ConferenceList.Count - 1)

                If iHoldInt1(j) > iHoldInt1(j + 1) Then
                    iHold = iHoldInt1(j)
                    iHoldInt1(j) = iHoldInt1(j + 1)
                    iHoldInt1(j + 1) = iHold
                    iHold2 = iHoldArray1(j)
                    iHoldArray1(j) = iHoldArray1(j + 1)
                    iHoldArray1(j + 1) = iHold2
                End If
            Next
        Next i
        ' Value 0 comes first and means "Top 25"; DisplayDaysGames treats a conference value of 0
        ' as "show games with a ranked team".
        ConfListLoaded.Add(New ValueDescriptionPair(0, "Top 25"))

        For j = 1 To ConferenceList.Count
            iHold = iHoldInt1(j)
            ConfListLoaded.Add(New ValueDescriptionPair(iHoldArray1(j), iHold))
        Next j

        With cmbConferences
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = ConfListLoaded
        End With

        ' After the For loop above, j equals ConferenceList.Count + 1, so i runs over every entry
        ' including "Top 25". With a team loaded, the picker lands on that team's conference;
        ' otherwise it lands on Top 25.
        If League.TeamLoaded > 0 Then
            For i = 0 To (j - 1)
                If (ConfListLoaded.Item(i).value = TeamList.Item(League.TeamLoaded).ConferenceID) Then
                    cmbConferences.SelectedIndex = i
                End If
            Next
        Else
            cmbConferences.SelectedIndex = 0
        End If
        ' SetupDay must follow the picker setup, because it sets cmbPickDay.SelectedIndex and may
        ' draw the day's games.
        SetupDay()

        Me.MdiParent = frmBackground
        Me.Dock = DockStyle.Fill
        DisplayWidgets()
        DoneLoadFlag = True

    End Sub
    Private Sub Schedule_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize

        If DoneLoadFlag Then DisplayWidgets()

    End Sub
    Private Sub DisplayWidgets()
        Dim iHoldheight As Short
        Dim i, j, k As Short
        Dim iChange, iSetHeight, iHoldTop As Short

        ' At the top of the MDI parent the form is pushed down 107 pixels and shortened by the
        ' same amount, keeping its bottom edge in place.
        If Me.Top = 0 Then

            Me.Top = 107
            Me.Height = Me.Height - 107

        End If

        modGlobal.DisplayWidgets()

        ' Above 721 pixels of height, 130 pixels are kept back before centering.
        If Me.Height > 721 Then
            iSetHeight = Me.Height - 130
        Else
            iSetHeight = Me.Height
        End If

        iHoldTop = imgBase.Top
        ' Centers imgBase in the space below the header, less 45. Example: height 800 gives
        ' iSetHeight 670; with a header of 100 and base of 400, Int((670-100-400-45)/2) = 62, so
        ' Top = 162.
        imgBase.Top = Int(((iSetHeight - imgHeader.Height - imgBase.Height - 45) / 2)) + imgHeader.Height
        i = imgBase.Top
        ' iChange is how far imgBase moved in this call. The checkboxes and box images, still
        ' parented to the form, are shifted by the same delta so they stay aligned with the
        ' reparented labels.
        iChange = i - iHoldTop
        fraSimming1.Top = imgBase.Top + 329
        imgStripBase.Top = imgBase.Top + 329

        For j = 1 To 16
            GameChk(j).Top = GameChk(j).Top + iChange
            BoxID(j).Top = BoxID(j).Top + iChange
        Next j

        ' The strip controls sit at fixed offsets from imgStripBase, which itself sits 329 below
        ' imgBase.
        cmbDaysToSim.Top = imgStripBase.Top + 12
        chkInjuryStop.Top = imgStripBase.Top + 7
        chkEmailStop.Top = imgStripBase.Top + 25
        butPlaySimButton.Top = imgStripBase.Top + 14
        imgHeader.Width = Me.Width
        imgConfLogo.Left = imgHeader.Width - 170
        labConf.Left = imgConfLogo.Left - labConf.Width - 10

    End Sub

    ''' <summary>
    ''' Opens the box score for the clicked slot. The slot number plus the page offset picks the
    ''' game number, e.g. slot 3 on page 2 reads daGames(3 + 16) = daGames(19).
    ''' </summary>
    Private Sub BoxIDScore(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim iCount, iHoldID As String
        Dim i As Short
        Dim o As Short

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        For i = 1 To 16
            If (BoxID(i).Name) = (eventSender.name) Then
                o = i
            End If
        Next i
        iHoldID = daGames(o + ((iStartDayDisplay - 1) * 16))
        ' Show the loading popup and pump messages so it paints before ShowBox does its work.
        With frmPopup

            .Show()
            .imgProgressBar.Width = 0
            .imgProgressBar.Visible = True
            iProgress = 3
            iIncrements = 0
            .labMessage.Text = "Loading Box Score"
            System.Windows.Forms.Application.DoEvents()
        End With
        ' Any open box score is closed first, so one window is reused for the new game.
        If frmBoxScore.Visible = True Then
            frmBoxScore.Close()
        End If
        ' A counter of 143 is passed as day 142.
        If iGameDay_Counter = 143 Then

            frmBoxScore.ShowBox(142, iHoldID)

        Else

            frmBoxScore.ShowBox(iGameDay_Counter, iHoldID)

        End If
        frmBoxScore.Visible = True

    End Sub
    ''' <summary>
    ''' Copies the clicked checkbox state into PlayWatch on the schedule entry whose GameNo matches
    ''' the slot's game on the current page.
    ''' </summary>
    Private Sub GameChkClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim i As Short
        Dim o As Short

        For i = 1 To 16
            If (GameChk(i).Name) = (eventSender.name) Then
                o = i
            End If
        Next i

        If iScreenLoadFlag = 1 Then

            For i = 1 To ScheduleList(iGameDay_Counter).Count

                If ScheduleList(iGameDay_Counter).Item(i).GameNo = daGames(o + ((iStartDayDisplay - 1) * 16)) Then

                    If GameChk(o).CheckState = CheckState.Checked Then
                        ScheduleList(iGameDay_Counter).Item(i).PlayWatch = True
                    Else
                        ScheduleList(iGameDay_Counter).Item(i).PlayWatch = False

                    End If

                End If

            Next i

        End If

    End Sub
    Private Sub butNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butNext.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' Step forward one day; the buttons are enabled for the new day, and reaching 142 also
        ' disables the sim button. Paging resets to the first 16 games.
        iGameDay_Counter = iGameDay_Counter + 1
        If iGameDay_Counter = 1 Then

            butPrev.Enabled = False
            butNext.Enabled = True

        ElseIf iGameDay_Counter = 142 Then

            butNext.Enabled = False
            butPrev.Enabled = True
            butPlaySimButton.Enabled = False

        Else

            butNext.Enabled = True
            butPrev.Enabled = True

        End If
        iStartDayDisplay = 1
        DisplayDaysGames()

    End Sub
    Private Sub butPrev_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butPrev.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' Step back one day; at day 1 Prev is disabled. Paging resets to the first page before
        ' redrawing.
        iGameDay_Counter = iGameDay_Counter - 1
        If iGameDay_Counter = 1 Then

            butPrev.Enabled = False
            butNext.Enabled = True

        ElseIf iGameDay_Counter = 1422 Then

            butNext.Enabled = False
            butPrev.Enabled = True

            butPlaySimButton.Enabled = False

        Else

            butNext.Enabled = True
            butPrev.Enabled = True

        End If
        iStartDayDisplay = 1
        DisplayDaysGames()

    End Sub

    ''' <summary>
    ''' Maps the league date to a schedule day and rebuilds the controls that depend on it. Example:
    ''' GameDate 250 gives day 54. Results above 142 clamp to 142, and results below 1 become 0,
    ''' which disables every navigation and sim button.
    ''' </summary>
    Public Sub SetupDay()
        Dim iExtraDays, iExtraWeeks As Short

        iGameDay_Counter = League.GameDate - 196
        If iGameDay_Counter > 142 Then
            iGameDay_Counter = 142
        ElseIf iGameDay_Counter < 1 Then

            iGameDay_Counter = 0

        End If
        iOldGameDay_Counter = iGameDay_Counter
        ' iExtraDays is GameDate mod 7 with 0 mapped to 7, so it runs 1..7. Example: GameDate 300
        ' gives 42 weeks and remainder 6, so "Sim Week" is 8 - 6 = 2 days; GameDate 301 gives
        ' remainder 0 → 7, so 1 day.
        iExtraWeeks = Int(League.GameDate / 7)
        iExtraDays = League.GameDate - (7 * iExtraWeeks)

        If iExtraDays = 0 Then iExtraDays = 7

        If iGameDay_Counter < 1 Or iGameDay_Counter > 142 Then

            butPlaySimButton.Enabled = False

        Else

            butPlaySimButton.Enabled = True

        End If

        ' In a multiplayer league with a user loaded, the sim button is off whatever the day.
        If League.IsMPLeague = True And UserLoaded > 0 Then butPlaySimButton.Enabled = False

        If iGameDay_Counter = 1 Then

            butPrev.Enabled = False
            butNext.Enabled = True

        ElseIf iGameDay_Counter = 142 Then

            butNext.Enabled = False
            butPrev.Enabled = True

        ElseIf iGameDay_Counter = 0 Then

            butNext.Enabled = False
            butPrev.Enabled = False
            butPlaySimButton.Enabled = False
            butShowTourneys.Enabled = False

        Else

            butNext.Enabled = True
            butPrev.Enabled = True

        End If
        ' Sim choices are rebuilt only while DaysToSim is 0, which Load and butStopSim set. Each
        ' value is a day count reaching the labelled phase, inclusive of today. Example at day
        ' 100: conference tournaments 105-100+1 = 6, post season 21, entire season 43. Later
        ' phases drop the options already passed.
        If DaysToSim = 0 Then
            DayOfSim.Clear()
            cmbDaysToSim.DataSource = Nothing
            cmbDaysToSim.Items.Clear()
            cmbDaysToSim.Visible = True

            If iGameDay_Counter < 105 Then

                DayOfSim.Add(New ValueDescriptionPair(1, "Sim Day"))
                DayOfSim.Add(New ValueDescriptionPair(8 - iExtraDays, "Sim Week"))
                DayOfSim.Add(New ValueDescriptionPair(1000, "Sim To Date"))
                DayOfSim.Add(New ValueDescriptionPair(105 - iGameDay_Counter + 1, "Sim To Conf. Tournaments"))
                DayOfSim.Add(New ValueDescriptionPair(120 - iGameDay_Counter + 1, "Sim To Post Season"))
                DayOfSim.Add(New ValueDescriptionPair(142 - iGameDay_Counter + 1, "Sim Entire Season"))

            ElseIf iGameDay_Counter < 120 Then

                DayOfSim.Add(New ValueDescriptionPair(1, "Sim Day"))
                DayOfSim.Add(New ValueDescriptionPair(8 - iExtraDays, "Sim Week"))
                DayOfSim.Add(New ValueDescriptionPair(1000, "Sim To Date"))
                DayOfSim.Add(New ValueDescriptionPair(120 - iGameDay_Counter + 1, "Sim To Post Season"))
                DayOfSim.Add(New ValueDescriptionPair(142 - iGameDay_Counter + 1, "Sim Entire Season"))

            ElseIf iGameDay_Counter < 137 Then

                DayOfSim.Add(New ValueDescriptionPair(1, "Sim Day"))
                DayOfSim.Add(New ValueDescriptionPair(8 - iExtraDays, "Sim Week"))
                DayOfSim.Add(New ValueDescriptionPair(1000, "Sim To Date"))
                DayOfSim.Add(New ValueDescriptionPair(142 - iGameDay_Counter + 1, "Sim Entire Season"))

            Else

                ' From day 137 on, only single-day, to-date (value 1000) and whole-season choices
                ' remain.
                DayOfSim.Add(New ValueDescriptionPair(1, "Sim Day"))
                DayOfSim.Add(New ValueDescriptionPair(1000, "Sim To Date"))
                DayOfSim.Add(New ValueDescriptionPair(142 - iGameDay_Counter + 1, "Sim Entire Season"))

            End If

            With cmbDaysToSim
                .DisplayMember = "Description"
                .ValueMember = "Value"
                .DataSource = DayOfSim
            End With
            cmbDaysToSim.SelectedIndex = 0
        End If
        ' When the picker already sits on entry 0 and the day is 1, the games are drawn here
        ' directly. Otherwise the picker moves to index day-1 (day 54 → 53; day 0 → -1, no
        ' selection).
        If cmbPickDay.SelectedIndex = 0 And iGameDay_Counter = 1 Then
            iStartDayDisplay = 1
            DisplayDaysGames()
        Else
            cmbPickDay.SelectedIndex = iGameDay_Counter - 1
        End If


    End Sub

#Region "Code To Show Days Games"
    ''' <summary>
    ''' Fills daGames with the day's qualifying games in schedule order, fills the 16 visible slots
    ''' from the current page, sets which checkboxes and buttons are usable, then either shows daily
    ''' stats or blanks them.
    ''' </summary>
    Public Sub DisplayDaysGames()
        Dim i, j, k, m As Short
        Dim OkToShow As Boolean

        OkToShow = True
        k = 0

        ' Clearing all 32 slots means a slot past the last game holds 0.
        For i = 1 To 32
            daGames(i) = 0
        Next i

        If iGameDay_Counter >= 1 And iGameDay_Counter <= 142 Then

            For i = 1 To ScheduleList(iGameDay_Counter).Count

                ' Only entries with both teams set count. With a conference chosen, a game
                ' qualifies if either team belongs to it; with Top 25 (0), a game qualifies if
                ' either team has a rank above 0.
                If ScheduleList(iGameDay_Counter).Item(i).Home > 0 And ScheduleList(iGameDay_Counter).Item(i).Visitor > 0 Then

                    If ConferenceLoaded > 0 Then

                        If TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Home).ConferenceID = ConferenceLoaded Or TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Visitor).ConferenceID = ConferenceLoaded Then

                            k = k + 1
                            daGames(k) = ScheduleList(iGameDay_Counter).Item(i).GameNo

                        End If

                    Else

                        If TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Home).Rank > 0 Or TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Visitor).Rank > 0 Then

                            k = k + 1
                            daGames(k) = ScheduleList(iGameDay_Counter).Item(i).GameNo

                        End If

                    End If

                End If

            Next i
        End If
        ' Paging buttons appear only with more than 16 qualifying games, and only the button
        ' leading to the other page is enabled.
        If k <= 16 Then

            butPrevGroup.Enabled = False
            butNextGroup.Enabled = False

        Else

            If iStartDayDisplay = 2 Then

                butPrevGroup.Enabled = True
                butNextGroup.Enabled = False

            Else

                butPrevGroup.Enabled = False
                butNextGroup.Enabled = True

            End If

        End If

        ' The flag drops to 0 while the boxes are reset, so GameChkClick writes nothing to
        ' PlayWatch during this reset.
        iScreenLoadFlag = 0

        For j = 1 To 16

            GameChk(j).CheckState = CheckState.Unchecked

        Next j

        iScreenLoadFlag = 1

        labDay.Text = ConvertFullDate(iGameDay_Counter + 196)

        If iGameDay_Counter >= 1 And iGameDay_Counter <= 142 Then

            ' j is the next visible slot; m counts filled slots plus one. Schedule entries are
            ' walked in the same order daGames was built, so matches against daGames(j + page
            ' offset) fill the slots in sequence; j is capped at 16.
            j = 1
            m = 1
            For i = 1 To ScheduleList(iGameDay_Counter).Count

                ' Any real game on the day missing a score marks the day as not fully played; the
                ' stat labels are then blanked instead of calling ShowDailySchedule.
                If ScheduleList(iGameDay_Counter).Item(i).Home > 0 And ScheduleList(iGameDay_Counter).Item(i).Visitor > 0 And (ScheduleList(iGameDay_Counter).Item(i).HomeScore = 0 Or ScheduleList(iGameDay_Counter).Item(i).VisitorScore = 0) Then

                    OkToShow = False

                End If

                If ScheduleList(iGameDay_Counter).Item(i).GameNo = daGames(j + ((iStartDayDisplay - 1) * 16)) Then

                    GameChk(j).Visible = True
                    If ScheduleList(iGameDay_Counter).Item(i).PlayWatch = True Then

                        GameChk(j).CheckState = CheckState.Checked

                    Else

                        GameChk(j).CheckState = CheckState.Unchecked

                    End If

                    GameLabel(j).Visible = True
                    BoxID(j).Visible = True

                    ' A visitor score of 0 is taken as unplayed: no box-score link, and the line
                    ' shows records instead of scores. Tournament 10 shows seeds; other games show
                    ' "#rank" for ranked teams.
                    If ScheduleList(iGameDay_Counter).Item(i).VisitorScore = 0 Then

                        BoxID(j).Visible = False

                        If ScheduleList(iGameDay_Counter).Item(i).TournamentNumber = 10 Then

                            GameLabel(j).Text = "(" & ScheduleList(iGameDay_Counter).Item(i).VisitorSeed & ") " & TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Visitor).GetSchoolName & " (" & TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Visitor).Wins & "-" & TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Visitor).Losses & ")  @  "
                            GameLabel(j).Text = GameLabel(j).Text & "(" & ScheduleList(iGameDay_Counter).Item(i).HomeSeed & ") " & TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Home).GetSchoolName & " (" & TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Home).Wins & "-" & TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Home).Losses & ")"

                        Else

                            If TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Visitor).Rank > 0 Then

                                GameLabel(j).Text = "#" & TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Visitor).Rank & " " & TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Visitor).GetSchoolName & " (" & TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Visitor).Wins & "-" & TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Visitor).Losses & ")  @  "

                            Else

                                GameLabel(j).Text = TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Visitor).GetSchoolName & " (" & TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Visitor).Wins & "-" & TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Visitor).Losses & ")  @  "

                            End If

                            If TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Home).Rank > 0 Then

                                GameLabel(j).Text = GameLabel(j).Text & "#" & TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Home).Rank & " " & TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Home).GetSchoolName & " (" & TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Home).Wins & "-" & TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Home).Losses & ")"

                            Else

                                GameLabel(j).Text = GameLabel(j).Text & TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Home).GetSchoolName & " (" & TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Home).Wins & "-" & TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Home).Losses & ")"

                            End If

                        End If

                        If ScheduleList(iGameDay_Counter).Item(i).Tournament = True Then

                            GameLabel(j).Text = GameLabel(j).Text & "  [ " & ShowTournamentName(ScheduleList(iGameDay_Counter).Item(i).TournamentNumber) & " ]"

                        End If

                    Else

                        ' Played games show each team's score, "#rank" for ranked teams, an OT
                        ' suffix if either side has overtime, and the tournament name where set.
                        If TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Visitor).Rank > 0 Then

                            GameLabel(j).Text = "#" & TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Visitor).Rank & " " & TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Visitor).GetSchoolName & " " & ScheduleList(iGameDay_Counter).Item(i).VisitorScore & "  @  "

                        Else

                            GameLabel(j).Text = TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Visitor).GetSchoolName & " " & ScheduleList(iGameDay_Counter).Item(i).VisitorScore & "  @  "

                        End If

                        If TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Home).Rank > 0 Then

                            GameLabel(j).Text = GameLabel(j).Text & "#" & TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Home).Rank & " " & TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Home).GetSchoolName & " " & ScheduleList(iGameDay_Counter).Item(i).HomeScore

                        Else

                            GameLabel(j).Text = GameLabel(j).Text & TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Home).GetSchoolName & " " & ScheduleList(iGameDay_Counter).Item(i).HomeScore

                        End If

                        If ScheduleList(iGameDay_Counter).Item(i).HomeOT > 0 Or ScheduleList(iGameDay_Counter).Item(i).VisitorOT > 0 Then

                            GameLabel(j).Text = GameLabel(j).Text & " OT"

                        End If
                        If ScheduleList(iGameDay_Counter).Item(i).Tournament = True Then

                            GameLabel(j).Text = GameLabel(j).Text & "  [ " & ShowTournamentName(ScheduleList(iGameDay_Counter).Item(i).TournamentNumber) & " ]"

                        End If

                    End If

                    ' Games involving a human-owned team are drawn in blue; all others in white.
                    If TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Visitor).HumanOwned = True Or TeamList.Item(ScheduleList(iGameDay_Counter).Item(i).Home).HumanOwned = True Then

                        GameLabel(j).ForeColor = Color.FromArgb(0, 155, 255)

                    Else

                        GameLabel(j).ForeColor = Color.White

                    End If

                    j = j + 1
                    m = m + 1
                    If j >= 17 Then j = 16

                End If

            Next i
            ' Slots past the last filled one are hidden.
            For j = m To 16

                GameChk(j).Visible = False
                GameLabel(j).Visible = False
                BoxID(j).Visible = False

            Next j

            ' From GameDate 339 on, the first slot's checkbox is hidden.
            If League.GameDate >= 339 Then

                GameChk(1).Visible = False

            End If

        Else
            For j = 1 To 16

                GameChk(j).Visible = False
                GameLabel(j).Visible = False
                BoxID(j).Visible = False

            Next j

        End If
        ' Checkboxes and the sim button are live only on the day SetupDay recorded; browsing to
        ' another day, or to a day outside 1..142, hides every checkbox and disables sim.
        If iGameDay_Counter <> iOldGameDay_Counter Or iGameDay_Counter > 142 Or iGameDay_Counter < 1 Then

            For j = 1 To 16

                GameChk(j).Visible = False

            Next j

            butPlaySimButton.Enabled = False

        Else

            If iGameDay_Counter = 142 Then

                ' On day 142, sim stays enabled when the day has no games or its first game has no
                ' visitor score yet.
                If ScheduleList(iGameDay_Counter).Count > 0 Then

                    If ScheduleList(iGameDay_Counter).Item(1).VisitorScore = 0 Then

                        butPlaySimButton.Enabled = True

                    Else

                        butPlaySimButton.Enabled = False

                    End If

                Else

                    butPlaySimButton.Enabled = True

                End If

            Else

                ' Walks the schedule again with the same slot matching as above, showing a
                ' checkbox only for games not yet played; i stops at 16.
                i = 1

                For j = 1 To ScheduleList(iGameDay_Counter).Count

                    If ScheduleList(iGameDay_Counter).Item(j).GameNo = daGames(i + ((iStartDayDisplay - 1) * 16)) Then

                        If ScheduleList(iGameDay_Counter).Item(j).VisitorScore = 0 Then

                            GameChk(i).Visible = True

                        Else

                            GameChk(i).Visible = False

                        End If
                        If i <= 15 Then i = i + 1

                    End If

                Next j

                butPlaySimButton.Enabled = True

            End If

        End If

        ' Repeats the multiplayer lock, since the branches above may have re-enabled the button.
        If League.IsMPLeague = True And UserLoaded > 0 Then butPlaySimButton.Enabled = False
        If OkToShow = False Then

            For j = 1 To 10

                labPoints(j).Text = ""

            Next j

            For j = 1 To 5

                labRebounds(j).Text = ""
                labAssists(j).Text = ""
                labBlocks(j).Text = ""
                labSteals(j).Text = ""

            Next j

        Else

            ShowDailySchedule()

        End If

    End Sub

#End Region
    ''' <summary>
    ''' Zeroing DaysToSim lets SetupDay rebuild the sim choices on its next call.
    ''' </summary>
    Private Sub butStopSim_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butStopSim.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        DaysToSim = 0
    End Sub
End Class
