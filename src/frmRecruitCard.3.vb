' Fills a recruit card for the recruit whose key is in txtPID.Text, as seen by the loaded coach's
' team. ShowCard decides from points spent and owned recruiting reports whether GPA is shown and
' whether the header turns gold. It then fills identity, status, photo and per-game stats, and
' calls PopulateScout, ShowRecruitOptions, PopulateNotes and PopulateRankings in that order before
' making the form visible. PopulateScout reads the coach's save database through DAO, turns
' averaged scouting totals into letter grades and scales pitch and parent values into bars up to
' 75 pixels wide. The form-level database, recordset and path fields are opened and closed within
' PopulateScout.
Imports VB = Microsoft.VisualBasic
Imports DAO
Imports System.Math
Partial Public Class frmRecruitCard
    Inherits LoadOnceForm

    ''' <summary>
    ''' DAO handle on the coach's save file, opened at the start of PopulateScout and closed at its
    ''' end.
    ''' </summary>
    Dim dkp As Database
    ''' <summary>
    ''' Recordset reused for both RecruitSkills queries in PopulateScout; each one is closed before
    ''' the next opens or the database closes.
    ''' </summary>
    Dim dkq As Recordset
    ''' <summary>
    ''' Full path to the coach's .coa save file, rebuilt on every PopulateScout call.
    ''' </summary>
    Dim dkr As String

    ''' <summary>
    ''' Team ID of the loaded coach, set at the top of ShowCard; a value of 0 or less skips the
    ''' report checks.
    ''' </summary>
    Dim RecruitingTeam As Short
    ''' <summary>
    ''' Copied from ShowCard's bList and intStart arguments on each call.
    ''' </summary>
    Dim IsCall As Boolean
    Dim RN As Short

    ''' <summary>
    ''' txtPID.Text must already hold the recruit's key before this is called, since every lookup
    ''' here and in PopulateScout reads it.
    ''' </summary>
    Public Sub ShowCard(ByVal intStart As Short, ByVal bList As Boolean)
        RN = intStart
        IsCall = bList

        RecruitingTeam = CoachList.Item(League.CoachLoaded).TeamID

        Dim bDispAll As Boolean = False

        Dim i As Short
        Dim intRegion As Short  'the region the player is from

        Dim bInvited As Boolean = False
        Dim bTeamFocus As Boolean = False

        ' The code checks both report slot r and slot r+6 for this region, and slots 6 and 12 for
        ' the top-player list below.
        intRegion = GetRegionByGroup(RecruitList.Item(txtPID.Text).GetHomeState)

        'timer
        If TeamList.Item(League.TeamLoaded).QuestionsLeft < 0 Then
            imgTimeLeft0.Width = 0
            imgTimeLeft1.Width = 0
        Else
            ' Maps 20 remaining questions to 75 pixels: 10 left gives Int(37.5) = 37. Negative
            ' counts are clamped to zero above.
            imgTimeLeft0.Width = Int(75 * (TeamList.Item(League.TeamLoaded).QuestionsLeft / 20))
            imgTimeLeft1.Width = Int(75 * (TeamList.Item(League.TeamLoaded).QuestionsLeft / 20))
        End If

        butDial.Enabled = False

        ' Full details (GPA and SAT) unlock in three ways: the team has spent points on this
        ' recruit, it owns a report for his region, or he is listed in report 6 while the team
        ' owns report 6 or 12.
        If RecruitList.Item(txtPID.Text).GetPointsSpent(RecruitingTeam) > 0 Then
            bDispAll = True
        ElseIf RecruitingTeam > 0 Then

            If TeamList.Item(RecruitingTeam).GetRecReport(intRegion) = True Or _
        TeamList.Item(RecruitingTeam).GetRecReport(intRegion + 6) = True Then
                bDispAll = True
            End If

            'win top players
            For i = 1 To 150
                ' Scans all 150 entries of report 6 with no early exit. bTeamFocus is set whenever
                ' the recruit is listed, even if the team owns neither report, so the gold header
                ' does not depend on ownership.
                If RecruitReportList.Item(6).GetPlayer(i) = txtPID.Text And _
                (TeamList.Item(RecruitingTeam).GetRecReport(6) = True Or _
                  TeamList.Item(RecruitingTeam).GetRecReport(12) = True) Then
                    bDispAll = True
                    bTeamFocus = True
                ElseIf RecruitReportList.Item(6).GetPlayer(i) = txtPID.Text Then
                    bTeamFocus = True
                End If
            Next


        End If

        With RecruitList.Item(txtPID.Text)

            'GENERAL INFO
            labPlayerName.Text = (.GetFirstName & " " & .GetLastName)
            labPosNum.Text = ConvertPosition(.Position)
            labPosNum.Left = labPlayerName.Left + labPlayerName.Width + 2
            labHeight.Text = .GetDisplayHeight
            labWeight.Text = CInt(.Weight)
            labAge.Text = CInt(.Age)
            ' Only years 0 and 2 write a class label here; any other value leaves labExp
            ' unchanged.
            If .Year = 0 Then
                labExp.Text = "HS SR"
            ElseIf .Year = 2 Then
                labExp.Text = "JC SO"
            End If
            labHometown.Text = .GetHomeTown & ", " & .GetHomeState
            labHighSchool.Text = .GetHighSchool


            If bDispAll = True Then
                labGPA.Text = Format(.GPA, "0.0")
                ' SAT is appended only for year-0 recruits once League.GameDate passes 273.
                If League.GameDate > 273 And .Year = 0 Then
                    labGPA.Text = labGPA.Text & " (SAT : " & CInt(.SAT) & ")"
                End If
            Else
                labGPA.Text = "-"
            End If

            'status
            If .Verbal = True And .Signed = False Then
                ' Verbal applies only while unsigned; signed recruits take the LOI branch, and the
                ' qualification check covers only recruits who are neither. The header gets the
                ' committed team's primary color, gray for non-qualifiers, gold for report-6
                ' recruits and white otherwise.
                labStatus.Text = "Verbal : " & TeamList.Item(.CommittedTeam).GetSchoolName
                imgHeaderL.BackColor = ColorTranslator.FromOle(TeamList.Item(.CommittedTeam).PrimeColor)
            ElseIf .Signed = True Then
                labStatus.Text = "Signed LOI : " & TeamList.Item(.CommittedTeam).GetSchoolName
                imgHeaderL.BackColor = ColorTranslator.FromOle(TeamList.Item(.CommittedTeam).PrimeColor)

            ElseIf .Qualified = False Then
                labStatus.Text = "Did Not Qualify"
                imgHeaderL.BackColor = Color.DimGray

            Else
                labStatus.Text = " "
                If bTeamFocus = True Then
                    imgHeaderL.BackColor = Color.Gold
                Else
                    imgHeaderL.BackColor = Color.White
                End If

            End If

            ' The team label shows for any verbal, but for a signed recruit only if he also
            ' qualified.
            If .Verbal = True Or (.Signed = True And .Qualified = True) Then
                labTeam.Text = TeamList.Item(.CommittedTeam).GetSchoolName

                ' Shown only when the background form is wider than 1018 pixels plus the label. It
                ' is then right-aligned 4 pixels from that form's edge; otherwise it is hidden.
                If frmBackground.Width > 1018 + labTeam.Width Then
                    labTeam.ForeColor = ColorTranslator.FromOle(TeamList.Item(.CommittedTeam).SecondColor)
                    labTeam.Left = frmBackground.Width - labTeam.Width - 4
                    labTeam.Visible = True
                Else
                    labTeam.Visible = False
                End If

            Else
                labTeam.Text = ""
                labTeam.Visible = False
            End If


            'picture
            Dim imgOld As Image = imgPlayer.Image
            ' The file image is copied into a new Bitmap inside Using, so the file is released at
            ' once instead of staying locked by Image.FromFile.
            If fileExists(League.GetPhotoPath() & .GetPhoto) = True Then
                Using imgTemp As Image = Image.FromFile(League.GetPhotoPath() & .GetPhoto)
                    imgPlayer.Image = New Bitmap(imgTemp)
                End Using
            Else
                imgPlayer.Image = Nothing
            End If
            ' The old image is captured first and disposed only after the PictureBox holds its
            ' replacement, so the control never points at a disposed image.
            If imgOld IsNot Nothing Then imgOld.Dispose()

            labPPG.Text = Format(.PPG, "0.0")
            labAPG.Text = Format(.APG, "0.0")
            labRPG.Text = Format(.RPG, "0.0")
            labBPG.Text = Format(.BPG, "0.0")
            labSPG.Text = Format(.SPG, "0.0")

        End With

        ' Scouting data loads first. The form becomes visible only after all four populate calls
        ' have run.
        PopulateScout()
        ShowRecruitOptions()
        PopulateNotes()
        PopulateRankings()


        Me.Visible = True


    End Sub

    Private Sub PopulateScout()

        ' Set when the recruit has a RecruitSkills row in the save file; every grade and bar below
        ' depends on it.
        Dim bScout As Boolean = False

        ' The save file is named from the coach's first and last names, inside the saves folder
        ' next to the executable.
        dkr = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(League.CoachLoaded).GetFirstName & " " & _
                          CoachList.Item(League.CoachLoaded).GetLastName & ".coa"

        ' These DAO OpenDatabase arguments request exclusive, read-only access; the connect string
        ' supplies the file's password.
        dkp = DAODBEngine_definst.OpenDatabase(dkr, True, True, ";pwd=YOUR_DB_PASSWORD")  'open the database**

        ' Reads every RecruitID and compares each to the text key; the whole table is walked even
        ' after a match.
        dkq = dkp.OpenRecordset("SELECT RecruitID FROM RecruitSkills", , , )
        With dkq
            Do Until .EOF
                If dkq.Fields("RecruitID").Value = txtPID.Text Then
                    bScout = True
                End If

                .MoveNext()
            Loop
        End With
        dkq.Close()

        Dim i As Short
        Dim lTemp As Short

        If bScout = True Then

            ' This query uses Val of the same key, so it fetches the numeric ID that the first
            ' pass matched as text.
            dkq = dkp.OpenRecordset("SELECT * FROM RecruitSkills WHERE RecruitID = " & Val(txtPID.Text))

            ' Skill columns hold totals summed over scouting visits, so each is divided by
            ' TimesScouted to get an average. With 0 visits the grades show "-", but the pitch
            ' bars below are still drawn from this row.
            i = dkq.Fields("TimesScouted").Value

            If i > 0 Then
                With dkq

                    'possible skills

                    lTemp = Int(.Fields("Scoring").Value / i)
                    ' Each skill has its own cutoffs. Example: a Scoring total of 105 over 3
                    ' visits gives Int(35) = 35, which misses 40 but meets 30, so B.
                    If lTemp >= 40 Then
                        labRating0.Text = "A"
                    ElseIf lTemp >= 30 Then
                        labRating0.Text = "B"
                    ElseIf lTemp >= 20 Then
                        labRating0.Text = "C"
                    ElseIf lTemp >= 10 Then
                        labRating0.Text = "D"
                    Else
                        labRating0.Text = "F"
                    End If

                    lTemp = Int(.Fields("Passing").Value / i)
                    If lTemp >= 40 Then
                        labRating1.Text = "A"
                    ElseIf lTemp >= 35 Then
                        labRating1.Text = "B"
                    ElseIf lTemp >= 30 Then
                        labRating1.Text = "C"
                    ElseIf lTemp >= 20 Then
                        labRating1.Text = "D"
                    Else
                        labRating1.Text = "F"
                    End If

                    lTemp = Int(.Fields("Handling").Value / i)
                    If lTemp >= 75 Then
                        labRating2.Text = "A"
                    ElseIf lTemp >= 65 Then
                        labRating2.Text = "B"
                    ElseIf lTemp >= 50 Then
                        labRating2.Text = "C"
                    ElseIf lTemp >= 40 Then
                        labRating2.Text = "D"
                    Else
                        labRating2.Text = "F"
                    End If

                    lTemp = Int(.Fields("Rebounding").Value / i)
                    If lTemp >= 45 Then
                        labRating3.Text = "A"
                    ElseIf lTemp >= 40 Then
                        labRating3.Text = "B"
                    ElseIf lTemp >= 35 Then
                        labRating3.Text = "C"
                    ElseIf lTemp >= 30 Then
                        labRating3.Text = "D"
                    Else
                        labRating3.Text = "F"
                    End If

                    lTemp = Int(.Fields("Defense").Value / i)
                    If lTemp >= 70 Then
                        labRating4.Text = "A"
                    ElseIf lTemp >= 60 Then
                        labRating4.Text = "B"
                    ElseIf lTemp >= 45 Then
                        labRating4.Text = "C"
                    ElseIf lTemp >= 30 Then
                        labRating4.Text = "D"
                    Else
                        labRating4.Text = "F"
                    End If

                    lTemp = Int(.Fields("Blocking").Value / i)
                    If lTemp >= 50 Then
                        labRating5.Text = "A"
                    ElseIf lTemp >= 40 Then
                        labRating5.Text = "B"
                    ElseIf lTemp >= 35 Then
                        labRating5.Text = "C"
                    ElseIf lTemp >= 25 Then
                        labRating5.Text = "D"
                    Else
                        labRating5.Text = "F"
                    End If

                    lTemp = Int(.Fields("Stealing").Value / i)
                    If lTemp >= 55 Then
                        labRating6.Text = "A"
                    ElseIf lTemp >= 45 Then
                        labRating6.Text = "B"
                    ElseIf lTemp >= 35 Then
                        labRating6.Text = "C"
                    ElseIf lTemp >= 25 Then
                        labRating6.Text = "D"
                    Else
                        labRating6.Text = "F"
                    End If

                    ' Inside shooting has the lowest cutoffs: a total of 24 over 2 visits gives
                    ' 12, below 15 but at least 7, so D.
                    lTemp = Int(.Fields("InShooting").Value / i)
                    If lTemp >= 30 Then
                        labRating7.Text = "A"
                    ElseIf lTemp >= 20 Then
                        labRating7.Text = "B"
                    ElseIf lTemp >= 15 Then
                        labRating7.Text = "C"
                    ElseIf lTemp >= 7 Then
                        labRating7.Text = "D"
                    Else
                        labRating7.Text = "F"
                    End If

                    lTemp = Int(.Fields("OutShooting").Value / i)
                    If lTemp >= 35 Then
                        labRating8.Text = "A"
                    ElseIf lTemp >= 30 Then
                        labRating8.Text = "B"
                    ElseIf lTemp >= 25 Then
                        labRating8.Text = "C"
                    ElseIf lTemp >= 15 Then
                        labRating8.Text = "D"
                    Else
                        labRating8.Text = "F"
                    End If

                    lTemp = Int(.Fields("FTShooting").Value / i)
                    If lTemp >= 90 Then
                        labRating9.Text = "A"
                    ElseIf lTemp >= 80 Then
                        labRating9.Text = "B"
                    ElseIf lTemp >= 70 Then
                        labRating9.Text = "C"
                    ElseIf lTemp >= 60 Then
                        labRating9.Text = "D"
                    Else
                        labRating9.Text = "F"
                    End If

                    lTemp = Int(.Fields("Athletic").Value / i)
                    If lTemp >= 90 Then
                        labRating10.Text = "A"
                    ElseIf lTemp >= 80 Then
                        labRating10.Text = "B"
                    ElseIf lTemp >= 70 Then
                        labRating10.Text = "C"
                    ElseIf lTemp >= 60 Then
                        labRating10.Text = "D"
                    Else
                        labRating10.Text = "F"
                    End If


                    ' The last grade ignores the table and uses the team's scouted credits for
                    ' this recruit: 930 or more is A, and under 200 is F.
                    If RecruitList.Item(txtPID.Text).GetScoutedCredits(CoachList.Item(League.CoachLoaded).TeamID) >= 930 Then
                        labRating11.Text = "A"
                    ElseIf RecruitList.Item(txtPID.Text).GetScoutedCredits(CoachList.Item(League.CoachLoaded).TeamID) >= 630 Then
                        labRating11.Text = "B"
                    ElseIf RecruitList.Item(txtPID.Text).GetScoutedCredits(CoachList.Item(League.CoachLoaded).TeamID) >= 300 Then
                        labRating11.Text = "C"
                    ElseIf RecruitList.Item(txtPID.Text).GetScoutedCredits(CoachList.Item(League.CoachLoaded).TeamID) >= 200 Then
                        labRating11.Text = "D"
                    Else
                        labRating11.Text = "F"
                    End If

                End With

            Else
                labRating0.Text = "-"
                labRating1.Text = "-"
                labRating2.Text = "-"
                labRating3.Text = "-"
                labRating4.Text = "-"
                labRating5.Text = "-"
                labRating6.Text = "-"
                labRating7.Text = "-"
                labRating8.Text = "-"
                labRating9.Text = "-"
                labRating10.Text = "-"
                labRating11.Text = "-"
            End If


            ' Pitch values run from 0 to 10 and map to 75 pixels, so 4 becomes 30; the _PAR
            ' columns fill the second set of six bars.
            imgPitch0.Width = (dkq.Fields("Academics").Value / 10) * 75
            imgPitch1.Width = (dkq.Fields("TeamPrestige").Value / 10) * 75
            imgPitch2.Width = (dkq.Fields("Discipline").Value / 10) * 75
            imgPitch3.Width = (dkq.Fields("PlayingTime").Value / 10) * 75
            imgPitch4.Width = (dkq.Fields("Location").Value / 10) * 75
            imgPitch5.Width = (dkq.Fields("ConfPrestige").Value / 10) * 75
            imgPitch6.Width = (dkq.Fields("Academics_PAR").Value / 10) * 75
            imgPitch7.Width = (dkq.Fields("TeamPrestige_PAR").Value / 10) * 75
            imgPitch8.Width = (dkq.Fields("Discipline_PAR").Value / 10) * 75
            imgPitch9.Width = (dkq.Fields("PlayingTime_PAR").Value / 10) * 75
            imgPitch10.Width = (dkq.Fields("Location_PAR").Value / 10) * 75
            imgPitch11.Width = (dkq.Fields("ConfPrestige_PAR").Value / 10) * 75

            ' Average PAR control per contact, guarded against division by zero: 6 over 8 contacts
            ' gives Int(56.25) = 56 pixels.
            If dkq.Fields("TimesContacted").Value > 0 Then
                imgPARInterest.Width = Int((dkq.Fields("PARControl").Value / dkq.Fields("TimesContacted").Value) * 75)
            Else
                imgPARInterest.Width = 0
            End If

            ' Parent details stay blank until PARInfoUnlocked is set for this recruit.
            If dkq.Fields("PARInfoUnlocked").Value = True Then
                labNumParents.Text = RecruitList.Item(txtPID.Text).NumParents

                ' With one parent only the first school is shown; any other count shows two
                ' schools joined by " -- ". A school ID of 0 or less prints N/A.
                If RecruitList.Item(txtPID.Text).NumParents = 1 Then
                    If RecruitList.Item(txtPID.Text).GetParentsSchools(1) > 0 Then
                        labParentsSchools.Text = TeamList.Item(RecruitList.Item(txtPID.Text).GetParentsSchools(1)).GetSchoolName
                    Else
                        labParentsSchools.Text = "N/A"
                    End If
                Else
                    If RecruitList.Item(txtPID.Text).GetParentsSchools(1) > 0 Then
                        labParentsSchools.Text = TeamList.Item(RecruitList.Item(txtPID.Text).GetParentsSchools(1)).GetSchoolName
                    Else
                        labParentsSchools.Text = "N/A"
                    End If

                    If RecruitList.Item(txtPID.Text).GetParentsSchools(2) > 0 Then
                        labParentsSchools.Text = labParentsSchools.Text & " -- " & TeamList.Item(RecruitList.Item(txtPID.Text).GetParentsSchools(2)).GetSchoolName
                    Else
                        labParentsSchools.Text = labParentsSchools.Text & " -- N/A"
                    End If
                End If

                ' Wealth uses the same 0-to-10 to 75-pixel scale as the pitch bars.
                imgParentWealth.Width = (RecruitList.Item(txtPID.Text).ParentsWealth / 10) * 75
            Else
                labNumParents.Text = ""
                labParentsSchools.Text = ""
                imgParentWealth.Width = 0

            End If


            ' The recordset closes here; the database handle is closed once, after both branches.
            dkq.Close()

        Else    'otherwise, empty bar
            ' With no scouting row, every grade, bar and parent field is reset so nothing from the
            ' previously shown recruit remains.
            labRating0.Text = "-"
            labRating1.Text = "-"
            labRating2.Text = "-"
            labRating3.Text = "-"
            labRating4.Text = "-"
            labRating5.Text = "-"
            labRating6.Text = "-"
            labRating7.Text = "-"
            labRating8.Text = "-"
            labRating9.Text = "-"
            labRating10.Text = "-"
            labRating11.Text = "-"

            imgPitch0.Width = 0
            imgPitch1.Width = 0
            imgPitch2.Width = 0
            imgPitch3.Width = 0
            imgPitch4.Width = 0
            imgPitch5.Width = 0
            imgPitch6.Width = 0
            imgPitch7.Width = 0
            imgPitch8.Width = 0
            imgPitch9.Width = 0
            imgPitch10.Width = 0
            imgPitch11.Width = 0

            imgPARInterest.Width = 0

            labNumParents.Text = ""
            labParentsSchools.Text = ""
            imgParentWealth.Width = 0

        End If

        ' Closing here on both paths releases the exclusive hold on the save file before the card
        ' is shown.
        dkp.Close()

    End Sub

End Class
