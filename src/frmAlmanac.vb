' Shows league history in six panels: player, coach and team records, historical standings,
' tournament champions and awards. Only one panel is visible at a time, switched by buttons in the
' header. Load builds the DataTables behind the grids and fills the conference, tournament, year
' and category combo boxes from ConferenceList, League and the Champions table of the working
' save. It then lays out the controls through DisplayWidgets, which Resize runs again once
' initDone is set. Combo selection handlers fill the grids. ChampionsDB and ChampionsRS are fields
' shared by Load, both champions handlers and OpenChampions, and each handler closes what it
' opened before returning.
Option Strict Off
Option Explicit On

Imports EVBEMEX.modGlobal
Imports DAO
Imports EVBEMEX.modStadium
Partial Public Class frmAlmanac
    Inherits LoadOnceForm
    
    #Region "Window Setup"
            
        ''' <summary>
        ''' Runs once at load, and the order of steps matters. Grids are bound before their column
        ''' widths are set. Combo lists are built before selections are made. The years list needs
        ''' the Champions scan first. initDone is set only at the end, so Resize events raised by
        ''' the MdiParent and Dock steps do nothing until layout is ready.
        ''' </summary>
        Private Sub frmAlmanac_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        
            ' Conference names and IDs are kept in parallel arrays used from index 1 to
            ' ConferenceList.Count, so at most 35 conferences fit; index 0 is unused.
            Dim confAbbrevs(0 To 35) As String
            Dim confID(0 To 35) As Short
            
            Dim confName As String
            Dim i, j As Short
            Dim firstAvail As Short
            Dim tmpAbbrev As String
            Dim tmpID As Short
            
            sActiveForm = ""
            
            ' Both flags start False. validForm turns True once the lists and selections are
            ' built, and initDone only after the first layout pass.
            initDone = False
            validForm = False
            
            ' move components into common top area
            
            imgLogo.Location = imgHeader.PointToClient(Me.PointToScreen(imgLogo.Location))
            ' Each header control keeps its on-screen position when moved into imgHeader. Its
            ' form-relative Location is turned into screen coordinates, then into imgHeader's
            ' client coordinates, before Parent changes. For example, a button at form (600, 40)
            ' with imgHeader at form (0, 10) becomes (600, 30).
            imgLogo.Parent = imgHeader
            
            labAssnName.Location = imgHeader.PointToClient(Me.PointToScreen(labAssnName.Location))
            labAssnName.Parent = imgHeader
            
            butPlayerRec.Location = imgHeader.PointToClient(Me.PointToScreen(butPlayerRec.Location))
            butPlayerRec.Parent = imgHeader
            
            butCoachRec.Location = imgHeader.PointToClient(Me.PointToScreen(butCoachRec.Location))
            butCoachRec.Parent = imgHeader
            
            butTeamRec.Location = imgHeader.PointToClient(Me.PointToScreen(butTeamRec.Location))
            butTeamRec.Parent = imgHeader
            
            butChamp.Location = imgHeader.PointToClient(Me.PointToScreen(butChamp.Location))
            butChamp.Parent = imgHeader
            
            butAwards.Location = imgHeader.PointToClient(Me.PointToScreen(butAwards.Location))
            butAwards.Parent = imgHeader
            
            butHistStand.Location = imgHeader.PointToClient(Me.PointToScreen(butHistStand.Location))
            butHistStand.Parent = imgHeader
            
            ' setup player records data source table
            
            playerRecSourceTable.Columns.Add("Rank", GetType(String))
            ' Column order here fixes the grid column indexes used below: 0 Rank through 5
            ' Opponent, with the Short "order" column at index 6.
            playerRecSourceTable.Columns.Add("Name", GetType(String))
            playerRecSourceTable.Columns.Add("Team", GetType(String))
            playerRecSourceTable.Columns.Add("Stat", GetType(String))
            playerRecSourceTable.Columns.Add("Year", GetType(String))
            playerRecSourceTable.Columns.Add("Opponent", GetType(String))
            playerRecSourceTable.Columns.Add("order", GetType(Short))
            
            ' The grid builds its columns from the bound table, so the width and alignment
            ' settings after this line rely on the binding coming first.
            PlayerRecordsGridSource.DataSource = playerRecSourceTable
            PlayerRecordsGrid.DataSource = PlayerRecordsGridSource
            
            PlayerRecordsGrid.Columns.Item(0).Width = 70
            PlayerRecordsGrid.Columns.Item(1).Width = 215
            PlayerRecordsGrid.Columns.Item(2).Width = 190
            PlayerRecordsGrid.Columns.Item(3).Width = 72
            PlayerRecordsGrid.Columns.Item(4).Width = 70
            PlayerRecordsGrid.Columns.Item(5).Width = 175
            ' The "order" column is shrunk to its minimum width and hidden, so it stays in the row
            ' data but takes no space on screen.
            PlayerRecordsGrid.Columns.Item(6).Width = PlayerRecordsGrid.Columns.Item(6).MinimumWidth
            
            PlayerRecordsGrid.Columns.Item(6).Visible = False
            
            PlayerRecordsGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            
            PlayerRecordsGrid.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            PlayerRecordsGrid.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            
            PlayerRecordsGrid.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            PlayerRecordsGrid.Columns(2).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            
            coachRecSourceTable.Columns.Add("Rank", GetType(String))
            coachRecSourceTable.Columns.Add("Name", GetType(String))
            coachRecSourceTable.Columns.Add("Team", GetType(String))
            coachRecSourceTable.Columns.Add("Stat", GetType(String))
            coachRecSourceTable.Columns.Add("dStat", GetType(Double))
            
            CoachRecordsGridSource.DataSource = coachRecSourceTable
            CoachRecordsGrid.DataSource = CoachRecordsGridSource
            
            CoachRecordsGrid.Columns.Item(0).Width = 105
            CoachRecordsGrid.Columns.Item(1).Width = 255
            CoachRecordsGrid.Columns.Item(2).Width = 295
            CoachRecordsGrid.Columns.Item(3).Width = 146
            
            CoachRecordsGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            
            CoachRecordsGrid.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            CoachRecordsGrid.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            
            CoachRecordsGrid.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            CoachRecordsGrid.Columns(2).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            
            teamRecSourceTable.Columns.Add("Rank", GetType(String))
            teamRecSourceTable.Columns.Add("Team", GetType(String))
            teamRecSourceTable.Columns.Add("Stat", GetType(String))
            teamRecSourceTable.Columns.Add("dStat", GetType(Double))
            
            TeamRecordsGridSource.DataSource = teamRecSourceTable
            TeamRecordsGrid.DataSource = TeamRecordsGridSource
            
            TeamRecordsGrid.Columns.Item(0).Width = 105
            TeamRecordsGrid.Columns.Item(1).Width = 255
            TeamRecordsGrid.Columns.Item(2).Width = 441
            
            TeamRecordsGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            
            TeamRecordsGrid.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            TeamRecordsGrid.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            
            ' setup standings data source
            
            standingsSourceTable.Columns.Add("Team", GetType(String))
            ' The conference columns CW, CL and CPCT come before the overall W, L and PCT. All are
            ' stored as text.
            standingsSourceTable.Columns.Add("CW", GetType(String))
            standingsSourceTable.Columns.Add("CL", GetType(String))
            standingsSourceTable.Columns.Add("CPCT", GetType(String))
            standingsSourceTable.Columns.Add("W", GetType(String))
            standingsSourceTable.Columns.Add("L", GetType(String))
            standingsSourceTable.Columns.Add("PCT", GetType(String))
            
            StandingsGridSource.DataSource = standingsSourceTable
            StandingsGrid.DataSource = StandingsGridSource
            
            StandingsGrid.Columns.Item(0).Width = 162
            StandingsGrid.Columns.Item(1).Width = 40
            StandingsGrid.Columns.Item(2).Width = 40
            StandingsGrid.Columns.Item(3).Width = 70
            StandingsGrid.Columns.Item(4).Width = 40
            StandingsGrid.Columns.Item(5).Width = 40
            StandingsGrid.Columns.Item(6).Width = 70
            
            StandingsGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            
            ' setup championships data source
            
            champsSourceTable.Columns.Add("Season", GetType(Short))
            ' Season is the only numeric column. Champion and Runner Up receive ChampSchool and
            ' Loser from the tournament handler.
            champsSourceTable.Columns.Add("Champion", GetType(String))
            champsSourceTable.Columns.Add("Runner Up", GetType(String))
            
            ChampsGridSource.DataSource = champsSourceTable
            ChampsGrid.DataSource = ChampsGridSource
            
            ChampsGrid.Columns.Item(0).Width = 75
            ChampsGrid.Columns.Item(1).Width = 215
            ChampsGrid.Columns.Item(2).Width = 223
            
            ChampsGrid.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            ChampsGrid.Columns(2).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            
            ' setup awards data source
            
            awardsSourceTable.Columns.Add("Award", GetType(String))
            ' awardid is hidden below, leaving only the Award text visible.
            awardsSourceTable.Columns.Add("awardid", GetType(Short))
            
            AwardsGridSource.DataSource = awardsSourceTable
            AwardsGrid.DataSource = AwardsGridSource
            
            AwardsGrid.Columns.Item(0).Width = 513
            AwardsGrid.Columns.Item(1).Width = AwardsGrid.Columns.Item(1).MinimumWidth
            AwardsGrid.Columns.Item(1).Visible = False
            
            ' setup awards and standings conference lists
            
            ConferenceStandingsList.Clear()
            
            ' Copies each conference's name and ID, reading ConferenceList from index 1 to Count.
            For i = 1 To ConferenceList.Count
                confAbbrevs(i) = ConferenceList.Item(i).GetConfName()
                confID(i) = ConferenceList.Item(i).ConferenceID
            Next i
            
            ' Bubble sort by name. It makes Count passes over adjacent pairs and swaps the ID
            ' along with the name, so the two arrays stay aligned. For example, names C, A, B with
            ' IDs 3, 1, 2 end as A, B, C with IDs 1, 2, 3. Equal names are never swapped, so they
            ' keep their order.
            For j = 1 To ConferenceList.Count
                For i = 1 To ConferenceList.Count - 1
                    If confAbbrevs(i) > confAbbrevs(i + 1) Then
                        tmpAbbrev = confAbbrevs(i)
                        confAbbrevs(i) = confAbbrevs(i + 1)
                        confAbbrevs(i + 1) = tmpAbbrev
                        tmpID = confID(i)
                        confID(i) = confID(i + 1)
                        confID(i + 1) = tmpID
                    End If
                Next i
            Next j
            
            ' The awards and records list starts with value 0, "Entire Assn.", followed by the
            ' sorted conferences. The standings list has no such entry, so its indexes run from 0
            ' to Count-1 in sorted order.
            awardsConferences.Add(New ValueDescriptionPair(0, "Entire Assn."))
            
            For i = 1 To ConferenceList.Count
                confName = confAbbrevs(i)
                ConferenceStandingsList.Add(New ValueDescriptionPair(confID(i), confName))
                awardsConferences.Add(New ValueDescriptionPair(confID(i), confName))
            Next i
            
            ' setup awards and standings combo boxes
            
            cmbAwardsConferences.DataSource = Nothing
            ' DataSource is cleared before Items.Clear because a bound ComboBox does not allow its
            ' Items to be changed. The same reset comes before every binding below.
            cmbAwardsConferences.Items.Clear()
            With cmbAwardsConferences
                .DisplayMember = "Description"
                .ValueMember = "Value"
                .DataSource = awardsConferences
            End With
            ' The player, coach and team record combos bind the same awardsConferences list as the
            ' awards combo. All four therefore offer Entire Assn. plus each conference.
            cmbPlayerRecordsConferences.DataSource = Nothing
            cmbPlayerRecordsConferences.Items.Clear()
            With cmbPlayerRecordsConferences
                .DisplayMember = "Description"
                .ValueMember = "Value"
                .DataSource = awardsConferences
            End With
            cmbCoachRecordsConferences.DataSource = Nothing
            cmbCoachRecordsConferences.Items.Clear()
            With cmbCoachRecordsConferences
                .DisplayMember = "Description"
                .ValueMember = "Value"
                .DataSource = awardsConferences
            End With
            cmbTeamRecordsConferences.DataSource = Nothing
            cmbTeamRecordsConferences.Items.Clear()
            With cmbTeamRecordsConferences
                .DisplayMember = "Description"
                .ValueMember = "Value"
                .DataSource = awardsConferences
            End With
            cmbStandingsConferences.DataSource = Nothing
            cmbStandingsConferences.Items.Clear()
            With cmbStandingsConferences
                .DisplayMember = "Description"
                .ValueMember = "Value"
                ' Standings bind the list without Entire Assn., so a conference is always chosen
                ' there.
                .DataSource = ConferenceStandingsList
            End With
            ' The record combos start at index 0, which is Entire Assn.
            cmbPlayerRecordsConferences.SelectedIndex = 0
            cmbCoachRecordsConferences.SelectedIndex = 0
            cmbTeamRecordsConferences.SelectedIndex = 0
            
            ' Selects the standings entry whose conference ID matches the loaded team's, scanning
            ' the zero-based list. For example, sorted IDs 4, 1, 7 with a team in conference 1
            ' select index 1. If nothing matches, the combo keeps the selection it had after
            ' binding.
            For i = 0 To ConferenceList.Count - 1
                If ConferenceStandingsList.Item(i).value = TeamList.Item(League.TeamLoaded).ConferenceID Then
                    cmbStandingsConferences.SelectedIndex = i
                End If
            Next i
            
            
            ' create tournaments combo box
            
            Tournaments.Clear()
            ' Fixed tournaments take values 1 to 8, then 91 and 92 for the second and third league
            ' tournaments, then 10 for the main one. The names of those three come from League.
            Tournaments.Add(New ValueDescriptionPair(1, "Coaches Classic"))
            Tournaments.Add(New ValueDescriptionPair(2, "Preseason " + League.GetSecondTourn + " Tournament"))
            Tournaments.Add(New ValueDescriptionPair(3, "Hawaiian Shootout"))
            Tournaments.Add(New ValueDescriptionPair(4, "WS Midwest Invitational"))
            Tournaments.Add(New ValueDescriptionPair(5, "Alaskan Classic"))
            Tournaments.Add(New ValueDescriptionPair(6, "Sunshine Shootout"))
            Tournaments.Add(New ValueDescriptionPair(7, "Las Vegas Winter Jam"))
            Tournaments.Add(New ValueDescriptionPair(8, "JAG Holiday Invitational"))
            Tournaments.Add(New ValueDescriptionPair(91, League.GetSecondTourn + " Tournament"))
            Tournaments.Add(New ValueDescriptionPair(92, League.GetThirdTourn + " Tournament"))
            ' The main tournament is the eleventh entry, index 10, which is why cmbTournaments
            ' later starts at index 10.
            Tournaments.Add(New ValueDescriptionPair(10, League.GetMainTourn + " Tournament"))
            
            j = 9
            
            ' Each conference except the one abbreviated "Ind" adds an entry valued ConferenceID +
            ' 10, so conference ID 3 becomes value 13. Its label ends in Tournament or Champion
            ' depending on ConfTourn. These entries follow the fixed ones in ConferenceList order,
            ' not sorted order.
            For i = 1 To ConferenceList.Count
                If ConferenceList.Item(i).GetConfAbbrev <> "Ind" Then
                    j += 1
                    If ConferenceList.Item(i).ConfTourn = True Then
                        Tournaments.Add(New ValueDescriptionPair(ConferenceList.Item(i).ConferenceID + 10, ConferenceList.Item(i).GetConfAbbrev + " Tournament"))
                    Else
                        Tournaments.Add(New ValueDescriptionPair(ConferenceList.Item(i).ConferenceID + 10, ConferenceList.Item(i).GetConfAbbrev + " Champion"))
                    End If
                End If
            Next i
            
            cmbTournaments.DataSource = Nothing
            cmbTournaments.Items.Clear()
            With cmbTournaments
                .DisplayMember = "Description"
                .ValueMember = "Value"
                .DataSource = Tournaments
            End With
            ' Starts on the main tournament entry.
            cmbTournaments.SelectedIndex = 10
            
            ' populate the years list
            
            firstAvail = League.FirstYear
            
            ' Opens the working save, with the third argument making it read-only, to find the
            ' earliest season that has a champions row.
            ChampionsDB = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, True)
            ChampionsRS = ChampionsDB.OpenRecordset("SELECT * FROM Champions")
            
            ' firstAvail ends as the smaller of League.FirstYear and the lowest SeasonID in
            ' Champions. An empty table leaves League.FirstYear unchanged.
            Do Until ChampionsRS.EOF
            
                If ChampionsRS.Fields("SeasonID").Value < firstAvail Then
                    firstAvail = ChampionsRS.Fields("SeasonID").Value
                End If
                
                ChampionsRS.MoveNext()
            
            Loop
            
            ' The recordset is closed before the database, and both COM objects are then released.
            ChampionsRS.Close()
            ReleaseComObject(ChampionsRS)
            ChampionsDB.Close()
            ReleaseComObject(ChampionsDB)
            
            awardsYear.Clear()
            standingsYear.Clear()
            tournamentYear.Clear()
            
            ' Year lists run from the season before League.SeasonID down to firstAvail, newest
            ' first, and never include the current season. For example, SeasonID 2010 and
            ' firstAvail 2006 give 2009, 2008, 2007, 2006. If SeasonID is not above firstAvail,
            ' the lists stay empty and the year combos have no selection.
            If League.SeasonID > firstAvail Then
                
                ' The three year lists get identical entries, each holding the year as both value
                ' and text.
                For i = 1 To League.SeasonID - firstAvail
                    awardsYear.Add(New ValueDescriptionPair(CShort(League.SeasonID - i), CStr(CShort(League.SeasonID - i))))
                    standingsYear.Add(New ValueDescriptionPair(CShort(League.SeasonID - i), CStr(CShort(League.SeasonID - i))))
                    tournamentYear.Add(New ValueDescriptionPair(CShort(League.SeasonID - i), CStr(CShort(League.SeasonID - i))))
                Next i
                
            End If
            
            cmbAwardsYear.DataSource = Nothing
            cmbAwardsYear.Items.Clear()
            With cmbAwardsYear
                .DisplayMember = "Description"
                .ValueMember = "Value"
                .DataSource = awardsYear
            End With
            
            cmbStandingsYear.DataSource = Nothing
            cmbStandingsYear.Items.Clear()
            With cmbStandingsYear
                .DisplayMember = "Description"
                .ValueMember = "Value"
                .DataSource = standingsYear
            End With
            
            cmbTournamentYear.DataSource = Nothing
            cmbTournamentYear.Items.Clear()
            With cmbTournamentYear
                .DisplayMember = "Description"
                .ValueMember = "Value"
                .DataSource = tournamentYear
            End With
            
            ' build record type combo box
            
            cmbPlayerRecordsType.DataSource = Nothing
            cmbPlayerRecordsType.Items.Clear()
            ' Item order sets each type's index: 0 Single Game, 1 Single Season, 2 Career.
            cmbPlayerRecordsType.Items.Add("Single Game")
            cmbPlayerRecordsType.Items.Add("Single Season")
            cmbPlayerRecordsType.Items.Add("Career")
            
            cmbPlayerRecordsType.SelectedIndex = 0
            
            ' build coach record categories combo box
            
            cmbCoachRecordsCategory.DataSource = Nothing
            cmbCoachRecordsCategory.Items.Clear()
            ' The coach categories end with 20 Win Seasons at index 12. The team categories below
            ' stop at index 11 and have no such entry.
            cmbCoachRecordsCategory.Items.Add("Wins")
            cmbCoachRecordsCategory.Items.Add("Losses")
            cmbCoachRecordsCategory.Items.Add("Win Pct.")
            cmbCoachRecordsCategory.Items.Add("Conf. Championships")
            cmbCoachRecordsCategory.Items.Add(League.GetMainTourn + " Appearances")
            cmbCoachRecordsCategory.Items.Add(League.GetMainTourn + " Championships")
            cmbCoachRecordsCategory.Items.Add(League.GetMainTourn + " Semifinals")
            cmbCoachRecordsCategory.Items.Add(League.GetMainTourn + " Round of 16")
            cmbCoachRecordsCategory.Items.Add(League.GetSecondTourn + " Appearances")
            cmbCoachRecordsCategory.Items.Add(League.GetSecondTourn + " Championships")
            cmbCoachRecordsCategory.Items.Add(League.GetThirdTourn + " Appearances")
            cmbCoachRecordsCategory.Items.Add(League.GetThirdTourn + " Championships")
            cmbCoachRecordsCategory.Items.Add("20 Win Seasons")
            
            cmbCoachRecordsCategory.SelectedIndex = 0
            
            ' build team record categories combo box
            
            cmbTeamRecordsCategory.DataSource = Nothing
            cmbTeamRecordsCategory.Items.Clear()
            cmbTeamRecordsCategory.Items.Add("Wins")
            cmbTeamRecordsCategory.Items.Add("Losses")
            cmbTeamRecordsCategory.Items.Add("Win Pct.")
            cmbTeamRecordsCategory.Items.Add("Conf. Championships")
            cmbTeamRecordsCategory.Items.Add(League.GetMainTourn + " Appearances")
            cmbTeamRecordsCategory.Items.Add(League.GetMainTourn + " Championships")
            cmbTeamRecordsCategory.Items.Add(League.GetMainTourn + " Semifinals")
            cmbTeamRecordsCategory.Items.Add(League.GetMainTourn + " Round of 16")
            cmbTeamRecordsCategory.Items.Add(League.GetSecondTourn + " Appearances")
            cmbTeamRecordsCategory.Items.Add(League.GetSecondTourn + " Championships")
            cmbTeamRecordsCategory.Items.Add(League.GetThirdTourn + " Appearances")
            cmbTeamRecordsCategory.Items.Add(League.GetThirdTourn + " Championships")
            
            cmbTeamRecordsCategory.SelectedIndex = 0
            
            ' force active conference
            
            selectingYear = 0
            
            ' selectingYear is cleared first, so any awards-year change raised during this step
            ' skips DisplayAwards.
            cmbAwardsConferences.SelectedIndex = 0
            
            ' select the most recent year
            
            If cmbAwardsYear.SelectedIndex >= 0 Then
                ' With at least one year available, selectingYear is raised to 1 before the newest
                ' year is picked, letting the year handler call DisplayAwards. With an empty list
                ' this block is skipped and selectingYear stays 0.
                selectingYear = 1
                cmbAwardsYear.SelectedIndex = 0
            End If
            
            ' all done with the active area for the current team
            
            validForm = True
            
            DisplayLogoAndNameLabel()
            
            ' set mdi parent
            MdiParent = frmBackground
            ' Joins the MDI background form and fills it. Layout comes from the explicit
            ' DisplayWidgets call next, because the Resize handler still sees initDone as False.
            Dock = System.Windows.Forms.DockStyle.Fill
            
            DisplayWidgets()
            
            initDone = True
        
        End Sub
        
        ''' <summary>
        ''' Ignores resizes until Load has finished, since DisplayWidgets moves controls that Load
        ''' is still setting up.
        ''' </summary>
        Private Sub frmAlmanac_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        
            If initDone = True Then
                DisplayWidgets()
            End If
        
        End Sub
        
        ''' <summary>
        ''' Lays out the frames and grids from the form's current height. Runs at the end of Load
        ''' and on every later Resize.
        ''' </summary>
        Private Sub DisplayWidgets()
            
            Dim formHeight As Short
            
            Dim imgBaseStartTop As Short
            Dim imgBaseNewTop As Short
            Dim statsVeryTop As Short
            
            ' A form at Top 0 is moved down 107 pixels and shrunk by the same amount, so its
            ' bottom edge stays where it was. Once Top is nonzero this no longer happens.
            If Me.Top = 0 Then
                Me.Top = 107
                Me.Height = Me.Height - 107
            End If
            
            ' Runs the module-level layout before this form's own.
            modGlobal.DisplayWidgets()
            
            ' Forms taller than 721 are laid out within 130 pixels less. For example, Height 900
            ' gives formHeight 770, while Height 700 is used as it is.
            If Me.Height > 721 Then
                formHeight = Me.Height - 130
            Else
                formHeight = Me.Height
            End If
            
            imgBaseStartTop = imgBase.Top
            
            ' Centres imgBase in the space between the header and formHeight. For example,
            ' formHeight 770, a header 180 high and a base 400 high give Int(190 / 2) + 180 = 275.
            imgBase.Top = Int((formHeight - imgHeader.Height - imgBase.Height) / 2) + imgHeader.Height
            
            imgBaseNewTop = imgBase.Top
            
            statsVeryTop = imgBaseNewTop - imgBaseStartTop

            fraRecords.Left = 0
            fraRecords.Top = 180
            ' All six frames sit at Left 0 and Top 180 and reach down to formHeight, so formHeight
            ' 770 gives frames 590 high.
            fraRecords.Height = formHeight - 180
            
            ' The records and standings frames leave 56 pixels below their base image. Each grid
            ' is 24 pixels shorter than its base and starts 18 below its top. A 590 frame gives a
            ' base of 534 and a grid of 510.
            imgPlayerRecBase.Height = fraRecords.Height - 49 - 7
            PlayerRecordsGrid.Height = imgPlayerRecBase.Height - 24
            PlayerRecordsGrid.Top = imgPlayerRecBase.Top + 18
            
            fraCoachRecords.Left = 0
            fraCoachRecords.Top = 180
            fraCoachRecords.Height = formHeight - 180
            
            imgCoachRecBase.Height = fraCoachRecords.Height - 49 - 7
            CoachRecordsGrid.Height = imgCoachRecBase.Height - 24
            CoachRecordsGrid.Top = imgCoachRecBase.Top + 18
            
            fraTeamRecords.Left = 0
            fraTeamRecords.Top = 180
            fraTeamRecords.Height = formHeight - 180
            
            imgTeamRecBase.Height = fraTeamRecords.Height - 49 - 7
            TeamRecordsGrid.Height = imgTeamRecBase.Height - 24
            TeamRecordsGrid.Top = imgTeamRecBase.Top + 18
            
            fraStandings.Left = 0
            fraStandings.Top = 180
            fraStandings.Height = formHeight - 180
            
            imgStandingsBase.Height = fraStandings.Height - 49 - 7
            StandingsGrid.Height = imgStandingsBase.Height - 24
            StandingsGrid.Top = imgStandingsBase.Top + 18
            
            fraChampions.Left = 0
            fraChampions.Top = 180
            fraChampions.Height = formHeight - 180
            
            ' The champions and awards bases leave only 3 pixels, so their grids are taller: a 590
            ' frame gives a base of 587 and a grid of 563.
            imgChampsBase.Height = fraChampions.Height - 3
            ChampsGrid.Height = imgChampsBase.Height - 24
            ChampsGrid.Top = imgChampsBase.Top + 18
            
            fraAwards.Left = 0
            fraAwards.Top = 180
            fraAwards.Height = formHeight - 180
            
            imgAwardsBase.Height = fraAwards.Height - 3
            AwardsGrid.Height = imgAwardsBase.Height - 24
            AwardsGrid.Top = imgAwardsBase.Top + 18
            
            ' The header spans the form width. The logo sits 170 pixels from its right edge, and
            ' the league name ends 10 pixels left of the logo.
            imgHeader.Width = Me.Width
            imgLogo.Left = imgHeader.Width - 170
            labAssnName.Left = imgLogo.Left - labAssnName.Width - 10
            
        End Sub
        
        ''' <summary>
        ''' Shows the league logo when its file exists and clears it otherwise, then sets the league
        ''' name.
        ''' </summary>
        Private Sub DisplayLogoAndNameLabel()
            
            If fileExists(League.GetLogoPath() & "assn/" & League.GetLeagueLogoPath) Then
                ' Image.FromFile keeps the file open until the Image is disposed.
                ' So a copy is shown, and the file is released at once.
                Using logoImg As Image = Image.FromFile(League.GetLogoPath() & "assn/" & League.GetLeagueLogoPath)
                    imgLogo.Image = New Bitmap(logoImg)
                End Using
            Else
                imgLogo.Image = Nothing
            End If
            labAssnName.Text = League.GetLeagueName
            ' Left is recomputed after Text changes, so the name is placed from its current Width.
            labAssnName.Left = imgLogo.Left - labAssnName.Width - 10
            
        End Sub
        
        ''' <summary>
        ''' When the form closes, disposes the logo bitmap copy made in DisplayLogoAndNameLabel and
        ''' clears the reference.
        ''' </summary>
        Private Sub frmAlmanac_ReleaseLogo(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
            
            If imgLogo.Image IsNot Nothing Then
                imgLogo.Image.Dispose()
                imgLogo.Image = Nothing
            End If
            
        End Sub
        
        
        ''' <summary>
        ''' Each header button works like a tab. The clicked button is hidden, the other five are
        ''' shown, and only its own frame is visible. Adding a panel means updating all six handlers
        ''' together.
        ''' </summary>
        Private Sub butPlayerRec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butPlayerRec.Click
            
            PlayNonLoopSound(True, "\audio\interface\beep.wav")
            
            butPlayerRec.Visible = False
            butCoachRec.Visible = True
            butTeamRec.Visible = True
            butChamp.Visible = True
            butHistStand.Visible = True
            butAwards.Visible = True
            
            fraRecords.Visible = True
            fraCoachRecords.Visible = False
            fraTeamRecords.Visible = False
            fraChampions.Visible = False
            fraStandings.Visible = False
            fraAwards.Visible = False
            
        End Sub
        
        Private Sub butCoachRec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butCoachRec.Click
        
            PlayNonLoopSound(True, "\audio\interface\beep.wav")
            
            butPlayerRec.Visible = True
            butCoachRec.Visible = False
            butTeamRec.Visible = True
            butChamp.Visible = True
            butHistStand.Visible = True
            butAwards.Visible = True
            
            fraRecords.Visible = False
            fraCoachRecords.Visible = True
            fraTeamRecords.Visible = False
            fraChampions.Visible = False
            fraStandings.Visible = False
            fraAwards.Visible = False
            
        End Sub

        Private Sub butTeamRec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butTeamRec.Click
        
            PlayNonLoopSound(True, "\audio\interface\beep.wav")
            
            butPlayerRec.Visible = True
            butCoachRec.Visible = True
            butTeamRec.Visible = False
            butChamp.Visible = True
            butHistStand.Visible = True
            butAwards.Visible = True
            
            fraRecords.Visible = False
            fraCoachRecords.Visible = False
            fraTeamRecords.Visible = True
            fraChampions.Visible = False
            fraStandings.Visible = False
            fraAwards.Visible = False
            
        End Sub
        
        Private Sub butChamp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butChamp.Click
        
            PlayNonLoopSound(True, "\audio\interface\beep.wav")
            
            butPlayerRec.Visible = True
            butCoachRec.Visible = True
            butTeamRec.Visible = True
            butChamp.Visible = False
            butHistStand.Visible = True
            butAwards.Visible = True
            
            fraRecords.Visible = False
            fraCoachRecords.Visible = False
            fraTeamRecords.Visible = False
            fraChampions.Visible = True
            fraStandings.Visible = False
            fraAwards.Visible = False
            
        End Sub
        
        Private Sub butHistStand_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butHistStand.Click
        
            PlayNonLoopSound(True, "\audio\interface\beep.wav")
            
            butPlayerRec.Visible = True
            butCoachRec.Visible = True
            butTeamRec.Visible = True
            butChamp.Visible = True
            butHistStand.Visible = False
            butAwards.Visible = True
            
            fraRecords.Visible = False
            fraCoachRecords.Visible = False
            fraTeamRecords.Visible = False
            fraChampions.Visible = False
            fraStandings.Visible = True
            fraAwards.Visible = False
            
        End Sub
        
        Private Sub butAwards_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butAwards.Click
        
            PlayNonLoopSound(True, "\audio\interface\beep.wav")
            
            butPlayerRec.Visible = True
            butCoachRec.Visible = True
            butTeamRec.Visible = True
            butChamp.Visible = True
            butHistStand.Visible = True
            butAwards.Visible = False
            
            fraRecords.Visible = False
            fraCoachRecords.Visible = False
            fraTeamRecords.Visible = False
            fraChampions.Visible = False
            fraStandings.Visible = False
            fraAwards.Visible = True
            
        End Sub

        ''' <summary>
        ''' Awards refresh on a year change only while selectingYear is positive, and Load decides
        ''' when that is.
        ''' </summary>
        Private Sub cmbAwardsYear_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbAwardsYear.SelectedIndexChanged
            
            If selectingYear > 0 Then
                DisplayAwards()
            End If
            
        End Sub
        
    #End Region

    #Region "Standings and champions"

        ''' <summary>
        ''' Handles both the conference and year combos, stopping while no conference is selected.
        ''' conf is set to the selected conference ID before getStandings runs. The year selection
        ''' is not checked here.
        ''' </summary>
        Private Sub cmbStandingsConferences_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStandingsConferences.SelectedIndexChanged, cmbStandingsYear.SelectedIndexChanged
            If cmbStandingsConferences.SelectedIndex < 0 Then Exit Sub
            conf = CShort(cmbStandingsConferences.SelectedValue)
            getStandings()
        End Sub

        ''' <summary>
        ''' Lists the champion and runner-up of the chosen tournament in the chosen season.
        ''' </summary>
        Private Sub cmbTournaments_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTournaments.SelectedIndexChanged, cmbTournamentYear.SelectedIndexChanged
            ' Grid and labels are cleared first, so when either combo has no selection the panel
            ' is left empty. Labels get a single space rather than no text.
            champsSourceTable.Clear()
            labChampSchool.Text = " "
            labChampMascot.Text = " "
            labRunnerUp.Text = " "
            imgChampLogo.Image = Nothing
            If cmbTournaments.SelectedIndex < 0 Or cmbTournamentYear.SelectedIndex < 0 Then Exit Sub

            ' OpenChampions receives the chosen year and reads the tournament from cmbTournaments
            ' itself.
            ChampionsRS = OpenChampions(CShort(cmbTournamentYear.SelectedValue))
            Do Until ChampionsRS.EOF
                ' Each row adds SeasonID, ChampSchool and Loser in the order of the Season,
                ' Champion and Runner Up columns.
                champsSourceTable.Rows.Add(ChampionsRS.Fields("SeasonID").Value, ChampionsRS.Fields("ChampSchool").Value, ChampionsRS.Fields("Loser").Value)
                ChampionsRS.MoveNext()
            Loop
            ' Closes the recordset, then the database that OpenChampions left open.
            ChampionsRS.Close()
            ChampionsDB.Close()
        End Sub

        ''' <summary>
        ''' Shows the chosen row's champion: school, mascot and logo, and the runner-up with the score.
        ''' </summary>
        Private Sub ChampsGrid_CellClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChampsGrid.CellClick, ChampsGrid.SelectionChanged
            ' Runs on both clicks and selection changes, and stops when no row is current, as
            ' happens after the table is cleared.
            If ChampsGrid.CurrentRow Is Nothing OrElse ChampsGrid.CurrentRow.Index < 0 Then Exit Sub

            ' Queries again with the row's Season in column 0 and the tournament currently chosen
            ' in cmbTournaments, then shows only the first row returned. If no row comes back, the
            ' labels keep their text.
            ChampionsRS = OpenChampions(CShort(ChampsGrid.Item(0, ChampsGrid.CurrentRow.Index).Value))
            If Not ChampionsRS.EOF Then
                labChampSchool.Text = ChampionsRS.Fields("ChampSchool").Value
                labChampMascot.Text = ChampionsRS.Fields("ChampMascot").Value
                ' The score follows the runner-up's name, champion's score first: scores 78 and 70
                ' give "(78-70)".
                labRunnerUp.Text = "Runner Up: " & ChampionsRS.Fields("Loser").Value & " (" & ChampionsRS.Fields("ChampScore").Value & "-" & ChampionsRS.Fields("LoserScore").Value & ")"
                ' The logo path comes from TeamList indexed by ChampID. If that file is missing,
                ' the logo is cleared.
                If fileExists(League.GetLogoPath() & TeamList.Item(ChampionsRS.Fields("ChampID").Value).GetLogoPath) Then imgChampLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & TeamList.Item(ChampionsRS.Fields("ChampID").Value).GetLogoPath) Else imgChampLogo.Image = Nothing
            End If
            ChampionsRS.Close()
            ChampionsDB.Close()
        End Sub

        ''' <summary>
        ''' Opens the Champions rows of the chosen tournament in the given season; ChampionsDB stays
        ''' open for the caller to close.
        ''' </summary>
        Private Function OpenChampions(ByVal season As Short) As DAO.Recordset
            ' Builds an unnamed QueryDef, which DAO does not save. It declares pTourn and pSeason
            ' so values are passed as parameters rather than joined into the SQL.
            Dim query As DAO.QueryDef
            ChampionsDB = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, True)
            query = ChampionsDB.CreateQueryDef("", "PARAMETERS pTourn Short, pSeason Short; SELECT * FROM Champions WHERE TournID = pTourn AND SeasonID = pSeason")
            ' pTourn is the selected tournament value, such as 10 for the main tournament or
            ' ConferenceID + 10 for a conference.
            query.Parameters("pTourn").Value = CShort(cmbTournaments.SelectedValue)
            query.Parameters("pSeason").Value = season
            ' ChampionsDB is left open because the returned recordset depends on it. Callers close
            ' the recordset first and then the database.
            Return query.OpenRecordset()
        End Function

    #End Region
End Class
