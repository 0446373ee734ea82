''' <summary>
''' Second page of the new-league wizard: sets up League from the first page and reads the
''' league's conferences, teams and injuries from the roster source into ConferenceList, TeamList
''' and InjuryList, then goes on to the coaches (frmCreate3).
''' </summary>
Public Class frmCreate2

    ''' <summary>
    ''' Order matters here: the lists are emptied first so that rows are not added to a previous
    ''' league's lists, and SetupLeague runs before LoadRosterData because the summary line built at
    ''' the end of LoadRosterData reads League's name. Both calls read controls on frmCreate, so
    ''' that page must still be loaded.
    ''' </summary>
    Private Sub frmCreate2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Shown as a child window of frmBackground that fills its client area.
        Me.MdiParent = frmBackground
        Me.Dock = DockStyle.Fill

        ' A new league starts from empty lists, also after a league was left.
        CleanStructures()
        SetupLeague()
        LoadRosterData()

    End Sub

    ''' <summary>
    ''' Copies the first page's name, options and paths into League. The season starts on day 1.
    ''' </summary>
    Private Sub SetupLeague()

        With frmCreate
            League.SetLeagueName(.txtAssnName.Text)
            League.SetSaveName(.txtSaveName.Text)
            League.SetLeaguePassword(.txtPassword.Text)
            League.SetMainTourn(.txtMainTourn.Text)
            League.SetSecondTourn(.txtSecondTourn.Text)
            League.SetThirdTourn(.txtThirdTourn.Text)
            League.SetLeagueLogoPath(.txtAssnLogo.Text)
            ' Val reads only the leading number of the text, so "12x" gives 12 and text with no
            ' leading digits gives 0; CShort then raises an OverflowException for a value above
            ' the Short range.
            League.SeasonID = CShort(Val(.txtStartYear.Text))
            ' At creation, the first year and the current season are the same value.
            League.FirstYear = League.SeasonID
            League.GameDate = 1
            League.TotalPIDs = 0
            League.TotalCIDs = 0
            League.IsMPLeague = (.chkMP.CheckState = CheckState.Checked)
            League.IsRelegationLeague = (.chkRelegation.CheckState = CheckState.Checked)
            League.AllowConfMove = (.chkAllowMovement.CheckState = CheckState.Checked)
            League.AllowNoDeclare = (.chkNoDeclare.CheckState = CheckState.Checked)
            League.NoRatings = (.chkNoRatings.CheckState = CheckState.Checked)
            League.AllowIllegalRec = (.chkIllegalRecruiting.CheckState = CheckState.Checked)
            ' NoFire is the inverse of the check box: leaving chkAllowFire unchecked sets NoFire
            ' to True.
            League.NoFire = (.chkAllowFire.CheckState <> CheckState.Checked)
            ' Ratings are shown on a 1-10 or a 1-100 scale.
            If .chkTen.CheckState = CheckState.Checked Then
                League.DisplayMode = 0
            Else
                League.DisplayMode = 1
            End If
        End With
        ' These settings have no control on the first page, so they start switched on.
        League.AutoSave = True
        League.StopOnInjury = True
        League.StopOnEmail = True
        ' The paths are built from the program's folder and end in a slash, so a file name can be
        ' appended directly, as frmCreate4 does with League.GetLogoPath & the team's logo file.
        League.SetLogoPath(My.Application.Info.DirectoryPath & "/graphics/logos/")
        League.SetCourtPath(My.Application.Info.DirectoryPath & "/graphics/courts/")
        League.SetPhotoPath(My.Application.Info.DirectoryPath & "/graphics/players/")
        League.SetCoachPhotoPath(My.Application.Info.DirectoryPath & "/graphics/coaches/")
        League.SetJerseyPath(My.Application.Info.DirectoryPath & "/graphics/jerseys/")
        League.SetFTPSite("none")

    End Sub

    ''' <summary>
    ''' Reads the Conferences, Teams and Injuries tables of the roster source. Their IDs run 1 to N
    ''' in list order.
    ''' </summary>
    Private Sub LoadRosterData()
        Dim tempDB As DAO.Database
        Dim tempRS As DAO.Recordset
        Dim tempConf As clsConference
        Dim tempTeam As clsTeam
        Dim tempInjury As clsInjury
        ' ConfCount holds how many teams each conference has received so far, indexed by ConfID 1
        ' to 33; index 0 is not used.
        Dim ConfCount(33) As Short

        ' DAO's OpenDatabase is called with exclusive and read-only both True, so the roster
        ' source is only read here.
        tempDB = DAODBEngine_definst.OpenDatabase(frmCreate.txtRosterSource.Text, True, True)

        ' Sorting by ConfID makes a conference's place in ConferenceList match its ID, which the
        ' team loop relies on when it calls ConferenceList.Item(ConferenceID).
        tempRS = tempDB.OpenRecordset("SELECT * FROM Conferences ORDER BY ConfID")
        Do While Not tempRS.EOF
            tempConf = New clsConference
            With tempConf
                .ConferenceID = tempRS.Fields("ConfID").Value
                .SetConfName(tempRS.Fields("ConfName").Value)
                .SetConfAbbrev(tempRS.Fields("ConfAbbrev").Value)
                .SetConfType(tempRS.Fields("ConfType").Value)
                .NumTeams = tempRS.Fields("NumTeams").Value
                .NumDiv = tempRS.Fields("NumDivisions").Value
                ' Only the first two division names are read, whatever NumDivisions holds.
                .SetDivName(tempRS.Fields("DivName1").Value, 1)
                .SetDivName(tempRS.Fields("DivName2").Value, 2)
                .SetLogoPath(tempRS.Fields("LogoPath").Value)
                .ConfTourn = tempRS.Fields("ConfTourney").Value
                .SetTournType(tempRS.Fields("TourneyType").Value)
                .NumInTourn = tempRS.Fields("NumInTourney").Value
            End With
            ConferenceList.Add(tempConf)
            ' The count shown comes from the table's NumTeams column, not from the teams that are
            ' loaded later.
            lstConferences.Items.Add(tempConf.GetConfName & " (" & tempConf.NumTeams & " teams)")
            tempRS.MoveNext()
        Loop
        ' Each recordset is closed before tempRS is reused for the next table.
        tempRS.Close()

        ' Sorting by TeamID gives each conference its slots in TeamID order.
        tempRS = tempDB.OpenRecordset("SELECT * FROM Teams ORDER BY TeamID")
        Do While Not tempRS.EOF
            tempTeam = New clsTeam
            With tempTeam
                .TeamID = tempRS.Fields("TeamID").Value
                .SetSchoolName(tempRS.Fields("SchoolName").Value)
                .SetMascotName(tempRS.Fields("MascotName").Value)
                .SetTeamAbbrev(tempRS.Fields("Abbrev").Value)
                .SetCityName(tempRS.Fields("City").Value)
                .SetState(tempRS.Fields("State").Value)
                .ConferenceID = tempRS.Fields("ConfID").Value
                .DivisionID = tempRS.Fields("DivID").Value
                ' Slot 1 is the head coach and slots 2 to 4 are assistants. A head coach ID of 0
                ' marks an open post, which frmCreate4's ShowOffers offers to the human coaches.
                .SetCoachID(tempRS.Fields("CoachH").Value, 1)
                .SetCoachID(tempRS.Fields("Coach1").Value, 2)
                .SetCoachID(tempRS.Fields("Coach2").Value, 3)
                .SetCoachID(tempRS.Fields("Coach3").Value, 4)
                .CurrentPrestige = tempRS.Fields("CurrentPrestige").Value
                .HistoricalPrestige = tempRS.Fields("HistoricalPrestige").Value
                .SetArena(tempRS.Fields("Arena").Value)
                .Capacity = tempRS.Fields("Capacity").Value
                .Academics = tempRS.Fields("Academics").Value
                .Facilities = tempRS.Fields("Facilities").Value
                .TeamWins = tempRS.Fields("TeamWins").Value
                .TeamLosses = tempRS.Fields("TeamLosses").Value
                .TeamChampionships = tempRS.Fields("TeamChampionships").Value
                .TeamFinal4s = tempRS.Fields("TeamFinalFours").Value
                .TeamSweet16s = tempRS.Fields("TeamSweetSixteens").Value
                .TeamConfChamp = tempRS.Fields("TeamConfChamps").Value
                .TeamMainTournAppear = tempRS.Fields("TeamMainTournAppear").Value
                .TeamSecondTournAppear = tempRS.Fields("TeamSecondTournAppear").Value
                .TeamSecondTournChamps = tempRS.Fields("TeamSecondTournChamps").Value
                .SetLogoPath(tempRS.Fields("LogoPath").Value)
                .SetCourtPath(tempRS.Fields("CourtPath").Value)
                .SetHomeJerseyPath(tempRS.Fields("HomeJersey").Value)
                .SetAwayJerseyPath(tempRS.Fields("AwayJersey").Value)
                .SetAlternateJerseyPath(tempRS.Fields("AltJersey").Value)
                .NumberColorHome = tempRS.Fields("NumColorHome").Value
                .NumberColorAway = tempRS.Fields("NumColorAway").Value
                .NumberColorAlternate = tempRS.Fields("NumColorAlt").Value
                .PrimeColor = tempRS.Fields("PrimeColor").Value
                .SecondColor = tempRS.Fields("SecondColor").Value
            End With
            TeamList.Add(tempTeam)
            ' Each conference lists its teams from slot 1 in TeamID order.
            If tempTeam.ConferenceID > 0 And tempTeam.ConferenceID <= 33 Then
                ' Example: if TeamIDs 4 and 9 both have ConfID 2, team 4 goes into slot 1 of
                ' conference 2 and team 9 into slot 2. A team with ConfID 0 or above 33 is still
                ' added to TeamList but is placed in no conference slot.
                ConfCount(tempTeam.ConferenceID) = ConfCount(tempTeam.ConferenceID) + 1
                ConferenceList.Item(tempTeam.ConferenceID).SetTeams(tempTeam.TeamID, ConfCount(tempTeam.ConferenceID))
            End If
            lstTeams.Items.Add(tempTeam.GetSchoolName & " " & tempTeam.GetMascotName & " (" & tempTeam.GetState & ")")
            tempRS.MoveNext()
        Loop
        tempRS.Close()
        ' The league's team count is the number of rows actually read, not the sum of the
        ' conferences' NumTeams.
        League.NumTeams = TeamList.Count

        tempRS = tempDB.OpenRecordset("SELECT * FROM Injuries ORDER BY InjuryID")
        Do While Not tempRS.EOF
            tempInjury = New clsInjury
            With tempInjury
                .InjuryID = tempRS.Fields("InjuryID").Value
                .SetInjuryName(tempRS.Fields("InjuryName").Value)
                .InjuryCode = tempRS.Fields("InjuryCode").Value
                .MaxTime = tempRS.Fields("MaxTime").Value
                .EffScoring = tempRS.Fields("EffScoring").Value
                .EffHandling = tempRS.Fields("EffHandling").Value
                .EffPassing = tempRS.Fields("EffPassing").Value
                .EffRebounding = tempRS.Fields("EffRebounding").Value
                .EffDefense = tempRS.Fields("EffDefense").Value
                .EffShooting = tempRS.Fields("EffShooting").Value
                .EffBlocking = tempRS.Fields("EffBlocking").Value
                .EffStealing = tempRS.Fields("EffStealing").Value
                .EffEndurance = tempRS.Fields("EffEndurance").Value
            End With
            InjuryList.Add(tempInjury)
            tempRS.MoveNext()
        Loop
        tempRS.Close()
        ' The database is closed only after all three tables have been read.
        tempDB.Close()

        ' The summary uses the counts of the lists as filled above, so it shows what was actually
        ' loaded.
        labInfo.Text = League.GetLeagueName & ": " & ConferenceList.Count & " conferences, " & TeamList.Count & " teams, " & InjuryList.Count & " injuries"

    End Sub

    Private Sub butNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butNext.Click
        ' The sound path is relative and starts with a backslash.
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' Shows the next creator screen and leaves this one open.
        frmCreate3.Show()
    End Sub

    Private Sub butBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBack.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' Back drops the loaded lists and closes only this page; the first page stays open with
        ' its entries.
        InjuryList = Nothing
        TeamList = Nothing
        ConferenceList = Nothing
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel leaves the whole wizard: it also drops CoachList and closes the first, third and
    ''' fourth pages before closing this one.
    ''' </summary>
    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        InjuryList = Nothing
        TeamList = Nothing
        CoachList = Nothing
        ConferenceList = Nothing
        frmCreate.Close()
        frmCreate3.Close()
        frmCreate4.Close()
        Me.Close()
    End Sub

End Class
