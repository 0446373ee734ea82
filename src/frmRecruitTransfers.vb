''' <summary>
''' Lists the transfer pool in a sortable grid and lets the loaded team spend budget to contact a
''' transfer or offer one a scholarship. On load, header labels are moved onto the header image.
''' ShowHeader fills the team details and maps each row number to a PlayerID in PlayerGrid.
''' CreateGrid then builds the table columns, and PopulateGrid fills the rows from TransferList,
''' PlayerList and the LastSeason table of the working save. Clicking a row sets PlayerSelected, and
''' ShowCard decides which action buttons are enabled. Both action buttons change team and transfer
''' state and then rerun ShowHeader and PopulateGrid, so the header counts and row colours follow.
''' </summary>
Public Class frmRecruitTransfers

    ''' <summary>
    ''' Stops the Resize handler from calling DisplayFormSize while Load is still moving and sizing
    ''' controls; it is set True only at the end of Load.
    ''' </summary>
    Dim FormLoaded As Boolean
    ''' <summary>
    ''' Position of the last mouse-down in the grid; a second mouse-down at exactly the same X and Y
    ''' is treated as a double-click.
    ''' </summary>
    Dim OldX As Short
    Dim OldY As Short
    ''' <summary>
    ''' PlayerID of the clicked row, or 0 when nothing is selected; ShowCard uses it both as a
    ''' PlayerList index and to match TransferList entries.
    ''' </summary>
    Dim PlayerSelected As Short
    ''' <summary>
    ''' Index i (from 1) holds the PlayerID of TransferList item i, so grid rows added in list order
    ''' can be traced back to players; element 0 is not used.
    ''' </summary>
    Dim PlayerGrid(400) As Short
    Dim MoveTo As Short

    ''' <summary>
    ''' Backing table for the grid, bound through TransferGridSource; columns 0 to 29 are shown,
    ''' while 30 to 42 are hidden and hold the player ID and numeric sort keys.
    ''' </summary>
    Private dtDataTable As New DataTable

    Private Sub frmScheduleGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        sActiveForm = ""

        FormLoaded = False

        ' PointToScreen followed by PointToClient turns the control's form coordinates into
        ' header-image coordinates, so after reparenting it stays where it was on screen but draws
        ' over the image.
        Me.imgTeamLogo.Location = imgHeader.PointToClient(Me.PointToScreen(Me.imgTeamLogo.Location))
        Me.imgTeamLogo.Parent = Me.imgHeader
        Me.labTeamName.Location = imgHeader.PointToClient(Me.PointToScreen(Me.labTeamName.Location))
        Me.labTeamName.Parent = Me.imgHeader

        labBudget.Location = imgHeader.PointToClient(Me.PointToScreen(labBudget.Location))
        labBudget.Parent = Me.imgHeader

        labScholarships.Location = imgHeader.PointToClient(Me.PointToScreen(labScholarships.Location))
        labScholarships.Parent = Me.imgHeader

        labContacts.Location = imgHeader.PointToClient(Me.PointToScreen(labContacts.Location))
        labContacts.Parent = Me.imgHeader

        ' With no selection, any later ShowCard call blanks the card and keeps both action buttons
        ' disabled.
        PlayerSelected = 0

        If League.IsMPLeague Then
            butExport.Visible = True
        Else
            butExport.Visible = False
        End If

        ' ShowHeader must run before CreateGrid, because CreateGrid calls PopulateGrid, which
        ' reads PlayerGrid, and ShowHeader is what fills PlayerGrid.
        ShowHeader()
        CreateGrid()
        Me.MdiParent = frmBackground
        Me.Dock = DockStyle.Fill

        ' Sizing runs after docking into the MDI parent so it uses the final height; only after
        ' this does FormLoaded allow Resize to repeat it.
        DisplayFormSize()

        FormLoaded = True

    End Sub

    Private Sub frmScheduleGen_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        If FormLoaded = True Then
            DisplayFormSize()
        End If

    End Sub

#Region "Sub Routines"
    Private Sub DisplayFormSize()

        ' A form at the very top is pushed down 107 pixels and made 107 shorter, so its bottom
        ' edge does not move.
        If Me.Top = 0 Then
            Me.Top = 107
            Me.Height -= 107
        End If

        DisplayWidgets()

        Dim FormHeight As Short

        ' Tall forms lose 130 pixels before the grid is sized. For example, height 900 gives
        ' FormHeight 770, imgBaseB 489 and a grid of 459; height 700 gives imgBaseB 419 and a grid
        ' of 389.
        If Me.Height > 721 Then
            FormHeight = Me.Height - 130
        Else
            FormHeight = Me.Height
        End If

        Me.imgBaseB.Height = FormHeight - 281
        Me.TransferGrid.Height = Me.imgBaseB.Height - 30
        Me.imgHeader.Width = Me.Width
        ' The logo sits 170 pixels in from the header's right edge, and the team name ends 10
        ' pixels to the left of the logo.
        Me.imgTeamLogo.Left = Me.imgHeader.Width - 170
        Me.labTeamName.Left = Me.imgTeamLogo.Left - Me.labTeamName.Width - 10

    End Sub
    Private Sub ShowHeader()

        Dim cnt As Short

        ' TeamLoaded 0 means no team is loaded, so every header label is blanked instead.
        If League.TeamLoaded > 0 Then

            With TeamList.Item(League.TeamLoaded)

                ' The logo path joins the league folder to the team's file, and the file is
                ' checked first so a missing logo shows as empty.
                If fileExists(League.GetLogoPath & .GetLogoPath) = True Then
                    imgTeamLogo.Image = Image.FromFile(League.GetLogoPath & .GetLogoPath)
                Else
                    imgTeamLogo.Image = Nothing
                End If

                labTeamName.Text = .GetSchoolName
                labTeamName.Left = imgTeamLogo.Left - labTeamName.Width - 10

            End With

            labScholarships.Text = CStr(TeamList.Item(League.TeamLoaded).ScholarshipsAvail)
            labBudget.Text = Format(TeamList.Item(League.TeamLoaded).CurrentBudget, "0,000")
            ' Contact slots 1 to 10 are filled from the front, so the first empty slot cnt leaves
            ' 11 - cnt free. For example, slots 1 to 3 used and slot 4 empty shows 7; if all ten
            ' are filled, the label stays 0.
            labContacts.Text = 0

            For cnt = 1 To 10
                If TeamList.Item(League.TeamLoaded).GetTransferContact(cnt) = 0 Then
                    labContacts.Text = 11 - cnt
                    ' Forcing cnt to 10 ends the loop at the first empty slot.
                    cnt = 10
                End If

            Next

        Else

            imgTeamLogo.Image = Nothing
            labTeamName.Text = ""
            labScholarships.Text = ""
            labBudget.Text = ""
            labContacts.Text = ""

        End If

        ' The card is cleared and both buttons disabled, but PlayerSelected is left as it is, so
        ' after an action the user must click a row again to re-enable the buttons.
        imgPlayer.Image = Nothing
        labPlayerName.Text = " "
        labHeight.Text = " "
        labWeight.Text = " "
        labAge.Text = " "
        labExp.Text = " "
        labHometown.Text = " "
        labLastCollege.Text = " "
        labGPA.Text = " "
        labPos.Text = " "

        butContact.Enabled = False
        butOfferScholarship.Enabled = False

        ' Clear out the player grid array
        For cnt = 1 To 400
            PlayerGrid(cnt) = 0
        Next

        ' We need to populate the playergrid array with the playerID's currently
        ' in the transfer list. That will allow us to identify what each row
        ' in the grid represents.
        For cnt = 1 To TransferList.Count
            PlayerGrid(cnt) = TransferList.Item(cnt).PlayerID
        Next

    End Sub
    Private Sub CreateGrid()

        Dim cnt As Short

        ' Create the columns of our data table
        dtDataTable.Columns.Add("Pos", Type.GetType("System.String"))
        ' Column positions in this list are relied on elsewhere. Index 30 (pid) is read by the
        ' mouse and sort handlers, and the sort handler maps display columns 0, 1, 2, 5, 8 to 14
        ' and 27 onto the hidden keys. Inserting or reordering a column shifts all of these.
        dtDataTable.Columns.Add("Name", Type.GetType("System.String"))
        dtDataTable.Columns.Add("HT", Type.GetType("System.String"))
        ' WT is stored as Int16, so sorting on column 3 is numeric. Text columns such as HT, GPA
        ' and the per-game figures would sort as strings, which is why they have hidden numeric
        ' twins.
        dtDataTable.Columns.Add("WT", Type.GetType("System.Int16"))
        dtDataTable.Columns.Add("Class", Type.GetType("System.String"))
        dtDataTable.Columns.Add("GPA", Type.GetType("System.String"))
        dtDataTable.Columns.Add("Last", Type.GetType("System.String"))
        dtDataTable.Columns.Add("Home", Type.GetType("System.String"))
        dtDataTable.Columns.Add("MPG", Type.GetType("System.String"))
        dtDataTable.Columns.Add("PPG", Type.GetType("System.String"))
        dtDataTable.Columns.Add("APG", Type.GetType("System.String"))
        dtDataTable.Columns.Add("RPG", Type.GetType("System.String"))
        dtDataTable.Columns.Add("BPG", Type.GetType("System.String"))
        dtDataTable.Columns.Add("SPG", Type.GetType("System.String"))
        dtDataTable.Columns.Add("TOPG", Type.GetType("System.String"))
        dtDataTable.Columns.Add("SCR", Type.GetType("System.String"))
        dtDataTable.Columns.Add("PAS", Type.GetType("System.String"))
        dtDataTable.Columns.Add("HDL", Type.GetType("System.String"))
        dtDataTable.Columns.Add("IN", Type.GetType("System.String"))
        dtDataTable.Columns.Add("OUT", Type.GetType("System.String"))
        dtDataTable.Columns.Add("FT", Type.GetType("System.String"))
        dtDataTable.Columns.Add("DEF", Type.GetType("System.String"))
        dtDataTable.Columns.Add("ORB", Type.GetType("System.String"))
        dtDataTable.Columns.Add("DRB", Type.GetType("System.String"))
        dtDataTable.Columns.Add("BK", Type.GetType("System.String"))
        dtDataTable.Columns.Add("STL", Type.GetType("System.String"))
        dtDataTable.Columns.Add("ATH", Type.GetType("System.String"))
        dtDataTable.Columns.Add("OVR", Type.GetType("System.String"))
        dtDataTable.Columns.Add("Int?", Type.GetType("System.String"))
        dtDataTable.Columns.Add("Top 5", Type.GetType("System.String"))
        dtDataTable.Columns.Add("pid", Type.GetType("System.Int16"))
        dtDataTable.Columns.Add("dpos", Type.GetType("System.Int16"))
        dtDataTable.Columns.Add("dht", Type.GetType("System.Int16"))
        dtDataTable.Columns.Add("lastname", Type.GetType("System.String"))
        dtDataTable.Columns.Add("dov", Type.GetType("System.Int16"))
        dtDataTable.Columns.Add("dgpa", Type.GetType("System.Double"))
        dtDataTable.Columns.Add("dmpg", Type.GetType("System.Double"))
        dtDataTable.Columns.Add("dppg", Type.GetType("System.Double"))
        dtDataTable.Columns.Add("dapg", Type.GetType("System.Double"))
        dtDataTable.Columns.Add("drpg", Type.GetType("System.Double"))
        dtDataTable.Columns.Add("dbpg", Type.GetType("System.Double"))
        dtDataTable.Columns.Add("dspg", Type.GetType("System.Double"))
        dtDataTable.Columns.Add("dtopg", Type.GetType("System.Double"))

        ' Binding through the BindingSource gives the Find by pid that PopulateGrid uses to locate
        ' rows after a sort.
        TransferGridSource.DataSource = dtDataTable
        TransferGrid.DataSource = TransferGridSource

        TransferGrid.Columns(0).Width = 27
        TransferGrid.Columns(1).Width = 90
        TransferGrid.Columns(2).Width = 30

        ' Columns 3 to 28 get the narrow width first; column 6 is then widened for the team
        ' abbreviation.
        For cnt = 3 To 28
            TransferGrid.Columns(cnt).Width = 32
        Next

        TransferGrid.Columns(6).Width = 55

        TransferGrid.Columns(29).Width = 200

        ' Hidden key columns are set to their minimum width and made invisible; they still exist
        ' for sorting and ID lookup.
        For cnt = 30 To 42
            TransferGrid.Columns(cnt).Width = TransferGrid.Columns(cnt).MinimumWidth
            TransferGrid.Columns(cnt).Visible = False
        Next

        TransferGrid.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        TransferGrid.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        TransferGrid.Columns(29).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        TransferGrid.Columns(29).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        PopulateGrid()

    End Sub

    Private Sub PopulateGrid()

        Dim TeamCnt As Short
        Dim x As Short

        ' Clear drops the rows but keeps the columns, so this can rerun after each contact or
        ' offer without rebuilding the grid.
        dtDataTable.Clear()

        Dim SrchDB As DAO.Database
        Dim SrchPlay As DAO.Recordset, strList As String
        Dim c As String, TopTen As String, TTString As String
        Dim pts As Double

        ' The working save is opened once per fill (first argument True, exclusive in DAO) and
        ' closed after the loop; each player's recordset is closed inside it.
        SrchDB = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, False)

        ' TeamCnt is really the transfer index: row TeamCnt comes from TransferList item TeamCnt
        ' and PlayerGrid(TeamCnt).
        For TeamCnt = 1 To TransferList.Count

            TopTen = " "

            TTString = " "

            ' Top-ten slots with 0 are skipped. TopTen becomes "Y" if the loaded team appears in
            ' any of the ten slots, while TTString takes team abbreviations only from slots 1 to 5
            ' for the "Top 5" column.
            For x = 1 To 10
                If TransferList.Item(TeamCnt).GetTopTen(x) > 0 Then

                    If TransferList.Item(TeamCnt).GetTopTen(x) = League.TeamLoaded Then
                        TopTen = "Y"
                    End If

                    If x <= 5 Then
                        TTString = TTString & TeamList.Item(TransferList.Item(TeamCnt).GetTopTen(x)).GetTeamAbbrev & " "
                    End If

                End If
            Next

            ' The PlayerID held in PlayerGrid is used directly as the PlayerList index.
            With PlayerList.Item(PlayerGrid(TeamCnt))

                ' Last season's figures are looked up by UniquePID, and only the first matching
                ' record's fields are read.
                SrchPlay = SrchDB.OpenRecordset("SELECT * FROM LastSeason Where PlayerID = " & .UniquePID)

                c = Format(.GPA, "0.0")
                pts = .GPA
                ' The grade comes from GetScoutedCredits(1): for example, 650 gives B, 250 gives D
                ' and 199 gives F.
                If .GetScoutedCredits(1) >= 930 Then
                    strList = "A"
                ElseIf .GetScoutedCredits(1) >= 630 Then
                    strList = "B"
                ElseIf .GetScoutedCredits(1) >= 300 Then
                    strList = "C"
                ElseIf .GetScoutedCredits(1) >= 200 Then
                    strList = "D"
                Else
                    strList = "F"
                End If

                ' A positive GetScoring(3) counts as rated. Otherwise the rating cells and grade
                ' show "-", and dov is 0, so those players sink to the bottom of the descending
                ' overall sort.
                If .GetScoring(3) > 0 Then

                    dtDataTable.Rows.Add(ConvertPosition(.Position), Trim(Mid(.GetFirstName, 1, 1)) & ". " & .GetLastName, .GetDisplayHeight, .Weight, ConvertToYear(.Experience),
                                         c, TeamList.Item(TransferList.Item(TeamCnt).TransferFrom).GetTeamAbbrev, .GetHomeState, Format(SrchPlay.Fields("MPG").Value, "0.0"), Format(SrchPlay.Fields("PPG").Value, "0.0"), Format(SrchPlay.Fields("APG").Value, "0.0"),
                                         Format(SrchPlay.Fields("RPG").Value, "0.0"), Format(SrchPlay.Fields("BPG").Value, "0.0"), Format(SrchPlay.Fields("SPG").Value, "0.0"), Format(SrchPlay.Fields("TOPG").Value, "0.0"),
                                         .GetScoring(3), .GetPassing(3), .GetHandling(3), .GetFGI(3), .GetFGJ(3), .GetFT(3), .GetDefender(3), .GetOReb(3), .GetDReb(3), .GetBlock(3), .GetSteal(3), .GetAthletic(3),
                                         strList, TopTen, TTString, .PlayerID, .Position, .Height, .GetLastName & .GetFirstName, .GetScoutedCredits(1), pts, SrchPlay.Fields("MPG").Value,
                                         SrchPlay.Fields("PPG").Value, SrchPlay.Fields("APG").Value, SrchPlay.Fields("RPG").Value, SrchPlay.Fields("BPG").Value, SrchPlay.Fields("SPG").Value, SrchPlay.Fields("TOPG").Value)

                Else

                    dtDataTable.Rows.Add(ConvertPosition(.Position), Trim(Mid(.GetFirstName, 1, 1)) & ". " & .GetLastName, .GetDisplayHeight, .Weight, ConvertToYear(.Experience),
                    c, TeamList.Item(TransferList.Item(TeamCnt).TransferFrom).GetTeamAbbrev, .GetHomeState, Format(SrchPlay.Fields("MPG").Value, "0.0"), Format(SrchPlay.Fields("PPG").Value, "0.0"), Format(SrchPlay.Fields("APG").Value, "0.0"),
                    Format(SrchPlay.Fields("RPG").Value, "0.0"), Format(SrchPlay.Fields("BPG").Value, "0.0"), Format(SrchPlay.Fields("SPG").Value, "0.0"), Format(SrchPlay.Fields("TOPG").Value, "0.0"),
                    "-", "-", "-", "-", "-", "-", "-", "-", "-", "-", "-", "-",
                    "-", TopTen, TTString, .PlayerID, .Position, .Height, .GetLastName & .GetFirstName, 0, pts, SrchPlay.Fields("MPG").Value,
                    SrchPlay.Fields("PPG").Value, SrchPlay.Fields("APG").Value, SrchPlay.Fields("RPG").Value, SrchPlay.Fields("BPG").Value, SrchPlay.Fields("SPG").Value, SrchPlay.Fields("TOPG").Value)

                End If

                ' RecruitOrder starts out in TransferList order; the header-click handler rewrites
                ' it whenever the grid is re-sorted.
                RecruitOrder(TeamCnt) = PlayerGrid(TeamCnt)

                SrchPlay.Close()

            End With

            ' The row just added is found by its PlayerID, because the grid may be sorted.
            If TransferGrid.RowCount > 0 Then

                ' Find returns the row's position in the binding source's current (possibly
                ' sorted) view, which matches its grid row index.
                Dim row As DataGridViewRow = Me.TransferGrid.Rows(TransferGridSource.Find("pid", PlayerList.Item(PlayerGrid(TeamCnt)).PlayerID))

                Dim Signed As Boolean = False

                ' Colour rules: blue if this team has offered a scholarship, yellow if the player
                ' is in one of the team's ten contact slots, white otherwise. An offer takes
                ' precedence over a contact.
                If TransferList.Item(TeamCnt).GetScholarshipOffer(League.TeamLoaded) = True Then
                    Signed = True
                    row.DefaultCellStyle.ForeColor = Color.FromArgb(0, 155, 255)
                Else
                    For x = 1 To 10
                        If TeamList.Item(League.TeamLoaded).GetTransferContact(x) = PlayerList.Item(PlayerGrid(TeamCnt)).PlayerID Then
                            Signed = True
                        End If
                    Next x

                    If Signed = True Then
                        row.DefaultCellStyle.ForeColor = Color.FromArgb(255, 225, 0)
                    Else
                        row.DefaultCellStyle.ForeColor = Color.White
                    End If
                End If

            End If

        Next

        SrchDB.Close()

    End Sub

    Private Sub ShowCard()

        Dim playerIndex As Short
        Dim x As Short
        Dim z As Short

        ' With no team loaded nothing happens, so the card keeps whatever ShowHeader last set.
        If League.TeamLoaded > 0 Then

            If PlayerSelected > 0 Then

                With PlayerList.Item(PlayerSelected)


                    imgPlayer.Image = Image.FromFile(League.GetPhotoPath & .GetPhoto)
                    labPlayerName.Text = .GetFirstName & " " & .GetLastName
                    labHeight.Text = .GetDisplayHeight
                    labWeight.Text = CStr(.Weight) & " lbs."
                    labAge.Text = CStr(.Age)
                    labExp.Text = ConvertToYear(.Experience)
                    labHometown.Text = .GetHomeTown & ", " & .GetHomeState
                    Dim lastTeam As String = ""

                    ' The whole transfer list is scanned to find the selected player's entry;
                    ' playerIndex stays 0 if none matches.
                    For x = 1 To TransferList.Count
                        If TransferList.Item(x).PlayerID = PlayerSelected Then
                            lastTeam = TeamList.Item(TransferList.Item(x).TransferFrom).GetSchoolName

                            playerIndex = x
                        End If
                    Next x

                    labLastCollege.Text = lastTeam
                    labGPA.Text = Format(.GPA, "0.0")
                    labPos.Text = ConvertPosition(.Position)

                End With

                ' Here we need to see if we can open up either the CONTACT or OFFER button
                ' First, see if the team has already offered and if we can afford it
                ' Second figure out if the team has contacted this player and had enough time
                ' to match the contact.

                Dim AlreadyContacted As Boolean = False

                For z = 1 To 10
                    If TeamList.Item(League.TeamLoaded).GetTransferContact(z) = PlayerSelected Then
                        AlreadyContacted = True
                    End If
                Next

                ' Contact needs three things: the player is not yet contacted, the budget is over
                ' 100 (the cost taken in butContact_Click), and slot 10 is empty. Slot 10 is the
                ' last slot to fill because slots fill from the front.
                If AlreadyContacted = False And TeamList.Item(League.TeamLoaded).CurrentBudget > 100 And TeamList.Item(League.TeamLoaded).GetTransferContact(10) = 0 Then
                    butContact.Enabled = True
                Else
                    butContact.Enabled = False
                End If

                ' Offer needs four things: no existing offer from this team, a budget over the 500
                ' cost, at least one scholarship left, and a roster under 15 players.
                If TransferList.Item(playerIndex).GetScholarshipOffer(League.TeamLoaded) = False And TeamList.Item(League.TeamLoaded).CurrentBudget > 500 And TeamList.Item(League.TeamLoaded).ScholarshipsAvail > 0 And TeamList.Item(League.TeamLoaded).NumPlayers < 15 Then

                    butOfferScholarship.Enabled = True
                Else
                    butOfferScholarship.Enabled = False
                End If

            Else
                ' A team is loaded but no player is selected, so the card is blanked and both
                ' actions are blocked.
                imgPlayer.Image = Nothing
                labPlayerName.Text = " "
                labHeight.Text = " "
                labWeight.Text = " "
                labAge.Text = " "
                labExp.Text = " "
                labHometown.Text = " "
                labLastCollege.Text = " "
                labGPA.Text = " "
                labPos.Text = " "
                butContact.Enabled = False
                butOfferScholarship.Enabled = False


            End If

        End If

    End Sub
#End Region

#Region "Page Events"

    ''' <summary>
    ''' Places the selected player in the team's first empty contact slot, charges 100, and
    ''' refreshes the header and grid.
    ''' </summary>
    Private Sub butContact_Click(sender As Object, e As EventArgs) Handles butContact.Click
        Dim x As Short

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        If PlayerSelected > 0 Then

            For x = 1 To 10

                ' x is forced to 10 after filling a slot, so only one slot is taken per click.
                If TeamList.Item(League.TeamLoaded).GetTransferContact(x) = 0 Then

                    TeamList.Item(League.TeamLoaded).SetTransferContact(PlayerSelected, x)
                    TeamList.Item(League.TeamLoaded).CurrentBudget = TeamList.Item(League.TeamLoaded).CurrentBudget - 100
                    x = 10

                    ' The refresh updates the contacts count and turns the row yellow; it also
                    ' clears the card and disables the buttons.
                    ShowHeader()
                    PopulateGrid()
                End If


            Next

        End If

    End Sub

    Private Sub butExport_Click(sender As Object, e As EventArgs) Handles butExport.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' CreateTransfersBinary runs before the form closes; the button is shown only in MP
        ' leagues.
        CreateTransfersBinary()

        Me.Close()


    End Sub

    ''' <summary>
    ''' Charges one scholarship and 500 budget, marks the offer on the player's transfer entry, then
    ''' refreshes so the row turns blue.
    ''' </summary>
    Private Sub butOfferScholarship_Click(sender As Object, e As EventArgs) Handles butOfferScholarship.Click

        Dim cnt As Short

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        If PlayerSelected > 0 Then

            ' The cost is taken once per click before the loop, even though the loop marks every
            ' TransferList entry with this PlayerID.
            TeamList.Item(League.TeamLoaded).ScholarshipsAvail = TeamList.Item(League.TeamLoaded).ScholarshipsAvail - 1
            TeamList.Item(League.TeamLoaded).CurrentBudget = TeamList.Item(League.TeamLoaded).CurrentBudget - 500

            For cnt = 1 To TransferList.Count

                If TransferList.Item(cnt).PlayerID = PlayerSelected Then
                    TransferList.Item(cnt).SetScholarshipOffer(True, League.TeamLoaded)
                End If

            Next

            ShowHeader()
            PopulateGrid()

        End If

    End Sub

    Private Sub TransferGrid_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles TransferGrid.ColumnHeaderMouseClick
        Dim cnt As Short

        ' Columns that show formatted text sort by their hidden numeric twin. Height, per-game
        ' figures and overall sort descending; position, name and GPA sort ascending.
        If e.ColumnIndex = 0 Then
            TransferGrid.Sort(TransferGrid.Columns("dpos"), System.ComponentModel.ListSortDirection.Ascending)
        ElseIf e.ColumnIndex = 1 Then
            TransferGrid.Sort(TransferGrid.Columns("lastname"), System.ComponentModel.ListSortDirection.Ascending)
        ElseIf e.ColumnIndex = 2 Then
            TransferGrid.Sort(TransferGrid.Columns("dht"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 5 Then
            TransferGrid.Sort(TransferGrid.Columns("dgpa"), System.ComponentModel.ListSortDirection.Ascending)
        ElseIf e.ColumnIndex = 8 Then
            TransferGrid.Sort(TransferGrid.Columns("dmpg"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 9 Then
            TransferGrid.Sort(TransferGrid.Columns("dppg"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 10 Then
            TransferGrid.Sort(TransferGrid.Columns("dapg"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 11 Then
            TransferGrid.Sort(TransferGrid.Columns("drpg"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 12 Then
            TransferGrid.Sort(TransferGrid.Columns("dbpg"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 13 Then
            TransferGrid.Sort(TransferGrid.Columns("dspg"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 14 Then
            TransferGrid.Sort(TransferGrid.Columns("dtopg"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf e.ColumnIndex = 27 Then
            TransferGrid.Sort(TransferGrid.Columns("dov"), System.ComponentModel.ListSortDirection.Descending)
        Else
            ' Any other column sorts on its own values. Weight (column 3) is numeric and goes
            ' heaviest first; the rest, mostly text, sort ascending.
            If e.ColumnIndex = 3 Then
                TransferGrid.Sort(TransferGrid.Columns(e.ColumnIndex), System.ComponentModel.ListSortDirection.Descending)
            Else
                TransferGrid.Sort(TransferGrid.Columns(e.ColumnIndex), System.ComponentModel.ListSortDirection.Ascending)
            End If
        End If


        ' After sorting, RecruitOrder(1..n) is rewritten with the PlayerIDs from hidden column 30
        ' in their on-screen order.
        For cnt = 0 To TransferGrid.RowCount - 1
            RecruitOrder(cnt + 1) = TransferGrid.Item(30, cnt).Value
        Next

    End Sub

    Private Sub TransferGrid_MouseDown(sender As Object, e As MouseEventArgs) Handles TransferGrid.MouseDown

        ' HitTest gives row -1 for the header or empty space, and those clicks are ignored.
        If TransferGrid.HitTest(e.X, e.Y).RowIndex > -1 Then

            ' Mouse-down events that do not move count as a double-click; OldX and OldY are only
            ' updated on the single-click path.
            If OldX = e.X And OldY = e.Y Then   ' DOUBLE CLICK

                PlayNonLoopSound(True, "\audio\interface\beep.wav")

                ' ShowPlayerCard
                If TransferGrid.Item(30, TransferGrid.HitTest(e.X, e.Y).RowIndex).Value > 0 Then

                    ' The card is given the clicked row's index plus 1, and its txtPID box is
                    ' given the PlayerID from column 30.
                    Dim id As Short = TransferGrid.HitTest(e.X, e.Y).RowIndex + 1

                    frmPlayerCard.txtPID.Text = TransferGrid.Item(30, TransferGrid.HitTest(e.X, e.Y).RowIndex).Value
                    ' The card is hidden before it is formatted and filled; its ShowCard then
                    ' receives the row number and True.
                    frmPlayerCard.Visible = False
                    frmPlayerCard.FormatCard()
                    frmPlayerCard.ShowCard(id, True)

                End If


            Else

                ' These coordinates are stored so that an identical next mouse-down is read as a
                ' double-click.
                OldX = e.X
                OldY = e.Y

                ' Outside MP leagues a right-click does nothing here; any left click, or any click
                ' in an MP league, selects the row.
                If e.Button = Windows.Forms.MouseButtons.Right And League.IsMPLeague = False Then
                Else

                    ' Column 30 holds the PlayerID, so the selection follows the player however
                    ' the grid is sorted.
                    PlayerSelected = TransferGrid.Item(30, TransferGrid.HitTest(e.X, e.Y).RowIndex).Value
                    ShowCard()

                End If


            End If


        End If

    End Sub

#End Region

End Class
