' Sets up the player card window. The Load handler moves dozens of designer-placed buttons, labels
' and pictures onto three picture-box surfaces (imgHeaderT, imgHeaderL, imgBase) without shifting
' them on screen, then docks the form inside frmBackground and lays out its frames. ArrangeFrames
' centres the game-log, call and stats frames vertically. It runs again on every resize, but only
' after the Load handler has set bFormLoading at its very end. FormatCard is public and is not
' called here. It gathers indexed controls into arrays, hooks the six response buttons to
' cmbCaller_Click, and gives the stats and game-log grids their empty column layouts.
Partial Public Class frmPlayerCard
    Inherits LoadOnceForm

    ''' <summary>
    ''' False while the Load handler is still moving controls and True once it finishes. Setting
    ''' Dock to Fill can resize the form and raise Resize, and this flag keeps that event from
    ''' running ArrangeFrames before the explicit call at the end of Load.
    ''' </summary>
    Private bFormLoading As Boolean
    ''' <summary>
    ''' FormatCard sets it to zero; nothing else in this class reads or changes it.
    ''' </summary>
    Private iCount As Short
    ''' <summary>
    ''' Each of the two names gets its own empty DataTable when the form is created. FormatCard adds
    ''' their columns, and the grids bind to them through StatsGridSource and GameLogGridSource, so
    ''' rows later added to these tables appear in the grids.
    ''' </summary>
    Private tblStatsGrid, tblGamesGrid As New DataTable

    ''' <summary>
    ''' These control arrays stay Nothing until FormatCard fills them, so indexing any of them
    ''' before that call throws a NullReferenceException.
    ''' </summary>
    Private imgProfile() As PictureBox
    Private labProficiency() As Label
    ''' <summary>
    ''' FormatCard indexes butResponse and labResponse at 0 to 5 and labCurrentInstruction at 0 to
    ''' 3, so those arrays must hold at least six and four controls respectively.
    ''' </summary>
    Private butResponse() As Button
    Private labResponse() As Label
    Private labCurrentInstruction() As Label

#Region "Form Events"

    ''' <summary>
    ''' Each pair below first converts the control's Location from form client coordinates to the
    ''' new parent's client coordinates by way of the screen, and only then changes Parent. Done the
    ''' other way round, the old numbers would be read relative to the new parent and the control
    ''' would jump. The conversion assumes each control's current parent is the form itself.
    ''' </summary>
    Private Sub frmPlayerCard_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        sActiveForm = "PlayerCard"
        bFormLoading = False

        ' Example: if imgHeaderT's client area starts 100 px below the form's, a button at form
        ' point (500, 20) becomes (500, -80) inside imgHeaderT, which is the same spot on screen.
        ' A control with a Transparent BackColor paints its parent's background, so after the move
        ' it shows the header image instead of the form.
        butClose.Location = imgHeaderT.PointToClient(Me.PointToScreen(butClose.Location))
        butClose.Parent = imgHeaderT

        butNext.Location = imgHeaderT.PointToClient(Me.PointToScreen(butNext.Location))
        butNext.Parent = imgHeaderT

        butPrev.Location = imgHeaderT.PointToClient(Me.PointToScreen(butPrev.Location))
        butPrev.Parent = imgHeaderT

        Button1.Location = imgHeaderT.PointToClient(Me.PointToScreen(Button1.Location))
        Button1.Parent = imgHeaderT

        Button2.Location = imgHeaderT.PointToClient(Me.PointToScreen(Button2.Location))
        Button2.Parent = imgHeaderT

        butStats.Location = imgHeaderT.PointToClient(Me.PointToScreen(butStats.Location))
        butStats.Parent = imgHeaderT

        butGameLogs.Location = imgHeaderT.PointToClient(Me.PointToScreen(butGameLogs.Location))
        butGameLogs.Parent = imgHeaderT

        butDial.Location = imgHeaderT.PointToClient(Me.PointToScreen(butDial.Location))
        butDial.Parent = imgHeaderT

        ' From here the photo, logo, biography labels, scholarship button, status label, rating
        ' pictures, per-game labels and name labels all move onto imgHeaderL by the same
        ' conversion.
        imgPlayer.Location = imgHeaderL.PointToClient(Me.PointToScreen(imgPlayer.Location))
        imgPlayer.Parent = imgHeaderL

        imgLogo0.Location = imgHeaderL.PointToClient(Me.PointToScreen(imgLogo0.Location))
        imgLogo0.Parent = imgHeaderL

        labAge.Location = imgHeaderL.PointToClient(Me.PointToScreen(labAge.Location))
        labAge.Parent = imgHeaderL

        labExp.Location = imgHeaderL.PointToClient(Me.PointToScreen(labExp.Location))
        labExp.Parent = imgHeaderL

        labHeight.Location = imgHeaderL.PointToClient(Me.PointToScreen(labHeight.Location))
        labHeight.Parent = imgHeaderL

        labWeight.Location = imgHeaderL.PointToClient(Me.PointToScreen(labWeight.Location))
        labWeight.Parent = imgHeaderL

        labHometown.Location = imgHeaderL.PointToClient(Me.PointToScreen(labHometown.Location))
        labHometown.Parent = imgHeaderL

        labHighSchool.Location = imgHeaderL.PointToClient(Me.PointToScreen(labHighSchool.Location))
        labHighSchool.Parent = imgHeaderL

        labGPA.Location = imgHeaderL.PointToClient(Me.PointToScreen(labGPA.Location))
        labGPA.Parent = imgHeaderL

        butOfferScholarship.Location = imgHeaderL.PointToClient(Me.PointToScreen(butOfferScholarship.Location))
        butOfferScholarship.Parent = imgHeaderL

        labStatus.Location = imgHeaderL.PointToClient(Me.PointToScreen(labStatus.Location))
        labStatus.Parent = imgHeaderL

        imgCurrent.Location = imgHeaderL.PointToClient(Me.PointToScreen(imgCurrent.Location))
        imgCurrent.Parent = imgHeaderL

        imgPotential.Location = imgHeaderL.PointToClient(Me.PointToScreen(imgPotential.Location))
        imgPotential.Parent = imgHeaderL

        imgRelationship0.Location = imgHeaderL.PointToClient(Me.PointToScreen(imgRelationship0.Location))
        imgRelationship0.Parent = imgHeaderL

        imgRelationship1.Location = imgHeaderL.PointToClient(Me.PointToScreen(imgRelationship1.Location))
        imgRelationship1.Parent = imgHeaderL

        labPPG.Location = imgHeaderL.PointToClient(Me.PointToScreen(labPPG.Location))
        labPPG.Parent = imgHeaderL

        labAPG.Location = imgHeaderL.PointToClient(Me.PointToScreen(labAPG.Location))
        labAPG.Parent = imgHeaderL

        labRPG.Location = imgHeaderL.PointToClient(Me.PointToScreen(labRPG.Location))
        labRPG.Parent = imgHeaderL

        labSPG.Location = imgHeaderL.PointToClient(Me.PointToScreen(labSPG.Location))
        labSPG.Parent = imgHeaderL

        labBPG.Location = imgHeaderL.PointToClient(Me.PointToScreen(labBPG.Location))
        labBPG.Parent = imgHeaderL

        labPlayerName.Location = imgHeaderL.PointToClient(Me.PointToScreen(labPlayerName.Location))
        labPlayerName.Parent = imgHeaderL

        labTeamName.Location = imgHeaderL.PointToClient(Me.PointToScreen(labTeamName.Location))
        labTeamName.Parent = imgHeaderL

        labPosNum.Location = imgHeaderL.PointToClient(Me.PointToScreen(labPosNum.Location))
        labPosNum.Parent = imgHeaderL

        labTeam.Location = imgHeaderL.PointToClient(Me.PointToScreen(labTeam.Location))
        labTeam.Parent = imgHeaderL

        ' The fifteen current-rating labels, fifteen potential-rating labels, five high labels,
        ' twenty proficiency labels and labStrengths go onto imgBase.
        labCurrentRating0.Location = imgBase.PointToClient(Me.PointToScreen(labCurrentRating0.Location))
        labCurrentRating0.Parent = imgBase

        labCurrentRating1.Location = imgBase.PointToClient(Me.PointToScreen(labCurrentRating1.Location))
        labCurrentRating1.Parent = imgBase

        labCurrentRating2.Location = imgBase.PointToClient(Me.PointToScreen(labCurrentRating2.Location))
        labCurrentRating2.Parent = imgBase

        labCurrentRating3.Location = imgBase.PointToClient(Me.PointToScreen(labCurrentRating3.Location))
        labCurrentRating3.Parent = imgBase

        labCurrentRating4.Location = imgBase.PointToClient(Me.PointToScreen(labCurrentRating4.Location))
        labCurrentRating4.Parent = imgBase

        labCurrentRating5.Location = imgBase.PointToClient(Me.PointToScreen(labCurrentRating5.Location))
        labCurrentRating5.Parent = imgBase

        labCurrentRating6.Location = imgBase.PointToClient(Me.PointToScreen(labCurrentRating6.Location))
        labCurrentRating6.Parent = imgBase

        labCurrentRating7.Location = imgBase.PointToClient(Me.PointToScreen(labCurrentRating7.Location))
        labCurrentRating7.Parent = imgBase

        labCurrentRating8.Location = imgBase.PointToClient(Me.PointToScreen(labCurrentRating8.Location))
        labCurrentRating8.Parent = imgBase

        labCurrentRating9.Location = imgBase.PointToClient(Me.PointToScreen(labCurrentRating9.Location))
        labCurrentRating9.Parent = imgBase

        labCurrentRating10.Location = imgBase.PointToClient(Me.PointToScreen(labCurrentRating10.Location))
        labCurrentRating10.Parent = imgBase

        labCurrentRating11.Location = imgBase.PointToClient(Me.PointToScreen(labCurrentRating11.Location))
        labCurrentRating11.Parent = imgBase

        labCurrentRating12.Location = imgBase.PointToClient(Me.PointToScreen(labCurrentRating12.Location))
        labCurrentRating12.Parent = imgBase

        labCurrentRating13.Location = imgBase.PointToClient(Me.PointToScreen(labCurrentRating13.Location))
        labCurrentRating13.Parent = imgBase

        labCurrentRating14.Location = imgBase.PointToClient(Me.PointToScreen(labCurrentRating14.Location))
        labCurrentRating14.Parent = imgBase

        labPotentialRating0.Location = imgBase.PointToClient(Me.PointToScreen(labPotentialRating0.Location))
        labPotentialRating0.Parent = imgBase

        labPotentialRating1.Location = imgBase.PointToClient(Me.PointToScreen(labPotentialRating1.Location))
        labPotentialRating1.Parent = imgBase

        labPotentialRating2.Location = imgBase.PointToClient(Me.PointToScreen(labPotentialRating2.Location))
        labPotentialRating2.Parent = imgBase

        labPotentialRating3.Location = imgBase.PointToClient(Me.PointToScreen(labPotentialRating3.Location))
        labPotentialRating3.Parent = imgBase

        labPotentialRating4.Location = imgBase.PointToClient(Me.PointToScreen(labPotentialRating4.Location))
        labPotentialRating4.Parent = imgBase

        labPotentialRating5.Location = imgBase.PointToClient(Me.PointToScreen(labPotentialRating5.Location))
        labPotentialRating5.Parent = imgBase

        labPotentialRating6.Location = imgBase.PointToClient(Me.PointToScreen(labPotentialRating6.Location))
        labPotentialRating6.Parent = imgBase

        labPotentialRating7.Location = imgBase.PointToClient(Me.PointToScreen(labPotentialRating7.Location))
        labPotentialRating7.Parent = imgBase

        labPotentialRating8.Location = imgBase.PointToClient(Me.PointToScreen(labPotentialRating8.Location))
        labPotentialRating8.Parent = imgBase

        labPotentialRating9.Location = imgBase.PointToClient(Me.PointToScreen(labPotentialRating9.Location))
        labPotentialRating9.Parent = imgBase

        labPotentialRating10.Location = imgBase.PointToClient(Me.PointToScreen(labPotentialRating10.Location))
        labPotentialRating10.Parent = imgBase

        labPotentialRating11.Location = imgBase.PointToClient(Me.PointToScreen(labPotentialRating11.Location))
        labPotentialRating11.Parent = imgBase

        labPotentialRating12.Location = imgBase.PointToClient(Me.PointToScreen(labPotentialRating12.Location))
        labPotentialRating12.Parent = imgBase

        labPotentialRating13.Location = imgBase.PointToClient(Me.PointToScreen(labPotentialRating13.Location))
        labPotentialRating13.Parent = imgBase

        labPotentialRating14.Location = imgBase.PointToClient(Me.PointToScreen(labPotentialRating14.Location))
        labPotentialRating14.Parent = imgBase

        labHighPts.Location = imgBase.PointToClient(Me.PointToScreen(labHighPts.Location))
        labHighPts.Parent = imgBase

        labHighAsts.Location = imgBase.PointToClient(Me.PointToScreen(labHighAsts.Location))
        labHighAsts.Parent = imgBase

        labHighRebs.Location = imgBase.PointToClient(Me.PointToScreen(labHighRebs.Location))
        labHighRebs.Parent = imgBase

        labHighStls.Location = imgBase.PointToClient(Me.PointToScreen(labHighStls.Location))
        labHighStls.Parent = imgBase

        labHighBlks.Location = imgBase.PointToClient(Me.PointToScreen(labHighBlks.Location))
        labHighBlks.Parent = imgBase

        labProficiency0.Location = imgBase.PointToClient(Me.PointToScreen(labProficiency0.Location))
        labProficiency0.Parent = imgBase

        labProficiency1.Location = imgBase.PointToClient(Me.PointToScreen(labProficiency1.Location))
        labProficiency1.Parent = imgBase

        labProficiency2.Location = imgBase.PointToClient(Me.PointToScreen(labProficiency2.Location))
        labProficiency2.Parent = imgBase

        labProficiency3.Location = imgBase.PointToClient(Me.PointToScreen(labProficiency3.Location))
        labProficiency3.Parent = imgBase

        labProficiency4.Location = imgBase.PointToClient(Me.PointToScreen(labProficiency4.Location))
        labProficiency4.Parent = imgBase

        labProficiency5.Location = imgBase.PointToClient(Me.PointToScreen(labProficiency5.Location))
        labProficiency5.Parent = imgBase

        labProficiency6.Location = imgBase.PointToClient(Me.PointToScreen(labProficiency6.Location))
        labProficiency6.Parent = imgBase

        labProficiency7.Location = imgBase.PointToClient(Me.PointToScreen(labProficiency7.Location))
        labProficiency7.Parent = imgBase

        labProficiency8.Location = imgBase.PointToClient(Me.PointToScreen(labProficiency8.Location))
        labProficiency8.Parent = imgBase

        labProficiency9.Location = imgBase.PointToClient(Me.PointToScreen(labProficiency9.Location))
        labProficiency9.Parent = imgBase

        labProficiency10.Location = imgBase.PointToClient(Me.PointToScreen(labProficiency10.Location))
        labProficiency10.Parent = imgBase

        labProficiency11.Location = imgBase.PointToClient(Me.PointToScreen(labProficiency11.Location))
        labProficiency11.Parent = imgBase

        labProficiency12.Location = imgBase.PointToClient(Me.PointToScreen(labProficiency12.Location))
        labProficiency12.Parent = imgBase

        labProficiency13.Location = imgBase.PointToClient(Me.PointToScreen(labProficiency13.Location))
        labProficiency13.Parent = imgBase

        labProficiency14.Location = imgBase.PointToClient(Me.PointToScreen(labProficiency14.Location))
        labProficiency14.Parent = imgBase

        labProficiency15.Location = imgBase.PointToClient(Me.PointToScreen(labProficiency15.Location))
        labProficiency15.Parent = imgBase

        labProficiency16.Location = imgBase.PointToClient(Me.PointToScreen(labProficiency16.Location))
        labProficiency16.Parent = imgBase

        labProficiency17.Location = imgBase.PointToClient(Me.PointToScreen(labProficiency17.Location))
        labProficiency17.Parent = imgBase

        labProficiency18.Location = imgBase.PointToClient(Me.PointToScreen(labProficiency18.Location))
        labProficiency18.Parent = imgBase

        labProficiency19.Location = imgBase.PointToClient(Me.PointToScreen(labProficiency19.Location))
        labProficiency19.Parent = imgBase

        labStrengths.Location = imgBase.PointToClient(Me.PointToScreen(labStrengths.Location))
        labStrengths.Parent = imgBase

        ' As an MDI child docked with Fill, the form follows the parent's client area, and each
        ' size change reaches the Resize handler below.
        Me.MdiParent = frmBackground
        Me.Dock = DockStyle.Fill

        ' The explicit first layout is needed because the flag is still False here, so the Resize
        ' handler would skip it.
        Call ArrangeFrames()

        ' From this point on, every Resize reruns ArrangeFrames.
        bFormLoading = True

    End Sub

    Private Sub frmPlayerCard_Resize(sender As System.Object, e As System.EventArgs) Handles Me.Resize

        If bFormLoading = True Then
            Call ArrangeFrames()
        End If

    End Sub

#End Region

#Region "Subs"

    ''' <summary>
    ''' Recomputes frame positions from the current form height. It is called once at the end of
    ''' Load and then on every Resize once loading has finished.
    ''' </summary>
    Private Sub ArrangeFrames()

        ' modGlobal.DisplayWidgets runs before the geometry below on every layout pass.
        Call modGlobal.DisplayWidgets()

        Dim iHeight As Short

        ' Above 721 px, 130 px are taken off before centring; at or below 721 px the full height
        ' is used. A 900 px form gives an iHeight of 770, while a 700 px form keeps 700.
        If Me.Height > 721 Then
            iHeight = CShort(Me.Height - 130)
        Else
            iHeight = CShort(Me.Height)
        End If

        fraGameLogs.Left = 33
        ' Centres the frame within iHeight and shifts it down 107 px. With iHeight 770 and a 500
        ' px frame, Int(270 / 2) + 107 = 242. The division yields a Double that Int floors, so a
        ' frame taller than iHeight gets a Top below 107: (700 - 801) / 2 = -50.5 floors to -51,
        ' giving Top 56.
        fraGameLogs.Top = CInt(Int((iHeight - fraGameLogs.Height) / 2) + 107)

        fraCall.Left = 33
        ' All three frames share Left 33 and the same centring rule, so they occupy the same area
        ' and only their own heights change their Top.
        fraCall.Top = CInt(Int((iHeight - fraCall.Height) / 2) + 107)

        fraStats.Left = 33
        fraStats.Top = CInt(Int((iHeight - fraStats.Height) / 2) + 107)

        ' Stretches the left header to the full form width on each pass; its height stays as
        ' designed.
        imgHeaderL.Width = Me.Width

    End Sub

    ''' <summary>
    ''' Call once per form instance. A second call adds the click handlers again, so one click would
    ''' run cmbCaller_Click twice. Adding a column name that a DataTable already holds throws
    ''' DuplicateNameException.
    ''' </summary>
    Public Sub FormatCard()

        iCount = 0

        ' Each call overwrites bars, labs, potbars, potlabs and every array below with arrays
        ' built from the given name prefix. The image and label arrays are looked up from the
        ' form, and the call-frame ones also through fraCall.
        bars = ControlArrayUtils.getControlArray(Me, "imgCurrentRating", "")
        labs = ControlArrayUtils.getControlArray(Me, "labCurrentRating", "")

        potbars = ControlArrayUtils.getControlArray(Me, "imgPotentialRating", "")
        potlabs = ControlArrayUtils.getControlArray(Me, "labPotentialRating", "")

        imgProfile = ControlArrayUtils.getControlArray(Me, "imgProfile", "")
        labProficiency = ControlArrayUtils.getControlArray(Me, "labProficiency", "")

        ' The panel variant also receives fraCall. The six response buttons, six response labels
        ' and four instruction labels it returns are the ones wired and moved below.
        butResponse = ControlArrayUtils.getControlArrayPanel(Me, fraCall, "butResponse", "")
        labResponse = ControlArrayUtils.getControlArrayPanel(Me, fraCall, "labResponse", "")
        labCurrentInstruction = ControlArrayUtils.getControlArrayPanel(Me, fraCall, "labCurrentInstruction", "")

        Dim iIndex As Short

        ' All six buttons share cmbCaller_Click, which receives the clicked button as its sender
        ' argument.
        For iIndex = 0 To 5
            AddHandler butResponse(iIndex).Click, AddressOf cmbCaller_Click
        Next

        For iIndex = 0 To 5

            ' PointToScreen and PointToClient of the same form cancel out, so Location keeps its
            ' numbers. Once Parent becomes fraCall, those numbers are measured from fraCall's
            ' top-left corner, so a control not already inside fraCall moves by fraCall's offset.
            butResponse(iIndex).Location = Me.PointToClient(Me.PointToScreen(butResponse(iIndex).Location))
            butResponse(iIndex).Parent = fraCall

            labResponse(iIndex).Location = Me.PointToClient(Me.PointToScreen(labResponse(iIndex).Location))
            labResponse(iIndex).Parent = fraCall

        Next

        ' Only indices 0 to 3 of labCurrentInstruction are moved; any further entries in the array
        ' keep their parent.
        For iIndex = 0 To 3

            labCurrentInstruction(iIndex).Location = Me.PointToClient(Me.PointToScreen(labCurrentInstruction(iIndex).Location))
            labCurrentInstruction(iIndex).Parent = fraCall

        Next


        '*** Add columns to StatsGrid datagrid ***
        tblStatsGrid.Columns.Add("Season", GetType(String))
        ' Like Season, this and every other stats column is typed String. Values are therefore
        ' stored as formatted text, and any sorting by the grid compares characters, which puts
        ' "10" before "9".
        tblStatsGrid.Columns.Add("Team", GetType(String))
        tblStatsGrid.Columns.Add("G", GetType(String))
        tblStatsGrid.Columns.Add("GS", GetType(String))
        tblStatsGrid.Columns.Add("MPG", GetType(String))
        tblStatsGrid.Columns.Add("PPG", GetType(String))
        tblStatsGrid.Columns.Add("Points", GetType(String))
        tblStatsGrid.Columns.Add("FGA", GetType(String))
        tblStatsGrid.Columns.Add("FGM", GetType(String))
        tblStatsGrid.Columns.Add("FG%", GetType(String))
        tblStatsGrid.Columns.Add("FTA", GetType(String))
        tblStatsGrid.Columns.Add("FTM", GetType(String))
        tblStatsGrid.Columns.Add("FT%", GetType(String))
        tblStatsGrid.Columns.Add("3PA", GetType(String))
        tblStatsGrid.Columns.Add("3PM", GetType(String))
        tblStatsGrid.Columns.Add("3P%", GetType(String))
        tblStatsGrid.Columns.Add("APG", GetType(String))
        tblStatsGrid.Columns.Add("Assists", GetType(String))
        tblStatsGrid.Columns.Add("RPG", GetType(String))
        tblStatsGrid.Columns.Add("DRPG", GetType(String))
        tblStatsGrid.Columns.Add("DRebs", GetType(String))
        tblStatsGrid.Columns.Add("ORPG", GetType(String))
        tblStatsGrid.Columns.Add("ORebs", GetType(String))
        tblStatsGrid.Columns.Add("SPG", GetType(String))
        tblStatsGrid.Columns.Add("Steals", GetType(String))
        tblStatsGrid.Columns.Add("BPG", GetType(String))
        tblStatsGrid.Columns.Add("Blocks", GetType(String))
        tblStatsGrid.Columns.Add("TOPG", GetType(String))
        tblStatsGrid.Columns.Add("TOs", GetType(String))
        tblStatsGrid.Columns.Add("DQ", GetType(String))

        ' Binding after all 30 columns exist lets the grid's default column generation create one
        ' grid column per table column in the same order. StatsGrid.Columns indices 0 to 29 then
        ' match Season through DQ, and the width settings below depend on that.
        StatsGridSource.DataSource = tblStatsGrid
        StatsGrid.DataSource = StatsGridSource

        StatsGrid.Columns(0).Width = 45
        StatsGrid.Columns(1).Width = 150

        ' Indices 2 to 29 cover the remaining 28 columns, so the data area is 45 + 150 + 28 × 50 =
        ' 1595 px wide before row headers.
        For iIndex = 2 To 29
            StatsGrid.Columns(iIndex).Width = 50
        Next

        ' Team names are left-aligned while the other columns keep the grid's default alignment.
        ' The CellTemplate style is copied into cells created after this point, so rows later
        ' added to tblStatsGrid pick it up.
        StatsGrid.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        StatsGrid.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        '*** Add columns to GameLogGrid datagrid ***
        tblGamesGrid.Columns.Add("TEAM", GetType(String))
        ' Together with TEAM, the game-log table gets 20 String columns, from index 0 to PTS at
        ' index 19, and the width loop below relies on that count.
        tblGamesGrid.Columns.Add("DATE", GetType(String))
        tblGamesGrid.Columns.Add("OPPONENT", GetType(String))
        tblGamesGrid.Columns.Add("START", GetType(String))
        tblGamesGrid.Columns.Add("MIN", GetType(String))
        tblGamesGrid.Columns.Add("FG", GetType(String))
        tblGamesGrid.Columns.Add("FGA", GetType(String))
        tblGamesGrid.Columns.Add("3P", GetType(String))
        tblGamesGrid.Columns.Add("3PA", GetType(String))
        tblGamesGrid.Columns.Add("FT", GetType(String))
        tblGamesGrid.Columns.Add("FTA", GetType(String))
        tblGamesGrid.Columns.Add("OR", GetType(String))
        tblGamesGrid.Columns.Add("DR", GetType(String))
        tblGamesGrid.Columns.Add("REB", GetType(String))
        tblGamesGrid.Columns.Add("AST", GetType(String))
        tblGamesGrid.Columns.Add("PF", GetType(String))
        tblGamesGrid.Columns.Add("ST", GetType(String))
        tblGamesGrid.Columns.Add("TO", GetType(String))
        tblGamesGrid.Columns.Add("BK", GetType(String))
        tblGamesGrid.Columns.Add("PTS", GetType(String))

        ' Uses the same binding order as the stats grid: GameLogGrid.Columns exist only after this
        ' assignment, so every width and alignment setting must follow it.
        GameLogGridSource.DataSource = tblGamesGrid
        GameLogGrid.DataSource = GameLogGridSource

        GameLogGrid.Columns(0).Width = 94
        GameLogGrid.Columns(1).Width = 48
        GameLogGrid.Columns(2).Width = 94

        ' Seventeen statistic columns at 34 px bring the data area to 94 + 48 + 94 + 17 × 34 = 814
        ' px.
        For iIndex = 3 To 19
            GameLogGrid.Columns(iIndex).Width = 34
        Next

        ' TEAM and OPPONENT hold names and are left-aligned, while DATE and the numeric columns
        ' keep the default alignment.
        GameLogGrid.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        GameLogGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        GameLogGrid.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        GameLogGrid.Columns(2).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

    End Sub

#End Region

End Class
