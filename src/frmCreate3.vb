''' <summary>
''' Builds one coach on a multi-form creator: the form loads every coach from the roster database
''' into the shared CoachList, then appends one blank human coach that the user edits. The user
''' spreads a points total chosen in cmbModel across five current-skill boxes, and a total from
''' cmbPotential across five _POT boxes; ValidateSPMaxim keeps each group's sum within its total.
''' Saving copies the boxes and combos into the CoachList entry at shrCoachID, optionally
''' regenerates the skills with RandomCoach, and derives the reputation values. LoadRosterData must
''' run before ResetCoach, because ResetCoach derives shrCoachID from the list count and appends to
''' the list. blnDisableScriptFlag switches validation off while the combo handlers rewrite the
''' boxes.
''' </summary>
Public Class frmCreate3

    ''' <summary>
    ''' Stays False during Load, so Resize events raised by docking and filling the form do not
    ''' shift the controls again; Load calls FormAlignment once itself.
    ''' </summary>
    Private blnAllowAALRefresh As Boolean 'Check if we can use refresh routine

    ''' <summary>
    ''' Holds the value of the selected cmbModel item (150 to 500). ValidateSPMaxim caps the sum of
    ''' the five current-skill boxes at it, and RandomCoach spends it as the current budget.
    ''' </summary>
    Private shrCoachModel As Short 'The model base with c/o
    ''' <summary>
    ''' Holds the value of the selected cmbPotential item. ValidateSPMaxim caps the five _POT boxes
    ''' at it, and RandomCoach spends it, less the current sum, on the potential slot.
    ''' </summary>
    Private shrCoachPotModel As Short 'The potential base with c/o
    ''' <summary>
    ''' The CoachList key of the coach being edited. ResetCoach sets it just before appending that
    ''' coach; save, RandomCoach and butBrowse all look the coach up through it.
    ''' </summary>
    Private shrCoachID As Short 'The coach ID
    Private intPosition As Short 'the current position
    ''' <summary>
    ''' True means the TextChanged handlers call ValidateSPMaxim. The combo handlers clear it while
    ''' they write all five boxes, so no box gets capped against a half-rewritten set.
    ''' </summary>
    Private blnDisableScriptFlag As Boolean

    ''' <summary>
    ''' These lists back the combos through DataSource, so list order fixes each SelectedIndex.
    ''' ResetCoach's default indexes and the HistoricalRep chain in save both depend on that order.
    ''' </summary>
    Private colCoachModel As New ArrayList
    Private colCoachPotModel As New ArrayList
    Private colAcademics As New ArrayList
    Private colAmbition As New ArrayList
    Private colDiscipline As New ArrayList
    Private colIntegrity As New ArrayList
    Private colTemper As New ArrayList

    Private Sub frmCreate3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Keeps Resize from realigning until the whole Load has finished.
        blnAllowAALRefresh = False

        Me.MdiParent = frmBackground
        Me.Dock = DockStyle.Fill
        ' Aligns once here because the Resize handler skips while the flag is False.
        Call FormAlignment()

        ' The list is emptied so a repeat Load does not duplicate the entries. The binding is
        ' removed before Items.Clear, because WinForms refuses to clear items on a ComboBox that
        ' has a DataSource.
        colAmbition.Clear()
        cmbAmbition.DataSource = Nothing
        cmbAmbition.Items.Clear()
        ' Listed from 5 down to 1, so index 2 is "Average" (value 3), the default ResetCoach
        ' selects.
        colAmbition.Add(New ValueDescriptionPair(5, "Very High"))
        colAmbition.Add(New ValueDescriptionPair(4, "High"))
        colAmbition.Add(New ValueDescriptionPair(3, "Average"))
        colAmbition.Add(New ValueDescriptionPair(2, "Low"))
        colAmbition.Add(New ValueDescriptionPair(1, "Very Low"))
        With cmbAmbition
            .DisplayMember = "Description"
            .ValueMember = "Value"
            ' DataSource is set after the member names, so SelectedValue returns the pair's Value,
            ' which save copies into the coach.
            .DataSource = colAmbition
        End With

        colAcademics.Clear()
        cmbAcademics.DataSource = Nothing
        cmbAcademics.Items.Clear()
        colAcademics.Add(New ValueDescriptionPair(5, "Very High"))
        colAcademics.Add(New ValueDescriptionPair(4, "High"))
        colAcademics.Add(New ValueDescriptionPair(3, "Average"))
        colAcademics.Add(New ValueDescriptionPair(2, "Low"))
        colAcademics.Add(New ValueDescriptionPair(1, "Very Low"))
        With cmbAcademics
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = colAcademics
        End With

        colDiscipline.Clear()
        cmbDiscipline.DataSource = Nothing
        cmbDiscipline.Items.Clear()
        colDiscipline.Add(New ValueDescriptionPair(5, "Very High"))
        colDiscipline.Add(New ValueDescriptionPair(4, "High"))
        colDiscipline.Add(New ValueDescriptionPair(3, "Average"))
        colDiscipline.Add(New ValueDescriptionPair(2, "Low"))
        colDiscipline.Add(New ValueDescriptionPair(1, "Very Low"))
        With cmbDiscipline
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = colDiscipline
        End With


        colIntegrity.Clear()
        cmbIntegrity.DataSource = Nothing
        cmbIntegrity.Items.Clear()
        colIntegrity.Add(New ValueDescriptionPair(5, "Very High"))
        colIntegrity.Add(New ValueDescriptionPair(4, "High"))
        colIntegrity.Add(New ValueDescriptionPair(3, "Average"))
        colIntegrity.Add(New ValueDescriptionPair(2, "Low"))
        colIntegrity.Add(New ValueDescriptionPair(1, "Very Low"))
        With cmbIntegrity
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = colIntegrity
        End With


        colTemper.Clear()
        cmbTemper.DataSource = Nothing
        cmbTemper.Items.Clear()
        ' Temper runs from 1 to 10, so index 4 holds value 5, "(5) Balanced", which ResetCoach
        ' selects.
        colTemper.Add(New ValueDescriptionPair(1, "(1) Relaxed"))
        colTemper.Add(New ValueDescriptionPair(2, "(2)"))
        colTemper.Add(New ValueDescriptionPair(3, "(3)"))
        colTemper.Add(New ValueDescriptionPair(4, "(4)"))
        colTemper.Add(New ValueDescriptionPair(5, "(5) Balanced"))
        colTemper.Add(New ValueDescriptionPair(6, "(6)"))
        colTemper.Add(New ValueDescriptionPair(7, "(7)"))
        colTemper.Add(New ValueDescriptionPair(8, "(8)"))
        colTemper.Add(New ValueDescriptionPair(9, "(9)"))
        colTemper.Add(New ValueDescriptionPair(10, "(10) Extreme"))
        With cmbTemper
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = colTemper
        End With

        colCoachModel.Clear()
        cmbModel.DataSource = Nothing
        cmbModel.Items.Clear()
        ' Each value is a points total spread over the five skills, so 275 gives 55 per skill. The
        ' index order, from 0 for 150 to 6 for 500, is what save's HistoricalRep chain tests.
        colCoachModel.Add(New ValueDescriptionPair(150, "rookie"))
        colCoachModel.Add(New ValueDescriptionPair(200, "amateur"))
        colCoachModel.Add(New ValueDescriptionPair(275, "average"))
        colCoachModel.Add(New ValueDescriptionPair(325, "pro"))
        colCoachModel.Add(New ValueDescriptionPair(375, "veteran"))
        colCoachModel.Add(New ValueDescriptionPair(425, "elite"))
        colCoachModel.Add(New ValueDescriptionPair(500, "custom"))
        With cmbModel
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = colCoachModel
        End With

        colCoachPotModel.Clear()
        cmbPotential.DataSource = Nothing
        cmbPotential.Items.Clear()
        ' Same totals as the model list. ResetCoach selects index 3 (325) here against index 2
        ' (275) there, so the potential starts 50 points above the current total.
        colCoachPotModel.Add(New ValueDescriptionPair(150, "rookie"))
        colCoachPotModel.Add(New ValueDescriptionPair(200, "amateur"))
        colCoachPotModel.Add(New ValueDescriptionPair(275, "average"))
        colCoachPotModel.Add(New ValueDescriptionPair(325, "pro"))
        colCoachPotModel.Add(New ValueDescriptionPair(375, "veteran"))
        colCoachPotModel.Add(New ValueDescriptionPair(425, "elite"))
        colCoachPotModel.Add(New ValueDescriptionPair(500, "custom"))
        With cmbPotential
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = colCoachPotModel
        End With

        ' Replaces CoachList with the roster rows. ResetCoach then appends the editable coach, and
        ' shrCoachID points at that appended coach.
        Call LoadRosterData()
        Call ResetCoach()

        ' From here on, resizing the form realigns the controls.
        blnAllowAALRefresh = True

    End Sub

    Private Sub frmCreate3_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' Skipped during Load, which does its own alignment.
        If blnAllowAALRefresh = True Then
            Call FormAlignment()
        End If

    End Sub

    ''' <summary>
    ''' Centres imgBase vertically against a 591-pixel layout, stretches it to the form width minus
    ''' 209, and moves imgInfo to the same top. Every other control shifts by the same change in
    ''' top, so the layout keeps its relative positions. For example, with a form height of 791,
    ''' imgBase.Top becomes Int(200 / 2) = 100. If it was 0 before, every other control moves down
    ''' 100 pixels.
    ''' </summary>
    Private Sub FormAlignment()

        Dim movevalue As Short
        Dim c As Control

        'If Doing Widescreen Format
        movevalue = imgBase.Top
        ' The top goes negative when the form is shorter than 591, which moves the whole layout
        ' upward.
        imgBase.Top = Int((Me.Height - 591) / 2)
        imgBase.Width = Me.Width - 209
        imgInfo.Top = imgBase.Top
        ' The shift is measured from the previous top, so repeated resizes apply only the new
        ' difference.
        movevalue = imgBase.Top - movevalue
        For Each c In Me.Controls

            ' Both images are placed directly above, so they are left out of the shift.
            If c.Name = "imgBase" Or c.Name = "imgInfo" Then

            Else

                c.Top = c.Top + movevalue

            End If

        Next 'to next control

    End Sub

    ''' <summary>
    ''' Discards all three shared data lists and closes every creator form, ending the whole
    ''' creation flow.
    ''' </summary>
    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click

        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")

        'Unload Data Arraylists
        TeamList = Nothing
        CoachList = Nothing
        ConferenceList = Nothing

        'Close all Creator Forms
        frmCreate.Close()
        frmCreate2.Close()
        frmCreate4.Close()

        Me.Close()

    End Sub

    ''' <summary>
    ''' Drops only CoachList and leaves the team and conference lists for the earlier step.
    ''' LoadRosterData rebuilds CoachList whenever this form loads again.
    ''' </summary>
    Private Sub butBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBack.Click

        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")

        'Unload Data Arraylist
        CoachList = Nothing

        Me.Close()

    End Sub

    ''' <summary>
    ''' Opens the next step and keeps this form open. Only a successful save enables the button.
    ''' </summary>
    Private Sub butNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butNext.Click

        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")

        'LOAD NEW FORM HERE
        frmCreate4.Show()

    End Sub

    ''' <summary>
    ''' Rejects incomplete input, then writes the form values into the CoachList entry at
    ''' shrCoachID, optionally randomises its skills, and sets both reputations. It also changes the
    ''' buttons so the same slot cannot be saved twice.
    ''' </summary>
    Private Sub butSaveCoach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSaveCoach.Click

        Dim objCoach As clsCoach

        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")

        'Validate Information Before Saving Coach
        If txtFirstName.Text = "" Or txtFirstName.Text = " " Then
            MsgBox("You need to give your coach a first name!")
            Exit Sub
        ElseIf txtLastName.Text = "" Or txtLastName.Text = " " Then
            MsgBox("You need to give your coach a last name!")
            Exit Sub
        ElseIf (txtFirstName.Text & txtLastName.Text).IndexOfAny(System.IO.Path.GetInvalidFileNameChars()) >= 0 Or (txtFirstName.Text & txtLastName.Text).IndexOfAny(New Char() {"\"c, """"c}) >= 0 Then
            MsgBox("Your coach's name contains characters that cannot be used in a file name!")
            Exit Sub
        ElseIf txtAge.Text = "" Or txtAge.Text = " " Or txtAge.Text = "0" Then
            MsgBox("You need to give your coach an age!")
            Exit Sub
        End If

        ' clsCoach is a class, so the With block below changes the entry stored in the list, not a
        ' copy.
        objCoach = CoachList.Item(shrCoachID)

        'Add 2nd Layer Items for Editing
        With objCoach
            ' The combos are bound to value/description pairs, so SelectedValue gives the numeric
            ' rating, for example 3 for "Average".
            .Academics = cmbAcademics.SelectedValue
            .Ambition = cmbAmbition.SelectedValue
            .AlmaMater = 0
            .CareerEarnings = 0
            ' Val reads the leading number and returns 0 for text with no number, so a bad entry
            ' is stored as 0.
            .CoachAge = Val(txtAge.Text)
            .CrashDefReb = Val(txtDefCrash.Text)
            .CrashOffReb = Val(txtOffCrash.Text)
            .DefIntesity = Val(txtDefIntensity.Text)
            .Discipline = cmbDiscipline.SelectedValue
            .FireRating = 10
            .FullCtD = Val(txtFullCtD.Text)
            .Integrity = cmbIntegrity.SelectedValue
            .SetFirstName(txtFirstName.Text)
            .SetLastName(txtLastName.Text)
            .SetCoachPassword(txtPassword.Text)

            ' Slot 1 takes each current box and slot 2 the matching _POT box. txtEvalPot and its
            ' _POT twin feed the scouting skill.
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

            ' RandomCoach reloads the totals from the combos and rewrites both skill slots of the
            ' CoachList entry at shrCoachID. The entered skill values set above are then replaced
            ' for that entry.
            If chkRandom.CheckState = CheckState.Checked Then
                shrCoachModel = cmbModel.SelectedValue
                shrCoachPotModel = cmbPotential.SelectedValue
                Call RandomCoach()
            End If

            ' Maps the current skill sum (0 to 500) onto 0 to 20, truncated. For example, a sum of
            ' 275 gives Int(275 / 500 * 20) = 11, and 500 gives 20.
            .CurrentRep = Int((.GetOffSkill(1) + .GetDefSkill(1) + .GetDevPlayer(1) + .GetRecruiting(1) + .GetScouting(1)) / 500 * 20)


            ' Each preset index gets a fixed HistoricalRep. The custom entry (index 6) applies the
            ' same thresholds to the actual current sum instead, so a sum of 300 falls at or below
            ' 325 and gets 37, and anything above 425 gets 70.
            If cmbModel.SelectedIndex = 0 Then '150

                .HistoricalRep = 4

            ElseIf cmbModel.SelectedIndex = 1 Then '200

                .HistoricalRep = 12

            ElseIf cmbModel.SelectedIndex = 2 Then '275

                .HistoricalRep = 29

            ElseIf cmbModel.SelectedIndex = 3 Then '325

                .HistoricalRep = 37

            ElseIf cmbModel.SelectedIndex = 4 Then '375

                .HistoricalRep = 50

            ElseIf cmbModel.SelectedIndex = 5 Then '425

                .HistoricalRep = 63

            ElseIf cmbModel.SelectedIndex = 6 Then '500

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

        End With

        ' Only multiplayer leagues may add another coach. Save stays disabled until Add creates a
        ' fresh slot, so each slot is saved once.
        If League.IsMPLeague = True Then
            butAddCoach.Enabled = True
        Else
            butAddCoach.Enabled = False
        End If
        butSaveCoach.Enabled = False
        butNext.Enabled = True

    End Sub

    ''' <summary>
    ''' Re-enables save and, through ResetCoach, appends another blank coach; shrCoachID then moves
    ''' to that new entry.
    ''' </summary>
    Private Sub butAddCoach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAddCoach.Click

        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' Add is disabled until the new slot has been saved.
        butAddCoach.Enabled = False
        butSaveCoach.Enabled = True

        Call ResetCoach()

    End Sub

    ''' <summary>
    ''' Rebuilds CoachList from the Coaches table of the roster file named on frmCreate. Each row
    ''' becomes a computer-run coach with a fresh UniqueCID from the league counter.
    ''' </summary>
    Private Sub LoadRosterData()

        'Code from Original Add New Coach to Run Dynasty
        'INCOMPATIBLE WITH CURRENT CBH ATTS

        Dim tempDB As DAO.Database
        Dim SQLmain As String
        Dim tempRS As DAO.Recordset
        Dim rand As Short

        SQLmain = frmCreate.txtRosterSource.Text
        ' The third argument opens the file read-only, since this routine only reads from it.
        tempDB = DAODBEngine_definst.OpenDatabase(SQLmain, True, True)

        CoachList = New clsCoachList
        Dim tempCoach As New clsCoach

        ' Rows arrive in ascending CoachID order, so the list order follows the database ids.
        tempRS = tempDB.OpenRecordset("SELECT * FROM Coaches ORDER BY CoachID ")
        Do While Not tempRS.EOF
            ' A new object is made for every row; reusing one object would put the same reference
            ' in the list for every row.
            tempCoach = New clsCoach

            With tempCoach

                .Academics = tempRS.Fields("Academics").Value
                .AllAmericanPlayers = tempRS.Fields("AllAmericanPlayers").Value
                .AllConfPlayers = tempRS.Fields("AllConfPlayers").Value
                .Ambition = tempRS.Fields("Ambition").Value
                .CareerEarnings = 0
                .Championships = tempRS.Fields("MainTourneyChamps").Value
                .CoachAge = tempRS.Fields("Age").Value
                .CoachExperience = tempRS.Fields("Experience").Value
                .CoachID = tempRS.Fields("CoachID").Value
                .CoachLosses = tempRS.Fields("Losses").Value
                .CoachWins = tempRS.Fields("Wins").Value
                .ConfChamps = tempRS.Fields("ConfTourneyChamp").Value
                .ConfCOY = tempRS.Fields("ConfCOY").Value
                .ContractPerYear = tempRS.Fields("ContractPer").Value
                .ContractYears = tempRS.Fields("ContractYears").Value
                .CrashDefReb = tempRS.Fields("DefCrash").Value
                .CrashOffReb = tempRS.Fields("OffCrash").Value
                .CurrentRep = tempRS.Fields("CurrentRep").Value
                .DefIntesity = tempRS.Fields("DefIntensity").Value

                ' Rnd returns a value in [0, 1), so Destiny falls between 1 and 200.
                .Destiny = Int(Rnd() * 200) + 1
                .DevPoints = 0
                .Discipline = tempRS.Fields("Discipline").Value
                .DraftedPlayers = tempRS.Fields("ProPlayers").Value
                .Final4s = tempRS.Fields("Final4s").Value
                .FireRating = tempRS.Fields("Goodwill").Value
                .FullCtD = tempRS.Fields("FullCourtD").Value
                .HistoricalRep = tempRS.Fields("HistoricalRep").Value
                .Integrity = tempRS.Fields("Integrity").Value
                ' Roster coaches are computer-run; only the coach from ResetCoach is marked human.
                .IsHuman = False
                .IsProtege = False
                .Level = tempRS.Fields("Level").Value
                .MainDef = tempRS.Fields("MainDef").Value
                .MainPress = tempRS.Fields("MainPress").Value
                .MainTournAppear = tempRS.Fields("MainTourneyAppear").Value
                .Mentor = tempRS.Fields("Mentor").Value
                .NationalCOY = tempRS.Fields("NationalCOY").Value
                .NationalPOYs = tempRS.Fields("NationalPOYs").Value
                .TransOff = tempRS.Fields("OffFreedom").Value
                ' The two offence shares always add to 100; for example, OffFreedom 30 gives
                ' NormalOff 70.
                .NormalOff = 100 - (.TransOff)
                .OffFocus = tempRS.Fields("OffFocus").Value
                .OffPace = tempRS.Fields("OffPace").Value
                .PlayerPref = tempRS.Fields("PlayerPref").Value
                .Rotation = tempRS.Fields("Rotation").Value
                .RecPoints = 0
                .ScoutPoints = 0
                .SecondTournAppear = tempRS.Fields("SecondTourneyAppear").Value
                .SecondTournChamps = tempRS.Fields("SecondTourneyChamps").Value
                .ThirdTournAppear = tempRS.Fields("ThirdTourneyAppear").Value
                .ThirdTournChamps = tempRS.Fields("ThirdTourneyChamps").Value
                .SetFirstName(tempRS.Fields("FirstName").Value)
                .SetLastName(tempRS.Fields("LastName").Value)
                .SetCoachPassword("password")
                ' Picks a photo name from "1.jpg" to "121.jpg".
                rand = Int(Rnd() * 121) + 1
                .SetCoachPhoto(rand & ".jpg")
                .SetDefSkill(tempRS.Fields("Defense").Value, 1)
                .SetDevPlayer(tempRS.Fields("DevPlayers").Value, 1)
                .SetOffSkill(tempRS.Fields("Offense").Value, 1)
                .SetRecruiting(tempRS.Fields("Recruiting").Value, 1)
                .SetScouting(tempRS.Fields("Scouting").Value, 1)
                .SetDefSkill(tempRS.Fields("Defense_POT").Value, 2)
                .SetDevPlayer(tempRS.Fields("DevPlayers_POT").Value, 2)
                .SetOffSkill(tempRS.Fields("Offense_POT").Value, 2)
                .SetRecruiting(tempRS.Fields("Recruiting_POT").Value, 2)
                .SetScouting(tempRS.Fields("Scouting_POT").Value, 2)
                .Sweet16s = tempRS.Fields("Sweet16s").Value
                .TeamID = tempRS.Fields("TeamID").Value
                .Temper = tempRS.Fields("Temper").Value
                .TwentyWinSeasons = tempRS.Fields("TwentyWins").Value
                ' The ids follow the league counter, which goes up after each Add at the end of
                ' the loop, so every loaded coach gets the next number in turn.
                .UniqueCID = League.TotalCIDs + 1
                .ZoneD = tempRS.Fields("ZoneUse").Value

            End With

            CoachList.Add(tempCoach)

            League.TotalCIDs = League.TotalCIDs + 1

            tempRS.MoveNext()
        Loop

        ' The recordset is closed before the database that owns it.
        tempRS.Close()
        tempDB.Close()

    End Sub

    ''' <summary>
    ''' Appends a blank human coach to CoachList and points shrCoachID at it. It then puts every
    ''' input back to its default and restores the even skill split through the combo handlers.
    ''' </summary>
    Private Sub ResetCoach()

        'RESET COACH INTO DEFAULT  VALUES

        Dim c As Integer
        Dim objCoach As New clsCoach
        ' Unchecking also fires the checkbox handler; picCover is hidden directly as well.
        chkRandom.CheckState = CheckState.Unchecked
        picCover.Visible = False

        ' Each assignment fires its TextChanged handler, which updates the bar width and, if the
        ' flag is set, re-runs validation.
        txtEvalOff.Text = "0"
        txtEvalDef.Text = "0"
        txtEvalPot.Text = "0"
        txtRecruit.Text = "0"
        txtDevPlayers.Text = "0"
        txtEvalOff_POT.Text = "0"
        txtEvalDef_POT.Text = "0"
        txtEvalPot_POT.Text = "0"
        txtRecruit_POT.Text = "0"
        txtDevPlayers_POT.Text = "0"

        ' Style values run from 1 to 10, so 5 is the midpoint.
        txtDefCrash.Text = "5"
        txtDefIntensity.Text = "5"
        txtFullCtD.Text = "5"
        txtOffCrash.Text = "5"
        txtOffPace.Text = "5"
        txtPlayerPref.Text = "5"
        txtRotation.Text = "5"
        txtZoneD.Text = "5"

        'BASE LEVEL AND POT LEVEL FOR COACH
        shrCoachID = 1 + CoachList.Count

        'OBJCOACH STORAGE
        objCoach = New clsCoach
        ' The key is computed before the Add, so it names the entry about to be appended.
        With objCoach
            ' Dynasty Attributes
            .Academics = 3
            .AllAmericanPlayers = 0
            .AllConfPlayers = 0
            .Ambition = 3
            .Championships = 0
            .CoachAge = 35
            .CoachExperience = 0
            .CoachID = shrCoachID
            .CoachLosses = 0
            .CoachWins = 0
            .ConfChamps = 0
            .ConfCOY = 0
            .ContractPerYear = 0
            .ContractYears = 0
            .CurrentRep = 0
            .Discipline = 3
            .Destiny = Int(Rnd() * 200) + 1
            .DevPoints = 0
            .DraftedPlayers = 0
            .Final4s = 0
            .FireRating = 10
            .HistoricalRep = 0
            .Integrity = 3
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
            .ThirdTournAppear = 0
            .ThirdTournChamps = 0
            .SetFirstName("Firstname")
            .SetLastName("Lastname")
            .SetCoachPassword("password")
            .SetCoachPhoto("default.jpg")
            ' Both skill slots, 1 (current) and 2 (potential), start at zero.
            For c = 1 To 2
                .SetDefSkill(0, c)
                .SetDevPlayer(0, c)
                .SetOffSkill(0, c)
                .SetRecruiting(0, c)
                .SetScouting(0, c)
            Next
            .ScoutPoints = 0
            .Sweet16s = 0
            .TeamID = 0
            .Temper = 5
            .TransOff = 50
            .TwentyWinSeasons = 0
            ' Takes the next league id; the counter is raised right after the Add below, so the
            ' next coach gets a new one.
            .UniqueCID = League.TotalCIDs + 1

            ' Dynasty Hidden Attributes
            .CrashDefReb = 5
            .CrashOffReb = 5
            .DefIntesity = 5
            .FullCtD = 5
            .OffPace = 5
            .PlayerPref = 5
            .Rotation = 5
            .ZoneD = 5

        End With

        ' The list now holds this coach under shrCoachID, where save, RandomCoach and the photo
        ' browser look for it.
        CoachList.Add(objCoach)
        League.TotalCIDs = League.TotalCIDs + 1

        'RESET COACH 1 AND POT LEVEL TO 0
        shrCoachModel = 0
        shrCoachPotModel = 0

        'CLEAR ENTRIES
        txtFirstName.Text = ""
        txtLastName.Text = ""
        ' The number is converted to the text "35" on assignment.
        txtAge.Text = 35
        ' A password is only editable in multiplayer leagues; otherwise save stores whatever the
        ' box holds.
        If League.IsMPLeague = True Then
            txtPassword.Enabled = True
        Else
            txtPassword.Enabled = False
        End If

        ' The new bitmap goes in first and the old one is disposed after it, so the control never
        ' shows a disposed image. Disposing also releases the file that Bitmap.FromFile keeps
        ' open.
        Dim imgOld As System.Drawing.Image = imgCoach.Image
        imgCoach.Image = System.Drawing.Bitmap.FromFile(League.GetCoachPhotoPath & "default.jpg")
        If imgOld IsNot Nothing Then imgOld.Dispose()


        'Reset All Combo to High/Average/Balanced
        cmbAmbition.SelectedIndex = 2
        cmbAcademics.SelectedIndex = 2
        cmbDiscipline.SelectedIndex = 2
        cmbIntegrity.SelectedIndex = 2
        ' Index 2 is 275 for the current total and index 3 is 325 for the potential total.
        cmbModel.SelectedIndex = 2
        cmbPotential.SelectedIndex = 3
        ' Called directly because setting an index that is already selected raises no
        ' SelectedIndexChanged. Without the call, the boxes zeroed above would stay at 0 instead
        ' of the 55 and 65 splits.
        Call cmbModel_SelectedIndexChanged(cmbModel, EventArgs.Empty)
        Call cmbPotential_SelectedIndexChanged(cmbPotential, EventArgs.Empty)
        ' Index 4 is value 5, "(5) Balanced".
        cmbTemper.SelectedIndex = 4

    End Sub

    ''' <summary>
    ''' Rewrites both skill slots of the coach at shrCoachID. The current slot starts at 20 per
    ''' skill and receives the rest of shrCoachModel through a random pattern and then a percentage
    ''' split. The potential slot starts as a copy of the current one and receives shrCoachPotModel
    ''' minus the current sum in the same way. Both slots are then capped at 100.
    ''' </summary>
    Private Sub RandomCoach()

        Dim statlvls(5) As Short
        Dim rand As Short
        Dim sumlvl As Short

        Dim c As Short
        Dim objCoach As clsCoach

        ' The same entry that save is filling in.
        objCoach = CoachList.Item(shrCoachID)

        'BASE LEVEL
        sumlvl = shrCoachModel

        'INITALIZE RANDOM STATS
        objCoach.SetDefSkill(20, 1)
        objCoach.SetDevPlayer(20, 1)
        objCoach.SetOffSkill(20, 1)
        objCoach.SetRecruiting(20, 1)
        objCoach.SetScouting(20, 1)
        ' The five base values of 20 use 100 points; for example, a 275 total leaves 175 to hand
        ' out.
        sumlvl = sumlvl - 100

        ' rand runs from 1 to 100. 1-5 splits everything evenly; 6-10, 11-15, 16-20, 21-25 and
        ' 26-30 put up to 40 into defence, development, offence, recruiting and scouting; anything
        ' higher adds 10 to all five.
        rand = Int(Rnd() * 100) + 1

        If rand <= 5 Then
            ' Each skill gets a truncated fifth and the remainder of up to 4 points is dropped.
            ' For example, 175 gives 35 each, so each skill ends at 55.
            objCoach.SetDefSkill(objCoach.GetDefSkill(1) + Int(sumlvl * 0.2), 1)
            objCoach.SetDevPlayer(objCoach.GetDevPlayer(1) + Int(sumlvl * 0.2), 1)
            objCoach.SetOffSkill(objCoach.GetOffSkill(1) + Int(sumlvl * 0.2), 1)
            objCoach.SetRecruiting(objCoach.GetRecruiting(1) + Int(sumlvl * 0.2), 1)
            objCoach.SetScouting(objCoach.GetScouting(1) + Int(sumlvl * 0.2), 1)
            sumlvl = 0
        ElseIf rand <= 10 Then
            ' With fewer than 40 points left, the whole rest goes to this one skill and nothing is
            ' left for the split.
            If sumlvl >= 40 Then
                objCoach.SetDefSkill(objCoach.GetDefSkill(1) + 40, 1)
                sumlvl = sumlvl - 40
            Else
                objCoach.SetDefSkill(objCoach.GetDefSkill(1) + sumlvl, 1)
                sumlvl = 0
            End If
        ElseIf rand <= 15 Then
            If sumlvl >= 40 Then
                objCoach.SetDevPlayer(objCoach.GetDevPlayer(1) + 40, 1)
                sumlvl = sumlvl - 40
            Else
                objCoach.SetDevPlayer(objCoach.GetDevPlayer(1) + sumlvl, 1)
                sumlvl = 0
            End If
        ElseIf rand <= 20 Then
            If sumlvl >= 40 Then
                objCoach.SetOffSkill(objCoach.GetOffSkill(1) + 40, 1)
                sumlvl = sumlvl - 40
            Else
                objCoach.SetOffSkill(objCoach.GetOffSkill(1) + sumlvl, 1)
                sumlvl = 0
            End If
        ElseIf rand <= 25 Then
            If sumlvl >= 40 Then
                objCoach.SetRecruiting(objCoach.GetRecruiting(1) + 40, 1)
                sumlvl = sumlvl - 40
            Else
                objCoach.SetRecruiting(objCoach.GetRecruiting(1) + sumlvl, 1)
                sumlvl = 0
            End If
        ElseIf rand <= 30 Then
            If sumlvl >= 40 Then
                objCoach.SetScouting(objCoach.GetScouting(1) + 40, 1)
                sumlvl = sumlvl - 40
            Else
                objCoach.SetScouting(objCoach.GetScouting(1) + sumlvl, 1)
                sumlvl = 0
            End If
        Else
            ' This branch needs 50 points for 10 each; with fewer left, it falls back to even
            ' fifths.
            If sumlvl >= 50 Then
                objCoach.SetDefSkill(objCoach.GetDefSkill(1) + 10, 1)
                objCoach.SetDevPlayer(objCoach.GetDevPlayer(1) + 10, 1)
                objCoach.SetOffSkill(objCoach.GetOffSkill(1) + 10, 1)
                objCoach.SetRecruiting(objCoach.GetRecruiting(1) + 10, 1)
                objCoach.SetScouting(objCoach.GetScouting(1) + 10, 1)
                sumlvl = sumlvl - 50
            Else
                objCoach.SetDefSkill(objCoach.GetDefSkill(1) + Int(sumlvl * 0.2), 1)
                objCoach.SetDevPlayer(objCoach.GetDevPlayer(1) + Int(sumlvl * 0.2), 1)
                objCoach.SetOffSkill(objCoach.GetOffSkill(1) + Int(sumlvl * 0.2), 1)
                objCoach.SetRecruiting(objCoach.GetRecruiting(1) + Int(sumlvl * 0.2), 1)
                objCoach.SetScouting(objCoach.GetScouting(1) + Int(sumlvl * 0.2), 1)
                sumlvl = 0
            End If
        End If

        ' The leftover points are split by percentages held in statlvls. Index 1 is recruiting, 2
        ' offence, 3 defence, 4 development and 5 scouting; index 0 is not used.
        If sumlvl > 0 Then

            For c = 1 To 5
                statlvls(c) = 0
            Next c

            ' Recruiting draws first, between 15 and 80 percent.
            rand = Int(Rnd() * 66) + 15

            ' If the draw would take recruiting past 95, the percentage is cut to what lands on
            ' 95. For example, at 30 with 125 points left and a draw of 60: 30 + 75 = 105, so the
            ' share becomes Int(65 / 125 * 100) = 52.
            If objCoach.GetRecruiting(1) + Int((rand / 100) * sumlvl) <= 95 Then
                statlvls(1) = rand
            Else
                statlvls(1) = Int(((95 - objCoach.GetRecruiting(1)) / sumlvl) * 100)
            End If

            rand = Int(Rnd() * 100) + 1

            ' A coin flip decides whether offence or defence draws first. The first draws between
            ' 1 and 90 minus the recruiting share; the second draws from whatever stays below 100.
            If rand <= 50 Then
                rand = Int(Rnd() * (100 - statlvls(1) - 10)) + 1
                If objCoach.GetOffSkill(1) + Int((rand / 100) * sumlvl) <= 95 Then
                    statlvls(2) = rand
                Else
                    statlvls(2) = Int(((95 - objCoach.GetOffSkill(1)) / sumlvl) * 100)
                End If
                rand = Int(Rnd() * (100 - statlvls(1) - statlvls(2))) + 1
                If objCoach.GetDefSkill(1) + Int((rand / 100) * sumlvl) <= 95 Then
                    statlvls(3) = rand
                Else
                    statlvls(3) = Int(((95 - objCoach.GetDefSkill(1)) / sumlvl) * 100)
                End If
            Else
                rand = Int(Rnd() * (100 - statlvls(1) - 10)) + 1
                If objCoach.GetDefSkill(1) + Int((rand / 100) * sumlvl) <= 95 Then
                    statlvls(3) = rand
                Else
                    statlvls(3) = Int(((95 - objCoach.GetDefSkill(1)) / sumlvl) * 100)
                End If
                rand = Int(Rnd() * (100 - statlvls(1) - statlvls(3))) + 1
                If objCoach.GetOffSkill(1) + Int((rand / 100) * sumlvl) <= 95 Then
                    statlvls(2) = rand
                Else
                    statlvls(2) = Int(((95 - objCoach.GetOffSkill(1)) / sumlvl) * 100)
                End If
            End If

            ' Development draws between 1 and the percentage still unassigned.
            rand = Int(Rnd() * (100 - statlvls(1) - statlvls(2) - statlvls(3))) + 1
            If objCoach.GetDevPlayer(1) + Int((rand / 100) * sumlvl) <= 95 Then
                statlvls(4) = rand
            Else
                statlvls(4) = Int(((95 - objCoach.GetDevPlayer(1)) / sumlvl) * 100)
            End If

            ' Scouting takes whatever is left to reach 100, subject to the same 95 limit.
            rand = 100 - statlvls(1) - statlvls(2) - statlvls(3) - statlvls(4)
            If objCoach.GetScouting(1) + Int((rand / 100) * sumlvl) <= 95 Then
                statlvls(5) = rand
            Else
                statlvls(5) = Int(((95 - objCoach.GetScouting(1)) / sumlvl) * 100)
            End If

            ' Percentage freed by the 95 limits goes back as truncated fifths to all five skills.
            ' This can push a skill past 95; the caps to 100 below catch anything beyond that.
            rand = 100 - statlvls(1) - statlvls(2) - statlvls(3) - statlvls(4) - statlvls(5)
            If rand > 0 Then
                statlvls(1) = statlvls(1) + Int(rand * 0.2)
                statlvls(2) = statlvls(2) + Int(rand * 0.2)
                statlvls(3) = statlvls(3) + Int(rand * 0.2)
                statlvls(4) = statlvls(4) + Int(rand * 0.2)
                statlvls(5) = statlvls(5) + Int(rand * 0.2)
            End If

            ' Each share is applied as a truncated fraction of the leftover, so the skill sum can
            ' come out a few points under the total.
            objCoach.SetDefSkill(objCoach.GetDefSkill(1) + Int(sumlvl * (statlvls(3) / 100)), 1)
            objCoach.SetDevPlayer(objCoach.GetDevPlayer(1) + Int(sumlvl * (statlvls(4) / 100)), 1)
            objCoach.SetOffSkill(objCoach.GetOffSkill(1) + Int(sumlvl * (statlvls(2) / 100)), 1)
            objCoach.SetRecruiting(objCoach.GetRecruiting(1) + Int(sumlvl * (statlvls(1) / 100)), 1)
            objCoach.SetScouting(objCoach.GetScouting(1) + Int(sumlvl * (statlvls(5) / 100)), 1)
            sumlvl = 0

        End If

        ' No current skill may exceed 100, whatever the budget and the split did.
        If objCoach.GetDefSkill(1) > 100 Then objCoach.SetDefSkill(100, 1)
        If objCoach.GetDevPlayer(1) > 100 Then objCoach.SetDevPlayer(100, 1)
        If objCoach.GetOffSkill(1) > 100 Then objCoach.SetOffSkill(100, 1)
        If objCoach.GetRecruiting(1) > 100 Then objCoach.SetRecruiting(100, 1)
        If objCoach.GetScouting(1) > 100 Then objCoach.SetScouting(100, 1)


        'NOW DO POT
        sumlvl = shrCoachPotModel

        'INITALIZE

        objCoach.SetDefSkill(objCoach.GetDefSkill(1), 2)
        ' The potential slot starts equal to the current one, so the potential budget is only the
        ' points above the current sum.
        objCoach.SetDevPlayer(objCoach.GetDevPlayer(1), 2)
        objCoach.SetOffSkill(objCoach.GetOffSkill(1), 2)
        objCoach.SetRecruiting(objCoach.GetRecruiting(1), 2)
        objCoach.SetScouting(objCoach.GetScouting(1), 2)
        ' For example, a potential total of 325 against a current sum of 275 leaves 50. A
        ' potential total below the current sum makes this negative; the branches below then add
        ' that negative amount or its fifths, and the split is skipped because sumlvl is set to 0.
        sumlvl = sumlvl - (objCoach.GetDefSkill(1) + objCoach.GetDevPlayer(1) + objCoach.GetOffSkill(1) + objCoach.GetRecruiting(1) + objCoach.GetScouting(1))
        ' The same branch table as the current pass, now applied to slot 2.
        rand = Int(Rnd() * 100) + 1

        If rand <= 5 Then
            objCoach.SetDefSkill(objCoach.GetDefSkill(2) + Int(sumlvl * 0.2), 2)
            objCoach.SetDevPlayer(objCoach.GetDevPlayer(2) + Int(sumlvl * 0.2), 2)
            objCoach.SetOffSkill(objCoach.GetOffSkill(2) + Int(sumlvl * 0.2), 2)
            objCoach.SetRecruiting(objCoach.GetRecruiting(2) + Int(sumlvl * 0.2), 2)
            objCoach.SetScouting(objCoach.GetScouting(2) + Int(sumlvl * 0.2), 2)
            sumlvl = 0
        ElseIf rand <= 10 Then
            If sumlvl >= 40 Then
                objCoach.SetDefSkill(objCoach.GetDefSkill(2) + 40, 2)
                sumlvl = sumlvl - 40
            Else
                objCoach.SetDefSkill(objCoach.GetDefSkill(2) + sumlvl, 2)
                sumlvl = 0
            End If
        ElseIf rand <= 15 Then
            If sumlvl >= 40 Then
                objCoach.SetDevPlayer(objCoach.GetDevPlayer(2) + 40, 2)
                sumlvl = sumlvl - 40
            Else
                objCoach.SetDevPlayer(objCoach.GetDevPlayer(2) + sumlvl, 2)
                sumlvl = 0
            End If
        ElseIf rand <= 20 Then
            If sumlvl >= 40 Then
                objCoach.SetOffSkill(objCoach.GetOffSkill(2) + 40, 2)
                sumlvl = sumlvl - 40
            Else
                objCoach.SetOffSkill(objCoach.GetOffSkill(2) + sumlvl, 2)
                sumlvl = 0
            End If
        ElseIf rand <= 25 Then
            If sumlvl >= 40 Then
                objCoach.SetRecruiting(objCoach.GetRecruiting(2) + 40, 2)
                sumlvl = sumlvl - 40
            Else
                objCoach.SetRecruiting(objCoach.GetRecruiting(2) + sumlvl, 2)
                sumlvl = 0
            End If
        ElseIf rand <= 30 Then
            If sumlvl >= 40 Then
                objCoach.SetScouting(objCoach.GetScouting(2) + 40, 2)
                sumlvl = sumlvl - 40
            Else
                objCoach.SetScouting(objCoach.GetScouting(2) + sumlvl, 2)
                sumlvl = 0
            End If
        Else
            If sumlvl >= 50 Then
                objCoach.SetDefSkill(objCoach.GetDefSkill(2) + 10, 2)
                objCoach.SetDevPlayer(objCoach.GetDevPlayer(2) + 10, 2)
                objCoach.SetOffSkill(objCoach.GetOffSkill(2) + 10, 2)
                objCoach.SetRecruiting(objCoach.GetRecruiting(2) + 10, 2)
                objCoach.SetScouting(objCoach.GetScouting(2) + 10, 2)
                sumlvl = sumlvl - 50
            Else
                objCoach.SetDefSkill(objCoach.GetDefSkill(2) + Int(sumlvl * 0.2), 2)
                objCoach.SetDevPlayer(objCoach.GetDevPlayer(2) + Int(sumlvl * 0.2), 2)
                objCoach.SetOffSkill(objCoach.GetOffSkill(2) + Int(sumlvl * 0.2), 2)
                objCoach.SetRecruiting(objCoach.GetRecruiting(2) + Int(sumlvl * 0.2), 2)
                objCoach.SetScouting(objCoach.GetScouting(2) + Int(sumlvl * 0.2), 2)
                sumlvl = 0
            End If
        End If


        ' As in the current pass, this split runs only when points are left over.
        If sumlvl > 0 Then

            ' Percentages left over from the current pass are cleared before the new split.
            For c = 1 To 5
                statlvls(c) = 0
            Next c

            ' The same 15 to 80 percent recruiting draw, checked against the potential value.
            rand = Int(Rnd() * 66) + 15

            If objCoach.GetRecruiting(2) + Int((rand / 100) * sumlvl) <= 95 Then
                statlvls(1) = rand
            Else
                statlvls(1) = Int(((95 - objCoach.GetRecruiting(2)) / sumlvl) * 100)
            End If

            rand = Int(Rnd() * 100) + 1

            If rand <= 50 Then
                rand = Int(Rnd() * (100 - statlvls(1) - 10)) + 1
                If objCoach.GetOffSkill(2) + Int((rand / 100) * sumlvl) <= 95 Then
                    statlvls(2) = rand
                Else
                    statlvls(2) = Int(((95 - objCoach.GetOffSkill(2)) / sumlvl) * 100)
                End If
                rand = Int(Rnd() * (100 - statlvls(1) - statlvls(2))) + 1
                If objCoach.GetDefSkill(2) + Int((rand / 100) * sumlvl) <= 95 Then
                    statlvls(3) = rand
                Else
                    statlvls(3) = Int(((95 - objCoach.GetDefSkill(2)) / sumlvl) * 100)
                End If
            Else
                rand = Int(Rnd() * (100 - statlvls(1) - 10)) + 1
                If objCoach.GetDefSkill(2) + Int((rand / 100) * sumlvl) <= 95 Then
                    statlvls(3) = rand
                Else
                    statlvls(3) = Int(((95 - objCoach.GetDefSkill(2)) / sumlvl) * 100)
                End If
                rand = Int(Rnd() * (100 - statlvls(1) - statlvls(3))) + 1
                If objCoach.GetOffSkill(2) + Int((rand / 100) * sumlvl) <= 95 Then
                    statlvls(2) = rand
                Else
                    statlvls(2) = Int(((95 - objCoach.GetOffSkill(2)) / sumlvl) * 100)
                End If
            End If

            rand = Int(Rnd() * (100 - statlvls(1) - statlvls(2) - statlvls(3))) + 1
            ' The 95 limit is checked against the potential slot values in every step of this
            ' split.
            If objCoach.GetDevPlayer(2) + Int((rand / 100) * sumlvl) <= 95 Then
                statlvls(4) = rand
            Else
                statlvls(4) = Int(((95 - objCoach.GetDevPlayer(2)) / sumlvl) * 100)
            End If

            rand = 100 - statlvls(1) - statlvls(2) - statlvls(3) - statlvls(4)
            If objCoach.GetScouting(2) + Int((rand / 100) * sumlvl) <= 95 Then
                statlvls(5) = rand
            Else
                statlvls(5) = Int(((95 - objCoach.GetScouting(2)) / sumlvl) * 100)
            End If

            ' Any percentage freed by the 95 limits is again returned as truncated fifths.
            rand = 100 - statlvls(1) - statlvls(2) - statlvls(3) - statlvls(4) - statlvls(5)
            If rand > 0 Then
                statlvls(1) = statlvls(1) + Int(rand * 0.2)
                statlvls(2) = statlvls(2) + Int(rand * 0.2)
                statlvls(3) = statlvls(3) + Int(rand * 0.2)
                statlvls(4) = statlvls(4) + Int(rand * 0.2)
                statlvls(5) = statlvls(5) + Int(rand * 0.2)
            End If

            ' Potential shares are applied to slot 2 from the leftover potential budget.
            objCoach.SetDefSkill(objCoach.GetDefSkill(2) + Int(sumlvl * (statlvls(3) / 100)), 2)
            objCoach.SetDevPlayer(objCoach.GetDevPlayer(2) + Int(sumlvl * (statlvls(4) / 100)), 2)
            objCoach.SetOffSkill(objCoach.GetOffSkill(2) + Int(sumlvl * (statlvls(2) / 100)), 2)
            objCoach.SetRecruiting(objCoach.GetRecruiting(2) + Int(sumlvl * (statlvls(1) / 100)), 2)
            objCoach.SetScouting(objCoach.GetScouting(2) + Int(sumlvl * (statlvls(5) / 100)), 2)
            sumlvl = 0

        End If

        ' Potential skills are capped at 100, just like the current ones.
        If objCoach.GetDefSkill(2) > 100 Then objCoach.SetDefSkill(100, 2)
        If objCoach.GetDevPlayer(2) > 100 Then objCoach.SetDevPlayer(100, 2)
        If objCoach.GetOffSkill(2) > 100 Then objCoach.SetOffSkill(100, 2)
        If objCoach.GetRecruiting(2) > 100 Then objCoach.SetRecruiting(100, 2)
        If objCoach.GetScouting(2) > 100 Then objCoach.SetScouting(100, 2)

        ' Only the local reference is dropped; the coach remains in CoachList.
        objCoach = Nothing

    End Sub

    ''' <summary>
    ''' Clamps the value to 0..100 and scales a 75-pixel bar, so 40 gives a width of 30. Setting
    ''' Text here fires this handler once more with the clamped value. When validation is on, action
    ''' code 1 marks current offence as the box to reduce.
    ''' </summary>
    Private Sub txtEvalOff_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEvalOff.TextChanged

        If Val(txtEvalOff.Text) > 100 Then
            txtEvalOff.Text = 100
        ElseIf Val(txtEvalOff.Text) < 0 Then
            txtEvalOff.Text = 0
        End If
        imgEvalOff.Width = Int((75 * (Val(txtEvalOff.Text) / 100)))

        If blnDisableScriptFlag = True Then
            Call ValidateSPMaxim(1)
        End If

    End Sub

    ''' <summary>
    ''' The same clamp and bar for current defence; its action code is 2.
    ''' </summary>
    Private Sub txtEvalDef_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEvalDef.TextChanged

        If Val(txtEvalDef.Text) > 100 Then
            txtEvalDef.Text = 100
        ElseIf Val(txtEvalDef.Text) < 0 Then
            txtEvalDef.Text = 0
        End If

        imgEvalDef.Width = Int((75 * (Val(txtEvalDef.Text) / 100)))
        If blnDisableScriptFlag = True Then
            Call ValidateSPMaxim(2)
        End If

    End Sub

    ''' <summary>
    ''' The same clamp and bar for current development; its action code is 5, which ValidateSPMaxim
    ''' handles in its final Else.
    ''' </summary>
    Private Sub txtDevPlayers_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDevPlayers.TextChanged

        If Val(txtDevPlayers.Text) > 100 Then
            txtDevPlayers.Text = 100
        ElseIf Val(txtDevPlayers.Text) < 0 Then
            txtDevPlayers.Text = 0
        End If
        imgDevPlayers.Width = Int((75 * (Val(txtDevPlayers.Text) / 100)))

        If blnDisableScriptFlag = True Then
            Call ValidateSPMaxim(5)
        End If

    End Sub

    ''' <summary>
    ''' The same clamp and bar for the current box that feeds scouting; its action code is 3.
    ''' </summary>
    Private Sub txtEvalPot_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEvalPot.TextChanged

        If Val(txtEvalPot.Text) > 100 Then
            txtEvalPot.Text = 100
        ElseIf Val(txtEvalPot.Text) < 0 Then
            txtEvalPot.Text = 0
        End If
        imgEvalPot.Width = Int((75 * (Val(txtEvalPot.Text) / 100)))

        If blnDisableScriptFlag = True Then
            Call ValidateSPMaxim(3)
        End If

    End Sub

    ''' <summary>
    ''' The same clamp and bar for current recruiting; its action code is 4.
    ''' </summary>
    Private Sub txtRecruit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRecruit.TextChanged

        If Val(txtRecruit.Text) > 100 Then
            txtRecruit.Text = 100
        ElseIf Val(txtRecruit.Text) < 0 Then
            txtRecruit.Text = 0
        End If
        imgRecruit.Width = Int((75 * (Val(txtRecruit.Text) / 100)))

        If blnDisableScriptFlag = True Then
            Call ValidateSPMaxim(4)
        End If

    End Sub

    ''' <summary>
    ''' Potential offence uses action code 6; the potential codes run from 6 to 10.
    ''' </summary>
    Private Sub txtEvalOff_POT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEvalOff_POT.TextChanged

        If Val(txtEvalOff_POT.Text) > 100 Then
            txtEvalOff_POT.Text = 100
        ElseIf Val(txtEvalOff_POT.Text) < 0 Then
            txtEvalOff_POT.Text = 0
        End If

        imgEvalOff_POT.Width = Int((75 * (Val(txtEvalOff_POT.Text) / 100)))
        If blnDisableScriptFlag = True Then
            Call ValidateSPMaxim(6)
        End If

    End Sub

    ''' <summary>
    ''' Potential defence uses action code 7.
    ''' </summary>
    Private Sub txtEvalDef_POT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEvalDef_POT.TextChanged

        If Val(txtEvalDef_POT.Text) > 100 Then
            txtEvalDef_POT.Text = 100
        ElseIf Val(txtEvalDef_POT.Text) < 0 Then
            txtEvalDef_POT.Text = 0
        End If
        imgEvalDef_POT.Width = Int((75 * (Val(txtEvalDef_POT.Text) / 100)))
        If blnDisableScriptFlag = True Then
            Call ValidateSPMaxim(7)
        End If

    End Sub

    ''' <summary>
    ''' Potential development uses code 10, which reaches ValidateSPMaxim's final Else of the
    ''' potential half.
    ''' </summary>
    Private Sub txtDevPlayers_POT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDevPlayers_POT.TextChanged

        If Val(txtDevPlayers_POT.Text) > 100 Then
            txtDevPlayers_POT.Text = 100
        ElseIf Val(txtDevPlayers_POT.Text) < 0 Then
            txtDevPlayers_POT.Text = 0
        End If
        imgDevPlayers_POT.Width = Int((75 * (Val(txtDevPlayers_POT.Text) / 100)))
        If blnDisableScriptFlag = True Then
            Call ValidateSPMaxim(10)
        End If

    End Sub

    ''' <summary>
    ''' The potential box that feeds scouting uses code 8.
    ''' </summary>
    Private Sub txtEvalPot_POT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEvalPot_POT.TextChanged

        If Val(txtEvalPot_POT.Text) > 100 Then
            txtEvalPot_POT.Text = 100
        ElseIf Val(txtEvalPot_POT.Text) < 0 Then
            txtEvalPot_POT.Text = 0
        End If
        imgEvalPot_POT.Width = Int((75 * (Val(txtEvalPot_POT.Text) / 100)))
        If blnDisableScriptFlag = True Then
            Call ValidateSPMaxim(8)
        End If

    End Sub

    ''' <summary>
    ''' Potential recruiting uses code 9.
    ''' </summary>
    Private Sub txtRecruit_POT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRecruit_POT.TextChanged

        If Val(txtRecruit_POT.Text) > 100 Then
            txtRecruit_POT.Text = 100
        ElseIf Val(txtRecruit_POT.Text) < 0 Then
            txtRecruit_POT.Text = 0
        End If
        imgRecruit_POT.Width = Int((75 * (Val(txtRecruit_POT.Text) / 100)))
        If blnDisableScriptFlag = True Then
            Call ValidateSPMaxim(9)
        End If

    End Sub

    ''' <summary>
    ''' Checks both skill groups on every call. If a group is within its total, its label shows the
    ''' points still free. If a group is over, one box in that group is lowered to its total minus
    ''' the other four. The action code picks the box; any code not listed in that half falls to the
    ''' Else, so a change in one group can trim the development box of the other. For example, with
    ''' a 275 total, four boxes at 55, and 80 typed into offence, the sum is 300, so offence goes
    ''' back to 55.
    ''' </summary>
    Private Sub ValidateSPMaxim(ByVal action As Short)
        'AVOID RECURSIVE PROBLEM WHEN CHANGMODIFYING SKILL SPTs

        'VALIDATE CURRENT USED SP
        If Val(txtEvalOff.Text) + Val(txtEvalDef.Text) + Val(txtEvalPot.Text) + Val(txtRecruit.Text) + Val(txtDevPlayers.Text) <= shrCoachModel Then
            labCurrent0.Text = shrCoachModel - (Val(txtEvalOff.Text) + Val(txtEvalDef.Text) + Val(txtEvalPot.Text) + Val(txtRecruit.Text) + Val(txtDevPlayers.Text))
        Else
            If action = 1 Then
                ' Writing Text re-enters the box's TextChanged handler, which clamps a negative
                ' result to 0. It then calls this routine again, and with the sum now at or under
                ' the total the label is recomputed.
                txtEvalOff.Text = shrCoachModel - (Val(txtDevPlayers.Text) + Val(txtEvalDef.Text) + Val(txtEvalPot.Text) + Val(txtRecruit.Text))
                labCurrent0.Text = 0
            ElseIf action = 2 Then
                txtEvalDef.Text = shrCoachModel - (Val(txtEvalOff.Text) + Val(txtDevPlayers.Text) + Val(txtEvalPot.Text) + Val(txtRecruit.Text))
                labCurrent0.Text = 0
            ElseIf action = 3 Then
                txtEvalPot.Text = shrCoachModel - (Val(txtEvalOff.Text) + Val(txtEvalDef.Text) + Val(txtDevPlayers.Text) + Val(txtRecruit.Text))
                labCurrent0.Text = 0
            ElseIf action = 4 Then
                txtRecruit.Text = shrCoachModel - (Val(txtEvalOff.Text) + Val(txtEvalDef.Text) + Val(txtEvalPot.Text) + Val(txtDevPlayers.Text))
                labCurrent0.Text = 0
            Else
                txtDevPlayers.Text = shrCoachModel - (Val(txtEvalOff.Text) + Val(txtEvalDef.Text) + Val(txtEvalPot.Text) + Val(txtRecruit.Text))
                labCurrent0.Text = 0
            End If
        End If

        'VALIDATE POTENTIAL USED SP
        If Val(txtEvalOff_POT.Text) + Val(txtEvalDef_POT.Text) + Val(txtEvalPot_POT.Text) + Val(txtRecruit_POT.Text) + Val(txtDevPlayers_POT.Text) <= shrCoachPotModel Then
            ' The potential half runs independently of the current half, using shrCoachPotModel
            ' and labPotential0.
            labPotential0.Text = shrCoachPotModel - (Val(txtEvalOff_POT.Text) + Val(txtEvalDef_POT.Text) + Val(txtEvalPot_POT.Text) + Val(txtRecruit_POT.Text) + Val(txtDevPlayers_POT.Text))
        Else
            If action = 6 Then
                txtEvalOff_POT.Text = shrCoachPotModel - (Val(txtDevPlayers_POT.Text) + Val(txtEvalDef_POT.Text) + Val(txtEvalPot_POT.Text) + Val(txtRecruit_POT.Text))
                labPotential0.Text = 0
            ElseIf action = 7 Then
                txtEvalDef_POT.Text = shrCoachPotModel - (Val(txtEvalOff_POT.Text) + Val(txtDevPlayers_POT.Text) + Val(txtEvalPot_POT.Text) + Val(txtRecruit_POT.Text))
                labPotential0.Text = 0
            ElseIf action = 8 Then
                txtEvalPot_POT.Text = shrCoachPotModel - (Val(txtEvalOff_POT.Text) + Val(txtEvalDef_POT.Text) + Val(txtDevPlayers_POT.Text) + Val(txtRecruit_POT.Text))
                labPotential0.Text = 0
            ElseIf action = 9 Then
                txtRecruit_POT.Text = shrCoachPotModel - (Val(txtEvalOff_POT.Text) + Val(txtEvalDef_POT.Text) + Val(txtEvalPot_POT.Text) + Val(txtDevPlayers_POT.Text))
                labPotential0.Text = 0
            Else
                txtDevPlayers_POT.Text = shrCoachPotModel - (Val(txtEvalOff_POT.Text) + Val(txtEvalDef_POT.Text) + Val(txtEvalPot_POT.Text) + Val(txtRecruit_POT.Text))
                labPotential0.Text = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' A blank box becomes 1, and the value is clamped to 1..10 and scaled onto 75 pixels, so 5
    ''' gives Int(37.5) = 37. These style values are not counted in any points total.
    ''' </summary>
    Private Sub txtRotation_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRotation.TextChanged

        If txtRotation.Text = " " Or txtRotation.Text = "" Then
            txtRotation.Text = 1
        End If
        If Val(txtRotation.Text) > 10 Then
            txtRotation.Text = 10
        ElseIf Val(txtRotation.Text) < 1 Then
            txtRotation.Text = 1
        End If
        imgRotation.Width = Int((75 * (Val(txtRotation.Text) / 10)))

    End Sub

    ''' <summary>
    ''' The same 1..10 clamp and bar as rotation.
    ''' </summary>
    Private Sub txtPlayerPref_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPlayerPref.TextChanged

        If txtPlayerPref.Text = " " Or txtPlayerPref.Text = "" Then
            txtPlayerPref.Text = 1
        End If
        If Val(txtPlayerPref.Text) > 10 Then
            txtPlayerPref.Text = 10
        ElseIf Val(txtPlayerPref.Text) < 1 Then
            txtPlayerPref.Text = 1
        End If
        imgPlayerPref.Width = Int((75 * (Val(txtPlayerPref.Text) / 10)))

    End Sub

    ''' <summary>
    ''' The same 1..10 clamp and bar as rotation.
    ''' </summary>
    Private Sub txtDefIntensity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDefIntensity.TextChanged

        If txtDefIntensity.Text = " " Or txtDefIntensity.Text = "" Then
            txtDefIntensity.Text = 1
        End If
        If Val(txtDefIntensity.Text) > 10 Then
            txtDefIntensity.Text = 10
        ElseIf Val(txtDefIntensity.Text) < 1 Then
            txtDefIntensity.Text = 1
        End If
        imgDefIntensity.Width = Int((75 * (Val(txtDefIntensity.Text) / 10)))

    End Sub

    ''' <summary>
    ''' The same 1..10 clamp and bar as rotation.
    ''' </summary>
    Private Sub txtOffPace_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOffPace.TextChanged

        If txtOffPace.Text = " " Or txtOffPace.Text = "" Then
            txtOffPace.Text = 1
        End If
        If Val(txtOffPace.Text) > 10 Then
            txtOffPace.Text = 10
        ElseIf Val(txtOffPace.Text) < 1 Then
            txtOffPace.Text = 1
        End If
        imgOffPace.Width = Int((75 * (Val(txtOffPace.Text) / 10)))

    End Sub

    ''' <summary>
    ''' The same 1..10 clamp and bar as rotation.
    ''' </summary>
    Private Sub txtOffCrash_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOffCrash.TextChanged

        If txtOffCrash.Text = " " Or txtOffCrash.Text = "" Then
            txtOffCrash.Text = 1
        End If
        If Val(txtOffCrash.Text) > 10 Then
            txtOffCrash.Text = 10
        ElseIf Val(txtOffCrash.Text) < 1 Then
            txtOffCrash.Text = 1
        End If
        imgOffCrash.Width = Int((75 * (Val(txtOffCrash.Text) / 10)))

    End Sub

    ''' <summary>
    ''' The same 1..10 clamp and bar as rotation.
    ''' </summary>
    Private Sub txtDefCrash_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDefCrash.TextChanged

        If txtDefCrash.Text = " " Or txtDefCrash.Text = "" Then
            txtDefCrash.Text = 1
        End If
        If Val(txtDefCrash.Text) > 10 Then
            txtDefCrash.Text = 10
        ElseIf Val(txtDefCrash.Text) < 1 Then
            txtDefCrash.Text = 1
        End If
        imgDefCrash.Width = Int((75 * (Val(txtDefCrash.Text) / 10)))

    End Sub

    ''' <summary>
    ''' The same 1..10 clamp and bar as rotation.
    ''' </summary>
    Private Sub txtZoneD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtZoneD.TextChanged

        If txtZoneD.Text = " " Or txtZoneD.Text = "" Then
            txtZoneD.Text = 1
        End If
        If Val(txtZoneD.Text) > 10 Then
            txtZoneD.Text = 10
        ElseIf Val(txtZoneD.Text) < 1 Then
            txtZoneD.Text = 1
        End If
        imgZoneD.Width = Int((75 * (Val(txtZoneD.Text) / 10)))

    End Sub

    ''' <summary>
    ''' The same 1..10 clamp and bar as rotation.
    ''' </summary>
    Private Sub txtFullCtD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFullCtD.TextChanged

        If txtFullCtD.Text = " " Or txtFullCtD.Text = "" Then
            txtFullCtD.Text = 1
        End If
        If Val(txtFullCtD.Text) > 10 Then
            txtFullCtD.Text = 10
        ElseIf Val(txtFullCtD.Text) < 1 Then
            txtFullCtD.Text = 1
        End If
        imgFullCtD.Width = Int((75 * (Val(txtFullCtD.Text) / 10)))

    End Sub

    ''' <summary>
    ''' Lets the user pick a photo. The coach stores only the file name without its folder, while
    ''' the preview loads the full chosen path.
    ''' </summary>
    Private Sub butBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBrowse.Click

        Dim objBrowse As New OpenFileDialog() ' Object from class OpenFileDialog for user to open file with
        Dim DialogResult As Integer ' Variable to store value if the Ok button pressed
        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' When the user click on the button the OpenFileDialog class will open and configure as following
        objBrowse.InitialDirectory = My.Application.Info.DirectoryPath & "\graphics\coaches\"    ' This specifies the initial directory to open the application with
        objBrowse.Title = "Available Files"                ' This is the title of the OpenFileDialog Window

        DialogResult = objBrowse.ShowDialog()   ' The DialogResult store what is selected from the OpenFileDialog
        ' Any result other than Cancel, including OK, applies the chosen file.
        If DialogResult <> System.Windows.Forms.DialogResult.Cancel Then

            CoachList.Item(shrCoachID).SetCoachPhoto(objBrowse.SafeFileName)
            Dim imgOld As System.Drawing.Image = Me.imgCoach.Image
            Me.imgCoach.Image = System.Drawing.Bitmap.FromFile(objBrowse.FileName)
            ' The previous preview image is disposed only after the new one is shown, which
            ' releases its file.
            If imgOld IsNot Nothing Then imgOld.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Loads the new total and splits it evenly across the five current boxes, with validation off
    ''' so no box is capped against the others mid-rewrite. All preset totals divide by 5, so 275
    ''' gives 55 each and 0 points remain.
    ''' </summary>
    Private Sub cmbModel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbModel.SelectedIndexChanged

        blnDisableScriptFlag = False
        ' SelectedValue is the bound pair's Value, narrowed to Short.
        shrCoachModel = cmbModel.SelectedValue
        txtEvalOff.Text = Int(shrCoachModel / 5)
        txtEvalDef.Text = Int(shrCoachModel / 5)
        txtEvalPot.Text = Int(shrCoachModel / 5)
        txtRecruit.Text = Int(shrCoachModel / 5)
        txtDevPlayers.Text = Int(shrCoachModel / 5)
        labCurrent0.Text = 0
        ' Validation comes back on only after all five boxes agree with the new total.
        blnDisableScriptFlag = True

    End Sub

    ''' <summary>
    ''' The potential counterpart: an even split of the potential total, for example 325 giving 65
    ''' per _POT box.
    ''' </summary>
    Private Sub cmbPotential_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPotential.SelectedIndexChanged

        blnDisableScriptFlag = False
        shrCoachPotModel = cmbPotential.SelectedValue
        txtEvalOff_POT.Text = Int(shrCoachPotModel / 5)
        txtEvalDef_POT.Text = Int(shrCoachPotModel / 5)
        txtEvalPot_POT.Text = Int(shrCoachPotModel / 5)
        txtRecruit_POT.Text = Int(shrCoachPotModel / 5)
        txtDevPlayers_POT.Text = Int(shrCoachPotModel / 5)
        labPotential0.Text = 0
        blnDisableScriptFlag = True

    End Sub

    ''' <summary>
    ''' picCover is shown while random generation is checked and hidden otherwise; ResetCoach relies
    ''' on this when it unchecks the box.
    ''' </summary>
    Private Sub chkRandom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRandom.CheckedChanged

        If chkRandom.CheckState = CheckState.Checked Then
            picCover.Visible = True
        Else
            picCover.Visible = False
        End If

    End Sub

End Class
