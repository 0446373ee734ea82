' Runs the panel where the user creates a new human coach for the loaded league. The model and
' potential combos split a point total evenly across five current and five potential skill boxes.
' Saving checks the entered names and age, then fills the already created NewCoach from the form
' and sets its reputation. It can hand the coach the team in DefaultTeamID, adds the coach to
' CoachList and bumps League.TotalCIDs. Last, it builds the coach's .coa database in the league's
' save folder and copies that file to the saves root.
Imports DAO

Partial Public Class frmCommishOffice
    Inherits LoadOnceForm

    ''' <summary>
    ''' Coach being built by the panel; butSaveCoach_Click writes every field into it and then adds
    ''' it to CoachList.
    ''' </summary>
    Dim NewCoach As clsCoach
    ''' <summary>
    ''' Point totals taken from cmbPotential and cmbModel; each is split evenly over the five skill
    ''' boxes of its row.
    ''' </summary>
    Dim CoachPotPoints As Short
    Dim CoachCurPoints As Short
    ''' <summary>
    ''' When above zero, a save gives this team to the new coach and displaces the team's current
    ''' coach; zero or below leaves the coach without a team.
    ''' </summary>
    Dim DefaultTeamID As Short
    Dim bMouseDown As Boolean

    Private Sub cmbModel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbModel.SelectedIndexChanged
        ' bMouseDown stays False while the skill boxes are refilled and is set back to True afterwards.
        bMouseDown = False
        CoachCurPoints = cmbModel.SelectedValue
        ' Each of the five skills gets a fifth of the total, rounded down by Int, so 252 points
        ' give 50 per box and the remaining 2 are dropped.
        txtEvalOff.Text = Int(CoachCurPoints / 5)
        txtEvalDef.Text = Int(CoachCurPoints / 5)
        txtEvalPot.Text = Int(CoachCurPoints / 5)
        txtRecruit.Text = Int(CoachCurPoints / 5)
        txtDevPlayers.Text = Int(CoachCurPoints / 5)
        ' Resets the shown running count of current points now that the boxes hold the even split.
        labCurrent0.Text = 0
        bMouseDown = True
    End Sub
    ''' <summary>
    ''' Same even split as cmbModel_SelectedIndexChanged, but for the potential boxes (the _POT
    ''' fields).
    ''' </summary>
    Private Sub cmbPotential_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPotential.SelectedIndexChanged
        bMouseDown = False
        CoachPotPoints = cmbPotential.SelectedValue
        txtEvalOff_POT.Text = Int(CoachPotPoints / 5)
        txtEvalDef_POT.Text = Int(CoachPotPoints / 5)
        txtEvalPot_POT.Text = Int(CoachPotPoints / 5)
        txtRecruit_POT.Text = Int(CoachPotPoints / 5)
        txtDevPlayers_POT.Text = Int(CoachPotPoints / 5)
        labPotential0.Text = 0
        bMouseDown = True
    End Sub

    ''' <summary>
    ''' The cover picture is shown only while random generation is chosen; the random skills
    ''' themselves are applied at save time.
    ''' </summary>
    Private Sub chkRandom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRandom.CheckedChanged
        If chkRandom.CheckState = CheckState.Checked Then
            picCover.Visible = True
        Else
            picCover.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Dropping NewCoach here means a later save has no coach to fill until a new one is assigned.
    ''' </summary>
    Private Sub butCancelGM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancelGM.Click
        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")
        fraAddCoach.Visible = False
        NewCoach = Nothing
    End Sub
    Private Sub butSaveCoach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSaveCoach.Click
        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' Only an empty box or a single space counts as blank; longer runs of spaces pass.
        If txtFirstName.Text = "" Or txtFirstName.Text = " " Then
            MsgBox("You need to give your coach a first name!")
            Exit Sub
        End If
        If txtLastName.Text = "" Or txtLastName.Text = " " Then
            MsgBox("You need to give your coach a last name!")
            Exit Sub
        End If
        ' The names become part of the .coa file name, and the save path is also put inside double
        ' quotes in the SQL below, so a backslash or quote in either name would break the path or
        ' the query.
        If txtFirstName.Text.IndexOfAny(System.IO.Path.GetInvalidFileNameChars()) >= 0 Or txtLastName.Text.IndexOfAny(System.IO.Path.GetInvalidFileNameChars()) >= 0 Or (txtFirstName.Text & txtLastName.Text).IndexOfAny(New Char() {"\"c, """"c}) >= 0 Then
            MsgBox("Your coach's name contains characters that cannot be used in a file name!")
            Exit Sub
        End If
        ' Val turns the age text into a number, so "0" is rejected here as no age given.
        If txtAge.Text = "" Or txtAge.Text = " " Or txtAge.Text = "0" Then
            MsgBox("You need to give your coach an age!")
            Exit Sub
        End If
        ' NewCoach must hold a coach before this runs. Both cancel and a finished save set it to
        ' Nothing.
        With NewCoach
            .Academics = cmbAcademics.SelectedValue
            .AllAmericanPlayers = 0
            .AllConfPlayers = 0
            .Ambition = cmbAmbition.SelectedValue
            .Championships = 0
            .AlmaMater = 0
            .CareerEarnings = 0
            .CoachAge = Val(txtAge.Text)
            .CoachExperience = 0
            ' The new ID is one past the coach count, which assumes IDs in CoachList run 1..Count
            ' with no gaps.
            .CoachID = CoachList.Count() + 1
            .CoachLosses = 0
            .CoachWins = 0
            .ConfChamps = 0
            .ConfCOY = 0
            .ContractPerYear = 0
            .ContractYears = 0
            .CurrentRep = 0
            .CrashDefReb = Val(txtDefCrash.Text)
            .CrashOffReb = Val(txtOffCrash.Text)
            .DefIntesity = Val(txtDefIntensity.Text)
            .Discipline = cmbDiscipline.SelectedValue
            ' Rnd() * 200 lies in 0 to just under 200, so after Int and +1 Destiny is 1 to 200.
            .Destiny = CShort(Int(Rnd() * 200) + 1)
            .DevPoints = 0
            .DraftedPlayers = 0
            .Final4s = 0
            .FireRating = 10
            .HistoricalRep = 0
            .IsHuman = True
            .Level = 1
            .MainDef = 1
            .MainPress = 1
            .MainTournAppear = 0
            .Mentor = 0
            .NationalCOY = 0
            .NationalPOYs = 0
            .NormalOff = 50
            .OffFocus = 3
            .RecPoints = 0
            .SecondTournAppear = 0
            .SecondTournChamps = 0
            .FullCtD = Val(txtFullCtD.Text)
            .Integrity = cmbIntegrity.SelectedValue
            .SetFirstName(txtFirstName.Text)
            .SetLastName(txtLastName.Text)
            .SetCoachPassword(txtPassword.Text)
            .SetOffSkill(Val(txtEvalOff.Text), 1)
            .SetOffSkill(Val(txtEvalOff_POT.Text), 2)
            .SetDefSkill(Val(txtEvalDef.Text), 1)
            .SetDefSkill(Val(txtEvalDef_POT.Text), 2)
            .SetScouting(Val(txtEvalPot.Text), 1)
            .SetScouting(Val(txtEvalPot_POT.Text), 2)
            .SetRecruiting(Val(txtRecruit.Text), 1)
            .SetRecruiting(Val(txtRecruit_POT.Text), 2)
            .SetDevPlayer(Val(txtDevPlayers.Text), 1)
            .SetDevPlayer(Val(txtDevPlayers_POT.Text), 2)
            .OffPace = Val(txtOffPace.Text)
            .PlayerPref = Val(txtPlayerPref.Text)
            .Rotation = Val(txtRotation.Text)
            .Temper = cmbTemper.SelectedValue
            .ZoneD = Val(txtZoneD.Text)
            .ScoutPoints = 0
            .Sweet16s = 0
            .TeamID = 0
            .TransOff = 50
            .TwentyWinSeasons = 0
            ' UniqueCID takes the next value; TotalCIDs is only raised after the coach is added,
            ' below.
            .UniqueCID = League.TotalCIDs + 1
            ' CoachCurPoints and CoachPotPoints are refreshed from the combos just before ane is called, so they
            ' match the current selections.
            If chkRandom.CheckState = CheckState.Checked Then
                CoachCurPoints = cmbModel.SelectedValue
                CoachPotPoints = cmbPotential.SelectedValue
                Call ane()
            End If
            ' Current reputation scales the five current skills into 0–20 on a 500-point base,
            ' e.g. a skill sum of 250 gives Int(250 / 500 * 20) = 10.
            .CurrentRep = Int((.GetOffSkill(1) + .GetDefSkill(1) + .GetDevPlayer(1) + .GetRecruiting(1) + .GetScouting(1)) / 500 * 20)
            ' Indexes 0 to 5 map straight to fixed historical reputations; any index above 6
            ' leaves HistoricalRep at 0.
            If cmbModel.SelectedIndex = 0 Then
                .HistoricalRep = 4
            ElseIf cmbModel.SelectedIndex = 1 Then
                .HistoricalRep = 12
            ElseIf cmbModel.SelectedIndex = 2 Then
                .HistoricalRep = 29
            ElseIf cmbModel.SelectedIndex = 3 Then
                .HistoricalRep = 37
            ElseIf cmbModel.SelectedIndex = 4 Then
                .HistoricalRep = 50
            ElseIf cmbModel.SelectedIndex = 5 Then
                .HistoricalRep = 63
            ElseIf cmbModel.SelectedIndex = 6 Then
                ' Index 6 picks the reputation from the summed current skills instead, e.g. a sum
                ' of 300 fails the 150, 200 and 275 tests and stops at 325, giving 37.
                If .GetOffSkill(1) + .GetDefSkill(1) + .GetDevPlayer(1) + .GetRecruiting(1) + .GetScouting(1) <= 150 Then
                    .HistoricalRep = 4
                ElseIf .GetOffSkill(1) + .GetDefSkill(1) + .GetDevPlayer(1) + .GetRecruiting(1) + .GetScouting(1) <= 200 Then
                    .HistoricalRep = 12
                ElseIf .GetOffSkill(1) + .GetDefSkill(1) + .GetDevPlayer(1) + .GetRecruiting(1) + .GetScouting(1) <= 275 Then
                    .HistoricalRep = 29
                ElseIf .GetOffSkill(1) + .GetDefSkill(1) + .GetDevPlayer(1) + .GetRecruiting(1) + .GetScouting(1) <= 325 Then
                    .HistoricalRep = 37
                ElseIf .GetOffSkill(1) + .GetDefSkill(1) + .GetDevPlayer(1) + .GetRecruiting(1) + .GetScouting(1) <= 375 Then
                    .HistoricalRep = 50
                ElseIf .GetOffSkill(1) + .GetDefSkill(1) + .GetDevPlayer(1) + .GetRecruiting(1) + .GetScouting(1) <= 425 Then
                    .HistoricalRep = 63
                Else
                    .HistoricalRep = 70
                End If
            End If
            ' Takeover order matters: the old coach's contract is copied before it is zeroed, and
            ' the team's coach slot is changed last because every earlier line finds the old coach
            ' through GetCoachID(1).
            If DefaultTeamID > 0 Then
                .TeamID = DefaultTeamID
                .ContractPerYear = CoachList.Item(TeamList.Item(DefaultTeamID).GetCoachID(1)).ContractPerYear
                .ContractYears = CoachList.Item(TeamList.Item(DefaultTeamID).GetCoachID(1)).ContractYears
                ' The displaced coach stays in CoachList but is left without a team or contract.
                CoachList.Item(TeamList.Item(DefaultTeamID).GetCoachID(1)).TeamID = 0
                CoachList.Item(TeamList.Item(DefaultTeamID).GetCoachID(1)).ContractPerYear = 0
                CoachList.Item(TeamList.Item(DefaultTeamID).GetCoachID(1)).ContractYears = 0
                TeamList.Item(DefaultTeamID).SetCoachID(.CoachID, 1)
                TeamList.Item(DefaultTeamID).HumanOwned = True
            End If
        End With
        ' Adding the coach after the With block means CoachList.Count now includes it, so the next
        ' coach gets the following ID.
        CoachList.Add(NewCoach)
        League.TotalCIDs = League.TotalCIDs + 1
        ' The coach file starts as a copy of user.dat and is named "First Last.coa" in the
        ' league's save folder.
        FileCopy(My.Application.Info.DirectoryPath & "\user.dat", My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\" & NewCoach.GetFirstName & " " & NewCoach.GetLastName & ".coa")
        Dim SavePath As String = My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\" & NewCoach.GetFirstName & " " & NewCoach.GetLastName & ".coa"
        Dim dbsOld As Database
        Dim dbsNew As Database
        ' The coach file is held open during the table copies and closed after them.
        dbsOld = DAODBEngine_definst.OpenDatabase(SavePath, True, False, ";pwd=DATABASE_PASSWORD")
        dbsNew = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\default.dat", True, False)
        ' Each SELECT ... INTO ... IN copies a table from default.dat into the coach file at
        ' SavePath.
        dbsNew.Execute("SELECT [Emails].*INTO[Emails]IN """ & SavePath & """ FROM [Emails]")
        dbsNew.Execute("SELECT [CoachNotes].*INTO[CoachNotes]IN """ & SavePath & """ FROM [CoachNotes]")
        dbsNew.Execute("SELECT [RecruitNotes].*INTO[RecruitNotes]IN """ & SavePath & """ FROM [RecruitNotes]")
        dbsNew.Execute("SELECT [RecruitSkills].*INTO[RecruitSkills]IN """ & SavePath & """ FROM [RecruitSkills]")
        dbsNew.Execute("SELECT [Scouted].*INTO[Scouted]IN """ & SavePath & """ FROM [Scouted]")
        dbsNew.Execute("SELECT [ScoutReport].*INTO[ScoutReport]IN """ & SavePath & """ FROM [ScoutReport]")
        dbsNew.Execute("SELECT [SeasonPrev].*INTO[SeasonPrev]IN """ & SavePath & """ FROM [SeasonPrev]")
        ' A coach's file reads its conference preview from ConfPrev (frmSeasonPreview), as the
        ' coach files made by frmCreate4 and frmRetire hold it.
        dbsNew.Execute("SELECT [SeasonPrev].*INTO[ConfPrev]IN """ & SavePath & """ FROM [SeasonPrev]")
        ' Both databases are closed and their COM objects released before the coach file is copied
        ' again below.
        dbsNew.Close()
        ReleaseComObject(dbsNew)
        dbsOld.Close()
        ReleaseComObject(dbsOld)
        Dim SourcePath As String = My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\" & NewCoach.GetFirstName & " " & NewCoach.GetLastName & ".coa"
        ' A second copy of the finished coach file goes in the saves folder itself, outside the
        ' league folder.
        Dim DestPath As String = My.Application.Info.DirectoryPath & "\saves\" & NewCoach.GetFirstName & " " & NewCoach.GetLastName & ".coa"
        FileCopy(SourcePath, DestPath)
        ' Disabling the save button stops a second save from the same panel, and NewCoach is
        ' cleared the same way cancel clears it.
        butSaveCoach.Enabled = False
        fraAddCoach.Visible = False
        NewCoach = Nothing
    End Sub
End Class
