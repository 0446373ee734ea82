' Runs the recruiting screen for the loaded team: Load builds the control arrays and the grid's
' table, DisplayWidgets lays the widgets out on load and on resize, and FillForm fills the header
' with logo, school name, recruiting period, budget and report buttons. SetupPage clears the
' shared selection state, refills the star filters and then calls FillForm. PassedKey reads seltab
' and writes the selected recruit into the team's 50-slot call and watch lists, reporting through
' labAdded and restarting Timer1. Load wires handlers and binds dsw before it sets dsv, and only
' then does Resize start calling DisplayWidgets.
Partial Public Class frmRecruiting
    Inherits LoadOnceForm

    Private dov As System.Windows.Forms.CheckBox
    Private dps As System.Windows.Forms.Label
    Friend WithEvents labState28 As System.Windows.Forms.Label
    Friend WithEvents labState27 As System.Windows.Forms.Label
    Friend WithEvents labState26 As System.Windows.Forms.Label
    Friend WithEvents labState25 As System.Windows.Forms.Label
    Friend WithEvents labState24 As System.Windows.Forms.Label
    Friend WithEvents labState45 As System.Windows.Forms.Label
    Friend WithEvents labState44 As System.Windows.Forms.Label
    Friend WithEvents labState43 As System.Windows.Forms.Label
    Friend WithEvents labState42 As System.Windows.Forms.Label
    Friend WithEvents labState41 As System.Windows.Forms.Label
    Friend WithEvents labState40 As System.Windows.Forms.Label
    Friend WithEvents labState39 As System.Windows.Forms.Label
    Friend WithEvents labState38 As System.Windows.Forms.Label
    Friend WithEvents labState37 As System.Windows.Forms.Label
    Friend WithEvents labState36 As System.Windows.Forms.Label
    Friend WithEvents labState50 As System.Windows.Forms.Label
    Friend WithEvents labState49 As System.Windows.Forms.Label
    Friend WithEvents labState48 As System.Windows.Forms.Label
    Friend WithEvents labState47 As System.Windows.Forms.Label
    Friend WithEvents labState46 As System.Windows.Forms.Label
    Friend WithEvents butUpdate As System.Windows.Forms.Button
    ''' <summary>
    ''' Set False at the start of Load and True at its end, so Resize events raised while Load is
    ''' still running, such as by setting Dock to Fill, do not call DisplayWidgets before the layout
    ''' is ready.
    ''' </summary>
    Private dsv As Boolean
    ''' <summary>
    ''' Backing table for RecruitGrid through RecruitGridSource; Load gives it 48 columns, the first
    ''' 32 sized for display and the last 16 hidden.
    ''' </summary>
    Private dsw As New System.Data.DataTable

    Private Sub frmRecruiting_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyCode carries the key without modifier flags, so Shift+C reaches PassedKey the same as
        ' C.
        PassedKey(e.KeyCode)
    End Sub

    '====================================================
    'PassedKey - passes on the key pressed on the calendar
    '====================================================
    Public Sub PassedKey(ByVal iKey As Short)
        Dim iloop As Short
        Dim bInList As Boolean
        Dim bFound As Boolean
        Dim bFound2 As Boolean

        ' Clearing first means any key that matches no branch below leaves labAdded empty.
        labAdded.Text = ""

        ' Nothing happens unless a recruit is selected (seltab 0 means none) and the user is the
        ' coach in slot 1 or the coach that GetAssignedCoach(1) points to. labAdded was already
        ' cleared, so other keys and other users leave it empty.
        If seltab > 0 And ((TeamList.Item(League.TeamLoaded).GetCoachID(1) = UserLoaded) Or _
                                        (TeamList.Item(League.TeamLoaded).GetCoachID(TeamList.Item(League.TeamLoaded).GetAssignedCoach(1)) = UserLoaded)) Then
            ' C adds the selected recruit to the call list. Slot values are recruit indexes, and 0
            ' marks an empty slot.
            If iKey = Keys.C Then
                bInList = False

                ' All 50 slots are scanned, not just up to the first empty one, so a recruit
                ' sitting after a gap is still found.
                For iloop = 1 To 50
                    If TeamList.Item(League.TeamLoaded).GetCallList(iloop) = seltab Then
                        bInList = True
                    End If

                Next
                If bInList = False Then
                    bFound = False
                    ' Takes the first empty slot: with slots 1 to 3 holding 12, 7 and 0, seltab
                    ' goes into slot 3.
                    For iloop = 1 To 50
                        If TeamList.Item(League.TeamLoaded).GetCallList(iloop) = 0 Then
                            TeamList.Item(League.TeamLoaded).SetCallList(seltab, iloop)
                            labAdded.Text = RecruitList.Item(seltab).GetFirstName & " " & RecruitList.Item(seltab).GetLastName & " has been added to the call list"
                            labAdded.Visible = True
                            TimerCount = 0
                            Timer1.Enabled = True

                            ' Setting the counter to 50 makes Next step it to 51 and end the loop,
                            ' so the recruit fills only one empty slot.
                            iloop = 50

                            bFound = True
                        End If
                    Next

                    If bFound = False Then
                        labAdded.Text = "The call list is full"
                    End If
                Else
                    labAdded.Text = RecruitList.Item(seltab).GetFirstName & " " & RecruitList.Item(seltab).GetLastName & " is already on the call list"
                    labAdded.Visible = True
                    TimerCount = 0
                    Timer1.Enabled = True
                End If
            ElseIf iKey = Keys.W Then
                ' W works like C, but on the watch list.
                bInList = False
                For iloop = 1 To 50
                    If TeamList.Item(League.TeamLoaded).GetWatchList(iloop) = seltab Then
                        bInList = True
                    End If
                Next
                If bInList = False Then
                    bFound = False
                    For iloop = 1 To 50
                        If TeamList.Item(League.TeamLoaded).GetWatchList(iloop) = 0 Then
                            TeamList.Item(League.TeamLoaded).SetWatchList(seltab, iloop)
                            labAdded.Text = RecruitList.Item(seltab).GetFirstName & " " & RecruitList.Item(seltab).GetLastName & " has been added to the watch list"
                            labAdded.Visible = True
                            TimerCount = 0
                            Timer1.Enabled = True

                            iloop = 50

                            bFound = True
                        End If
                    Next

                    If bFound = False Then
                        labAdded.Text = "The watch list is full"
                    End If
                Else
                    labAdded.Text = RecruitList.Item(seltab).GetFirstName & " " & RecruitList.Item(seltab).GetLastName & " is already on the watch list"
                    labAdded.Visible = True
                    TimerCount = 0
                    Timer1.Enabled = True
                End If
            ElseIf iKey = Keys.B Then
                ' B adds the recruit to both lists, but only when it is on neither of them; if it
                ' is on either list, neither list is changed.
                bInList = False
                bFound = False
                bFound2 = False
                ' One pass checks both lists at the same slot index, since both have 50 slots.
                For iloop = 1 To 50
                    If TeamList.Item(League.TeamLoaded).GetCallList(iloop) = seltab Then
                        bInList = True
                    End If
                    If TeamList.Item(League.TeamLoaded).GetWatchList(iloop) = seltab Then
                        bInList = True
                    End If
                Next
                If bInList = False Then
                    ' The two fills are independent, so a full call list does not stop the watch
                    ' list from being filled, and the flags record which of the two succeeded.
                    For iloop = 1 To 50
                        If TeamList.Item(League.TeamLoaded).GetCallList(iloop) = 0 Then
                            TeamList.Item(League.TeamLoaded).SetCallList(seltab, iloop)
                            iloop = 50
                            bFound = True
                        End If
                    Next
                    For iloop = 1 To 50
                        If TeamList.Item(League.TeamLoaded).GetWatchList(iloop) = 0 Then
                            TeamList.Item(League.TeamLoaded).SetWatchList(seltab, iloop)
                            iloop = 50
                            bFound2 = True
                        End If
                    Next

                    ' The three branches report both, call only, or watch only, using the flags
                    ' set by the two fills above.
                    If bFound = True And bFound2 = True Then
                        labAdded.Text = RecruitList.Item(seltab).GetFirstName & " " & RecruitList.Item(seltab).GetLastName & " has been added to the call and watch lists"
                    ElseIf bFound = True And bFound2 = False Then
                        labAdded.Text = RecruitList.Item(seltab).GetFirstName & " " & RecruitList.Item(seltab).GetLastName & " has been added to the call list only"
                    ElseIf bFound = False And bFound2 = True Then
                        labAdded.Text = RecruitList.Item(seltab).GetFirstName & " " & RecruitList.Item(seltab).GetLastName & " has been added to the watch list only"
                    End If
                    labAdded.Visible = True
                    TimerCount = 0
                    Timer1.Enabled = True
                Else
                    labAdded.Text = RecruitList.Item(seltab).GetFirstName & " " & RecruitList.Item(seltab).GetLastName & " is already on one of the lists"
                    labAdded.Visible = True
                    TimerCount = 0
                    Timer1.Enabled = True
                End If
            End If
        End If
    End Sub

    '====================================================
    'Form Load - Form
    '====================================================
    Private Sub frmRecruiting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim iloop As Short

        ' Other code can read sActiveForm to tell which screen is active.
        sActiveForm = "Recruiting"

        'Form load control
        dsv = False

        ' Each array is built by name prefix; the loops below use indexes 1 to 6, 1 to 5 and 1 to
        ' 50, so each array must hold controls at those indexes.
        labTopPos = ControlArrayUtils.getControlArrayPanel(Me, fraMap, "labTopPos", "")
        labTopName = ControlArrayUtils.getControlArrayPanel(Me, fraMap, "labTopPlayer", "")
        labTopRank = ControlArrayUtils.getControlArrayPanel(Me, fraMap, "labTopRank", "")
        labStateNames = ControlArrayUtils.getControlArrayPanel(Me, fraMap, "labState", "")
        imgMap = ControlArrayUtils.getControlArray(Me, "butReport", "")
        imgFlag = ControlArrayUtils.getControlArray(Me, "butRegion", "")
        chkSubInt = ControlArrayUtils.getControlArray(Me, "chkPosition", "")

        'Add labels to arrays
        For iloop = 1 To 6
            ' Every report button shares labAtLarges_Click and every region button shares
            ' imgFlag_Click, so those handlers must tell the buttons apart through the sender.
            AddHandler imgMap(iloop).Click, AddressOf labAtLarges_Click
            AddHandler imgFlag(iloop).Click, AddressOf imgFlag_Click
        Next

        For iloop = 1 To 5
            AddHandler chkSubInt(iloop).CheckedChanged, AddressOf chkSubInt_Click
        Next
        ' Each of the 50 state labels gets the same click and mouse-move handlers.
        For iloop = 1 To 50
            AddHandler labStateNames(iloop).Click, AddressOf labStates_Click
            AddHandler labStateNames(iloop).MouseMove, AddressOf labStates_MouseMove
        Next

        'Fix up the header
        imgLogo.Location = imgHeader.PointToClient(Me.PointToScreen(imgLogo.Location))
        ' Each control's Location is converted from form coordinates to imgHeader client
        ' coordinates before its Parent changes. Doing it in this order keeps the control at the
        ' same screen position once it sits inside imgHeader.
        imgLogo.Parent = imgHeader
        labTeamName.Location = imgHeader.PointToClient(Me.PointToScreen(labTeamName.Location))
        labTeamName.Parent = imgHeader
        labRecPeriod.Location = imgHeader.PointToClient(Me.PointToScreen(labRecPeriod.Location))
        labRecPeriod.Parent = imgHeader
        labBudget.Location = imgHeader.PointToClient(Me.PointToScreen(labBudget.Location))
        labBudget.Parent = imgHeader
        labDisplay.Location = imgHeader.PointToClient(Me.PointToScreen(labDisplay.Location))
        labDisplay.Parent = imgHeader
        labAdded.Location = imgHeader.PointToClient(Me.PointToScreen(labAdded.Location))
        labAdded.Parent = imgHeader
        butCalendar.Location = imgHeader.PointToClient(Me.PointToScreen(butCalendar.Location))
        butCalendar.Parent = imgHeader

        For iloop = 0 To 9
        Next

        For iloop = 0 To 50
        Next

        'Setup table
        dsw.Columns.Add("Pos", GetType(System.String))
        ' Display columns hold formatted strings, except WT, which is Int16.
        dsw.Columns.Add("Name", GetType(System.String))
        dsw.Columns.Add("HT", GetType(System.String))
        dsw.Columns.Add("WT", GetType(System.Int16))
        dsw.Columns.Add("ST", GetType(System.String))
        dsw.Columns.Add("Reg", GetType(System.String))
        dsw.Columns.Add("OV", GetType(System.String))
        dsw.Columns.Add("PS", GetType(System.String))
        dsw.Columns.Add("MAG", GetType(System.String))
        dsw.Columns.Add("GPA", GetType(System.String))
        dsw.Columns.Add("SAT", GetType(System.String))
        dsw.Columns.Add("Class", GetType(System.String))
        dsw.Columns.Add("Interest", GetType(System.String))
        dsw.Columns.Add("Visit", GetType(System.String))
        dsw.Columns.Add("Offer", GetType(System.String))
        dsw.Columns.Add("SCR", GetType(System.String))
        dsw.Columns.Add("PAS", GetType(System.String))
        dsw.Columns.Add("HDL", GetType(System.String))
        dsw.Columns.Add("IN", GetType(System.String))
        dsw.Columns.Add("OUT", GetType(System.String))
        dsw.Columns.Add("FT", GetType(System.String))
        dsw.Columns.Add("DEF", GetType(System.String))
        dsw.Columns.Add("REB", GetType(System.String))
        dsw.Columns.Add("BK", GetType(System.String))
        dsw.Columns.Add("STL", GetType(System.String))
        dsw.Columns.Add("ATH", GetType(System.String))
        dsw.Columns.Add("OVR", GetType(System.String))
        dsw.Columns.Add("PPG", GetType(System.String))
        dsw.Columns.Add("APG", GetType(System.String))
        dsw.Columns.Add("RPG", GetType(System.String))
        dsw.Columns.Add("BPG", GetType(System.String))
        dsw.Columns.Add("SPG", GetType(System.String))

        ' These columns follow the display ones. Assuming the grid's columns follow dsw's order,
        ' they fill grid positions 32 to 47, which the layout below hides; numeric types such as
        ' dgpa as Double let them hold raw values.
        dsw.Columns.Add("pid", GetType(System.Int16))
        dsw.Columns.Add("dpos", GetType(System.Int16))
        dsw.Columns.Add("dht", GetType(System.Int16))
        dsw.Columns.Add("dint", GetType(System.Int16))
        dsw.Columns.Add("rating", GetType(System.String))
        dsw.Columns.Add("lastname", GetType(System.String))
        dsw.Columns.Add("dov", GetType(System.Int16))
        dsw.Columns.Add("dps", GetType(System.Int16))
        dsw.Columns.Add("dmag", GetType(System.Int16))
        dsw.Columns.Add("dgpa", GetType(System.Double))
        dsw.Columns.Add("dsat", GetType(System.Int16))

        dsw.Columns.Add("dppg", GetType(System.Double))
        dsw.Columns.Add("dapg", GetType(System.Double))
        dsw.Columns.Add("drpg", GetType(System.Double))
        dsw.Columns.Add("dbpg", GetType(System.Double))
        dsw.Columns.Add("dspg", GetType(System.Double))

        ' The grid binds to the BindingSource rather than straight to dsw, so sorting or filtering
        ' can be applied through RecruitGridSource.
        RecruitGridSource.DataSource = dsw
        RecruitGrid.DataSource = RecruitGridSource

        ' Widths are set by position, so adding or reordering dsw columns shifts which column each
        ' width lands on.
        RecruitGrid.Columns(0).Width = 27
        RecruitGrid.Columns(1).Width = 103
        RecruitGrid.Columns(2).Width = 30
        ' Across positions 3 to 14: 4 and 5 get 27, then 6, 7, 8 and 10 get 31, then 12 gets 35,
        ' and 3, 9, 11, 13 and 14 get 28.
        For iloop = 3 To 14
            If iloop = 4 Or iloop = 5 Then
                RecruitGrid.Columns(iloop).Width = 27
            ElseIf iloop = 6 Or iloop = 7 Or iloop = 8 Or iloop = 10 Then
                RecruitGrid.Columns(iloop).Width = 31
            ElseIf iloop = 12 Then
                RecruitGrid.Columns(iloop).Width = 35
            Else
                RecruitGrid.Columns(iloop).Width = 28
            End If
        Next
        For iloop = 15 To 26
            RecruitGrid.Columns(iloop).Width = 27
        Next
        For iloop = 27 To 30
            RecruitGrid.Columns(iloop).Width = 28
        Next
        RecruitGrid.Columns(31).Width = 29
        ' The 16 columns from pid to dspg are shrunk to their minimum width and hidden; they stay
        ' in the table for other code to read.
        For iloop = 32 To 47
            RecruitGrid.Columns(iloop).Width = RecruitGrid.Columns(iloop).MinimumWidth
            RecruitGrid.Columns(iloop).Visible = False
        Next
        ' The name column is left-aligned in both its header and its cells, while the other
        ' columns keep the grid's default alignment.
        RecruitGrid.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        RecruitGrid.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        ' Docking fills the MDI parent's client area, which raises Resize; dsv is still False
        ' here, so that Resize does nothing.
        Me.MdiParent = frmBackground
        Me.Dock = DockStyle.Fill

        ' The calendar and map panels share the same top-left corner, so they overlap when both
        ' are shown.
        fraCalendar.Left = 33
        fraCalendar.Top = 30

        fraMap.Left = 33
        fraMap.Top = 30

        'Setup form
        DisplayWidgets()

        ' From here on, Resize events run DisplayWidgets.
        dsv = True
    End Sub

    Private Sub frmRecruiting_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' Moving the pointer over the form's own surface, outside child controls, hides the map
        ' panel.
        fraMap.Visible = False
    End Sub

    '====================================================
    'Form Resize - Form
    '====================================================
    Private Sub frmRecruiting_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Skips layout until Load has finished.
        If dsv Then
            DisplayWidgets()
        End If
    End Sub

    '====================================================
    'DisplayWidgets - Resizes and moves all the form widgets to the appropriate positions
    '====================================================
    Private Sub DisplayWidgets()
        'Initialise main form
        If Me.Top = 0 Then
            ' When the form sits at the very top, it is moved down 107 pixels and shrunk by the
            ' same amount, so its bottom edge stays where it was. The check runs on every call,
            ' but once moved the form is no longer at 0.
            Me.Top = 107
            Me.Height = Me.Height - 107
        End If

        ' The shared layout routine runs after this form's own top and height are settled.
        modGlobal.DisplayWidgets()

        Dim tempheight As Short

        ' Heights above 721 lose 130 pixels. Example: a height of 900 gives tempheight 770,
        ' imgBaseB 466 and a grid of 436; a height of 700 keeps tempheight 700, imgBaseB 396 and a
        ' grid of 366.
        If Me.Height > 600 + 121 Then tempheight = Me.Height - 130 Else tempheight = Me.Height

        imgBaseB.Height = tempheight - 304
        RecruitGrid.Height = imgBaseB.Height - 30

        imgHeader.Width = Me.Width
        ' The logo sits 170 pixels in from the header's right edge, and the team name ends 10
        ' pixels left of the logo.
        imgLogo.Left = imgHeader.Width - 170
        labTeamName.Left = imgLogo.Left - labTeamName.Width - 10
    End Sub

    '====================================================
    'SetupPage - sets up the page
    '====================================================
    Public Sub SetupPage()
        Dim _iloop As Integer

        ' Resets the shared display and selection state; seltab 0 means no recruit is selected, so
        ' PassedKey ignores keys until one is chosen.
        DisplayState = ""
        DisplayStateName = " "
        DisplayName = " "
        DisplayRegion = 0
        SelectedState = 0
        DisplayCode = " "
        seltab = 0

        'Clear display
        labDisplay.Text = ""
        ' All region buttons are shown and all report buttons are hidden; FillForm, called below,
        ' shows the report buttons again where the team has a report.
        For _iloop = 1 To 6
            imgFlag(_iloop).Visible = True
            imgMap(_iloop).Visible = False
        Next
        ' FirstDraw stays False while both star combos are cleared, refilled and reset to "any". It
        ' becomes True only once both have a selection.
        FirstDraw = False
        cmbMinStar.Items.Clear()
        cmbMaxStar.Items.Clear()
        cmbMinStar.Items.Add("any")

        cmbMinStar.Items.Add("1 star")

        cmbMinStar.Items.Add("2 star")

        cmbMinStar.Items.Add("3 star")

        cmbMinStar.Items.Add("4 star")

        cmbMinStar.Items.Add("5 star")

        ' Index 0 is "any", and index n holds "n star", so SelectedIndex equals the star count.
        cmbMinStar.SelectedIndex = 0
        cmbMaxStar.Items.Add("any")

        cmbMaxStar.Items.Add("1 star")

        cmbMaxStar.Items.Add("2 star")

        cmbMaxStar.Items.Add("3 star")

        cmbMaxStar.Items.Add("4 star")

        cmbMaxStar.Items.Add("5 star")

        cmbMaxStar.SelectedIndex = 0
        FirstDraw = True

        ' FillForm runs after the filters are reset, so the header reflects the current team.
        FillForm()

        chkWatching.CheckState = CheckState.Checked


        ' The sort step runs last, after the grid's source and the watching check box have been
        ' set.
        CheckSorting(6)
    End Sub

    '====================================================
    'FillForm - fills the form
    '====================================================
    Public Sub FillForm()
        Dim _iloop As Integer

        'Fill logo and team name box
        With TeamList.Item(League.TeamLoaded)
            ' The logo path is the league's logo folder joined to the team's file name; when no
            ' file is there, the logo is cleared instead of loaded.
            If fileExists(League.GetLogoPath & .GetLogoPath) Then
                imgLogo.Image = Image.FromFile(League.GetLogoPath & .GetLogoPath)
            Else
                imgLogo.Image = Nothing
            End If

            labTeamName.Text = .GetSchoolName
            ' Recomputed after the text changes, with the same formula DisplayWidgets uses, so the
            ' name's right edge stays 10 pixels left of the logo.
            labTeamName.Left = imgLogo.Left - labTeamName.Width - 10
        End With

        ' GameDate ranges map to recruiting periods in order, each upper bound inclusive. Example:
        ' day 70 falls in 64 to 77 and shows orange "Evaluation", while day 150 falls in 134 to
        ' 161 and shows green "Contact". A date above 365 matches no branch and leaves the label
        ' as it was.
        If League.GameDate <= 63 Then
            labRecPeriod.Text = "Quiet"
            labRecPeriod.ForeColor = Color.FromArgb(5, 142, 247)
        ElseIf League.GameDate <= 77 Then
            labRecPeriod.Text = "Evaluation"
            labRecPeriod.ForeColor = Color.FromArgb(255, 144, 0)
        ElseIf League.GameDate <= 84 Then
            labRecPeriod.Text = "Dead"
            labRecPeriod.ForeColor = Color.FromArgb(255, 1, 1)
        ElseIf League.GameDate <= 91 Then
            labRecPeriod.Text = "Evaluation"
            labRecPeriod.ForeColor = Color.FromArgb(255, 144, 0)
        ElseIf League.GameDate <= 133 Then
            labRecPeriod.Text = "Quiet"
            labRecPeriod.ForeColor = Color.FromArgb(5, 142, 247)
        ElseIf League.GameDate <= 161 Then
            labRecPeriod.Text = "Contact"
            labRecPeriod.ForeColor = Color.FromArgb(138, 199, 60)
        ElseIf League.GameDate <= 203 Then
            labRecPeriod.Text = "Quiet"
            labRecPeriod.ForeColor = Color.FromArgb(5, 142, 247)
        ElseIf League.GameDate <= 322 Then
            labRecPeriod.Text = "Evaluation"
            labRecPeriod.ForeColor = Color.FromArgb(255, 144, 0)
        ElseIf League.GameDate <= 329 Then
            labRecPeriod.Text = "Contact"
            labRecPeriod.ForeColor = Color.FromArgb(138, 199, 60)
        ElseIf League.GameDate <= 336 Then
            labRecPeriod.Text = "Quiet"
            labRecPeriod.ForeColor = Color.FromArgb(5, 142, 247)
        ElseIf League.GameDate <= 343 Then
            labRecPeriod.Text = "Dead"
            labRecPeriod.ForeColor = Color.FromArgb(255, 1, 1)
        ElseIf League.GameDate <= 365 Then
            labRecPeriod.Text = "Contact"
            labRecPeriod.ForeColor = Color.FromArgb(138, 199, 60)
        End If

        ' The "0,000" pattern groups thousands and pads to at least four digits. For example,
        ' 1500000 shows as "1,500,000" and 25 shows as "0,025", each followed by the scholarships
        ' still available.
        labBudget.Text = Format(TeamList.Item(League.TeamLoaded).CurrentBudget, "0,000") & " / " & TeamList.Item(League.TeamLoaded).ScholarshipsAvail

        ' Report button n is shown only when the team holds report n, overriding the blanket
        ' hiding done in SetupPage.
        For _iloop = 1 To 6
            If TeamList.Item(League.TeamLoaded).GetRecReport(_iloop) Then
                imgMap(_iloop).Visible = True
            Else
                imgMap(_iloop).Visible = False
            End If
        Next

    End Sub

End Class
