''' <summary>
''' Shows team statistics for the whole association or for one conference. Six small leader grids
''' list the top five teams by points, assists, rebounds, blocks, steals and field-goal percentage,
''' and a larger panel (fraStats) ranks every team by one stat chosen in cmbStat. SortTeamLeaders
''' fills the shared TeamRanks array with team IDs in rank order, and fillStats and fillStatNumbers
''' then read that array to build rows in DataTables bound to the grids. The conference combo sets
''' ConfNum and refreshes both views, while the team/opponent, per-game/totals and season checkboxes
''' rebuild cmbStat and refresh the panel. Code that sets checkbox states clears bFlag first, so
''' their CheckedChanged handlers skip their work, and bWidgetFlag keeps the Resize handler idle
''' until loading ends.
''' </summary>
Public Class frmTeamStats


    ''' <summary>
    ''' Selected conference ID taken from cmbConference. 0 stands for the entire association and
    ''' turns off the conference filter in SortTeamLeaders and fillStatNumbers.
    ''' </summary>
    Dim ConfNum As Short
    ''' <summary>
    ''' 0 when the panel shows per-game figures and 1 when it shows season totals. fillStatNumbers
    ''' picks both its sort key and the values it displays by this.
    ''' </summary>
    Dim statusFrom As Short
    ''' <summary>
    ''' Set to 0 by load, setTeam, setOppTeam and the season box, and to 1, 2 or 3 by the three
    ''' tournament boxes.
    ''' </summary>
    Dim TourneyNum As Short
    ''' <summary>
    ''' Stat code for the panel: 1 to 9 for the team's own stats and 13 to 21 for the same stats by
    ''' opponents, because setStatNum adds 12. SortTeamLeaders also reads it to choose the sort
    ''' direction, even when fillStats is the caller.
    ''' </summary>
    Dim statNum As Short
    ''' <summary>
    ''' Team IDs in rank order, kept as strings and filled from index 1 by SortTeamLeaders; index 0
    ''' is not used. Slots past the last ranked team hold "0" up to TeamList.Count, and readers skip
    ''' them by testing against 0.
    ''' </summary>
    Dim TeamRanks(6000) As String

    ''' <summary>
    ''' Cleared while code sets checkbox states itself, so the CheckedChanged handlers it triggers
    ''' return without refreshing. Each checkbox handler tests it before doing anything.
    ''' </summary>
    Dim bFlag As Boolean
    ''' <summary>
    ''' Stays False until frmTeamStats_Load has finished reparenting and docking, so resizes raised
    ''' during loading don't run FormResize on a half-built layout.
    ''' </summary>
    Dim bWidgetFlag As Boolean

    ''' <summary>
    ''' Data sources for the two combo boxes. They hold ValueDescriptionPair items and are cleared
    ''' and refilled in place, so each combo is unbound before its list is rebuilt.
    ''' </summary>
    Dim vConfs As New ArrayList
    Dim vStats As New ArrayList

    ''' <summary>
    ''' Backing tables for the six leader grids. Each has Player, Stat and a hidden pid column
    ''' holding the team ID; the closing link row uses pid 0.
    ''' </summary>
    Dim dPPGPreStart As New DataTable
    Dim dAPGPreStart As New DataTable
    Dim dFGPPreStart As New DataTable
    Dim dRPGPreStart As New DataTable
    Dim dBPGPreStart As New DataTable
    Dim dSPGPreStart As New DataTable
    ''' <summary>
    ''' Backing table for the full ranking grid in fraStats, with rank text, team name, stat text
    ''' and team ID.
    ''' </summary>
    Dim dStatNoStart As New DataTable


    ''' <summary>
    ''' Builds the grids and combo boxes, then hands off to the conference combo and setTeam to load
    ''' data. The tables get their columns before they are bound, because the grid columns indexed
    ''' right after binding are generated from those table columns. cmbConference is bound before
    ''' setTeam runs, so ConfNum is already in place when the first full ranking is built.
    ''' </summary>
    Private Sub frmTeamStats_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim x As Short
        Dim a As Short
        Dim b As Short
        Dim tmpArray(33) As String
        Dim tmpArrayNum(33) As Short
        Dim tmp As String
        Dim tmpNum As String

        sActiveForm = ""

        'Set the bFlag variable to flag that we are currently loading data
        bWidgetFlag = False

        ''Resize and Reposition Logos and Labels
        imgLogo.Location = imgHeader.PointToClient(Me.PointToScreen(imgLogo.Location))
        ' Location was converted through screen coordinates just before this, because after the
        ' parent changes it is measured from imgHeader's client area. The conversion keeps the
        ' logo where it appeared on the form, and as a child of the picture box it draws over the
        ' header image.
        imgLogo.Parent = imgHeader

        labConf.Location = imgHeader.PointToClient(Me.PointToScreen(labConf.Location))
        ' The conference label gets the same conversion, so FormResize and the conference handler
        ' can place it in imgHeader coordinates next to the logo.
        labConf.Parent = imgHeader


        ''Resize and Reposition Logos
        imgPPGTeam.Location = imgBase.PointToClient(Me.PointToScreen(imgPPGTeam.Location))
        ' The six leader logos move into imgBase the same way. They then move with imgBase when
        ' FormResize shifts it. The grids stay on the form and are shifted by hand.
        imgPPGTeam.Parent = imgBase

        imgAPGTeam.Location = imgBase.PointToClient(Me.PointToScreen(imgAPGTeam.Location))
        imgAPGTeam.Parent = imgBase

        imgRPGTeam.Location = imgBase.PointToClient(Me.PointToScreen(imgRPGTeam.Location))
        imgRPGTeam.Parent = imgBase

        imgSPGTeam.Location = imgBase.PointToClient(Me.PointToScreen(imgSPGTeam.Location))
        imgSPGTeam.Parent = imgBase

        imgBPGTeam.Location = imgBase.PointToClient(Me.PointToScreen(imgBPGTeam.Location))
        imgBPGTeam.Parent = imgBase

        imgFGPTeam.Location = imgBase.PointToClient(Me.PointToScreen(imgFGPTeam.Location))
        imgFGPTeam.Parent = imgBase

        ''Set label names for tournaments
        labTourn1.Text = League.GetMainTourn
        labTourn2.Text = League.GetSecondTourn
        labTourn3.Text = League.GetThirdTourn

        ''''Set the Column Names and bind to grids
        dPPGPreStart.Columns.Add("Player", GetType(String))
        dPPGPreStart.Columns.Add("Stat", GetType(String))
        ' The pid column carries the team ID for each row. After binding, this column is shrunk to
        ' its minimum width and hidden, so only the name and stat show.
        dPPGPreStart.Columns.Add("pid", GetType(Short))

        PPGGridSource.DataSource = dPPGPreStart
        ' Binding through the BindingSource makes the grid generate one column per DataTable
        ' column, so Columns(0) to Columns(2) exist only after this line.
        PPGGrid.DataSource = PPGGridSource
        PPGGrid.Columns(0).Width = 200
        PPGGrid.Columns(1).Width = 35
        PPGGrid.Columns(2).Width = PPGGrid.Columns(2).MinimumWidth
        PPGGrid.Columns(2).Visible = False
        PPGGrid.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' The alignment is set on the column's cell template as well as its header. New cells for
        ' rows added later take their style from it, and the table is still empty at this point.
        PPGGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        dAPGPreStart.Columns.Add("Player", GetType(String))
        dAPGPreStart.Columns.Add("Stat", GetType(String))
        dAPGPreStart.Columns.Add("pid", GetType(Short))

        APGGridSource.DataSource = dAPGPreStart
        APGGrid.DataSource = APGGridSource
        APGGrid.Columns(0).Width = 200
        APGGrid.Columns(1).Width = 35
        APGGrid.Columns(2).Width = APGGrid.Columns(2).MinimumWidth
        APGGrid.Columns(2).Visible = False
        APGGrid.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        APGGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft


        dFGPPreStart.Columns.Add("Player", GetType(String))
        dFGPPreStart.Columns.Add("Stat", GetType(String))
        dFGPPreStart.Columns.Add("pid", GetType(Short))

        FGPGridSource.DataSource = dFGPPreStart
        FGPGrid.DataSource = FGPGridSource
        FGPGrid.Columns(0).Width = 200
        FGPGrid.Columns(1).Width = 35
        FGPGrid.Columns(2).Width = FGPGrid.Columns(2).MinimumWidth
        FGPGrid.Columns(2).Visible = False
        FGPGrid.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        FGPGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        dRPGPreStart.Columns.Add("Player", GetType(String))
        dRPGPreStart.Columns.Add("Stat", GetType(String))
        dRPGPreStart.Columns.Add("pid", GetType(Short))

        RPGGridSource.DataSource = dRPGPreStart
        RPGGrid.DataSource = RPGGridSource
        RPGGrid.Columns(0).Width = 200
        RPGGrid.Columns(1).Width = 35
        RPGGrid.Columns(2).Width = RPGGrid.Columns(2).MinimumWidth
        RPGGrid.Columns(2).Visible = False
        RPGGrid.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        RPGGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        dBPGPreStart.Columns.Add("Player", GetType(String))
        dBPGPreStart.Columns.Add("Stat", GetType(String))
        dBPGPreStart.Columns.Add("pid", GetType(Short))

        BPGGridSource.DataSource = dBPGPreStart
        BPGGrid.DataSource = BPGGridSource
        BPGGrid.Columns(0).Width = 200
        BPGGrid.Columns(1).Width = 35
        BPGGrid.Columns(2).Width = BPGGrid.Columns(2).MinimumWidth
        BPGGrid.Columns(2).Visible = False
        BPGGrid.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        BPGGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        dSPGPreStart.Columns.Add("Player", GetType(String))
        dSPGPreStart.Columns.Add("Stat", GetType(String))
        dSPGPreStart.Columns.Add("pid", GetType(Short))

        SPGGridSource.DataSource = dSPGPreStart
        SPGGrid.DataSource = SPGGridSource
        SPGGrid.Columns(0).Width = 200
        SPGGrid.Columns(1).Width = 35
        SPGGrid.Columns(2).Width = SPGGrid.Columns(2).MinimumWidth
        SPGGrid.Columns(2).Visible = False
        SPGGrid.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        SPGGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft


        ' The full ranking table has an extra leading column for rank text such as "3.". Its pid
        ' column is sized to the minimum but left visible.
        dStatNoStart.Columns.Add("No", GetType(String))
        dStatNoStart.Columns.Add("Name", GetType(String))
        dStatNoStart.Columns.Add("Stat", GetType(String))
        dStatNoStart.Columns.Add("pid", GetType(Short))

        StatGridSource.DataSource = dStatNoStart
        StatGrid.DataSource = StatGridSource
        StatGrid.Columns(0).Width = 35
        StatGrid.Columns(1).Width = 175
        StatGrid.Columns(2).Width = 60
        StatGrid.Columns(3).Width = StatGrid.Columns(3).MinimumWidth

        StatGrid.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        StatGrid.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        ''''Set the array with conference names and numbers
        For x = 1 To ConferenceList.Count
            ' tmpArray and tmpArrayNum are sized 33 and filled from index 1, so up to 33
            ' conferences fit. Entry 0 stays unused.
            tmpArray(x) = ConferenceList.Item(x).GetConfName
            tmpArrayNum(x) = ConferenceList.Item(x).ConferenceID
        Next x

        '''''Sort the array in alphabetic field
        For b = 1 To ConferenceList.Count
            For a = 1 To ConferenceList.Count - 1
                ' The strict > leaves equal names in their original order.
                If tmpArray(a) > tmpArray(a + 1) Then
                    tmp = tmpArray(a)
                    tmpArray(a) = tmpArray(a + 1)
                    tmpArray(a + 1) = tmp
                    ' tmpNum is a String, so the ID passes through text during the swap and
                    ' converts back to Short when it is stored.
                    tmpNum = tmpArrayNum(a)
                    tmpArrayNum(a) = tmpArrayNum(a + 1)
                    tmpArrayNum(a + 1) = tmpNum
                End If
            Next a
        Next b

        'Bind the conferences on the ComboBox and add the array information
        vConfs.Clear()
        ' The combo is unbound before Items.Clear because WinForms does not allow changing Items
        ' while a DataSource is set.
        With cmbConference
            .DataSource = Nothing
            .Items.Clear()
            ' Entry 0 is "Entire Assn." with value 0, which the rest of the form treats as no
            ' conference filter. The conferences follow in alphabetical order, with their IDs as
            ' values.
            vConfs.Add(New ValueDescriptionPair(0, "Entire Assn."))
            For x = 1 To ConferenceList.Count
                vConfs.Add(New ValueDescriptionPair(tmpArrayNum(x), tmpArray(x)))
            Next

            .DisplayMember = "Description"
            .ValueMember = "Value"
            ' Binding selects the first item and raises cmbConference_SelectedIndexChanged, which
            ' sets ConfNum and fills both views.
            .DataSource = vConfs
        End With

        ' Selects "Entire Assn." explicitly. If binding already selected it, no further change
        ' event fires here.
        cmbConference.SelectedIndex = 0
        statusFrom = 0


        ''''The rest will be handled by the Conference Combo Box Change
        '''''Or depending on Number or Totals
        TourneyNum = 0


        ' setTeam starts the panel on the team's own per-game points, with all four season boxes
        ' clear and TourneyNum 0, and fills it for the current ConfNum.
        Call setTeam()

        ' Docking into the MDI background makes the form fill that client area. Any Resize raised
        ' now is ignored, because bWidgetFlag is still False.
        Me.MdiParent = frmBackground
        Me.Dock = DockStyle.Fill

        ' Lays the form out once by hand, since resizes during loading were skipped.
        Call FormResize()

        bWidgetFlag = True

    End Sub

    ''' <summary>
    ''' Hands every size change after loading to FormResize.
    ''' </summary>
    Private Sub Team_Holiday_Tournament_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If bWidgetFlag = True Then
            Call FormResize()
        End If
    End Sub


    ''' <summary>
    ''' Centres the stats block under the header and fits the header to the form's width. Moving
    ''' imgBase also moves the logos inside it. The six grids sit on the form itself, so they get
    ''' the same vertical shift and the block keeps its shape.
    ''' </summary>
    Private Sub FormResize()

        DisplayWidgets()

        Dim tmpTopBuffer As Short
        Dim tmpCurrentTop As Short
        Dim tmpTopChange As Short
        Dim tmpHeight As Short

        ' Above 721 pixels the centring uses a height 130 smaller, which places the block above
        ' true centre; at 721 or less the full height is used. Example: a Height of 900 gives 770
        ' to centre in.
        If Me.Height > 721 Then
            tmpHeight = Me.Height - 130
        Else
            tmpHeight = Me.Height
        End If

        'Change the Top of imgBase
        tmpTopBuffer = imgBase.Top

        ' Half the spare height below the header, truncated by Int, plus the header height.
        ' Example: tmpHeight 770, header 100, imgBase 500 gives (770 - 100 - 500) / 2 = 85, so Top
        ' becomes 185.
        imgBase.Top = Int((tmpHeight - imgHeader.Height - imgBase.Height) / 2) + imgHeader.Height

        tmpCurrentTop = imgBase.Top

        ' The shift is the difference between imgBase's old and new Top. Applying the same
        ' difference to the grids keeps their offset to imgBase through any number of resizes.
        tmpTopChange = tmpCurrentTop - tmpTopBuffer

        ' The grids are not children of imgBase, so they must be moved here to stay aligned with
        ' the logos drawn inside it.
        PPGGrid.Top = PPGGrid.Top + tmpTopChange
        APGGrid.Top = APGGrid.Top + tmpTopChange
        RPGGrid.Top = RPGGrid.Top + tmpTopChange
        BPGGrid.Top = BPGGrid.Top + tmpTopChange
        SPGGrid.Top = SPGGrid.Top + tmpTopChange
        FGPGrid.Top = FGPGrid.Top + tmpTopChange


        imgHeader.Width = Me.Width
        ' The logo sits 170 pixels in from the header's right edge and the conference label 10
        ' pixels to its left, both in imgHeader coordinates.
        imgLogo.Left = imgHeader.Width - 170
        labConf.Left = imgLogo.Left - labConf.Width - 10


        ' fraStats is centred vertically in the full form height below the header, not in
        ' tmpHeight. It is centred horizontally against a fixed width of 1014, not the form's
        ' width.
        fraStats.Top = Int((Me.Height - fraStats.Height - imgHeader.Height) / 2) + imgHeader.Height
        fraStats.Left = Int((1014 - fraStats.Width) / 2)
    End Sub


    ''' <summary>
    ''' Runs on every conference change, including the binding during load. It shows the
    ''' association's or the conference's logo and name, then rebuilds the six leader grids and the
    ''' full ranking for the new ConfNum.
    ''' </summary>
    Private Sub cmbConference_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbConference.SelectedIndexChanged

        ConfNum = cmbConference.SelectedValue

        If ConfNum = 0 Then
            ' The file is checked before Image.FromFile, which throws when the file is missing. A
            ' missing logo leaves the picture box empty instead.
            If fileExists(League.GetLogoPath & "assn/" & League.GetLeagueLogoPath) Then
                imgLogo.Image = Image.FromFile(League.GetLogoPath & "assn/" & League.GetLeagueLogoPath)
            Else
                imgLogo.Image = Nothing
            End If

            labConf.Text = League.GetLeagueName()

        Else
            ' ConferenceList is indexed with the conference ID itself, so this relies on each
            ' conference's ID matching its position in the list.
            If fileExists(League.GetLogoPath & "assn/" & ConferenceList.Item(ConfNum).GetLogoPath) Then
                imgLogo.Image = Image.FromFile(League.GetLogoPath & "assn/" & ConferenceList.Item(ConfNum).GetLogoPath)
            Else
                imgLogo.Image = Nothing
            End If

            labConf.Text = ConferenceList.Item(ConfNum).GetConfName
        End If

        ' Recomputed because the label's text just changed. It uses the label's current width to
        ' keep a 10-pixel gap from the logo.
        labConf.Left = imgLogo.Left - labConf.Width - 10

        ''''''Fill the Leader Grids''''''

        Call fillStats()

        ' Both refreshes read ConfNum, which is why it is set at the top of this handler.
        Call fillStatNumbers()

    End Sub

   
    ''' <summary>
    ''' Not guarded by bFlag, so it also runs whenever setTeam, setOppTeam, statPerGame or
    ''' statTotals rebind cmbStat. Each time, it refreshes the panel with the stat then selected.
    ''' </summary>
    Private Sub cmbStat_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStat.SelectedIndexChanged

        Call setStatNum()

    End Sub

    ''' <summary>
    ''' Per game and totals work as a pair of option boxes. statPerGame and statTotals set both
    ''' boxes with bFlag cleared, so unchecking the active box checks it again instead of leaving
    ''' neither set.
    ''' </summary>
    Private Sub chkPerGame_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPerGame.CheckedChanged
        If bFlag Then
            Call statPerGame()
        End If
    End Sub

   
    ''' <summary>
    ''' Checking totals switches the stat list and the panel to season counts through statTotals.
    ''' </summary>
    Private Sub chkStatTotal_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkStatTotal.CheckedChanged
        If bFlag Then
            Call statTotals()
        End If
    End Sub

    ''' <summary>
    ''' The four season boxes act as one option group. Setting the other boxes raises their
    ''' handlers, which return at once because bFlag is False. The clicked box is forced on even if
    ''' the click had unchecked it. The panel is then refreshed.
    ''' </summary>
    Private Sub chkRegSeason_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRegSeason.CheckedChanged
        If bFlag Then
            bFlag = False
            ' Setting this box's own state raises this handler again, and that call returns at
            ' once because bFlag is False.
            chkRegSeason.CheckState = CheckState.Checked
            chkTourn1.CheckState = CheckState.Unchecked
            chkTourn2.CheckState = CheckState.Unchecked
            chkTourn3.CheckState = CheckState.Unchecked
            bFlag = True
            TourneyNum = 0

            Call fillStatNumbers()
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as the season box, with TourneyNum set to 1.
    ''' </summary>
    Private Sub chkTourn1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTourn1.CheckedChanged
        If bFlag Then
            bFlag = False
            chkRegSeason.CheckState = CheckState.Unchecked
            chkTourn1.CheckState = CheckState.Checked
            chkTourn2.CheckState = CheckState.Unchecked
            chkTourn3.CheckState = CheckState.Unchecked
            bFlag = True
            TourneyNum = 1

            Call fillStatNumbers()
        End If
    End Sub
    ''' <summary>
    ''' Same pattern, with TourneyNum set to 2.
    ''' </summary>
    Private Sub chkTourn2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTourn2.CheckedChanged
        If bFlag Then
            bFlag = False
            chkRegSeason.CheckState = CheckState.Unchecked
            chkTourn1.CheckState = CheckState.Unchecked
            chkTourn2.CheckState = CheckState.Checked
            chkTourn3.CheckState = CheckState.Unchecked
            bFlag = True
            TourneyNum = 2

            Call fillStatNumbers()
        End If
    End Sub
    ''' <summary>
    ''' Same pattern, with TourneyNum set to 3.
    ''' </summary>
    Private Sub chkTourn3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTourn3.CheckedChanged
        If bFlag Then
            bFlag = False
            chkRegSeason.CheckState = CheckState.Unchecked
            chkTourn1.CheckState = CheckState.Unchecked
            chkTourn2.CheckState = CheckState.Unchecked
            chkTourn3.CheckState = CheckState.Checked
            bFlag = True
            TourneyNum = 3

            Call fillStatNumbers()
        End If
    End Sub

    ''' <summary>
    ''' The team and opponent boxes form a pair. Each handler rebuilds the stat list for its side
    ''' and leaves its own box checked.
    ''' </summary>
    Private Sub chkOppTeam_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOppTeam.CheckedChanged

        If bFlag Then
            Call setOppTeam()
        End If

    End Sub
    Private Sub chkTeam_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTeam.CheckedChanged

        If bFlag Then
            Call setTeam()
        End If

    End Sub

    ''' <summary>
    ''' Turns the selected stat value into statNum. Opponent stats reuse the same list values
    ''' shifted by 12: Points is 1 for the team and 13 for opponents, which fillStatNumbers and
    ''' SortTeamLeaders map to OppPPG or OppPoints.
    ''' </summary>
    Private Sub setStatNum()
        If chkOppTeam.CheckState = CheckState.Checked Then
            statNum = cmbStat.SelectedValue + 12
        Else
            statNum = cmbStat.SelectedValue
        End If
        Call fillStatNumbers()
    End Sub

    ''' <summary>
    ''' Switches the panel to the team's own stats. It checks chkTeam, lists the nine stats, resets
    ''' to per-game mode, clears all four season boxes, selects Points and refreshes. The
    ''' team/opponent boxes are set before cmbStat is rebound, because binding raises
    ''' cmbStat_SelectedIndexChanged and setStatNum reads chkOppTeam to decide on the +12 offset.
    ''' </summary>
    Private Sub setTeam()

        bFlag = False
        chkOppTeam.CheckState = CheckState.Unchecked
        chkTeam.CheckState = CheckState.Checked
        bFlag = True

        ''Clear the Combo Box with Stats
        vStats.Clear()
        With cmbStat
            .DataSource = Nothing
            .Items.Clear()
            ' This list starts at value 1 and has no entry 0, so index n-1 holds value n and index
            ' 0 is Points.
            vStats.Add(New ValueDescriptionPair(1, "Points"))
            vStats.Add(New ValueDescriptionPair(2, "Assists"))
            vStats.Add(New ValueDescriptionPair(3, "Rebounds"))
            vStats.Add(New ValueDescriptionPair(4, "Blocks"))
            vStats.Add(New ValueDescriptionPair(5, "Steals"))
            vStats.Add(New ValueDescriptionPair(6, "FG Made"))
            vStats.Add(New ValueDescriptionPair(7, "3P Made"))
            vStats.Add(New ValueDescriptionPair(8, "FT Made"))
            vStats.Add(New ValueDescriptionPair(9, "Turnovers"))

            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = vStats
        End With

        bFlag = False
        ' chkRegSeason is unchecked here along with the tournament boxes, so none of the four is
        ' shown as selected after this reset.
        chkStatTotal.CheckState = CheckState.Unchecked
        chkPerGame.CheckState = CheckState.Checked
        chkRegSeason.CheckState = CheckState.Unchecked
        chkTourn1.CheckState = CheckState.Unchecked
        chkTourn2.CheckState = CheckState.Unchecked
        chkTourn3.CheckState = CheckState.Unchecked
        bFlag = True
        ' statusFrom is reset only after the rebinding, so any refresh raised during binding used
        ' the previous mode. The closing fillStatNumbers call rebuilds the panel with per game in
        ' effect.
        statusFrom = 0
        TourneyNum = 0
        ' The list was just refilled with nine entries, so the guard only matters if binding left
        ' the combo empty.
        If cmbStat.Items.Count > 0 Then
            cmbStat.SelectedIndex = 0
        End If

        Call fillStatNumbers()
    End Sub

    ''' <summary>
    ''' Mirror of setTeam for opponents. It checks chkOppTeam and sets SelectedIndex without the
    ''' item-count check. With chkOppTeam checked, setStatNum turns the values 1 to 9 into statNum
    ''' 13 to 21.
    ''' </summary>
    Private Sub setOppTeam()

        bFlag = False
        chkOppTeam.CheckState = CheckState.Checked
        chkTeam.CheckState = CheckState.Unchecked
        bFlag = True

        ''Clear the Combo Box with Stats
        vStats.Clear()
        With cmbStat
            .DataSource = Nothing
            .Items.Clear()
            vStats.Add(New ValueDescriptionPair(1, "Points"))
            vStats.Add(New ValueDescriptionPair(2, "Assists"))
            vStats.Add(New ValueDescriptionPair(3, "Rebounds"))
            vStats.Add(New ValueDescriptionPair(4, "Blocks"))
            vStats.Add(New ValueDescriptionPair(5, "Steals"))
            vStats.Add(New ValueDescriptionPair(6, "FG Made"))
            vStats.Add(New ValueDescriptionPair(7, "3P Made"))
            vStats.Add(New ValueDescriptionPair(8, "FT Made"))
            vStats.Add(New ValueDescriptionPair(9, "Turnovers"))

            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = vStats
        End With

        bFlag = False
        chkStatTotal.CheckState = CheckState.Unchecked
        chkPerGame.CheckState = CheckState.Checked
        chkRegSeason.CheckState = CheckState.Unchecked
        chkTourn1.CheckState = CheckState.Unchecked
        chkTourn2.CheckState = CheckState.Unchecked
        chkTourn3.CheckState = CheckState.Unchecked
        bFlag = True
        statusFrom = 0
        TourneyNum = 0
        cmbStat.SelectedIndex = 0

        Call fillStatNumbers()
    End Sub

    ''' <summary>
    ''' Rebuilds the six leader grids. For each category it ranks teams with SortTeamLeaders, adds
    ''' up to five rows from TeamRanks, shows the first team's logo, and closes with a "View
    ''' Complete Leaders" row whose pid is 0. SortTeamLeaders chooses its direction from statNum, so
    ''' every call here runs with the current cmbStat selection in effect.
    ''' </summary>
    Private Sub fillStats()

        Dim x As Short

        ' Clear removes the rows but keeps the columns the grids are bound to.
        dPPGPreStart.Clear()
        dAPGPreStart.Clear()
        dFGPPreStart.Clear()
        dRPGPreStart.Clear()
        dBPGPreStart.Clear()
        dSPGPreStart.Clear()

        Call SortTeamLeaders("PPG")

        For x = 1 To 5

            ' Empty rank slots hold "0" after SortTeamLeaders, so fewer than five rows are added
            ' when fewer teams in the conference have played.
            If TeamRanks(x) <> 0 Then
                ' The averages shown here divide by TeamG and fall back to "0.0" when it is 0,
                ' while the ranking itself divided by Wins + Losses. Example: 1850 points over
                ' TeamG 25 shows "74.0".
                If TeamStatsList.Item(TeamRanks(x)).TeamG > 0 Then
                    dPPGPreStart.Rows.Add(x & ". " & TeamList.Item(TeamRanks(x)).GetSchoolName & " " & _
                        TeamList.Item(TeamRanks(x)).GetMascotName, _
                        Format(TeamStatsList.Item(TeamRanks(x)).TeamPoints / TeamStatsList.Item(TeamRanks(x)).TeamG, "0.0"), TeamRanks(x))
                Else
                    dPPGPreStart.Rows.Add(x & ". " & TeamList.Item(TeamRanks(x)).GetSchoolName & " " & _
                        TeamList.Item(TeamRanks(x)).GetMascotName, _
                        "0.0", TeamRanks(x))
                End If
            End If
        Next x

        ' The picture shows the first-ranked team's logo. An empty first slot or a missing file
        ' clears it.
        If TeamRanks(1) <> 0 Then
            If fileExists(League.GetLogoPath & TeamList.Item(TeamRanks(1)).GetLogoPath) Then
                imgPPGTeam.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(TeamRanks(1)).GetLogoPath)
            Else
                imgPPGTeam.Image = Nothing

            End If
        Else
            imgPPGTeam.Image = Nothing
        End If

        ' Link row: double-clicking it opens the full ranking. The handlers look for it at row
        ' index 5, which is where it falls when all five leader rows were added.
        dPPGPreStart.Rows.Add("View Complete Leaders", "", 0)

        ' TeamRanks is overwritten by each SortTeamLeaders call, so each category must be read
        ' right after its own sort.
        Call SortTeamLeaders("APG")

        For x = 1 To 5

            If TeamRanks(x) <> 0 Then
                If TeamStatsList.Item(TeamRanks(x)).TeamG > 0 Then
                    dAPGPreStart.Rows.Add(x & ". " & TeamList.Item(TeamRanks(x)).GetSchoolName & " " & _
                        TeamList.Item(TeamRanks(x)).GetMascotName, _
                        Format(TeamStatsList.Item(TeamRanks(x)).TeamAssists / TeamStatsList.Item(TeamRanks(x)).TeamG, "0.0"), TeamRanks(x))
                Else
                    dAPGPreStart.Rows.Add(x & ". " & TeamList.Item(TeamRanks(x)).GetSchoolName & " " & _
                        TeamList.Item(TeamRanks(x)).GetMascotName, _
                        "0.0", TeamRanks(x))
                End If
            End If
        Next x

        If TeamRanks(1) <> 0 Then
            If fileExists(League.GetLogoPath & TeamList.Item(TeamRanks(1)).GetLogoPath) Then
                imgAPGTeam.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(TeamRanks(1)).GetLogoPath)
            Else
                imgAPGTeam.Image = Nothing

            End If
        Else
            imgAPGTeam.Image = Nothing
        End If

        dAPGPreStart.Rows.Add("View Complete Leaders", "", 0)

        ' Field-goal percentage is ranked by made over attempted shots, not by games.
        Call SortTeamLeaders("FG%")

        For x = 1 To 5

            If TeamRanks(x) <> 0 Then
                ' The division uses attempts instead of games and shows three decimals: 820 made
                ' of 1800 tried gives "0.456". A team with no attempts shows "0.0".
                If TeamStatsList.Item(TeamRanks(x)).TeamFGA > 0 Then
                    dFGPPreStart.Rows.Add(x & ". " & TeamList.Item(TeamRanks(x)).GetSchoolName & " " & _
                            TeamList.Item(TeamRanks(x)).GetMascotName, _
                        Format(TeamStatsList.Item(TeamRanks(x)).TeamFGM / TeamStatsList.Item(TeamRanks(x)).TeamFGA, "0.000"), TeamRanks(x))
                Else
                    dFGPPreStart.Rows.Add(x & ". " & TeamList.Item(TeamRanks(x)).GetSchoolName & " " & _
                            TeamList.Item(TeamRanks(x)).GetMascotName, _
                        "0.0", TeamRanks(x))
                End If
            End If
        Next x

        If TeamRanks(1) <> 0 Then
            If fileExists(League.GetLogoPath & TeamList.Item(TeamRanks(1)).GetLogoPath) Then
                imgFGPTeam.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(TeamRanks(1)).GetLogoPath)
            Else
                imgFGPTeam.Image = Nothing

            End If
        Else
            imgFGPTeam.Image = Nothing
        End If


        dFGPPreStart.Rows.Add("View Complete Leaders", "", 0)

        Call SortTeamLeaders("RPG")

        For x = 1 To 5

            If TeamRanks(x) <> 0 Then
                If TeamStatsList.Item(TeamRanks(x)).TeamG > 0 Then
                    ' Offensive and defensive rebounds are added together before dividing by
                    ' games.
                    dRPGPreStart.Rows.Add(x & ". " & TeamList.Item(TeamRanks(x)).GetSchoolName & " " & _
                        TeamList.Item(TeamRanks(x)).GetMascotName, _
                        Format((TeamStatsList.Item(TeamRanks(x)).TeamOffRebounds + _
                            TeamStatsList.Item(TeamRanks(x)).TeamDefRebounds) / TeamStatsList.Item(TeamRanks(x)).TeamG, "0.0"), TeamRanks(x))
                Else
                    dRPGPreStart.Rows.Add(x & ". " & TeamList.Item(TeamRanks(x)).GetSchoolName & " " & _
                        TeamList.Item(TeamRanks(x)).GetMascotName, _
                        "0.0", TeamRanks(x))
                End If
            End If
        Next x

        If TeamRanks(1) <> 0 Then
            If fileExists(League.GetLogoPath & TeamList.Item(TeamRanks(1)).GetLogoPath) Then
                imgRPGTeam.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(TeamRanks(1)).GetLogoPath)
            Else
                imgRPGTeam.Image = Nothing
            End If
        Else
            imgRPGTeam.Image = Nothing
        End If

        dRPGPreStart.Rows.Add("View Complete Leaders", "", 0)

        ' Blocks follow the same pattern as points, ranked and averaged per game.
        Call SortTeamLeaders("BPG")

        For x = 1 To 5
            If TeamRanks(x) <> 0 Then
                If TeamStatsList.Item(TeamRanks(x)).TeamG > 0 Then
                    dBPGPreStart.Rows.Add(x & ". " & TeamList.Item(TeamRanks(x)).GetSchoolName & " " & _
                        TeamList.Item(TeamRanks(x)).GetMascotName, _
                        Format(TeamStatsList.Item(TeamRanks(x)).TeamBlocks / TeamStatsList.Item(TeamRanks(x)).TeamG, "0.0"), TeamRanks(x))
                Else
                    dBPGPreStart.Rows.Add(x & ". " & TeamList.Item(TeamRanks(x)).GetSchoolName & " " & _
                        TeamList.Item(TeamRanks(x)).GetMascotName, _
                        "0.0", TeamRanks(x))
                End If
            End If
        Next x

        If TeamRanks(1) <> 0 Then
            If fileExists(League.GetLogoPath & TeamList.Item(TeamRanks(1)).GetLogoPath) Then
                imgBPGTeam.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(TeamRanks(1)).GetLogoPath)
            Else
                imgBPGTeam.Image = Nothing
            End If
        Else
            imgBPGTeam.Image = Nothing
        End If

        dBPGPreStart.Rows.Add("View Complete Leaders", "", 0)

        ' Steals are the last category. The order of these blocks does not matter, because each
        ' re-sorts TeamRanks before reading it.
        Call SortTeamLeaders("SPG")

        For x = 1 To 5

            If TeamRanks(x) <> 0 Then
                If TeamStatsList.Item(TeamRanks(x)).TeamG > 0 Then
                    dSPGPreStart.Rows.Add(x & ". " & TeamList.Item(TeamRanks(x)).GetSchoolName & " " & _
                        TeamList.Item(TeamRanks(x)).GetMascotName, _
                        Format(TeamStatsList.Item(TeamRanks(x)).TeamSteals / TeamStatsList.Item(TeamRanks(x)).TeamG, "0.0"), TeamRanks(x))
                Else
                    dSPGPreStart.Rows.Add(x & ". " & TeamList.Item(TeamRanks(x)).GetSchoolName & " " & _
                        TeamList.Item(TeamRanks(x)).GetMascotName, _
                        "0.0", TeamRanks(x))
                End If
            End If
        Next x

        If TeamRanks(1) <> 0 Then
            If fileExists(League.GetLogoPath & TeamList.Item(TeamRanks(1)).GetLogoPath) Then
                imgSPGTeam.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(TeamRanks(1)).GetLogoPath)
            Else
                imgSPGTeam.Image = Nothing
                    
            End If
        Else
            imgSPGTeam.Image = Nothing
        End If

        dSPGPreStart.Rows.Add("View Complete Leaders", "", 0)

    End Sub

    ''' <summary>
    ''' Switches the panel to per-game figures. statusFrom is set to 0 before cmbStat is rebound, so
    ''' the refreshes raised by binding already use per-game values. This list runs from 0 (Minutes
    ''' Per Game) to 11, so each index equals its value.
    ''' </summary>
    Private Sub statPerGame()

        bFlag = False
        chkStatTotal.CheckState = CheckState.Unchecked
        chkPerGame.CheckState = CheckState.Checked
        bFlag = True
        statusFrom = 0

        'Change the values back in the combo box
        vStats.Clear()
        With cmbStat
            .DataSource = Nothing
            .Items.Clear()
            vStats.Add(New ValueDescriptionPair(0, "Minutes Per Game"))
            vStats.Add(New ValueDescriptionPair(1, "Points Per Game"))
            vStats.Add(New ValueDescriptionPair(2, "Assists Per Game"))
            vStats.Add(New ValueDescriptionPair(3, "Rebounds Per Game"))
            vStats.Add(New ValueDescriptionPair(4, "Blocks Per Game"))
            vStats.Add(New ValueDescriptionPair(5, "Steals Per Game"))
            vStats.Add(New ValueDescriptionPair(6, "FG%"))
            vStats.Add(New ValueDescriptionPair(7, "3P%"))
            vStats.Add(New ValueDescriptionPair(8, "FT%"))
            vStats.Add(New ValueDescriptionPair(9, "Turnovers Per Game"))
            vStats.Add(New ValueDescriptionPair(10, "Double Doubles"))
            vStats.Add(New ValueDescriptionPair(11, "Triple Doubles"))

            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = vStats
        End With

        ' Index 0 gives statNum 0 when the team box is checked. fillStatNumbers adds rows only for
        ' statNum above 0, so the grid stays empty until another stat is picked.
        cmbStat.SelectedIndex = 0

        Call fillStatNumbers()

    End Sub

    ''' <summary>
    ''' Switches to season totals. With statusFrom at 1, fillStatNumbers sorts by raw counts and
    ''' shows them without decimals. As in statPerGame, statusFrom is set before rebinding, and the
    ''' list starts at value 0 (Games).
    ''' </summary>
    Private Sub statTotals()

        bFlag = False
        chkStatTotal.CheckState = CheckState.Checked
        chkPerGame.CheckState = CheckState.Unchecked
        bFlag = True
        statusFrom = 1

        'Change the values back in the combo box
        vStats.Clear()
        With cmbStat
            .DataSource = Nothing
            .Items.Clear()
            vStats.Add(New ValueDescriptionPair(0, "Games"))
            vStats.Add(New ValueDescriptionPair(1, "Points"))
            vStats.Add(New ValueDescriptionPair(2, "Assists"))
            vStats.Add(New ValueDescriptionPair(3, "Rebounds"))
            vStats.Add(New ValueDescriptionPair(4, "Blocks"))
            vStats.Add(New ValueDescriptionPair(5, "Steals"))
            vStats.Add(New ValueDescriptionPair(6, "FG Made"))
            vStats.Add(New ValueDescriptionPair(7, "3P Made"))
            vStats.Add(New ValueDescriptionPair(8, "FT Made"))
            vStats.Add(New ValueDescriptionPair(9, "Turnovers"))
            vStats.Add(New ValueDescriptionPair(10, "Double Doubles"))
            vStats.Add(New ValueDescriptionPair(11, "Triple Doubles"))

            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = vStats
        End With

        cmbStat.SelectedIndex = 0

        Call fillStatNumbers()

    End Sub

    ''' <summary>
    ''' Rebuilds the full ranking in fraStats. It counts the teams in the selected conference, ranks
    ''' them with SortTeamLeaders using the key that matches statusFrom and statNum, then adds one
    ''' row per ranked team with rank text, name, figure and team ID.
    ''' </summary>
    Private Sub fillStatNumbers()

        Dim i As Short
        Dim j As Integer

        dStatNoStart.Clear()

        'Find out how many teams are in the conference
        j = 0
        For i = 1 To TeamList.Count
            If ConfNum = 0 Or ConfNum = TeamList.Item(i).ConferenceID Then
                j = j + 1

            End If
        Next i


        ' Per-game mode sorts by averages and percentages. statNum 13 to 21 select the opponent
        ' versions of codes 1 to 9.
        If statusFrom = 0 Then

            If statNum = 1 Then
                Call SortTeamLeaders("PPG")
            ElseIf statNum = 2 Then
                Call SortTeamLeaders("APG")
            ElseIf statNum = 3 Then
                Call SortTeamLeaders("RPG")
            ElseIf statNum = 4 Then
                Call SortTeamLeaders("BPG")
            ElseIf statNum = 5 Then
                Call SortTeamLeaders("SPG")
            ElseIf statNum = 6 Then
                Call SortTeamLeaders("FG%")
            ElseIf statNum = 7 Then
                Call SortTeamLeaders("3P%")
            ElseIf statNum = 8 Then
                Call SortTeamLeaders("FT%")
            ElseIf statNum = 9 Then
                Call SortTeamLeaders("TOPG")
            ElseIf statNum = 13 Then
                Call SortTeamLeaders("OppPPG")
            ElseIf statNum = 14 Then
                Call SortTeamLeaders("OppAPG")
            ElseIf statNum = 15 Then
                Call SortTeamLeaders("OppRPG")
            ElseIf statNum = 16 Then
                Call SortTeamLeaders("OppBPG")
            ElseIf statNum = 17 Then
                Call SortTeamLeaders("OppSPG")
            ElseIf statNum = 18 Then
                Call SortTeamLeaders("OppFG%")
            ElseIf statNum = 19 Then
                Call SortTeamLeaders("Opp3P%")
            ElseIf statNum = 20 Then
                Call SortTeamLeaders("OppFT%")
            ElseIf statNum = 21 Then
                Call SortTeamLeaders("OppTOPG")
            End If
        Else

            ' Totals mode sorts by raw season counts under the same statNum codes.
            If statNum = 1 Then
                Call SortTeamLeaders("Points")
            ElseIf statNum = 2 Then
                Call SortTeamLeaders("Assists")
            ElseIf statNum = 3 Then
                Call SortTeamLeaders("Rebounds")
            ElseIf statNum = 4 Then
                Call SortTeamLeaders("Blocks")
            ElseIf statNum = 5 Then
                Call SortTeamLeaders("Steals")
            ElseIf statNum = 6 Then
                Call SortTeamLeaders("FGM")
            ElseIf statNum = 7 Then
                Call SortTeamLeaders("3PM")
            ElseIf statNum = 8 Then
                Call SortTeamLeaders("FTM")
            ElseIf statNum = 9 Then
                Call SortTeamLeaders("Turnovers")
            ElseIf statNum = 13 Then
                Call SortTeamLeaders("OppPoints")
            ElseIf statNum = 14 Then
                Call SortTeamLeaders("OppAssists")
            ElseIf statNum = 15 Then
                Call SortTeamLeaders("OppRebounds")
            ElseIf statNum = 16 Then
                Call SortTeamLeaders("OppBlocks")
            ElseIf statNum = 17 Then
                Call SortTeamLeaders("OppSteals")
            ElseIf statNum = 18 Then
                Call SortTeamLeaders("OppFGM")
            ElseIf statNum = 19 Then
                Call SortTeamLeaders("Opp3PM")
            ElseIf statNum = 20 Then
                Call SortTeamLeaders("OppFTM")
            ElseIf statNum = 21 Then
                Call SortTeamLeaders("OppTurnovers")
            End If

        End If
        Dim t As Short
        Dim sNo As String
        Dim t2 As String
        Dim bFirst As Boolean

        Dim gString As String

        ' statNum 0 (Minutes Per Game or Games) adds no rows, leaving the grid empty after the
        ' Clear above.
        If statNum > 0 Then
            If j > 0 Then
                For i = 1 To j
                    ' Both tests skip empty slots. SortTeamLeaders leaves out teams that haven't
                    ' played, so the slots after the last ranked team hold "0" even though j
                    ' counted those teams.
                    If Not TeamRanks(i) = "" Then
                        If TeamRanks(i) <> 0 Then

                            gString = ""

                            ' The rank text is the slot number plus a dot, for example "3.".
                            sNo = i & "."
                            t2 = TeamList.Item(TeamRanks(i)).GetSchoolName & " " & _
                            TeamList.Item(TeamRanks(i)).GetMascotName

                            If statusFrom = 0 Then

                                ' Games played is taken as Wins + Losses, the same divisor
                                ' SortTeamLeaders ranked by; it leaves out teams whose sum is 0.
                                ' Example: 15 wins, 10 losses and 1850 points give "74.0".
                                t = TeamList.Item(TeamRanks(i)).Wins + _
                                    TeamList.Item(TeamRanks(i)).Losses

                                If statNum = 1 Then
                                    gString = Format(TeamStatsList.Item(TeamRanks(i)).TeamPoints / t, "0.0")
                                End If

                                If statNum = 2 Then
                                    gString = Format(TeamStatsList.Item(TeamRanks(i)).TeamAssists / t, "0.0")
                                End If

                                If statNum = 3 Then
                                    gString = Format((TeamStatsList.Item(TeamRanks(i)).TeamOffRebounds + _
                                        TeamStatsList.Item(TeamRanks(i)).TeamDefRebounds) / t, "0.0")
                                End If

                                If statNum = 4 Then
                                    gString = Format(TeamStatsList.Item(TeamRanks(i)).TeamBlocks / t, "0.0")
                                End If

                                If statNum = 5 Then
                                    gString = Format(TeamStatsList.Item(TeamRanks(i)).TeamSteals / t, "0.0")
                                End If

                                ' Team percentages divide made by attempted shots and show ".000"
                                ' when nothing was attempted.
                                If statNum = 6 Then
                                    If TeamStatsList.Item(TeamRanks(i)).TeamFGA > 0 Then
                                        gString = Format(TeamStatsList.Item(TeamRanks(i)).TeamFGM / TeamStatsList.Item(TeamRanks(i)).TeamFGA, "0.000")
                                    Else
                                        gString = ".000"
                                    End If
                                End If

                                If statNum = 7 Then
                                    If TeamStatsList.Item(TeamRanks(i)).TeamFG3PA > 0 Then
                                        gString = Format(TeamStatsList.Item(TeamRanks(i)).TeamFG3PM / TeamStatsList.Item(TeamRanks(i)).TeamFG3PA, "0.000")
                                    Else
                                        gString = ".000"
                                    End If
                                End If

                                If statNum = 8 Then
                                    If TeamStatsList.Item(TeamRanks(i)).TeamFTA > 0 Then
                                        gString = Format(TeamStatsList.Item(TeamRanks(i)).TeamFTM / TeamStatsList.Item(TeamRanks(i)).TeamFTA, "0.000")
                                    Else
                                        gString = ".000"
                                    End If
                                End If

                                If statNum = 9 Then
                                    gString = Format(TeamStatsList.Item(TeamRanks(i)).TeamTurnovers / t, "0.0")
                                End If

                                ' Opponent averages use the same games-played divisor t as the
                                ' team's own figures.
                                If statNum = 13 Then
                                    gString = Format(TeamStatsList.Item(TeamRanks(i)).OpponentPoints / t, "0.0")
                                End If

                                If statNum = 14 Then
                                    gString = Format(TeamStatsList.Item(TeamRanks(i)).OpponentAssists / t, "0.0")
                                End If

                                If statNum = 15 Then
                                    gString = Format((TeamStatsList.Item(TeamRanks(i)).OpponentOffRebounds + _
                                        TeamStatsList.Item(TeamRanks(i)).OpponentDefRebounds) / t, "0.0")
                                End If

                                If statNum = 16 Then
                                    gString = Format(TeamStatsList.Item(TeamRanks(i)).OpponentBlocks / t, "0.0")
                                End If

                                If statNum = 17 Then
                                    gString = Format(TeamStatsList.Item(TeamRanks(i)).OpponentSteals / t, "0.0")
                                End If

                                If statNum = 18 Then
                                    gString = Format(TeamStatsList.Item(TeamRanks(i)).OpponentFGM / TeamStatsList.Item(TeamRanks(i)).OpponentFGA, "0.000")
                                End If

                                If statNum = 19 Then
                                    gString = Format(TeamStatsList.Item(TeamRanks(i)).OpponentFG3PM / TeamStatsList.Item(TeamRanks(i)).OpponentFG3PA, "0.000")
                                End If

                                If statNum = 20 Then
                                    gString = Format(TeamStatsList.Item(TeamRanks(i)).OpponentFTM / TeamStatsList.Item(TeamRanks(i)).OpponentFTA, "0.000")
                                End If

                                If statNum = 21 Then
                                    gString = Format(TeamStatsList.Item(TeamRanks(i)).OpponentTurnovers / t, "0.0")
                                End If

                                ' The last column gets the team ID read back from TeamList, not
                                ' the TeamRanks string.
                                dStatNoStart.Rows.Add(sNo, t2, gString, TeamList.Item(TeamRanks(i)).TeamID)

                            Else

                                ' In totals mode the counts go straight into the String gString,
                                ' so they show as whole numbers without formatting.
                                If statNum = 1 Then
                                    gString = TeamStatsList.Item(TeamRanks(i)).TeamPoints
                                End If

                                If statNum = 2 Then
                                    gString = TeamStatsList.Item(TeamRanks(i)).TeamAssists
                                End If

                                If statNum = 3 Then
                                    ' The two rebound counts are added as numbers before the sum
                                    ' becomes text.
                                    gString = TeamStatsList.Item(TeamRanks(i)).TeamOffRebounds + _
                                        TeamStatsList.Item(TeamRanks(i)).TeamDefRebounds
                                End If

                                If statNum = 4 Then
                                    gString = TeamStatsList.Item(TeamRanks(i)).TeamBlocks
                                End If

                                If statNum = 5 Then
                                    gString = TeamStatsList.Item(TeamRanks(i)).TeamSteals
                                End If

                                If statNum = 6 Then
                                    gString = TeamStatsList.Item(TeamRanks(i)).TeamFGM
                                End If

                                If statNum = 7 Then
                                    gString = TeamStatsList.Item(TeamRanks(i)).TeamFG3PM
                                End If

                                If statNum = 8 Then
                                    gString = TeamStatsList.Item(TeamRanks(i)).TeamFTM
                                End If

                                If statNum = 9 Then
                                    gString = TeamStatsList.Item(TeamRanks(i)).TeamTurnovers
                                End If

                                If statNum = 13 Then
                                    gString = TeamStatsList.Item(TeamRanks(i)).OpponentPoints
                                End If

                                If statNum = 14 Then
                                    gString = TeamStatsList.Item(TeamRanks(i)).OpponentAssists
                                End If

                                If statNum = 15 Then
                                    gString = TeamStatsList.Item(TeamRanks(i)).OpponentOffRebounds + _
                                    TeamStatsList.Item(TeamRanks(i)).OpponentDefRebounds
                                End If

                                If statNum = 16 Then
                                    gString = TeamStatsList.Item(TeamRanks(i)).OpponentBlocks
                                End If

                                If statNum = 17 Then
                                    gString = TeamStatsList.Item(TeamRanks(i)).OpponentSteals
                                End If

                                If statNum = 18 Then
                                    gString = TeamStatsList.Item(TeamRanks(i)).OpponentFGM
                                End If

                                If statNum = 19 Then
                                    gString = TeamStatsList.Item(TeamRanks(i)).OpponentFG3PM
                                End If

                                If statNum = 20 Then
                                    gString = TeamStatsList.Item(TeamRanks(i)).OpponentFTM
                                End If

                                If statNum = 21 Then
                                    gString = TeamStatsList.Item(TeamRanks(i)).OpponentTurnovers
                                End If

                                dStatNoStart.Rows.Add(sNo, t2, gString, TeamList.Item(TeamRanks(i)).TeamID)

                            End If

                            If i = 1 Then
                                bFirst = True
                            End If

                        End If

                    End If

                Next i
            End If
        End If


    End Sub


    ''' <summary>
    ''' Ranks the teams of the selected conference (all teams when ConfNum is 0) by the stat named
    ''' in sType and writes their IDs into TeamRanks from index 1. Each team with at least one win
    ''' or loss is added to a clsSortedList as its team ID with a key built from its stat; teams
    ''' with no games are left out. After sorting, the IDs are copied front to back or back to
    ''' front, depending on statNum.
    ''' </summary>
    Public Sub SortTeamLeaders(ByRef sType As String)

        Dim tCount As Short
        Dim intIndex As Integer
        Dim slTeam As New clsSortedList
        Dim rTeam As clsTeamStat
        Dim wlPCT As Short

        ' The previous ranking is wiped first, since TeamRanks is shared by every caller on this
        ' form.
        Array.Clear(TeamRanks, 0, TeamRanks.Length)
        slTeam.Clear()

        intIndex = 1

        For tCount = 1 To TeamList.Count

            ' The empty Then branch skips teams outside the chosen conference. With ConfNum 0,
            ' every team passes.
            If Not ConfNum = 0 And Not ConfNum = TeamList.Item(tCount).ConferenceID Then
            Else
                ''' We want to skip teams with no games.
                wlPCT = TeamList.Item(tCount).Wins + TeamList.Item(tCount).Losses
                If Not wlPCT = 0 Then

                    ' The stats come from TeamStatsList at the same position as the team in
                    ' TeamList, so the two lists must stay in the same order.
                    rTeam = TeamStatsList.Item(tCount)

                    ' Keys are fixed-width text, so "085.3" sorts before "102.1" as text just as
                    ' it does as a number; unpadded, "85.3" would sort after it. Points per game
                    ' uses three integer digits, the other averages two, percentages use "0.000"
                    ' and totals five digits.
                    If sType = "PPG" Then
                        'Average 
                        slTeam.Add(rTeam.TeamID, Format(rTeam.TeamPoints / wlPCT, "000.0"))
                    ElseIf sType = "APG" Then
                        slTeam.Add(rTeam.TeamID, Format(rTeam.TeamAssists / wlPCT, "00.0"))
                    ElseIf sType = "RPG" Then
                        slTeam.Add(rTeam.TeamID, Format((rTeam.TeamOffRebounds + _
                            rTeam.TeamDefRebounds) / wlPCT, "00.0"))
                    ElseIf sType = "BPG" Then
                        slTeam.Add(rTeam.TeamID, Format(rTeam.TeamBlocks / wlPCT, "00.0"))
                    ElseIf sType = "SPG" Then
                        slTeam.Add(rTeam.TeamID, Format(rTeam.TeamSteals / wlPCT, "00.0"))
                    ElseIf sType = "FG%" Then
                        If rTeam.TeamFGA > 0 Then
                            slTeam.Add(rTeam.TeamID, Format(rTeam.TeamFGM / rTeam.TeamFGA, "0.000"))
                        Else
                            ' A team with no attempts gets key 0 instead of a formatted value.
                            slTeam.Add(rTeam.TeamID, 0)
                        End If
                    ElseIf sType = "3P%" Then
                        If rTeam.TeamFG3PA > 0 Then
                            slTeam.Add(rTeam.TeamID, Format(rTeam.TeamFG3PM / rTeam.TeamFG3PA, "0.000"))
                        Else
                            slTeam.Add(rTeam.TeamID, 0)
                        End If
                    ElseIf sType = "FT%" Then
                        If rTeam.TeamFTA > 0 Then
                            slTeam.Add(rTeam.TeamID, Format(rTeam.TeamFTM / rTeam.TeamFTA, "0.000"))
                        Else
                            slTeam.Add(rTeam.TeamID, 0)
                        End If
                    ElseIf sType = "TOPG" Then
                        slTeam.Add(rTeam.TeamID, Format(rTeam.TeamTurnovers / wlPCT, "00.0"))

                    ElseIf sType = "OppPPG" Then
                        'Average 
                        slTeam.Add(rTeam.TeamID, Format(rTeam.OpponentPoints / wlPCT, "000.0"))
                    ElseIf sType = "OppAPG" Then
                        slTeam.Add(rTeam.TeamID, Format(rTeam.OpponentAssists / wlPCT, "00.0"))
                    ElseIf sType = "OppRPG" Then
                        slTeam.Add(rTeam.TeamID, Format((rTeam.OpponentOffRebounds + _
                            rTeam.OpponentDefRebounds) / wlPCT, "00.0"))
                    ElseIf sType = "OppBPG" Then
                        slTeam.Add(rTeam.TeamID, Format(rTeam.OpponentBlocks / wlPCT, "00.0"))
                    ElseIf sType = "OppSPG" Then
                        slTeam.Add(rTeam.TeamID, Format(rTeam.OpponentSteals / wlPCT, "00.0"))
                    ElseIf sType = "OppFG%" Then
                        slTeam.Add(rTeam.TeamID, Format(rTeam.OpponentFGM / rTeam.OpponentFGA, "0.000"))
                    ElseIf sType = "Opp3P%" Then
                        slTeam.Add(rTeam.TeamID, Format(rTeam.OpponentFG3PM / rTeam.OpponentFG3PA, "0.000"))
                    ElseIf sType = "OppFT%" Then
                        slTeam.Add(rTeam.TeamID, Format(rTeam.OpponentFTM / rTeam.OpponentFTA, "0.000"))
                    ElseIf sType = "OppTOPG" Then
                        slTeam.Add(rTeam.TeamID, Format(rTeam.OpponentTurnovers / wlPCT, "00.0"))

                    ElseIf sType = "Points" Then
                        ' Totals keys ignore games played and are padded to five digits; for
                        ' example, 1850 points becomes "01850".
                        slTeam.Add(rTeam.TeamID, Format(rTeam.TeamPoints, "00000"))
                    ElseIf sType = "Assists" Then
                        slTeam.Add(rTeam.TeamID, Format(rTeam.TeamAssists, "00000"))
                    ElseIf sType = "Rebounds" Then
                        slTeam.Add(rTeam.TeamID, Format(rTeam.TeamOffRebounds + _
                            rTeam.TeamDefRebounds, "00000"))
                    ElseIf sType = "Blocks" Then
                        slTeam.Add(rTeam.TeamID, Format(rTeam.TeamBlocks, "00000"))
                    ElseIf sType = "Steals" Then
                        slTeam.Add(rTeam.TeamID, Format(rTeam.TeamSteals, "00000"))
                    ElseIf sType = "FGM" Then
                        slTeam.Add(rTeam.TeamID, Format(rTeam.TeamFGM, "00000"))
                    ElseIf sType = "3PM" Then
                        slTeam.Add(rTeam.TeamID, Format(rTeam.TeamFG3PM, "00000"))
                    ElseIf sType = "FTM" Then
                        slTeam.Add(rTeam.TeamID, Format(rTeam.TeamFTM, "00000"))
                    ElseIf sType = "Turnovers" Then
                        slTeam.Add(rTeam.TeamID, Format(rTeam.TeamTurnovers, "00000"))
                    ElseIf sType = "OppPoints" Then
                        slTeam.Add(rTeam.TeamID, Format(rTeam.OpponentPoints, "00000"))
                    ElseIf sType = "OppAssists" Then
                        slTeam.Add(rTeam.TeamID, Format(rTeam.OpponentAssists, "00000"))
                    ElseIf sType = "OppRebounds" Then
                        slTeam.Add(rTeam.TeamID, Format(rTeam.OpponentOffRebounds + _
                            rTeam.OpponentDefRebounds, "00000"))
                    ElseIf sType = "OppBlocks" Then
                        slTeam.Add(rTeam.TeamID, Format(rTeam.OpponentBlocks, "00000"))
                    ElseIf sType = "OppSteals" Then
                        slTeam.Add(rTeam.TeamID, Format(rTeam.OpponentSteals, "00000"))
                    ElseIf sType = "OppFGM" Then
                        slTeam.Add(rTeam.TeamID, Format(rTeam.OpponentFGM, "00000"))
                    ElseIf sType = "Opp3PM" Then
                        slTeam.Add(rTeam.TeamID, Format(rTeam.OpponentFG3PM, "00000"))
                    ElseIf sType = "OppFTM" Then
                        slTeam.Add(rTeam.TeamID, Format(rTeam.OpponentFTM, "00000"))
                    ElseIf sType = "OppTurnovers" Then
                        slTeam.Add(rTeam.TeamID, Format(rTeam.OpponentTurnovers, "00000"))
                    End If

                    rTeam = Nothing
                    intIndex = intIndex + 1

                End If
            End If

        Next tCount

        ' Now sort the list.
        Application.DoEvents()
        slTeam.Sort()

        ' Slots 1 to TeamList.Count are set to "0" so that slots past the last ranked team read as
        ' empty to fillStats and fillStatNumbers. Array.Clear above had left them Nothing.
        For tCount = 1 To TeamList.Count
            TeamRanks(tCount) = 0
        Next

        ' The direction comes from the form-wide statNum, not from sType. For codes 9 and above
        ' other than 21, slTeam is read front to back; for 21 and codes below 9, it is read back
        ' to front. Example: with three entries, the back-to-front branch puts items 3, 2, 1 into
        ' TeamRanks(1), (2) and (3).
        If statNum >= 9 And Not statNum = 21 Then
            intIndex = 1
            For tCount = 1 To slTeam.Count
                TeamRanks(tCount) = slTeam.Item(intIndex)
                intIndex = intIndex + 1
            Next tCount
        Else
            ' Use the reverse index.
            intIndex = slTeam.Count
            For tCount = 1 To slTeam.Count
                TeamRanks(tCount) = slTeam.Item(intIndex)
                intIndex = intIndex - 1
            Next tCount
        End If

    End Sub


    Private Sub PPGGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles PPGGrid.CellDoubleClick
        ' Only the "View Complete Leaders" row opens the full ranking. SelectedIndex is a position
        ' in whatever list cmbStat holds right now, not a statNum. Setting it raises
        ' cmbStat_SelectedIndexChanged, which refills the full grid before the panel is shown.
        ' The positions in these handlers are those of the per-game list (1 Points Per Game to 6
        ' FG%), the figures the leader grids show, so statPerGame loads that list first.
        If e.RowIndex = 5 Then
            ' statPerGame does not touch the team/opponent boxes. With chkOppTeam checked, the
            ' selection below becomes 1 + 12 = 13, so the panel opens on opponents' points per
            ' game.
            Call statPerGame()
            cmbStat.SelectedIndex = 1
            fraStats.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' FG% is at index 6 in the per-game list. With chkOppTeam checked, setStatNum turns it into
    ''' 18, the opponents' field-goal percentage.
    ''' </summary>
    Private Sub FGPGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FGPGrid.CellDoubleClick
        If e.RowIndex = 5 Then
            Call statPerGame()
            cmbStat.SelectedIndex = 6
            fraStats.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Assists Per Game is at index 2 in the per-game list.
    ''' </summary>
    Private Sub APGGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles APGGrid.CellDoubleClick
        If e.RowIndex = 5 Then
            Call statPerGame()
            cmbStat.SelectedIndex = 2
            fraStats.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Rebounds Per Game is at index 3 in the per-game list, matching the offensive-plus-defensive
    ''' total shown in the leader grid.
    ''' </summary>
    Private Sub RPGGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles RPGGrid.CellDoubleClick
        If e.RowIndex = 5 Then
            Call statPerGame()
            cmbStat.SelectedIndex = 3
            fraStats.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Blocks Per Game is at index 4 in the per-game list.
    ''' </summary>
    Private Sub BPGGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles BPGGrid.CellDoubleClick
        If e.RowIndex = 5 Then
            Call statPerGame()
            cmbStat.SelectedIndex = 4
            fraStats.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Steals Per Game is at index 5 in the per-game list.
    ''' </summary>
    Private Sub SPGGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles SPGGrid.CellDoubleClick
        If e.RowIndex = 5 Then
            Call statPerGame()
            cmbStat.SelectedIndex = 5
            fraStats.Visible = True
        End If
    End Sub

   
End Class
