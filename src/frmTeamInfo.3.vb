' Shows and edits one team's details, for the team at TeamList.Item(League.TeamLoaded). SetupAdmin
' fills the state list and the tournament name labels. SetupTeamData copies the team's logos,
' jerseys, budget, record and prestige into the controls, reads its title seasons from the working
' save database into four arrays, and rebinds the rival list. SetButtonStatus then pages those
' arrays six seasons at a time into 24 labels, using four page-start fields that the up and down
' buttons move. Mascot, state and rival edits go straight back to the team objects, and
' bFormLoading decides when the rival and state handlers may write.
Partial Public Class frmTeamInfo
    Inherits LoadOnceForm

    ''' <summary>
    ''' Page starts: the 1-based index of the first season shown from each array. The up and down
    ''' buttons move them six at a time.
    ''' </summary>
    Dim flh As Integer
    Dim fli As Integer
    Dim flj As Integer
    Dim flk As Integer

    ''' <summary>
    ''' Season lists that SetupTeamData fills from slot 1 up. Slot 0 is never used, and the first 0
    ''' after the filled slots ends a list, which is where SetButtonStatus stops paging.
    ''' </summary>
    Dim ChampSeasons(200) As Integer
    Dim CCAA1(200) As Integer
    Dim fll(200) As Integer
    Dim flm(200) As Integer
    ''' <summary>
    ''' Gate for the rival and state handlers. SetupTeamData sets it False only while cmbRival is
    ''' being rebound.
    ''' </summary>
    Dim bFormLoading As Boolean

    ''' <summary>
    ''' Backing list for cmbRival's DataSource, rebuilt on each SetupTeamData call.
    ''' </summary>
    Dim RivalList As New ArrayList
    Dim cmbConferencesGroupList As New ArrayList
    Dim cmbTeamsDropDownList As New ArrayList
    Dim bFormLoaded As Boolean
    ''' <summary>
    ''' Indexed 0-23 by SetupTeamData and SetButtonStatus, as four blocks of six.
    ''' </summary>
    Dim aryChampYears() As Label
    ''' <summary>
    ''' Indexed 0-4, one label per team goal slot.
    ''' </summary>
    Dim aryLabGoals() As Label

    ''' <summary>
    ''' Runs on every change to the mascot box, including when SetupTeamData fills it, so the loaded
    ''' team's mascot is rewritten on each keystroke. Unlike the state and rival handlers, it has no
    ''' bFormLoading check.
    ''' </summary>
    Private Sub frmTeamInfo_Load1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSchoolMascot.TextChanged

        TeamList.Item(League.TeamLoaded).SetMascotName(txtSchoolMascot.Text)

    End Sub

    ''' <summary>
    ''' Keeps non-conference rivals paired both ways: the loaded team and the chosen team point at
    ''' each other, and any team that either of them was paired with before is set back to 0.
    ''' </summary>
    Private Sub cmbRival_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbRival.SelectedIndexChanged

        ' bFormLoading is False only while SetupTeamData rebinds the list, so binding does not overwrite
        ' saved rivals.
        If bFormLoading = True Then

            ' Example: team 5 is paired with 8 and the user picks 12, which was paired with 3. The
            ' lines below set 3 and 8 to 0, then set 5 to 12 and 12 to 5.
            If cmbRival.SelectedValue > 0 Then

                'Clean-up, just in case for both reciprocal teams.
                If TeamList.Item(cmbRival.SelectedValue).NCRival > 0 Then

                    ' Frees the chosen team's old partner before the chosen team is taken.
                    TeamList.Item(TeamList.Item(cmbRival.SelectedValue).NCRival).NCRival = 0

                End If

                ' Frees the loaded team's old partner. If the chosen team is already the partner,
                ' the line above has zeroed this link, so this step is skipped.
                If TeamList.Item(League.TeamLoaded).NCRival > 0 Then

                    TeamList.Item(TeamList.Item(League.TeamLoaded).NCRival).NCRival = 0

                End If

                'Set new reciprocal teams - BE CAREFUL, could overwrite old data.
                TeamList.Item(League.TeamLoaded).NCRival = CShort(cmbRival.SelectedValue)
                ' The new pair is written after all clean-up, so reselecting the current rival
                ' writes back the pair that was just cleared.
                TeamList.Item(cmbRival.SelectedValue).NCRival = League.TeamLoaded

            Else

                'Clean-up, just in case for both reciprocal teams.

                If TeamList.Item(League.TeamLoaded).NCRival > 0 Then

                    ' For "None" (value 0), only the old partner is freed before the loaded team's
                    ' own link is zeroed.
                    TeamList.Item(TeamList.Item(League.TeamLoaded).NCRival).NCRival = 0


                End If

                'Set new reciprocal teams - BE CAREFUL, could overwrite old data.
                TeamList.Item(League.TeamLoaded).NCRival = 0


            End If

        End If

    End Sub

    Private Sub cmbState_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbState.SelectedIndexChanged

        ' This only writes when bFormLoading is True, so it also runs when SetupTeamData selects the stored
        ' state on a repeat load, writing the same value back.
        If bFormLoading = True Then TeamList.Item(League.TeamLoaded).SetState(cmbState.Text)

    End Sub

    ''' <summary>
    ''' Fills cmbState with 50 two-letter state codes, clearing first so a repeat call adds no
    ''' duplicates. SetupTeamData selects a team's stored state by matching it against this list.
    ''' </summary>
    Private Sub SetupAdmin()

        cmbState.Items.Clear()

        cmbState.Items.Add("AL")
        cmbState.Items.Add("AK")
        cmbState.Items.Add("AZ")
        cmbState.Items.Add("AR")
        cmbState.Items.Add("CA")
        cmbState.Items.Add("CO")
        cmbState.Items.Add("CT")
        cmbState.Items.Add("DE")
        cmbState.Items.Add("FL")
        cmbState.Items.Add("GA")
        cmbState.Items.Add("HI")
        cmbState.Items.Add("ID")
        cmbState.Items.Add("IL")
        cmbState.Items.Add("IN")
        cmbState.Items.Add("IA")
        cmbState.Items.Add("KS")
        cmbState.Items.Add("KY")
        cmbState.Items.Add("LA")
        cmbState.Items.Add("ME")
        cmbState.Items.Add("MD")
        cmbState.Items.Add("MA")
        cmbState.Items.Add("MI")
        cmbState.Items.Add("MN")
        cmbState.Items.Add("MS")
        cmbState.Items.Add("MO")
        cmbState.Items.Add("MT")
        cmbState.Items.Add("NE")
        cmbState.Items.Add("NV")
        cmbState.Items.Add("NH")
        cmbState.Items.Add("NJ")
        cmbState.Items.Add("NM")
        cmbState.Items.Add("NY")
        cmbState.Items.Add("NC")
        cmbState.Items.Add("ND")
        cmbState.Items.Add("OH")
        cmbState.Items.Add("OK")
        cmbState.Items.Add("OR")
        cmbState.Items.Add("PA")
        cmbState.Items.Add("RI")
        cmbState.Items.Add("SC")
        cmbState.Items.Add("SD")
        cmbState.Items.Add("TN")
        cmbState.Items.Add("TX")
        cmbState.Items.Add("UT")
        cmbState.Items.Add("VT")
        cmbState.Items.Add("VA")
        cmbState.Items.Add("WA")
        cmbState.Items.Add("WV")
        cmbState.Items.Add("WI")
        cmbState.Items.Add("WY")

        ' The seven tournament labels take their names from League: label 0 shows the main
        ' tournament, labels 1, 2 and 5 the second, and labels 3, 4 and 6 the third.
        labTourn0.Text = League.GetMainTourn
        labTourn1.Text = League.GetSecondTourn
        labTourn2.Text = League.GetSecondTourn
        labTourn3.Text = League.GetThirdTourn
        labTourn4.Text = League.GetThirdTourn
        labTourn5.Text = League.GetSecondTourn
        labTourn6.Text = League.GetThirdTourn

    End Sub

    ''' <summary>
    ''' Copies the file into a new Bitmap and disposes the loaded image at once, so the picture box
    ''' holds no lock on the file; Image.FromFile keeps its file open while that image lives. The
    ''' old image is disposed only after the new one is built, so if loading throws, the old image
    ''' is left as it was. A Nothing path returns Nothing, which clears the picture box.
    ''' </summary>
    Private Function ReplaceImage(ByVal old As System.Drawing.Image, ByVal path As String) As System.Drawing.Image
        Dim img As System.Drawing.Image = Nothing
        If path IsNot Nothing Then
            Using src As System.Drawing.Image = System.Drawing.Image.FromFile(path)
                img = New System.Drawing.Bitmap(src)
            End Using
        End If
        If old IsNot Nothing Then old.Dispose()
        Return img
    End Function

    ''' <summary>
    ''' Loads the current team into every control. Order matters in two places: the season arrays
    ''' must be filled before SetButtonStatus runs at the end, and bFormLoading must be False while
    ''' cmbRival is rebound, then True again for the rival selection.
    ''' </summary>
    Private Sub SetupTeamData()

        Dim x As Short
        Dim tTeam As clsTeam

        Dim iAppear As Short
        Dim iChamp As Short
        Dim iDivision As Short
        Dim iRegion As Short

        Dim db As DAO.Database

        Dim rs As DAO.Recordset

        Dim i As Integer

        Dim coachcost As Integer
        Dim recruitingcost As Integer

        Dim winpct As Double

        tTeam = TeamList.Item(League.TeamLoaded)

        'Load Team Logo
        If fileExists(League.GetLogoPath & tTeam.GetLogoPath) Then
            imgLogo.Image = ReplaceImage(imgLogo.Image, League.GetLogoPath & tTeam.GetLogoPath)
        Else
            imgLogo.Image = ReplaceImage(imgLogo.Image, Nothing)
        End If

        'Begin loading screen
        labTeamName.Text = tTeam.GetSchoolName
        ' Puts the name's right edge 10 pixels left of the logo, using the label's current Width.
        labTeamName.Left = imgLogo.Left - labTeamName.Width - 10

        If fileExists(League.GetLogoPath & tTeam.GetLogoPath) Then
            imgTeamLogo1.Image = ReplaceImage(imgTeamLogo1.Image, League.GetLogoPath & tTeam.GetLogoPath)
            imgTeamLogo2.Image = ReplaceImage(imgTeamLogo2.Image, League.GetLogoPath & tTeam.GetLogoPath)
        Else
            imgTeamLogo1.Image = ReplaceImage(imgTeamLogo1.Image, Nothing)
            imgTeamLogo2.Image = ReplaceImage(imgTeamLogo2.Image, Nothing)
        End If

        'Show any probation setups
        For x = 0 To 23
            ' aryChampYears holds four pages of six year labels. 0-5 are TournID 10, 6-11 are other
            ' TournIDs, 12-17 are 91 and 18-23 are 92. SetButtonStatus fills them again at the
            ' end.
            aryChampYears(x).Text = " "
        Next

        ' Either sanction shows the banner. The text then names both sanctions, or only the one
        ' with years left.
        If tTeam.NoScholYearsLeft > 0 Or tTeam.NoTournYearsLeft > 0 Then

            labProbation.Text = "ON PROBATION"

            If tTeam.NoScholYearsLeft > 0 And tTeam.NoTournYearsLeft > 0 Then

                labProbation.Text = labProbation.Text & " - No Post (" & tTeam.NoTournYearsLeft & " yrs) or Schol (" & tTeam.NoScholYearsLeft & " yrs)"

            ElseIf tTeam.NoScholYearsLeft > 0 Then

                labProbation.Text = labProbation.Text & " - No Scholarships (" & tTeam.NoScholYearsLeft & " yrs)"

            ElseIf tTeam.NoTournYearsLeft > 0 Then

                labProbation.Text = labProbation.Text & " - No Postseason (" & tTeam.NoTournYearsLeft & " yrs)"

            End If

            labProbation.Visible = True


        Else

            labProbation.Visible = False


        End If

        txtAbbrev.Text = tTeam.GetTeamAbbrev
        txtSchoolName.Text = tTeam.GetSchoolName
        txtSchoolMascot.Text = tTeam.GetMascotName
        txtCity.Text = tTeam.GetCityName

        For x = 1 To cmbState.Items.Count
            ' Items are compared as text. When no item matches the stored state, the previous
            ' selection stays.
            If tTeam.GetState() = cmbState.Items(x - 1) Then cmbState.SelectedIndex = x - 1
        Next x

        txtArena.Text = tTeam.GetArena
        txtCapacity.Text = CStr(tTeam.Capacity)
        ' Shown prestige is current plus historical prestige, and the star width below uses the
        ' same sum.
        labPrestige.Text = CStr(tTeam.CurrentPrestige + tTeam.HistoricalPrestige) & " / 100"

        'Prestige Stars
        Select Case tTeam.CurrentPrestige + tTeam.HistoricalPrestige

            ' Star strip width steps down by tens of prestige. For example, 75 falls into the >=
            ' 70 case and gets 55 pixels; anything under 10, negatives included, gets 7.
            Case Is >= 90

                imgStarP.Width = 69

            Case Is >= 80

                imgStarP.Width = 63

            Case Is >= 70

                imgStarP.Width = 55

            Case Is >= 60

                imgStarP.Width = 49

            Case Is >= 50

                imgStarP.Width = 41

            Case Is >= 40

                imgStarP.Width = 35

            Case Is >= 30

                imgStarP.Width = 27

            Case Is >= 20

                imgStarP.Width = 21

            Case Is >= 10

                imgStarP.Width = 13

            Case Else

                imgStarP.Width = 7

        End Select

        labConference.Text = ConferenceList.Item(tTeam.ConferenceID).GetConfName
        labConfPrestige.Text = CStr(ConferenceList.Item(tTeam.ConferenceID).Prestige) & " / 100"

        ' Same width scale as the team stars, applied to the conference's prestige.
        Select Case ConferenceList.Item(tTeam.ConferenceID).Prestige

            Case Is >= 90

                imgStarCP.Width = 69

            Case Is >= 80

                imgStarCP.Width = 63

            Case Is >= 70

                imgStarCP.Width = 55

            Case Is >= 60

                imgStarCP.Width = 49

            Case Is >= 50

                imgStarCP.Width = 41

            Case Is >= 40

                imgStarCP.Width = 35

            Case Is >= 30

                imgStarCP.Width = 27

            Case Is >= 20

                imgStarCP.Width = 21

            Case Is >= 10

                imgStarCP.Width = 13

            Case Else

                imgStarCP.Width = 7

        End Select

        labFacilities.Text = ConvertToLetter(tTeam.Facilities)
        labAcademics.Text = ConvertToLetter(tTeam.Academics)
        labSAT.Text = CStr(GetMinTestScore(League.TeamLoaded))


        'Budget
        For x = 2 To 4

            ' Only coach slots 2 to 4 are summed, and empty slots (ID 0) are skipped.
            If tTeam.GetCoachID(x) > 0 Then coachcost = coachcost + CoachList.Item(tTeam.GetCoachID(x)).ContractPerYear

        Next

        ' Recruiting cost is whatever budget is gone beyond coach pay. For example, 500,000
        ' original, 300,000 left and 150,000 coach pay gives 50,000.
        recruitingcost = tTeam.OrigBudget - tTeam.CurrentBudget - coachcost

        labOrigBudget.Text = Format(tTeam.OrigBudget, "0,000")

        ' The "0,000" format pads to four digits (50 would read 0,050), so budgets under 1000 are
        ' shown plain.
        If tTeam.CurrentBudget >= 1000 Then
            labCurrentBudget.Text = Format(tTeam.CurrentBudget, "0,000")
        Else
            labCurrentBudget.Text = CStr(tTeam.CurrentBudget)
        End If

        ' These two always use the padded format, so a cost of 0 shows as 0,000.
        labCoachCosts.Text = Format(coachcost, "0,000")
        labRecruitingCosts.Text = Format(recruitingcost, "0,000")

        For x = 1 To 5
            If tTeam.GetTeamGoals(x) > 0 Then
                ' Goal slots 1-5 map to aryLabGoals(0)-aryLabGoals(4). A goal of 0 shows a blank.
                aryLabGoals(x - 1).Text = ShowGoal(tTeam.GetTeamGoals(x))
            Else
                aryLabGoals(x - 1).Text = " "
            End If
        Next x

        ' Testing wins first avoids dividing by zero at 0-0, and a winless team also gets .000.
        ' For example, 20-10 gives 20/30, shown as 0.667.
        If tTeam.TeamWins > 0 Then
            winpct = tTeam.TeamWins / (tTeam.TeamWins + tTeam.TeamLosses)
        Else
            winpct = 0
        End If

        labRecord.Text = CStr(tTeam.TeamWins) & " - " & CStr(tTeam.TeamLosses) & " (" & Format(winpct, "0.000") & ")"

        labConfChamps.Text = CStr(tTeam.TeamConfChamp)
        labMainTournAppear.Text = CStr(tTeam.TeamMainTournAppear)
        labSweetSixteens.Text = CStr(tTeam.TeamSweet16s)

        labFinalFours.Text = CStr(tTeam.TeamFinal4s)
        labMainTournChamps.Text = CStr(tTeam.TeamChampionships)
        labSecondTournAppear.Text = CStr(tTeam.TeamSecondTournAppear)

        labSecondTournChamps.Text = CStr(tTeam.TeamSecondTournChamps)
        labThirdTournAppear.Text = CStr(tTeam.TeamThirdTournAppear)
        labThirdTournChamps.Text = CStr(tTeam.TeamThirdTournChamps)
        txtLogo.Text = tTeam.GetLogoPath
        txtCourtPic.Text = tTeam.GetCourtPath

        ' Colors are stored as OLE color integers and converted for display.
        txtPrimaryColor.BackColor = ColorTranslator.FromOle(tTeam.PrimeColor)
        txtSecondaryColor.BackColor = ColorTranslator.FromOle(tTeam.SecondColor)

        'Sample Jerseys
        txtHomeJ.BackColor = ColorTranslator.FromOle(tTeam.NumberColorHome)
        txtAwayJ.BackColor = ColorTranslator.FromOle(tTeam.NumberColorAway)
        txtAltJ.BackColor = ColorTranslator.FromOle(tTeam.NumberColorAlternate)

        'Show Home Jersey
        If fileExists(League.GetJerseyPath & tTeam.GetHomeJerseyPath) Then

            imgHomeJ.Image = ReplaceImage(imgHomeJ.Image, League.GetJerseyPath & tTeam.GetHomeJerseyPath)

        Else

            imgHomeJ.Image = ReplaceImage(imgHomeJ.Image, Nothing)

        End If

        'Show Away Jersey
        If fileExists(League.GetJerseyPath & tTeam.GetAwayJerseyPath) Then

            imgAwayJ.Image = ReplaceImage(imgAwayJ.Image, League.GetJerseyPath & tTeam.GetAwayJerseyPath)

        Else

            imgAwayJ.Image = ReplaceImage(imgAwayJ.Image, Nothing)

        End If

        'If there is no Alternate Jersey, use n_a.  Show shadow for box sizing.  Disable change of jersey

        If tTeam.GetAlternateJerseyPath = "n_a.jpg" Then

            imgShadow.Visible = True
            chkAlternate.Checked = False
            butAltJ.Enabled = False
            imgAltJ.Image = ReplaceImage(imgAltJ.Image, Nothing)

        Else

            imgShadow.Visible = False
            chkAlternate.Checked = True
            butAltJ.Enabled = True

            If fileExists(League.GetJerseyPath & tTeam.GetAlternateJerseyPath) Then

                imgAltJ.Image = ReplaceImage(imgAltJ.Image, League.GetJerseyPath & tTeam.GetAlternateJerseyPath)

            Else

                imgAltJ.Image = ReplaceImage(imgAltJ.Image, Nothing)

            End If

        End If


        ' Pager buttons start off; SetButtonStatus turns them on again from the loaded arrays.
        butUp0.Enabled = False
        butDown0.Enabled = False
        butUp1.Enabled = False
        butDown1.Enabled = False

        ' Slots 1-200 are cleared so that a team with fewer titles than the team shown before does
        ' not inherit its seasons, since each list ends at its first 0.
        For x = 1 To 200
            ChampSeasons(x) = 0
            CCAA1(x) = 0
            fll(x) = 0
            flm(x) = 0
        Next

        ' Counters start at 0 and are raised before each store, so each list's first season lands
        ' in slot 1.
        iChamp = 0
        iDivision = 0
        iRegion = 0
        iAppear = 0

        ' The save database is opened on every load and closed once the rows are read.
        db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb")

        ' Only this team's rows with TournID 10 or more are read; lower IDs are not shown on this
        ' form.
        rs = db.OpenRecordset("SELECT SeasonID, TournID FROM Champions Where ChampID = " & League.TeamLoaded & " AND TournID >= 10")

        Do While Not rs.EOF

            ' TournID 10 goes to ChampSeasons, 91 to CCAA1 and 92 to fll. Every other ID of 10 or more
            ' goes to flm.
            Select Case rs.Fields("TournID").Value

                Case Is = 10

                    iChamp = iChamp + 1
                    ChampSeasons(iChamp) = rs.Fields("SeasonID").Value

                Case Is = 91

                    iDivision = iDivision + 1
                    CCAA1(iDivision) = rs.Fields("SeasonID").Value

                Case Is = 92

                    iRegion = iRegion + 1
                    fll(iRegion) = rs.Fields("SeasonID").Value

                Case Else

                    iAppear = iAppear + 1
                    flm(iAppear) = rs.Fields("SeasonID").Value

            End Select

            rs.MoveNext()

        Loop

        rs.Close()

        db.Close()

        bFormLoading = False

        RivalList.Clear()

        ' DataSource is cleared before Items.Clear, because WinForms refuses to clear the Items of
        ' a bound combo.
        cmbRival.DataSource = Nothing
        cmbRival.Items.Clear()

        For i = 1 To TeamList.Count

            ' Only teams from other conferences are offered, so the loaded team itself never
            ' appears.
            If TeamList.Item(i).ConferenceID <> tTeam.ConferenceID Then

                RivalList.Add(New ValueDescriptionPair(TeamList.Item(i).TeamID, TeamList.Item(i).GetSchoolName))

            End If

        Next

        ' "None" goes last with value 0. The rival handler treats 0 as no rival, and a team whose
        ' NCRival is 0 selects this entry.
        RivalList.Add(New ValueDescriptionPair(0, "None"))

        With cmbRival
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = RivalList
        End With

        ' bFormLoading is turned on before the selection below, so that selection goes through the rival
        ' handler and rewrites the stored pair both ways.
        bFormLoading = True

        'Select the proper rival
        For x = 0 To cmbRival.Items.Count - 1

            ' Item x is RivalList(x), because the combo is bound to RivalList.
            If RivalList(x).value = tTeam.NCRival Then cmbRival.SelectedIndex = x

        Next

        tTeam = Nothing

        ' Each page start is a 1-based index into its list. The pairs are flh with ChampSeasons, flk with
        ' flm, fli with CCAA1 and flj with fll.
        flh = 1
        fli = 1
        flj = 1
        flk = 1

        ' Draws the first page of all four lists and sets their buttons.
        SetButtonStatus()

    End Sub


    ''' <summary>
    ''' Redraws all four six-label pages from the page-start fields and sets each pair of up and
    ''' down buttons. Example: with eight TournID 10 seasons and flh = 1, seasons 1-6 show; slot 7
    ''' is non-zero, so Down is on. After Down, flh = 7 shows seasons 7 and 8 then four blanks; slot
    ''' 13 is 0, so Down goes off and Up comes on.
    ''' </summary>
    Private Sub SetButtonStatus()

        Dim x As Integer

        ' A start of 0 or less leaves these labels unchanged and turns both buttons off.
        If flh > 0 Then

            For x = 0 To 5

                If ChampSeasons(flh + x) > 0 Then

                    aryChampYears(x).Text = CStr(ChampSeasons(flh + x))

                Else

                    aryChampYears(x).Text = " "

                End If

            Next

            ' Up is off on the first page. Down stays on only when a season sits in the slot just
            ' past this page.
            If flh = 1 Then

                butUp0.Enabled = False
                butDown0.Enabled = True

                If ChampSeasons(flh + 6) = 0 Then

                    butDown0.Enabled = False

                End If

            ElseIf flh = 198 Then

                butUp0.Enabled = True
                butDown0.Enabled = False

            Else

                butUp0.Enabled = True
                butDown0.Enabled = True

                If ChampSeasons(flh + 6) = 0 Then

                    butDown0.Enabled = False

                End If

            End If

        Else

            butUp0.Enabled = False
            butDown0.Enabled = False

        End If

        'Dwn 1 Button

        If flk > 0 Then


            ' The TournIDs other than 10, 91 and 92 page into labels 6-11 and are worked by
            ' buttons 1.
            For x = 0 To 5

                If flm(flk + x) > 0 Then

                    aryChampYears(x + 6).Text = CStr(flm(flk + x))

                Else

                    aryChampYears(x + 6).Text = " "

                End If

            Next

            If flk = 1 Then

                butUp1.Enabled = False
                butDown1.Enabled = True

                If flm(flk + 6) = 0 Then

                    butDown1.Enabled = False

                End If

            ElseIf flk = 198 Then

                butUp1.Enabled = True
                butDown1.Enabled = False

            Else

                butUp1.Enabled = True
                butDown1.Enabled = True

                If flm(flk + 6) = 0 Then

                    butDown1.Enabled = False

                End If

            End If

        Else

            butUp1.Enabled = False
            butDown1.Enabled = False

        End If

        'UP Champ Button

        If fli > 0 Then


            ' TournID 91 seasons page into labels 12-17 and are worked by buttons 2.
            For x = 0 To 5

                If CCAA1(fli + x) > 0 Then

                    aryChampYears(x + 12).Text = CStr(CCAA1(fli + x))

                Else

                    aryChampYears(x + 12).Text = " "

                End If

            Next

            If fli = 1 Then

                butUp2.Enabled = False
                butDown2.Enabled = True

                If CCAA1(fli + 6) = 0 Then

                    butDown2.Enabled = False

                End If

            ElseIf fli = 198 Then

                butUp2.Enabled = True
                butDown2.Enabled = False

            Else

                butUp2.Enabled = True
                butDown2.Enabled = True

                If CCAA1(fli + 6) = 0 Then

                    butDown2.Enabled = False

                End If

            End If

        Else

            butUp2.Enabled = False
            butDown2.Enabled = False

        End If

        'Dwn Champ Button

        If flj > 0 Then


            ' TournID 92 seasons page into labels 18-23 and are worked by buttons 3.
            For x = 0 To 5

                If fll(flj + x) > 0 Then

                    aryChampYears(x + 18).Text = CStr(fll(flj + x))

                Else

                    aryChampYears(x + 18).Text = " "

                End If

            Next

            If flj = 1 Then

                butUp3.Enabled = False
                butDown3.Enabled = True

                If fll(flj + 6) = 0 Then

                    butDown3.Enabled = False

                End If

            ElseIf flj = 198 Then

                butUp3.Enabled = True
                butDown3.Enabled = False

            Else

                butUp3.Enabled = True
                butDown3.Enabled = True

                If fll(flj + 6) = 0 Then

                    butDown3.Enabled = False

                End If

            End If

        Else

            butUp3.Enabled = False
            butDown3.Enabled = False

        End If


    End Sub

    ''' <summary>
    ''' Each up or down handler moves its page start by one page of six, then redraws everything. Up
    ''' is off on the first page and Down is off when the next slot is empty, so the buttons never
    ''' page to an index below 1 or onto a page whose first slot is empty.
    ''' </summary>
    Private Sub butUp0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butUp0.Click

        flh = flh - 6
        SetButtonStatus()

    End Sub

    ''' <summary>
    ''' Pages back through the other-tournament list (labels 6-11).
    ''' </summary>
    Private Sub butUp1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butUp1.Click

        flk = flk - 6
        SetButtonStatus()

    End Sub

    ''' <summary>
    ''' Pages forward through the TournID 10 list. SetButtonStatus turns this button off once slot
    ''' flh + 6 is empty.
    ''' </summary>
    Private Sub butDown0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butDown0.Click

        flh = flh + 6
        SetButtonStatus()

    End Sub

    Private Sub butDown1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butDown1.Click

        flk = flk + 6
        SetButtonStatus()

    End Sub

    ''' <summary>
    ''' Pages back through the TournID 91 list.
    ''' </summary>
    Private Sub butUp2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butUp2.Click

        fli = fli - 6

        SetButtonStatus()

    End Sub

    ''' <summary>
    ''' Pages back through the TournID 92 list.
    ''' </summary>
    Private Sub butUp3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butUp3.Click

        flj = flj - 6

        SetButtonStatus()

    End Sub

    Private Sub butDown2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butDown2.Click

        fli = fli + 6

        SetButtonStatus()

    End Sub

    Private Sub butDown3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butDown3.Click

        flj = flj + 6

        SetButtonStatus()

    End Sub

    ''' <summary>
    ''' Closing the titles panel plays the interface beep and shows butChamps again.
    ''' </summary>
    Private Sub butCloseBanners_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCloseBanners.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        butChamps.Visible = True
        fraChamps.Visible = False

    End Sub

End Class
