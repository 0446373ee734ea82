''' <summary>
''' Shows a finished game's box score. ShowBox finds the game in one day's schedule and fills the
''' score header, the half splits and the team extras. BoxPopulate then loads each team's player
''' rows and totals into two DataTables, which InitStatsGrids has bound to the home and away grids.
''' Controls are reparented onto two picture bases, so FormResize can recentre everything vertically
''' by moving only the bases and the close button. iGameIndex carries the matched schedule position
''' from ShowBox to BoxPopulate, and isFormLoaded keeps the Resize handler idle until ShowBox has
''' finished the layout.
''' </summary>
Public Class frmBoxScore
  Sub New()
    Call InitializeComponent()
  End Sub

  ''' <summary>
  ''' Position of the matched game inside ScheduleList(Day). ShowBox sets it and BoxPopulate reads
  ''' it. It is 1-based like the search loop, and if no game matches it keeps whatever value it had
  ''' before.
  ''' </summary>
  Private iGameIndex As Integer
  Private iHomeScore As Short
  Private iVisitorScore As Short
  ''' <summary>
  ''' Row stores behind the two stat grids. InitStatsGrids creates their columns, and BoxPopulate
  ''' clears and refills their rows.
  ''' </summary>
  Private dtHomeGridSource As New DataTable
  Private dtAwayGridSource As New DataTable
  ''' <summary>
  ''' False while ShowBox is building the form, so the Resize events raised by setting MdiParent and
  ''' Dock are ignored until the controls are in place. ShowBox then calls FormResize itself.
  ''' </summary>
  Private isFormLoaded As Boolean

  ''' <summary>
  ''' Builds and displays the box score for one game. Day selects the schedule list to search.
  ''' GameID is matched against GameNo and is also the key for each player's per-game stats in
  ''' BoxPopulate.
  ''' </summary>
  Public Sub ShowBox(ByVal Day As Short, ByVal GameID As String)

    ' Hidden during the build so the reparenting and data loading are not drawn step by step.
    ' Visible is set back only at the very end.
    Me.Visible = False
    sActiveForm = ""
    ' Reset on every call so that a Resize fired during this rebuild does not run FormResize
    ' early.
    isFormLoaded = False

    'MOVE FORM ELEMENTS
    imgVisitor.Location = imgLeftBase.PointToClient(PointToScreen(imgVisitor.Location))
    ' Each control's location is converted from form coordinates to imgLeftBase coordinates
    ' through screen space before its Parent is changed, so it stays at the same spot on screen.
    ' Converting after the reparent would read a location that is already relative to the base.
    ' Once they are children of the base, these controls move with it whenever FormResize changes
    ' its Top.
    imgVisitor.Parent = imgLeftBase
    imgHome.Location = imgLeftBase.PointToClient(PointToScreen(imgHome.Location))
    imgHome.Parent = imgLeftBase
    labVisitorScore.Location = imgLeftBase.PointToClient(PointToScreen(labVisitorScore.Location))
    labVisitorScore.Parent = imgLeftBase
    labHomeScore.Location = imgLeftBase.PointToClient(PointToScreen(labHomeScore.Location))
    labHomeScore.Parent = imgLeftBase
    lblTeamAway.Location = imgLeftBase.PointToClient(PointToScreen(lblTeamAway.Location))
    lblTeamAway.Parent = imgLeftBase
    lblTeamHome.Location = imgLeftBase.PointToClient(PointToScreen(lblTeamHome.Location))
    lblTeamHome.Parent = imgLeftBase
    labVQ1.Location = imgLeftBase.PointToClient(PointToScreen(labVQ1.Location))
    labVQ1.Parent = imgLeftBase
    labVQ2.Location = imgLeftBase.PointToClient(PointToScreen(labVQ2.Location))
    labVQ2.Parent = imgLeftBase
    labVQOT.Location = imgLeftBase.PointToClient(PointToScreen(labVQOT.Location))
    labVQOT.Parent = imgLeftBase
    labVFinal.Location = imgLeftBase.PointToClient(PointToScreen(labVFinal.Location))
    labVFinal.Parent = imgLeftBase
    labHQ1.Location = imgLeftBase.PointToClient(PointToScreen(labHQ1.Location))
    labHQ1.Parent = imgLeftBase
    labHQ2.Location = imgLeftBase.PointToClient(PointToScreen(labHQ2.Location))
    labHQ2.Parent = imgLeftBase
    labHQOT.Location = imgLeftBase.PointToClient(PointToScreen(labHQOT.Location))
    labHQOT.Parent = imgLeftBase
    labHFinal.Location = imgLeftBase.PointToClient(PointToScreen(labHFinal.Location))
    labHFinal.Parent = imgLeftBase
    labLeadChanges.Location = imgLeftBase.PointToClient(PointToScreen(labLeadChanges.Location))
    labLeadChanges.Parent = imgLeftBase
    labTies.Location = imgLeftBase.PointToClient(PointToScreen(labTies.Location))
    labTies.Parent = imgLeftBase
    labPointsInPaint0.Location = imgLeftBase.PointToClient(PointToScreen(labPointsInPaint0.Location))
    labPointsInPaint0.Parent = imgLeftBase
    labSecondChance0.Location = imgLeftBase.PointToClient(PointToScreen(labSecondChance0.Location))
    labSecondChance0.Parent = imgLeftBase
    labFastBreak0.Location = imgLeftBase.PointToClient(PointToScreen(labFastBreak0.Location))
    labFastBreak0.Parent = imgLeftBase
    labBiggestLead0.Location = imgLeftBase.PointToClient(PointToScreen(labBiggestLead0.Location))
    labBiggestLead0.Parent = imgLeftBase
    labPointsInPaint1.Location = imgLeftBase.PointToClient(PointToScreen(labPointsInPaint1.Location))
    labPointsInPaint1.Parent = imgLeftBase
    labSecondChance1.Location = imgLeftBase.PointToClient(PointToScreen(labSecondChance1.Location))
    labSecondChance1.Parent = imgLeftBase
    labFastBreak1.Location = imgLeftBase.PointToClient(PointToScreen(labFastBreak1.Location))
    labFastBreak1.Parent = imgLeftBase
    labBiggestLead1.Location = imgLeftBase.PointToClient(PointToScreen(labBiggestLead1.Location))
    labBiggestLead1.Parent = imgLeftBase
    labArena.Location = imgLeftBase.PointToClient(PointToScreen(labArena.Location))
    labArena.Parent = imgLeftBase
    labDate.Location = imgLeftBase.PointToClient(PointToScreen(labDate.Location))
    labDate.Parent = imgLeftBase
    labPOTGFirst.Location = imgLeftBase.PointToClient(PointToScreen(labPOTGFirst.Location))
    labPOTGFirst.Parent = imgLeftBase
    labPOTGLast.Location = imgLeftBase.PointToClient(PointToScreen(labPOTGLast.Location))
    labPOTGLast.Parent = imgLeftBase
    labPOTGPosition.Location = imgLeftBase.PointToClient(PointToScreen(labPOTGPosition.Location))
    labPOTGPosition.Parent = imgLeftBase
    labPOTGTeam.Location = imgLeftBase.PointToClient(PointToScreen(labPOTGTeam.Location))
    labPOTGTeam.Parent = imgLeftBase
    labPts1.Location = imgLeftBase.PointToClient(PointToScreen(labPts1.Location))
    labPts1.Parent = imgLeftBase
    labAst1.Location = imgLeftBase.PointToClient(PointToScreen(labAst1.Location))
    labAst1.Parent = imgLeftBase
    labReb1.Location = imgLeftBase.PointToClient(PointToScreen(labReb1.Location))
    labReb1.Parent = imgLeftBase
    labBlk1.Location = imgLeftBase.PointToClient(PointToScreen(labBlk1.Location))
    labBlk1.Parent = imgLeftBase
    labStl1.Location = imgLeftBase.PointToClient(PointToScreen(labStl1.Location))
    labStl1.Parent = imgLeftBase
    imgPOTG.Location = imgLeftBase.PointToClient(PointToScreen(imgPOTG.Location))
    imgPOTG.Parent = imgLeftBase
    imgPOTGTeam.Location = imgLeftBase.PointToClient(PointToScreen(imgPOTGTeam.Location))
    imgPOTGTeam.Parent = imgLeftBase

    ' The team names, shooting percentages and both stat grids go onto imgRightBase in the same
    ' way, so the two bases carry every moving control between them.
    labAwayTeam.Location = imgRightBase.PointToClient(PointToScreen(labAwayTeam.Location))
    labAwayTeam.Parent = imgRightBase
    labHomeTeam.Location = imgRightBase.PointToClient(PointToScreen(labHomeTeam.Location))
    labHomeTeam.Parent = imgRightBase
    labVFG.Location = imgRightBase.PointToClient(PointToScreen(labVFG.Location))
    labVFG.Parent = imgRightBase
    labV3P.Location = imgRightBase.PointToClient(PointToScreen(labV3P.Location))
    labV3P.Parent = imgRightBase
    labVFT.Location = imgRightBase.PointToClient(PointToScreen(labVFT.Location))
    labVFT.Parent = imgRightBase
    labHFG.Location = imgRightBase.PointToClient(PointToScreen(labHFG.Location))
    labHFG.Parent = imgRightBase
    labH3P.Location = imgRightBase.PointToClient(PointToScreen(labH3P.Location))
    labH3P.Parent = imgRightBase
    labHFT.Location = imgRightBase.PointToClient(PointToScreen(labHFT.Location))
    labHFT.Parent = imgRightBase
    Label1.Location = imgRightBase.PointToClient(PointToScreen(Label1.Location))
    Label1.Parent = imgRightBase
    Label2.Location = imgRightBase.PointToClient(PointToScreen(Label2.Location))
    Label2.Parent = imgRightBase
    AwayStatsGrid.Location = imgRightBase.PointToClient(PointToScreen(AwayStatsGrid.Location))
    AwayStatsGrid.Parent = imgRightBase
    HomeStatsGrid.Location = imgRightBase.PointToClient(PointToScreen(HomeStatsGrid.Location))
    HomeStatsGrid.Parent = imgRightBase

    ' The grids must have their columns before BoxPopulate adds rows to the tables.
    InitStatsGrids()

    'UPDATE BOX SCORE TOP PAGE
    Dim g As clsSchedule
    Dim i As Short
    ' Linear search of the day's games. The loop does not stop at a match, so if two games shared
    ' a GameNo, the later one would set the labels and iGameIndex.
    For i = 1 To ScheduleList(Day).Count
      g = ScheduleList(Day).Item(i)
      If g.GameNo = GameID Then

        iGameIndex = i

        ' The day number is shifted by 196 before ConvertFullDate turns it into the displayed date
        ' text.
        labDate.Text = ConvertFullDate(Day + 196)
        ' Tournament games show no arena; otherwise the home team's arena is shown in upper case.
        If g.Tournament Then
          labArena.Text = ""
        Else
          labArena.Text = UCase(TeamList.Item(g.Home).GetArena)
        End If
        ' A rank above zero is shown as a prefix, e.g. rank 7 gives "#7 " followed by school and
        ' mascot. A rank of zero or less shows the name only.
        If g.HomeRank > 0 Then
          labHomeTeam.Text = "#" & CStr(g.HomeRank) & " " & TeamList.Item(g.Home).GetSchoolName & " " & TeamList.Item(g.Home).GetMascotName
        Else
          labHomeTeam.Text = TeamList.Item(g.Home).GetSchoolName & " " & TeamList.Item(g.Home).GetMascotName
        End If
        If g.VisitorRank > 0 Then
          labAwayTeam.Text = "#" & CStr(g.VisitorRank) & " " & TeamList.Item(g.Visitor).GetSchoolName & " " & TeamList.Item(g.Visitor).GetMascotName
        Else
          labAwayTeam.Text = TeamList.Item(g.Visitor).GetSchoolName & " " & TeamList.Item(g.Visitor).GetMascotName
        End If
        lblTeamHome.Text = TeamList.Item(g.Home).GetSchoolName
        lblTeamAway.Text = TeamList.Item(g.Visitor).GetSchoolName
        ' A missing logo file leaves the picture empty instead of letting Image.FromFile throw.
        If fileExists(League.GetLogoPath & TeamList.Item(g.Home).GetLogoPath) Then
          imgHome.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(g.Home).GetLogoPath)
        Else
          imgHome.Image = Nothing
        End If
        If fileExists(League.GetLogoPath & TeamList.Item(g.Visitor).GetLogoPath) Then
          imgVisitor.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(g.Visitor).GetLogoPath)
        Else
          imgVisitor.Image = Nothing
        End If
        ' The stored half values are running totals, so each period's points are differences.
        ' Example: VisitorH1 30, VisitorH2 65 and VisitorOT 72 show 30, 35 and 7. A VisitorOT of 0
        ' means no overtime and shows "-".
        labVQ1.Text = CStr(g.VisitorH1)
        labVQ2.Text = CStr(g.VisitorH2 - g.VisitorH1)
        If g.VisitorOT = 0 Then
          labVQOT.Text = "-"
        Else
          labVQOT.Text = CStr(g.VisitorOT - g.VisitorH2)
        End If
        labVFinal.Text = CStr(g.VisitorScore)
        labHQ1.Text = CStr(g.HomeH1)
        labHQ2.Text = CStr(g.HomeH2 - g.HomeH1)
        If g.HomeOT = 0 Then
          labHQOT.Text = "-"
        Else
          labHQOT.Text = CStr(g.HomeOT - g.HomeH2)
        End If
        labHFinal.Text = CStr(g.HomeScore)

        labLeadChanges.Text = CStr(g.LeadChanges)
        labTies.Text = CStr(g.Ties)

        ' The labels ending in 0 take the home team's extras, and those ending in 1 take the
        ' visitor's.
        labPointsInPaint0.Text = CStr(g.HomePointsInPaint)
        labSecondChance0.Text = CStr(g.HomeSecondChancePoints)
        labFastBreak0.Text = CStr(g.HomeFastBreakPoints)
        labBiggestLead0.Text = CStr(g.HomeBiggestLead)

        labPointsInPaint1.Text = CStr(g.VisitorPointsInPaint)
        labSecondChance1.Text = CStr(g.VisitorSecondChancePoints)
        labFastBreak1.Text = CStr(g.VisitorFastBreakPoints)
        labBiggestLead1.Text = CStr(g.VisitorBiggestLead)

        labVisitorScore.Text = CStr(g.VisitorScore)
        labHomeScore.Text = CStr(g.HomeScore)
      End If
      g = Nothing
    Next


    ' Advances the shared progress counter and moves the popup's bar. InitStatsGrids and
    ' BoxPopulate do the same after their own work.
    iIncrements = iIncrements + 1
    frmPopup.MoveBar()
    ' Depends on iGameIndex from the loop above and on the grids set up by InitStatsGrids.
    BoxPopulate(Day, GameID)

    ' Docking inside frmBackground raises Resize events, which isFormLoaded still blocks at this
    ' point. The explicit FormResize call below then positions everything once.
    MdiParent = frmBackground
    Dock = DockStyle.Fill

    FormResize()

    ' From here on, user resizes rerun FormResize through form_resize.
    isFormLoaded = True

    Visible = True

    ' The progress popup is closed only after the box score is visible.
    frmPopup.Close()

  End Sub

  ' =====================================================================================================
  ' FORM RESIZE
  ' =====================================================================================================

  Private Sub form_resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
    ' Ignores Resize events raised while ShowBox is still building the form.
    If isFormLoaded Then
      FormResize()
    End If
  End Sub

  ''' <summary>
  ''' Vertically centres the two picture bases in the form and moves the close button by the same
  ''' offset. Everything parented to the bases therefore shifts along with them.
  ''' </summary>
  Private Sub FormResize()
    Dim resizeY As Short

    Dim currentY As Short

    Dim oldTop As Short

    DisplayWidgets()

    ' For forms taller than 721, the height used for centring is reduced by 130; at 721 or less
    ' the full height is used. Example: Height 900 gives 770, and a base 600 high gets Top =
    ' Int(170 / 2) = 85.
    If Me.Height > 721 Then
      resizeY = Me.Height - 130
    Else
      resizeY = Me.Height
    End If

    ' The old top is kept so the close button, which is not on a base, can be moved by the same
    ' distance. Example: an old Top of 100 and a new Top of 85 move butClose up by 15.
    oldTop = imgLeftBase.Top
    imgLeftBase.Top = Int((resizeY - imgLeftBase.Height) / 2)
    ' Both bases share one Top, so the right base is aligned to the left one rather than centred
    ' on its own height.
    imgRightBase.Top = imgLeftBase.Top

    currentY = imgLeftBase.Top

    resizeY = (currentY - oldTop)

    butClose.Top = butClose.Top + resizeY

  End Sub

  ''' <summary>
  ''' Creates the same 21 columns in both stat tables and binds each table through its binding
  ''' source to its grid. The grid columns are generated from the table, so the width settings by
  ''' index rely on this column order. Column 19 holds the player id read by the double-click
  ''' handlers. Column 20 holds the sort key used at the end of BoxPopulate.
  ''' </summary>
  Private Sub InitStatsGrids()

    ' HOME GRID ARRAY

    dtHomeGridSource.Columns.Add("Num", GetType(String)) '0
    dtHomeGridSource.Columns.Add("Name", GetType(String))  '1
    dtHomeGridSource.Columns.Add("Pos", GetType(String))    '2
    dtHomeGridSource.Columns.Add("MIN", GetType(String))    '3
    dtHomeGridSource.Columns.Add("FG", GetType(Short))     '4
    dtHomeGridSource.Columns.Add("FGA", GetType(Short))     '5
    dtHomeGridSource.Columns.Add("3P", GetType(Short))     '6
    dtHomeGridSource.Columns.Add("3PA", GetType(Short))     '7
    dtHomeGridSource.Columns.Add("FT", GetType(Short))     '8
    dtHomeGridSource.Columns.Add("FTA", GetType(Short))     '9
    dtHomeGridSource.Columns.Add("OR", GetType(Short))    '10
    dtHomeGridSource.Columns.Add("DR", GetType(Short))    '11
    dtHomeGridSource.Columns.Add("REB", GetType(Short))    '12
    dtHomeGridSource.Columns.Add("A", GetType(Short))     '13
    dtHomeGridSource.Columns.Add("PF", GetType(Short))     '14
    dtHomeGridSource.Columns.Add("STL", GetType(Short))    '15
    dtHomeGridSource.Columns.Add("TO", GetType(Short))     '16
    dtHomeGridSource.Columns.Add("BK", GetType(Short))     '17
    dtHomeGridSource.Columns.Add("PTS", GetType(Short))    '18
    dtHomeGridSource.Columns.Add("id", GetType(Integer))   '19
    dtHomeGridSource.Columns.Add("posid", GetType(Short))   '20

    ' Binding the table makes the grid generate one column per table column, which the width lines
    ' below address by index.
    HomeGridSource.DataSource = dtHomeGridSource
    HomeStatsGrid.DataSource = HomeGridSource
    HomeStatsGrid.Columns(0).Width = 25
    HomeStatsGrid.Columns(1).Width = 113
    HomeStatsGrid.Columns(2).Width = 35
    HomeStatsGrid.Columns(3).Width = 29
    HomeStatsGrid.Columns(4).Width = 29
    HomeStatsGrid.Columns(5).Width = 29
    HomeStatsGrid.Columns(6).Width = 29
    HomeStatsGrid.Columns(7).Width = 29
    HomeStatsGrid.Columns(8).Width = 29
    HomeStatsGrid.Columns(9).Width = 29
    HomeStatsGrid.Columns(10).Width = 29
    HomeStatsGrid.Columns(11).Width = 29
    HomeStatsGrid.Columns(12).Width = 29
    HomeStatsGrid.Columns(13).Width = 29
    HomeStatsGrid.Columns(14).Width = 29
    HomeStatsGrid.Columns(15).Width = 29
    HomeStatsGrid.Columns(16).Width = 29
    HomeStatsGrid.Columns(17).Width = 29
    HomeStatsGrid.Columns(18).Width = 35
    ' The id and posid columns are only narrowed to their minimum width. They stay in the grid
    ' because the double-click handlers and the sort string read them.
    HomeStatsGrid.Columns(19).Width = HomeStatsGrid.Columns(19).MinimumWidth
    HomeStatsGrid.Columns(20).Width = HomeStatsGrid.Columns(20).MinimumWidth

    ' The name column is left-aligned in both header and cells; the other columns keep the grid's
    ' default alignment.
    HomeStatsGrid.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
    HomeStatsGrid.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

    ' DONE HOME GRID ARRAY 
    ' AWAY GRID ARRAY
    dtAwayGridSource.Columns.Add("Num", GetType(String)) '0
    dtAwayGridSource.Columns.Add("Name", GetType(String))  '1
    dtAwayGridSource.Columns.Add("Pos", GetType(String))    '2
    dtAwayGridSource.Columns.Add("MIN", GetType(String))    '3
    dtAwayGridSource.Columns.Add("FG", GetType(Short))     '4
    dtAwayGridSource.Columns.Add("FGA", GetType(Short))     '5
    dtAwayGridSource.Columns.Add("3P", GetType(Short))     '6
    dtAwayGridSource.Columns.Add("3PA", GetType(Short))     '7
    dtAwayGridSource.Columns.Add("FT", GetType(Short))     '8
    dtAwayGridSource.Columns.Add("FTA", GetType(Short))     '9
    dtAwayGridSource.Columns.Add("OR", GetType(Short))    '10
    dtAwayGridSource.Columns.Add("DR", GetType(Short))    '11
    dtAwayGridSource.Columns.Add("REB", GetType(Short))    '12
    dtAwayGridSource.Columns.Add("A", GetType(Short))     '13
    dtAwayGridSource.Columns.Add("PF", GetType(Short))     '14
    dtAwayGridSource.Columns.Add("STL", GetType(Short))    '15
    dtAwayGridSource.Columns.Add("TO", GetType(Short))     '16
    dtAwayGridSource.Columns.Add("BK", GetType(Short))     '17
    dtAwayGridSource.Columns.Add("PTS", GetType(Short))    '18
    dtAwayGridSource.Columns.Add("id", GetType(Integer))   '19
    dtAwayGridSource.Columns.Add("posid", GetType(Short))   '20

    ' The away table is set up identically, so both grids share column indices and the same
    ' handler logic.
    AwayGridSource.DataSource = dtAwayGridSource
    AwayStatsGrid.DataSource = AwayGridSource
    AwayStatsGrid.Columns(0).Width = 25
    AwayStatsGrid.Columns(1).Width = 113
    AwayStatsGrid.Columns(2).Width = 35
    AwayStatsGrid.Columns(3).Width = 29
    AwayStatsGrid.Columns(4).Width = 29
    AwayStatsGrid.Columns(5).Width = 29
    AwayStatsGrid.Columns(6).Width = 29
    AwayStatsGrid.Columns(7).Width = 29
    AwayStatsGrid.Columns(8).Width = 29
    AwayStatsGrid.Columns(9).Width = 29
    AwayStatsGrid.Columns(10).Width = 29
    AwayStatsGrid.Columns(11).Width = 29
    AwayStatsGrid.Columns(12).Width = 29
    AwayStatsGrid.Columns(13).Width = 29
    AwayStatsGrid.Columns(14).Width = 29
    AwayStatsGrid.Columns(15).Width = 29
    AwayStatsGrid.Columns(16).Width = 29
    AwayStatsGrid.Columns(17).Width = 29
    AwayStatsGrid.Columns(18).Width = 35
    AwayStatsGrid.Columns(19).Width = AwayStatsGrid.Columns(19).MinimumWidth
    AwayStatsGrid.Columns(20).Width = AwayStatsGrid.Columns(20).MinimumWidth

    AwayStatsGrid.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
    AwayStatsGrid.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
    ' DONE AWAY GRID ARRAY
    iIncrements = iIncrements + 1
    frmPopup.MoveBar()

  End Sub


  ''' <summary>
  ''' Fills the POTG panel and both team grids for game ID on schedule day num, using the iGameIndex
  ''' set by ShowBox. Each team's current roster is scanned, and a row is added for each player with
  ''' a stats entry under ID for that team. Team totals are summed along the way, and a totals row
  ''' plus shooting percentages follow. Rows are finally ordered as starters, then bench players who
  ''' played, then DNP players, then totals.
  ''' </summary>
  Private Sub BoxPopulate(ByVal num As Integer, ByVal ID As String)
    Dim iPlayerHolder As Short
    Dim iLoop As Short
    Dim r As Short

    ' HOME TOTALS
    Dim fgm As Short
    Dim fga As Short
    Dim ptm As Short
    Dim pta As Short
    Dim ftm As Short
    Dim fta As Short
    Dim oreb As Short
    Dim dreb As Short
    Dim ast As Short
    Dim pf As Short
    Dim stl As Short
    Dim tov As Short
    Dim blk As Short
    Dim pts As Short

    ' AWAY TOTALS
    Dim ffgm As Short
    Dim ffga As Short
    Dim f3ptm As Short
    Dim f3pta As Short
    Dim fftm As Short
    Dim ffta As Short
    Dim foreb As Short
    Dim fdreb As Short
    Dim fast As Short
    Dim fpf As Short
    Dim fstl As Short
    Dim ftov As Short
    Dim fblk As Short
    Dim fpts As Short

    Dim Min As String
    Dim Pos As String
    Dim posID As Short

    Dim activeplayer As clsPlayer

    ' Clearing the rows keeps the columns and bindings created by InitStatsGrids.
    dtHomeGridSource.Clear()
    dtAwayGridSource.Clear()

    ' POTG is used as an index into PlayerList.
    iPlayerHolder = ScheduleList(num).Item(iGameIndex).POTG

    If fileExists(League.GetPhotoPath & PlayerList.Item(iPlayerHolder).GetPhoto) Then
      imgPOTG.Image = Image.FromFile(League.GetPhotoPath & PlayerList.Item(iPlayerHolder).GetPhoto)
    Else
      imgPOTG.Image = Nothing
    End If

    labPOTGFirst.Text = PlayerList.Item(iPlayerHolder).GetFirstName()
    labPOTGLast.Text = PlayerList.Item(iPlayerHolder).GetLastName()


    ' The team shown for the POTG player comes from that player's stats entry for this game, not
    ' from the player's current team.
    labPOTGTeam.Text = TeamList.Item(PlayerList.Item(iPlayerHolder).clsGameStatsList.Item(ID).TeamID).GetSchoolName & " " & TeamList.Item(PlayerList.Item(iPlayerHolder).clsGameStatsList.Item(ID).TeamID).GetMascotName
    If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(iPlayerHolder).clsGameStatsList.Item(ID).TeamID).GetLogoPath) Then
      imgPOTGTeam.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(iPlayerHolder).clsGameStatsList.Item(ID).TeamID).GetLogoPath)
    Else
      imgPOTGTeam.Image = Nothing
    End If

    ' Positions 1 to 5 map to names; any other value leaves the label's previous text.
    If PlayerList.Item(iPlayerHolder).Position = 1 Then
      labPOTGPosition.Text = "Point Guard"
    ElseIf PlayerList.Item(iPlayerHolder).Position = 2 Then
      labPOTGPosition.Text = "Shooting Guard"
    ElseIf PlayerList.Item(iPlayerHolder).Position = 3 Then
      labPOTGPosition.Text = "Small Forward"
    ElseIf PlayerList.Item(iPlayerHolder).Position = 4 Then
      labPOTGPosition.Text = "Power Forward"
    ElseIf PlayerList.Item(iPlayerHolder).Position = 5 Then
      labPOTGPosition.Text = "Center"
    End If

    labPts1.Text = CStr(PlayerList.Item(iPlayerHolder).clsGameStatsList.Item(ID).Points)
    labAst1.Text = CStr(PlayerList.Item(iPlayerHolder).clsGameStatsList.Item(ID).Assists)
    ' Rebounds are shown as defensive plus offensive.
    labReb1.Text = CStr(PlayerList.Item(iPlayerHolder).clsGameStatsList.Item(ID).DRebs + PlayerList.Item(iPlayerHolder).clsGameStatsList.Item(ID).ORebs)
    labBlk1.Text = CStr(PlayerList.Item(iPlayerHolder).clsGameStatsList.Item(ID).Blocks)
    labStl1.Text = CStr(PlayerList.Item(iPlayerHolder).clsGameStatsList.Item(ID).Steals)

    ' START POPULATING HOME PLAYER STATS

    iLoop = 1

    ' Only players on the home team's current roster are checked. A player is listed only if he
    ' has a stats entry under ID and that entry records the home team, so someone who played for
    ' the home side but is no longer on the roster does not appear.
    For r = 1 To TeamList.Item(ScheduleList(num).Item(iGameIndex).Home).NumPlayers
      activeplayer = PlayerList.Item(TeamList.Item(ScheduleList(num).Item(iGameIndex).Home).GetCurrentPlayers(r))

      If activeplayer.clsGameStatsList.Item(ID) Is Nothing = False Then
        If activeplayer.clsGameStatsList.Item(ID).TeamID = ScheduleList(num).Item(iGameIndex).Home Then
          ' Zero minutes is shown as DNP and also sends a non-starter to the bottom group below.
          If activeplayer.clsGameStatsList.Item(ID).Minutes = 0 Then
            Min = "DNP"
          Else
            Min = CStr(activeplayer.clsGameStatsList.Item(ID).Minutes)
          End If
          Pos = ""
          ' posID is the value for the posid sort column. Starters get 1 to 5 in the order SF, PF,
          ' C, SG, PG; bench players who played get 10, and DNP players get 100. Sorting ascending
          ' therefore puts the starters first, then the bench, then the DNP rows. Only starters
          ' get a Pos letter.
          If activeplayer.clsGameStatsList.Item(ID).StartingPosition = 1 Then 'PG
            posID = 5
            Pos = "G"

          ElseIf activeplayer.clsGameStatsList.Item(ID).StartingPosition = 2 Then 'SG
            posID = 4
            Pos = "G"

          ElseIf activeplayer.clsGameStatsList.Item(ID).StartingPosition = 3 Then 'SF
            posID = 1
            Pos = "F"

          ElseIf activeplayer.clsGameStatsList.Item(ID).StartingPosition = 4 Then 'PF
            posID = 2
            Pos = "F"

          ElseIf activeplayer.clsGameStatsList.Item(ID).StartingPosition = 5 Then 'C
            posID = 3
            Pos = "C"

          ElseIf Min <> "DNP" Then
            posID = 10
          Else
            posID = 100
          End If

          ' Values are passed in the same order as the table's columns. The player id goes into
          ' column 19 for the double-click handlers, and posID goes into column 20.
          dtHomeGridSource.Rows.Add(PlayerList.Item(activeplayer.clsGameStatsList.Item(ID).PlayerID).JerseyNum,
            PlayerList.Item(activeplayer.clsGameStatsList.Item(ID).PlayerID).GetFirstName() & " " & PlayerList.Item(activeplayer.clsGameStatsList.Item(ID).PlayerID).GetLastName(),
            Pos, Min,
            activeplayer.clsGameStatsList.Item(ID).FGM,
            activeplayer.clsGameStatsList.Item(ID).FGA,
            activeplayer.clsGameStatsList.Item(ID).FG3PM,
            activeplayer.clsGameStatsList.Item(ID).FG3PA,
            activeplayer.clsGameStatsList.Item(ID).FTM,
            activeplayer.clsGameStatsList.Item(ID).FTA,
            activeplayer.clsGameStatsList.Item(ID).ORebs,
            activeplayer.clsGameStatsList.Item(ID).DRebs,
            activeplayer.clsGameStatsList.Item(ID).ORebs + activeplayer.clsGameStatsList.Item(ID).DRebs,
            activeplayer.clsGameStatsList.Item(ID).Assists,
            activeplayer.clsGameStatsList.Item(ID).Fouls,
            activeplayer.clsGameStatsList.Item(ID).Steals,
            activeplayer.clsGameStatsList.Item(ID).Turnovers,
            activeplayer.clsGameStatsList.Item(ID).Blocks,
            activeplayer.clsGameStatsList.Item(ID).Points,
            activeplayer.clsGameStatsList.Item(ID).PlayerID, posID)

          ' Home totals accumulate only over the rows just added, so the totals row matches the
          ' grid.
          fgm = fgm + activeplayer.clsGameStatsList.Item(ID).FGM
          fga = fga + activeplayer.clsGameStatsList.Item(ID).FGA
          ptm = ptm + activeplayer.clsGameStatsList.Item(ID).FG3PM
          pta = pta + activeplayer.clsGameStatsList.Item(ID).FG3PA
          ftm = ftm + activeplayer.clsGameStatsList.Item(ID).FTM
          fta = fta + activeplayer.clsGameStatsList.Item(ID).FTA
          oreb = oreb + activeplayer.clsGameStatsList.Item(ID).ORebs
          dreb = dreb + activeplayer.clsGameStatsList.Item(ID).DRebs
          ast = ast + activeplayer.clsGameStatsList.Item(ID).Assists
          pf = pf + activeplayer.clsGameStatsList.Item(ID).Fouls
          stl = stl + activeplayer.clsGameStatsList.Item(ID).Steals
          tov = tov + activeplayer.clsGameStatsList.Item(ID).Turnovers
          blk = blk + activeplayer.clsGameStatsList.Item(ID).Blocks
          pts = pts + activeplayer.clsGameStatsList.Item(ID).Points

          iLoop = iLoop + 1
        End If
      End If
      activeplayer = Nothing
    Next

    HomeStatsGrid.Visible = True

    iLoop = 1

    ' The visitor roster is processed the same way against the Visitor team id, filling the away
    ' table and the f-prefixed totals.
    For r = 1 To TeamList.Item(ScheduleList(num).Item(iGameIndex).Visitor).NumPlayers
      activeplayer = PlayerList.Item(TeamList.Item(ScheduleList(num).Item(iGameIndex).Visitor).GetCurrentPlayers(r))

      If activeplayer.clsGameStatsList.Item(ID) Is Nothing = False Then
        If activeplayer.clsGameStatsList.Item(ID).TeamID = ScheduleList(num).Item(iGameIndex).Visitor Then
          If activeplayer.clsGameStatsList.Item(ID).Minutes = 0 Then
            Min = "DNP"
          Else
            Min = CStr(activeplayer.clsGameStatsList.Item(ID).Minutes)
          End If
          Pos = ""
          If activeplayer.clsGameStatsList.Item(ID).StartingPosition = 1 Then 'PG
            posID = 5
            Pos = "G"

          ElseIf activeplayer.clsGameStatsList.Item(ID).StartingPosition = 2 Then 'SG
            posID = 4
            Pos = "G"

          ElseIf activeplayer.clsGameStatsList.Item(ID).StartingPosition = 3 Then 'SF
            posID = 1
            Pos = "F"

          ElseIf activeplayer.clsGameStatsList.Item(ID).StartingPosition = 4 Then 'PF
            posID = 2
            Pos = "F"

          ElseIf activeplayer.clsGameStatsList.Item(ID).StartingPosition = 5 Then 'C
            posID = 3
            Pos = "C"

          ElseIf Min <> "DNP" Then
            posID = 10
          Else
            posID = 100
          End If

          dtAwayGridSource.Rows.Add(PlayerList.Item(activeplayer.clsGameStatsList.Item(ID).PlayerID).JerseyNum,
            PlayerList.Item(activeplayer.clsGameStatsList.Item(ID).PlayerID).GetFirstName() & " " & PlayerList.Item(activeplayer.clsGameStatsList.Item(ID).PlayerID).GetLastName(),
            Pos, Min,
            activeplayer.clsGameStatsList.Item(ID).FGM,
            activeplayer.clsGameStatsList.Item(ID).FGA,
            activeplayer.clsGameStatsList.Item(ID).FG3PM,
            activeplayer.clsGameStatsList.Item(ID).FG3PA,
            activeplayer.clsGameStatsList.Item(ID).FTM,
            activeplayer.clsGameStatsList.Item(ID).FTA,
            activeplayer.clsGameStatsList.Item(ID).ORebs,
            activeplayer.clsGameStatsList.Item(ID).DRebs,
            activeplayer.clsGameStatsList.Item(ID).ORebs + activeplayer.clsGameStatsList.Item(ID).DRebs,
            activeplayer.clsGameStatsList.Item(ID).Assists,
            activeplayer.clsGameStatsList.Item(ID).Fouls,
            activeplayer.clsGameStatsList.Item(ID).Steals,
            activeplayer.clsGameStatsList.Item(ID).Turnovers,
            activeplayer.clsGameStatsList.Item(ID).Blocks,
            activeplayer.clsGameStatsList.Item(ID).Points,
            activeplayer.clsGameStatsList.Item(ID).PlayerID, posID)

          ffgm = ffgm + activeplayer.clsGameStatsList.Item(ID).FGM
          ffga = ffga + activeplayer.clsGameStatsList.Item(ID).FGA
          f3ptm = f3ptm + activeplayer.clsGameStatsList.Item(ID).FG3PM
          f3pta = f3pta + activeplayer.clsGameStatsList.Item(ID).FG3PA
          fftm = fftm + activeplayer.clsGameStatsList.Item(ID).FTM
          ffta = ffta + activeplayer.clsGameStatsList.Item(ID).FTA
          foreb = foreb + activeplayer.clsGameStatsList.Item(ID).ORebs
          fdreb = fdreb + activeplayer.clsGameStatsList.Item(ID).DRebs
          fast = fast + activeplayer.clsGameStatsList.Item(ID).Assists
          fpf = fpf + activeplayer.clsGameStatsList.Item(ID).Fouls
          fstl = fstl + activeplayer.clsGameStatsList.Item(ID).Steals
          ftov = ftov + activeplayer.clsGameStatsList.Item(ID).Turnovers
          fblk = fblk + activeplayer.clsGameStatsList.Item(ID).Blocks
          fpts = fpts + activeplayer.clsGameStatsList.Item(ID).Points

          iLoop = iLoop + 1
        End If
      End If
      activeplayer = Nothing
    Next

    AwayStatsGrid.Visible = True

    ' POPULATE GRID TOTALS

    dtHomeGridSource.Rows.Add(" ", "TOTALS", " ", " ", fgm, fga, ptm, pta, ftm, fta, oreb, dreb, oreb + dreb, ast, pf, stl, tov, blk, pts, 0, 20000)

    ' The totals row above gets id 0, which the double-click handlers reject, and posid 20000,
    ' which places it after every player row. Zero attempts show "-" instead of dividing by zero.
    ' Otherwise the percentage is formatted with "00.0": 25 of 60 gives 41.666..., shown as
    ' "41.7", and 1 of 20 gives "05.0".
    If fga = 0 Then
      labHFG.Text = "-"
    Else
      labHFG.Text = Format((fgm / fga * 100), "00.0")
    End If
    If pta = 0 Then
      labH3P.Text = "-"
    Else
      labH3P.Text = Format((ptm / pta * 100), "00.0")
    End If
    If fta = 0 Then
      labHFT.Text = "-"
    Else
      labHFT.Text = Format((ftm / fta * 100), "00.0")
    End If

    ' The away totals row uses the same id 0 and posid 20000 markers.
    dtAwayGridSource.Rows.Add(" ", "TOTALS", " ", " ", ffgm, ffga, f3ptm, f3pta, fftm, ffta, foreb, fdreb, foreb + fdreb, fast, fpf, fstl, ftov, fblk, fpts, 0, 20000)

    If ffga = 0 Then
      labVFG.Text = "-"
    Else
      labVFG.Text = Format((ffgm / ffga * 100), "00.0")
    End If

    If f3pta = 0 Then
      labV3P.Text = "-"
    Else
      labV3P.Text = Format((f3ptm / f3pta * 100), "00.0")
    End If

    If ffta = 0 Then
      labVFT.Text = "-"
    Else
      labVFT.Text = Format((fftm / ffta * 100), "00.0")
    End If

    ' Sort PTS in descending order
    HomeStatsGrid.Sort(HomeStatsGrid.Columns("PTS"), System.ComponentModel.ListSortDirection.Descending)
    AwayStatsGrid.Sort(AwayStatsGrid.Columns("PTS"), System.ComponentModel.ListSortDirection.Descending)

    ' Sort pos in ascending order
    ' then PTS in descending order
    HomeGridSource.Sort = "posid ASC, PTS DESC"
    ' These sort strings on the binding sources set the final row order: posid ascending, then
    ' points descending within each group. Example: bench players with 12 and 8 points share posid
    ' 10, so the 12-point player comes first. Both come after the starters and before any DNP row
    ' at 100.
    AwayGridSource.Sort = "posid ASC, PTS DESC"

    ' Final progress step before ShowBox docks and shows the form.
    iIncrements = iIncrements + 1
    frmPopup.MoveBar()

  End Sub


  ' =====================================================================================================
  ' =====================================================================================================
  ' EVENT HANDLERS
  ' =====================================================================================================

  Private Sub frmBoxScore_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    ' Images from Image.FromFile keep their files open until disposed, so each loaded picture is
    ' released when the form closes.
    ReleaseImage(imgHome)
    ReleaseImage(imgVisitor)
    ReleaseImage(imgPOTG)
    ReleaseImage(imgPOTGTeam)
  End Sub

  Private Sub ReleaseImage(ByVal pic As PictureBox)
    ' The control is cleared before the image is disposed, so it never paints a disposed image. An
    ' empty picture box is skipped.
    Dim img As Image = pic.Image
    pic.Image = Nothing
    If img IsNot Nothing Then img.Dispose()
  End Sub

  Private Sub butClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClose.Click
    ' Closing raises FormClosed, which releases the loaded images.
    PlayNonLoopSound(True, "\audio\interface\beep.wav")
    Me.Close()
  End Sub

  Private Sub AwayStatsGrid_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles AwayStatsGrid.CellDoubleClick
    ' RowIndex -1 is the header row, and column 19 holds 0 on the totals row, so only player rows
    ' open a card. The id is handed to frmPlayerCard through its txtPID box before FormatCard and
    ' ShowCard run, and the card stays hidden while it is rebuilt.
    If e.RowIndex > -1 AndAlso AwayStatsGrid.Item(19, e.RowIndex).Value > 0 Then
      frmPlayerCard.txtPID.Text = CStr(AwayStatsGrid.Item(19, e.RowIndex).Value)
      frmPlayerCard.Visible = False
      frmPlayerCard.FormatCard()
      frmPlayerCard.ShowCard(0, False)
    End If
  End Sub

  Private Sub HomeStatsGrid_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles HomeStatsGrid.CellDoubleClick
    ' Same as the away handler, reading the player id from the home grid's column 19.
    If e.RowIndex > -1 AndAlso HomeStatsGrid.Item(19, e.RowIndex).Value > 0 Then
      frmPlayerCard.txtPID.Text = CStr(HomeStatsGrid.Item(19, e.RowIndex).Value)
      frmPlayerCard.Visible = False
      frmPlayerCard.FormatCard()
      frmPlayerCard.ShowCard(0, False)
    End If
  End Sub


End Class
