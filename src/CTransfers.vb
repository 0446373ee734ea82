''' <summary>
''' Runs one transfer recruiting session: scouting, CPU offers, signings, then emails that open the
''' next session or, after the last one, summer travel. CoachFilePath, TransferDb and TransferRs are reused for every save
''' file opened, and TransferListText carries the transfer list from ProcessTransfers to the closing emails.
''' </summary>
Public Class CTransfers
    ''' <summary>
    ''' Only one database is open through this field at a time. Each email write, and the
    ''' default.dat load in CreateWalkOns, opens it and closes it again before the next file is
    ''' opened, so nothing stays open between calls.
    ''' </summary>
    Private TransferDb As DAO.Database
    ''' <summary>
    ''' Every write through this recordset follows the same steps: AddNew, assign the fields,
    ''' Update, then close the recordset before the database that owns it.
    ''' </summary>
    Private TransferRs As DAO.Recordset
    ''' <summary>
    ''' Rebuilt before every open from the application directory plus \saves\. A coach's file is
    ''' named from his first name, a space and his last name, with a .coa extension; the
    ''' commissioner's file is commish.coa.
    ''' </summary>
    Private CoachFilePath As String
    ''' <summary>
    ''' Gets one line per signed player: position, first name, last name and the new school in
    ''' parentheses, each ended by vbCrLf. Signings from both date paths in ProcessTransfers are
    ''' appended in transfer-list order.
    ''' </summary>
    Private TransferListText As String

    ''' <summary>
    ''' Runs the phases in a fixed order, then picks the emails from League.GameDate. Dates 36, 40,
    ''' 43, 47 and 50 each open the next numbered session, from #2 to #6. Any other date creates
    ''' walk-ons and opens summer travel. The list email is written last, after the branch.
    ''' </summary>
    Public Sub InitializeTransfers()
        Dim e As Short
        Dim frm As frmPopup

        ' frm and frmPopup are the same default form instance, so later lines that use frmPopup
        ' act on the popup shown here. The bar starts at width 0.
        frm = frmPopup
        frm.Show()
        frm.imgProgressBar.Width = 0
        frm.imgProgressBar.Visible = True
        ' The progress total is a base plus one step per transfer entry, because ProcessTransfers
        ' calls MoveBar once per entry. Date 53 takes the larger base; at 53 the Else branch below
        ' also runs CreateWalkOns, which moves the bar once more per team.
        If League.GameDate = 53 Then
            iProgress = 1005 + TransferList.Count()
        Else
            iProgress = 670 + TransferList.Count()
        End If
        ' Reset so each run's bar starts empty. Scouting, MakeOffers, ProcessTransfers and
        ' CreateWalkOns each add one before every MoveBar call.
        iIncrements = 0

        frmPopup.labMessage.Text = "Scouting Transfers..."
        PSDoevents()
        ' The order matters. Scouting clears each team's transfer contacts, MakeOffers adds the
        ' CPU offers that ProcessTransfers then resolves, and ProcessTransfers fills TransferListText before
        ' the emails read it.
        Call Scouting()

        frmPopup.labMessage.Text = "Making CPU Offers..."
        PSDoevents()
        Call MakeOffers()

        frmPopup.labMessage.Text = "Processing Transfers..."
        PSDoevents()
        Call ProcessTransfers()

        frmPopup.labMessage.Text = "Finalizing..."
        PSDoevents()

        ' The date is tested here, after all three phases have run, and each branch calls
        ' AdvanceDate only after its test. So the branch is chosen by the date on which this
        ' session was processed.
        If League.GameDate = 36 Then
            'start the transfer session for human coaches and let them know an email is coming
            AdvanceDate(4)
            ' Session emails go only to human coaches who hold a team (TeamID above 0) and whose
            ' Level is 1. The Day written is 40, which is the session date 36 plus the 4 passed to
            ' AdvanceDate.
            For e = 1 To CoachList.Count()
                With CoachList.Item(e)
                    If .IsHuman = True And .TeamID > 0 And .Level = 1 Then
                        CoachFilePath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(e).GetFirstName() & " " & CoachList.Item(e).GetLastName() & ".coa"
                        ' Each coach file is opened exclusive and writable (second argument True,
                        ' third False), given one row, and closed before the loop moves to the
                        ' next coach.
                        TransferDb = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=tcbenter")
                        TransferRs = TransferDb.OpenRecordset("Emails")
                        TransferRs.AddNew()
                        TransferRs.Fields("From").Value = "Athletic Director"
                        TransferRs.Fields("Subject").Value = "Transfer Session #2"
                        TransferRs.Fields("Message").Value = "Coach - it is time for the second transfer session of the week. Remember, a transfer player will not be eligible to participate in play in this upcoming season. To begin transfer recruiting session #2 click the 'transfers' button above. To advance past this session click the >> button after you've set your actions for this session. You can also click the 'skip sessions' button to sim through the remaining stages."
                        TransferRs.Fields("Day").Value = 40
                        TransferRs.Fields("CoachID").Value = .CoachID
                        ' All four numeric flags start at 0 on every email created in this class.
                        TransferRs.Fields("ActionNeeded").Value = 0
                        TransferRs.Fields("ActionTaken").Value = 0
                        TransferRs.Fields("Read").Value = 0
                        TransferRs.Fields("Player").Value = 0
                        TransferRs.Fields("TeamID").Value = .TeamID
                        ' "transfersession" marks the coach's copy; the commissioner copy below
                        ' uses "transfersessionrun" with the same subject and day.
                        TransferRs.Fields("Type").Value = "transfersession"
                        TransferRs.Update()
                        TransferRs.Close()
                        TransferDb.Close()
                        ' Only the coach whose file is currently loaded hears the email sound;
                        ' other human coaches get the row silently.
                        If CoachList.Item(e).CoachID = League.CoachLoaded Then PlayNonLoopSound(True, "\audio\interface\email.wav")
                    End If
                End With
            Next e
            ' The commissioner copy is written even when no human coach qualified in the loop
            ' above. It carries CoachID 0 and never sets TeamID.
            CoachFilePath = My.Application.Info.DirectoryPath & "\saves\commish.coa"
            TransferDb = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=tcbenter")
            TransferRs = TransferDb.OpenRecordset("Emails")
            TransferRs.AddNew()
            TransferRs.Fields("From").Value = "DDS:CB2 Developer"
            TransferRs.Fields("Subject").Value = "Transfer Session #2"
            TransferRs.Fields("Message").Value = "As Commissioner you have the ability to advance through the season. Remember that if you are running a MultiPlayer league make sure you have imported all the team files prior to running any processes from the email. If this is a single player league you can advance through all the stages without entering the commissioner's office." & vbCrLf & vbCrLf & "To run transfer recruiting session #2 click the >> button."
            TransferRs.Fields("Day").Value = 40
            TransferRs.Fields("CoachID").Value = 0
            TransferRs.Fields("ActionNeeded").Value = 0
            TransferRs.Fields("ActionTaken").Value = 0
            TransferRs.Fields("Read").Value = 0
            TransferRs.Fields("Player").Value = 0
            TransferRs.Fields("Type").Value = "transfersessionrun"
            TransferRs.Update()
            TransferRs.Close()
            TransferDb.Close()

        ElseIf League.GameDate = 40 Then
            'start transfer session #3 for human coaches and let them know an email is coming
            AdvanceDate(3)
            ' Same steps as session #2 with a 3-day advance: 40 + 3 gives Day 43 on both the coach
            ' and the commissioner copies.
            For e = 1 To CoachList.Count
                With CoachList.Item(e)
                    If .IsHuman = True And .TeamID > 0 And .Level = 1 Then
                        CoachFilePath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(e).GetFirstName() & " " & CoachList.Item(e).GetLastName() & ".coa"
                        TransferDb = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=tcbenter")
                        TransferRs = TransferDb.OpenRecordset("Emails")
                        TransferRs.AddNew()
                        TransferRs.Fields("From").Value = "Athletic Director"
                        TransferRs.Fields("Subject").Value = "Transfer Session #3"
                        TransferRs.Fields("Message").Value = "Coach - hopefully the first week of transfer recruiting went well for your team. Remember, a transfer player will not be eligible to participate in play in this upcoming season. To begin transfer recruiting session #3 click the 'transfers' button above. To advance past this session click the >> button after you've set your actions for this session. You can also click the 'skip sessions' button to sim through the remaining stages."
                        TransferRs.Fields("Day").Value = 43
                        TransferRs.Fields("CoachID").Value = CoachList.Item(e).CoachID
                        TransferRs.Fields("ActionNeeded").Value = 0
                        TransferRs.Fields("ActionTaken").Value = 0
                        TransferRs.Fields("Read").Value = 0
                        TransferRs.Fields("Player").Value = 0
                        TransferRs.Fields("TeamID").Value = .TeamID
                        TransferRs.Fields("Type").Value = "transfersession"
                        TransferRs.Update()
                        TransferRs.Close()
                        TransferDb.Close()
                        If CoachList.Item(e).CoachID = League.CoachLoaded Then PlayNonLoopSound(True, "\audio\interface\email.wav")
                    End If
                End With
            Next e
            CoachFilePath = My.Application.Info.DirectoryPath & "\saves\commish.coa"
            TransferDb = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=tcbenter")
            TransferRs = TransferDb.OpenRecordset("Emails")
            TransferRs.AddNew()
            TransferRs.Fields("From").Value = "DDS:CB2 Developer"
            TransferRs.Fields("Subject").Value = "Transfer Session #3"
            TransferRs.Fields("Message").Value = "As Commissioner you have the ability to advance through the season. Remember that if you are running a MultiPlayer league make sure you have imported all the team files prior to running any processes from the email. If this is a single player league you can advance through all the stages without entering the commissioner's office." & vbCrLf & vbCrLf & "To run transfer recruiting session #3 click the >> button."
            TransferRs.Fields("Day").Value = 43
            TransferRs.Fields("CoachID").Value = 0
            TransferRs.Fields("ActionNeeded").Value = 0
            TransferRs.Fields("ActionTaken").Value = 0
            TransferRs.Fields("Read").Value = 0
            TransferRs.Fields("Player").Value = 0
            TransferRs.Fields("Type").Value = "transfersessionrun"
            TransferRs.Update()
            TransferRs.Close()
            TransferDb.Close()

        ElseIf League.GameDate = 43 Then
            'start transfer session #4 for human coaches and let them know an email is coming
            AdvanceDate(4)
            ' A 4-day advance this time: 43 + 4 gives Day 47. The coach message reuses the "second
            ' transfer session of the week" wording from session #2.
            For e = 1 To CoachList.Count()
                With CoachList.Item(e)
                    If .IsHuman = True And .TeamID > 0 And .Level = 1 Then
                        CoachFilePath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(e).GetFirstName() & " " & CoachList.Item(e).GetLastName() & ".coa"
                        TransferDb = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=tcbenter")
                        TransferRs = TransferDb.OpenRecordset("Emails")
                        TransferRs.AddNew()
                        TransferRs.Fields("From").Value = "Athletic Director"
                        TransferRs.Fields("Subject").Value = "Transfer Session #4"
                        TransferRs.Fields("Message").Value = "Coach - it is time for the second transfer session of the week. Remember, a transfer player will not be eligible to participate in play in this upcoming season. To begin transfer recruiting session #4 click the 'transfers' button above. To advance past this session click the >> button after you've set your actions for this session. You can also click the 'skip sessions' button to sim through the remaining stages."
                        TransferRs.Fields("Day").Value = 47
                        TransferRs.Fields("CoachID").Value = CoachList.Item(e).CoachID
                        TransferRs.Fields("ActionNeeded").Value = 0
                        TransferRs.Fields("ActionTaken").Value = 0
                        TransferRs.Fields("Read").Value = 0
                        TransferRs.Fields("Player").Value = 0
                        TransferRs.Fields("TeamID").Value = .TeamID
                        TransferRs.Fields("Type").Value = "transfersession"
                        TransferRs.Update()
                        TransferRs.Close()
                        TransferDb.Close()
                        If CoachList.Item(e).CoachID = League.CoachLoaded Then PlayNonLoopSound(True, "\audio\interface\email.wav")
                    End If
                End With
            Next e
            CoachFilePath = My.Application.Info.DirectoryPath & "\saves\commish.coa"
            TransferDb = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=tcbenter")
            TransferRs = TransferDb.OpenRecordset("Emails")
            TransferRs.AddNew()
            TransferRs.Fields("From").Value = "DDS:CB2 Developer"
            TransferRs.Fields("Subject").Value = "Transfer Session #4"
            TransferRs.Fields("Message").Value = "As Commissioner you have the ability to advance through the season. Remember that if you are running a MultiPlayer league make sure you have imported all the team files prior to running any processes from the email. If this is a single player league you can advance through all the stages without entering the commissioner's office." & vbCrLf & vbCrLf & "To run transfer recruiting session #4 click the >> button."
            TransferRs.Fields("Day").Value = 47
            TransferRs.Fields("CoachID").Value = 0
            TransferRs.Fields("ActionNeeded").Value = 0
            TransferRs.Fields("ActionTaken").Value = 0
            TransferRs.Fields("Read").Value = 0
            TransferRs.Fields("Player").Value = 0
            TransferRs.Fields("Type").Value = "transfersessionrun"
            TransferRs.Update()
            TransferRs.Close()
            TransferDb.Close()

        ElseIf League.GameDate = 47 Then
            'start transfer session #5 for human coaches and let them know an email is coming
            AdvanceDate(3)
            ' A 3-day advance, so 47 + 3 gives Day 50. The coach text also tells coaches that this
            ' is the last week of sessions.
            For e = 1 To CoachList.Count()
                With CoachList.Item(e)
                    If .IsHuman = True And .TeamID > 0 And .Level = 1 Then
                        CoachFilePath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(e).GetFirstName() & " " & CoachList.Item(e).GetLastName() & ".coa"
                        TransferDb = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=tcbenter")
                        TransferRs = TransferDb.OpenRecordset("Emails")
                        TransferRs.AddNew()
                        TransferRs.Fields("From").Value = "Athletic Director"
                        TransferRs.Fields("Subject").Value = "Transfer Session #5"
                        TransferRs.Fields("Message").Value = "Coach - hopefully the second week of transfer recruiting went well for your team - just as a reminder this will be the last week of transfer sessions. Remember, a transfer player will not be eligible to participate in play in this upcoming season. To begin transfer recruiting session #5 click the 'transfers' button above. To advance past this session click the >> button after you've set your actions for this session. You can also click the 'skip sessions' button to sim through the remaining stages."
                        TransferRs.Fields("Day").Value = 50
                        TransferRs.Fields("CoachID").Value = CoachList.Item(e).CoachID
                        TransferRs.Fields("ActionNeeded").Value = 0
                        TransferRs.Fields("ActionTaken").Value = 0
                        TransferRs.Fields("Read").Value = 0
                        TransferRs.Fields("Player").Value = 0
                        TransferRs.Fields("TeamID").Value = .TeamID
                        TransferRs.Fields("Type").Value = "transfersession"
                        TransferRs.Update()
                        TransferRs.Close()
                        TransferDb.Close()
                        If CoachList.Item(e).CoachID = League.CoachLoaded Then PlayNonLoopSound(True, "\audio\interface\email.wav")
                    End If
                End With
            Next e
            CoachFilePath = My.Application.Info.DirectoryPath & "\saves\commish.coa"
            TransferDb = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=tcbenter")
            TransferRs = TransferDb.OpenRecordset("Emails")
            TransferRs.AddNew()
            TransferRs.Fields("From").Value = "DDS:CB2 Developer"
            TransferRs.Fields("Subject").Value = "Transfer Session #5"
            TransferRs.Fields("Message").Value = "As Commissioner you have the ability to advance through the season. Remember that if you are running a MultiPlayer league make sure you have imported all the team files prior to running any processes from the email. If this is a single player league you can advance through all the stages without entering the commissioner's office." & vbCrLf & vbCrLf & "To run transfer recruiting session #5 click the >> button."
            TransferRs.Fields("Day").Value = 50
            TransferRs.Fields("CoachID").Value = 0
            TransferRs.Fields("ActionNeeded").Value = 0
            TransferRs.Fields("ActionTaken").Value = 0
            TransferRs.Fields("Read").Value = 0
            TransferRs.Fields("Player").Value = 0
            TransferRs.Fields("Type").Value = "transfersessionrun"
            TransferRs.Update()
            TransferRs.Close()
            TransferDb.Close()

        ElseIf League.GameDate = 50 Then
            'start transfer session #6 for human coaches and let them know an email is coming
            AdvanceDate(3)
            ' Here 50 + 3 gives Day 53. That date later falls into the Else branch below and
            ' selects the larger progress total.
            For e = 1 To CoachList.Count()
                With CoachList.Item(e)
                    If .IsHuman = True And .TeamID > 0 And .Level = 1 Then
                        CoachFilePath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(e).GetFirstName() & " " & CoachList.Item(e).GetLastName() & ".coa"
                        TransferDb = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=tcbenter")
                        TransferRs = TransferDb.OpenRecordset("Emails")
                        TransferRs.AddNew()
                        TransferRs.Fields("From").Value = "Athletic Director"
                        TransferRs.Fields("Subject").Value = "Transfer Session #6"
                        TransferRs.Fields("Message").Value = "Coach - it is time for the second transfer session of the week. Remember, a transfer player will not be eligible to participate in play in this upcoming season. To begin transfer recruiting session #6 click the 'transfers' button above. To advance past this session click the >> button after you've set your actions for this session. You can also click the 'skip sessions' button to sim through the remaining stages."
                        TransferRs.Fields("Day").Value = 53
                        TransferRs.Fields("CoachID").Value = CoachList.Item(e).CoachID
                        TransferRs.Fields("ActionNeeded").Value = 0
                        TransferRs.Fields("ActionTaken").Value = 0
                        TransferRs.Fields("Read").Value = 0
                        TransferRs.Fields("Player").Value = 0
                        TransferRs.Fields("TeamID").Value = .TeamID
                        TransferRs.Fields("Type").Value = "transfersession"
                        TransferRs.Update()
                        TransferRs.Close()
                        TransferDb.Close()
                        If CoachList.Item(e).CoachID = League.CoachLoaded Then PlayNonLoopSound(True, "\audio\interface\email.wav")
                    End If
                End With
            Next e
            CoachFilePath = My.Application.Info.DirectoryPath & "\saves\commish.coa"
            TransferDb = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=tcbenter")
            TransferRs = TransferDb.OpenRecordset("Emails")
            TransferRs.AddNew()
            TransferRs.Fields("From").Value = "DDS:CB2 Developer"
            TransferRs.Fields("Subject").Value = "Transfer Session #6"
            TransferRs.Fields("Message").Value = "As Commissioner you have the ability to advance through the season. Remember that if you are running a MultiPlayer league make sure you have imported all the team files prior to running any processes from the email. If this is a single player league you can advance through all the stages without entering the commissioner's office." & vbCrLf & vbCrLf & "To run transfer recruiting session #6 click the >> button."
            TransferRs.Fields("Day").Value = 53
            TransferRs.Fields("CoachID").Value = 0
            TransferRs.Fields("ActionNeeded").Value = 0
            TransferRs.Fields("ActionTaken").Value = 0
            TransferRs.Fields("Read").Value = 0
            TransferRs.Fields("Player").Value = 0
            TransferRs.Fields("Type").Value = "transfersessionrun"
            TransferRs.Update()
            TransferRs.Close()
            TransferDb.Close()
        Else
            ' Catch-all branch for any date other than 36, 40, 43, 47 or 50, so 53 normally ends
            ' here. Walk-ons are created only on this path. They come after ProcessTransfers has
            ' placed the final signings, so each short roster is filled to 15 from what it holds
            ' afterwards.
            frmPopup.labMessage.Text = "Creating Walkons..."
            PSDoevents()
            Call CreateWalkOns()

            'start summer conditioning for all coaches and let them know an email is coming
            AdvanceDate(3)
            ' Summer travel mail goes to every human coach, with no TeamID or Level check, unlike
            ' the session emails. Day 56 is 53 + 3 on the normal path, but it is written as 56
            ' whatever date led here.
            For e = 1 To CoachList.Count()
                If CoachList.Item(e).IsHuman = True Then
                    CoachFilePath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(e).GetFirstName() & " " & CoachList.Item(e).GetLastName() & ".coa"
                    TransferDb = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=tcbenter")
                    TransferRs = TransferDb.OpenRecordset("Emails")
                    TransferRs.AddNew()
                    TransferRs.Fields("From").Value = "Athletic Director"
                    TransferRs.Fields("Subject").Value = "Summer Travel Schedule"
                    TransferRs.Fields("Message").Value = "Coach - With the summer camps rapidly approaching we need to be able to book transportation and hotels for you and your coaches if you are planning on attending any of the summer camps. Please click the button at the top to fill out your travel plans." & vbCrLf & vbCrLf & "Also be sure that before you go to the camps that you assign recruits to your watch list. If those recruits are at the camp you will be notified afterwards and get extra scouting notes on them."
                    TransferRs.Fields("Day").Value = 56
                    TransferRs.Fields("CoachID").Value = CoachList.Item(e).CoachID
                    TransferRs.Fields("ActionNeeded").Value = 0
                    TransferRs.Fields("ActionTaken").Value = 0
                    TransferRs.Fields("Read").Value = 0
                    TransferRs.Fields("Player").Value = 0
                    TransferRs.Fields("TeamID").Value = CoachList.Item(e).TeamID
                    TransferRs.Fields("Type").Value = "summersched"
                    TransferRs.Update()
                    TransferRs.Close()
                    TransferDb.Close()
                    If CoachList.Item(e).CoachID = League.CoachLoaded Then PlayNonLoopSound(True, "\audio\interface\email.wav")
                End If
            Next e
            ' The commissioner copy uses type "summerschedrun" and, like the session copies,
            ' CoachID 0 with no TeamID.
            CoachFilePath = My.Application.Info.DirectoryPath & "\saves\commish.coa"
            TransferDb = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=tcbenter")
            TransferRs = TransferDb.OpenRecordset("Emails")
            TransferRs.AddNew()
            TransferRs.Fields("From").Value = "DDS:CB2 Developer"
            TransferRs.Fields("Subject").Value = "Summer Travel Schedule"
            TransferRs.Fields("Message").Value = "As Commissioner you have the ability to advance through the season via your email box. Remember that if you are running a MultiPlayer league make sure you have imported all the team files prior to running any processes from the email. If this is a single player league you can advance through all the stages without entering the commissioner's office unless you are not the coach of any team in which case you will need to use these emails to advance stages." & vbCrLf & vbCrLf & "To run the summer travel stage click the >> button above."
            TransferRs.Fields("Day").Value = 56
            TransferRs.Fields("CoachID").Value = 0
            TransferRs.Fields("ActionNeeded").Value = 0
            TransferRs.Fields("ActionTaken").Value = 0
            TransferRs.Fields("Read").Value = 0
            TransferRs.Fields("Player").Value = 0
            TransferRs.Fields("Type").Value = "summerschedrun"
            TransferRs.Update()
            TransferRs.Close()
            TransferDb.Close()
        End If

        ' This list email goes to every human coach, including when TransferListText is empty because nobody
        ' signed.
        For e = 1 To CoachList.Count
            ' Written for every human coach whatever branch ran. Its Day is League.GameDate read
            ' after the AdvanceDate call made inside the branch above.
            If CoachList.Item(e).IsHuman = True Then
                CoachFilePath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(e).GetFirstName() & " " & CoachList.Item(e).GetLastName() & ".coa"
                TransferDb = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=tcbenter")
                TransferRs = TransferDb.OpenRecordset("Emails")
                TransferRs.AddNew()
                TransferRs.Fields("From").Value = "Athletic Director"
                TransferRs.Fields("Subject").Value = "Players Transferring"
                TransferRs.Fields("Message").Value = "The following players are transferring schools for this coming season: " & vbCrLf & vbCrLf & TransferListText
                TransferRs.Fields("Day").Value = League.GameDate
                TransferRs.Fields("CoachID").Value = CoachList.Item(e).CoachID
                TransferRs.Fields("ActionNeeded").Value = 0
                TransferRs.Fields("ActionTaken").Value = 0
                TransferRs.Fields("Read").Value = 0
                TransferRs.Fields("Player").Value = 0
                TransferRs.Fields("TeamID").Value = CoachList.Item(e).TeamID
                TransferRs.Fields("Type").Value = "transferlist"
                TransferRs.Update()
                TransferRs.Close()
                TransferDb.Close()
            End If
        Next e

        ' The recruiting form is closed first. CheckEmail then runs on the coach office when
        ' League.CoachLoaded is above 0, otherwise on the commissioner office, so the rows written
        ' above are picked up by the office in use. The popup closes last.
        frmRecruitTransfers.Close()
        If League.CoachLoaded > 0 Then
            frmCoachOffice.CheckEmail()
        Else
            frmCommishOffice.CheckEmail()
        End If
        frmPopup.Close()

    End Sub

    ''' <summary>
    ''' Loads names and high schools from default.dat into the shared lookup arrays. It then brings
    ''' every team below 15 players up to exactly 15 with walk-ons, each aimed at whichever of the
    ''' five positions currently has the fewest players. The progress bar moves once per team,
    ''' whether or not the team needed players.
    ''' </summary>
    Private Sub CreateWalkOns()
        Dim e As Short
        Dim j As Short
        Dim i As Short
        Dim y2 As Short
        Dim Positions(5) As Short
        Dim lowest As Short
        Dim lowestPos As Short
        Dim openposition As Short
        Dim RosterBuild As New CRosterSetup

        ' default.dat is opened read-only (third argument True), since it is only read here.
        TransferDb = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\default.dat", True, True)
        TransferRs = TransferDb.OpenRecordset("USFirstName")
        ' Counts are capped at the same limits the fill loops below use, 5000 names and 14000
        ' schools. That way a count never exceeds the number of array entries actually loaded.
        dbFirstNameCount = TransferRs.RecordCount
        If dbFirstNameCount > 5000 Then dbFirstNameCount = 5000
        TransferRs.Close()
        TransferRs = TransferDb.OpenRecordset("USLastName")
        dbLastNameCount = TransferRs.RecordCount
        If dbLastNameCount > 5000 Then dbLastNameCount = 5000
        TransferRs.Close()
        TransferRs = TransferDb.OpenRecordset("HighSchools")
        dbHighSchoolCount = TransferRs.RecordCount
        If dbHighSchoolCount > 14000 Then dbHighSchoolCount = 14000
        TransferRs.Close()

        j = 0
        TransferRs = TransferDb.OpenRecordset("USFirstName")
        ' Arrays are filled from index 1 upward. Rows past the 5000th are still walked by MoveNext
        ' but are not stored.
        While TransferRs.EOF <> True
            If j < 5000 Then
                j = j + 1
                dbFirstNames(j) = TransferRs.Fields("FirstName").Value
            End If
            TransferRs.MoveNext()
        End While
        TransferRs.Close()
        j = 0
        TransferRs = TransferDb.OpenRecordset("USLastName")
        While TransferRs.EOF <> True
            If j < 5000 Then
                j = j + 1
                dbLastNames(j) = TransferRs.Fields("LastName").Value
            End If
            TransferRs.MoveNext()
        End While
        TransferRs.Close()
        j = 0
        TransferRs = TransferDb.OpenRecordset("HighSchools")
        While TransferRs.EOF <> True
            If j < 14000 Then
                j = j + 1
                ' The four high-school arrays share index j, so a school, its hometown, state and
                ' region stay aligned for later lookups.
                dbHighSchools(j) = TransferRs.Fields("HighSchool").Value
                dbHometown(j) = TransferRs.Fields("Hometown").Value
                dbState(j) = TransferRs.Fields("State").Value
                dbRegion(j) = TransferRs.Fields("Region").Value
            End If
            TransferRs.MoveNext()
        End While
        TransferRs.Close()
        TransferDb.Close()

        For j = 1 To TeamList.Count()
            ' Only teams with fewer than 15 players get walk-ons. Positions is rebuilt for each
            ' such team from its current roster.
            If TeamList.Item(j).NumPlayers < 15 Then
                'get the highest current number of each position on a football team
                For e = 1 To 5
                    Positions(e) = 0
                Next e
                For e = 1 To TeamList.Item(j).NumPlayers
                    ' Empty roster slots hold 0 and are skipped. Each filled slot adds one to the
                    ' count for that player's Position, which has to lie between 1 and 5 to index
                    ' Positions.
                    If TeamList.Item(j).GetCurrentPlayers(e) > 0 Then
                        Positions(PlayerList.Item(TeamList.Item(j).GetCurrentPlayers(e)).Position) = Positions(PlayerList.Item(TeamList.Item(j).GetCurrentPlayers(e)).Position) + 1
                    End If
                Next e
                'create walkons to fill the teams until there are 15 players on the team and build a balanced team while we're at it and give prestige bonuses for the big name programs
                y2 = TeamList.Item(j).NumPlayers + 1
                ' The starting point y2 is fixed before the loop, so a team with 12 players gets
                ' walk-ons for e = 13, 14 and 15, three in all.
                For e = y2 To 15
                    ' Picks the position with the fewest players; the strict < gives ties to the
                    ' lower position number. Starting at 10 is enough, since a team under 15
                    ' cannot have 10 or more at all five positions. Example: counts 3,2,2,4,1 pick
                    ' position 5; once it becomes 2, the next walk-on goes to position 2.
                    lowest = 10
                    For i = 1 To 5
                        If Positions(i) < lowest Then
                            lowestPos = i
                            lowest = Positions(i)
                        End If
                    Next i
                    'get an open slot
                    For i = 1 To PlayerList.Count()
                        ' Setting i to the list count ends the scan at the first player with
                        ' TeamID 0. That index is what gets passed to CreateWalkOn.
                        If PlayerList.Item(i).TeamID = 0 Then
                            openposition = i
                            i = PlayerList.Count()
                        End If
                    Next i
                    'create the walkon
                    If TeamList.Item(j).CurrentPrestige + TeamList.Item(j).HistoricalPrestige >= 70 Then
                        CreateWalkOn(lowestPos, 20, TeamList.Item(j).TeamID, False, openposition)
                    ElseIf TeamList.Item(j).CurrentPrestige + TeamList.Item(j).HistoricalPrestige >= 50 Then
                        CreateWalkOn(lowestPos, 0, TeamList.Item(j).TeamID, False, openposition)
                    Else
                        CreateWalkOn(lowestPos, -1, TeamList.Item(j).TeamID, False, openposition)
                    End If
                    'increment the position just added
                    Positions(lowestPos) = Positions(lowestPos) + 1
                Next e

                'set their ratings
                If League.IsMPLeague = False Then
                    ' In a single-player league only human-owned teams get RatePlayers. In a
                    ' multiplayer league every team topped up here does. The team ID is passed as
                    ' both arguments.
                    If TeamList.Item(j).HumanOwned = True Then
                        RatePlayers(TeamList.Item(j).TeamID, TeamList.Item(j).TeamID)
                    End If
                Else
                    RatePlayers(TeamList.Item(j).TeamID, TeamList.Item(j).TeamID)
                End If

                'suggest lineups
                RosterBuild.Initialize(TeamList.Item(j).TeamID, True)
            End If

            ' Counted for every team, including teams that were already full, so this pass adds
            ' exactly TeamList.Count steps to the bar.
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
        Next j
    End Sub

    ''' <summary>
    ''' For each human-owned team, rates every nonzero player in its ten transfer contact slots
    ''' through RateIndivPlayer. It then zeroes all ten slots on every team, human or CPU. One
    ''' progress step per team.
    ''' </summary>
    Private Sub Scouting()
        Dim j As Short
        Dim e As Short

        For j = 1 To TeamList.Count
            If TeamList.Item(j).HumanOwned = True Then
                For e = 1 To 10
                    ' Contact slots run from 1 to 10, and 0 marks an empty slot.
                    If TeamList.Item(j).GetTransferContact(e) > 0 Then
                        RateIndivPlayer(TeamList.Item(j).TeamID, TeamList.Item(j).GetTransferContact(e))
                    End If
                Next e
            End If
            For e = 1 To 10
                TeamList.Item(j).SetTransferContact(0, e)
            Next e

            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
        Next j
    End Sub

    ''' <summary>
    ''' Lets CPU-run teams make scholarship offers to transfers. Each available scholarship allows
    ''' at most one offer, and each offer goes to the eligible transfer asking the most credits.
    ''' Offers are only recorded with SetScholarshipOffer; ProcessTransfers decides who signs.
    ''' </summary>
    Private Sub MakeOffers()
        Dim j As Short
        Dim e As Short
        Dim i As Short
        Dim pc As Short                                                 'players currently at specified position
        Dim Total As Short                                              'total players on the team
        Dim tb As Short                                                 'team's current budget
        Dim pcr As Short                                                'player's credits per year desired
        Dim ta As Short                                                 'number of offers the team has out
        Dim b As Boolean                                                'can the coach sign the player?
        Dim hp As Integer
        Dim hpID As Short
        Dim hpTF As Short

        For j = 1 To TeamList.Count()
            ' Human-owned teams join in when League.AutoOffseason is on, or when the coach in slot
            ' 1 of the team is not human.
            If TeamList.Item(j).HumanOwned = False Or League.AutoOffseason = True Or CoachList.Item(TeamList.Item(j).GetCoachID(1)).IsHuman = False Then
                pc = 0
                Total = 0
                tb = 0
                pcr = 0
                ta = 0
                ' ta counts roster players whose InjuryID is 56. Offers made below add to it, and
                ' new offers stop once it reaches 3.
                For e = 1 To TeamList.Item(j).NumPlayers                 'get the number of offers on the team
                    If PlayerList.Item(TeamList.Item(j).GetCurrentPlayers(e)).InjuryID = 56 Then
                        ta = ta + 1
                    End If
                Next e

                ' The prestige tier sets the CreditsPot window a transfer must fit, with tb as the
                ' upper bound and pcr as the lower. Example: 35 + 25 = 60 falls in the 55 tier, so
                ' only transfers asking between 200 and 1600 are considered.
                If TeamList.Item(j).CurrentPrestige + TeamList.Item(j).HistoricalPrestige >= 70 Then
                    tb = 8000
                    pcr = 400
                ElseIf TeamList.Item(j).CurrentPrestige + TeamList.Item(j).HistoricalPrestige >= 55 Then
                    tb = 1600
                    pcr = 200
                ElseIf TeamList.Item(j).CurrentPrestige + TeamList.Item(j).HistoricalPrestige >= 35 Then
                    tb = 900
                    pcr = 100
                Else
                    tb = 370
                    pcr = 0
                End If
                ' Positions 1 and 2 are counted in pc and every other position in Total. The caps
                ' checked below are 8 and 11.
                For e = 1 To TeamList.Item(j).NumPlayers
                    If PlayerList.Item(TeamList.Item(j).GetCurrentPlayers(e)).Position <= 2 Then
                        pc = pc + 1
                    Else
                        Total = Total + 1
                    End If
                Next e
                If TeamList.Item(j).ScholarshipsAvail > 0 Then
                    ' VB evaluates the For bounds once, so decrementing ScholarshipsAvail inside
                    ' the loop does not shorten it. e also feeds the roster check: a team with 13
                    ' players can only make offers for e = 1 and 2.
                    For e = 1 To TeamList.Item(j).ScholarshipsAvail
                        hp = 0
                        hpID = 0
                        hpTF = 0
                        ' Each offer needs room on the roster counting this offer, CurrentBudget
                        ' above 500 (an offer deducts 500), and ta still under 3.
                        If TeamList.Item(j).NumPlayers + e <= 15 And TeamList.Item(j).CurrentBudget > 500 And ta < 3 Then
                            For i = 1 To TransferList.Count
                                b = True
                                With PlayerList.Item(TransferList.Item(i).PlayerID)
                                    ' Any one failed test below is enough to rule the transfer out
                                    ' for this offer: the position cap, the team's minimum SAT,
                                    ' the credits window, an existing offer from this team, or a
                                    ' GPA under 1.7 at a team whose Academics is above 3.
                                    If .Position <= 2 And pc >= 8 Then
                                        b = False
                                    ElseIf .Position >= 3 And Total >= 11 Then
                                        b = False
                                    End If
                                    If .SAT < GetMinTestScore(TeamList.Item(j).TeamID) Then b = False
                                    If .CreditsPot > tb Or .CreditsPot < pcr Then 'check to see if the credits asked for are too low or too high
                                        b = False
                                    End If
                                    ' Skips transfers this team has already offered. Because the
                                    ' offer is stored below, this also stops the same transfer
                                    ' being picked twice in one run.
                                    If TransferList.Item(i).GetScholarshipOffer(TeamList.Item(j).TeamID) = True Then
                                        b = False
                                    End If
                                    If .GPA < 1.7 And TeamList.Item(j).Academics > 3 Then
                                        b = False
                                    End If
                                    If b = True Then
                                        ' The strict > means the first transfer in list order wins
                                        ' a tie. A transfer asking 0 credits is never picked,
                                        ' because hp starts at 0.
                                        If .CreditsPot > hp Then
                                            hp = .CreditsPot
                                            hpID = TransferList.Item(i).PlayerID
                                            hpTF = i
                                        End If
                                    End If
                                End With
                            Next i
                            ' hpID stays 0 when no transfer qualified, and then nothing is spent
                            ' for this scholarship.
                            If hpID > 0 Then
                                TeamList.Item(j).ScholarshipsAvail = TeamList.Item(j).ScholarshipsAvail - 1
                                TeamList.Item(j).CurrentBudget = TeamList.Item(j).CurrentBudget - 500
                                If PlayerList.Item(hpID).Position <= 2 Then
                                    pc = pc + 1
                                Else
                                    Total = Total + 1
                                End If
                                ' hpTF is the transfer-list index, while hpID is the player's ID.
                                ' The offer is stored on the transfer under the team's ID.
                                TransferList.Item(hpTF).SetScholarshipOffer(True, TeamList.Item(j).TeamID)
                                ta = ta + 1
                            End If
                        End If
                    Next e
                End If
            End If

            ' Counted for every team, including those skipped by the condition above.
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
        Next j
    End Sub

    ''' <summary>
    ''' Settles the offers on each transfer, with at most one signing school per transfer. It then
    ''' deletes signed entries, rebuilds each remaining transfer's top-ten schools for the next
    ''' session, and resets lineups for every team. On date 36 only the first top-ten school can
    ''' sign a player; on other dates the highest points total wins.
    ''' </summary>
    Private Sub ProcessTransfers()
        Dim j As Short
        Dim e As Short
        Dim al As Boolean
        Dim th As Short
        Dim tp As Short
        Dim pp As Short
        Dim hp As Short
        Dim hpID As Short
        Dim Dtop() As Short
        Dim Dteams() As Short
        Dim RosterBuild As New CRosterSetup

        ' Only indices 1 to 10 of Dtop and Dteams are used; Dtop holds point totals and Dteams the
        ' matching team IDs.
        ReDim Dtop(10)
        ReDim Dteams(10)
        ' TransferListText collects one line per signed player for this run only. InitializeTransfers mails it
        ' to every human coach after this sub returns, so this sub has to run before that loop.
        TransferListText = ""

        'do transfers
        For j = 1 To TransferList.Count
            ' At date 36 a transfer signs only if the school in his first top-ten slot has offered
            ' him and has fewer than 15 players.
            If League.GameDate = 36 Then
                'school gives an instant scholarship
                If TransferList.Item(j).GetScholarshipOffer(TransferList.Item(j).GetTopTen(1)) = True Then
                    ' If that school's roster is already full, nothing in this branch runs, and
                    ' every offer on the transfer is left in place.
                    If TeamList.Item(TransferList.Item(j).GetTopTen(1)).NumPlayers < 15 Then
                        th = TransferList.Item(j).GetTopTen(1)
                        PlayerList.Item(TransferList.Item(j).PlayerID).TeamID = th
                        PlayerList.Item(TransferList.Item(j).PlayerID).Scholarship = True
                        'move the transfer to the team
                        TeamList.Item(th).NumPlayers = TeamList.Item(th).NumPlayers + 1
                        For e = 1 To TeamList.Item(th).NumPlayers
                            If TeamList.Item(th).GetCurrentPlayers(e) = 0 Then
                                TeamList.Item(th).SetCurrentPlayers(TransferList.Item(j).PlayerID, e)
                                Exit For
                            End If
                        Next e
                        'break scholarships for other offers
                        For e = 1 To TeamList.Count
                            ' Every other offering team loses its offer, and gets the scholarship
                            ' back only when its NoScholYearsLeft is 0 or less. The signing school
                            ' th is excluded, so its scholarship stays spent.
                            If TeamList.Item(e).TeamID <> th And TransferList.Item(j).GetScholarshipOffer(e) = True Then
                                TransferList.Item(j).SetScholarshipOffer(False, e)
                                If TeamList.Item(e).NoScholYearsLeft <= 0 Then
                                    TeamList.Item(e).ScholarshipsAvail = TeamList.Item(e).ScholarshipsAvail + 1
                                End If
                            End If
                        Next e

                        TransferListText = TransferListText & ConvertPosition(PlayerList.Item(TransferList.Item(j).PlayerID).Position) & " " & PlayerList.Item(TransferList.Item(j).PlayerID).GetFirstName() & " " & PlayerList.Item(TransferList.Item(j).PlayerID).GetLastName() & " (" & TeamList.Item(th).GetSchoolName() & ")" & vbCrLf

                        ' Only the coach in slot 1 of the signing team is mailed, and only if that
                        ' coach is human. The email is saved to his own .coa file.
                        If CoachList.Item(TeamList.Item(th).GetCoachID(1)).IsHuman = True Then
                            CoachFilePath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(th).GetCoachID(1)).GetFirstName() & " " & CoachList.Item(TeamList.Item(th).GetCoachID(1)).GetLastName() & ".coa"
                            TransferDb = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=tcbenter")
                            TransferRs = TransferDb.OpenRecordset("Emails")
                            TransferRs.AddNew()
                            TransferRs.Fields("From").Value = "Athletic Director"
                            TransferRs.Fields("Subject").Value = PlayerList.Item(TransferList.Item(j).PlayerID).GetFirstName() & " " & PlayerList.Item(TransferList.Item(j).PlayerID).GetLastName()
                            TransferRs.Fields("Message").Value = "Coach - good news for you. " & PlayerList.Item(TransferList.Item(j).PlayerID).GetFirstName() & " " & PlayerList.Item(TransferList.Item(j).PlayerID).GetLastName() & " has accepted our scholarship and will be transferring to our school."
                            TransferRs.Fields("Day").Value = League.GameDate
                            TransferRs.Fields("CoachID").Value = CoachList.Item(TeamList.Item(th).GetCoachID(1)).CoachID
                            TransferRs.Fields("ActionNeeded").Value = 0
                            TransferRs.Fields("ActionTaken").Value = 0
                            TransferRs.Fields("Read").Value = 0
                            TransferRs.Fields("Player").Value = 0
                            TransferRs.Fields("TeamID").Value = CoachList.Item(TeamList.Item(th).GetCoachID(1)).TeamID
                            TransferRs.Fields("Type").Value = "transfers"
                            TransferRs.Update()
                            TransferRs.Close()
                            TransferDb.Close()
                            If CoachList.Item(TeamList.Item(th).GetCoachID(1)).CoachID = League.CoachLoaded Then PlayNonLoopSound(True, "\audio\interface\email.wav")
                        End If

                        ' PlayerID 0 marks the entry as signed; the deletion pass after the main
                        ' loop removes it.
                        TransferList.Item(j).PlayerID = 0
                    End If
                Else
                    ' When the top school has not offered, nobody signs at date 36. An offering
                    ' team gets its score added to its points if it is not the school he is
                    ' leaving and has fewer than 15 players. Every offer is then released, with
                    ' the same NoScholYearsLeft refund rule.
                    For e = 1 To TeamList.Count()
                        If TransferList.Item(j).GetScholarshipOffer(e) = True And TeamList.Item(e).TeamID <> TransferList.Item(j).TransferFrom And TeamList.Item(e).NumPlayers < 15 Then
                            ' Worked score: prestige 50 + 30 = 80, and a team in top-ten slot 3
                            ' gets tp = Int(80 * 1.03) = 82. The multiplier is 1 + slot/100, so
                            ' slot 10 earns 10% and slot 1 only 1%.
                            tp = TeamList.Item(e).CurrentPrestige + TeamList.Item(e).HistoricalPrestige                         'get the base point value of the team
                            For pp = 1 To 10
                                If TransferList.Item(j).GetTopTen(pp) = TeamList.Item(e).TeamID Then                            'if team is in top ten then add to their prestige
                                    tp = Int(tp * (1 + (pp / 100)))
                                End If
                            Next pp
                            ' The new score is added to the points the team already had for this
                            ' player and stored back, so points build up from run to run until the
                            ' player signs.
                            tp = tp + TransferList.Item(j).GetPointsSpent(e)                                                    'get the number of points the team spent on the player
                            TransferList.Item(j).SetPointsSpent(tp, e)                                                           'set the points spent on the player
                            'set the player free
                            TransferList.Item(j).SetScholarshipOffer(False, e)
                            If TeamList.Item(e).NoScholYearsLeft <= 0 Then
                                TeamList.Item(e).ScholarshipsAvail = TeamList.Item(e).ScholarshipsAvail + 1
                            End If
                        ElseIf TransferList.Item(j).GetScholarshipOffer(e) = True Then                                          'break scholarship with the player
                            TransferList.Item(j).SetScholarshipOffer(False, e)
                            If TeamList.Item(e).NoScholYearsLeft <= 0 Then
                                TeamList.Item(e).ScholarshipsAvail = TeamList.Item(e).ScholarshipsAvail + 1
                            End If
                        End If
                    Next e
                End If

            Else
                ' hp and hpID track the best accumulated points and the team that holds them. They
                ' restart at 0 for each transfer.
                hp = 0
                hpID = 0
                'get the highest bid
                For e = 1 To TeamList.Count()
                    ' Same eligibility as on the date-36 path: an offer, not the school he is
                    ' leaving, and fewer than 15 players.
                    If TransferList.Item(j).GetScholarshipOffer(e) = True And TeamList.Item(e).TeamID <> TransferList.Item(j).TransferFrom And TeamList.Item(e).NumPlayers < 15 Then
                        tp = TeamList.Item(e).CurrentPrestige + TeamList.Item(e).HistoricalPrestige                             'get the base point value of the team
                        For pp = 1 To 10
                            If TransferList.Item(j).GetTopTen(pp) = TeamList.Item(e).TeamID Then                                'if team is in top ten then add to their prestige
                                tp = Int(tp * (1 + (pp / 100)))
                            End If
                        Next pp
                        tp = tp + TransferList.Item(j).GetPointsSpent(e)                                                        'get the number of points the team spent on the player
                        TransferList.Item(j).SetPointsSpent(tp, e)                                                              'set the points spent on the player
                        ' Compared after the new total is stored. The strict > means the team
                        ' earlier in TeamList wins a tie, so two teams on 95 points resolve to the
                        ' lower index.
                        If TransferList.Item(j).GetPointsSpent(e) > hp Then                                                     'get the best offer
                            hp = TransferList.Item(j).GetPointsSpent(e)
                            hpID = TeamList.Item(e).TeamID
                        End If
                        ' Every offering team is released and may be refunded here, the eventual
                        ' winner included. The winner's scholarship is taken back after the loop.
                        TransferList.Item(j).SetScholarshipOffer(False, e)                                                      'break all scholarship offers
                        If TeamList.Item(e).NoScholYearsLeft <= 0 Then
                            TeamList.Item(e).ScholarshipsAvail = TeamList.Item(e).ScholarshipsAvail + 1
                        End If
                    ElseIf TransferList.Item(j).GetScholarshipOffer(e) = True Then
                        TransferList.Item(j).SetScholarshipOffer(False, e)                                                      'break all scholarship offers
                        If TeamList.Item(e).NoScholYearsLeft <= 0 Then
                            TeamList.Item(e).ScholarshipsAvail = TeamList.Item(e).ScholarshipsAvail + 1
                        End If
                    End If
                Next e
                'give the highest bidder an instant scholarship
                If hpID > 0 Then
                    'move the transfer to the team
                    th = hpID
                    ' Takes back the refund the winner got in the loop above, under the same
                    ' NoScholYearsLeft rule. The winner therefore ends with one scholarship fewer
                    ' than before the refunds.
                    If TeamList.Item(th).NoScholYearsLeft <= 0 Then TeamList.Item(th).ScholarshipsAvail = TeamList.Item(th).ScholarshipsAvail - 1
                    PlayerList.Item(TransferList.Item(j).PlayerID).TeamID = th
                    PlayerList.Item(TransferList.Item(j).PlayerID).Scholarship = True
                    ' The same roster insertion as on the date-36 path: raise NumPlayers, then
                    ' fill the first slot holding 0.
                    TeamList.Item(th).NumPlayers = TeamList.Item(th).NumPlayers + 1
                    For e = 1 To TeamList.Item(th).NumPlayers
                        If TeamList.Item(th).GetCurrentPlayers(e) = 0 Then
                            TeamList.Item(th).SetCurrentPlayers(TransferList.Item(j).PlayerID, e)
                            Exit For
                        End If
                    Next e

                    TransferListText = TransferListText & ConvertPosition(PlayerList.Item(TransferList.Item(j).PlayerID).Position) & " " & PlayerList.Item(TransferList.Item(j).PlayerID).GetFirstName() & " " & PlayerList.Item(TransferList.Item(j).PlayerID).GetLastName() & " (" & TeamList.Item(th).GetSchoolName() & ")" & vbCrLf

                    ' As on the date-36 path, only a human coach in slot 1 of the winning team
                    ' gets the acceptance email.
                    If CoachList.Item(TeamList.Item(th).GetCoachID(1)).IsHuman = True Then
                        CoachFilePath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(th).GetCoachID(1)).GetFirstName() & " " & CoachList.Item(TeamList.Item(th).GetCoachID(1)).GetLastName() & ".coa"
                        TransferDb = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=tcbenter")
                        TransferRs = TransferDb.OpenRecordset("Emails")
                        TransferRs.AddNew()
                        TransferRs.Fields("From").Value = "Athletic Director"
                        TransferRs.Fields("Subject").Value = PlayerList.Item(TransferList.Item(j).PlayerID).GetFirstName() & " " & PlayerList.Item(TransferList.Item(j).PlayerID).GetLastName()
                        TransferRs.Fields("Message").Value = "Coach - good news for you. " & PlayerList.Item(TransferList.Item(j).PlayerID).GetFirstName() & " " & PlayerList.Item(TransferList.Item(j).PlayerID).GetLastName() & " has accepted our scholarship and will be transferring to our school."
                        TransferRs.Fields("Day").Value = League.GameDate
                        TransferRs.Fields("CoachID").Value = CoachList.Item(TeamList.Item(th).GetCoachID(1)).CoachID
                        TransferRs.Fields("ActionNeeded").Value = 0
                        TransferRs.Fields("ActionTaken").Value = 0
                        TransferRs.Fields("Read").Value = 0
                        TransferRs.Fields("Player").Value = 0
                        TransferRs.Fields("TeamID").Value = CoachList.Item(TeamList.Item(th).GetCoachID(1)).TeamID
                        TransferRs.Fields("Type").Value = "transfers"
                        TransferRs.Update()
                        TransferRs.Close()
                        TransferDb.Close()
                        If CoachList.Item(TeamList.Item(th).GetCoachID(1)).CoachID = League.CoachLoaded Then PlayNonLoopSound(True, "\audio\interface\email.wav")
                    End If
                    'remove player from transfer list
                    TransferList.Item(j).PlayerID = 0
                End If
            End If

            ' One progress step per transfer entry, whether or not he signed, which matches the
            ' per-transfer part of iProgress.
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
        Next j

        'delete all the transferred players from the list
        For j = 1 To TransferList.Count
            If j <= TransferList.Count Then
                If TransferList.Item(j).PlayerID = 0 Then
                    TransferList.Delete(j)
                    j = j - 1
                End If
            End If
        Next j

        'determine top ten most popular schools for each transfer for next week
        For j = 1 To TransferList.Count()
            'get each teams points and assign it to a current top ten
            For e = 1 To 10
                ' Before ranking, each current top-ten school gets 11 - slot added to its points:
                ' slot 1 adds 10 and slot 10 adds 1. Dtop and Dteams are cleared in the same pass.
                TransferList.Item(j).SetPointsSpent(TransferList.Item(j).GetPointsSpent(TransferList.Item(j).GetTopTen(e)) + 11 - e, TransferList.Item(j).GetTopTen(e))
                Dtop(e) = 0
                Dteams(e) = 0
            Next e
            ' Every team with positive points is inserted into Dtop and Dteams, which are kept in
            ' descending order of points.
            For e = 1 To TeamList.Count
                If TransferList.Item(j).GetPointsSpent(e) > 0 Then
                    For pp = 1 To 10
                        ' The strict > keeps an earlier team ahead on equal points, and setting pp
                        ' to 10 ends the scan once the team is placed. Example: with Dtop at 50,
                        ' 30, 0, a team on 40 stops at slot 2, giving 50, 40, 30.
                        If TransferList.Item(j).GetPointsSpent(e) > Dtop(pp) Then
                            ' hp is reused here as a loop index, not a bid. The shift runs from
                            ' slot 10 down to pp + 1, so the old tenth entry drops off.
                            For hp = 10 To pp + 1 Step -1
                                'fix the ones after the selection to shift them right
                                Dtop(hp) = Dtop(hp - 1)
                                Dteams(hp) = Dteams(hp - 1)
                            Next hp
                            Dtop(pp) = TransferList.Item(j).GetPointsSpent(e)
                            Dteams(pp) = TeamList.Item(e).TeamID
                            pp = 10
                        End If
                    Next pp
                End If
            Next e
            'set the value amongst the players
            For e = 1 To 10
                ' A team already written at an earlier slot of this transfer's top ten is stored
                ' as 0 instead. Slots that Dteams left at 0 end up 0 either way.
                al = True
                For pp = 1 To e - 1
                    If TransferList.Item(j).GetTopTen(pp) = Dteams(e) Then al = False
                Next pp
                If al = True Then
                    TransferList.Item(j).SetTopTen(Dteams(e), e)
                Else
                    TransferList.Item(j).SetTopTen(0, e)
                End If
            Next e
        Next j

        'suggest lineup for all the teams
        For j = 1 To TeamList.Count
            ' Every team's lineup is rebuilt here with False as the second argument, unlike the
            ' True that CreateWalkOns uses for teams it filled.
            RosterBuild.Initialize(TeamList.Item(j).TeamID, False)
        Next j
    End Sub

    ''' <summary>
    ''' Makes one walk-on for a team through CreatePlayer, which appends him to PlayerList and the
    ''' roster, and gives him the season and tournament stat rows every player has. iOpenSlot, the
    ''' first player slot without a team, is not reused: CreatePlayer always appends.
    ''' </summary>
    Private Sub CreateWalkOn(ByVal iPos As Short, ByVal iPrestige As Short, ByVal iTeam As Short, ByVal bScholarship As Boolean, ByVal iOpenSlot As Short)
        Dim cStat As clsStat

        ' The scholarship flag is passed straight through, and CreateWalkOns always passes False.
        CreatePlayer(iPos, iPrestige, iTeam, bScholarship)

        cStat = New clsStat
        ' The new player is read back as the last PlayerList item. Each of the four stat lists
        ' gets its own new clsStat carrying that PlayerID, so no two lists hold the same object.
        cStat.PlayerID = PlayerList.Item(PlayerList.Count).PlayerID
        CurrentStatsList.Add(cStat)
        cStat = New clsStat
        cStat.PlayerID = PlayerList.Item(PlayerList.Count).PlayerID
        Tourn1StatsList.Add(cStat)
        cStat = New clsStat
        cStat.PlayerID = PlayerList.Item(PlayerList.Count).PlayerID
        Tourn2StatsList.Add(cStat)
        cStat = New clsStat
        cStat.PlayerID = PlayerList.Item(PlayerList.Count).PlayerID
        Tourn3StatsList.Add(cStat)
    End Sub

End Class
