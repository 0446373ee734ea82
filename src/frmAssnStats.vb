''' <summary>
''' Shows basketball association leaders in a child window. Six small grids each list the top five
''' regular-season players in one per-game category, with the leader's photo and team logo, and a
''' larger grid lists a full ranking for a chosen stat. Every list comes from SortPlayerLeaders,
''' which filters PlayerList by the selected conference, position boxes, year boxes and games
''' played, then fills the shared sLeader array with player ids in rank order for its callers to
''' read back. Changing the conference reloads the five-leader grids and the full list; the stat
''' combo, the per-game/total boxes, the tournament boxes and the top-50/all boxes reload only the
''' full list. bActive is cleared while code sets check boxes itself so their handlers do not start
''' a second reload, and bActiveForm keeps Resize from laying out the form before Load finishes.
''' </summary>
Public Class frmAssnStats

    'Current Selections
    Dim iConf As Short
    ''' <summary>
    ''' Value of the chosen stat pair, 0 to 11, which LoadStatList maps to a sort key. Its meaning
    ''' depends on iType: 0 is minutes per game in the averages list but games in the totals list.
    ''' </summary>
    Dim iStat As Short
    ''' <summary>
    ''' 0 shows per-game averages and percentages and 1 shows season totals; Load, LoadStatChoices,
    ''' SetCareerView and SetBasicView set it.
    ''' </summary>
    Dim iType As Short
    ''' <summary>
    ''' 0 reads CurrentStatsList (regular season) and 1 to 3 read Tourn1StatsList to
    ''' Tourn3StatsList. LoadPlayerLists forces it to 0 for its own sorts and restores it afterward.
    ''' </summary>
    Dim iTourn As Short
    ''' <summary>
    ''' 1 limits the full list to 50 rows; 0 shows one row per player on a team who passes the
    ''' conference, position and year tests.
    ''' </summary>
    Dim iNum As Short

    'Array of Players Sorted in Leader Order
    Dim sLeader(6000) As String

    'Turn off button selection handling
    Dim bActive As Boolean
    ''' <summary>
    ''' Set only at the end of Load, so Resize events raised while the form is still being built do
    ''' not call FormatDisplay early.
    ''' </summary>
    Dim bActiveForm As Boolean

    'Ulti Controls
    Dim OptPosition() As CheckBox
    ''' <summary>
    ''' Check box arrays for positions and years, built in Load from controls named chkPosition and
    ''' chkYear. They are indexed directly by a player's Position and Experience, and any experience
    ''' above 4 maps to box 4.
    ''' </summary>
    Dim OptYear() As CheckBox

    'Choices for Leaders
    Dim colConfChoices As ArrayList = New ArrayList
    ''' <summary>
    ''' Both lists are bound to combos as Value/Description pairs and are cleared and refilled only
    ''' after their combo has been unbound.
    ''' </summary>
    Dim colLeaderChoices As ArrayList = New ArrayList

    'Tables for the Grids
    Dim dPPG As DataTable = New DataTable
    ''' <summary>
    ''' Backing tables for the six top-five grids, each with Player, Stat and a hidden pid column;
    ''' dStatSource backs the full list and adds a rank column.
    ''' </summary>
    Dim dAPG As DataTable = New DataTable
    Dim dFGP As DataTable = New DataTable
    Dim dRPG As DataTable = New DataTable
    Dim dBPG As DataTable = New DataTable
    Dim dSPG As DataTable = New DataTable
    Dim dStatSource As DataTable = New DataTable

    ''' <summary>
    ''' The order of steps matters here. Binding the conference combo can raise its
    ''' SelectedIndexChanged handler and build the leader grids, so the option arrays must exist
    ''' first. LoadStatChoices then resets the filters and builds the full list, and the first
    ''' layout runs only after the form is docked into the MDI parent.
    ''' </summary>
    Private Sub frmAssnStats_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim i As Short
        Dim j As Short
        Dim tmps As String
        Dim sOrderA(33) As String
        Dim sOrderV(33) As Short

        ' sActiveForm is shared outside this form and is cleared here; bActiveForm stays False
        ' until Load ends.
        sActiveForm = ""
        bActiveForm = False

        'Logo and Text
        imgLogo.Location = imgHeader.PointToClient(Me.PointToScreen(imgLogo.Location))
        imgLogo.Parent = imgHeader
        labConf.Location = imgHeader.PointToClient(Me.PointToScreen(labConf.Location))
        labConf.Parent = imgHeader

        'Correct Leader Symbols
        'Points
        imgPPG.Location = imgBase.PointToClient(Me.PointToScreen(imgPPG.Location))
        imgPPG.Parent = imgBase
        imgPPGTeam.Location = imgBase.PointToClient(Me.PointToScreen(imgPPGTeam.Location))
        imgPPGTeam.Parent = imgBase
        'Assists
        imgAPG.Location = imgBase.PointToClient(Me.PointToScreen(imgAPG.Location))
        imgAPG.Parent = imgBase
        imgAPGTeam.Location = imgBase.PointToClient(Me.PointToScreen(imgAPGTeam.Location))
        imgAPGTeam.Parent = imgBase
        'Rebounds
        imgRPG.Location = imgBase.PointToClient(Me.PointToScreen(imgRPG.Location))
        imgRPG.Parent = imgBase
        imgRPGTeam.Location = imgBase.PointToClient(Me.PointToScreen(imgRPGTeam.Location))
        imgRPGTeam.Parent = imgBase
        'Steals
        imgSPG.Location = imgBase.PointToClient(Me.PointToScreen(imgSPG.Location))
        imgSPG.Parent = imgBase
        imgSPGTeam.Location = imgBase.PointToClient(Me.PointToScreen(imgSPGTeam.Location))
        imgSPGTeam.Parent = imgBase
        'Blocks
        imgBPG.Location = imgBase.PointToClient(Me.PointToScreen(imgBPG.Location))
        imgBPG.Parent = imgBase
        imgBPGTeam.Location = imgBase.PointToClient(Me.PointToScreen(imgBPGTeam.Location))
        imgBPGTeam.Parent = imgBase
        'FG%
        imgFGP.Location = imgBase.PointToClient(Me.PointToScreen(imgFGP.Location))
        imgFGP.Parent = imgBase
        imgFGPTeam.Location = imgBase.PointToClient(Me.PointToScreen(imgFGPTeam.Location))
        imgFGPTeam.Parent = imgBase

        'Populate the option controls
        OptPosition = ControlArrayUtils.getControlArrayPanel(Me, fraStats, "chkPosition", "")
        OptYear = ControlArrayUtils.getControlArrayPanel(Me, fraStats, "chkYear", "")

        'Add click event for check handling of single selection per category
        For i = 1 To 5
            AddHandler OptPosition(i).Click, AddressOf chkPosition_ItemCheck
        Next
        For i = 1 To 4
            AddHandler OptYear(i).Click, AddressOf chkYear_ItemCheck
        Next

        'Tourn Labels
        labTourn1.Text = League.GetMainTourn
        labTourn2.Text = League.GetSecondTourn
        labTourn3.Text = League.GetThirdTourn

        'Grids for Leaders
        'Points
        dPPG.Columns.Add("Player", GetType(String))
        dPPG.Columns.Add("Stat", GetType(String))
        dPPG.Columns.Add("pid", GetType(Short))
        PPGGridSource.DataSource = dPPG
        PPGGrid.DataSource = PPGGridSource
        PPGGrid.Columns(0).Width = 200
        PPGGrid.Columns(1).Width = 35
        PPGGrid.Columns(2).Width = PPGGrid.Columns(2).MinimumWidth
        PPGGrid.Columns(2).Visible = False
        PPGGrid.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        PPGGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        'Assists
        dAPG.Columns.Add("Player", GetType(String))
        dAPG.Columns.Add("Stat", GetType(String))
        dAPG.Columns.Add("pid", GetType(Short))
        APGGridSource.DataSource = dAPG
        APGGrid.DataSource = APGGridSource
        APGGrid.Columns(0).Width = 200
        APGGrid.Columns(1).Width = 35
        APGGrid.Columns(2).Width = APGGrid.Columns(2).MinimumWidth
        APGGrid.Columns(2).Visible = False
        APGGrid.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        APGGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        'FG%
        dFGP.Columns.Add("Player", GetType(String))
        dFGP.Columns.Add("Stat", GetType(String))
        dFGP.Columns.Add("pid", GetType(Short))
        FGPGridSource.DataSource = dFGP
        FGPGrid.DataSource = FGPGridSource
        FGPGrid.Columns(0).Width = 200
        FGPGrid.Columns(1).Width = 35
        FGPGrid.Columns(2).Width = FGPGrid.Columns(2).MinimumWidth
        FGPGrid.Columns(2).Visible = False
        FGPGrid.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        FGPGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        'Rebounds
        dRPG.Columns.Add("Player", GetType(String))
        dRPG.Columns.Add("Stat", GetType(String))
        dRPG.Columns.Add("pid", GetType(Short))
        RPGGridSource.DataSource = dRPG
        RPGGrid.DataSource = RPGGridSource
        RPGGrid.Columns(0).Width = 200
        RPGGrid.Columns(1).Width = 35
        RPGGrid.Columns(2).Width = RPGGrid.Columns(2).MinimumWidth
        RPGGrid.Columns(2).Visible = False
        RPGGrid.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        RPGGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        'Blocks
        dBPG.Columns.Add("Player", GetType(String))
        dBPG.Columns.Add("Stat", GetType(String))
        dBPG.Columns.Add("pid", GetType(Short))
        BPGGridSource.DataSource = dBPG
        BPGGrid.DataSource = BPGGridSource
        BPGGrid.Columns(0).Width = 200
        BPGGrid.Columns(1).Width = 35
        BPGGrid.Columns(2).Width = BPGGrid.Columns(2).MinimumWidth
        BPGGrid.Columns(2).Visible = False
        BPGGrid.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        BPGGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        'Steals
        dSPG.Columns.Add("Player", GetType(String))
        dSPG.Columns.Add("Stat", GetType(String))
        dSPG.Columns.Add("pid", GetType(Short))
        SPGGridSource.DataSource = dSPG
        SPGGrid.DataSource = SPGGridSource
        SPGGrid.Columns(0).Width = 200
        SPGGrid.Columns(1).Width = 35
        SPGGrid.Columns(2).Width = SPGGrid.Columns(2).MinimumWidth
        SPGGrid.Columns(2).Visible = False
        SPGGrid.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        SPGGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        'Grid for Stats
        dStatSource.Columns.Add("No", GetType(String))
        dStatSource.Columns.Add("Name", GetType(String))
        dStatSource.Columns.Add("Stat", GetType(String))
        dStatSource.Columns.Add("pid", GetType(Short))
        StatGridSource.DataSource = dStatSource
        StatGrid.DataSource = StatGridSource
        StatGrid.Columns(0).Width = 35
        StatGrid.Columns(1).Width = 175
        StatGrid.Columns(2).Width = 60
        StatGrid.Columns(3).Width = StatGrid.Columns(3).MinimumWidth
        StatGrid.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        StatGrid.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        'Populate the conference combo
        For i = 1 To ConferenceList.Count()
            sOrderA(i) = ConferenceList.Item(i).GetConfName
            sOrderV(i) = ConferenceList.Item(i).ConferenceID
        Next i
        ' A bubble sort by name moves each id with its name so the pairs stay together. For
        ' example, East then Central become Central then East, with their ids swapped alongside.
        For i = 1 To ConferenceList.Count()
            For j = 1 To ConferenceList.Count() - 1
                If sOrderA(j) > sOrderA(j + 1) Then
                    tmps = sOrderA(j)
                    sOrderA(j) = sOrderA(j + 1)
                    sOrderA(j + 1) = tmps
                    tmps = sOrderV(j)
                    sOrderV(j) = sOrderV(j + 1)
                    sOrderV(j + 1) = tmps
                End If
            Next j
        Next i
        colConfChoices.Clear()
        cmbConference.DataSource = Nothing
        cmbConference.Items.Clear()
        ' Value 0 stands for the whole association; the handlers and filters treat iConf = 0 as no
        ' conference filter.
        colConfChoices.Add(New ValueDescriptionPair(0, "Entire Assn."))
        For i = 1 To ConferenceList.Count()
            colConfChoices.Add(New ValueDescriptionPair(sOrderV(i), sOrderA(i)))
        Next i
        With cmbConference
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = colConfChoices
        End With
        cmbConference.SelectedIndex = 0

        ' Defaults are per-game view, regular season and top 50; LoadStatChoices sets the same
        ' values again after resetting the check boxes.
        iType = 0
        iTourn = 0
        iNum = 1

        'Fill
        LoadStatChoices()

        ' Docking fills the MDI parent's client area, so FormatDisplay lays out against that size.
        ' bActiveForm is set last so that later resizes trigger a new layout.
        MdiParent = frmBackground
        Me.Dock = DockStyle.Fill

        FormatDisplay()

        bActiveForm = True

    End Sub

    ''' <summary>
    ''' Ignored until Load has completed, because FormatDisplay moves controls that Load is still
    ''' positioning.
    ''' </summary>
    Private Sub frmAssnStats_Resize(sender As System.Object, e As System.EventArgs) Handles MyBase.Resize

        If bActiveForm Then FormatDisplay()

    End Sub

    ''' <summary>
    ''' Lays out for the current size. It centres imgBase vertically below the header and shifts all
    ''' six leader grids by the same amount, stretches the header and right-aligns the logo, then
    ''' centres fraStats.
    ''' </summary>
    Private Sub FormatDisplay()

        Dim iInc As Short
        Dim iHeight As Short
        Dim iTmp1 As Short
        Dim iTmp2 As Short

        ' Top = 0 marks the first layout after docking: the form moves down 107 pixels and loses
        ' the same height. Later calls see Top = 107 and skip this block.
        If Me.Top = 0 Then
            Me.Top = 107
            Me.Height = Me.Height - 107
        End If

        DisplayWidgets()

        'Set the Button Positions
        'If the form size is greater than 721 then use a fixed area, else size the middle
        If Me.Height > 721 Then
            iHeight = Me.Height - 130
        Else
            iHeight = Me.Height
        End If

        'Repostion the base image and text and focus
        iTmp1 = imgBase.Top
        imgBase.Top = Int((iHeight - imgHeader.Height - imgBase.Height) / 2) + imgHeader.Height
        iTmp2 = imgBase.Top
        iInc = iTmp2 - iTmp1
        PPGGrid.Top = PPGGrid.Top + iInc
        APGGrid.Top = APGGrid.Top + iInc
        RPGGrid.Top = RPGGrid.Top + iInc
        BPGGrid.Top = BPGGrid.Top + iInc
        SPGGrid.Top = SPGGrid.Top + iInc
        FGPGrid.Top = FGPGrid.Top + iInc

        'Scale the Header
        imgHeader.Width = Me.Width
        ' The logo sits 170 pixels in from the right edge and the label ends 10 pixels left of it,
        ' so a longer conference name grows leftward.
        imgLogo.Left = imgHeader.Width - 170
        labConf.Left = imgLogo.Left - labConf.Width - 10

        'Center the details box
        fraStats.Top = Int((Me.Height - fraStats.Height - imgHeader.Height) / 2) + imgHeader.Height
        fraStats.Left = Int((1014 - fraStats.Width) / 2)

    End Sub

    ''' <summary>
    ''' Stores the conference id, swaps in the matching logo and name, then rebuilds both the six
    ''' leader grids and the full list, since both filter by iConf.
    ''' </summary>
    Private Sub cmbConference_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbConference.SelectedIndexChanged

        ' Non-zero ids are used here as ConferenceList indexes and are compared with team
        ' ConferenceID values in the filters.
        iConf = cmbConference.SelectedValue
        If iConf = 0 Then
            'Check if file exists
            If fileExists(League.GetLogoPath & "assn/" & League.GetLeagueLogoPath) Then
                ReplaceImage(imgLogo, Image.FromFile(League.GetLogoPath & "assn/" & League.GetLeagueLogoPath))
            Else
                ReplaceImage(imgLogo, Nothing)
            End If
            labConf.Text = League.GetLeagueName
        Else
            'Check if file exists
            If fileExists(League.GetLogoPath & "assn/" & ConferenceList.Item(iConf).GetLogoPath) Then
                ReplaceImage(imgLogo, Image.FromFile(League.GetLogoPath & "assn/" & ConferenceList.Item(iConf).GetLogoPath))
            Else
                ReplaceImage(imgLogo, Nothing)
            End If
            labConf.Text = ConferenceList.Item(iConf).GetConfName
        End If
        ' The label is re-anchored because its width changes with the new name.
        labConf.Left = imgLogo.Left - labConf.Width - 10

        'Refresh list
        LoadPlayerLists()
        LoadStatList()

    End Sub

    ''' <summary>
    ''' Raised both by a user choice and when code sets SelectedIndex or rebinds the list; each
    ''' time, the stat is re-read and the full list is rebuilt.
    ''' </summary>
    Private Sub cmbStat_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbStat.SelectedIndexChanged

        'Refresh list
        SelectStatList()

    End Sub

    ''' <summary>
    ''' chk50 and chkAll act as a pair of exclusive options. bActive is cleared while the other box
    ''' is unchecked so that box's handler does not run, then the list is rebuilt. Any change to
    ''' this box, including unchecking it, selects the 50-row limit.
    ''' </summary>
    Private Sub chk50_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk50.CheckedChanged

        If bActive Then
            bActive = False
            chkAll.CheckState = CheckState.Unchecked
            bActive = True

            iNum = 1
            LoadStatList()
        End If

    End Sub

    ''' <summary>
    ''' Mirror of chk50: any change to this box shows every matching player (iNum = 0).
    ''' </summary>
    Private Sub chkAll_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkAll.CheckedChanged

        If bActive Then
            bActive = False
            chk50.CheckState = CheckState.Unchecked
            bActive = True

            iNum = 0
            LoadStatList()
        End If

    End Sub

    ''' <summary>
    ''' Switches to the per-game choices; SetCareerView sets both view boxes itself with bActive
    ''' cleared.
    ''' </summary>
    Private Sub chkPerGame_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkPerGame.CheckedChanged

        If bActive Then
            SetCareerView()
        End If

    End Sub

    ''' <summary>
    ''' Switches to the totals choices through SetBasicView, which also sets both view boxes with
    ''' bActive cleared.
    ''' </summary>
    Private Sub chkStatTotal_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkStatTotal.CheckedChanged

        If bActive Then
            SetBasicView()
        End If

    End Sub

    ''' <summary>
    ''' The regular-season box and the three tournament boxes behave like radio buttons. Each
    ''' handler forces its own box back to checked and clears the others with bActive off, then
    ''' reloads, so clicking a box that is already checked leaves it checked.
    ''' </summary>
    Private Sub chkRegSeason_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkRegSeason.CheckedChanged

        If bActive Then
            bActive = False
            chkRegSeason.CheckState = CheckState.Checked
            chkTourn1.CheckState = CheckState.Unchecked
            chkTourn2.CheckState = CheckState.Unchecked
            chkTourn3.CheckState = CheckState.Unchecked
            bActive = True

            iTourn = 0
            LoadStatList()
        End If

    End Sub

    ''' <summary>
    ''' iTourn = 1 makes both SortPlayerLeaders and LoadStatList read Tourn1StatsList.
    ''' </summary>
    Private Sub chkTourn1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkTourn1.CheckedChanged

        If bActive Then
            bActive = False
            chkRegSeason.CheckState = CheckState.Unchecked
            chkTourn1.CheckState = CheckState.Checked
            chkTourn2.CheckState = CheckState.Unchecked
            chkTourn3.CheckState = CheckState.Unchecked
            bActive = True

            iTourn = 1
            LoadStatList()
        End If

    End Sub

    ''' <summary>
    ''' iTourn = 2 selects Tourn2StatsList for ranking and display.
    ''' </summary>
    Private Sub chkTourn2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkTourn2.CheckedChanged

        If bActive Then
            bActive = False
            chkRegSeason.CheckState = CheckState.Unchecked
            chkTourn1.CheckState = CheckState.Unchecked
            chkTourn2.CheckState = CheckState.Checked
            chkTourn3.CheckState = CheckState.Unchecked
            bActive = True

            iTourn = 2
            LoadStatList()
        End If

    End Sub

    ''' <summary>
    ''' iTourn = 3 selects Tourn3StatsList for ranking and display.
    ''' </summary>
    Private Sub chkTourn3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkTourn3.CheckedChanged

        If bActive Then
            bActive = False
            chkRegSeason.CheckState = CheckState.Unchecked
            chkTourn1.CheckState = CheckState.Unchecked
            chkTourn2.CheckState = CheckState.Unchecked
            chkTourn3.CheckState = CheckState.Checked
            bActive = True

            iTourn = 3
            LoadStatList()
        End If

    End Sub

    ''' <summary>
    ''' Hooked in Load to each position box's Click. SelectStatList re-reads cmbStat before
    ''' reloading, so iStat matches the visible choice.
    ''' </summary>
    Private Sub chkPosition_ItemCheck(sender As System.Object, e As System.EventArgs)

        If bActive Then
            SelectStatList()
        End If

    End Sub

    ''' <summary>
    ''' Hooked in Load to each year box's Click, with the same refresh as the position boxes.
    ''' </summary>
    Private Sub chkYear_ItemCheck(sender As System.Object, e As System.EventArgs)

        If bActive Then
            SelectStatList()
        End If

    End Sub

    'Read the selected stat and load the stat list
    Private Sub SelectStatList()

        ' SelectedValue is the Value of the chosen pair, 0 to 11, and matches the branches in
        ' LoadStatList.
        iStat = cmbStat.SelectedValue
        LoadStatList()

    End Sub

    'Load the stat choices
    Private Sub LoadStatChoices()

        ' Rebuilds the stat combo for the current iType, then puts every view box back to its
        ' default (per game, regular season, top 50). The combo is unbound before Items.Clear
        ' because WinForms does not allow changing Items while DataSource is set.
        colLeaderChoices.Clear()
        cmbStat.DataSource = Nothing
        cmbStat.Items.Clear()
        If iType = 1 Then
            colLeaderChoices.Add(New ValueDescriptionPair(0, "Games"))
            colLeaderChoices.Add(New ValueDescriptionPair(1, "Points"))
            colLeaderChoices.Add(New ValueDescriptionPair(2, "Assists"))
            colLeaderChoices.Add(New ValueDescriptionPair(3, "Rebounds"))
            colLeaderChoices.Add(New ValueDescriptionPair(4, "Blocks"))
            colLeaderChoices.Add(New ValueDescriptionPair(5, "Steals"))
            colLeaderChoices.Add(New ValueDescriptionPair(6, "FG Made"))
            colLeaderChoices.Add(New ValueDescriptionPair(7, "3P Made"))
            colLeaderChoices.Add(New ValueDescriptionPair(8, "FT Made"))
            colLeaderChoices.Add(New ValueDescriptionPair(9, "Turnovers"))
            colLeaderChoices.Add(New ValueDescriptionPair(10, "Double Doubles"))
            colLeaderChoices.Add(New ValueDescriptionPair(11, "Triple Doubles"))
        Else
            colLeaderChoices.Add(New ValueDescriptionPair(0, "Minutes Per Game"))
            colLeaderChoices.Add(New ValueDescriptionPair(1, "Points Per Game"))
            colLeaderChoices.Add(New ValueDescriptionPair(2, "Assists Per Game"))
            colLeaderChoices.Add(New ValueDescriptionPair(3, "Rebounds Per Game"))
            colLeaderChoices.Add(New ValueDescriptionPair(4, "Blocks Per Game"))
            colLeaderChoices.Add(New ValueDescriptionPair(5, "Steals Per Game"))
            colLeaderChoices.Add(New ValueDescriptionPair(6, "FG%"))
            colLeaderChoices.Add(New ValueDescriptionPair(7, "3P%"))
            colLeaderChoices.Add(New ValueDescriptionPair(8, "FT%"))
            colLeaderChoices.Add(New ValueDescriptionPair(9, "Turnovers Per Game"))
            colLeaderChoices.Add(New ValueDescriptionPair(10, "Double Doubles"))
            colLeaderChoices.Add(New ValueDescriptionPair(11, "Triple Doubles"))
        End If

        With cmbStat
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = colLeaderChoices
        End With

        ' With bActive off these assignments start no reloads; iType, iTourn and iNum are then set
        ' to agree with the boxes.
        bActive = False
        chkStatTotal.CheckState = CheckState.Unchecked
        chkPerGame.CheckState = CheckState.Checked
        chkRegSeason.CheckState = CheckState.Checked
        chkTourn1.CheckState = CheckState.Unchecked
        chkTourn2.CheckState = CheckState.Unchecked
        chkTourn3.CheckState = CheckState.Unchecked
        chkAll.CheckState = CheckState.Unchecked
        chk50.CheckState = CheckState.Checked
        chkAll.Enabled = True
        chk50.Enabled = True
        bActive = True

        iType = 0
        iTourn = 0
        iNum = 1

        ' Index 1 is the second entry (points). Changing SelectedIndex raises
        ' cmbStat_SelectedIndexChanged, which sets iStat and reloads; the explicit LoadStatList
        ' below then reloads again.
        If cmbStat.Items.Count > 0 Then
            cmbStat.SelectedIndex = 1
        End If

        LoadStatList()

    End Sub


    ''' <summary>
    ''' Rebuilds the six top-five grids. For each category it runs one SortPlayerLeaders call, adds
    ''' up to five ranked rows, loads the leader's photo and team logo, appends a "View Complete
    ''' Leaders" row with pid 0 and advances the popup bar once.
    ''' </summary>
    Private Sub LoadPlayerLists()

        'Do the loop for selection of search category
        With frmPopup
            ' The popup is shown and painted before the slow sorts. iProgress = 6 is the number of
            ' steps and matches the six MoveBar calls below.
            .Show()
            .imgProgressBar.Width = 0
            .imgProgressBar.Visible = True
            iProgress = 6
            iIncrements = 0
            .labMessage.Text = "Finding Association Leaders"
            Application.DoEvents()     'Force form update
        End With

        'Clear the Lists
        dPPG.Clear()
        dAPG.Clear()
        dFGP.Clear()
        dRPG.Clear()
        dBPG.Clear()
        dSPG.Clear()

        ' The top five grids are built from the same SortPlayerLeaders ranking. It uses the
        ' regular season (iTourn is held at 0 here) and the position and year boxes, and the
        ' values shown come from CurrentStatsList.
        Dim iSaveTourn As Short = iTourn
        iTourn = 0
        SortPlayerLeaders("PPG")

        Dim s1 As String
        Dim s2 As String
        Dim i As Short

        'Points
        For i = 1 To 5
            ' Empty rank slots are skipped, so a category with fewer than five qualifying players
            ' shows fewer rows, and its footer row then falls before index 5.
            If sLeader(i) <> 0 Then
                ' Row text has the form "1. First Last, ABC", and the hidden pid is the ranked
                ' player id.
                s1 = i & ". " & PlayerList.Item(sLeader(i)).GetFirstName & " " & PlayerList.Item(sLeader(i)).GetLastName & ", " & TeamList.Item(PlayerList.Item(sLeader(i)).TeamID).GetTeamAbbrev
                ' Values come from CurrentStatsList, matching the regular-season ranking that was
                ' just built.
                s2 = Format(CurrentStatsList.Item(sLeader(i)).PPG, "0.0")
                dPPG.Rows.Add(s1, s2, sLeader(i))
            End If
        Next i
        ' The photo and logo change only when a leader exists; otherwise the images from the
        ' previous load stay.
        If sLeader(1) <> 0 Then
            If fileExists(League.GetPhotoPath & PlayerList.Item(sLeader(1)).GetPhoto) Then
                ReplaceImage(imgPPG, Image.FromFile(League.GetPhotoPath & PlayerList.Item(sLeader(1)).GetPhoto))
            Else
                ReplaceImage(imgPPG, Nothing)
            End If
            If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(sLeader(1)).TeamID).GetLogoPath) Then
                ReplaceImage(imgPPGTeam, Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(sLeader(1)).TeamID).GetLogoPath))
            Else
                ReplaceImage(imgPPGTeam, Nothing)
            End If
        End If
        ' Footer row. Its pid 0 keeps a double-click from opening a card, and the grid handlers
        ' treat row 5 as this row.
        dPPG.Rows.Add("View Complete Leaders", "", 0)
        ' One progress step per category; there are six in total.
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()


        SortPlayerLeaders("APG")

        'Assists
        For i = 1 To 5
            If sLeader(i) <> 0 Then
                s1 = i & ". " & PlayerList.Item(sLeader(i)).GetFirstName & " " & PlayerList.Item(sLeader(i)).GetLastName & ", " & TeamList.Item(PlayerList.Item(sLeader(i)).TeamID).GetTeamAbbrev
                s2 = Format(CurrentStatsList.Item(sLeader(i)).APG, "0.0")
                dAPG.Rows.Add(s1, s2, sLeader(i))
            End If
        Next i
        If sLeader(1) <> 0 Then
            If fileExists(League.GetPhotoPath & PlayerList.Item(sLeader(1)).GetPhoto) Then
                ReplaceImage(imgAPG, Image.FromFile(League.GetPhotoPath & PlayerList.Item(sLeader(1)).GetPhoto))
            Else
                ReplaceImage(imgAPG, Nothing)
            End If
            If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(sLeader(1)).TeamID).GetLogoPath) Then
                ReplaceImage(imgAPGTeam, Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(sLeader(1)).TeamID).GetLogoPath))
            Else
                ReplaceImage(imgAPGTeam, Nothing)
            End If
        End If
        dAPG.Rows.Add("View Complete Leaders", "", 0)
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        ' The FG% ranking leaves out players at or below the made-shot minimum in
        ' SortPlayerLeaders, and its values show three decimals.
        SortPlayerLeaders("FG%")

        'Field goals
        For i = 1 To 5
            If sLeader(i) <> 0 Then
                s1 = i & ". " & PlayerList.Item(sLeader(i)).GetFirstName & " " & PlayerList.Item(sLeader(i)).GetLastName & ", " & TeamList.Item(PlayerList.Item(sLeader(i)).TeamID).GetTeamAbbrev
                s2 = Format(CurrentStatsList.Item(sLeader(i)).FGPct, "0.000")
                dFGP.Rows.Add(s1, s2, sLeader(i))
            End If
        Next i
        If sLeader(1) <> 0 Then
            If fileExists(League.GetPhotoPath & PlayerList.Item(sLeader(1)).GetPhoto) Then
                ReplaceImage(imgFGP, Image.FromFile(League.GetPhotoPath & PlayerList.Item(sLeader(1)).GetPhoto))
            Else
                ReplaceImage(imgFGP, Nothing)
            End If
            If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(sLeader(1)).TeamID).GetLogoPath) Then
                ReplaceImage(imgFGPTeam, Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(sLeader(1)).TeamID).GetLogoPath))
            Else
                ReplaceImage(imgFGPTeam, Nothing)
            End If
        End If
        dFGP.Rows.Add("View Complete Leaders", "", 0)
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        SortPlayerLeaders("RPG")

        'Rebounds
        For i = 1 To 5
            If sLeader(i) <> 0 Then
                s1 = i & ". " & PlayerList.Item(sLeader(i)).GetFirstName & " " & PlayerList.Item(sLeader(i)).GetLastName & ", " & TeamList.Item(PlayerList.Item(sLeader(i)).TeamID).GetTeamAbbrev
                s2 = Format(CurrentStatsList.Item(sLeader(i)).RPG, "0.0")
                dRPG.Rows.Add(s1, s2, sLeader(i))
            End If
        Next i
        If sLeader(1) <> 0 Then
            If fileExists(League.GetPhotoPath & PlayerList.Item(sLeader(1)).GetPhoto) Then
                ReplaceImage(imgRPG, Image.FromFile(League.GetPhotoPath & PlayerList.Item(sLeader(1)).GetPhoto))
            Else
                ReplaceImage(imgRPG, Nothing)
            End If
            If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(sLeader(1)).TeamID).GetLogoPath) Then
                ReplaceImage(imgRPGTeam, Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(sLeader(1)).TeamID).GetLogoPath))
            Else
                ReplaceImage(imgRPGTeam, Nothing)
            End If
        End If
        dRPG.Rows.Add("View Complete Leaders", "", 0)
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        SortPlayerLeaders("BPG")

        'Blocks
        For i = 1 To 5
            If sLeader(i) <> 0 Then
                s1 = i & ". " & PlayerList.Item(sLeader(i)).GetFirstName & " " & PlayerList.Item(sLeader(i)).GetLastName & ", " & TeamList.Item(PlayerList.Item(sLeader(i)).TeamID).GetTeamAbbrev
                s2 = Format(CurrentStatsList.Item(sLeader(i)).BPG, "0.0")
                dBPG.Rows.Add(s1, s2, sLeader(i))
            End If
        Next i
        If sLeader(1) <> 0 Then
            If fileExists(League.GetPhotoPath & PlayerList.Item(sLeader(1)).GetPhoto) Then
                ReplaceImage(imgBPG, Image.FromFile(League.GetPhotoPath & PlayerList.Item(sLeader(1)).GetPhoto))
            Else
                ReplaceImage(imgBPG, Nothing)
            End If
            If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(sLeader(1)).TeamID).GetLogoPath) Then
                ReplaceImage(imgBPGTeam, Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(sLeader(1)).TeamID).GetLogoPath))
            Else
                ReplaceImage(imgBPGTeam, Nothing)
            End If
        End If
        dBPG.Rows.Add("View Complete Leaders", "", 0)
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        SortPlayerLeaders("SPG")

        'Steals
        For i = 1 To 5
            If sLeader(i) <> 0 Then
                s1 = i & ". " & PlayerList.Item(sLeader(i)).GetFirstName & " " & PlayerList.Item(sLeader(i)).GetLastName & ", " & TeamList.Item(PlayerList.Item(sLeader(i)).TeamID).GetTeamAbbrev
                s2 = Format(CurrentStatsList.Item(sLeader(i)).SPG, "0.0")
                dSPG.Rows.Add(s1, s2, sLeader(i))
            End If
        Next i
        If sLeader(1) <> 0 Then
            If fileExists(League.GetPhotoPath & PlayerList.Item(sLeader(1)).GetPhoto) Then
                ReplaceImage(imgSPG, Image.FromFile(League.GetPhotoPath & PlayerList.Item(sLeader(1)).GetPhoto))
            Else
                ReplaceImage(imgSPG, Nothing)
            End If
            If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(sLeader(1)).TeamID).GetLogoPath) Then
                ReplaceImage(imgSPGTeam, Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(sLeader(1)).TeamID).GetLogoPath))
            Else
                ReplaceImage(imgSPGTeam, Nothing)
            End If
        End If
        dSPG.Rows.Add("View Complete Leaders", "", 0)
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        ' The user's tournament choice is restored before the popup closes, so the next
        ' LoadStatList uses it.
        iTourn = iSaveTourn
        frmPopup.Close()

    End Sub

    'Load the stat list
    Private Sub LoadStatList()

        ' Fills the full list. It works out how many rows to show, ranks players for the chosen
        ' stat, picks the stats table for iTourn, then writes one row per ranked player with the
        ' value that matches iType and iStat.
        Dim i As Short
        Dim iNumShow As Integer
        Dim sNum As String
        Dim sName As String
        Dim bShowAverages As Boolean

        'Setup the Grid
        dStatSource.Clear()

        'Determine how many to show
        If iNum = 1 Then
            ' When all players are chosen, the count is the number of players on a team who pass
            ' the conference, position and year tests, with experience above 4 counted under year
            ' box 4.
            iNumShow = 50
        Else
            iNumShow = 0
            For i = 1 To PlayerList.Count()
                With PlayerList.Item(i)
                    If .TeamID > 0 Then
                        If iConf = 0 Or iConf = TeamList.Item(PlayerList.Item(i).TeamID).ConferenceID Then
                            If OptPosition(.Position).CheckState = CheckState.Checked Then
                                'Check Year
                                If PlayerList.Item(i).Experience <= 4 Then
                                    If OptYear(PlayerList.Item(i).Experience).CheckState = CheckState.Checked Then
                                        iNumShow = iNumShow + 1
                                    End If
                                Else
                                    If OptYear(4).CheckState = CheckState.Checked Then
                                        iNumShow = iNumShow + 1
                                    End If
                                End If
                            End If
                        End If
                    End If
                End With
            Next i
        End If

        'Do the loop for selection of search category
        If iType = 0 Then
            If iStat = 0 Then
                SortPlayerLeaders("MPG")
            ElseIf iStat = 1 Then
                SortPlayerLeaders("PPG")
            ElseIf iStat = 2 Then
                SortPlayerLeaders("APG")
            ElseIf iStat = 3 Then
                SortPlayerLeaders("RPG")
            ElseIf iStat = 4 Then
                SortPlayerLeaders("BPG")
            ElseIf iStat = 5 Then
                SortPlayerLeaders("SPG")
            ElseIf iStat = 6 Then
                SortPlayerLeaders("FG%")
            ElseIf iStat = 7 Then
                SortPlayerLeaders("3P%")
            ElseIf iStat = 8 Then
                SortPlayerLeaders("FT%")
            ElseIf iStat = 9 Then
                SortPlayerLeaders("TOPG")
            ElseIf iStat = 10 Then
                SortPlayerLeaders("DD")
            ElseIf iStat = 11 Then
                SortPlayerLeaders("TD")
            End If
        Else
            If iStat = 0 Then
                SortPlayerLeaders("Games")
            ElseIf iStat = 1 Then
                SortPlayerLeaders("Points")
            ElseIf iStat = 2 Then
                SortPlayerLeaders("Assists")
            ElseIf iStat = 3 Then
                SortPlayerLeaders("Rebounds")
            ElseIf iStat = 4 Then
                SortPlayerLeaders("Blocks")
            ElseIf iStat = 5 Then
                SortPlayerLeaders("Steals")
            ElseIf iStat = 6 Then
                SortPlayerLeaders("FGM")
            ElseIf iStat = 7 Then
                SortPlayerLeaders("3PM")
            ElseIf iStat = 8 Then
                SortPlayerLeaders("FTM")
            ElseIf iStat = 9 Then
                SortPlayerLeaders("Turnovers")
            ElseIf iStat = 10 Then
                SortPlayerLeaders("DD")
            ElseIf iStat = 11 Then
                SortPlayerLeaders("TD")
            End If
        End If

        'Setup the dummy
        DummyStatsList = Nothing
        ' SortPlayerLeaders leaves DummyStatsList as Nothing when it returns, so the table must be
        ' chosen after the sort; it is the same table the ranking used.
        If iTourn = 0 Then
            DummyStatsList = CurrentStatsList
        ElseIf iTourn = 1 Then
            DummyStatsList = Tourn1StatsList
        ElseIf iTourn = 2 Then
            DummyStatsList = Tourn2StatsList
        ElseIf iTourn = 3 Then
            DummyStatsList = Tourn3StatsList
        End If

        Dim s1 As String

        ' Rows are written in rank order starting at sLeader(1), and a zero slot adds no row.
        If iNumShow > 0 Then

            'Setup Populate List based on number to show
            For i = 1 To iNumShow
                If sLeader(i) <> 0 Then
                    s1 = ""
                    sNum = i & "."
                    ' Name column format is "First Last (ABC)".
                    sName = PlayerList.Item(sLeader(i)).GetFirstName & " " & PlayerList.Item(sLeader(i)).GetLastName & " (" & TeamList.Item(PlayerList.Item(sLeader(i)).TeamID).GetTeamAbbrev & ")"
                    ' Every value is read from the table chosen above, so each rank and its
                    ' displayed value come from the same stats.
                    With DummyStatsList.Item(sLeader(i))
                        If iType = 0 Then
                            If iStat = 0 Then
                                s1 = Format(.MPG, "0.0")
                            End If
                            If iStat = 1 Then
                                s1 = Format(.PPG, "0.0")
                            End If
                            If iStat = 2 Then
                                s1 = Format(.APG, "0.0")
                            End If
                            If iStat = 3 Then
                                s1 = Format(.RPG, "0.0")
                            End If
                            If iStat = 4 Then
                                s1 = Format(.BPG, "0.0")
                            End If
                            If iStat = 5 Then
                                s1 = Format(.SPG, "0.0")
                            End If
                            If iStat = 6 Then
                                ' Percentages show three decimals and averages show one; counts
                                ' are written as they are.
                                s1 = Format(.FGPct, "0.000")
                            End If
                            If iStat = 7 Then
                                s1 = Format(.FG3PPct, "0.000")
                            End If
                            If iStat = 8 Then
                                s1 = Format(.FTPct, "0.000")
                            End If
                            If iStat = 9 Then
                                s1 = Format(.TOPG, "0.0")
                            End If
                            If iStat = 10 Then
                                s1 = .DoubleDoubles
                            End If
                            If iStat = 11 Then
                                s1 = .TripleDoubles
                            End If

                            dStatSource.Rows.Add(sNum, sName, s1, PlayerList.Item(sLeader(i)).PlayerID)
                        Else
                            If iStat = 0 Then
                                s1 = .G
                            End If
                            If iStat = 1 Then
                                s1 = .Points
                            End If
                            If iStat = 2 Then
                                s1 = .Assists
                            End If
                            If iStat = 3 Then
                                ' Total rebounds are offensive plus defensive, the same sum the
                                ' sort uses.
                                s1 = .ORebs + .DRebs
                            End If
                            If iStat = 4 Then
                                s1 = .Blocks
                            End If
                            If iStat = 5 Then
                                s1 = .Steals
                            End If
                            If iStat = 6 Then
                                s1 = .FGM
                            End If
                            If iStat = 7 Then
                                s1 = .FG3PM
                            End If
                            If iStat = 8 Then
                                s1 = .FTM
                            End If
                            If iStat = 9 Then
                                s1 = .Turnovers
                            End If
                            If iStat = 10 Then
                                s1 = .DoubleDoubles
                            End If
                            If iStat = 11 Then
                                s1 = .TripleDoubles
                            End If

                            'Blank row and stop the list when the stat is zero or less
                            If s1 <= 0 Then
                                dStatSource.Rows.Add(" ", " ", " ", PlayerList.Item(sLeader(i)).PlayerID)
                                If i = 1 Then bShowAverages = True
                                i = iNumShow
                            Else
                                dStatSource.Rows.Add(sNum, sName, s1, PlayerList.Item(sLeader(i)).PlayerID)
                            End If
                        End If


                    End With
                Else
                    If i = 1 Then
                        bShowAverages = True
                    End If
                End If
            Next i
        End If

        ' Cleared again so the shared variable holds no stats table between loads.
        DummyStatsList = Nothing

    End Sub

    'Set the Grid to longer view.
    Private Sub SetCareerView()

        ' Shows the per-game choices. Both view boxes are set with bActive off so their handlers
        ' do not call back in, iType becomes 0, and the combo is rebuilt and set to its first
        ' entry before reloading.
        bActive = False
        chkStatTotal.CheckState = CheckState.Unchecked
        chkPerGame.CheckState = CheckState.Checked
        bActive = True
        iType = 0
        'Reload

        colLeaderChoices.Clear()
        ' The combo is unbound before its Items are cleared, for the same reason as in
        ' LoadStatChoices.
        cmbStat.DataSource = Nothing
        cmbStat.Items.Clear()
        colLeaderChoices.Add(New ValueDescriptionPair(0, "Minutes Per Game"))
        colLeaderChoices.Add(New ValueDescriptionPair(1, "Points Per Game"))
        colLeaderChoices.Add(New ValueDescriptionPair(2, "Assists Per Game"))
        colLeaderChoices.Add(New ValueDescriptionPair(3, "Rebounds Per Game"))
        colLeaderChoices.Add(New ValueDescriptionPair(4, "Blocks Per Game"))
        colLeaderChoices.Add(New ValueDescriptionPair(5, "Steals Per Game"))
        colLeaderChoices.Add(New ValueDescriptionPair(6, "FG%"))
        colLeaderChoices.Add(New ValueDescriptionPair(7, "3P%"))
        colLeaderChoices.Add(New ValueDescriptionPair(8, "FT%"))
        colLeaderChoices.Add(New ValueDescriptionPair(9, "Turnovers Per Game"))
        colLeaderChoices.Add(New ValueDescriptionPair(10, "Double Doubles"))
        colLeaderChoices.Add(New ValueDescriptionPair(11, "Triple Doubles"))

        With cmbStat
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = colLeaderChoices
        End With

        cmbStat.SelectedIndex = 0
        LoadStatList()

    End Sub

    'Set the Grid to basic view.
    Private Sub SetBasicView()

        ' Totals counterpart of SetCareerView: iType becomes 1 and the choices become counts such
        ' as games, points and made shots.
        bActive = False
        chkStatTotal.CheckState = CheckState.Checked
        chkPerGame.CheckState = CheckState.Unchecked
        bActive = True
        iType = 1
        'Reload

        colLeaderChoices.Clear()
        cmbStat.DataSource = Nothing
        cmbStat.Items.Clear()

        colLeaderChoices.Add(New ValueDescriptionPair(0, "Games"))
        colLeaderChoices.Add(New ValueDescriptionPair(1, "Points"))
        colLeaderChoices.Add(New ValueDescriptionPair(2, "Assists"))
        colLeaderChoices.Add(New ValueDescriptionPair(3, "Rebounds"))
        colLeaderChoices.Add(New ValueDescriptionPair(4, "Blocks"))
        colLeaderChoices.Add(New ValueDescriptionPair(5, "Steals"))
        colLeaderChoices.Add(New ValueDescriptionPair(6, "FG Made"))
        colLeaderChoices.Add(New ValueDescriptionPair(7, "3P Made"))
        colLeaderChoices.Add(New ValueDescriptionPair(8, "FT Made"))
        colLeaderChoices.Add(New ValueDescriptionPair(9, "Turnovers"))
        colLeaderChoices.Add(New ValueDescriptionPair(10, "Double Doubles"))
        colLeaderChoices.Add(New ValueDescriptionPair(11, "Triple Doubles"))

        With cmbStat
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = colLeaderChoices
        End With

        cmbStat.SelectedIndex = 0
        LoadStatList()

    End Sub

    ''' <summary>
    ''' Ranks every qualifying player for sType and stores their ids in sLeader, with sLeader(1) the
    ''' highest. A player qualifies when on a team, in the selected conference (or any when iConf is
    ''' 0), with position and year boxes not unchecked, and with at least one game in the table for
    ''' iTourn. Each qualifying player is added to a clsSortedList as id plus formatted key, and the
    ''' list is read back from its end.
    ''' </summary>
    Public Sub SortPlayerLeaders(ByRef sType As String)

        Dim p As Short
        Dim i As Integer
        Dim x As Integer
        Dim SortList As New clsSortedList

        'Setup the array
        Array.Clear(sLeader, 0, sLeader.Length)

        'Clear List
        SortList.Clear()
        i = 1

        For p = 1 To PlayerList.Count()

            'Ignore inactive players
            'Skip if not on team
            If PlayerList.Item(p).TeamID <> 0 Then
                'Skip if player's conference is not selected
                If iConf <> 0 And iConf <> TeamList.Item(PlayerList.Item(p).TeamID).ConferenceID Then
                    'Do nothing
                Else
                    'Skip if position is not selected
                    If OptPosition(PlayerList.Item(p).Position).CheckState <> CheckState.Unchecked Then       'Checkstate 2 is hover over
                        'Check Year
                        If PlayerList.Item(p).Experience <= 4 Then
                            If OptYear(PlayerList.Item(p).Experience).CheckState <> CheckState.Unchecked Then
                                'Do nothing
                            Else
                                Continue For
                            End If
                        Else
                            If OptYear(4).CheckState <> CheckState.Unchecked Then
                                'Do nothing
                            Else
                                Continue For
                            End If
                        End If

                        'Setup the dummy
                        If iTourn = 0 Then
                            If CurrentStatsList.Item(p).G <> 0 Then
                                'Do nothing
                            Else
                                Continue For
                            End If
                        ElseIf iTourn = 1 Then
                            If Tourn1StatsList.Item(p).G <> 0 Then
                                'Do nothing
                            Else
                                Continue For
                            End If
                        ElseIf iTourn = 2 Then
                            If Tourn2StatsList.Item(p).G <> 0 Then
                                'Do nothing
                            Else
                                Continue For
                            End If
                        ElseIf iTourn = 3 Then
                            If Tourn3StatsList.Item(p).G <> 0 Then
                                'Do nothing
                            Else
                                Continue For
                            End If
                        End If

                        ' The shared DummyStatsList points at the table for iTourn, so the key
                        ' below reads the same stats as the games test above.
                        DummyStatsList = Nothing
                        If iTourn = 0 Then
                            DummyStatsList = CurrentStatsList
                        ElseIf iTourn = 1 Then
                            DummyStatsList = Tourn1StatsList
                        ElseIf iTourn = 2 Then
                            DummyStatsList = Tourn2StatsList
                        ElseIf iTourn = 3 Then
                            DummyStatsList = Tourn3StatsList
                        End If

                        With DummyStatsList.Item(p)
                            'Select the Search Depending on Stat
                            If sType = "Games" Then
                                ' Keys are fixed-width, zero-padded text: for example, 7 points
                                ' becomes "0007" and 12.46 PPG becomes "12.5". Digit strings of
                                ' equal width order the same way as the numbers they show.
                                SortList.Add(.PlayerID, Format(.G, "00"))
                            ElseIf sType = "Points" Then
                                SortList.Add(.PlayerID, Format(.Points, "0000"))
                            ElseIf sType = "Assists" Then
                                SortList.Add(.PlayerID, Format(.Assists, "0000"))
                            ElseIf sType = "Rebounds" Then
                                SortList.Add(.PlayerID, Format(.ORebs + .DRebs, "0000"))
                            ElseIf sType = "Blocks" Then
                                SortList.Add(.PlayerID, Format(.Blocks, "000"))
                            ElseIf sType = "Steals" Then
                                SortList.Add(.PlayerID, Format(.Steals, "000"))
                            ElseIf sType = "FGM" Then
                                SortList.Add(.PlayerID, Format(.FGM, "000"))
                            ElseIf sType = "3PM" Then
                                SortList.Add(.PlayerID, Format(.FG3PM, "000"))
                            ElseIf sType = "FTM" Then
                                SortList.Add(.PlayerID, Format(.FTM, "000"))
                            ElseIf sType = "Turnovers" Then
                                ' The turnover rankings, totals and per game alike, include only
                                ' players averaging more than 10 minutes.
                                If .MPG > 10 Then SortList.Add(.PlayerID, Format(.Turnovers, "000"))
                            ElseIf sType = "DD" Then
                                ' Double-double and triple-double lists include only players with
                                ' at least one.
                                If .DoubleDoubles > 0 Then SortList.Add(.PlayerID, Format(.DoubleDoubles, "00"))
                            ElseIf sType = "TD" Then
                                If .TripleDoubles > 0 Then SortList.Add(.PlayerID, Format(.TripleDoubles, "00"))
                            ElseIf sType = "MPG" Then
                                SortList.Add(.PlayerID, Format(.MPG, "00.0"))
                            ElseIf sType = "PPG" Then
                                SortList.Add(.PlayerID, Format(.PPG, "00.0"))
                            ElseIf sType = "APG" Then
                                SortList.Add(.PlayerID, Format(.APG, "00.0"))
                            ElseIf sType = "RPG" Then
                                SortList.Add(.PlayerID, Format(.RPG, "00.0"))
                            ElseIf sType = "BPG" Then
                                SortList.Add(.PlayerID, Format(.BPG, "00.0"))
                            ElseIf sType = "SPG" Then
                                SortList.Add(.PlayerID, Format(.SPG, "00.0"))
                            ElseIf sType = "FG%" Then
                                ' Shooting percentages need a made-shot minimum tied to team games
                                ' (wins plus losses): more than 4 per game for FG%, more than 1
                                ' for 3P% and more than 2 for FT%. Example: a team at 20-10 has
                                ' played 30 games, so FG% needs over 120 makes, 3P% over 30 and
                                ' FT% over 60.
                                If .FGM <= 4 * (TeamList.Item(CStr(PlayerList.Item(p).TeamID)).Wins + TeamList.Item(CStr(PlayerList.Item(p).TeamID)).Losses) Then
                                    'Do nothing
                                Else
                                    SortList.Add(.PlayerID, Format(.FGPct, "0.000"))
                                End If
                            ElseIf sType = "3P%" Then
                                If .FG3PM <= TeamList.Item(CStr(PlayerList.Item(p).TeamID)).Wins + TeamList.Item(CStr(PlayerList.Item(p).TeamID)).Losses Then
                                    'Skip
                                Else
                                    SortList.Add(.PlayerID, Format(.FG3PPct, "0.000"))
                                End If
                            ElseIf sType = "FT%" Then
                                If .FTM <= 2 * (TeamList.Item(CStr(PlayerList.Item(p).TeamID)).Wins + TeamList.Item(CStr(PlayerList.Item(p).TeamID)).Losses) Then
                                    'Skip
                                Else
                                    SortList.Add(.PlayerID, Format(.FTPct, "0.000"))
                                End If
                            ElseIf sType = "TOPG" Then
                                If .MPG > 10 Then
                                    SortList.Add(.PlayerID, Format(.TOPG, "00.0"))
                                Else
                                    'Skip
                                End If
                            End If

                        End With

                        i = i + 1

                    End If

                End If
            End If

        Next p

        DummyStatsList = Nothing

        ' Lets the form repaint and handle input before the sort runs.
        Application.DoEvents()     'Force form update
        SortList.Sort()

        'Put the list into a sorted array where 1 = highest
        p = SortList.Count()
        For x = 1 To 6000
            sLeader(x) = SortList.Item(p)
            p = p - 1
        Next

    End Sub

    'Player Linkup
    Private Sub StatGrid_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StatGrid.CellDoubleClick

        ' Header clicks have RowIndex -1 and are ignored; a row with a positive id in column 3
        ' opens that player's card.
        If e.RowIndex > -1 Then
            If StatGrid.Item(3, e.RowIndex).Value > 0 Then
                ' The id is passed through the card form's txtPID box, and the form is hidden
                ' before FormatCard and ShowCard run.
                frmPlayerCard.txtPID.Text = StatGrid.Item(3, e.RowIndex).Value
                frmPlayerCard.Visible = False
                frmPlayerCard.FormatCard()
                frmPlayerCard.ShowCard(0, False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Rows 0 to 4 are ranked players and open their card. Row 5 is the footer when five leaders
    ''' are listed: it selects the points entry in cmbStat, which reloads the full list, then shows
    ''' fraStats.
    ''' </summary>
    Private Sub PPGGrid_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles PPGGrid.CellDoubleClick

        If e.RowIndex > -1 And e.RowIndex < 5 Then
            If PPGGrid.Item(2, e.RowIndex).Value > 0 Then
                frmPlayerCard.txtPID.Text = PPGGrid.Item(2, e.RowIndex).Value
                frmPlayerCard.Visible = False
                frmPlayerCard.FormatCard()
                frmPlayerCard.ShowCard(0, False)
            End If
        ElseIf e.RowIndex = 5 Then
            cmbStat.SelectedIndex = 1
            showStats()
        End If

    End Sub

    ''' <summary>
    ''' The footer selects entry 6, which is FG% in the per-game list; the index applies to
    ''' whichever choice list is currently bound.
    ''' </summary>
    Private Sub FGPGrid_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FGPGrid.CellDoubleClick

        If e.RowIndex > -1 And e.RowIndex < 5 Then
            If FGPGrid.Item(2, e.RowIndex).Value > 0 Then
                frmPlayerCard.txtPID.Text = FGPGrid.Item(2, e.RowIndex).Value
                frmPlayerCard.Visible = False
                frmPlayerCard.FormatCard()
                frmPlayerCard.ShowCard(0, False)
            End If
        ElseIf e.RowIndex = 5 Then
            cmbStat.SelectedIndex = 6
            showStats()
        End If

    End Sub

    ''' <summary>
    ''' The footer selects entry 2, assists.
    ''' </summary>
    Private Sub APGGrid_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles APGGrid.CellDoubleClick

        If e.RowIndex > -1 And e.RowIndex < 5 Then
            If APGGrid.Item(2, e.RowIndex).Value > 0 Then
                frmPlayerCard.txtPID.Text = APGGrid.Item(2, e.RowIndex).Value
                frmPlayerCard.Visible = False
                frmPlayerCard.FormatCard()
                frmPlayerCard.ShowCard(0, False)
            End If
        ElseIf e.RowIndex = 5 Then
            cmbStat.SelectedIndex = 2
            showStats()
        End If

    End Sub

    ''' <summary>
    ''' The footer selects entry 3, rebounds.
    ''' </summary>
    Private Sub RPGGrid_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles RPGGrid.CellDoubleClick

        If e.RowIndex > -1 And e.RowIndex < 5 Then
            If RPGGrid.Item(2, e.RowIndex).Value > 0 Then
                frmPlayerCard.txtPID.Text = RPGGrid.Item(2, e.RowIndex).Value
                frmPlayerCard.Visible = False
                frmPlayerCard.FormatCard()
                frmPlayerCard.ShowCard(0, False)
            End If
        ElseIf e.RowIndex = 5 Then
            cmbStat.SelectedIndex = 3
            showStats()
        End If

    End Sub

    ''' <summary>
    ''' The footer selects entry 4, blocks.
    ''' </summary>
    Private Sub BPGGrid_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles BPGGrid.CellDoubleClick

        If e.RowIndex > -1 And e.RowIndex < 5 Then
            If BPGGrid.Item(2, e.RowIndex).Value > 0 Then
                frmPlayerCard.txtPID.Text = BPGGrid.Item(2, e.RowIndex).Value
                frmPlayerCard.Visible = False
                frmPlayerCard.FormatCard()
                frmPlayerCard.ShowCard(0, False)
            End If
        ElseIf e.RowIndex = 5 Then
            cmbStat.SelectedIndex = 4
            showStats()
        End If

    End Sub

    ''' <summary>
    ''' The footer selects entry 5, steals.
    ''' </summary>
    Private Sub SPGGrid_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles SPGGrid.CellDoubleClick

        If e.RowIndex > -1 And e.RowIndex < 5 Then
            If SPGGrid.Item(2, e.RowIndex).Value > 0 Then
                frmPlayerCard.txtPID.Text = SPGGrid.Item(2, e.RowIndex).Value
                frmPlayerCard.Visible = False
                frmPlayerCard.FormatCard()
                frmPlayerCard.ShowCard(0, False)
            End If
        ElseIf e.RowIndex = 5 Then
            cmbStat.SelectedIndex = 5
            showStats()
        End If

    End Sub

    Private Sub showStats()
        ' Makes the full-list panel visible; FormatDisplay handles its position.
        fraStats.Visible = True
    End Sub

    'Show a new image and release the one it replaces
    Private Sub ReplaceImage(ByVal pic As PictureBox, ByVal img As Image)
        ' Image.FromFile keeps its file open until the image is disposed, so the replaced image is
        ' released here. It is disposed only after the box shows the new one, so the box never
        ' holds a disposed image, and passing Nothing simply clears the box.
        Dim oldImage As Image = pic.Image
        pic.Image = img
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

End Class
