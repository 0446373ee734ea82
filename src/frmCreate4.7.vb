''' <summary>
''' The job offers of the new league's human coaches: each picks one of the teams whose head
''' coach's post is open and accepts it before the league is created.
''' </summary>
Partial Public Class frmCreate4
    Inherits LoadOnceForm

    Private mSortColumn As Integer = -1
    Private mSortAscending As Boolean

    ''' <summary>
    ''' Sets the teams' goals, lists the human coaches and shows the offers of the first one.
    ''' </summary>
    Private Sub loadCoaches()
        Dim i As Short
        Dim CoachNames As New ArrayList

        mReady = False
        SetGoals()

        mJobTable = New DataTable
        mJobTable.Columns.Add("School", GetType(String))
        mJobTable.Columns.Add("Prestige", GetType(Short))
        mJobTable.Columns.Add("Offer", GetType(Integer))
        mJobTable.Columns.Add("TeamID", GetType(Short))
        JobGridSource.DataSource = mJobTable
        JobGrid.DataSource = JobGridSource
        JobGrid.Columns(0).Width = 300
        JobGrid.Columns(1).Width = 80
        JobGrid.Columns(2).Width = 100
        JobGrid.Columns(3).Visible = False
        JobGrid.Visible = True

        For i = 1 To CoachList.Count
            If CoachList.Item(i).IsHuman = True Then
                CoachNames.Add(New ValueDescriptionPair(CoachList.Item(i).CoachID, CoachList.Item(i).GetFirstName & " " & CoachList.Item(i).GetLastName))
            End If
        Next i
        mReady = True
        With cmbCoaches
            .DataSource = Nothing
            .Items.Clear()
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = CoachNames
        End With
        If CoachNames.Count = 0 Then
            mSelectedCoach = 0
            ShowOffers()
        End If

    End Sub

    ''' <summary>
    ''' Every team whose head coach's post is open makes an offer; its yearly pay grows with the
    ''' team's prestige. The coach's own team stays in the list.
    ''' </summary>
    Private Sub ShowOffers()
        Dim i As Short

        mJobTable.Rows.Clear()
        mTeamCount = 0
        For i = 1 To TeamList.Count
            With TeamList.Item(i)
                If .GetCoachID(1) = 0 Or (mSelectedCoach > 0 And .GetCoachID(1) = mSelectedCoach) Then
                    mTeamCount = mTeamCount + 1
                    mTeamIds(mTeamCount) = .TeamID
                    mTeamPrestige(mTeamCount) = .CurrentPrestige + .HistoricalPrestige
                    mTeamOffers(mTeamCount) = 0
                    mJobTable.Rows.Add(.GetSchoolName & " " & .GetMascotName, CShort(.CurrentPrestige + .HistoricalPrestige), HeadCoachOffer(.TeamID), .TeamID)
                End If
            End With
        Next i
        mSelectedTeam = 0
        If JobGrid.Rows.Count > 0 Then
            SelectJob(0)
        Else
            DisplayOffer()
        End If

    End Sub

    ''' <summary>
    ''' Yearly pay of a head coach's offer, in whole thousands.
    ''' </summary>
    Private Function HeadCoachOffer(ByVal iTeam As Short) As Integer
        With TeamList.Item(iTeam)
            HeadCoachOffer = 100000 + CInt(.CurrentPrestige + .HistoricalPrestige) * 10000
        End With
    End Function

    Private Sub SelectJob(ByVal iRow As Integer)
        If iRow > -1 And iRow < JobGrid.Rows.Count Then
            mSelectedTeam = JobGrid.Item(3, iRow).Value
        Else
            mSelectedTeam = 0
        End If
        DisplayOffer()
    End Sub

    Private Sub DisplayOffer()
        Dim PrestigeValue As Short
        Dim i As Short

        If mSelectedTeam > 0 Then
            With TeamList.Item(mSelectedTeam)
                If fileExists(League.GetLogoPath & .GetLogoPath) Then
                    imgSchoolLogo.Image = Image.FromFile(League.GetLogoPath & .GetLogoPath)
                Else
                    imgSchoolLogo.Image = Nothing
                End If
                labSchoolName.Text = .GetSchoolName
                labTeamName.Text = .GetSchoolName & " " & .GetMascotName
                labArena.Text = .GetArena
                labLocation.Text = .GetCityName & ", " & .GetState
                labFacilities.Text = ConvertToLetter(.Facilities)
                labSchoolAcademics.Text = ConvertToLetter(.Academics)
                PrestigeValue = .CurrentPrestige + .HistoricalPrestige
                labPrestige.Text = CStr(PrestigeValue)
                ' The star image is cropped by width in bands of 10 prestige, as on the job board.
                imgStar.Width = 7 + Int(PrestigeValue / 10) * 62 / 9
                If imgStar.Width > 69 Then imgStar.Width = 69
                imgStar.Visible = True
                labOffer.Text = Format(HeadCoachOffer(mSelectedTeam), "$#,##0") & " / 4 yrs"
                For i = 1 To 5
                    labGoal(i - 1).Text = i & ". " & ShowGoal(.GetTeamGoals(i))
                Next i
            End With
            butAcceptJob.Enabled = (mSelectedCoach > 0)
        Else
            imgSchoolLogo.Image = Nothing
            labSchoolName.Text = " "
            labTeamName.Text = " "
            labArena.Text = " "
            labLocation.Text = " "
            labFacilities.Text = " "
            labSchoolAcademics.Text = " "
            labPrestige.Text = " "
            ' Hidden rather than 0 wide: a control of width 0 upsets the window order under Mono
            ' and hides the controls above it.
            imgStar.Visible = False
            labOffer.Text = " "
            For i = 0 To 4
                labGoal(i).Text = " "
            Next i
            butAcceptJob.Enabled = False
        End If

    End Sub

    Private Sub cmbCoaches_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCoaches.SelectedIndexChanged
        If Not mReady Or cmbCoaches.SelectedValue Is Nothing Then Exit Sub
        mSelectedCoach = CShort(cmbCoaches.SelectedValue)
        If fileExists(League.GetCoachPhotoPath & CoachList.Item(mSelectedCoach).GetCoachPhoto) Then
            imgCoach.Image = Image.FromFile(League.GetCoachPhotoPath & CoachList.Item(mSelectedCoach).GetCoachPhoto)
        Else
            imgCoach.Image = Nothing
        End If
        ShowOffers()
    End Sub

    Private Sub JobGrid_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles JobGrid.CellClick
        ' RowIndex -1 is the header row and carries no team.
        If e.RowIndex > -1 Then SelectJob(e.RowIndex)
    End Sub

    Private Sub JobGrid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles JobGrid.SelectionChanged
        If Not mReady Then Exit Sub
        If JobGrid.CurrentRow IsNot Nothing Then SelectJob(JobGrid.CurrentRow.Index)
    End Sub

    Private Sub JobGrid_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles JobGrid.ColumnHeaderMouseClick
        ' A second click on the same column reverses the order.
        If e.ColumnIndex = mSortColumn Then
            mSortAscending = Not mSortAscending
        Else
            mSortColumn = e.ColumnIndex
            mSortAscending = (e.ColumnIndex = 0)
        End If
        If mSortAscending Then
            mJobTable.DefaultView.Sort = mJobTable.Columns(e.ColumnIndex).ColumnName & " ASC"
        Else
            mJobTable.DefaultView.Sort = mJobTable.Columns(e.ColumnIndex).ColumnName & " DESC"
        End If
    End Sub

    ''' <summary>
    ''' The selected coach becomes the head coach of the selected team; a team he held before is
    ''' open again.
    ''' </summary>
    Private Sub butAcceptJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAcceptJob.Click
        Dim i As Short

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        If mSelectedCoach = 0 Or mSelectedTeam = 0 Then
            MsgBox("You need to select a coach and a job!")
            Exit Sub
        End If
        With CoachList.Item(mSelectedCoach)
            If .TeamID > 0 Then
                TeamList.Item(.TeamID).SetCoachID(0, 1)
                TeamList.Item(.TeamID).HumanOwned = False
            End If
            TeamList.Item(mSelectedTeam).SetCoachID(.CoachID, 1)
            TeamList.Item(mSelectedTeam).HumanOwned = True
            .TeamID = mSelectedTeam
            .Level = 1
            .ContractPerYear = HeadCoachOffer(mSelectedTeam)
            .ContractYears = 4
            MsgBox(.GetFirstName & " " & .GetLastName & " is the new head coach of " & TeamList.Item(mSelectedTeam).GetSchoolName & ".")
        End With
        ' Finish opens once every human coach has a team.
        butNext.Enabled = True
        For i = 1 To CoachList.Count
            If CoachList.Item(i).IsHuman = True And CoachList.Item(i).TeamID = 0 Then butNext.Enabled = False
        Next i
        ShowOffers()
    End Sub

    Private Sub butBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBack.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.Close()
    End Sub

    ''' <summary>
    ''' The prestige a generated coach brings (about 100 to 450): it grows with the team's
    ''' historical prestige and falls from the head coach (slot 1) to the third assistant (slot 4).
    ''' Part of it is above the 100 that CreateNewCoaches spends on skills.
    ''' </summary>
    Private Function CalculateCoachPrestige(ByVal iHistoricalPrestige As Short, ByVal iSlot As Short) As Short
        Dim lPrestige As Integer

        lPrestige = 100 + iHistoricalPrestige * 5 + Int(Rnd() * 51) - 25
        If iSlot = 2 Then
            lPrestige = Int(lPrestige * 0.8)
        ElseIf iSlot = 3 Then
            lPrestige = Int(lPrestige * 0.7)
        ElseIf iSlot >= 4 Then
            lPrestige = Int(lPrestige * 0.6)
        End If
        If lPrestige < 100 Then lPrestige = 100
        If lPrestige > 450 Then lPrestige = 450
        CalculateCoachPrestige = lPrestige
    End Function

End Class
