' Shows one team's history for a chosen championship or individual award, alongside a header with
' the team's logo and school name. Load builds a three-column table bound to the grid and fills
' the award list with 26 fixed entries. It also fills the conference list sorted by name and
' selects the loaded team's conference, which in turn fills the team list. Picking a team changes
' League.TeamLoaded and reloads the header. Picking an award, or changing team once an award is
' picked, rebuilds the grid from the saved league database. ConLoaded and LoadComplete keep event
' handlers from acting while Load is still wiring controls.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class frmTrophyCase
    ''' <summary>
    ''' Set True only as the last step of Load, so Resize events raised while the form is being
    ''' docked and sized do not run Scroll_Panels early.
    ''' </summary>
    Private LoadComplete As Boolean
    ''' <summary>
    ''' Stays False while Load binds the conference and team lists, so cmbTeams_SelectedIndexChanged
    ''' cannot overwrite League.TeamLoaded with whatever team the binding happens to select.
    ''' </summary>
    Private ConLoaded As Boolean
    ''' <summary>
    ''' Position in cmbAwards, with -1 meaning nothing chosen. LoadAwardGrid reads 0 to 11 from the
    ''' Champions table and 12 to 25 from the Awards table.
    ''' </summary>
    Private SelectedAward As Short
    ''' <summary>
    ''' Holds the Year, Name and TeamID rows shown in AwardGrid through AwardGridSource.
    ''' LoadAwardGrid clears it and refills it.
    ''' </summary>
    Private AwardDt As New DataTable
    ''' <summary>
    ''' ValueDescriptionPair lists that back the two combo boxes, so each displayed name carries its
    ''' conference or team ID as the selected value.
    ''' </summary>
    Private cmbConferencesItems As New ArrayList
    Private cmbTeamsItems As New ArrayList

    Private Sub frmTrophyCase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Filled from index 1 upward, so these arrays hold at most 35 conferences.
        Dim ConfNames(35), TempConf As String
        Dim ConfIDs(35), TempConfID As Short
        Dim i, j As Short

        sActiveForm = ""
        LoadComplete = False
        ConLoaded = False

        'reparent labels and images
        imgLogo.Location = imgHeader.PointToClient(PointToScreen(imgLogo.Location))
        imgLogo.Parent = imgHeader

        labTeamName.Location = imgHeader.PointToClient(PointToScreen(labTeamName.Location))
        labTeamName.Parent = imgHeader

        'Setup Grid for awards
        AwardDt.Columns.Add("Year", GetType(System.Int16))
        AwardDt.Columns.Add("Name", GetType(System.String))
        AwardDt.Columns.Add("TeamID", GetType(System.Int16))
        AwardGridSource.DataSource = AwardDt
        AwardGrid.DataSource = AwardGridSource
        AwardGrid.Columns(0).Width = 100
        AwardGrid.Columns(1).Width = 400
        ' The TeamID column is kept in the table but hidden from the user.
        AwardGrid.Columns(2).Width = AwardGrid.Columns(2).MinimumWidth
        AwardGrid.Columns(2).Visible = False


        AwardGrid.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        AwardGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        AwardGrid.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        AwardGrid.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        'set image for award
        imgAward.Image = Nothing
        ' With -1, LoadTeam does not fill the grid until the user picks an award.
        SelectedAward = -1

        'Populate trophy dropdown
        cmbAwards.Items.Clear()

        ' The order of these entries is the award index used by LoadAwardGrid, including the
        ' champN.png file names for 0 to 11. Inserting or moving an entry shifts every mapping
        ' after it.
        cmbAwards.Items.Add(League.GetMainTourn & " Champions")
        cmbAwards.Items.Add(League.GetSecondTourn & " Champions")
        cmbAwards.Items.Add(League.GetThirdTourn & " Champions")
        cmbAwards.Items.Add("Coaches Classic Champions")
        cmbAwards.Items.Add("Preseason " & League.GetSecondTourn & " Champions")
        cmbAwards.Items.Add("Hawaiian Shootout Champions")
        cmbAwards.Items.Add("WS Midwest Invitational Champions")
        cmbAwards.Items.Add("Alaskan Classic Champions")
        cmbAwards.Items.Add("Sunshine Shootout Champions")
        cmbAwards.Items.Add("Las Vegas Winter Jam Champions")
        cmbAwards.Items.Add("JAG Holiday Inivitational Champions")
        cmbAwards.Items.Add("Conference Champions")
        cmbAwards.Items.Add("Norton Award")
        cmbAwards.Items.Add("Most Outstanding Player")
        cmbAwards.Items.Add("WS Player of the Year")
        cmbAwards.Items.Add("WS Defensive Player of the Year")
        cmbAwards.Items.Add("WS Freshman of the Year")
        cmbAwards.Items.Add("WS Coach of the Year")
        cmbAwards.Items.Add("1st Team All-American")
        cmbAwards.Items.Add("2nd Team All-American")
        cmbAwards.Items.Add("Conference Player of the Year")
        cmbAwards.Items.Add("Conference Defensive Player of the Year")
        cmbAwards.Items.Add("Conference Freshman of the Year")
        cmbAwards.Items.Add("Conference Coach of the Year")
        cmbAwards.Items.Add("1st Team All-Conference")
        cmbAwards.Items.Add("2nd Team All-Conference")

        'Populate Conference Dropdown
        cmbConferencesItems.Clear()

        'Need to reset this combobox as the items have been wiped (i.e.: either first time, or returning from exhibition game.)
        'Fixes an issue where a saved league that is switched to after an exhibition game will not reload the conference list.
        cmbConferences.DataSource = Nothing
        cmbConferences.Items.Clear()
        ' Names and IDs are copied into parallel arrays at the same index, so the sort below can
        ' keep each pair together.
        For i = 1 To ConferenceList.Count
            ConfNames(i) = ConferenceList.Item(i).GetConfName()
            ConfIDs(i) = ConferenceList.Item(i).ConferenceID
        Next i

        'Sort the array using a bubble sort
        For i = 1 To ConferenceList.Count
            For j = 1 To (ConferenceList.Count - 1)
                ' Each swap moves the name and its ID together. For example, names West, East with
                ' IDs 3, 1 become East, West with IDs 1, 3.
                If ConfNames(j) > ConfNames(j + 1) Then
                    TempConf = ConfNames(j)
                    ConfNames(j) = ConfNames(j + 1)
                    ConfNames(j + 1) = TempConf
                    TempConfID = ConfIDs(j)
                    ConfIDs(j) = ConfIDs(j + 1)
                    ConfIDs(j + 1) = TempConfID
                End If
            Next j
        Next i
        For i = 1 To ConferenceList.Count
            TempConf = ConfNames(i)
            cmbConferencesItems.Add(New ValueDescriptionPair(ConfIDs(i), TempConf))
        Next i

        ' DisplayMember and ValueMember are set before DataSource, so the bound list shows names
        ' and SelectedValue returns IDs. Binding selects an item, which runs
        ' cmbConferences_SelectedIndexChanged.
        With cmbConferences
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = cmbConferencesItems
        End With

        'Make selection
        For j = 0 To (i - 2)
            If cmbConferencesItems.Item(j).value = TeamList.Item(League.TeamLoaded).ConferenceID Then
                cmbConferences.SelectedIndex = j
            End If
        Next j

        ' The team list is already filled by the conference handler at this point. LoadTeam is
        ' therefore called once here rather than by the team handler.
        ConLoaded = True
        LoadTeam()

        'Make form same size as background
        Me.MdiParent = frmBackground
        Me.Dock = DockStyle.Fill
        Call Scroll_Panels()

        LoadComplete = True
    End Sub


    Private Sub frmTrophyCase_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If LoadComplete Then Scroll_Panels()
    End Sub


    Private Sub Scroll_Panels()

        'Resize for showing of the widgets
        If Me.Top = 0 Then
            Me.Top = 107
            Me.Height = Me.Height - 107
        End If
        Call DisplayWidgets()


        Dim TempHeight As Short

        'Limit to a window that is 130 less than full screen (content area)
        If Me.Height > 721 Then
            TempHeight = Me.Height - 130
        Else
            TempHeight = Me.Height
        End If

        fraAwards.Left = 0
        fraAwards.Top = 180
        ' The frame starts 180 pixels down, below the header. With TempHeight 770, the frame is
        ' 590 high, the base image 587, and the grid 563, placed 18 pixels below the base image's
        ' top.
        fraAwards.Height = TempHeight - 180

        imgAwardsBase.Height = (fraAwards.Height - 3)
        AwardGrid.Height = (imgAwardsBase.Height - 24)
        AwardGrid.Top = (imgAwardsBase.Top + 18)

        'Show team info
        imgHeader.Width = Me.Width
        ' The logo sits 170 pixels in from the header's right edge, and the name ends 10 pixels
        ' left of the logo.
        imgLogo.Left = (imgHeader.Width - 170)
        labTeamName.Left = (imgLogo.Left - labTeamName.Width - 10)
    End Sub


    Private Sub cmbAwards_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAwards.SelectedIndexChanged
        ' The combo index is the award code that LoadAwardGrid branches on.
        SelectedAward = cmbAwards.SelectedIndex
        LoadAwardGrid()
    End Sub

    Private Sub cmbConferences_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbConferences.SelectedIndexChanged
        ' Filled from index 1 upward, so these arrays hold at most 18 teams per conference.
        Dim ConfNames(18), TempConf As String
        Dim TeamIDs(18), TempTeamID As Short
        Dim i, j, LoopEnd As Short

        ' The selected value is a conference ID. It is stored in the shared ConferenceLoaded and
        ' then used as the key into ConferenceList.
        ConferenceLoaded = cmbConferences.SelectedValue

        'Populate Team Dropdown
        cmbTeamsItems.Clear()

        'Need to reset this combobox as the items have been wiped (i.e.: either first time, or returning from exhibition game.)
        'Fixes an issue where a saved league that is switched to after an exhibition game will not reload the team list.
        cmbTeams.DataSource = Nothing
        cmbTeams.Items.Clear()
        For i = 1 To ConferenceList.Item(ConferenceLoaded).NumTeams
            ' LoopEnd holds the ID of the conference's i-th team, used to look that team up in
            ' TeamList.
            LoopEnd = ConferenceList.Item(ConferenceLoaded).GetTeams(i)
            ConfNames(i) = TeamList.Item(LoopEnd).GetSchoolName()
            TeamIDs(i) = TeamList.Item(LoopEnd).TeamID
        Next i

        'Sort the array using a bubble sort
        For i = 1 To ConferenceList.Item(ConferenceLoaded).NumTeams
            For j = 1 To (ConferenceList.Item(ConferenceLoaded).NumTeams - 1)
                If ConfNames(j) > ConfNames(j + 1) Then
                    TempConf = ConfNames(j)
                    ConfNames(j) = ConfNames(j + 1)
                    ConfNames(j + 1) = TempConf
                    TempTeamID = TeamIDs(j)
                    TeamIDs(j) = TeamIDs(j + 1)
                    TeamIDs(j + 1) = TempTeamID
                End If
            Next j
        Next i
        For i = 1 To ConferenceList.Item(ConferenceLoaded).NumTeams
            TempConf = ConfNames(i)
            cmbTeamsItems.Add(New ValueDescriptionPair(TeamIDs(i), TempConf))
        Next i

        With cmbTeams
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = cmbTeamsItems
        End With

        'Make selection
        For j = 0 To (i - 2)
            If cmbTeamsItems.Item(j).value = League.TeamLoaded Then
                cmbTeams.SelectedIndex = j
            End If
        Next j

    End Sub

    Private Sub cmbTeams_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTeams.SelectedIndexChanged
        ' This skips events raised during Load and events with no bound value, such as after
        ' DataSource is set to Nothing.
        If ConLoaded And cmbTeams.SelectedValue <> Nothing Then
            League.TeamLoaded = cmbTeams.SelectedValue
            LoadTeam()
        End If
    End Sub

    Private Sub LoadTeam()
        'Team conferences are loaded from the team selected in the Team Page
        Dim tmTeam As clsTeam
        tmTeam = TeamList.Item(League.TeamLoaded)

        'Display team info
        Dim OldLogo As Image = imgLogo.Image
        If fileExists(League.GetLogoPath() & tmTeam.GetLogoPath()) Then
            imgLogo.Image = Image.FromFile(League.GetLogoPath() & tmTeam.GetLogoPath())
        Else
            imgLogo.Image = Nothing
        End If
        If OldLogo IsNot Nothing Then OldLogo.Dispose()
        labTeamName.Text = tmTeam.GetSchoolName()

        'Show team info
        labTeamName.Left = (imgLogo.Left - labTeamName.Width - 10)

        tmTeam = Nothing

        ' The grid is rebuilt for the new team only when an award has been chosen.
        If SelectedAward >= 0 Then LoadAwardGrid()
    End Sub

    Private Sub LoadAwardGrid()
        'Load awards from database
        Dim UserDB As DAO.Database
        Dim winner As DAO.Recordset
        Dim TempConfID, TournID As Short
        Dim AwardName As String
        Dim i As Short


        'clear
        AwardDt.Clear()
        ' The old award image is detached first and then disposed, so it releases its file before
        ' a new image is loaded.
        If imgAward.Image IsNot Nothing Then
            Dim OldAward As Image = imgAward.Image
            imgAward.Image = Nothing
            OldAward.Dispose()
        End If

        'load image
        If SelectedAward <= 11 Then
            imgAward.Image = Image.FromFile((My.Application.Info.DirectoryPath & "/graphics/resource/champ" & SelectedAward & ".png"))

            'Different awards display differently
            If SelectedAward = 0 Then
                ' Mapping of list index to TournID: 0 gives 10, 1 gives 91, 2 gives 92, 3 to 10
                ' give 1 to 8 (for example, Coaches Classic at 3 gives 1), and Conference
                ' Champions at 11 gives 11.
                TournID = 10
            ElseIf SelectedAward = 1 Then   'Second Tourn
                TournID = 91
            ElseIf SelectedAward = 2 Then   '3rd Tourn
                TournID = 92
            ElseIf SelectedAward <= 10 Then
                TournID = SelectedAward - 2
            Else
                TournID = 11
            End If

            UserDB = DAODBEngine_definst.OpenDatabase((My.Application.Info.DirectoryPath & "\saves\working.cbb"), True, True)

            ' Only TournID 11 reaches the range query, which matches rows with TournID of 11 or
            ' more.
            If TournID <= 10 Or TournID >= 91 Then
                winner = UserDB.OpenRecordset("SELECT * FROM Champions Where ChampID = " & League.TeamLoaded & " AND TournID = " & TournID & " ORDER BY SeasonID Desc")
            Else
                winner = UserDB.OpenRecordset("SELECT * FROM Champions Where ChampID = " & League.TeamLoaded & " AND TournID >= " & TournID & " ORDER BY SeasonID Desc")
            End If
            Do While Not winner.EOF
                i = i + 1

                ' SeasonID fills the Year column, and ChampSchool fills the Name column.
                AwardDt.Rows.Add(winner.Fields("SeasonID").Value, winner.Fields("ChampSchool").Value, winner.Fields("ChampID").Value)

                winner.MoveNext()
            Loop
            ' Releasing the COM objects after closing them frees the DAO recordset and database
            ' right away instead of waiting for garbage collection.
            winner.Close() : ReleaseComObject(winner)
            UserDB.Close() : ReleaseComObject(UserDB)
        Else
            'Convert LoadID to ConfID
            TempConfID = TeamList.Item(League.TeamLoaded).ConferenceID
            AwardName = ""

            'Need to convert award id to the team variable
            If SelectedAward = 12 Then
                'Norton award
                AwardName = "Norton Award"
                imgAward.Image = Image.FromFile((My.Application.Info.DirectoryPath & "/graphics/resource/award_norton.png"))
            ElseIf SelectedAward = 13 Then
                'MOP
                AwardName = League.GetMainTourn & " Tournament MOP"
                imgAward.Image = Image.FromFile((My.Application.Info.DirectoryPath & "/graphics/resource/award_mop.png"))
            ElseIf SelectedAward = 14 Then
                'POTY
                AwardName = "WS Player of the Year"
                imgAward.Image = Image.FromFile((My.Application.Info.DirectoryPath & "/graphics/resource/award_poy.png"))
            ElseIf SelectedAward = 15 Then
                'DPOY
                AwardName = "WS Defensive Player of the Year"
                imgAward.Image = Image.FromFile((My.Application.Info.DirectoryPath & "/graphics/resource/award_dpoy.png"))
            ElseIf SelectedAward = 16 Then
                'FOY
                AwardName = "WS Freshman of the Year"
                imgAward.Image = Image.FromFile((My.Application.Info.DirectoryPath & "/graphics/resource/award_foy.png"))
            ElseIf SelectedAward = 17 Then
                'CoachOY
                AwardName = "WS Coach of the Year"
                imgAward.Image = Image.FromFile((My.Application.Info.DirectoryPath & "/graphics/resource/award_coy.png"))
            ElseIf SelectedAward = 18 Then
                'All-Am 1
                AwardName = "All-American 1st Team"
                imgAward.Image = Image.FromFile((My.Application.Info.DirectoryPath & "/graphics/resource/award_allamer1.png"))
            ElseIf SelectedAward = 19 Then
                'All-Am 2
                AwardName = "All-American 2nd Team"
                imgAward.Image = Image.FromFile((My.Application.Info.DirectoryPath & "/graphics/resource/award_allamer2.png"))
            ElseIf SelectedAward = 20 Then
                'CPOY
                AwardName = ConferenceList.Item(TempConfID).GetConfAbbrev & " Player of the Year"
                imgAward.Image = Image.FromFile((My.Application.Info.DirectoryPath & "/graphics/resource/award_cpoy.png"))
            ElseIf SelectedAward = 21 Then
                'CDPOY
                AwardName = ConferenceList.Item(TempConfID).GetConfAbbrev & " Defensive Player of the Year"
                imgAward.Image = Image.FromFile((My.Application.Info.DirectoryPath & "/graphics/resource/award_cdpoy.png"))
            ElseIf SelectedAward = 22 Then
                'CFOY
                AwardName = ConferenceList.Item(TempConfID).GetConfAbbrev & " Freshman of the Year"
                imgAward.Image = Image.FromFile((My.Application.Info.DirectoryPath & "/graphics/resource/award_cfoy.png"))
            ElseIf SelectedAward = 23 Then
                'CoachCOY
                AwardName = ConferenceList.Item(TempConfID).GetConfAbbrev & " Coach of the Year"
                imgAward.Image = Image.FromFile((My.Application.Info.DirectoryPath & "/graphics/resource/award_ccoy.png"))
            ElseIf SelectedAward = 24 Then
                'Conference 1st Team
                AwardName = ConferenceList.Item(TempConfID).GetConfAbbrev & " All-Conference 1st Team"
                imgAward.Image = Image.FromFile((My.Application.Info.DirectoryPath & "/graphics/resource/award_allconf1.png"))
            ElseIf SelectedAward = 25 Then
                'Conference 2nd Team
                AwardName = ConferenceList.Item(TempConfID).GetConfAbbrev & " All-Conference 2nd Team"
                imgAward.Image = Image.FromFile((My.Application.Info.DirectoryPath & "/graphics/resource/award_allconf2.png"))
            End If

            'open the league database
            UserDB = DAODBEngine_definst.OpenDatabase((My.Application.Info.DirectoryPath & "\saves\working.cbb"), True, True)

            'put the record set together for the award data
            winner = UserDB.OpenRecordset("SELECT * FROM Awards Where AwardName = '" & Replace(AwardName, "'", "''") & "' AND TeamID = " & League.TeamLoaded & " ORDER BY Season Desc")
            Do While Not winner.EOF
                i = i + 1

                ' Season fills the Year column, and PlayerName fills the Name column.
                AwardDt.Rows.Add(winner.Fields("Season").Value, winner.Fields("PlayerName").Value, winner.Fields("TeamID").Value)

                winner.MoveNext()
            Loop

            winner.Close() : ReleaseComObject(winner)
            UserDB.Close() : ReleaseComObject(UserDB)
        End If

    End Sub

End Class
