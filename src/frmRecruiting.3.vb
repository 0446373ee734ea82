' Builds the recruit list shown in RecruitGrid. ShowRecruits picks candidate recruit indexes into
' the dsq field, filters them and packs them to the front, then adds one row per recruit to dsw
' and highlights the rows the loaded team is actively working. Timers are off and a progress popup
' is shown for the whole run, and both are undone at the end. Scouting grades come from the loaded
' coach's save file, which is opened through DAO for each recruit. The method ends by copying the
' grid's recruit column back into dsq and RecruitOrder in displayed order, and a later call with
' bNew False rebuilds the rows from that order.
Imports DAO
Partial Public Class frmRecruiting
    Inherits LoadOnceForm

    ''' <summary>
    ''' Working list of RecruitList indexes, used from index 1 and with 0 meaning an empty or
    ''' dropped slot. Between calls it holds the grid's row order, written by the loop at the end of
    ''' ShowRecruits.
    ''' </summary>
    Dim dsq(1800) As Short

    ''' <summary>
    ''' With bNew True the candidate list is rebuilt from the current region, state and filter
    ''' controls. With bNew False the first RecruitGrid.RowCount entries of dsq, left by the
    ''' previous call, are reused as they stand, so only the rows and their colors are rebuilt.
    ''' </summary>
    Public Sub ShowRecruits(ByVal bNew As Boolean)
        Dim db As Database
        Dim bCheck As Boolean
        Dim frm As Recordset
        Dim GPAValue As Double
        Dim RecruitCount As Short
        Dim NationalRank As Short
        Dim InterestMark As String
        Dim ShowInterest As String
        Dim j As Short
        Dim DBName As String
        Dim ShowGPA As String
        Dim ShowSAT As String
        Dim ShowSATZero As Short
        Dim ShowVisited As String
        Dim ShowFA As String
        Dim ShowClass As String
        Dim ShowRank(3) As String
        Dim scouted(12) As String
        Dim Skill As Short
        Dim scouted2(3) As Short
        Dim s As Short
        Dim ShowScout As String
        Dim m As Short
        Dim x As Short
        Dim x2 As Short
        Dim y As Short
        Dim GridRow As System.Windows.Forms.DataGridViewRow

        ' Paired with TurnOnTimers near the end, so no timer runs while dsq and the grid's rows
        ' are being replaced.
        Call TurnOffTimers()
        ' Under Mono a just-shown MDI child's window is made anew at its next message; it is made
        ' here while the grid is still visible, else the hidden grid stays in the old window.
        If Not IsHandleCreated Then CreateHandle()
        ' The grid stays hidden until every row is added and colored, and it is shown again only
        ' after the popup closes.
        Me.RecruitGrid.Visible = False
        With frmPopup
            .Show()
            .imgProgressBar.Width = 0
            .imgProgressBar.Visible = True
            iProgress = 0
            iIncrements = 0
        End With
        frmPopup.labMessage.Text = "Getting Recruits..."
        Call PSDoevents()
        If bNew = True Then
            seltab = 0
            m = 0
            ' Both arrays are cleared over their full 1..1800 range, because the report branch
            ' below writes by position and leaves unused slots as whatever was there before.
            For x = 1 To 1800
                dsq(x) = 0
                RecruitOrder(x) = 0
            Next x
            ' The candidate list comes from one source. If DisplayRegion is above zero, it is report DisplayRegion. If
            ' SelectedState is above zero, it is region SelectedState, where 6 takes every recruit. Otherwise it is
            ' recruits whose home state equals DisplayCode.
            If DisplayRegion > 0 Then
                ' Report branch: slot x holds report position x, so dsq indexes line up with
                ' report ranks until the packing step further down. Every report counts 200 slots
                ' except report 6, which has 150.
                For x = 1 To 200
                    dsq(x) = RecruitReportList.Item(DisplayRegion).GetPlayer(x)
                    m = m + 1
                    ' For report 6, setting x to 200 at position 150 makes Next step it to 201 and
                    ' ends the loop. So m is 150 here, against 200 for the other reports.
                    If DisplayRegion = 6 And x = 150 Then
                        x = 200
                    End If
                Next x
            ElseIf SelectedState > 0 Then
                ' Region 6 stores every recruit at its own index (dsq(x) = x), so m ends equal to
                ' RecruitList.Count. Any other region packs matches from slot 1 using m as the
                ' write position.
                For x = 1 To RecruitList.Count
                    If SelectedState = 6 Then
                        dsq(x) = x
                        m = m + 1
                    ElseIf SelectedState = GetRegionByGroup(RecruitList.Item(x).GetHomeState) Then
                        m = m + 1
                        dsq(m) = x
                    End If
                Next x
            Else
                ' Home-state branch: matching recruits are packed from slot 1 in RecruitList
                ' order.
                For x = 1 To RecruitList.Count
                    If DisplayCode = RecruitList.Item(x).GetHomeState Then
                        m = m + 1
                        dsq(m) = x
                    End If
                Next x
            End If
            'Clean up this array!
            For x = 1 To m
                ' Each filter below that rejects a recruit sets its slot to 0 and jumps to
                ' NextRecGuy. This keeps later filters from looking up RecruitList.Item(0). Slots
                ' that are already 0, such as empty report positions, are skipped.
                If dsq(x) <> 0 Then
                    ' Each position has its own check box in chkSubInt. An unchecked box drops every
                    ' recruit at that position.
                    If chkSubInt(RecruitList.Item(dsq(x)).Position).CheckState = CheckState.Unchecked Then
                        dsq(x) = 0
                        GoTo NextRecGuy
                    End If

                    ' The star filters apply only to report lists (DisplayRegion above zero). The report
                    ' rank is compared directly with the combo box index.
                    If cmbMinStar.SelectedIndex > 1 And DisplayRegion > 0 Then
                        ' GetRank(x) uses the slot number as the report position. This works only
                        ' because the report branch stored position x in slot x and the packing
                        ' step has not run yet.
                        NationalRank = RecruitReportList.Item(DisplayRegion).GetRank(x)
                        If NationalRank < cmbMinStar.SelectedIndex Then
                            dsq(x) = 0
                            GoTo NextRecGuy
                        End If
                    End If

                    If cmbMaxStar.SelectedIndex > 0 And DisplayRegion > 0 Then
                        NationalRank = RecruitReportList.Item(DisplayRegion).GetRank(x)
                        If NationalRank > cmbMaxStar.SelectedIndex Then
                            dsq(x) = 0
                            GoTo NextRecGuy
                        End If
                    End If

                    ' Hide-signed also drops any recruit with an SAT below 800 once
                    ' League.GameDate reaches 274.
                    If Me.chkHideSigned.CheckState = CheckState.Checked Then
                        If RecruitList.Item(dsq(x)).Signed = True Then
                            dsq(x) = 0
                            GoTo NextRecGuy
                        ElseIf RecruitList.Item(dsq(x)).SAT < 800 And League.GameDate >= 274 Then
                            dsq(x) = 0
                            GoTo NextRecGuy
                        End If
                    End If

                    If Me.chkHideCommitted.CheckState = CheckState.Checked Then
                        If RecruitList.Item(dsq(x)).Verbal = True Then
                            dsq(x) = 0
                            GoTo NextRecGuy
                        End If
                    End If

                    If Me.chkInterest.CheckState = CheckState.Checked Then
                        ' The team can see a recruit's interest if it has spent points on him or
                        ' owns the report for his region, either report j or report j+6. In those
                        ' cases a recruit with zero interest in the loaded team is dropped.
                        If RecruitList.Item(dsq(x)).GetPointsSpent(League.TeamLoaded) > 0 Or _
                            TeamList.Item(League.TeamLoaded).GetRecReport(GetRegionByGroup(RecruitList.Item(dsq(x)).GetHomeState)) = True Or _
                            TeamList.Item(League.TeamLoaded).GetRecReport(GetRegionByGroup(RecruitList.Item(dsq(x)).GetHomeState) + 6) = True Then
                            If RecruitList.Item(dsq(x)).GetInterest(League.TeamLoaded) = 0 Then
                                dsq(x) = 0
                                GoTo NextRecGuy
                            End If
                        ElseIf TeamList.Item(League.TeamLoaded).GetRecReport(6) = True Or _
                            TeamList.Item(League.TeamLoaded).GetRecReport(12) = True Then
                            For x2 = 1 To 150
                                If RecruitReportList.Item(6).GetPlayer(x2) = dsq(x) Then
                                    If RecruitList.Item(dsq(x)).GetInterest(League.TeamLoaded) = 0 Then
                                        dsq(x) = 0
                                        GoTo NextRecGuy
                                    End If
                                End If
                            Next x2
                        Else
                            ' A team with no way to see this recruit's interest loses him from the
                            ' list whenever the interest filter is on.
                            dsq(x) = 0
                            GoTo NextRecGuy
                        End If
                    End If


                    ' Keeps only recruits on whom the loaded team has spent points.
                    If Me.chkContacted.CheckState = CheckState.Checked Then
                        If RecruitList.Item(dsq(x)).GetPointsSpent(League.TeamLoaded) = 0 Then
                            dsq(x) = 0
                            GoTo NextRecGuy
                        End If
                    End If

                    ' The watch list is scanned over its 50 slots. The recruit is kept only if his
                    ' index is found there.
                    If Me.chkWatching.CheckState = CheckState.Checked Then
                        Dim watchbool As Boolean = False
                        For y = 1 To 50
                            If TeamList.Item(League.TeamLoaded).GetWatchList(y) = dsq(x) Then
                                watchbool = True
                                y = 50   'no need to re loop because we already found it
                            End If
                        Next y
                        If watchbool = False Then
                            dsq(x) = 0
                            GoTo NextRecGuy
                        End If
                    End If

                    ' Same scan over the 50-slot call list. No GoTo is needed because this is the
                    ' last filter.
                    If Me.chkCallList.CheckState = CheckState.Checked Then
                        Dim watchbool As Boolean = False
                        For y = 1 To 50
                            If TeamList.Item(League.TeamLoaded).GetCallList(y) = dsq(x) Then
                                watchbool = True
                                y = 50   'no need to re loop because we already found it
                            End If
                        Next y
                        If watchbool = False Then
                            dsq(x) = 0
                        End If
                    End If

                End If
' Target of every filter's GoTo, so a dropped slot goes straight to the next x.
NextRecGuy:
            Next x

            ' Packs the survivors to the front: each empty slot takes the last nonzero entry at or
            ' after it, and setting x2 to 1 ends the inner loop. For example, 5,0,7,0,9 with m=5
            ' becomes 5,9,7,0,0. Order is not kept, but slots 1..RecruitCount end up all nonzero,
            ' which the row loop below relies on.
            For x = 1 To m
                If dsq(x) = 0 Then
                    For x2 = m To x Step -1
                        If dsq(x2) > 0 Then
                            dsq(x) = dsq(x2)
                            dsq(x2) = 0
                            x2 = 1
                        End If
                    Next x2
                End If
            Next x
        Else
            ' Reuses the order left by the previous call. That order has one nonzero entry per
            ' grid row, starting at slot 1.
            m = Me.RecruitGrid.RowCount
        End If

        ' Counts the nonzero slots. After packing they are exactly slots 1..RecruitCount.
        RecruitCount = 0
        For x = 1 To m
            If dsq(x) > 0 Then
                RecruitCount = RecruitCount + 1
            End If
        Next x
        ' Every row is rebuilt from scratch, and the progress bar uses RecruitCount as its total.
        dsw.Clear()
        If RecruitCount > 0 Then
            iProgress = RecruitCount
            For x = 1 To RecruitCount
                With RecruitList.Item(dsq(x))
                    ' Short region label for regions 1 to 5. Any other region result shows a
                    ' blank.
                    If GetRegionByGroup(.GetHomeState) = 1 Then
                        ShowScout = "AE"
                    ElseIf GetRegionByGroup(.GetHomeState) = 2 Then
                        ShowScout = "SE"
                    ElseIf GetRegionByGroup(.GetHomeState) = 3 Then
                        ShowScout = "MW"
                    ElseIf GetRegionByGroup(.GetHomeState) = 4 Then
                        ShowScout = "GP"
                    ElseIf GetRegionByGroup(.GetHomeState) = 5 Then
                        ShowScout = "WE"
                    Else
                        ShowScout = ""
                    End If
                    ' Report lists show regional ranks for reports below 6 and national ranks for
                    ' 6 and above. ShowRank(3) is the recruit's rank within the current report,
                    ' found by scanning its 200 positions.
                    If DisplayRegion > 0 Then
                        If DisplayRegion < 6 Then
                            ShowRank(1) = .GetRegionRank(1)
                            ShowRank(2) = .GetRegionRank(2)
                            scouted2(1) = .GetRegionRank(1)
                            scouted2(2) = .GetRegionRank(2)
                        Else
                            ShowRank(1) = .GetNationalRank(1)
                            ShowRank(2) = .GetNationalRank(2)
                            scouted2(1) = .GetNationalRank(1)
                            scouted2(2) = .GetNationalRank(2)
                        End If
                        For x2 = 1 To 200
                            If RecruitReportList.Item(DisplayRegion).GetPlayer(x2) = dsq(x) Then
                                ShowRank(3) = RecruitReportList.Item(DisplayRegion).GetRank(x2)
                                scouted2(3) = RecruitReportList.Item(DisplayRegion).GetRank(x2)
                                x2 = 200
                            End If
                        Next x2
                    Else
                        ' Without a report, the third rank shows "-" and its numeric copy is
                        ' 10000, which places an unranked recruit after any ranked one when
                        ' compared numerically.
                        ShowRank(1) = .GetWSSNRank(1)
                        ShowRank(2) = .GetWSSNRank(2)
                        ShowRank(3) = "-"
                        scouted2(1) = .GetWSSNRank(1)
                        scouted2(2) = .GetWSSNRank(2)
                        scouted2(3) = 10000
                    End If
                    ' bCheck asks whether the team can see this recruit's details. It uses the
                    ' same tests as the interest filter: points spent, a report for his region (j
                    ' or j+6), or a place in the first 150 of report 6 while the team owns report
                    ' 6 or 12.
                    bCheck = False
                    j = GetRegionByGroup(.GetHomeState)
                    If .GetPointsSpent(League.TeamLoaded) > 0 Then
                        bCheck = True
                    Else
                        If TeamList.Item(League.TeamLoaded).GetRecReport(j) = True Or _
                            TeamList.Item(League.TeamLoaded).GetRecReport(j + 6) = True Then
                            bCheck = True
                        End If
                        For x2 = 1 To 150
                            If RecruitReportList.Item(6).GetPlayer(x2) = dsq(x) And _
                                (TeamList.Item(League.TeamLoaded).GetRecReport(6) = True Or _
                                 TeamList.Item(League.TeamLoaded).GetRecReport(12) = True) Then
                                bCheck = True
                            End If
                        Next x2
                    End If
                    If bCheck = True Then
                        ' GPA is shown once the recruit is visible. SAT is also shown when
                        ' GameDate is past 273, and only for high-school recruits (Year 0).
                        ' Junior-college recruits show "-".
                        ShowGPA = Format(.GPA, "0.0")
                        GPAValue = .GPA
                        If League.GameDate > 273 Then
                            If .Year > 0 Then
                                ShowSAT = "-"
                                ShowSATZero = 0
                            Else
                                ShowSAT = .SAT
                                ShowSATZero = .SAT
                            End If
                        Else
                            ShowSAT = "-"
                            ShowSATZero = 0
                        End If
                    Else
                        ShowGPA = "-"
                        GPAValue = 0
                        ShowSAT = "-"
                        ShowSATZero = 0
                    End If
                    ' Year above 0 marks a junior-college recruit.
                    If .Year > 0 Then
                        ShowClass = "JC"
                    Else
                        ShowClass = "HS"
                    End If
                    ShowInterest = ""
                    ' InterestMark is a numeric code for the interest symbol, stored in the row's
                    ' values: 0 for "-", 1 for "?", and 2 to 4 for one to three plus signs.
                    InterestMark = 0
                    If bCheck = True Then
                        ' The interest thresholds rise after day 93. For example, interest 12
                        ' gives "+++" on day 50 (over 10) but only "+" on day 120 (not over 15).
                        If League.GameDate <= 93 Then
                            If .GetInterest(League.TeamLoaded) > 0 Then
                                If .GetInterest(League.TeamLoaded) > 10 Then
                                    ShowInterest = "+++"
                                    InterestMark = 4
                                ElseIf .GetInterest(League.TeamLoaded) > 5 Then
                                    ShowInterest = "++"
                                    InterestMark = 3
                                ElseIf .GetInterest(League.TeamLoaded) > 0 Then
                                    ShowInterest = "+"
                                    InterestMark = 2
                                End If
                            Else
                                ShowInterest = "-"
                                InterestMark = 0
                            End If
                        Else
                            If .GetInterest(League.TeamLoaded) > 0 Then
                                If .GetInterest(League.TeamLoaded) > 30 Then
                                    ShowInterest = "+++"
                                    InterestMark = 4
                                ElseIf .GetInterest(League.TeamLoaded) > 15 Then
                                    ShowInterest = "++"
                                    InterestMark = 3
                                ElseIf .GetInterest(League.TeamLoaded) > 0 Then
                                    ShowInterest = "+"
                                    InterestMark = 2
                                End If
                            Else
                                ShowInterest = "-"
                                InterestMark = 0
                            End If
                        End If
                    Else
                        ' "?" means the team cannot see this recruit's interest at all.
                        ShowInterest = "?"
                        InterestMark = 1
                    End If

                    If .GetVisited(League.TeamLoaded) = True Then
                        ShowVisited = "Yes"
                    Else
                        ShowVisited = "No"
                    End If
                    If .GetScholarshipOffer(League.TeamLoaded) = True Then
                        ShowFA = "Yes"
                    Else
                        ShowFA = "No"
                    End If
                    If League.CoachLoaded > 0 Then
                        ' The coach's save file is located by the coach's first and last name
                        ' under the application's saves folder. It is opened again for every
                        ' recruit and closed at the end of that recruit's iteration.
                        DBName = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(League.CoachLoaded).GetFirstName & " " & CoachList.Item(League.CoachLoaded).GetLastName & ".coa"
                        db = DAODBEngine_definst.OpenDatabase(DBName, True, True, ";pwd=tcbenter")
                        bCheck = False
                        ' The whole RecruitSkills table is scanned to learn whether this recruit
                        ' has a row with TimesScouted above 0. That is checked before the
                        ' per-recruit query divides by TimesScouted.
                        frm = db.OpenRecordset("SELECT RecruitID, TimesScouted FROM RecruitSkills")
                        Do While Not (frm.EOF)
                            If frm.Fields("RecruitID").Value = dsq(x) And frm.Fields("TimesScouted").Value > 0 Then
                                bCheck = True
                            End If
                            frm.MoveNext()
                        Loop
                        frm.Close()
                    Else
                        bCheck = False
                    End If
                    If bCheck = True Then
                        frm = db.OpenRecordset("SELECT * FROM RecruitSkills WHERE RecruitID = " & dsq(x))
                        s = frm.Fields("TimesScouted").Value
                        ' Stored skill values are totals across scoutings, so each one is divided
                        ' by TimesScouted and truncated before grading. For example, Scoring 130
                        ' over 3 scoutings gives Int(43.3) = 43, which is an "A" at 40 or more.
                        Skill = Int(frm.Fields("Scoring").Value / s)
                        If Skill >= 40 Then
                            scouted(1) = "A"
                        ElseIf Skill >= 30 Then
                            scouted(1) = "B"
                        ElseIf Skill >= 20 Then
                            scouted(1) = "C"
                        ElseIf Skill >= 10 Then
                            scouted(1) = "D"
                        Else
                            scouted(1) = "F"
                        End If
                        ' Each skill has its own cut-offs for A to D. Anything below the D cut-off
                        ' is "F".
                        Skill = Int(frm.Fields("Passing").Value / s)
                        If Skill >= 40 Then
                            scouted(2) = "A"
                        ElseIf Skill >= 35 Then
                            scouted(2) = "B"
                        ElseIf Skill >= 30 Then
                            scouted(2) = "C"
                        ElseIf Skill >= 20 Then
                            scouted(2) = "D"
                        Else
                            scouted(2) = "F"
                        End If
                        Skill = Int(frm.Fields("Handling").Value / s)
                        If Skill >= 75 Then
                            scouted(3) = "A"
                        ElseIf Skill >= 65 Then
                            scouted(3) = "B"
                        ElseIf Skill >= 50 Then
                            scouted(3) = "C"
                        ElseIf Skill >= 40 Then
                            scouted(3) = "D"
                        Else
                            scouted(3) = "F"
                        End If
                        Skill = Int(frm.Fields("InShooting").Value / s)
                        If Skill >= 30 Then
                            scouted(4) = "A"
                        ElseIf Skill >= 20 Then
                            scouted(4) = "B"
                        ElseIf Skill >= 15 Then
                            scouted(4) = "C"
                        ElseIf Skill >= 7 Then
                            scouted(4) = "D"
                        Else
                            scouted(4) = "F"
                        End If
                        Skill = Int(frm.Fields("OutShooting").Value / s)
                        If Skill >= 35 Then
                            scouted(5) = "A"
                        ElseIf Skill >= 30 Then
                            scouted(5) = "B"
                        ElseIf Skill >= 25 Then
                            scouted(5) = "C"
                        ElseIf Skill >= 15 Then
                            scouted(5) = "D"
                        Else
                            scouted(5) = "F"
                        End If
                        Skill = Int(frm.Fields("FTShooting").Value / s)
                        If Skill >= 90 Then
                            scouted(6) = "A"
                        ElseIf Skill >= 80 Then
                            scouted(6) = "B"
                        ElseIf Skill >= 70 Then
                            scouted(6) = "C"
                        ElseIf Skill >= 60 Then
                            scouted(6) = "D"
                        Else
                            scouted(6) = "F"
                        End If
                        frm.Close()
                    Else
                        ' Unscouted, or no coach loaded: all six offensive grades show "-".
                        scouted(1) = "-"
                        scouted(2) = "-"
                        scouted(3) = "-"
                        scouted(4) = "-"
                        scouted(5) = "-"
                        scouted(6) = "-"
                    End If
                    ' The same existence check is repeated on the still-open database before the
                    ' defensive and athletic grades are read.
                    If League.CoachLoaded > 0 Then
                        bCheck = False
                        frm = db.OpenRecordset("SELECT RecruitID, TimesScouted FROM RecruitSkills")
                        Do While Not (frm.EOF)
                            If frm.Fields("RecruitID").Value = dsq(x) And frm.Fields("TimesScouted").Value > 0 Then
                                bCheck = True
                            End If
                            frm.MoveNext()
                        Loop
                        frm.Close()
                    Else
                        bCheck = False
                    End If
                    If bCheck = True Then
                        frm = db.OpenRecordset("SELECT * FROM RecruitSkills WHERE RecruitID = " & dsq(x))
                        s = frm.Fields("TimesScouted").Value
                        Skill = Int(frm.Fields("Defense").Value / s)
                        If Skill >= 70 Then
                            scouted(7) = "A"
                        ElseIf Skill >= 60 Then
                            scouted(7) = "B"
                        ElseIf Skill >= 45 Then
                            scouted(7) = "C"
                        ElseIf Skill >= 30 Then
                            scouted(7) = "D"
                        Else
                            scouted(7) = "F"
                        End If
                        Skill = Int(frm.Fields("Rebounding").Value / s)
                        If Skill >= 45 Then
                            scouted(8) = "A"
                        ElseIf Skill >= 40 Then
                            scouted(8) = "B"
                        ElseIf Skill >= 35 Then
                            scouted(8) = "C"
                        ElseIf Skill >= 30 Then
                            scouted(8) = "D"
                        Else
                            scouted(8) = "F"
                        End If
                        Skill = Int(frm.Fields("Blocking").Value / s)
                        If Skill >= 50 Then
                            scouted(9) = "A"
                        ElseIf Skill >= 40 Then
                            scouted(9) = "B"
                        ElseIf Skill >= 35 Then
                            scouted(9) = "C"
                        ElseIf Skill >= 25 Then
                            scouted(9) = "D"
                        Else
                            scouted(9) = "F"
                        End If
                        Skill = Int(frm.Fields("Stealing").Value / s)
                        If Skill >= 55 Then
                            scouted(10) = "A"
                        ElseIf Skill >= 45 Then
                            scouted(10) = "B"
                        ElseIf Skill >= 35 Then
                            scouted(10) = "C"
                        ElseIf Skill >= 25 Then
                            scouted(10) = "D"
                        Else
                            scouted(10) = "F"
                        End If
                        Skill = Int(frm.Fields("Athletic").Value / s)
                        If Skill >= 90 Then
                            scouted(11) = "A"
                        ElseIf Skill >= 80 Then
                            scouted(11) = "B"
                        ElseIf Skill >= 70 Then
                            scouted(11) = "C"
                        ElseIf Skill >= 60 Then
                            scouted(11) = "D"
                        Else
                            scouted(11) = "F"
                        End If
                        ' The twelfth grade comes from the recruit's scouting credits for the
                        ' coach's team, not from the save file. It is filled only when the recruit
                        ' has been scouted in that file.
                        If .GetScoutedCredits(CoachList.Item(League.CoachLoaded).TeamID) >= 930 Then
                            scouted(12) = "A"
                        ElseIf .GetScoutedCredits(CoachList.Item(League.CoachLoaded).TeamID) >= 630 Then
                            scouted(12) = "B"
                        ElseIf .GetScoutedCredits(CoachList.Item(League.CoachLoaded).TeamID) >= 300 Then
                            scouted(12) = "C"
                        ElseIf .GetScoutedCredits(CoachList.Item(League.CoachLoaded).TeamID) >= 200 Then
                            scouted(12) = "D"
                        Else
                            scouted(12) = "F"
                        End If
                        frm.Close()
                    Else
                        scouted(7) = "-"
                        scouted(8) = "-"
                        scouted(9) = "-"
                        scouted(10) = "-"
                        scouted(11) = "-"
                        scouted(12) = "-"
                    End If
                    With dsw.Rows
                        ' Values go in column order. Column 32 is dsq(x), the RecruitList index,
                        ' which the final loop reads back. The trailing values are numeric copies
                        ' of the displayed rank, GPA, SAT and stat strings, plus a last-name-first
                        ' name key.
                        .Add(ConvertPosition(RecruitList.Item(dsq(x)).Position), Trim(Mid(RecruitList.Item(dsq(x)).GetFirstName, 1, 1)) & ". " & RecruitList.Item(dsq(x)).GetLastName, RecruitList.Item(dsq(x)).GetDisplayHeight, RecruitList.Item(dsq(x)).Weight, RecruitList.Item(dsq(x)).GetHomeState, ShowScout, ShowRank(1), ShowRank(2), ShowRank(3), ShowGPA, ShowSAT, ShowClass, ShowInterest, ShowVisited, ShowFA, scouted(1), scouted(2), scouted(3), scouted(4), scouted(5), scouted(6), scouted(7), scouted(8), scouted(9), scouted(10), scouted(11), scouted(12), Format(RecruitList.Item(dsq(x)).PPG, "0.0"), Format(RecruitList.Item(dsq(x)).APG, "0.0"), Format(RecruitList.Item(dsq(x)).RPG, "0.0"), Format(RecruitList.Item(dsq(x)).BPG, "0.0"), Format(RecruitList.Item(dsq(x)).SPG, "0.0"), dsq(x), RecruitList.Item(dsq(x)).Position, RecruitList.Item(dsq(x)).Height, InterestMark, "", RecruitList.Item(dsq(x)).GetLastName & RecruitList.Item(dsq(x)).GetFirstName, scouted2(1), scouted2(2), scouted2(3), GPAValue, ShowSATZero, RecruitList.Item(dsq(x)).PPG, RecruitList.Item(dsq(x)).APG, RecruitList.Item(dsq(x)).RPG, RecruitList.Item(dsq(x)).BPG, RecruitList.Item(dsq(x)).SPG)
                    End With
                    ' Records the order in which rows were added. The final loop overwrites it
                    ' with the grid's displayed order.
                    RecruitOrder(x) = dsq(x)
                    iIncrements = iIncrements + 1
                    frmPopup.MoveBar()
                    ' Closes the save file opened for this recruit. db is opened only when a coach
                    ' is loaded.
                    If League.CoachLoaded > 0 Then
                        db.Close()
                    End If
                End With
            Next x
            ' Second pass, after all rows exist: a recruit is highlighted in yellow if the team
            ' has him in any of its 10 game-tape slots, 3 scout-live slots, 3 hosting slots or 4
            ' visiting slots. Otherwise his row is white.
            For x = 1 To RecruitCount
                bCheck = False
                For y = 1 To 10
                    If TeamList.Item(League.TeamLoaded).GetGameTapes(y) = dsq(x) Then
                        bCheck = True
                    End If
                Next y
                For y = 1 To 3
                    If TeamList.Item(League.TeamLoaded).GetScoutLive(y) = dsq(x) Then
                        bCheck = True
                    End If
                    If TeamList.Item(League.TeamLoaded).GetHosting(y) = dsq(x) Then
                        bCheck = True
                    End If
                Next y
                For y = 1 To 4
                    If TeamList.Item(League.TeamLoaded).GetVisiting(y) = dsq(x) Then
                        bCheck = True
                    End If
                Next y
                ' The position Find returns in RecruitGridSource is used directly as the grid row
                ' index, so the binding source and the grid must list rows in the same order.
                If RecruitGridSource.Find("pid", dsq(x)) >= 0 Then
                    GridRow = Me.RecruitGrid.Rows(RecruitGridSource.Find("pid", dsq(x)))
                    If bCheck = True Then
                        GridRow.DefaultCellStyle.ForeColor = Color.FromArgb(255, 225, 0)
                    Else
                        GridRow.DefaultCellStyle.ForeColor = Color.White
                    End If
                End If
            Next x

        End If
        frmPopup.Close()
        ' Scrolls back to the first row, but only when rows exist, since an empty grid has no row
        ' 0 to show.
        If RecruitGrid.RowCount > 0 Then
            RecruitGrid.FirstDisplayedScrollingRowIndex = 0
        End If
        RecruitGrid.Visible = True
        Call TurnOnTimers()
        ' Copies column 32 (the recruit index) from every grid row, in displayed order, into dsq
        ' and RecruitOrder from slot 1. A later call with bNew False rebuilds the rows in this
        ' order.
        For x = 0 To RecruitGrid.RowCount - 1
            dsq(x + 1) = RecruitGrid.Item(32, x).Value
            RecruitOrder(x + 1) = RecruitGrid.Item(32, x).Value
        Next x
    End Sub
End Class
