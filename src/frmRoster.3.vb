' Runtime setup for the roster form, plus the handlers for its conference, team and offense
' combos. SetupPage gathers the panel control arrays and wires one shared handler per event to
' each element. It also defines the column layout of every DataTable and binds each table to its
' grid through a BindingSource. The conference combo rebuilds TeamVectors in sorted order and
' rebinds the team combo, whose handler sets the loaded team and calls LoadRoster once
' blnEventsReady is set. The two offense-mix combos keep NormalOff and TransOff summing to 100,
' using eventMode as a re-entry guard.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmRoster
    Inherits LoadOnceForm
    ''' <summary>
    ''' Runs once. The grid column widths below index columns by position, so they depend on the
    ''' exact order of each Columns.Add sequence. Adding or reordering a table column shifts every
    ''' later index in that block.
    ''' </summary>
    Public Sub SetupPage()
        Dim i As Short
        Dim tmname(4) As String

        ' Each lookup gathers the labels in fraSubMatrix whose names start with the given prefix
        ' into an array. The loops below read elements 1 to 5, so each returned array must hold
        ' those indices.
        labOn1No = ControlArrayUtils.getControlArrayPanel(Me, fraSubMatrix, "labPGNum", "")
        labOn1 = ControlArrayUtils.getControlArrayPanel(Me, fraSubMatrix, "labPGName", "")
        labOn2No = ControlArrayUtils.getControlArrayPanel(Me, fraSubMatrix, "labSGNum", "")
        labOn2 = ControlArrayUtils.getControlArrayPanel(Me, fraSubMatrix, "labSGName", "")
        labOn3No = ControlArrayUtils.getControlArrayPanel(Me, fraSubMatrix, "labSFNum", "")
        labOn3 = ControlArrayUtils.getControlArrayPanel(Me, fraSubMatrix, "labSFName", "")
        labOn4No = ControlArrayUtils.getControlArrayPanel(Me, fraSubMatrix, "labPFNum", "")
        labOn4 = ControlArrayUtils.getControlArrayPanel(Me, fraSubMatrix, "labPFName", "")
        labOn5No = ControlArrayUtils.getControlArrayPanel(Me, fraSubMatrix, "labCNum", "")
        labOn5 = ControlArrayUtils.getControlArrayPanel(Me, fraSubMatrix, "labCName", "")

        ' The depth-chart arrays are read at indices 1 to 15 below, and the two strategy text-box
        ' arrays at indices 1 to 10.
        labCPPlayer = ControlArrayUtils.getControlArrayPanel(Me, fraDepthChart, "labPlayer", "")
        chkCPPG = ControlArrayUtils.getControlArrayPanel(Me, fraDepthChart, "chkPG", "")
        chkCPSG = ControlArrayUtils.getControlArrayPanel(Me, fraDepthChart, "chkSG", "")
        chkCPSF = ControlArrayUtils.getControlArrayPanel(Me, fraDepthChart, "chkSF", "")
        chkCPPF = ControlArrayUtils.getControlArrayPanel(Me, fraDepthChart, "chkPF", "")
        chkCPC = ControlArrayUtils.getControlArrayPanel(Me, fraDepthChart, "chkC", "")
        txtCPSubOut = ControlArrayUtils.getControlArrayPanel(Me, fraDepthChart, "txtSubOut", "")
        proffset = ControlArrayUtils.getControlArrayPanel(Me, fraStrategies, "txtOffSet", "")
        prdefset = ControlArrayUtils.getControlArrayPanel(Me, fraStrategies, "txtDefSet", "")

        For i = 1 To 5
            ' Going to screen coordinates and back through the same form returns the same point,
            ' so the label keeps its numeric Location. After the next line that Location is
            ' measured from fraSubMatrix's client area.
            labOn1No(i).Location = Me.PointToClient(Me.PointToScreen(labOn1No(i).Location))
            ' Setting Parent moves the label out of its previous container and into fraSubMatrix's
            ' Controls collection.
            labOn1No(i).Parent = Me.fraSubMatrix
            labOn2No(i).Location = Me.PointToClient(Me.PointToScreen(labOn2No(i).Location))
            labOn2No(i).Parent = Me.fraSubMatrix
            labOn3No(i).Location = Me.PointToClient(Me.PointToScreen(labOn3No(i).Location))
            labOn3No(i).Parent = Me.fraSubMatrix
            labOn4No(i).Location = Me.PointToClient(Me.PointToScreen(labOn4No(i).Location))
            labOn4No(i).Parent = Me.fraSubMatrix
            labOn5No(i).Location = Me.PointToClient(Me.PointToScreen(labOn5No(i).Location))
            labOn5No(i).Parent = Me.fraSubMatrix
        Next i

        ' These three caption labels get the same Location round trip and are then placed inside
        ' fraStrategies.
        labOffSets.Location = Me.PointToClient(Me.PointToScreen(labOffSets.Location))
        labOffSets.Parent = fraStrategies
        labDefSets.Location = Me.PointToClient(Me.PointToScreen(labDefSets.Location))
        labDefSets.Parent = fraStrategies
        labPressSets.Location = Me.PointToClient(Me.PointToScreen(labPressSets.Location))
        labPressSets.Parent = fraStrategies

        ' Each of the five number-label arrays gets its own DragOver and DragDrop handler, shared
        ' by all five labels in that array. The handler names do not follow the event: for
        ' example, labOn4No's DragOver goes to frmRoster_DragDrop_2 and its DragDrop goes to
        ' frmRoster_DragEnter. Trace behavior by these AddHandler lines, not by the names.
        For i = 1 To 5
            AddHandler labOn1No(i).DragOver, AddressOf Me.PGLabel_DragOver
            AddHandler labOn2No(i).DragOver, AddressOf Me.SGLabel_DragOver
            AddHandler labOn3No(i).DragOver, AddressOf Me.frmRoster_DragDrop
            AddHandler labOn4No(i).DragOver, AddressOf Me.frmRoster_DragDrop_2
            AddHandler labOn5No(i).DragOver, AddressOf Me.seSF_DragDrop

            AddHandler labOn1No(i).DragDrop, AddressOf Me.PGLabel_DragDrop
            AddHandler labOn2No(i).DragDrop, AddressOf Me.SGLabel_DragDrop
            AddHandler labOn3No(i).DragDrop, AddressOf Me.SFLabel_DragDrop
            AddHandler labOn4No(i).DragDrop, AddressOf Me.frmRoster_DragEnter
            AddHandler labOn5No(i).DragDrop, AddressOf Me.frmRoster_DragEnter_2
        Next i

        ' All 15 depth-chart rows share one handler per event. Double-click goes to
        ' SeText_DragEnter, DragOver to SeText_DragDrop, and DragDrop to SeText_DragOver.
        For i = 1 To 15
            AddHandler labCPPlayer(i).DoubleClick, AddressOf Me.SeText_DragEnter
            AddHandler labCPPlayer(i).DragOver, AddressOf Me.SeText_DragDrop
            AddHandler labCPPlayer(i).DragDrop, AddressOf Me.SeText_DragOver

            ' TextChanged fires on every edit of a sub-out box, not only when the box loses focus.
            AddHandler txtCPSubOut(i).TextChanged, AddressOf Me.seSubOut_TextChanged

            ' Each position column of checkboxes has its own CheckedChanged handler, shared across
            ' all 15 rows.
            AddHandler chkCPPG(i).CheckedChanged, AddressOf Me.sePG_CheckedChanged
            AddHandler chkCPSG(i).CheckedChanged, AddressOf Me.seSF_CheckedChanged
            AddHandler chkCPSF(i).CheckedChanged, AddressOf Me.sePG_CheckedChanged_2
            AddHandler chkCPPF(i).CheckedChanged, AddressOf Me.SeLG_CheckedChanged
            AddHandler chkCPC(i).CheckedChanged, AddressOf Me.seC_CheckedChanged
        Next i

        For i = 1 To 10
            ' The handlers named for LostFocus are attached to TextChanged, so they run on each
            ' keystroke in the ten offense and ten defense set boxes.
            AddHandler proffset(i).TextChanged, AddressOf Me.TextBox_LostFocus_Sets_Offense
            AddHandler prdefset(i).TextChanged, AddressOf Me.TextBox_LostFocus_Sets_Defense
        Next i

        ' Roster layout: indices 0 to 7 are shown (Num, Pos, Name, HT, WT, Exp, GPA, From).
        ' Indices 8 to 13 (id, posid, dht, dwt, dexp, lname) are hidden by the loop further down.
        RosterPage.Columns.Add("Num", GetType(Short))
        RosterPage.Columns.Add("Pos", GetType(String))
        RosterPage.Columns.Add("Name", GetType(String))
        RosterPage.Columns.Add("HT", GetType(String))
        RosterPage.Columns.Add("WT", GetType(String))
        RosterPage.Columns.Add("Exp", GetType(String))
        RosterPage.Columns.Add("GPA", GetType(String))
        RosterPage.Columns.Add("From", GetType(String))
        RosterPage.Columns.Add("id", GetType(Integer))
        RosterPage.Columns.Add("posid", GetType(Short))
        RosterPage.Columns.Add("dht", GetType(Short))
        RosterPage.Columns.Add("dwt", GetType(Short))
        RosterPage.Columns.Add("dexp", GetType(Short))
        RosterPage.Columns.Add("lname", GetType(String))

        ' The grid builds its columns from the bound table, so GeneralGrid.Columns.Item(n) exists
        ' only after this binding. The width settings must stay below it.
        GeneralGridSource.DataSource = RosterPage
        GeneralGrid.DataSource = GeneralGridSource

        GeneralGrid.Columns.Item(0).Width = 30
        GeneralGrid.Columns.Item(1).Width = 30
        GeneralGrid.Columns.Item(2).Width = 186
        GeneralGrid.Columns.Item(3).Width = 61
        GeneralGrid.Columns.Item(4).Width = 58
        GeneralGrid.Columns.Item(5).Width = 82
        GeneralGrid.Columns.Item(6).Width = 52
        GeneralGrid.Columns.Item(7).Width = 186
        For i = 8 To 13
            ' Hidden columns are shrunk to their minimum width before they are hidden, so they
            ' take no space if made visible again.
            GeneralGrid.Columns.Item(i).Width = GeneralGrid.Columns.Item(i).MinimumWidth
            GeneralGrid.Columns.Item(i).Visible = False
        Next i

        ' Name (2) and GPA (6) are left-aligned in both the header and the cell template; every
        ' other column keeps its default alignment.
        GeneralGrid.Columns.Item(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        GeneralGrid.Columns.Item(2).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        GeneralGrid.Columns.Item(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        GeneralGrid.Columns.Item(6).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft


        ' Ratings layout has 22 columns. Pos and Name are at 0 and 1, and the thirteen Short
        ' ratings FGI through ATH are at 2 to 16. The tail is pid 17, posid 18, lname 19, OVR 20
        ' and rating 21.
        RatingsPage.Columns.Add("Pos", GetType(String))
        RatingsPage.Columns.Add("Name", GetType(String))
        RatingsPage.Columns.Add("FGI", GetType(Short))
        RatingsPage.Columns.Add("FGJ", GetType(Short))
        RatingsPage.Columns.Add("FT", GetType(Short))
        RatingsPage.Columns.Add("SCR", GetType(Short))
        RatingsPage.Columns.Add("PAS", GetType(Short))
        RatingsPage.Columns.Add("HDL", GetType(Short))
        RatingsPage.Columns.Add("ORB", GetType(Short))
        RatingsPage.Columns.Add("DRB", GetType(Short))
        RatingsPage.Columns.Add("DEF", GetType(Short))
        RatingsPage.Columns.Add("BLK", GetType(Short))
        RatingsPage.Columns.Add("STL", GetType(Short))
        RatingsPage.Columns.Add("DRFL", GetType(Short))
        RatingsPage.Columns.Add("DI", GetType(Short))
        RatingsPage.Columns.Add("IQ", GetType(Short))
        RatingsPage.Columns.Add("ATH", GetType(Short))
        RatingsPage.Columns.Add("pid", GetType(Short))
        RatingsPage.Columns.Add("posid", GetType(Short))
        RatingsPage.Columns.Add("lname", GetType(String))
        RatingsPage.Columns.Add("OVR", GetType(String))
        RatingsPage.Columns.Add("rating", GetType(Short))

        RatingsGridSource.DataSource = RatingsPage
        RatingsGrid.DataSource = RatingsGridSource

        RatingsGrid.Columns.Item(0).Width = 25
        RatingsGrid.Columns.Item(1).Width = 110
        RatingsGrid.Columns.Item(2).Width = 34
        RatingsGrid.Columns.Item(3).Width = 34
        ' Indices 4 to 16 cover the eleven ratings from FT to ATH, each set to a width of 32.
        For i = 4 To 16
            RatingsGrid.Columns.Item(i).Width = 32
        Next i
        RatingsGrid.Columns.Item(17).Width = RatingsGrid.Columns.Item(17).MinimumWidth
        RatingsGrid.Columns.Item(18).Width = RatingsGrid.Columns.Item(18).MinimumWidth
        RatingsGrid.Columns.Item(19).Width = RatingsGrid.Columns.Item(19).MinimumWidth
        ' OVR (20) is the only tail column left visible. It is a String column, while the Short
        ' rating next to it (21) is hidden.
        RatingsGrid.Columns.Item(20).Width = 93
        RatingsGrid.Columns.Item(21).Width = RatingsGrid.Columns.Item(21).MinimumWidth
        RatingsGrid.Columns.Item(17).Visible = False
        RatingsGrid.Columns.Item(18).Visible = False
        RatingsGrid.Columns.Item(19).Visible = False
        RatingsGrid.Columns.Item(21).Visible = False

        RatingsGrid.Columns.Item(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        RatingsGrid.Columns.Item(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        RatingsGrid.Columns.Item(20).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        RatingsGrid.Columns.Item(20).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft


        ' Each text stat at index 3 to 15 has a hidden Double twin 14 places later. For example,
        ' PTS at 4 pairs with dPTS at 18, and TECH at 15 pairs with dTECH at 29. GP and GS are
        ' already Short and have no twin. pid sits at 16 and lname at 30.
        StatsPage1.Columns.Add("Name", GetType(String))
        StatsPage1.Columns.Add("GP", GetType(Short))
        StatsPage1.Columns.Add("GS", GetType(Short))
        StatsPage1.Columns.Add("MIN", GetType(String))
        StatsPage1.Columns.Add("PTS", GetType(String))
        StatsPage1.Columns.Add("ORB", GetType(String))
        StatsPage1.Columns.Add("DRB", GetType(String))
        StatsPage1.Columns.Add("TOT", GetType(String))
        StatsPage1.Columns.Add("AST", GetType(String))
        StatsPage1.Columns.Add("STL", GetType(String))
        StatsPage1.Columns.Add("BLK", GetType(String))
        StatsPage1.Columns.Add("TO", GetType(String))
        StatsPage1.Columns.Add("A/TO", GetType(String))
        StatsPage1.Columns.Add("PF", GetType(String))
        StatsPage1.Columns.Add("CHRG", GetType(String))
        StatsPage1.Columns.Add("TECH", GetType(String))
        StatsPage1.Columns.Add("pid", GetType(Short))
        StatsPage1.Columns.Add("dMIN", GetType(Double))
        StatsPage1.Columns.Add("dPTS", GetType(Double))
        StatsPage1.Columns.Add("dORB", GetType(Double))
        StatsPage1.Columns.Add("dDRB", GetType(Double))
        StatsPage1.Columns.Add("dTOT", GetType(Double))
        StatsPage1.Columns.Add("dAST", GetType(Double))
        StatsPage1.Columns.Add("dSTL", GetType(Double))
        StatsPage1.Columns.Add("dBLK", GetType(Double))
        StatsPage1.Columns.Add("dTO", GetType(Double))
        StatsPage1.Columns.Add("dA/TO", GetType(Double))
        StatsPage1.Columns.Add("dPF", GetType(Double))
        StatsPage1.Columns.Add("dCHRG", GetType(Double))
        StatsPage1.Columns.Add("dTECH", GetType(Double))
        StatsPage1.Columns.Add("lname", GetType(String))

        StatsGrid1Source.DataSource = StatsPage1
        StatsGrid1.DataSource = StatsGrid1Source

        StatsGrid1.Columns.Item(0).Width = 135
        StatsGrid1.Columns.Item(1).Width = 35
        StatsGrid1.Columns.Item(2).Width = 37
        StatsGrid1.Columns.Item(3).Width = 43
        StatsGrid1.Columns.Item(4).Width = 36
        StatsGrid1.Columns.Item(5).Width = 36
        StatsGrid1.Columns.Item(6).Width = 35
        StatsGrid1.Columns.Item(7).Width = 35
        StatsGrid1.Columns.Item(8).Width = 35
        StatsGrid1.Columns.Item(9).Width = 37
        StatsGrid1.Columns.Item(10).Width = 35
        StatsGrid1.Columns.Item(11).Width = 34
        StatsGrid1.Columns.Item(12).Width = 42
        StatsGrid1.Columns.Item(13).Width = 33
        StatsGrid1.Columns.Item(14).Width = 40
        StatsGrid1.Columns.Item(15).Width = 40
        ' Indices 16 to 30 hide pid, all thirteen Double twins and lname.
        For i = 16 To 30
            StatsGrid1.Columns.Item(i).Width = StatsGrid1.Columns.Item(i).MinimumWidth
            StatsGrid1.Columns.Item(i).Visible = False
        Next i

        StatsGrid1.Columns.Item(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        StatsGrid1.Columns.Item(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' TECH (15) is the last visible column and is left-aligned like Name.
        StatsGrid1.Columns.Item(15).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        StatsGrid1.Columns.Item(15).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft


        ' Fifteen text columns from FGM (1) to FGJ% (15) each have a hidden Double twin 16 places
        ' later. For example, FG% at 3 pairs with dFG% at 19. pid sits at 16 and lname at 32.
        StatsPage2.Columns.Add("Name", GetType(String))
        StatsPage2.Columns.Add("FGM", GetType(String))
        StatsPage2.Columns.Add("FGA", GetType(String))
        StatsPage2.Columns.Add("FG%", GetType(String))
        StatsPage2.Columns.Add("3PM", GetType(String))
        StatsPage2.Columns.Add("3PA", GetType(String))
        StatsPage2.Columns.Add("3P%", GetType(String))
        StatsPage2.Columns.Add("FTM", GetType(String))
        StatsPage2.Columns.Add("FTA", GetType(String))
        StatsPage2.Columns.Add("FT%", GetType(String))
        StatsPage2.Columns.Add("FGIM", GetType(String))
        StatsPage2.Columns.Add("FGIA", GetType(String))
        StatsPage2.Columns.Add("FGI%", GetType(String))
        StatsPage2.Columns.Add("FGJM", GetType(String))
        StatsPage2.Columns.Add("FGJA", GetType(String))
        StatsPage2.Columns.Add("FGJ%", GetType(String))
        StatsPage2.Columns.Add("pid", GetType(Short))
        StatsPage2.Columns.Add("dFGM", GetType(Double))
        StatsPage2.Columns.Add("dFGA", GetType(Double))
        StatsPage2.Columns.Add("dFG%", GetType(Double))
        StatsPage2.Columns.Add("d3PM", GetType(Double))
        StatsPage2.Columns.Add("d3PA", GetType(Double))
        StatsPage2.Columns.Add("d3P%", GetType(Double))
        StatsPage2.Columns.Add("dFTM", GetType(Double))
        StatsPage2.Columns.Add("dFTA", GetType(Double))
        StatsPage2.Columns.Add("dFT%", GetType(Double))
        StatsPage2.Columns.Add("dFGIM", GetType(Double))
        StatsPage2.Columns.Add("dFGIA", GetType(Double))
        StatsPage2.Columns.Add("dFGI%", GetType(Double))
        StatsPage2.Columns.Add("dFGJM", GetType(Double))
        StatsPage2.Columns.Add("dFGJA", GetType(Double))
        StatsPage2.Columns.Add("dFGJ%", GetType(Double))
        StatsPage2.Columns.Add("lname", GetType(String))

        StatsGrid2Source.DataSource = StatsPage2
        StatsGrid2.DataSource = StatsGrid2Source

        StatsGrid2.Columns.Item(0).Width = 135
        StatsGrid2.Columns.Item(1).Width = 35
        StatsGrid2.Columns.Item(2).Width = 37
        StatsGrid2.Columns.Item(3).Width = 35
        StatsGrid2.Columns.Item(4).Width = 38
        StatsGrid2.Columns.Item(5).Width = 38
        StatsGrid2.Columns.Item(6).Width = 35
        StatsGrid2.Columns.Item(7).Width = 35
        StatsGrid2.Columns.Item(8).Width = 35
        StatsGrid2.Columns.Item(9).Width = 37
        StatsGrid2.Columns.Item(10).Width = 37
        StatsGrid2.Columns.Item(11).Width = 35
        StatsGrid2.Columns.Item(12).Width = 38
        StatsGrid2.Columns.Item(13).Width = 37
        StatsGrid2.Columns.Item(14).Width = 37
        StatsGrid2.Columns.Item(15).Width = 45
        ' Indices 16 to 32 hide pid, the fifteen Double twins and lname.
        For i = 16 To 32
            StatsGrid2.Columns.Item(i).Width = StatsGrid2.Columns.Item(i).MinimumWidth
            StatsGrid2.Columns.Item(i).Visible = False
        Next i

        StatsGrid2.Columns.Item(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        StatsGrid2.Columns.Item(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        StatsGrid2.Columns.Item(15).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        StatsGrid2.Columns.Item(15).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft


        ' Thirteen text columns from ON (1) to A/TCH (13) each have a Double twin 14 places later;
        ' for example, NET at 3 pairs with dNET at 17. pid sits at 14 and lname at 28.
        StatsPage3.Columns.Add("Name", GetType(String))

        StatsPage3.Columns.Add("ON", GetType(String))
        StatsPage3.Columns.Add("OFF", GetType(String))
        StatsPage3.Columns.Add("NET", GetType(String))

        StatsPage3.Columns.Add("DRVS", GetType(String))
        StatsPage3.Columns.Add("DRVF", GetType(String))
        StatsPage3.Columns.Add("STP%", GetType(String))

        StatsPage3.Columns.Add("TOFC", GetType(String))
        StatsPage3.Columns.Add("PTAL", GetType(String))
        StatsPage3.Columns.Add("SHTF", GetType(String))
        StatsPage3.Columns.Add("PA/SF", GetType(String))

        StatsPage3.Columns.Add("TCHS", GetType(String))
        StatsPage3.Columns.Add("TO/TCH", GetType(String))
        StatsPage3.Columns.Add("A/TCH", GetType(String))


        StatsPage3.Columns.Add("pid", GetType(Short))
        StatsPage3.Columns.Add("dON", GetType(Double))
        StatsPage3.Columns.Add("dOFF", GetType(Double))
        StatsPage3.Columns.Add("dNET", GetType(Double))
        StatsPage3.Columns.Add("dDRVS", GetType(Double))
        StatsPage3.Columns.Add("dDRVF", GetType(Double))
        StatsPage3.Columns.Add("dSTP%", GetType(Double))
        StatsPage3.Columns.Add("dTOFC", GetType(Double))
        StatsPage3.Columns.Add("dPTAL", GetType(Double))
        StatsPage3.Columns.Add("dSHTF", GetType(Double))
        StatsPage3.Columns.Add("dPA/SF", GetType(Double))
        StatsPage3.Columns.Add("dTCHS", GetType(Double))
        StatsPage3.Columns.Add("dTO/TCH", GetType(Double))
        StatsPage3.Columns.Add("dA/TCH", GetType(Double))

        StatsPage3.Columns.Add("lname", GetType(String))

        StatsGrid3Source.DataSource = StatsPage3
        StatsGrid3.DataSource = StatsGrid3Source

        StatsGrid3.Columns.Item(0).Width = 135
        StatsGrid3.Columns.Item(1).Width = 38
        StatsGrid3.Columns.Item(2).Width = 42
        StatsGrid3.Columns.Item(3).Width = 42
        StatsGrid3.Columns.Item(4).Width = 42
        StatsGrid3.Columns.Item(5).Width = 46
        StatsGrid3.Columns.Item(6).Width = 48
        StatsGrid3.Columns.Item(7).Width = 41
        StatsGrid3.Columns.Item(8).Width = 41
        StatsGrid3.Columns.Item(9).Width = 41
        StatsGrid3.Columns.Item(10).Width = 36
        StatsGrid3.Columns.Item(11).Width = 40
        StatsGrid3.Columns.Item(12).Width = 43
        StatsGrid3.Columns.Item(13).Width = 51
        ' Indices 14 to 28 hide pid, the thirteen Double twins and lname. The visible range ends
        ' at A/TCH (13), which is left-aligned below.
        For i = 14 To 28
            StatsGrid3.Columns.Item(i).Width = StatsGrid3.Columns.Item(i).MinimumWidth
            StatsGrid3.Columns.Item(i).Visible = False
        Next i

        StatsGrid3.Columns.Item(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        StatsGrid3.Columns.Item(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        StatsGrid3.Columns.Item(13).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        StatsGrid3.Columns.Item(13).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft


        ' Team stats have no pid or lname. Sixteen text columns from PPG (1) to PTS/100 POSS (16)
        ' each have a Double twin 16 places later, at indices 17 to 32.
        TeamStats.Columns.Add("Team", GetType(String))
        TeamStats.Columns.Add("PPG", GetType(String))
        TeamStats.Columns.Add("FGM", GetType(String))
        TeamStats.Columns.Add("FGA", GetType(String))
        TeamStats.Columns.Add("FG%", GetType(String))
        TeamStats.Columns.Add("3PM", GetType(String))
        TeamStats.Columns.Add("3PA", GetType(String))
        TeamStats.Columns.Add("3P%", GetType(String))
        TeamStats.Columns.Add("FTM", GetType(String))
        TeamStats.Columns.Add("FTA", GetType(String))
        TeamStats.Columns.Add("FT%", GetType(String))
        TeamStats.Columns.Add("APG", GetType(String))
        TeamStats.Columns.Add("RPG", GetType(String))
        TeamStats.Columns.Add("BPG", GetType(String))
        TeamStats.Columns.Add("SPG", GetType(String))
        TeamStats.Columns.Add("TOPG", GetType(String))
        TeamStats.Columns.Add("PTS/100 POSS", GetType(String))

        TeamStats.Columns.Add("dPPG", GetType(Double))
        TeamStats.Columns.Add("dFGM", GetType(Double))
        TeamStats.Columns.Add("dFGA", GetType(Double))
        TeamStats.Columns.Add("dFG%", GetType(Double))
        TeamStats.Columns.Add("d3PM", GetType(Double))
        TeamStats.Columns.Add("d3PA", GetType(Double))
        TeamStats.Columns.Add("d3P%", GetType(Double))
        TeamStats.Columns.Add("dFTM", GetType(Double))
        TeamStats.Columns.Add("dFTA", GetType(Double))
        TeamStats.Columns.Add("dFT%", GetType(Double))
        TeamStats.Columns.Add("dAPG", GetType(Double))
        TeamStats.Columns.Add("dRPG", GetType(Double))
        TeamStats.Columns.Add("dBPG", GetType(Double))
        TeamStats.Columns.Add("dSPG", GetType(Double))
        TeamStats.Columns.Add("dTOPG", GetType(Double))
        TeamStats.Columns.Add("dPTS/100 POSS", GetType(Double))

        TeamStatsGridSource.DataSource = TeamStats
        TeamStatsGrid.DataSource = TeamStatsGridSource

        TeamStatsGrid.Columns.Item(0).Width = 72
        TeamStatsGrid.Columns.Item(1).Width = 37
        TeamStatsGrid.Columns.Item(2).Width = 37
        TeamStatsGrid.Columns.Item(3).Width = 33
        TeamStatsGrid.Columns.Item(4).Width = 38
        TeamStatsGrid.Columns.Item(5).Width = 36
        TeamStatsGrid.Columns.Item(6).Width = 35
        TeamStatsGrid.Columns.Item(7).Width = 37
        TeamStatsGrid.Columns.Item(8).Width = 35
        TeamStatsGrid.Columns.Item(9).Width = 36
        TeamStatsGrid.Columns.Item(10).Width = 37
        TeamStatsGrid.Columns.Item(11).Width = 37
        TeamStatsGrid.Columns.Item(12).Width = 37
        TeamStatsGrid.Columns.Item(13).Width = 35
        TeamStatsGrid.Columns.Item(14).Width = 35
        TeamStatsGrid.Columns.Item(15).Width = 41
        TeamStatsGrid.Columns.Item(16).Width = 70
        ' Indices 17 to 32 are exactly the sixteen Double twins, all hidden.
        For i = 17 To 32
            TeamStatsGrid.Columns.Item(i).Width = TeamStatsGrid.Columns.Item(i).MinimumWidth
            TeamStatsGrid.Columns.Item(i).Visible = False
        Next i

        TeamStatsGrid.Columns.Item(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        TeamStatsGrid.Columns.Item(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
    End Sub
    ''' <summary>
    ''' Rebuilds the team combo for the chosen conference. It then restores the previously loaded
    ''' team if that team is in the conference; otherwise the first team stays selected.
    ''' </summary>
    Private Sub cmbConferences_SelectedIndexChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmbConferences.SelectedIndexChanged
        Dim i As Short
        Dim x As Short
        ' Both arrays are used from index 1, so a conference can hold at most 18 teams before
        ' these writes run past the end.
        Dim tmname(18) As String
        Dim tmid(18) As Short

        Dim dummy As String
        Dim dummy2 As Short
        ' The conference combo's value is the key used to look up ConferenceList for the rest of
        ' this method.
        modGlobal.ConferenceLoaded = CType(cmbConferences.SelectedValue, Short)

        TeamVectors.Clear()

        ' The combo is unbound before Items.Clear, because WinForms refuses to change Items while
        ' DataSource is set.
        cmbTeams.DataSource = Nothing
        cmbTeams.Items.Clear()

        Dim teamIdx As Short
        For i = 1 To modGlobal.ConferenceList.Item(modGlobal.ConferenceLoaded).NumTeams
            ' GetTeams(i) gives the TeamList key of the conference's i-th team; the name and id
            ' are copied into parallel slots.
            teamIdx = modGlobal.ConferenceList.Item(modGlobal.ConferenceLoaded).GetTeams(i)
            tmname(CInt(i)) = modGlobal.TeamList.Item(teamIdx).GetSchoolName
            tmid(CInt(i)) = modGlobal.TeamList.Item(teamIdx).TeamID
        Next i

        'sort the teams alphabetically
        For x = 1 To modGlobal.ConferenceList.Item(modGlobal.ConferenceLoaded).NumTeams
            ' Bubble sort: each outer pass walks adjacent pairs, so after NumTeams passes the
            ' names are in ascending order. Name and id are swapped together to keep the pairs
            ' aligned. Example: Tech, Alpha, State becomes Alpha, State, Tech after one pass. The
            ' > comparison is the default binary compare, so it is case-sensitive.
            For i = 1 To modGlobal.ConferenceList.Item(modGlobal.ConferenceLoaded).NumTeams - 1
                If tmname(CInt(i)) > tmname(CInt(i) + 1) Then
                    dummy = tmname(CInt(i))
                    tmname(CInt(i)) = tmname(CInt(i) + 1)
                    tmname(CInt(i) + 1) = dummy
                    dummy2 = tmid(CInt(i))
                    tmid(CInt(i)) = tmid(CInt(i) + 1)
                    tmid(CInt(i) + 1) = dummy2
                End If
            Next i
        Next x

        ' TeamVectors is rebuilt in sorted order, so its zero-based index matches the combo index
        ' after binding.
        For x = 1 To modGlobal.ConferenceList.Item(modGlobal.ConferenceLoaded).NumTeams
            dummy = tmname(CInt(x))
            TeamVectors.Add(New ValueDescriptionPair(tmid(CInt(x)), dummy))
        Next x

        With Me.cmbTeams
            .DisplayMember = "Description"
            .ValueMember = "Value"
            ' Assigning DataSource selects the first item and raises
            ' cmbTeams_SelectedIndexChanged. Once blnEventsReady is set, that handler writes that team
            ' into TeamLoaded and calls LoadRoster before the loop below compares against
            ' TeamLoaded.
            .DataSource = TeamVectors
        End With

        ' After the previous For loop, x is NumTeams + 1, so x - 2 is the last zero-based index.
        ' With 12 teams, x is 13 and i runs from 0 to 11. With 0 teams the loop does not run.
        For i = 0 To x - 2
            If TeamVectors(CInt(i)).value = League.TeamLoaded Then
                ' Setting SelectedIndex raises cmbTeams_SelectedIndexChanged again, which reloads
                ' the roster for the restored team.
                cmbTeams.SelectedIndex = i
            End If
        Next i
    End Sub
    Private Sub cmbTeams_SelectedIndexChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmbTeams.SelectedIndexChanged
        ' Changes are ignored until blnEventsReady is set and while no team is selected. This keeps the
        ' rebinding done in cmbConferences_SelectedIndexChanged from loading a roster too early.
        If blnEventsReady And cmbTeams.SelectedValue <> Nothing Then
            ' TeamLoaded must be set before LoadRoster runs, because every other handler in this
            ' class reads the current team through it.
            league.TeamLoaded = CType(cmbTeams.SelectedValue, Short)
            LoadRoster()
        End If
    End Sub
    ''' <summary>
    ''' Writes the normal-offense share chosen in the combo and sets transition offense to the
    ''' remainder of 100.
    ''' </summary>
    Private Sub cmbNormalOff_SelectedIndexChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmbNormalOff.SelectedIndexChanged
        Dim x As Short
        'turn off sub event
        If eventMode = 1 Then
            Dim i As Short
            ' Clearing eventMode makes the cmbTransOff handler skip its body when SelectedIndex is
            ' set below. Without it, the two handlers would keep triggering each other. When
            ' eventMode is not 1 on entry, the selection is not written to the team at all.
            eventMode = 0
            ' Each combo step is 5 points. Example: index 14 gives NormalOff 70 and TransOff 30.
            i = 100 - (cmbNormalOff.SelectedIndex * 5)
            modGlobal.TeamList.Item(league.TeamLoaded).NormalOff = cmbNormalOff.SelectedIndex * 5
            modGlobal.TeamList.Item(league.TeamLoaded).TransOff = i
            ' Searches steps 0 to 20 (0 to 100 in fives) for the TransOff value. With TransOff 30
            ' this finds x = 6 and selects that index in cmbTransOff.
            For x = 0 To 20
                If modGlobal.TeamList.Item(league.TeamLoaded).TransOff = x * 5 Then cmbTransOff.SelectedIndex = x
            Next x
            ' Restores the guard so the next user change to either combo is handled.
            eventMode = 1
        End If

    End Sub
    ''' <summary>
    ''' Mirror of cmbNormalOff_SelectedIndexChanged with the roles swapped. The chosen transition
    ''' share is written, and normal offense gets the remainder of 100.
    ''' </summary>
    Private Sub cmbTransOff_SelectedIndexChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmbTransOff.SelectedIndexChanged
        Dim x As Short
        'turn off sub event
        If eventMode = 1 Then
            Dim i As Short
            ' Stops cmbNormalOff_SelectedIndexChanged from writing back while its index is moved
            ' below.
            eventMode = 0
            ' Example: index 4 gives TransOff 20 and NormalOff 80. The loop below then selects
            ' index 16 in cmbNormalOff.
            i = 100 - (cmbTransOff.SelectedIndex * 5)
            modGlobal.TeamList.Item(league.TeamLoaded).TransOff = cmbTransOff.SelectedIndex * 5
            modGlobal.TeamList.Item(league.TeamLoaded).NormalOff = i
            For x = 0 To 20
                If modGlobal.TeamList.Item(league.TeamLoaded).NormalOff = x * 5 Then cmbNormalOff.SelectedIndex = x
            Next x
            ' Re-enables both offense-mix handlers.
            eventMode = 1
        End If
    End Sub
    Private Sub cmbOffFocus_SelectedIndexChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmbOffFocus.SelectedIndexChanged
        ' OffFocus is stored one-based: the first combo item saves 1, and a cleared selection
        ' (index -1) saves 0. No eventMode guard applies here, so every change is written to the
        ' loaded team.
        modGlobal.TeamList.Item(league.TeamLoaded).OffFocus = cmbOffFocus.SelectedIndex + 1
    End Sub
End Class
