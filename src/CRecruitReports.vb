' Runs the preseason recruiting-report stage across three methods. InitializeReports picks which
' of 12 report slots each computer-managed team holds and charges every team's budget for its
' slots. It then calls CreateRecruitReports and, depending on whether this is the league's first
' season, either Transfers or a first-year camp email step. CreateRecruitReports fills five
' regional reports and one national report from noisy, sorted CreditsPot scores, ranks the
' entries, writes region, national and WSSN ranks onto each recruit, and on game date 1 records
' camp attendance. Transfers moves departing players off rosters into a fresh global TransferList,
' mails human coaches, scores each school's interest in every transfer and stores a top-ten
' preview. All three share the global team, recruit, player, coach and league lists and the
' frmPopup progress window, which CreateRecruitReports shows and InitializeReports closes.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
''' <summary>
''' Keeps no state of its own: every method reads and writes the global lists and the DAO save files
''' in the saves folder, so a fresh instance is enough to make any call.
''' </summary>
Public Class CRecruitReports
    ''' <summary>
    ''' Entry point for the stage. Slot flags and budgets must be settled before
    ''' CreateRecruitReports rebuilds the report contents, and frmPopup is left open by that builder
    ''' so this method can relabel and finally close it.
    ''' </summary>
    Public Sub InitializeReports()

        Dim tempDB As DAO.Database
        Dim tempRS As DAO.Recordset
        Dim tempStr As String
        ' Region comes from GetRegionByGroup and is used directly as a report slot (1-5) and,
        ' offset by 6, as the matching cheaper slot (7-11).
        Dim tempCounter, tempCounter2, PrestigeTotal, Region As Short
        Dim Credits As Integer
        ' Used only for the rookie dump call near the end of the method.
        Dim playerClass As New CEndSeason

        '****************************************************************
        'Create Recruit Reports
        '****************************************************************
        For tempCounter = 1 To TeamList.Count
            'Set prestige
            PrestigeTotal = CShort(TeamList.Item(tempCounter).CurrentPrestige + TeamList.Item(tempCounter).HistoricalPrestige)
            'Check to see if the coach is the player's
            If Not (TeamList.Item(tempCounter).HumanOwned = True) Or (League.AutoOffseason = True) Or (CoachList.Item(TeamList.Item(tempCounter).GetCoachID(1)).IsHuman = False) Then
                'Give them one report for their area
                For tempCounter2 = 1 To 12
                    ' Only teams that are not human-run, or whose head coach is not human, or any
                    ' team when League.AutoOffseason is set, reach this point. Their 12 flags are
                    ' cleared first so last season's choices never carry over. Human teams skip
                    ' the whole block and keep whatever flags they already hold.
                    TeamList.Item(tempCounter).SetRecReport(False, tempCounter2)
                Next
                ' Worked with the home state of the school, not of any recruit, so a team always
                ' gets the slots tied to its own region.
                Region = GetRegionByGroup(TeamList.Item(tempCounter).GetState())
                'Give them others based on their conference and prestige
                If TeamList.Item(tempCounter).CurrentBudget < 100000 Then
                    ' Budget under 100000 buys only the cheap slot for the team's own region. For
                    ' example, region 4 with budget 90000 gets slot 10 alone and the charge loop
                    ' below takes 5000, leaving 85000.
                    TeamList.Item(tempCounter).SetRecReport(True, CShort(Region + 6))
                Else
                    ' Prestige 50 or more switches on all five cheap regional slots (7-11). The
                    ' branches below may then swap the own-region cheap slot for its full-price
                    ' counterpart.
                    If PrestigeTotal >= 50 Then
                        For tempCounter2 = 1 To 5
                            TeamList.Item(tempCounter).SetRecReport(True, CShort(tempCounter2 + 6))
                        Next
                    End If
                    ' Top tier needs both prestige 80+ and budget 160000+. Example: prestige 85,
                    ' budget 200000, region 3 ends with slots 3, 6, 7, 8, 10, 11 on. That costs
                    ' 30000 + 80000 + 4 x 5000 = 130000, leaving 70000.
                    If PrestigeTotal >= 80 And TeamList.Item(tempCounter).CurrentBudget >= 160000 Then
                        TeamList.Item(tempCounter).SetRecReport(True, 6)
                        TeamList.Item(tempCounter).SetRecReport(True, Region)
                        ' The full-price own-region slot replaces the cheap one for the same
                        ' region, so the team is not charged twice for its own area.
                        TeamList.Item(tempCounter).SetRecReport(False, CShort(Region + 6))
                    ElseIf PrestigeTotal >= 70 Then
                        ' Prestige 70-79 (or 80+ with budget under 160000) gets slot 12 instead of
                        ' slot 6. Example: prestige 75, budget 150000, region 1 ends with slots 1,
                        ' 8, 9, 10, 11, 12 on. That costs 30000 + 20000 + 10000 = 60000.
                        TeamList.Item(tempCounter).SetRecReport(True, 12)
                        TeamList.Item(tempCounter).SetRecReport(True, Region)
                        TeamList.Item(tempCounter).SetRecReport(False, CShort(Region + 6))
                    Else
                        ' Below prestige 70 the team still gets its full-price own-region slot.
                        ' With prestige 50-69 the other four cheap slots set above stay on; below
                        ' 50 no cheap slot was ever set.
                        TeamList.Item(tempCounter).SetRecReport(True, Region)
                        TeamList.Item(tempCounter).SetRecReport(False, CShort(Region + 6))
                    End If
                End If
            End If
        Next

        'Remove the cost from the team's budget
        For tempCounter = 1 To TeamList.Count
            ' Price table by slot: 1-5 cost 30000 each, 6 costs 80000, 7-11 cost 5000 each, 12
            ' costs 10000. Every value from 1 to 12 lands in a branch, so Credits is always set
            ' before use.
            For tempCounter2 = 1 To 12
                'Set the credits to each 
                If tempCounter2 <= 5 Then
                    Credits = 30000
                ElseIf tempCounter2 = 6 Then
                    Credits = 80000
                ElseIf tempCounter2 <= 11 Then
                    Credits = 5000
                ElseIf tempCounter2 = 12 Then
                    Credits = 10000
                End If
                'Will they get a report?
                If TeamList.Item(tempCounter).GetRecReport(tempCounter2) = True Then
                    ' Charges every team, human-run ones included, for each flag it holds. Flags
                    ' set elsewhere for human teams are therefore billed here too.
                    TeamList.Item(tempCounter).CurrentBudget = TeamList.Item(tempCounter).CurrentBudget - Credits
                End If
            Next
        Next

        ' Report contents are rebuilt for the whole league no matter which slots teams hold; the
        ' builder never reads the flags set above.
        CreateRecruitReports()
        For tempCounter = 1 To TeamList.Count
            'Reset the questions left (1 question for each of the 20 commitments possible)
            TeamList.Item(tempCounter).QuestionsLeft = 20
        Next
        PSDoevents()

        ' CreateRecruitReports leaves frmPopup shown, so the same window is reused for the
        ' remaining steps.
        frmPopup.labMessage.Text = "Finishing..."
        ' Only later seasons run the transfer pass; its emails are dated 35 and 36, which lines up
        ' with AdvanceDate(35). The first season skips transfers and goes straight to the summer
        ' travel step.
        If League.SeasonID <> League.FirstYear Then
            'Check for transfers
            Transfers()
            ' Called after Transfers, so the transfer emails are already written when the date
            ' moves.
            AdvanceDate(35)
        Else
            'Make camp attendance
            AdvanceDate(55)

            'Send syping email out
            For tempCounter = 1 To TeamList.Count
                ' One message per team whose first coach slot (GetCoachID(1)) holds a human coach.
                If CoachList.Item(TeamList.Item(tempCounter).GetCoachID(1)).IsHuman = True Then
                    ' Each human coach's save is a separate database named from the coach's first
                    ' and last name, so the name must match the one the file was created under.
                    tempStr = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(tempCounter).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(tempCounter).GetCoachID(1)).GetLastName & ".coa"
                    ' DAO OpenDatabase with options True and read-only False opens the file
                    ' exclusively and for writing, so no other handle may hold it at this moment.
                    tempDB = DAODBEngine_definst.OpenDatabase(tempStr, True, False, ";pwd=YOUR_DB_PASSWORD")
                    tempRS = tempDB.OpenRecordset("Emails")
                    tempRS.AddNew()
                    tempRS.Fields("From").Value = "Athletic Director"
                    tempRS.Fields("Subject").Value = "Summer Travel Schedule"
                    tempRS.Fields("Message").Value = "Coach - With the summer camps rapidly approaching we need to be able to book transportation and hotels for you and your coaches if you are planning on attending any of the summer camps. Please click the 'summer travel' button above to confirm your travel plans." & vbNewLine & vbNewLine & _
                                                      "Also be sure that before you go to the camps that you assign recruits to your watch list. If those recruits are at the camp you will be notified afterwards and get extra scouting notes on them."
                    ' Messages carry the in-game day they belong to rather than a real timestamp.
                    tempRS.Fields("Day").Value = 56
                    tempRS.Fields("CoachID").Value = CoachList.Item(TeamList.Item(tempCounter).GetCoachID(1)).CoachID
                    ' The numeric status fields are all written as 0 for a new message.
                    tempRS.Fields("ActionNeeded").Value = 0
                    tempRS.Fields("ActionTaken").Value = 0
                    tempRS.Fields("Read").Value = 0
                    tempRS.Fields("Player").Value = 0
                    tempRS.Fields("TeamID").Value = CoachList.Item(TeamList.Item(tempCounter).GetCoachID(1)).TeamID
                    ' Type is the tag stored with the message; the commissioner version below uses
                    ' its own tag.
                    tempRS.Fields("Type").Value = "summersched"
                    tempRS.Update()
                    tempRS.Close()
                    tempDB.Close()
                    ' The sound plays only for the coach whose save is currently loaded, not for
                    ' every human coach.
                    If CoachList.Item(TeamList.Item(tempCounter).GetCoachID(1)).CoachID = League.CoachLoaded Then
                        PlayNonLoopSound(True, "\audio\interface\email.wav")
                    End If
                End If
            Next

            'Commish emails
            tempStr = My.Application.Info.DirectoryPath & "\saves\commish.coa"
            ' The commissioner save is a single shared file, opened the same way as the coach
            ' saves.
            tempDB = DAODBEngine_definst.OpenDatabase(tempStr, True, False, ";pwd=YOUR_DB_PASSWORD")
            tempRS = tempDB.OpenRecordset("Emails")
            tempRS.AddNew()
            tempRS.Fields("From").Value = "DDS:CB2 Developer"
            tempRS.Fields("Subject").Value = "Summer Travel Schedule"
            tempRS.Fields("Message").Value = "As Commissioner you have the ability to advance through the season via your email box. Remember that if you are running a MultiPlayer league make sure you have imported all the team files prior to running any processes from the email. If this is a single player league you can advance through all the stages without entering the commissioner's office unless you are not the coach of any team in which case you will need to use these emails to advance stages." & vbNewLine & vbNewLine & _
                                               "To run the summer travel stage click the >> button above."
            tempRS.Fields("Day").Value = 56
            ' CoachID 0 addresses the commissioner; unlike the coach rows, no TeamID field is
            ' written.
            tempRS.Fields("CoachID").Value = 0
            tempRS.Fields("ActionNeeded").Value = 0
            tempRS.Fields("ActionTaken").Value = 0
            tempRS.Fields("Read").Value = 0
            tempRS.Fields("Player").Value = 0
            ' A different tag from the coach message, so the two kinds of row can be told apart.
            tempRS.Fields("Type").Value = "summerschedrun"
            tempRS.Update()
            tempRS.Close()
            tempDB.Close()

        End If

        'Dump possible DDS:PB rookies
        playerClass.DumpDDSPBRookies()

        'Close the progress bar
        frmBuyReports.Close()
        ' Refreshes the inbox of whichever office is active: the coach office when a coach is
        ' loaded, otherwise the commissioner office.
        If League.CoachLoaded > 0 Then
            frmCoachOffice.CheckEmail()
        Else
            frmCommishOffice.CheckEmail()
        End If
        ' Closed last, after the inbox refresh, because this method and CreateRecruitReports both
        ' wrote status text to it.
        frmPopup.Close()

    End Sub
    ''' <summary>
    ''' Builds the report contents and rank data in a fixed order. Regional reports 1-5 come first,
    ''' then national report 6, then the unsaved WSSN ordering in TempArray, then the 1-5 star
    ''' ranks. After those, each recruit's old ranks are rotated to the "last" fields and new ranks
    ''' are written. Camp attendance on game date 1 uses the WSSN ordering, so the order of these
    ''' steps matters.
    ''' </summary>
    Public Sub CreateRecruitReports()

        Dim tempRS As DAO.Recordset
        Dim tempDB As DAO.Database
        ' Short counters are enough because the largest count handled is 1800.
        Dim tempCounter, tempCounter2, tempCounter3, tempCounter4 As Short
        Dim tempInt As Integer
        ' LastPos counts, per position 1-5, how many recruits of that position have appeared so
        ' far in the list being walked; index 0 is never used.
        Dim LastPos() As Short
        Dim tempShort, tempShort2 As Short
        ' GroupPot counts, per region 1-5, how many recruits of that region have appeared so far
        ' in the WSSN order.
        Dim GroupPot() As Short
        Dim tempClass As clsRecruit
        Dim tempReport As clsRecruitReport
        ' TempArray holds RecruitList indexes and TotalCredits holds their matching scores; the
        ' two are always swapped together so each pair stays aligned.
        Dim TempArray() As Short
        Dim tempInt2 As Integer
        ' Counter(region, position) is the per-region, per-position running count used for the
        ' fourth WSSN rank.
        Dim Counter(,) As Short
        Dim TotalCredits() As Integer

        frmPopup.Show()
        frmPopup.imgProgressBar.Width = 0
        frmPopup.imgProgressBar.Visible = True
        ' The method makes 20 MoveBar calls, each after raising iIncrements: 5 regional, 1
        ' national, 1 WSSN, 6 star-rank, 5 regional-rank, 1 national-rank and 1 WSSN-rank. Adding
        ' or removing a stage means keeping this total in step.
        iProgress = 20
        iIncrements = 0

        ReDim LastPos(5)
        ReDim GroupPot(5)
        ' Indexes 1-1800 are used, so RecruitList may hold at most 1800 recruits. The WSSN pass
        ' below walks all 1800 slots, which assumes it holds at least that many.
        ReDim TempArray(1800)
        ReDim Counter(5, 5)
        ReDim TotalCredits(1800)

        'Reset all reports
        For tempCounter = 1 To 6
            ' Each report has 200 slots; all six are zeroed so slots left unfilled below read as
            ' player 0 with 0 credits.
            For tempCounter2 = 1 To 200
                RecruitReportList.Item(tempCounter).SetCredits(0, tempCounter2)
                RecruitReportList.Item(tempCounter).SetPlayer(0, tempCounter2)
                RecruitReportList.Item(tempCounter).SetRank(0, tempCounter2)
            Next
        Next
        PSDoevents()

        frmPopup.labMessage.Text = "Creating Regional Reports..."
        For tempCounter = 1 To 5
            'RESET ARRAYS
            For tempCounter4 = 1 To 1800
                TempArray(tempCounter4) = 0
                TotalCredits(tempCounter4) = 0
            Next
            'Add recruits in the region to the array
            tempShort = 0
            ' The full recruit list is scanned once for each of the five regions, keeping only
            ' recruits whose home state maps to the current region.
            For tempCounter4 = 1 To RecruitList.Count
                tempClass = RecruitList.Item(tempCounter4)
                If GetRegionByGroup(tempClass.GetHomeState) = tempCounter Then
                    tempShort = tempShort + 1
                    ' Score is CreditsPot shifted by a random whole percent from -5 to +5.
                    ' Rnd()*11-5 lies in [-5, 6) and Int floors it, giving -5..5. Example:
                    ' CreditsPot 500 with a roll of +2 scores 510.
                    tempInt = CInt(Int(tempClass.CreditsPot * (Int(Rnd() * 11 - 5) / 100 + 1)))
                    'Add the credit value
                    TempArray(tempShort) = tempCounter4
                    ' The score sits at the same index as the recruit's list position in
                    ' TempArray.
                    TotalCredits(tempShort) = tempInt
                End If
                ' Only drops the local reference; the recruit stays in RecruitList.
                tempClass = Nothing
            Next
            'SORT THE ARRAYS
            For tempCounter3 = 1 To tempShort
                ' Bubble sort, highest score first, making tempShort passes over the filled part
                ' only. The strict < test never swaps equal scores, so ties keep the order
                ' recruits appear in RecruitList.
                For tempCounter4 = 1 To tempShort - 1
                    If TotalCredits(tempCounter4) < TotalCredits(tempCounter4 + 1) Then
                        tempInt2 = TotalCredits(tempCounter4)
                        TotalCredits(tempCounter4) = TotalCredits(tempCounter4 + 1)
                        TotalCredits(tempCounter4 + 1) = tempInt2
                        ' The recruit index is swapped along with its score so TempArray(n) is
                        ' always the recruit whose score is TotalCredits(n).
                        tempShort2 = TempArray(tempCounter4)
                        TempArray(tempCounter4) = TempArray(tempCounter4 + 1)
                        TempArray(tempCounter4 + 1) = tempShort2
                    End If
                Next
            Next
            'AND ADD THE RECRUIT TO THE NEW REPORT
            For tempCounter2 = 1 To 200
                ' The top 200 scores go in order into this region's report. If a region has fewer
                ' than 200 recruits, the remaining slots copy the zeros left by the reset.
                RecruitReportList.Item(tempCounter).SetCredits(TotalCredits(tempCounter2), tempCounter2)
                RecruitReportList.Item(tempCounter).SetPlayer(TempArray(tempCounter2), tempCounter2)
            Next
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
        Next
        PSDoevents()

        frmPopup.labMessage.Text = "Creating National Report..."
        'RESET ARRAYS
        For tempCounter = 1 To 1800
            ' The same arrays are reused for the national list, so they are cleared first to drop
            ' the last region's entries.
            TempArray(tempCounter) = 0
            TotalCredits(tempCounter) = 0
        Next
        'Create National ARRAY
        tempShort = 0
        For tempCounter = 1 To RecruitList.Count
            tempClass = RecruitList.Item(tempCounter)
            tempShort = tempShort + 1
            ' National noise is wider and skewed upward: Rnd()*16-7 floors to -7..8 percent.
            ' CreditsPot 500 with +8 scores 540; with -7 it scores about 465.
            tempInt = CInt(Int(tempClass.CreditsPot * (Int(Rnd() * 16 - 7) / 100 + 1)))
            'Add the credit value
            TempArray(tempShort) = tempCounter
            ' Every recruit is included here, so tempShort ends equal to RecruitList.Count.
            TotalCredits(tempShort) = tempInt
            tempClass = Nothing
        Next
        'SORT ARRAYS
        For tempCounter3 = 1 To tempShort
            ' Same descending bubble sort as the regional step, over all recruits.
            For tempCounter4 = 1 To tempShort - 1
                If TotalCredits(tempCounter4) < TotalCredits(tempCounter4 + 1) Then
                    tempInt2 = TotalCredits(tempCounter4)
                    TotalCredits(tempCounter4) = TotalCredits(tempCounter4 + 1)
                    TotalCredits(tempCounter4 + 1) = tempInt2
                    tempShort2 = TempArray(tempCounter4)
                    TempArray(tempCounter4) = TempArray(tempCounter4 + 1)
                    TempArray(tempCounter4 + 1) = tempShort2
                End If
            Next
        Next
        'ADD THE RECRUITS TO THE NATIONAL REPORT
        For tempCounter2 = 1 To 150
            ' Only 150 entries fill the national report; its slots 151-200 keep the zeros from the
            ' reset at the top.
            RecruitReportList.Item(6).SetCredits(TotalCredits(tempCounter2), tempCounter2)
            RecruitReportList.Item(6).SetPlayer(TempArray(tempCounter2), tempCounter2)
        Next
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()
        PSDoevents()

        'CREATE WSSN REPORTS
        frmPopup.labMessage.Text = "Creating WSSN Report..."
        'RESET ARRAYS
        For tempCounter = 1 To 1800
            ' Arrays cleared again for the WSSN list; the national scores are already stored in
            ' report 6.
            TempArray(tempCounter) = 0
            TotalCredits(tempCounter) = 0
        Next
        'Create WSSN ARRAY
        tempShort = 0
        For tempCounter = 1 To RecruitList.Count
            tempClass = RecruitList.Item(tempCounter)
            tempShort = tempShort + 1
            ' WSSN noise shrinks as CreditsPot rises. 1300 and up gets -7..8 percent, 600-1299
            ' gets -10..10, 450-599 gets -15..15, and lower gets -20..20. Example: CreditsPot 500
            ' lands anywhere from about 425 to 575, so mid-level recruits shuffle more than stars.
            If tempClass.CreditsPot >= 1300 Then
                tempInt = CInt(Int(tempClass.CreditsPot * (Int(Rnd() * 16 - 7) / 100 + 1)))
            ElseIf tempClass.CreditsPot >= 600 Then
                tempInt = CInt(Int(tempClass.CreditsPot * (Int(Rnd() * 21 - 10) / 100 + 1)))
            ElseIf tempClass.CreditsPot >= 450 Then
                tempInt = CInt(Int(tempClass.CreditsPot * (Int(Rnd() * 31 - 15) / 100 + 1)))
            Else
                tempInt = CInt(Int(tempClass.CreditsPot * (Int(Rnd() * 41 - 20) / 100 + 1)))
            End If
            'Add the credit value
            TempArray(tempShort) = tempCounter
            ' Scores and recruit indexes stay aligned as in the other lists.
            TotalCredits(tempShort) = tempInt
            tempClass = Nothing
        Next
        'SORT ARRAYS
        For tempCounter3 = 1 To tempShort
            ' This sorted list is not copied into any report. It stays in TempArray for the WSSN
            ' ranks and camp attendance below, so TempArray must not be cleared or reused before
            ' those steps.
            For tempCounter4 = 1 To tempShort - 1
                If TotalCredits(tempCounter4) < TotalCredits(tempCounter4 + 1) Then
                    tempInt2 = TotalCredits(tempCounter4)
                    TotalCredits(tempCounter4) = TotalCredits(tempCounter4 + 1)
                    TotalCredits(tempCounter4 + 1) = tempInt2
                    tempShort2 = TempArray(tempCounter4)
                    TempArray(tempCounter4) = TempArray(tempCounter4 + 1)
                    TempArray(tempCounter4 + 1) = tempShort2
                End If
            Next
        Next
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()
        PSDoevents()

        frmPopup.labMessage.Text = "Ranking Recruits..."
        'RANK THE RECRUITS
        For tempCounter = 1 To 6
            For tempCounter2 = 1 To 200
                ' The report object is fetched per slot and released right after use.
                tempReport = RecruitReportList.Item(tempCounter)
                ' Cut-offs on the noisy score: 930+ is 5, 370-929 is 4, 250-369 is 3, 150-249 is
                ' 2, and anything lower is 1. Example: a score of 400 gets 4, and 149 gets 1.
                If tempReport.GetCredits(tempCounter2) >= 930 Then
                    tempReport.SetRank(5, tempCounter2)
                ElseIf tempReport.GetCredits(tempCounter2) >= 370 Then
                    tempReport.SetRank(4, tempCounter2)
                ElseIf tempReport.GetCredits(tempCounter2) >= 250 Then
                    tempReport.SetRank(3, tempCounter2)
                ElseIf tempReport.GetCredits(tempCounter2) >= 150 Then
                    tempReport.SetRank(2, tempCounter2)
                Else
                    tempReport.SetRank(1, tempCounter2)
                End If
                tempReport = Nothing
            Next
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
        Next
        PSDoevents()

        frmPopup.labMessage.Text = "Updating Recruits..."
        'Now loop through the recruits, adding their ranks from each report
        'UPDATE RECRUITS CLASS
        For tempCounter = 1 To RecruitList.Count
            ' Before new ranks are written, every recruit's current ranks move to the "last"
            ' fields and the current ones become 0. A recruit missing from a list this time
            ' therefore ends with rank 0 for it.
            With RecruitList.Item(tempCounter)
                ' Region and national ranks have two entries each: 1 is the overall place in the
                ' list and 2 is the place among recruits of the same position.
                For tempCounter2 = 1 To 2
                    .SetRegionRankLast(.GetRegionRank(tempCounter2), tempCounter2)
                    .SetRegionRank(0, tempCounter2)
                    .SetNationalRankLast(.GetNationalRank(tempCounter2), tempCounter2)
                    .SetNationalRank(0, tempCounter2)
                Next
                ' WSSN ranks have four entries: overall, within position, within region, and
                ' within region and position.
                For tempCounter2 = 1 To 4
                    .SetWSSNRankLast(.GetWSSNRank(tempCounter2), tempCounter2)
                    .SetWSSNRank(0, tempCounter2)
                Next
            End With
        Next
        'ADD RANKS FOR REGIONAL REPORTS
        For tempCounter = 1 To 5
            ' Position counters restart for each regional report, since places within a position
            ' are counted per report.
            For tempCounter2 = 1 To 5
                LastPos(tempCounter2) = 0
            Next
            For tempCounter2 = 1 To 200
                ' Raises the counter for this recruit's position. Example: if slots 1, 4 and 7 of
                ' a report hold position-2 recruits, the slot-7 recruit sees LastPos(2) become 3.
                ' Position must be 1-5 to fit LastPos.
                LastPos(RecruitList.Item(RecruitReportList.Item(tempCounter).GetPlayer(tempCounter2)).Position) = CShort(LastPos(RecruitList.Item(RecruitReportList.Item(tempCounter).GetPlayer(tempCounter2)).Position) + 1)
                ' The slot number itself is the overall regional place.
                RecruitList.Item(RecruitReportList.Item(tempCounter).GetPlayer(tempCounter2)).SetRegionRank(tempCounter2, 1)
                ' The running count for the recruit's position becomes its within-position place,
                ' so the slot-7 recruit in the example gets (7, 3).
                RecruitList.Item(RecruitReportList.Item(tempCounter).GetPlayer(tempCounter2)).SetRegionRank(LastPos(RecruitList.Item(RecruitReportList.Item(tempCounter).GetPlayer(tempCounter2)).Position), 2)
            Next
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
        Next
        'ADD RANKS FOR NATIONAL REPORT
        tempCounter = 6
        ' Counters reset once for the single national report.
        For tempCounter2 = 1 To 5
            LastPos(tempCounter2) = 0
        Next
        ' Same two-rank scheme as the regional reports, but only over the 150 filled national
        ' slots.
        For tempCounter2 = 1 To 150
            LastPos(RecruitList.Item(RecruitReportList.Item(tempCounter).GetPlayer(tempCounter2)).Position) = CShort(LastPos(RecruitList.Item(RecruitReportList.Item(tempCounter).GetPlayer(tempCounter2)).Position) + 1)
            RecruitList.Item(RecruitReportList.Item(tempCounter).GetPlayer(tempCounter2)).SetNationalRank(tempCounter2, 1)
            RecruitList.Item(RecruitReportList.Item(tempCounter).GetPlayer(tempCounter2)).SetNationalRank(LastPos(RecruitList.Item(RecruitReportList.Item(tempCounter).GetPlayer(tempCounter2)).Position), 2)
        Next
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        'ADD WSSN RANKS
        For tempCounter = 1 To 5
            ' All WSSN counters start at zero: per position, per region, and per
            ' region-and-position pair.
            LastPos(tempCounter) = 0
            GroupPot(tempCounter) = 0
            For tempCounter2 = 1 To 5
                Counter(tempCounter, tempCounter2) = 0
            Next
        Next
        'FIRST REGION ON WSSN
        For tempCounter = 1 To 1800
            ' Walks the WSSN order from best to worst, so each running counter equals the
            ' recruit's place within its group at the moment it is read.
            LastPos(RecruitList.Item(TempArray(tempCounter)).Position) = CShort(LastPos(RecruitList.Item(TempArray(tempCounter)).Position) + 1)
            'GROUP CREDITS
            GroupPot(GetRegionByGroup(RecruitList.Item(TempArray(tempCounter)).GetHomeState)) = CShort(GroupPot(GetRegionByGroup(RecruitList.Item(TempArray(tempCounter)).GetHomeState)) + 1)
            'GROUP CREDITS WITH POSITIONS
            Counter(GetRegionByGroup(RecruitList.Item(TempArray(tempCounter)).GetHomeState), RecruitList.Item(TempArray(tempCounter)).Position) = CShort(Counter(GetRegionByGroup(RecruitList.Item(TempArray(tempCounter)).GetHomeState), RecruitList.Item(TempArray(tempCounter)).Position) + 1)
            'NATIONAL
            RecruitList.Item(TempArray(tempCounter)).SetWSSNRank(tempCounter, 1)
            ' Example: the 40th recruit overall who is the 6th at his position gets entry 1 = 40
            ' and entry 2 = 6.
            RecruitList.Item(TempArray(tempCounter)).SetWSSNRank(LastPos(RecruitList.Item(TempArray(tempCounter)).Position), 2)
            'GROUP
            RecruitList.Item(TempArray(tempCounter)).SetWSSNRank(GroupPot(GetRegionByGroup(RecruitList.Item(TempArray(tempCounter)).GetHomeState)), 3)
            'GROUP WITH POSITIONS
            RecruitList.Item(TempArray(tempCounter)).SetWSSNRank(Counter(GetRegionByGroup(RecruitList.Item(TempArray(tempCounter)).GetHomeState), RecruitList.Item(TempArray(tempCounter)).Position), 4)
        Next
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        ' The commissioner save's CampPrev table is opened on every call but only written on game
        ' date 1.
        tempDB = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\commish.coa", True, False, ";pwd=YOUR_DB_PASSWORD")
        tempRS = tempDB.OpenRecordset("CampPrev")

        'ADD CAMP ATTENDANCE
        If League.GameDate = 1 Then
            Dim f, l As Short
            ' f counts recruits sent to camp 1 (at most 100), and l counts eligible recruits
            ' placed so far across both loops.
            f = 0 : l = 0
            '90% of the top 100 kids will attend
            tempCounter = 0
            ' Takes the first 200 recruits with Year 0 in WSSN order and places each in camp 1 or
            ' 2. Recruits with any other Year are passed over without counting.
            Do Until l = 200
                tempCounter = CShort(tempCounter + 1)
                ' Only Year 0 recruits are placed; tempCounter still advances past others, so the
                ' loop needs enough eligible recruits in the WSSN order to reach its target.
                If RecruitList.Item(TempArray(tempCounter)).Year = 0 Then
                    If f < 100 Then
                        ' A 1-100 roll of 90 or less means camp 1. Example: if 10 of the first 110
                        ' eligible recruits miss the roll, f reaches 100 at the 110th; those 10
                        ' plus recruits 111-200 go to camp 2.
                        tempShort = CShort(Int(Rnd() * 100) + 1)
                        If tempShort <= 90 Then
                            RecruitList.Item(TempArray(tempCounter)).CampAttend = 1
                            f = CShort(f + 1) : l = CShort(l + 1)
                        Else
                            RecruitList.Item(TempArray(tempCounter)).CampAttend = 2
                            l = CShort(l + 1)
                        End If
                    Else
                        ' Once camp 1 has 100 recruits, every remaining recruit in the first 200
                        ' goes to camp 2 without a roll.
                        RecruitList.Item(TempArray(tempCounter)).CampAttend = 2
                        l = CShort(l + 1)
                    End If
                    'ADD BY TOP PLAYERS
                    tempRS.AddNew()
                    ' Each placed recruit gets a CampPrev row holding the camp number, RecruitList
                    ' index and name.
                    tempRS.Fields("CampId").Value = RecruitList.Item(TempArray(tempCounter)).CampAttend
                    tempRS.Fields("RecID").Value = TempArray(tempCounter)
                    tempRS.Fields("FirstName").Value = RecruitList.Item(TempArray(tempCounter)).GetFirstName
                    tempRS.Fields("LastName").Value = RecruitList.Item(TempArray(tempCounter)).GetLastName
                    ' DAO Update with the regular update type and no forcing.
                    tempRS.Update(1, 0)
                End If
            Loop
            ' Continues from where the first loop stopped, so the next 200 eligible recruits,
            ' places 201-400, all go to camp 3.
            Do Until l = 400
                tempCounter = CShort(tempCounter + 1)
                If RecruitList.Item(TempArray(tempCounter)).Year = 0 Then
                    RecruitList.Item(TempArray(tempCounter)).CampAttend = 3
                    l = CShort(l + 1)
                    'ADD BY TEAM RECRUITS
                    tempRS.AddNew()
                    tempRS.Fields("CampId").Value = RecruitList.Item(TempArray(tempCounter)).CampAttend
                    tempRS.Fields("RecID").Value = TempArray(tempCounter)
                    tempRS.Fields("FirstName").Value = RecruitList.Item(TempArray(tempCounter)).GetFirstName
                    tempRS.Fields("LastName").Value = RecruitList.Item(TempArray(tempCounter)).GetLastName
                    tempRS.Update(1, 0)
                End If
            Loop
        End If

        ' Closed on both paths, whether or not camp rows were written.
        tempRS.Close()
        tempDB.Close()

    End Sub
    ''' <summary>
    ''' Decides which roster players leave each team, then builds transfer interest and the preview
    ''' list. Removal must finish for every team before the interest pass, because interest compares
    ''' transfers against the depth charts left behind.
    ''' </summary>
    Private Sub Transfers()

        Dim tempClass As New clsTransfer
        Dim tempClass2 As New CRosterSetup
        Dim tempCounter, tempCounter2, tempCounter3, tempInt As Short
        Dim tempShort, tempShort2 As Short
        Dim tempBool As Boolean
        Dim tempDB As DAO.Database
        Dim tempRS As DAO.Recordset
        Dim tempStr, tempStr2 As String
        ' Interest is indexed by TeamList position (up to 352). High holds up to ten transfer
        ' PlayerIDs in order of Credits.
        Dim Interest(), High() As Short
        Dim InterestPoints As Integer
        Dim LostPlayers As Boolean

        ReDim Interest(352)
        ReDim High(10)
        ' A new list replaces last season's, so only this pass's departures are tracked.
        TransferList = Nothing
        TransferList = New clsTransferList

        For tempCounter = 1 To TeamList.Count
            ' tempInt counts this team's departures and tempStr collects their names for the coach
            ' email.
            tempInt = 0
            tempStr = ""
            'Loop through to see if any transfering
            For tempCounter2 = 1 To TeamList.Item(tempCounter).NumPlayers
                LostPlayers = False
                ' A player ID of 0 marks an empty roster slot, which is never considered.
                If TeamList.Item(tempCounter).GetCurrentPlayers(tempCounter2) > 0 Then
                    ' The With target is resolved once on entry, so the block keeps referring to
                    ' this player even after the roster slots are shifted below.
                    With PlayerList.Item(TeamList.Item(tempCounter).GetCurrentPlayers(tempCounter2))
                        ' Only players with Experience 2 or 3 can leave. InjuryID 56 is the value
                        ' this method gives departing players, so a player already carrying it is
                        ' not processed again.
                        If .Experience > 1 And .Experience < 4 And .InjuryID <> 56 Then
                            LostPlayers = False
                            'If the player's academics don't do well enough they'll transfer
                            If .GPA < 2 Then
                                If TeamList.Item(tempCounter).Academics >= 4 Then
                                    If .GPA = 1.9 Then
                                        ' Int(Rnd()*100)+1 gives 1-100, so "<= 50" is a 50%
                                        ' chance.
                                        tempShort = CShort(Int(Rnd() * 100) + 1)
                                        If tempShort <= 50 Then LostPlayers = True
                                    ElseIf .GPA = 1.8 Then
                                        tempShort = CShort(Int(Rnd() * 100) + 1)
                                        If tempShort <= 75 Then LostPlayers = True
                                    ElseIf .GPA <= 1.7 Then
                                        LostPlayers = True
                                    End If
                                End If
                            End If
                            'If a player has a history of piss poor attitudes they'll eventually transfer
                            If .AttitudeC <= 5 Or .AttitudeT <= 5 Then
                                ' Attitude bands only ever set LostPlayers to True, so a departure
                                ' already decided by grades stands. Either attitude at 5 or less
                                ' means a certain departure.
                                LostPlayers = True
                            ' Bands then check AttitudeC alone or AttitudeT paired with a
                            ' AttitudeC limit, with chances of 50%, 30% and 15%. Example:
                            ' AttitudeC 12 with AttitudeT 60 fails the first two bands and lands
                            ' in the 30% band.
                            ElseIf .AttitudeC <= 10 Or (.AttitudeT <= 10 And .AttitudeC <= 50) Then
                                tempShort = CShort(Int(Rnd() * 100) + 1)
                                If tempShort <= 50 Then LostPlayers = True
                            ElseIf .AttitudeC <= 15 Or (.AttitudeT <= 15 And .AttitudeC <= 40) Then
                                tempShort = CShort(Int(Rnd() * 100) + 1)
                                If tempShort <= 30 Then LostPlayers = True
                            ElseIf .AttitudeC <= 20 Or (.AttitudeT < 25 And .AttitudeC <= 30) Then
                                tempShort = CShort(Int(Rnd() * 100) + 1)
                                If tempShort <= 15 Then LostPlayers = True
                            End If
                        Else
                            ' Players outside the experience window or already marked stay.
                            LostPlayers = False
                        End If
                    End With
                Else
                    LostPlayers = False
                End If
                If LostPlayers = True Then
                    ' Counted so the team's roster setup and email can tell whether anyone left.
                    tempInt = CShort(tempInt + 1)
                    'Make them a free agent and inform the team if necessary
                    With PlayerList.Item(TeamList.Item(tempCounter).GetCurrentPlayers(tempCounter2))
                        ' The player becomes a free agent with both attitudes reset to 100.
                        .TeamID = 0
                        .AttitudeC = 100
                        .AttitudeT = 100
                        If .Scholarship = True Then
                            .Scholarship = False
                            ' The freed scholarship returns to the team only when NoScholYearsLeft
                            ' is 0 or less.
                            If TeamList.Item(tempCounter).NoScholYearsLeft <= 0 Then TeamList.Item(tempCounter).ScholarshipsAvail = TeamList.Item(tempCounter).ScholarshipsAvail + 1
                        End If
                        ' These values mark the player as departed; InjuryID 56 is the same value
                        ' the eligibility test skips.
                        .InjuryID = 56
                        .DayInjured = 36
                        .TimeInjured = 366
                        'recruit report
                        tempStr = tempStr & .GetFirstName & " " & .GetLastName & vbNewLine
                        'Reorder all players below that one, priority and current playerlists alike
                        For tempCounter3 = tempCounter2 To TeamList.Item(tempCounter).NumPlayers - 1
                            ' Every later roster slot moves up one, closing the gap left by the
                            ' departing player.
                            TeamList.Item(tempCounter).SetCurrentPlayers(TeamList.Item(tempCounter).GetCurrentPlayers(tempCounter3 + 1), tempCounter3)
                        Next
                        'Check the depth chart
                        For tempCounter3 = 1 To 15
                            ' Any of the 15 depth chart slots holding this player is emptied.
                            If TeamList.Item(tempCounter).GetDepthChart(tempCounter3) = .PlayerID Then
                                TeamList.Item(tempCounter).SetDepthChart(0, tempCounter3)
                            End If
                        Next
                        ' The old last slot is now a duplicate after the shift, so it is cleared
                        ' before NumPlayers drops.
                        TeamList.Item(tempCounter).SetCurrentPlayers(0, TeamList.Item(tempCounter).NumPlayers)
                        TeamList.Item(tempCounter).NumPlayers = TeamList.Item(tempCounter).NumPlayers - 1
                        ' A new object each time, so every TransferList entry is a separate record
                        ' rather than the same object added again.
                        tempClass = New clsTransfer
                        tempClass.PlayerID = .PlayerID
                        tempClass.TransferFrom = TeamList.Item(tempCounter).TeamID
                        TransferList.Add(tempClass)
                    End With
                    ' The slot is examined again because the next player has just moved into it.
                    ' The For limit was fixed when the loop began, so the extra trailing passes
                    ' reach cleared slots, which the "> 0" test skips.
                    tempCounter2 = tempCounter2 - 1
                End If
            Next
            If tempInt > 0 Then
                ' Roster setup runs only for teams that actually lost a player.
                tempClass2.Initialize(TeamList.Item(tempCounter).TeamID, True)
            End If
            ' Emails go only to teams whose first coach slot holds a human; each such coach gets a
            ' message whether or not anyone left.
            If CoachList.Item(TeamList.Item(tempCounter).GetCoachID(1)).IsHuman = True Then
                tempStr2 = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(tempCounter).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(tempCounter).GetCoachID(1)).GetLastName & ".coa"
                tempDB = DAODBEngine_definst.OpenDatabase(tempStr2, True, False, ";pwd=YOUR_DB_PASSWORD")
                tempRS = tempDB.OpenRecordset("Emails")
                ' The departure message lists the names gathered above, one per line.
                If tempInt > 0 Then
                    tempRS.AddNew()
                    tempRS.Fields("From").Value = "Athletic Director"
                    tempRS.Fields("Subject").Value = "Players Transferring"
                    tempRS.Fields("Message").Value = "Coach - I'm sorry to inform you that the following player(s) have decided to transfer out of the school." & vbNewLine & vbNewLine & _
                                                      tempStr & vbNewLine & "Athletic Department"
                    tempRS.Fields("Day").Value = 35
                    tempRS.Fields("CoachID").Value = CoachList.Item(TeamList.Item(tempCounter).GetCoachID(1)).CoachID
                    tempRS.Fields("ActionNeeded").Value = 0
                    tempRS.Fields("ActionTaken").Value = 0
                    tempRS.Fields("Read").Value = 0
                    tempRS.Fields("Player").Value = 0
                    tempRS.Fields("TeamID").Value = CoachList.Item(TeamList.Item(tempCounter).GetCoachID(1)).TeamID
                    tempRS.Fields("Type").Value = "transfers"
                    tempRS.Update(1, 0)
                Else
                    ' With no departures the name list is empty, so only the good-news text and
                    ' signature are written.
                    tempRS.AddNew()
                    tempRS.Fields("From").Value = "Athletic Director"
                    tempRS.Fields("Subject").Value = "Players Transferring"
                    tempRS.Fields("Message").Value = "Coach - Good news for you. None of your players have decided to transfer out this year! Good luck this season." & vbNewLine & vbNewLine & _
                                                      tempStr & vbNewLine & "Athletic Department"
                    tempRS.Fields("Day").Value = 35
                    tempRS.Fields("CoachID").Value = CoachList.Item(TeamList.Item(tempCounter).GetCoachID(1)).CoachID
                    tempRS.Fields("ActionNeeded").Value = 0
                    tempRS.Fields("ActionTaken").Value = 0
                    tempRS.Fields("Read").Value = 0
                    tempRS.Fields("Player").Value = 0
                    tempRS.Fields("TeamID").Value = CoachList.Item(TeamList.Item(tempCounter).GetCoachID(1)).TeamID
                    tempRS.Fields("Type").Value = "transfers"
                    tempRS.Update(1, 0)
                End If
                tempRS.Close()
                tempDB.Close()
                ' Same rule as the summer email: the sound plays only for the coach whose save is
                ' loaded.
                If CoachList.Item(TeamList.Item(tempCounter).GetCoachID(1)).CoachID = League.CoachLoaded Then
                    PlayNonLoopSound(True, "\audio\interface\email.wav")
                End If
            End If
        Next

        'Send first transfer email
        For tempCounter = 1 To CoachList.Count
            ' The session email goes only to human coaches who have a team and whose Level is 1.
            If CoachList.Item(tempCounter).IsHuman = True And CoachList.Item(tempCounter).TeamID > 0 And CoachList.Item(tempCounter).Level = 1 Then
                tempStr2 = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(tempCounter).GetFirstName & " " & CoachList.Item(tempCounter).GetLastName & ".coa"
                tempDB = DAODBEngine_definst.OpenDatabase(tempStr2, True, False, ";pwd=YOUR_DB_PASSWORD")
                tempRS = tempDB.OpenRecordset("Emails")
                tempRS.AddNew()
                tempRS.Fields("From").Value = "Athletic Director"
                tempRS.Fields("Subject").Value = "Transfer Session #1"
                tempRS.Fields("Message").Value = "Coach - over the next three weeks you will have opportunities to recruit players who have transferred from other schools. Remember, a transfer player will not be allowed to participate in play in this upcoming season. To begin transfer recruiting session #1 click the 'transfers' button above. To advance past this session click the >> button after you've set your actions for this session. You can also click the 'skip sessions' button to sim through the remaining stages."
                ' Dated day 36, one after the departure emails.
                tempRS.Fields("Day").Value = 36
                tempRS.Fields("CoachID").Value = CoachList.Item(tempCounter).CoachID
                tempRS.Fields("ActionNeeded").Value = 0
                tempRS.Fields("ActionTaken").Value = 0
                tempRS.Fields("Read").Value = 0
                tempRS.Fields("Player").Value = 0
                tempRS.Fields("TeamID").Value = CoachList.Item(tempCounter).TeamID
                tempRS.Fields("Type").Value = "transfersession"
                tempRS.Update(1, 0)
                tempRS.Close()
                tempDB.Close()

                If CoachList.Item(tempCounter).CoachID = League.CoachLoaded Then
                    PlayNonLoopSound(True, "\audio\interface\email.wav")
                End If
            End If
        Next

        'Send commish email
        tempStr2 = My.Application.Info.DirectoryPath & "\saves\commish.coa"
        ' One commissioner message, addressed with CoachID 0 and carrying its own run tag.
        tempDB = DAODBEngine_definst.OpenDatabase(tempStr2, True, False, ";pwd=YOUR_DB_PASSWORD")
        tempRS = tempDB.OpenRecordset("Emails")
        tempRS.AddNew()
        tempRS.Fields("From").Value = "DDS:CB2 Developer"
        tempRS.Fields("Subject").Value = "Transfer Session #1"
        tempRS.Fields("Message").Value = "As Commissioner you have the ability to advance through the season. Remember that if you are running a MultiPlayer league make sure you have imported all the team files prior to running any processes from the email. If this is a single player league you can advance through all the stages without entering the commissioner's office." & vbNewLine & vbNewLine & _
                                         "To run transfer recruiting session #1 click the >> button."
        tempRS.Fields("Day").Value = 36
        tempRS.Fields("CoachID").Value = 0
        tempRS.Fields("ActionNeeded").Value = 0
        tempRS.Fields("ActionTaken").Value = 0
        tempRS.Fields("Read").Value = 0
        tempRS.Fields("Player").Value = 0
        tempRS.Fields("Type").Value = "transfersessionrun"
        tempRS.Update(1, 0)
        tempRS.Close()
        tempDB.Close()

        'Set the interest top 10's
        For tempCounter = 1 To TransferList.Count
            ' Each transfer starts with zero interest from every team index and with points spent
            ' cleared for all 352 slots.
            For tempCounter2 = 1 To 352
                Interest(tempCounter2) = 0
                TransferList.Item(tempCounter).SetPointsSpent(0, tempCounter2)
            Next

            ' CreditsPot 930 is also the 5-star cut-off used for reports. Only these players draw
            ' interest from any region, but only from teams with prestige 50 or more.
            If PlayerList.Item(TransferList.Item(tempCounter).PlayerID).CreditsPot >= 930 Then  'Top Guys Move Around More
                For tempCounter2 = 1 To TeamList.Count
                    ' The team the player left never shows interest.
                    If TransferList.Item(tempCounter).TransferFrom <> TeamList.Item(tempCounter2).TeamID Then
                        If CShort(TeamList.Item(tempCounter2).CurrentPrestige + TeamList.Item(tempCounter2).HistoricalPrestige) >= 50 Then
                            'If they're in the area or out but at the same academic level
                            If PlayerList.Item(TransferList.Item(tempCounter).PlayerID).GPA < 2 Then
                                ' A depth chart entry at the player's position means the team
                                ' already has someone listed there, so the transfer must beat that
                                ' player's Credits to draw interest.
                                If TeamList.Item(tempCounter2).GetDepthChart(PlayerList.Item(TransferList.Item(tempCounter).PlayerID).Position) > 0 Then
                                    'Outrecruit!
                                    If PlayerList.Item(TransferList.Item(tempCounter).PlayerID).Credits > PlayerList.Item(TeamList.Item(tempCounter2).GetDepthChart(PlayerList.Item(TransferList.Item(tempCounter).PlayerID).Position)).Credits And TeamList.Item(tempCounter2).Academics <= TeamList.Item(TransferList.Item(tempCounter).TransferFrom).Academics - 3 Then
                                        ' Interest is the team's prestige total plus 0-9. Example:
                                        ' prestige 70 gives 70-79.
                                        Interest(tempCounter2) = CShort(CShort(TeamList.Item(tempCounter2).CurrentPrestige + TeamList.Item(tempCounter2).HistoricalPrestige) + Int(Rnd() * 10))
                                    End If
                                ElseIf TeamList.Item(tempCounter2).Academics <= TeamList.Item(TransferList.Item(tempCounter).TransferFrom).Academics - 3 Then
                                    ' With GPA under 2, the team must also have Academics at least
                                    ' 3 below the old school's. Example: a player leaving an
                                    ' Academics 7 school needs a team at 4 or lower.
                                    Interest(tempCounter2) = CShort(CShort(TeamList.Item(tempCounter2).CurrentPrestige + TeamList.Item(tempCounter2).HistoricalPrestige) + Int(Rnd() * 10))
                                End If
                            Else
                                If TeamList.Item(tempCounter2).GetDepthChart(PlayerList.Item(TransferList.Item(tempCounter).PlayerID).Position) > 0 Then
                                    'Outrecruit!
                                    If PlayerList.Item(TransferList.Item(tempCounter).PlayerID).Credits > PlayerList.Item(TeamList.Item(tempCounter2).GetDepthChart(PlayerList.Item(TransferList.Item(tempCounter).PlayerID).Position)).Credits Then
                                        Interest(tempCounter2) = CShort(CShort(TeamList.Item(tempCounter2).CurrentPrestige + TeamList.Item(tempCounter2).HistoricalPrestige) + Int(Rnd() * 10))
                                    End If
                                Else
                                    ' An empty slot at the player's position draws full interest
                                    ' with no Credits test.
                                    Interest(tempCounter2) = CShort(CShort(TeamList.Item(tempCounter2).CurrentPrestige + TeamList.Item(tempCounter2).HistoricalPrestige) + Int(Rnd() * 10))
                                End If
                            End If
                        End If
                    End If
                Next
            Else                                                               'Medi/lower guys don't
                For tempCounter2 = 1 To TeamList.Count
                    ' Other transfers only draw teams whose prestige total is under 80.
                    If CShort(TeamList.Item(tempCounter2).CurrentPrestige + TeamList.Item(tempCounter2).HistoricalPrestige) < 80 Then
                        If TransferList.Item(tempCounter).TransferFrom <> TeamList.Item(tempCounter2).TeamID Then
                            'If they're in the area or out but at the same academic level
                            If GetRegionByMatch(TeamList.Item(tempCounter2).GetState, PlayerList.Item(TransferList.Item(tempCounter).PlayerID).GetHomeState) = True Then
                                ' Same-region teams (GetRegionByMatch) keep the full rate for an
                                ' open slot or a beaten starter. Otherwise they fall back to depth
                                ' chart slot 10 at a reduced rate.
                                If PlayerList.Item(TransferList.Item(tempCounter).PlayerID).GPA < 2 Then
                                    If TeamList.Item(tempCounter2).GetDepthChart(PlayerList.Item(TransferList.Item(tempCounter).PlayerID).Position) > 0 Then
                                        'Outrecruit!
                                        If PlayerList.Item(TransferList.Item(tempCounter).PlayerID).Credits > PlayerList.Item(TeamList.Item(tempCounter2).GetDepthChart(PlayerList.Item(TransferList.Item(tempCounter).PlayerID).Position)).Credits And TeamList.Item(tempCounter2).Academics <= TeamList.Item(TransferList.Item(tempCounter).TransferFrom).Academics - 3 Then
                                            Interest(tempCounter2) = CShort(CShort(TeamList.Item(tempCounter2).CurrentPrestige + TeamList.Item(tempCounter2).HistoricalPrestige) + Int(Rnd() * 10))
                                        ElseIf TeamList.Item(tempCounter2).GetDepthChart(10) > 0 Then
                                            ' The fallback compares the transfer with whoever
                                            ' holds slot 10, under the same grade rule when GPA is
                                            ' below 2.
                                            If PlayerList.Item(TransferList.Item(tempCounter).PlayerID).Credits > PlayerList.Item(TeamList.Item(tempCounter2).GetDepthChart(10)).Credits And TeamList.Item(tempCounter2).Academics <= TeamList.Item(TransferList.Item(tempCounter).TransferFrom).Academics - 3 Then
                                                ' Reduced rate inside the region: Int(prestige x
                                                ' 0.75) + 0-7. Example: prestige 60 gives 45-52.
                                                Interest(tempCounter2) = CShort(Int(CShort(TeamList.Item(tempCounter2).CurrentPrestige + TeamList.Item(tempCounter2).HistoricalPrestige) * 0.75) + Int(Rnd() * 8))
                                            End If
                                        ElseIf TeamList.Item(tempCounter2).Academics <= TeamList.Item(TransferList.Item(tempCounter).TransferFrom).Academics - 3 Then
                                            Interest(tempCounter2) = CShort(Int(CShort(TeamList.Item(tempCounter2).CurrentPrestige + TeamList.Item(tempCounter2).HistoricalPrestige) * 0.75) + Int(Rnd() * 8))
                                        End If
                                    Else
                                        Interest(tempCounter2) = CShort(CShort(TeamList.Item(tempCounter2).CurrentPrestige + TeamList.Item(tempCounter2).HistoricalPrestige) + Int(Rnd() * 10))
                                    End If
                                Else
                                    If TeamList.Item(tempCounter2).GetDepthChart(PlayerList.Item(TransferList.Item(tempCounter).PlayerID).Position) > 0 Then
                                        'Outrecruit!
                                        If PlayerList.Item(TransferList.Item(tempCounter).PlayerID).Credits > PlayerList.Item(TeamList.Item(tempCounter2).GetDepthChart(PlayerList.Item(TransferList.Item(tempCounter).PlayerID).Position)).Credits Then
                                            Interest(tempCounter2) = CShort(CShort(TeamList.Item(tempCounter2).CurrentPrestige + TeamList.Item(tempCounter2).HistoricalPrestige) + Int(Rnd() * 10))
                                        ElseIf TeamList.Item(tempCounter2).GetDepthChart(10) > 0 Then
                                            If PlayerList.Item(TransferList.Item(tempCounter).PlayerID).Credits > PlayerList.Item(TeamList.Item(tempCounter2).GetDepthChart(10)).Credits Then
                                                Interest(tempCounter2) = CShort(Int(CShort(TeamList.Item(tempCounter2).CurrentPrestige + TeamList.Item(tempCounter2).HistoricalPrestige) * 0.75) + Int(Rnd() * 8))
                                            End If
                                        Else
                                            Interest(tempCounter2) = CShort(Int(CShort(TeamList.Item(tempCounter2).CurrentPrestige + TeamList.Item(tempCounter2).HistoricalPrestige) * 0.75) + Int(Rnd() * 8))
                                        End If
                                    Else
                                        Interest(tempCounter2) = CShort(CShort(TeamList.Item(tempCounter2).CurrentPrestige + TeamList.Item(tempCounter2).HistoricalPrestige) + Int(Rnd() * 10))
                                    End If
                                End If
                            Else
                                ' Teams outside the player's region use the same tests, but the
                                ' reduced rate is halved instead.
                                If PlayerList.Item(TransferList.Item(tempCounter).PlayerID).GPA < 2 Then
                                    If TeamList.Item(tempCounter2).GetDepthChart(PlayerList.Item(TransferList.Item(tempCounter).PlayerID).Position) > 0 Then
                                        'Outrecruit!
                                        If PlayerList.Item(TransferList.Item(tempCounter).PlayerID).Credits > PlayerList.Item(TeamList.Item(tempCounter2).GetDepthChart(PlayerList.Item(TransferList.Item(tempCounter).PlayerID).Position)).Credits And TeamList.Item(tempCounter2).Academics <= TeamList.Item(TransferList.Item(tempCounter).TransferFrom).Academics - 3 Then
                                            Interest(tempCounter2) = CShort(CShort(TeamList.Item(tempCounter2).CurrentPrestige + TeamList.Item(tempCounter2).HistoricalPrestige) + Int(Rnd() * 10))
                                        ElseIf TeamList.Item(tempCounter2).GetDepthChart(10) > 0 Then
                                            If PlayerList.Item(TransferList.Item(tempCounter).PlayerID).Credits > PlayerList.Item(TeamList.Item(tempCounter2).GetDepthChart(10)).Credits And TeamList.Item(tempCounter2).Academics <= TeamList.Item(TransferList.Item(tempCounter).TransferFrom).Academics - 3 Then
                                                ' Reduced rate outside the region: Int(prestige x
                                                ' 0.5) + 0-6. Example: prestige 60 gives 30-36.
                                                Interest(tempCounter2) = CShort(Int(CShort(TeamList.Item(tempCounter2).CurrentPrestige + TeamList.Item(tempCounter2).HistoricalPrestige) * 0.5) + Int(Rnd() * 7))
                                            End If
                                        ElseIf TeamList.Item(tempCounter2).Academics <= TeamList.Item(TransferList.Item(tempCounter).TransferFrom).Academics - 3 Then
                                            Interest(tempCounter2) = CShort(Int(CShort(TeamList.Item(tempCounter2).CurrentPrestige + TeamList.Item(tempCounter2).HistoricalPrestige) * 0.5) + Int(Rnd() * 7))
                                        End If
                                    Else
                                        If TeamList.Item(tempCounter2).Academics <= TeamList.Item(TransferList.Item(tempCounter).TransferFrom).Academics - 3 Then
                                            Interest(tempCounter2) = CShort(CShort(TeamList.Item(tempCounter2).CurrentPrestige + TeamList.Item(tempCounter2).HistoricalPrestige) + Int(Rnd() * 10))
                                        ElseIf TeamList.Item(tempCounter2).GetDepthChart(10) > 0 Then
                                            If PlayerList.Item(TransferList.Item(tempCounter).PlayerID).Credits > PlayerList.Item(TeamList.Item(tempCounter2).GetDepthChart(10)).Credits And TeamList.Item(tempCounter2).Academics <= TeamList.Item(TransferList.Item(tempCounter).TransferFrom).Academics - 3 Then
                                                Interest(tempCounter2) = CShort(Int(CShort(TeamList.Item(tempCounter2).CurrentPrestige + TeamList.Item(tempCounter2).HistoricalPrestige) * 0.5) + Int(Rnd() * 7))
                                            End If
                                        ElseIf TeamList.Item(tempCounter2).Academics <= TeamList.Item(TransferList.Item(tempCounter).TransferFrom).Academics - 3 Then
                                            Interest(tempCounter2) = CShort(Int(CShort(TeamList.Item(tempCounter2).CurrentPrestige + TeamList.Item(tempCounter2).HistoricalPrestige) * 0.5) + Int(Rnd() * 7))
                                        End If
                                    End If
                                Else
                                    If TeamList.Item(tempCounter2).GetDepthChart(PlayerList.Item(TransferList.Item(tempCounter).PlayerID).Position) > 0 Then
                                        'Outrecruit!
                                        If PlayerList.Item(TransferList.Item(tempCounter).PlayerID).Credits > PlayerList.Item(TeamList.Item(tempCounter2).GetDepthChart(PlayerList.Item(TransferList.Item(tempCounter).PlayerID).Position)).Credits Then
                                            Interest(tempCounter2) = CShort(CShort(TeamList.Item(tempCounter2).CurrentPrestige + TeamList.Item(tempCounter2).HistoricalPrestige) + Int(Rnd() * 10))
                                        ElseIf TeamList.Item(tempCounter2).GetDepthChart(10) > 0 Then
                                            If PlayerList.Item(TransferList.Item(tempCounter).PlayerID).Credits > PlayerList.Item(TeamList.Item(tempCounter2).GetDepthChart(10)).Credits Then
                                                Interest(tempCounter2) = CShort(Int(CShort(TeamList.Item(tempCounter2).CurrentPrestige + TeamList.Item(tempCounter2).HistoricalPrestige) * 0.5) + Int(Rnd() * 7))
                                            End If
                                        Else
                                            Interest(tempCounter2) = CShort(Int(CShort(TeamList.Item(tempCounter2).CurrentPrestige + TeamList.Item(tempCounter2).HistoricalPrestige) * 0.5) + Int(Rnd() * 7))
                                        End If
                                    Else
                                        Interest(tempCounter2) = CShort(CShort(TeamList.Item(tempCounter2).CurrentPrestige + TeamList.Item(tempCounter2).HistoricalPrestige) + Int(Rnd() * 10))
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next
            End If

            'SORT TOP 10
            For tempCounter2 = 1 To 10
                ' Ten passes each pick the team index with the highest remaining interest.
                tempShort = 0
                tempShort2 = 0
                For tempCounter3 = 1 To TeamList.Count
                    ' Strict ">" starting from 0 means a team needs positive interest to be
                    ' picked, and on ties the lower team index wins.
                    If Interest(tempCounter3) > tempShort Then
                        tempShort = Interest(tempCounter3)
                        tempShort2 = tempCounter3
                    End If
                Next
                ' Stores TeamList positions, not TeamID values.
                TransferList.Item(tempCounter).SetTopTen(tempShort2, tempCounter2)
                ' A chosen team is marked -1 so later passes skip it. When no positive interest
                ' remains, index 0 is stored and marking Interest(0) has no effect.
                Interest(tempShort2) = -1
            Next
        Next

        'Sort List of transferring players
        For tempCounter = 1 To 10
            ' High starts empty so the exclusion check below sees no earlier picks.
            High(tempCounter) = 0
        Next

        For tempCounter = 1 To 10
            ' InterestPoints is reused here as the best Credits found in this pass.
            InterestPoints = 0
            tempShort = 0
            'Find the highest credit player
            For tempCounter2 = 1 To TransferList.Count
                ' Strict ">" starting from 0, so a transfer with 0 Credits is never picked, and on
                ' ties the earlier TransferList entry wins.
                If PlayerList.Item(TransferList.Item(tempCounter2).PlayerID).Credits > InterestPoints Then
                    tempBool = True
                    ' Skips players already placed in High by an earlier pass.
                    For tempCounter3 = 1 To 10
                        If High(tempCounter3) = TransferList.Item(tempCounter2).PlayerID Then
                            tempBool = False
                        End If
                    Next
                    If tempBool = True Then
                        InterestPoints = PlayerList.Item(TransferList.Item(tempCounter2).PlayerID).Credits
                        tempShort = TransferList.Item(tempCounter2).PlayerID
                    End If
                End If
            Next
            ' When no transfer is left to pick, the slot stays 0, which ends the output loop
            ' below.
            If tempShort > 0 Then High(tempCounter) = tempShort
        Next

        'Recruit Report
        tempDB = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\commish.coa", True, False, ";pwd=YOUR_DB_PASSWORD")
        ' TransferPrev is emptied row by row before the new preview is written.
        tempRS = tempDB.OpenRecordset("TransferPrev")

        While Not tempRS.EOF
            tempRS.Delete()
            tempRS.MoveNext()
        End While
        tempRS.Close()
        ' Reopened after the deletes so the new rows go into a fresh recordset.
        tempRS = tempDB.OpenRecordset("TransferPrev")

        For tempCounter = 1 To 10
            ' Stops at the first empty slot, so fewer than ten transfers give fewer rows.
            If High(tempCounter) = 0 Then Exit For

            With PlayerList.Item(High(tempCounter))
                tempRS.AddNew()
                tempRS.Fields("Rank").Value = tempCounter
                tempRS.Fields("PlayerID").Value = .PlayerID
                For tempCounter2 = 1 To TransferList.Count
                    If TransferList.Item(tempCounter2).PlayerID = .PlayerID Then
                        tempRS.Fields("TransferFrom").Value = TransferList.Item(tempCounter2).TransferFrom
                        ' Only the first five of the ten chosen team positions are saved, each
                        ' stored as a TeamList position.
                        tempRS.Fields("School1").Value = TransferList.Item(tempCounter2).GetTopTen(1)
                        tempRS.Fields("School2").Value = TransferList.Item(tempCounter2).GetTopTen(2)
                        tempRS.Fields("School3").Value = TransferList.Item(tempCounter2).GetTopTen(3)
                        tempRS.Fields("School4").Value = TransferList.Item(tempCounter2).GetTopTen(4)
                        tempRS.Fields("School5").Value = TransferList.Item(tempCounter2).GetTopTen(5)
                        ' Setting the counter to the end stops the search once the player's entry
                        ' is found.
                        tempCounter2 = TransferList.Count
                    End If
                Next
                ' DAO regular update without forcing, one row per ranked transfer.
                tempRS.Update(1, 0)
            End With
        Next
        tempRS.Close()
        tempDB.Close()

    End Sub
End Class
