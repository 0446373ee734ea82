''' <summary>
''' Shows a team's history in six switchable panels: top-30 player records, coach totals,
''' season-by-season player stats, head-to-head wins and losses against a conference's teams, a
''' coach recap and team awards. Each panel has its own DataTable, bound through a BindingSource to
''' a grid, with hidden columns carrying sort keys or IDs. Load builds the tables and combos. Most
''' panels then refill from the global League.TeamLoaded, either from in-memory record lists or from
''' queries against the working save database. StartStarter holds back reloads while Load binds the
''' combos, and InitialLoad holds back layout until Load has finished.
''' </summary>
Public Class frmTeamHistory

#Region "Module Level Variables"

    ''' <summary>
    ''' Set True only after Load has bound every combo. The team and win-loss conference handlers
    ''' check it, so the selection changes raised during setup do not trigger data reloads.
    ''' </summary>
    Private StartStarter As Boolean
    ''' <summary>
    ''' Set True at the very end of Load. The Resize handler checks it, so layout runs only once the
    ''' grids, combos and header parenting are in place.
    ''' </summary>
    Private InitialLoad As Boolean

    ''' <summary>
    ''' Shared DAO handle reused by several methods. Each method opens the save file, reads, then
    ''' closes and releases it, so these calls must not overlap.
    ''' </summary>
    Private dbProject As DAO.Database
    ''' <summary>
    ''' Reassigned by each query method, including DataTable_Coach_Record, which pairs it with its
    ''' own local database handle.
    ''' </summary>
    Private rsProject As DAO.Recordset

#End Region

#Region "ArrayLists"

    ''' <summary>
    ''' Conference choices for cmbConferences, built in Load sorted by name, with Value as the
    ''' conference ID and Description as the name.
    ''' </summary>
    Private ConfList As New ArrayList
    ''' <summary>
    ''' Holds the same pairs as ConfList but as a separate list, so cmbConfWL keeps its own
    ''' selection. Two combos bound to one list would share the form's currency manager and move
    ''' together.
    ''' </summary>
    Private CoachConfList As New ArrayList
    ''' <summary>
    ''' Teams of the selected conference, sorted by school name and rebuilt on each conference
    ''' change.
    ''' </summary>
    Private TeamSelectList As New ArrayList
    ''' <summary>
    ''' Start-season choices for the player history query, newest first. When no earlier season
    ''' exists it holds a single N/A entry with value 0.
    ''' </summary>
    Private PHSeason As New ArrayList
    ''' <summary>
    ''' End-season choices, built in the same loop and with the same values as PHSeason but kept as
    ''' its own list so the two combos select independently.
    ''' </summary>
    Private PHEndSeason As New ArrayList

#End Region

#Region "Data Tables"
    ''' <summary>
    ''' Rows for the player records grid, refilled by DataTable_Player_Records.
    ''' </summary>
    Private DataTable_GameStats_PlayerRecords As New DataTable
    Private DataTable_CoachRecordGrid As New DataTable
    ''' <summary>
    ''' Player history rows: sixteen formatted text columns followed by fourteen hidden Double
    ''' copies used as sort keys.
    ''' </summary>
    Private DataTable_PlayerHist As New DataTable
    ''' <summary>
    ''' Head-to-head rows for the win-loss panel, refilled by DataTable_WL_Hist.
    ''' </summary>
    Private DataTable_WL As New DataTable
    Private DataTable_Recap As New DataTable
    Private DataTable_Awards As New DataTable

#End Region

    ''' <summary>
    ''' Builds every grid's columns, fills the combos, works out the selectable season range, loads
    ''' the panels and docks the form into frmBackground. The order matters. StartStarter stays
    ''' False while the combos are bound. Selecting index 0 in the player records type and coach
    ''' category combos fires their handlers, which fill those two grids. That is why only the logo,
    ''' win-loss, recap and awards loads are called explicitly near the end.
    ''' </summary>
    Private Sub frmTeamHistory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim Line As String
        Dim I, J, K As Short
        Dim SeasonCount As Short
        Dim TempCoachID As Short
        Dim TempCoachID2 As Short
        ' These 1-based arrays are reused in this method for conference names and IDs. Index 0 is
        ' unused, so at most 35 conferences fit.
        Dim TempCBBName(35) As String
        Dim TempPlayerID(35) As Short

        Dim TempName As String

        'Clears the active form name
        sActiveForm = ""

        ' Both flags start False, so the handlers fired while the combos are bound below do no
        ' reloading and no layout.
        InitialLoad = False
        StartStarter = False

        'Binds the logo picture to the header picture
        imgLogo.Location = imgHeader.PointToClient(Me.PointToScreen(imgLogo.Location))
        ' Reparents the logo after its location above has been converted from form coordinates,
        ' through screen coordinates, into imgHeader's client coordinates, so it keeps its spot on
        ' screen. The location must be converted before Parent changes, and the same two steps
        ' repeat for the label and each panel button.
        imgLogo.Parent = imgHeader

        'Binds the team name label to the header image
        labTeamName.Location = imgHeader.PointToClient(Me.PointToScreen(labTeamName.Location))
        labTeamName.Parent = imgHeader

        'Binds the player records button to the header image
        butPlayerRec.Location = imgHeader.PointToClient(Me.PointToScreen(butPlayerRec.Location))
        butPlayerRec.Parent = imgHeader

        'Binds the coach records button to the header image
        butCoachRec.Location = imgHeader.PointToClient(Me.PointToScreen(butCoachRec.Location))
        butCoachRec.Parent = imgHeader

        'Binds the player history button to the header image
        butPlayerHist.Location = imgHeader.PointToClient(Me.PointToScreen(butPlayerHist.Location))
        butPlayerHist.Parent = imgHeader

        'Binds the recap button to the header image
        butRecap.Location = imgHeader.PointToClient(Me.PointToScreen(butRecap.Location))
        butRecap.Parent = imgHeader

        'Binds the awards button to the header image
        butAwards.Location = imgHeader.PointToClient(Me.PointToScreen(butAwards.Location))
        butAwards.Parent = imgHeader

        'Binds the wins to history button to the header image
        butWL.Location = imgHeader.PointToClient(Me.PointToScreen(butWL.Location))
        butWL.Parent = imgHeader

        'Add columns to the datatable for the player records grid
        DataTable_GameStats_PlayerRecords.Columns.Add("Rank", GetType(String))
        DataTable_GameStats_PlayerRecords.Columns.Add("Name", GetType(String))
        DataTable_GameStats_PlayerRecords.Columns.Add("Team", GetType(String))
        DataTable_GameStats_PlayerRecords.Columns.Add("Stat", GetType(String))
        DataTable_GameStats_PlayerRecords.Columns.Add("Year", GetType(String))
        DataTable_GameStats_PlayerRecords.Columns.Add("Opponent", GetType(String))
        ' Hidden column that keeps the rank as a Short, apart from the padded text in Rank.
        DataTable_GameStats_PlayerRecords.Columns.Add("order", GetType(Short))

        ' Widths and alignments below address columns by index, so they rely on the grid
        ' generating its columns from the table in the order they were added.
        PlayerRecordsGridSource.DataSource = DataTable_GameStats_PlayerRecords
        PlayerRecordsGrid.DataSource = PlayerRecordsGridSource

        'Set the column widths
        PlayerRecordsGrid.Columns(0).Width = 70
        PlayerRecordsGrid.Columns(1).Width = 215
        PlayerRecordsGrid.Columns(2).Width = 190
        PlayerRecordsGrid.Columns(3).Width = 72
        PlayerRecordsGrid.Columns(4).Width = 70
        PlayerRecordsGrid.Columns(5).Width = 175
        ' The order column is shrunk to its minimum width and hidden.
        PlayerRecordsGrid.Columns(6).Width = PlayerRecordsGrid.Columns(6).MinimumWidth
        PlayerRecordsGrid.Columns(6).Visible = False

        ' Set the text alignment for the columns
        PlayerRecordsGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        PlayerRecordsGrid.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        PlayerRecordsGrid.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        PlayerRecordsGrid.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        PlayerRecordsGrid.Columns(2).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        'Add columns to the datatable for the coach records grid
        DataTable_CoachRecordGrid.Columns.Add("Rank", GetType(String))
        DataTable_CoachRecordGrid.Columns.Add("Name", GetType(String))
        DataTable_CoachRecordGrid.Columns.Add("Team", GetType(String))
        DataTable_CoachRecordGrid.Columns.Add("Stat", GetType(String))

        CoachRecordsGridSource.DataSource = DataTable_CoachRecordGrid
        CoachRecordsGrid.DataSource = CoachRecordsGridSource

        'Set the column widths
        CoachRecordsGrid.Columns(0).Width = 105
        CoachRecordsGrid.Columns(1).Width = 255
        CoachRecordsGrid.Columns(2).Width = 295
        CoachRecordsGrid.Columns(3).Width = 146

        ' Set the text alignment for the columns
        CoachRecordsGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        CoachRecordsGrid.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        CoachRecordsGrid.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        CoachRecordsGrid.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        CoachRecordsGrid.Columns(2).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        'Add columns to the datatable for the player history grid
        DataTable_PlayerHist.Columns.Add("Season", GetType(String))
        DataTable_PlayerHist.Columns.Add("Player", GetType(String))
        DataTable_PlayerHist.Columns.Add("G", GetType(String))
        DataTable_PlayerHist.Columns.Add("GS", GetType(String))
        DataTable_PlayerHist.Columns.Add("MPG", GetType(String))
        DataTable_PlayerHist.Columns.Add("FGM-A", GetType(String))
        DataTable_PlayerHist.Columns.Add("FG%", GetType(String))
        DataTable_PlayerHist.Columns.Add("FTM-A", GetType(String))
        DataTable_PlayerHist.Columns.Add("FT%", GetType(String))
        DataTable_PlayerHist.Columns.Add("3PM-A", GetType(String))
        DataTable_PlayerHist.Columns.Add("3P%", GetType(String))
        DataTable_PlayerHist.Columns.Add("PPG", GetType(String))
        DataTable_PlayerHist.Columns.Add("APG", GetType(String))
        DataTable_PlayerHist.Columns.Add("RPG", GetType(String))
        DataTable_PlayerHist.Columns.Add("SPG", GetType(String))
        DataTable_PlayerHist.Columns.Add("BPG", GetType(String))
        ' The d-prefixed Double columns mirror the visible stats as raw values. Visible stat
        ' column k (2 to 15) has its numeric twin at k + 14, and the header-click sort relies on
        ' that offset.
        DataTable_PlayerHist.Columns.Add("dG", GetType(Double))
        DataTable_PlayerHist.Columns.Add("dGS", GetType(Double))
        DataTable_PlayerHist.Columns.Add("dMPG", GetType(Double))
        DataTable_PlayerHist.Columns.Add("dFGM-A", GetType(Double))
        DataTable_PlayerHist.Columns.Add("dFG%", GetType(Double))
        DataTable_PlayerHist.Columns.Add("dFTM-A", GetType(Double))
        DataTable_PlayerHist.Columns.Add("dFT%", GetType(Double))
        DataTable_PlayerHist.Columns.Add("d3PM-A", GetType(Double))
        DataTable_PlayerHist.Columns.Add("d3P%", GetType(Double))
        DataTable_PlayerHist.Columns.Add("dPPG", GetType(Double))
        DataTable_PlayerHist.Columns.Add("dAPG", GetType(Double))
        DataTable_PlayerHist.Columns.Add("dRPG", GetType(Double))
        DataTable_PlayerHist.Columns.Add("dSPG", GetType(Double))
        DataTable_PlayerHist.Columns.Add("dBPG", GetType(Double))

        PlayerHistoryGridSource.DataSource = DataTable_PlayerHist
        PlayerHistoryGrid.DataSource = PlayerHistoryGridSource

        'Set the column widths
        PlayerHistoryGrid.Columns(0).Width = 45
        PlayerHistoryGrid.Columns(1).Width = 111
        PlayerHistoryGrid.Columns(2).Width = 40
        PlayerHistoryGrid.Columns(3).Width = 40
        PlayerHistoryGrid.Columns(4).Width = 45
        PlayerHistoryGrid.Columns(5).Width = 60
        PlayerHistoryGrid.Columns(6).Width = 45
        PlayerHistoryGrid.Columns(7).Width = 50
        PlayerHistoryGrid.Columns(8).Width = 45
        PlayerHistoryGrid.Columns(9).Width = 50
        PlayerHistoryGrid.Columns(10).Width = 45
        PlayerHistoryGrid.Columns(11).Width = 45
        PlayerHistoryGrid.Columns(12).Width = 45
        PlayerHistoryGrid.Columns(13).Width = 45
        PlayerHistoryGrid.Columns(14).Width = 45
        PlayerHistoryGrid.Columns(15).Width = 45

        ' Hides the fourteen numeric sort columns, indexes 16 to 29.
        For I = 16 To 29
            PlayerHistoryGrid.Columns(I).Width = PlayerHistoryGrid.Columns(I).MinimumWidth
            PlayerHistoryGrid.Columns(I).Visible = False
        Next

        ' Set the text alignment for the columns

        PlayerHistoryGrid.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        'Add columns to the datatable for the win loss grid
        DataTable_WL.Columns.Add("Team", GetType(String))
        ' Wins and Losses are Short columns holding the loaded team's head-to-head counts.
        DataTable_WL.Columns.Add("Wins", GetType(Short))
        DataTable_WL.Columns.Add("Losses", GetType(Short))

        WLGridSource.DataSource = DataTable_WL
        WLGrid.DataSource = WLGridSource

        'Set the column widths
        WLGrid.Columns(0).Width = 335
        WLGrid.Columns(1).Width = 115
        WLGrid.Columns(2).Width = 351

        ' Set the text alignment for the columns
        WLGrid.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        WLGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        'Add columns to the datatable for the coach season by season recap grid
        DataTable_Recap.Columns.Add("Season", GetType(String))
        DataTable_Recap.Columns.Add("Coach", GetType(String))
        DataTable_Recap.Columns.Add("Rank", GetType(String))
        DataTable_Recap.Columns.Add("Record", GetType(String))
        DataTable_Recap.Columns.Add("Postseason", GetType(String))
        ' Hidden coach ID for each recap row, shrunk and hidden below.
        DataTable_Recap.Columns.Add("coachid", GetType(Short))

        RecapGridSource.DataSource = DataTable_Recap
        RecapGrid.DataSource = RecapGridSource

        'Set the column widths
        RecapGrid.Columns(0).Width = 75
        RecapGrid.Columns(1).Width = 242
        RecapGrid.Columns(2).Width = 100
        RecapGrid.Columns(3).Width = 184
        RecapGrid.Columns(4).Width = 200
        RecapGrid.Columns(5).Width = RecapGrid.Columns(5).MinimumWidth
        RecapGrid.Columns(5).Visible = False

        ' Set the text alignment for the columns
        RecapGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        RecapGrid.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        RecapGrid.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        RecapGrid.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        RecapGrid.Columns(2).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        RecapGrid.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        RecapGrid.Columns(3).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        RecapGrid.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        RecapGrid.Columns(4).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        'Add columns to the database for team awards
        DataTable_Awards.Columns.Add("Season", GetType(String))
        DataTable_Awards.Columns.Add("Award", GetType(String))
        DataTable_Awards.Columns.Add("Winner", GetType(String))
        ' Hidden player ID for each award row, shrunk and hidden below.
        DataTable_Awards.Columns.Add("playerid", GetType(Short))

        AwardGridSource.DataSource = DataTable_Awards
        AwardGrid.DataSource = AwardGridSource

        'Set the column widths
        AwardGrid.Columns(0).Width = 75
        AwardGrid.Columns(1).Width = 300
        AwardGrid.Columns(2).Width = 426
        AwardGrid.Columns(3).Width = AwardGrid.Columns(3).MinimumWidth
        AwardGrid.Columns(3).Visible = False

        ' Set the text alignment for the columns
        AwardGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        AwardGrid.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        AwardGrid.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        AwardGrid.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        AwardGrid.Columns(2).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        'Clear the conference arraylist
        ConfList.Clear()

        ' The DataSource is cleared before Items.Clear, since Items cannot be modified while a
        ' combo is bound to a data source.
        cmbConferences.DataSource = Nothing
        cmbConferences.Items.Clear()

        'Adds the conferences to the arrays
        For I = 1 To ConferenceList.Count
            ' Copies each conference's name and ID into slots 1 to Count of the two parallel
            ' arrays.
            TempCBBName(I) = ConferenceList.Item(I).GetConfName
            TempPlayerID(I) = ConferenceList.Item(I).ConferenceID
        Next I

        'Now sort the array
        For I = 1 To ConferenceList.Count

            ' Bubble sort by name. Each of Count passes compares neighbours 1 to Count-1 and swaps
            ' a name together with its ID, so the pairs stay matched. Example: C, A, B becomes A,
            ' C, B, then A, B, C within the first pass.
            For J = 1 To ConferenceList.Count - 1
                If TempCBBName(J) > TempCBBName(J + 1) Then

                    'Conference Name

                    TempName = TempCBBName(J)
                    TempCBBName(J) = TempCBBName(J + 1)
                    TempCBBName(J + 1) = TempName
                    'Conference ID

                    TempCoachID = TempPlayerID(J)
                    TempPlayerID(J) = TempPlayerID(J + 1)
                    TempPlayerID(J + 1) = TempCoachID

                End If
            Next
        Next

        ' Builds the two combo lists from the sorted arrays. After this loop K equals Count + 1.
        For K = 1 To ConferenceList.Count
            Line = TempCBBName(K)

            ConfList.Add(New ValueDescriptionPair(TempPlayerID(K), Line))
            CoachConfList.Add(New ValueDescriptionPair(TempPlayerID(K), Line))
        Next K

        'load the conference combo
        With cmbConferences
            .DisplayMember = "Description"
            .ValueMember = "Value"
            ' Binding can raise cmbConferences_SelectedIndexChanged, which rebuilds the team
            ' combo. With StartStarter still False, the team combo's own handler reloads nothing.
            .DataSource = ConfList
        End With

        For I = 0 To K - 2
            If ConfList.Item(I).value = TeamList.Item(League.TeamLoaded).ConferenceID Then
                cmbConferences.SelectedIndex = I
            End If
        Next

        'load the win loss conference combo
        With cmbConfWL
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = CoachConfList
        End With

        ' Same search for the win-loss combo. Its handler also checks StartStarter, so the table
        ' is filled later by the explicit DataTable_WL_Hist call.
        For I = 0 To K - 2
            If CoachConfList.Item(I).value = TeamList.Item(League.TeamLoaded).ConferenceID Then
                cmbConfWL.SelectedIndex = I
            End If
        Next

        'load the player records type combo
        cmbPlayerRecordsType.DataSource = Nothing
        cmbPlayerRecordsType.Items.Clear()

        cmbPlayerRecordsType.Items.Add("Single Game")
        cmbPlayerRecordsType.Items.Add("Single Season")
        cmbPlayerRecordsType.Items.Add("Career")

        cmbPlayerRecordsType.SelectedIndex = 0

        'load the coach record category
        cmbCoachRecordsCategory.DataSource = Nothing
        cmbCoachRecordsCategory.Items.Clear()

        ' This item order is the index order DataTable_Coach_Record tests. Setting index 0 below
        ' fires that load.
        cmbCoachRecordsCategory.Items.Add("Wins")
        cmbCoachRecordsCategory.Items.Add("Losses")
        cmbCoachRecordsCategory.Items.Add("Win Pct.")
        cmbCoachRecordsCategory.Items.Add("Playoffs")
        cmbCoachRecordsCategory.Items.Add("Championships")

        cmbCoachRecordsCategory.SelectedIndex = 0

        'Find the first season in the database
        TempCoachID2 = League.SeasonID

        ' Finds the earliest SeasonID in SeasonStats. The search starts from the current season,
        ' so an empty table leaves the current season as the earliest.
        dbProject = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working" & ".cbb", True, True)
        rsProject = dbProject.OpenRecordset("SELECT SeasonID FROM SeasonStats ORDER BY SeasonID", , , )
        Do While rsProject.EOF <> True
            If rsProject.Fields("SeasonID").Value < TempCoachID2 Then
                TempCoachID2 = rsProject.Fields("SeasonID").Value
            End If
            rsProject.MoveNext()
        Loop

        ' Each recordset and database is closed and then released with ReleaseComObject, which
        ' frees the DAO COM objects at once rather than waiting for the garbage collector.
        rsProject.Close()
        ReleaseComObject(rsProject)
        dbProject.Close()
        ReleaseComObject(dbProject)

        If League.GameDate <= 363 Then

            SeasonCount = -1

            ' When the earliest season is the current one there is no earlier season, so a single
            ' N/A entry with value 0 is listed.
            If TempCoachID2 <> League.SeasonID Then

                For I = (League.SeasonID - TempCoachID2) To 1 Step -1

                    SeasonCount = SeasonCount + 1

                    'Season selection box
                    PHSeason.Add(New ValueDescriptionPair(CShort(TempCoachID2 + I) - 1, CShort(TempCoachID2 + I) - 1))
                    PHEndSeason.Add(New ValueDescriptionPair(CShort(TempCoachID2 + I) - 1, CShort(TempCoachID2 + I) - 1))
                Next

            Else

                ' add season selection list
                PHSeason.Add(New ValueDescriptionPair(0, "N/A"))
                PHEndSeason.Add(New ValueDescriptionPair(0, "N/A"))

            End If

        Else

            SeasonCount = -1

            ' Here the test is against SeasonID + 1, since this branch's list runs up to and
            ' including the current season.
            If TempCoachID2 <> League.SeasonID + 1 Then

                For I = (League.SeasonID + 1 - TempCoachID2) To 1 Step -1

                    SeasonCount = SeasonCount + 1

                    'Season selection box
                    PHSeason.Add(New ValueDescriptionPair(CShort(TempCoachID2 + I) - 1, CShort(TempCoachID2 + I) - 1))
                    PHEndSeason.Add(New ValueDescriptionPair(CShort(TempCoachID2 + I) - 1, CShort(TempCoachID2 + I) - 1))
                Next

            Else

                'Season selection box
                PHSeason.Add(New ValueDescriptionPair(0, "N/A"))
                PHEndSeason.Add(New ValueDescriptionPair(0, "N/A"))

            End If

        End If

        cmbPHStart.DataSource = Nothing
        cmbPHStart.Items.Clear()

        With cmbPHStart
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = PHSeason
        End With
        ' Index 0 is the newest season, so start and end both default to it and the first query
        ' covers one season.
        cmbPHStart.SelectedIndex = 0

        cmbPHEnd.DataSource = Nothing
        cmbPHEnd.Items.Clear()

        With cmbPHEnd
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = PHEndSeason
        End With
        cmbPHEnd.SelectedIndex = 0

        ' From here on, team and win-loss conference changes reload data.
        StartStarter = True

        'Load the data.
        DisplayLogo()
        ' Player and coach records are not loaded here because the index changes above already
        ' filled them. Player history waits for the Go button.
        DataTable_WL_Hist()
        DataTable_Coach_Recap()
        DataTable_Team_Awards()

        'Set the MDI parent
        Me.MdiParent = frmBackground

        'Set the docking style 
        Me.Dock = DockStyle.Fill

        ' Setting MdiParent and Dock raises Resize while InitialLoad is still False, so the layout
        ' is applied once here before the flag is set.
        ResizeForm()

        'Flag for the initial load.  
        InitialLoad = True

    End Sub
    ''' <summary>
    ''' Resizes the group positions based on screen resolution 
    ''' </summary>
    Private Sub ResizeForm()

        Dim ScreenVert As Short
        Dim DiffVert As Short
        Dim NewVert As Short
        Dim MoveVert As Short

        ' Runs DisplayWidgets before any sizing, then lays every panel out from ScreenVert.
        DisplayWidgets()

        'If the screen is too small, need to readjust the group positions so no clipping occurs.
        'Otherwise, treat the screen normally.
        If Me.Height > 721 Then
            ' Above 721 pixels of form height, 130 is held back: a 900-high form gives ScreenVert
            ' 770, while a 700-high form uses all 700.
            ScreenVert = Me.Height - 130
        Else
            ScreenVert = Me.Height
        End If

        ' imgBase is centred in the space below the header. With ScreenVert 770, header 100 and
        ' base 400, Top = Int((770 - 100 - 400) / 2) + 100 = 235.
        DiffVert = Me.imgBase.Top

        'Center the base image
        Me.imgBase.Top = Int((ScreenVert - Me.imgHeader.Height - Me.imgBase.Height) / 2) + Me.imgHeader.Height
        NewVert = Me.imgBase.Top
        MoveVert = NewVert - DiffVert

        'Size the player records group
        Me.fraPlayerRec.Left = 0
        Me.fraPlayerRec.Top = 180
        ' Each panel starts 180 pixels down and fills the rest of ScreenVert. With ScreenVert 770,
        ' the panel is 590 high, its base image 590 - 49 - 7 = 534, and the grid 534 - 24 = 510,
        ' placed 18 below the base image's top.
        Me.fraPlayerRec.Height = ScreenVert - 180

        Me.imgPlayerRecBase.Height = Me.fraPlayerRec.Height - 49 - 7

        Me.PlayerRecordsGrid.Height = Me.imgPlayerRecBase.Height - 24
        Me.PlayerRecordsGrid.Top = Me.imgPlayerRecBase.Top + 18

        'Size the coach records group
        Me.fraCoachRec.Left = 0
        Me.fraCoachRec.Top = 180
        Me.fraCoachRec.Height = ScreenVert - 180

        Me.imgCoachRecBase.Height = Me.fraCoachRec.Height - 49 - 7

        Me.CoachRecordsGrid.Height = Me.imgCoachRecBase.Height - 24
        Me.CoachRecordsGrid.Top = Me.imgCoachRecBase.Top + 18

        'Size the player history group
        Me.fraPlayerHist.Left = 0
        Me.fraPlayerHist.Top = 180
        Me.fraPlayerHist.Height = ScreenVert - 180

        Me.imgPlayerHistBase.Height = Me.fraPlayerHist.Height - 49 - 7

        Me.PlayerHistoryGrid.Height = Me.imgPlayerHistBase.Height - 24
        Me.PlayerHistoryGrid.Top = Me.imgPlayerHistBase.Top + 18

        'Size the win loss group
        Me.fraWL.Left = 0
        Me.fraWL.Top = 180
        Me.fraWL.Height = ScreenVert - 180

        Me.imgWLBase.Height = Me.fraWL.Height - 49 - 7

        Me.WLGrid.Height = Me.imgWLBase.Height - 24
        Me.WLGrid.Top = Me.imgWLBase.Top + 18

        'Size the recap group
        Me.fraRecap.Left = 0
        Me.fraRecap.Top = 180
        Me.fraRecap.Height = ScreenVert - 180

        ' The recap and awards panels trim only 3 from the panel for their base images, so their
        ' grids are taller than those of the first four panels.
        Me.imgRecapBase.Height = Me.fraRecap.Height - 3

        Me.RecapGrid.Height = Me.imgRecapBase.Height - 24
        Me.RecapGrid.Top = Me.imgRecapBase.Top + 18

        'Size the awards group
        Me.fraAwards.Left = 0
        Me.fraAwards.Top = 180
        Me.fraAwards.Height = ScreenVert - 180

        Me.imgAwardBase.Height = Me.fraAwards.Height - 3

        Me.AwardGrid.Height = Me.imgAwardBase.Height - 24
        Me.AwardGrid.Top = Me.imgAwardBase.Top + 18

        ''Resize the header bar
        Me.imgHeader.Width = Me.Width
        Me.imgLogo.Left = Me.imgHeader.Width - 170
        labTeamName.Left = Me.imgLogo.Left - labTeamName.Width - 10

    End Sub

    Private Sub frmTeamHistory_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Layout is skipped until Load sets InitialLoad, since the resizes raised during Load come
        ' before the controls are set up.
        If InitialLoad = True Then
            'Resize the form
            ResizeForm()
        End If
    End Sub

#Region "Both"
    ''' <summary>
    ''' Lists the chosen conference's teams sorted by school name and reselects the loaded team. It
    ''' stores the conference in the global ConferenceLoaded, which also indexes ConferenceList
    ''' below. The name and ID arrays are 1-based with 18 slots, so a conference holds at most 18
    ''' teams here.
    ''' </summary>
    Private Sub cmbConferences_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbConferences.SelectedIndexChanged

        Dim TempCBBName(18) As String
        Dim TempPlayerID(18) As Short
        Dim I, J, K As Short
        Dim TempCoachID As Short
        Dim TempCoachID2 As Short
        Dim TempName As String
        Dim Line As String

        'Store the selected conference
        ConferenceLoaded = cmbConferences.SelectedValue

        'Clear the team array
        TeamSelectList.Clear()

        cmbTeams.DataSource = Nothing
        cmbTeams.Items.Clear()

        'Adds the teams to the arrays
        For J = 1 To ConferenceList.Item(ConferenceLoaded).NumTeams
            TempCoachID2 = ConferenceList.Item(ConferenceLoaded).GetTeams(J)
            TempCBBName(J) = TeamList.Item(TempCoachID2).GetSchoolName
            TempPlayerID(J) = TeamList.Item(TempCoachID2).TeamID
        Next J

        'Now sort the array
        For J = 1 To ConferenceList.Item(ConferenceLoaded).NumTeams
            ' Same bubble sort as in Load, swapping each school name together with its team ID.
            For K = 1 To ConferenceList.Item(ConferenceLoaded).NumTeams - 1
                If TempCBBName(K) > TempCBBName(K + 1) Then

                    'Team Name
                    TempName = TempCBBName(K)
                    TempCBBName(K) = TempCBBName(K + 1)
                    TempCBBName(K + 1) = TempName

                    'Team ID
                    TempCoachID = TempPlayerID(K)
                    TempPlayerID(K) = TempPlayerID(K + 1)
                    TempPlayerID(K + 1) = TempCoachID

                End If
            Next K
        Next J

        For I = 1 To ConferenceList.Item(ConferenceLoaded).NumTeams
            Line = TempCBBName(I)
            TeamSelectList.Add(New ValueDescriptionPair(TempPlayerID(I), Line))
        Next I

        With cmbTeams
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = TeamSelectList
        End With

        'Selects the loaded team
        For J = 0 To I - 2
            ' When the loaded team is not in this conference, no index is set and the combo keeps
            ' whatever item the binding left selected.
            If TeamSelectList(J).value = League.TeamLoaded Then
                cmbTeams.SelectedIndex = J
            End If
        Next

    End Sub

    Private Sub cmbTeams_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTeams.SelectedIndexChanged

        ' Ignored until Load finishes and when nothing is selected. Otherwise it writes the choice
        ' to the global League.TeamLoaded, which every load method reads, then refreshes every
        ' panel except player history, which refills only from its Go button.
        If StartStarter = True And cmbTeams.SelectedValue <> Nothing Then
            'Set the team loaded
            League.TeamLoaded = cmbTeams.SelectedValue
            'Reload stuff
            DisplayLogo()

            DataTable_Coach_Record()

            DataTable_Player_Records()

            DataTable_WL_Hist()

            DataTable_Coach_Recap()

            DataTable_Team_Awards()

        End If

    End Sub

    ''' <summary>
    ''' Shows the loaded team's logo and school name in the header. It is called from Load and on
    ''' each team change.
    ''' </summary>
    Private Sub DisplayLogo()

        Dim TempTeam As clsTeam
        ' The old image is kept so it can be disposed after the replacement is assigned. This
        ' releases the file that Image.FromFile holds open without leaving the PictureBox showing
        ' a disposed image.
        Dim OldLogo As System.Drawing.Image = imgLogo.Image
        TempTeam = TeamList.Item(League.TeamLoaded)

        'Set the logo
        If fileExists(League.GetLogoPath & TempTeam.GetLogoPath) = True Then
            imgLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TempTeam.GetLogoPath)
        Else
            ' When the logo file does not exist, the header shows no image.
            imgLogo.Image = Nothing
        End If
        If OldLogo IsNot Nothing Then OldLogo.Dispose()

        'Set the team name
        labTeamName.Text = TempTeam.GetSchoolName
        ' Places the name 10 pixels left of the logo, using the label's width after the new text
        ' is set.
        labTeamName.Left = Me.imgLogo.Left - Me.labTeamName.Width - 10

        TempTeam = Nothing

    End Sub

    ''' <summary>
    ''' Each of the six panel buttons plays the beep, hides itself, shows the other five and shows
    ''' only its own panel, so exactly one panel is visible at a time. Adding a panel means editing
    ''' all six handlers.
    ''' </summary>
    Private Sub butPlayerRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butPlayerRec.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.butPlayerRec.Visible = False
        Me.butCoachRec.Visible = True
        Me.butWL.Visible = True
        Me.butPlayerHist.Visible = True
        Me.butRecap.Visible = True
        Me.butAwards.Visible = True
        Me.fraPlayerRec.Visible = True
        Me.fraCoachRec.Visible = False
        Me.fraWL.Visible = False
        Me.fraPlayerHist.Visible = False
        Me.fraRecap.Visible = False
        Me.fraAwards.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the coach records panel, whose grid is filled in Load through the category combo and
    ''' again on each team change.
    ''' </summary>
    Private Sub butCoachRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCoachRec.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.butPlayerRec.Visible = True
        Me.butCoachRec.Visible = False
        Me.butWL.Visible = True
        Me.butPlayerHist.Visible = True
        Me.butRecap.Visible = True
        Me.butAwards.Visible = True
        Me.fraPlayerRec.Visible = False
        Me.fraCoachRec.Visible = True
        Me.fraWL.Visible = False
        Me.fraPlayerHist.Visible = False
        Me.fraRecap.Visible = False
        Me.fraAwards.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the player history panel. Its grid stays empty until Go is clicked.
    ''' </summary>
    Private Sub butPlayerHist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butPlayerHist.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.butPlayerRec.Visible = True
        Me.butCoachRec.Visible = True
        Me.butWL.Visible = True
        Me.butPlayerHist.Visible = False
        Me.butRecap.Visible = True
        Me.butAwards.Visible = True
        Me.fraPlayerRec.Visible = False
        Me.fraCoachRec.Visible = False
        Me.fraWL.Visible = False
        Me.fraPlayerHist.Visible = True
        Me.fraRecap.Visible = False
        Me.fraAwards.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the recap panel, filled by DataTable_Coach_Recap.
    ''' </summary>
    Private Sub butRecap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butRecap.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.butPlayerRec.Visible = True
        Me.butCoachRec.Visible = True
        Me.butWL.Visible = True
        Me.butPlayerHist.Visible = True
        Me.butRecap.Visible = False
        Me.butAwards.Visible = True
        Me.fraPlayerRec.Visible = False
        Me.fraCoachRec.Visible = False
        Me.fraWL.Visible = False
        Me.fraPlayerHist.Visible = False
        Me.fraRecap.Visible = True
        Me.fraAwards.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the awards panel, filled by DataTable_Team_Awards.
    ''' </summary>
    Private Sub butAwards_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAwards.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.butPlayerRec.Visible = True
        Me.butCoachRec.Visible = True
        Me.butWL.Visible = True
        Me.butPlayerHist.Visible = True
        Me.butRecap.Visible = True
        Me.butAwards.Visible = False
        Me.fraPlayerRec.Visible = False
        Me.fraCoachRec.Visible = False
        Me.fraWL.Visible = False
        Me.fraPlayerHist.Visible = False
        Me.fraRecap.Visible = False
        Me.fraAwards.Visible = True
    End Sub

    ''' <summary>
    ''' Shows the win-loss panel for the conference chosen in cmbConfWL.
    ''' </summary>
    Private Sub butWL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butWL.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.butPlayerRec.Visible = True
        Me.butCoachRec.Visible = True
        Me.butWL.Visible = False
        Me.butPlayerHist.Visible = True
        Me.butRecap.Visible = True
        Me.butAwards.Visible = True
        Me.fraPlayerRec.Visible = False
        Me.fraCoachRec.Visible = False
        Me.fraWL.Visible = True
        Me.fraPlayerHist.Visible = False
        Me.fraRecap.Visible = False
        Me.fraAwards.Visible = False
    End Sub

    ''' <summary>
    ''' Maps a 1-based stat number to the key passed to the record lists' GetRecord calls. Callers
    ''' pass a category combo index plus 1, so the order here must match the category list. Example:
    ''' Free Throw Pct. is index 7, giving 8 and FT%. Any number outside 1 to 17 returns an empty
    ''' string.
    ''' </summary>
    Friend Shared Function GetBoxName(ByVal I As Integer) As String
        Dim TempBoxName As String = ""
        If I = 1 Then
            TempBoxName = "FGM"
        ElseIf I = 2 Then
            TempBoxName = "FGA"
        ElseIf I = 3 Then
            TempBoxName = "FTM"
        ElseIf I = 4 Then
            TempBoxName = "FTA"
        ElseIf I = 5 Then
            TempBoxName = "3PM"
        ElseIf I = 6 Then
            TempBoxName = "3PA"
        ElseIf I = 7 Then
            TempBoxName = "FG%"
        ElseIf I = 8 Then
            TempBoxName = "FT%"
        ElseIf I = 9 Then
            TempBoxName = "3P%"
        ElseIf I = 10 Then
            TempBoxName = "Points"
        ElseIf I = 11 Then
            TempBoxName = "Assists"
        ElseIf I = 12 Then
            TempBoxName = "Rebounds"
        ElseIf I = 13 Then
            TempBoxName = "Steals"
        ElseIf I = 14 Then
            TempBoxName = "Blocks"
        ElseIf I = 15 Then
            TempBoxName = "DoubleDoubles"
        ElseIf I = 16 Then
            TempBoxName = "TripleDoubles"
        ElseIf I = 17 Then
            TempBoxName = "Games"
        End If

        Return TempBoxName

    End Function

#End Region

#Region "Team Records"

    ''' <summary>
    ''' Loads the category box for the players records page
    ''' </summary>
    Private Sub cmbPlayerRecordsType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPlayerRecordsType.SelectedIndexChanged

        Dim I As Short

        'Store the selected item so that we can rebuild the combobox
        I = cmbPlayerRecordsCategory.SelectedIndex

        cmbPlayerRecordsCategory.DataSource = Nothing
        cmbPlayerRecordsCategory.Items.Clear()

        ' Single season and career records offer 17 categories. Single game offers only the first
        ' 14, with no doubles, triples or games.
        If cmbPlayerRecordsType.SelectedIndex > 0 Then
            'Single season and career
            cmbPlayerRecordsCategory.Items.Add("Field Goals Made")
            cmbPlayerRecordsCategory.Items.Add("Field Goals Attempted")
            cmbPlayerRecordsCategory.Items.Add("Free Throws Made")
            cmbPlayerRecordsCategory.Items.Add("Free Throws Attempted")
            cmbPlayerRecordsCategory.Items.Add("3 Pointers Made")
            cmbPlayerRecordsCategory.Items.Add("3 Pointers Attempted")
            cmbPlayerRecordsCategory.Items.Add("Field Goal Pct.")
            cmbPlayerRecordsCategory.Items.Add("Free Throw Pct.")
            cmbPlayerRecordsCategory.Items.Add("3 Point Pct.")
            cmbPlayerRecordsCategory.Items.Add("Points")
            cmbPlayerRecordsCategory.Items.Add("Assists")
            cmbPlayerRecordsCategory.Items.Add("Rebounds")
            cmbPlayerRecordsCategory.Items.Add("Steals")
            cmbPlayerRecordsCategory.Items.Add("Blocks")
            cmbPlayerRecordsCategory.Items.Add("Double Doubles")
            cmbPlayerRecordsCategory.Items.Add("Triple Doubles")
            cmbPlayerRecordsCategory.Items.Add("Games")

            ' A saved index of 0 or -1 (nothing selected yet) selects the first category.
            ' Otherwise the same category stays chosen across a type switch.
            If I <= 0 Then
                cmbPlayerRecordsCategory.SelectedIndex = 0
            Else
                cmbPlayerRecordsCategory.SelectedIndex = I
            End If

        Else

            'Game
            cmbPlayerRecordsCategory.Items.Add("Field Goals Made")
            cmbPlayerRecordsCategory.Items.Add("Field Goals Attempted")
            cmbPlayerRecordsCategory.Items.Add("Free Throws Made")
            cmbPlayerRecordsCategory.Items.Add("Free Throws Attempted")
            cmbPlayerRecordsCategory.Items.Add("3 Pointers Made")
            cmbPlayerRecordsCategory.Items.Add("3 Pointers Attempted")
            cmbPlayerRecordsCategory.Items.Add("Field Goal Pct.")
            cmbPlayerRecordsCategory.Items.Add("Free Throw Pct.")
            cmbPlayerRecordsCategory.Items.Add("3 Point Pct.")
            cmbPlayerRecordsCategory.Items.Add("Points")
            cmbPlayerRecordsCategory.Items.Add("Assists")
            cmbPlayerRecordsCategory.Items.Add("Rebounds")
            cmbPlayerRecordsCategory.Items.Add("Steals")
            cmbPlayerRecordsCategory.Items.Add("Blocks")

            ' Indexes 14 and above exist only in the 17-item list, so switching to Single Game
            ' from Double Doubles, Triple Doubles or Games falls back to the first category.
            If I <= 0 Or I >= 14 Then
                cmbPlayerRecordsCategory.SelectedIndex = 0
            Else
                cmbPlayerRecordsCategory.SelectedIndex = I
            End If
        End If

    End Sub

    Private Sub cmbPlayerRecordsCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPlayerRecordsCategory.SelectedIndexChanged

        ' Every category change rebuilds the player records grid, including the change the type
        ' handler causes when it rebuilds this combo.
        DataTable_Player_Records()

    End Sub

    ''' <summary>
    ''' Fills the player records grid from the in-memory list chosen by the type combo: game, season
    ''' or career records, keyed by team and then by slot 1 to 30. Only slots with a value above 0
    ''' are shown. Each row keeps its slot number as its rank, so a skipped slot leaves a gap in the
    ''' numbering.
    ''' </summary>
    Private Sub DataTable_Player_Records()
        Dim I, J, M As Integer
        Dim TempStat As String

        DataTable_GameStats_PlayerRecords.Clear()

        If cmbPlayerRecordsType.SelectedIndex = 0 Then

            For I = 1 To 30
                If TeamGameRecordList.Item(League.TeamLoaded).Item(CShort(I)).GetRecordValue(GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)) > 0 Then
                    ' Stat numbers 7 to 9 are the percentages and are shown with three decimals,
                    ' so 0.85 becomes .850. All other stats are shown as plain numbers.
                    If cmbPlayerRecordsCategory.SelectedIndex + 1 > 6 And cmbPlayerRecordsCategory.SelectedIndex + 1 < 10 Then
                        TempStat = Format(TeamGameRecordList.Item(League.TeamLoaded).Item(CShort(I)).GetRecordValue(GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)), ".000")
                    Else
                        TempStat = CStr(TeamGameRecordList.Item(League.TeamLoaded).Item(CShort(I)).GetRecordValue(GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)))
                    End If
                    ' Columns are the padded rank text, player name, the record holder's school,
                    ' stat, year, opponent school and the rank for the hidden order column.
                    DataTable_GameStats_PlayerRecords.Rows.Add("  " & CStr(I) & ".", TeamGameRecordList.Item(League.TeamLoaded).Item(CShort(I)).GetRecordFullName(GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)), TeamList.Item(TeamGameRecordList.Item(League.TeamLoaded).Item(CShort(I)).GetRecordTeam(GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1))).GetSchoolName, TempStat, CStr(TeamGameRecordList.Item(League.TeamLoaded).Item(CShort(I)).GetRecordYear(GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1))), TeamList.Item(TeamGameRecordList.Item(League.TeamLoaded).Item(CShort(I)).GetRecordOpp(GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1))).GetSchoolName, CStr(I))
                End If
            Next

        ElseIf cmbPlayerRecordsType.SelectedIndex = 1 Then

            For J = 1 To 30
                If TeamSeasonRecordList.Item(League.TeamLoaded).Item(CShort(J)).GetRecordValue(GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)) > 0 Then
                    If cmbPlayerRecordsCategory.SelectedIndex + 1 > 6 And cmbPlayerRecordsCategory.SelectedIndex + 1 < 10 Then
                        TempStat = Format(TeamSeasonRecordList.Item(League.TeamLoaded).Item(CShort(J)).GetRecordValue(GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)), ".000")
                    Else
                        TempStat = CStr(TeamSeasonRecordList.Item(League.TeamLoaded).Item(CShort(J)).GetRecordValue(GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)))
                    End If
                    ' Season records have no opponent, so that column gets a single space.
                    DataTable_GameStats_PlayerRecords.Rows.Add("  " & CStr(J) & ".", TeamSeasonRecordList.Item(League.TeamLoaded).Item(CShort(J)).GetRecordFullName(GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)), TeamList.Item(TeamSeasonRecordList.Item(League.TeamLoaded).Item(CShort(J)).GetRecordTeam(GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1))).GetSchoolName, TempStat, CStr(TeamSeasonRecordList.Item(League.TeamLoaded).Item(CShort(J)).GetRecordYear(GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1))), CStr(" "), CStr(J))
                End If
            Next

        ElseIf cmbPlayerRecordsType.SelectedIndex = 2 Then

            For M = 1 To 30
                ' Career records follow the same pattern as season records, reading the career
                ' list.
                If TeamCareerRecordList.Item(League.TeamLoaded).Item(CShort(M)).GetRecordValue(GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)) > 0 Then
                    If cmbPlayerRecordsCategory.SelectedIndex + 1 > 6 And cmbPlayerRecordsCategory.SelectedIndex + 1 < 10 Then
                        TempStat = Format(TeamCareerRecordList.Item(League.TeamLoaded).Item(CShort(M)).GetRecordValue(GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)), ".000")
                    Else
                        TempStat = CStr(TeamCareerRecordList.Item(League.TeamLoaded).Item(CShort(M)).GetRecordValue(GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)))
                    End If
                    DataTable_GameStats_PlayerRecords.Rows.Add("  " & CStr(M) & ".", TeamCareerRecordList.Item(League.TeamLoaded).Item(CShort(M)).GetRecordFullName(GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)), TeamList.Item(TeamCareerRecordList.Item(League.TeamLoaded).Item(CShort(M)).GetRecordTeam(GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1))).GetSchoolName, TempStat, CStr(TeamCareerRecordList.Item(League.TeamLoaded).Item(CShort(M)).GetRecordYear(GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1))), CStr(" "), CStr(M))
                End If
            Next

        End If

    End Sub

#End Region

#Region "Coach Records"
    Private Sub cmbCoachRecordsCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCoachRecordsCategory.SelectedIndexChanged

        ' Changing the coach category rebuilds the whole coach table from the database.
        DataTable_Coach_Record()

    End Sub

    ''' <summary>
    ''' Totals each head coach's wins, losses, postseason trips and championships at the loaded team
    ''' from CoachHistory, then lists one row per coach for the chosen category. The parallel arrays
    ''' are 1-based with 100 slots, so up to 100 distinct coaches fit. Rows appear in order of each
    ''' coach's first season, and the number shown is that position, not a ranking by the stat.
    ''' </summary>
    Private Sub DataTable_Coach_Record()
        Dim CoachHC_Player As Boolean
        Dim dbHistory As DAO.Database
        Dim I, J As Short
        Dim TempRecord As String
        Dim Line As String

        Dim TempCoachName(100) As String
        Dim TempCoachWins(100) As Short
        Dim TempCoachLosses(100) As Short
        Dim TempCoachPlayoffs(100) As Short
        Dim TempCoachChampionships(100) As Short
        Dim TempCoachID(100) As Short
        Dim NumCoaches As Short

        ' Resets slots 1 to 100 to zero and empty names before totalling.
        For I = 1 To 100

            TempCoachID(I) = 0
            TempCoachWins(I) = 0
            TempCoachLosses(I) = 0
            TempCoachPlayoffs(I) = 0
            TempCoachChampionships(I) = 0
            TempCoachName(I) = ""

        Next

        NumCoaches = 0

        DataTable_CoachRecordGrid.Clear()

        TempRecord = " "

        'Totals the head coach seasons at the team for each coach
        dbHistory = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working" & ".cbb", True, True)
        ' Rows come in season order, so each coach is numbered by their first season with the
        ' team.
        rsProject = dbHistory.OpenRecordset("SELECT * FROM CoachHistory WHERE TeamID = " & CStr(modGlobal.League.TeamLoaded) & " ORDER BY Season" _
                                            , , , )
        Do While rsProject.EOF <> True

            Line = rsProject.Fields("Team").Value

            ' Only rows whose Team text ends in HC) are counted. All other rows for the team are
            ' skipped.
            If Line.Substring(Line.Length - 3) = "HC)" Then

                CoachHC_Player = False

                ' Linear search among the coaches already totalled. J ends at the matching slot,
                ' or stays 0 when the coach is new.
                J = 0
                For I = 1 To NumCoaches
                    If rsProject.Fields("CoachID").Value = TempCoachID(I) Then
                        CoachHC_Player = True
                        J = I
                    End If
                Next

                ' A coach seen for the first time takes the next slot with this season's figures.
                ' Otherwise this season is added to the existing totals.
                If CoachHC_Player = False Then

                    NumCoaches = NumCoaches + 1
                    TempCoachName(NumCoaches) = rsProject.Fields("CoachName").Value
                    TempCoachID(NumCoaches) = rsProject.Fields("CoachID").Value
                    TempCoachWins(NumCoaches) = rsProject.Fields("Wins").Value
                    TempCoachLosses(NumCoaches) = rsProject.Fields("Losses").Value

                    ' A non-empty Postseason counts as one playoff appearance. An exact match of
                    ' the main tournament name followed by " Tournament (Champions)" also counts a
                    ' championship.
                    If rsProject.Fields("Postseason").Value <> "" Then
                        TempCoachPlayoffs(NumCoaches) = 1

                        If rsProject.Fields("Postseason").Value = League.GetMainTourn & " Tournament (Champions)" Then
                            TempCoachChampionships(NumCoaches) = 1
                        End If
                    End If

                Else

                    TempCoachWins(J) = TempCoachWins(J) + rsProject.Fields("Wins").Value
                    TempCoachLosses(J) = TempCoachLosses(J) + rsProject.Fields("Losses").Value

                    If rsProject.Fields("Postseason").Value <> "" Then

                        TempCoachPlayoffs(J) = TempCoachPlayoffs(J) + 1

                        If rsProject.Fields("Postseason").Value = League.GetMainTourn & " Tournament (Champions)" Then
                            TempCoachChampionships(J) = TempCoachChampionships(J) + 1
                        End If

                    End If

                End If


            End If

            rsProject.MoveNext()

        Loop

        dbHistory.Close()

        For I = 1 To NumCoaches
            ' Example for Win Pct.: 30 wins and 10 losses give 30 / 40, formatted as 0.750. A
            ' coach with no games shows .000.
            If cmbCoachRecordsCategory.SelectedIndex = 0 Then
                TempRecord = CStr(TempCoachWins(I))
            ElseIf cmbCoachRecordsCategory.SelectedIndex = 1 Then
                TempRecord = CStr(TempCoachLosses(I))
            ElseIf cmbCoachRecordsCategory.SelectedIndex = 2 Then
                If TempCoachWins(I) + TempCoachLosses(I) > 0 Then
                    TempRecord = Format(TempCoachWins(I) / (TempCoachWins(I) + TempCoachLosses(I)), "0.000")
                Else
                    TempRecord = ".000"
                End If

            ElseIf cmbCoachRecordsCategory.SelectedIndex = 3 Then
                TempRecord = CStr(TempCoachPlayoffs(I))
            ElseIf cmbCoachRecordsCategory.SelectedIndex = 4 Then
                TempRecord = CStr(TempCoachChampionships(I))
            End If
            ' Every row shows the loaded team's school name, since only that team's history is
            ' read.
            DataTable_CoachRecordGrid.Rows.Add(CStr(I) & ".", TempCoachName(I), TeamList.Item(League.TeamLoaded).GetSchoolName, TempRecord)
        Next


    End Sub
#End Region

#Region "Player History"

    ''' <summary>
    ''' Runs the player history query for the loaded team over the chosen season range, newest
    ''' season first. Start and end come from the season combos' values. If the start is later than
    ''' the end, the range matches nothing and the grid stays empty. The N/A entry has value 0, so
    ''' with no earlier season the query asks for season 0 only.
    ''' </summary>
    Private Sub butGoPH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butGoPH.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' The grid is emptied before the checks, so an early exit leaves it blank.
        DataTable_PlayerHist.Clear()

        ' If either combo has no selection, or no team is loaded, the method ends without opening
        ' the database.
        If cmbPHStart.SelectedIndex < 0 Or cmbPHEnd.SelectedIndex < 0 Or League.TeamLoaded <= 0 Then
            Exit Sub
        End If

        dbProject = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working" & ".cbb", True, True)
        ' Rows are matched by school name rather than team ID. Apostrophes in the name are doubled
        ' so they do not end the SQL string literal.
        rsProject = dbProject.OpenRecordset("SELECT * FROM SeasonStats WHERE Team = '" & Replace(TeamList.Item(modGlobal.League.TeamLoaded).GetSchoolName, "'", "''") & "' AND SeasonID >= " & cmbPHStart.SelectedValue & " AND SeasonID <= " & cmbPHEnd.SelectedValue & " ORDER BY SeasonID DESC" _
                                            , , , )
        Do While rsProject.EOF <> True
            ' Sixteen display values come first, with averages at one decimal and percentages at
            ' three, then fourteen raw values for the hidden sort columns. Each made-attempted
            ' pair keeps only the made count as its sort value.
            DataTable_PlayerHist.Rows.Add(rsProject.Fields("SeasonID").Value, rsProject.Fields("PlayerName").Value, rsProject.Fields("G").Value, rsProject.Fields("GS").Value, Format(rsProject.Fields("MPG").Value, "0.0"), rsProject.Fields("FGM").Value & "-" & rsProject.Fields("FGA").Value, Format(rsProject.Fields("FGPct").Value, "0.000"), rsProject.Fields("FTM").Value & "-" & rsProject.Fields("FTA").Value, Format(rsProject.Fields("FTPct").Value, "0.000"), rsProject.Fields("FG3PM").Value & "-" & rsProject.Fields("FG3PA").Value, Format(rsProject.Fields("FG3PPct").Value, "0.000"), Format(rsProject.Fields("PPG").Value, "0.0"), Format(rsProject.Fields("APG").Value, "0.0"), Format(rsProject.Fields("RPG").Value, "0.0"), Format(rsProject.Fields("SPG").Value, "0.0"), Format(rsProject.Fields("BPG").Value, "0.0"), rsProject.Fields("G").Value, rsProject.Fields("GS").Value, rsProject.Fields("MPG").Value, rsProject.Fields("FGM").Value, rsProject.Fields("FGPct").Value, rsProject.Fields("FTM").Value, rsProject.Fields("FTPct").Value, rsProject.Fields("FG3PM").Value, rsProject.Fields("FG3PPct").Value, rsProject.Fields("PPG").Value, rsProject.Fields("APG").Value, rsProject.Fields("RPG").Value, rsProject.Fields("SPG").Value, rsProject.Fields("BPG").Value)
            rsProject.MoveNext()
        Loop
        rsProject.Close()
        ReleaseComObject(rsProject)
        dbProject.Close()
        ReleaseComObject(dbProject)

    End Sub

#End Region

#Region "Win Loss record"

    Private Sub cmbConfWL_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbConfWL.SelectedIndexChanged

        ' Changes raised while Load binds this combo are ignored. Load fills the table itself
        ' afterwards.
        If StartStarter = True Then
            DataTable_WL_Hist()
        End If

    End Sub

    ''' <summary>
    ''' Lists each other team in the chosen conference with the loaded team's wins and losses
    ''' against it, read through the loaded team's GetvsTeamW and GetvsTeamL. The loaded team is
    ''' skipped, so its own conference shows one row fewer than its team count.
    ''' </summary>
    Private Sub DataTable_WL_Hist()

        Dim TempConference As Short
        Dim I As Short
        Dim TempTeam As Short

        ' SelectedValue is the conference ID, which also indexes ConferenceList.
        TempConference = cmbConfWL.SelectedValue

        DataTable_WL.Clear()

        For I = 1 To ConferenceList.Item(TempConference).NumTeams
            TempTeam = ConferenceList.Item(TempConference).GetTeams(I)

            If TempTeam <> League.TeamLoaded Then
                DataTable_WL.Rows.Add(TeamList.Item(TempTeam).GetSchoolName & " " & TeamList.Item(TempTeam).GetMascotName, TeamList.Item(League.TeamLoaded).GetvsTeamW(TempTeam), TeamList.Item(League.TeamLoaded).GetvsTeamL(TempTeam))
            End If

        Next

    End Sub

#End Region

#Region "Coach Recap"

    ''' <summary>
    ''' Lists every head coach season at the loaded team from CoachHistory, newest season first, one
    ''' row per season.
    ''' </summary>
    Private Sub DataTable_Coach_Recap()

        DataTable_Recap.Clear()

        'Lists each head coach season at the team
        dbProject = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working" & ".cbb", True, True)
        rsProject = dbProject.OpenRecordset("SELECT * FROM CoachHistory WHERE TeamID = " & CStr(modGlobal.League.TeamLoaded) & " ORDER BY Season DESC" _
                                            , , , )
        Do While rsProject.EOF <> True

            Dim Line As String = rsProject.Fields("Team").Value

            ' Same HC) suffix test as DataTable_Coach_Record, so the recap and the coach totals
            ' cover the same rows.
            If Line.Substring(Line.Length - 3) = "HC)" Then

                Dim Temp As String

                ' An empty postseason is shown as a single space in the grid.
                If rsProject.Fields("Postseason").Value <> "" Then
                    Temp = rsProject.Fields("Postseason").Value
                Else
                    Temp = " "
                End If

                ' The record is built as wins-losses text, for example 20-11, and the coach ID
                ' goes to the hidden column.
                DataTable_Recap.Rows.Add(rsProject.Fields("Season").Value, rsProject.Fields("CoachName").Value, rsProject.Fields("Rank").Value, rsProject.Fields("Wins").Value & "-" & rsProject.Fields("Losses").Value, Temp, rsProject.Fields("CoachID").Value)

            End If

            rsProject.MoveNext()

        Loop

        rsProject.Close()
        ReleaseComObject(rsProject)
        dbProject.Close()
        ReleaseComObject(dbProject)

    End Sub

#End Region

#Region "Team Awards"

    ''' <summary>
    ''' Lists every award row for the loaded team, newest season first. PlayerID goes to the hidden
    ''' playerid column.
    ''' </summary>
    Private Sub DataTable_Team_Awards()

        DataTable_Awards.Clear()

        dbProject = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working" & ".cbb", True, True)
        rsProject = dbProject.OpenRecordset("SELECT * FROM Awards WHERE TeamID = " & CStr(modGlobal.League.TeamLoaded) & " ORDER BY Season DESC", , , )
        Do While rsProject.EOF <> True
            DataTable_Awards.Rows.Add(rsProject.Fields("Season").Value, rsProject.Fields("AwardName").Value, rsProject.Fields("PlayerName").Value, rsProject.Fields("PlayerID").Value)
            rsProject.MoveNext()
        Loop

        rsProject.Close()
        ReleaseComObject(rsProject)
        dbProject.Close()
        ReleaseComObject(dbProject)

    End Sub

#End Region

    Private Sub PlayerHistoryGrid_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles PlayerHistoryGrid.ColumnHeaderMouseClick

        ' Clicking a stat header (column 2 or later) sorts by that column's hidden Double twin, 14
        ' places to the right, so values sort as numbers rather than text. The sort is always
        ' descending. Example: clicking PPG (column 11) sorts by dPPG (column 25).
        If e.ColumnIndex >= 2 Then
            PlayerHistoryGrid.Sort(PlayerHistoryGrid.Columns(e.ColumnIndex + 14), System.ComponentModel.ListSortDirection.Descending)
        End If

    End Sub

End Class
