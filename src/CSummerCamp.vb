' Runs the summer recruiting camps of the league calendar and saves their results as mail rows in
' DAO save files, one .coa file per human coach plus commish.coa. InitializeCamp turns the current
' game date into a camp number held in shortDraftNum, shows the progress popup and calls RunCamp.
' RunCamp rates each camp's attendees for the visiting teams, builds the recap and the watch-list
' reports, and writes them out. When started at camp 1, RunCamp calls itself for camps 2 and 3 and
' leaves shortDraftNum at 3, so InitializeCamp must read the number only after RunCamp returns.
' Some camps then reassign recruits to later camps and post a notice of the next camp.
Option Strict Off
Option Explicit On

''' <summary>
''' State is kept between calls. The camp number and the recap text survive from one call to the
''' next, and the database and recordset fields are reused by every write in the class.
''' </summary>
Public Class CSummerCamp
    ''' <summary>
    ''' Shared connection for every write. Each block opens one save file, appends one row and
    ''' closes it before the next file is opened, so only one database is held open at a time.
    ''' </summary>
    Private dbSchedule As DAO.Database
    ''' <summary>
    ''' Points at the Emails or RecruitNotes table of whichever database is open. It is always
    ''' closed before dbSchedule.
    ''' </summary>
    Private rsSchedule As DAO.Recordset

    ''' <summary>
    ''' Full path of the save file being written. It is built from the application folder plus the
    ''' coach's first and last name and ".coa", or is commish.coa for the commissioner copy.
    ''' </summary>
    Private iPath As String
    ''' <summary>
    ''' Recap text. For camps 1 to 3 it is cleared only at camp 1 and keeps growing across the
    ''' chained runs, so camp 3 mails all three recaps together. For camps 4 and up it is rebuilt
    ''' from scratch for each camp.
    ''' </summary>
    Private sMsg As String

    ''' <summary>
    ''' Camp number 1 to 8, picked from the game date. RunCamp both reads it and advances it. If the
    ''' date matches none of the listed days it keeps its earlier value, which is 0 on a new
    ''' instance.
    ''' </summary>
    Private shortDraftNum As Short 'telling us which draft we are running


    ''' <summary>
    ''' Entry point for a camp day, with a fixed order: pick the camp, show the popup, run the camp
    ''' or camps, move the date on two days, and then, for camps that end a stage, advance one more
    ''' day and post the next announcement. The popup is closed at the end on every path.
    ''' </summary>
    Public Sub InitializeCamp()
        Dim i As Short


        'set the current upcoming camp for the league object
        If League.GameDate = 65 Then
            shortDraftNum = 1
        ElseIf League.GameDate = 68 Then
            shortDraftNum = 8
        ElseIf League.GameDate = 72 Then
            shortDraftNum = 7
        ElseIf League.GameDate = 75 Then
            shortDraftNum = 6
        ElseIf League.GameDate = 86 Then
            shortDraftNum = 5
        ElseIf League.GameDate = 89 Then
            shortDraftNum = 4
        End If

        ' Resets the progress bar. RunCamp adds one increment per team for each camp it runs, and
        ' iProgress is the total the bar works towards. Camp 1 gets the larger total because that
        ' one call runs three camps.
        With frmPopup
            .Show()
            .imgProgressBar.Width = 0
            .imgProgressBar.Visible = True
            iIncrements = 0
            If shortDraftNum = 1 Then
                iProgress = 1005
            Else
                iProgress = 352
            End If
        End With

        PSDoevents()

        ' The label is set before RunCamp starts its long pass over teams and recruits.
        frmPopup.labMessage.Text = "Running Camp..."
        RunCamp()
        ' Two days pass once the camp has run. The announcement branches below add a third.
        AdvanceDate(2)

        ' The value 3 is only seen here after a start at camp 1, because RunCamp has stepped
        ' shortDraftNum from 1 to 3. That stage reassigns every recruit to camps 4 to 8 and then
        ' announces camp 8 for day 68.
        If shortDraftNum = 3 Then
            AdvanceDate(1)
            ' Must run after RunCamp. It clears CampAttend, which RunCamp used to find the
            ' attendees of camps 1 to 3, and refills it for the regional camps.
            AutoAllocateRecruits()

            ' Sends one email per human coach, each written into that coach's own save file.
            For i = 1 To CoachList.Count()
                If CoachList.Item(i).IsHuman Then
                    iPath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(i).GetFirstName & " " & CoachList.Item(i).GetLastName & ".coa"

                    ' Opened exclusive and writable through the shared DAO engine instance. The
                    ' file must exist and carry an Emails table.
                    dbSchedule = DAODBEngine_definst.OpenDatabase(iPath, True, False, ";pwd=YOUR_DB_PASSWORD")
                    rsSchedule = dbSchedule.OpenRecordset("Emails")
                    ' AddNew starts a blank row. The field assignments below fill it, and Update
                    ' commits it.
                    rsSchedule.AddNew()

                    rsSchedule.Fields("From").Value = "Athletic Director"
                    rsSchedule.Fields("Subject").Value = "Las Vegas Revue"
                    rsSchedule.Fields("Message").Value = "Coach - the Western regional camp begins today. If your have elected to travel to this camp you will see scouted ability grades when looking at the card of a recruit who was at this camp. To run the camp click the >> button above."
                    ' Day 68 is the date InitializeCamp maps to camp 8, the Las Vegas Revue, so
                    ' the mail is dated for the day the camp it names runs.
                    rsSchedule.Fields("Day").Value = 68
                    rsSchedule.Fields("CoachID").Value = CoachList.Item(i).CoachID
                    ' All status flags start at 0 for a new mail, and no player is attached.
                    rsSchedule.Fields("ActionNeeded").Value = 0
                    rsSchedule.Fields("ActionTaken").Value = 0
                    rsSchedule.Fields("Read").Value = 0
                    rsSchedule.Fields("Player").Value = 0
                    rsSchedule.Fields("TeamID").Value = CoachList.Item(i).TeamID
                    rsSchedule.Fields("Type").Value = "camprun"

                    ' Commits the new row. The recordset is closed before its database.
                    rsSchedule.Update(1)

                    rsSchedule.Close()
                    dbSchedule.Close()

                    ' The chime plays only for the coach whose save is currently loaded, not for
                    ' every recipient.
                    If CoachList.Item(i).CoachID = League.CoachLoaded Then
                        PlayNonLoopSound(True, "\audio\interface\email.wav")
                    End If
                End If
            Next i

            ' The commissioner gets the same camp in commish.coa with a longer message. CoachID is
            ' 0 and TeamID is left unset.
            iPath = My.Application.Info.DirectoryPath & "\saves\commish.coa"
            dbSchedule = DAODBEngine_definst.OpenDatabase(iPath, True, False, ";pwd=YOUR_DB_PASSWORD")
            rsSchedule = dbSchedule.OpenRecordset("Emails")
            rsSchedule.AddNew()

            rsSchedule.Fields("From").Value = "DDS:CB2 Developer"
            rsSchedule.Fields("Subject").Value = "Las Vegas Revue"
            rsSchedule.Fields("Message").Value = "As Commissioner you have the ability to advance through the season via your email box. Remember that if you are running a MultiPlayer league make sure you have imported all the team files prior to running any processes from the email. If this is a single player league you can advance through all the stages without entering the commissioner's office unless you are not the coach of any team in which case you will need to use these emails to advance stages." & vbNewLine & vbNewLine & "To run this camp click the >> button above."
            rsSchedule.Fields("Day").Value = 68
            rsSchedule.Fields("CoachID").Value = 0
            rsSchedule.Fields("ActionNeeded").Value = 0
            rsSchedule.Fields("ActionTaken").Value = 0
            rsSchedule.Fields("Read").Value = 0
            rsSchedule.Fields("Player").Value = 0
            rsSchedule.Fields("Type").Value = "camprun"

            rsSchedule.Update(1)

            rsSchedule.Close()
            dbSchedule.Close()
        ElseIf shortDraftNum = 7 Then
            AdvanceDate(1)
            For i = 1 To CoachList.Count()
                If CoachList.Item(i).IsHuman Then
                    iPath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(i).GetFirstName & " " & CoachList.Item(i).GetLastName & ".coa"

                    dbSchedule = DAODBEngine_definst.OpenDatabase(iPath, True, False, ";pwd=YOUR_DB_PASSWORD")
                    rsSchedule = dbSchedule.OpenRecordset("Emails")
                    rsSchedule.AddNew()

                    rsSchedule.Fields("From").Value = "Athletic Director"
                    rsSchedule.Fields("Subject").Value = "Chicago Prep Revue"
                    rsSchedule.Fields("Message").Value = "Coach - the Midwest regional camp begins today. If your have elected to travel to this camp you will see scouted ability grades when looking at the card of a recruit who was at this camp. To run the camp click the >> button above."
                    ' Day 75 maps to camp 6 in InitializeCamp, matching the camp named in the
                    ' subject.
                    rsSchedule.Fields("Day").Value = 75
                    rsSchedule.Fields("CoachID").Value = CoachList.Item(i).CoachID
                    rsSchedule.Fields("ActionNeeded").Value = 0
                    rsSchedule.Fields("ActionTaken").Value = 0
                    rsSchedule.Fields("Read").Value = 0
                    rsSchedule.Fields("Player").Value = 0
                    rsSchedule.Fields("TeamID").Value = CoachList.Item(i).TeamID
                    rsSchedule.Fields("Type").Value = "camprun"

                    rsSchedule.Update(1)

                    rsSchedule.Close()
                    dbSchedule.Close()

                    If CoachList.Item(i).CoachID = League.CoachLoaded Then
                        PlayNonLoopSound(True, "\audio\interface\email.wav")
                    End If
                End If
            Next i

            iPath = My.Application.Info.DirectoryPath & "\saves\commish.coa"
            dbSchedule = DAODBEngine_definst.OpenDatabase(iPath, True, False, ";pwd=YOUR_DB_PASSWORD")
            rsSchedule = dbSchedule.OpenRecordset("Emails")
            rsSchedule.AddNew()

            rsSchedule.Fields("From").Value = "DDS:CB2 Developer"
            rsSchedule.Fields("Subject").Value = "Chicago Prep Revue"
            rsSchedule.Fields("Message").Value = "As Commissioner you have the ability to advance through the season via your email box. Remember that if you are running a MultiPlayer league make sure you have imported all the team files prior to running any processes from the email. If this is a single player league you can advance through all the stages without entering the commissioner's office unless you are not the coach of any team in which case you will need to use these emails to advance stages." & vbNewLine & vbNewLine & "To run this camp click the >> button above."
            rsSchedule.Fields("Day").Value = 75
            rsSchedule.Fields("CoachID").Value = 0
            rsSchedule.Fields("ActionNeeded").Value = 0
            rsSchedule.Fields("ActionTaken").Value = 0
            rsSchedule.Fields("Read").Value = 0
            rsSchedule.Fields("Player").Value = 0
            rsSchedule.Fields("Type").Value = "camprun"

            rsSchedule.Update(1)

            rsSchedule.Close()
            dbSchedule.Close()
        ElseIf shortDraftNum = 5 Then
            AdvanceDate(1)
            For i = 1 To CoachList.Count()
                If CoachList.Item(i).IsHuman Then
                    iPath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(i).GetFirstName & " " & CoachList.Item(i).GetLastName & ".coa"

                    dbSchedule = DAODBEngine_definst.OpenDatabase(iPath, True, False, ";pwd=YOUR_DB_PASSWORD")
                    rsSchedule = dbSchedule.OpenRecordset("Emails")
                    rsSchedule.AddNew()

                    rsSchedule.Fields("From").Value = "Athletic Director"
                    rsSchedule.Fields("Subject").Value = "Big Apple Showcase"
                    rsSchedule.Fields("Message").Value = "Coach - the Atlantic East regional camp begins today. If your have elected to travel to this camp you will see scouted ability grades when looking at the card of a recruit who was at this camp. To run the camp click the >> button above."
                    ' Day 89 maps to camp 4, the camp this mail announces.
                    rsSchedule.Fields("Day").Value = 89
                    rsSchedule.Fields("CoachID").Value = CoachList.Item(i).CoachID
                    rsSchedule.Fields("ActionNeeded").Value = 0
                    rsSchedule.Fields("ActionTaken").Value = 0
                    rsSchedule.Fields("Read").Value = 0
                    rsSchedule.Fields("Player").Value = 0
                    rsSchedule.Fields("TeamID").Value = CoachList.Item(i).TeamID
                    rsSchedule.Fields("Type").Value = "camprun"

                    rsSchedule.Update(1)

                    rsSchedule.Close()
                    dbSchedule.Close()

                    If CoachList.Item(i).CoachID = League.CoachLoaded Then
                        PlayNonLoopSound(True, "\audio\interface\email.wav")
                    End If
                End If
            Next i

            iPath = My.Application.Info.DirectoryPath & "\saves\commish.coa"
            dbSchedule = DAODBEngine_definst.OpenDatabase(iPath, True, False, ";pwd=YOUR_DB_PASSWORD")
            rsSchedule = dbSchedule.OpenRecordset("Emails")
            rsSchedule.AddNew()

            rsSchedule.Fields("From").Value = "DDS:CB2 Developer"
            rsSchedule.Fields("Subject").Value = "Big Apple Showcase"
            rsSchedule.Fields("Message").Value = "As Commissioner you have the ability to advance through the season via your email box. Remember that if you are running a MultiPlayer league make sure you have imported all the team files prior to running any processes from the email. If this is a single player league you can advance through all the stages without entering the commissioner's office unless you are not the coach of any team in which case you will need to use these emails to advance stages." & vbNewLine & vbNewLine & "To run this camp click the >> button above."
            rsSchedule.Fields("Day").Value = 89
            rsSchedule.Fields("CoachID").Value = 0
            rsSchedule.Fields("ActionNeeded").Value = 0
            rsSchedule.Fields("ActionTaken").Value = 0
            rsSchedule.Fields("Read").Value = 0
            rsSchedule.Fields("Player").Value = 0
            rsSchedule.Fields("Type").Value = "camprun"

            rsSchedule.Update(1)

            rsSchedule.Close()
            dbSchedule.Close()
        End If

        ' Closed only after every database write for the camp has finished.
        frmPopup.Close()
    End Sub

    ''' <summary>
    ''' Runs one camp. It rates attendees for the teams that visit, ranks the top five by Credits,
    ''' lists attendees by last name, mails recaps and watch-list notes, and then chains to the next
    ''' camp while the number is below 3. The chaining changes the shared shortDraftNum, which
    ''' InitializeCamp reads afterwards.
    ''' </summary>
    Private Sub RunCamp()
        Dim bScout As Boolean

        Dim n As Short
        Dim z As Integer
        Dim x As Integer
        Dim b As Integer
        Dim c As Short

        Dim top As Short
        ' Holds RecruitList indexes, 1-based, with slot 0 unused. It is sized for the 200 recruits
        ' that camp 3 rates.
        Dim attendees(200) As Short
        Dim topScout(200) As Short
        ' topFive and topScoutRating are parallel 1-based arrays, ordered from the highest Credits
        ' down.
        Dim topFive(5) As Short
        Dim topScoutRating(5) As Integer
        Dim tempRating As Integer

        ' Last names kept in step with topScout so the sort below can order recruits by name.
        Dim topName(200) As String

        Dim r As Integer
        Dim str1 As String
        Dim str As String
        Dim tempScout As Short
        Dim tempStr As String


        ' Names by camp number. InitializeCamp's notices use the same names for camps 8, 6 and 4.
        Dim campName As String = ""
        If shortDraftNum = 1 Then
            campName = "Indy Elite Camp"
        ElseIf shortDraftNum = 2 Then
            campName = "East Coast Jam"
        ElseIf shortDraftNum = 3 Then
            campName = "Georgia Superstar Camp"
        ElseIf shortDraftNum = 4 Then
            campName = "Big Apple Showcase"
        ElseIf shortDraftNum = 5 Then
            campName = "Memphis Hoops Summit"
        ElseIf shortDraftNum = 6 Then
            campName = "Chicago Prep Revue"
        ElseIf shortDraftNum = 7 Then
            campName = "Houston Classic"
        ElseIf shortDraftNum = 8 Then
            campName = "Las Vegas Revue"
        End If

        ' n counts attendees, and attendees(1..n) hold their RecruitList indexes in list order.
        ' Entries past n keep their default of 0.
        n = 0
        'get a list of all the players attending this draft
        For x = 1 To RecruitList.Count()
            If RecruitList.Item(x).CampAttend = shortDraftNum Then
                n = n + 1
                attendees(n) = x
            End If
        Next x


        'rate the players at this draft
        '-------------------------------------------------
        For z = 1 To TeamList.Count()                         'loop for all teams
            ' Only teams that chose to visit this camp get ratings. Every call here passes True as
            ' the third argument to RateRecruit.
            If TeamList.Item(z).GetCampVisit(shortDraftNum) Then
                If shortDraftNum <> 3 Then
                    ' Uses a fixed bound of 100 slots, whatever n is. Slots past n pass index 0.
                    For x = 1 To 100                                        'loop for the max 100 players attending the draft
                        RateRecruit(TeamList.Item(z).TeamID, attendees(x), True)
                    Next x
                Else
                    For x = 1 To 200                                        'GSS has 200 attendees
                        RateRecruit(TeamList.Item(z).TeamID, attendees(x), True)
                    Next x
                End If
            End If
            ' Progress moves once per team whether or not the team visited, so each camp adds
            ' TeamList.Count increments towards iProgress.
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
        Next z

        'now find out who the top 5 players are
        '------------------------------------------------
        If shortDraftNum <= 3 Then                              'original code retained for drafts 1 - 3
            ' Only camp 1 clears the text. Camps 2 and 3 append to what the earlier chained runs
            ' left.
            If shortDraftNum = 1 Then
                sMsg = ""
            End If

            ' Clears the leaderboard so a chained camp does not inherit the leaders of the
            ' previous camp.
            For b = 1 To 5
                topFive(b) = 0
                topScoutRating(b) = 0
            Next b

            top = 0                 'top is the number of attendees stored in topScout

            ' Scans RecruitList again, building topScout and topName for the full list while
            ' keeping the running top five.
            For x = 1 To RecruitList.Count
                If RecruitList.Item(x).CampAttend = shortDraftNum Then                'recruit x is attending this draft
                    top = top + 1
                    topScout(top) = x                                                 'store recruit x in position top in topScout array
                    topName(top) = RecruitList.Item(x).GetLastName                       'keep name of recruit x in array topName also in position top for possible ordering purposes
                    ' Inserts x into the descending top five. At the first slot b whose rating is
                    ' lower, entries b to 4 shift down one, the fifth drops off, and x takes slot
                    ' b. Example: ratings 90,80,0,0,0 and Credits 85 stop at b=2, giving
                    ' 90,85,80,0,0. Setting b to 5 ends the loop after one insert. The test is
                    ' strict, so a tie keeps the earlier recruit ahead, and Credits of 0 or less
                    ' never enter.
                    For b = 1 To 5
                        If RecruitList.Item(x).Credits > topScoutRating(b) Then            'if the credits of recruit x is higher than any credits in the top scout rating
                            For c = 5 To b + 1 Step -1
                                topFive(c) = topFive(c - 1)
                                topScoutRating(c) = topScoutRating(c - 1)
                            Next c
                            topFive(b) = x                                            'put recruit x in that position
                            topScoutRating(b) = RecruitList.Item(x).Credits
                            b = 5
                        End If
                    Next b
                End If
            Next x

            'now reorder the top scout into last name order
            For x = 1 To top
                For z = 1 To top - 1
                    ' Bubble sort over top passes. Each swap moves topScout together with topName
                    ' so every name stays paired with its recruit. Equal names never swap, so they
                    ' keep RecruitList order.
                    If topName(z) > topName(z + 1) Then
                        tempStr = topName(z)
                        topName(z) = topName(z + 1)
                        topName(z + 1) = tempStr
                        tempScout = topScout(z)
                        topScout(z) = topScout(z + 1)
                        topScout(z + 1) = tempScout
                    End If
                Next z
            Next x


            'start pressing the sMsg string with the recap message
            With RecruitList
                ' The MVP is topFive(1), and slots 2 to 5 make up the rest of the all-camp team. A
                ' slot never filled by the ranking still holds 0 and is passed to Item as 0.
                sMsg = sMsg & "WSSN was live at the " & campName & " to provide this quick recap of the camp. " & ConvertPosition(.Item(topFive(1)).Position) & " " & .Item(topFive(1)).GetFirstName & " " & .Item(topFive(1)).GetLastName & " from " & .Item(topFive(1)).GetHomeTown & ", " & .Item(topFive(1)).GetHomeState & " outperformed the rest of the field and took home Camp MVP honors in addition to being named to the all-camp team. Joining him in that honor were " & ConvertPosition(.Item(topFive(2)).Position) & " " & .Item(topFive(2)).GetFirstName & " " & .Item(topFive(2)).GetLastName & " (" & .Item(topFive(2)).GetHomeTown & ", " & .Item(topFive(2)).GetHomeState & "), " & ConvertPosition(.Item(topFive(3)).Position) & " " & .Item(topFive(3)).GetFirstName & " " & .Item(topFive(3)).GetLastName & " (" & .Item(topFive(3)).GetHomeTown & ", " & .Item(topFive(3)).GetHomeState & "), " & ConvertPosition(.Item(topFive(4)).Position) & " " & .Item(topFive(4)).GetFirstName & " " & .Item(topFive(4)).GetLastName & " (" & .Item(topFive(4)).GetHomeTown & ", " & .Item(topFive(4)).GetHomeState & ") and " & ConvertPosition(.Item(topFive(5)).Position) & " " & .Item(topFive(5)).GetFirstName & " " & .Item(topFive(5)).GetLastName & " (" & .Item(topFive(5)).GetHomeTown & ", " & .Item(topFive(5)).GetHomeState & ")" & vbNewLine & vbNewLine
            End With
            ' Full attendee list, in the last-name order produced by the sort.
            sMsg = sMsg & "Here is the full list of recruits that attended the " & campName & vbNewLine & "-------------------------------------------------" & vbNewLine
            For x = 1 To top
                With RecruitList.Item(topScout(x))
                    sMsg = sMsg & ConvertPosition(.Position) & " " & .GetFirstName & " " & .GetLastName & " (" & .GetHomeTown & ", " & .GetHomeState & ")" & vbNewLine
                End With
            Next x
            ' Two blank lines separate this camp's recap from the next one appended during a
            ' chained run.
            sMsg = sMsg & vbNewLine & vbNewLine

            ' Only camp 3 mails, so the message carries the recaps of camps 1, 2 and 3 built up by
            ' the chained calls.
            If shortDraftNum = 3 Then
                For z = 1 To TeamList.Count
                    ' The recipient is the head coach slot, GetCoachID(1), and only when both the
                    ' team and that coach are human. VB's And evaluates both sides, so the coach
                    ' lookup happens for every team.
                    If TeamList.Item(z).HumanOwned And CoachList.Item(TeamList.Item(z).GetCoachID(1)).IsHuman Then

                        iPath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(z).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(z).GetCoachID(1)).GetLastName & ".coa"
                        dbSchedule = DAODBEngine_definst.OpenDatabase(iPath, True, False, ";pwd=YOUR_DB_PASSWORD")
                        rsSchedule = dbSchedule.OpenRecordset("Emails")
                        rsSchedule.AddNew()
                        rsSchedule.Fields("From").Value = "WSSN"
                        rsSchedule.Fields("Subject").Value = "National Camps Recap"
                        rsSchedule.Fields("Message").Value = sMsg
                        ' Dated with the current game date, before InitializeCamp moves it on.
                        rsSchedule.Fields("Day").Value = League.GameDate
                        rsSchedule.Fields("CoachID").Value = CoachList.Item(TeamList.Item(z).GetCoachID(1)).CoachID
                        rsSchedule.Fields("ActionNeeded").Value = 0
                        rsSchedule.Fields("ActionTaken").Value = 0
                        rsSchedule.Fields("Read").Value = 0
                        rsSchedule.Fields("Player").Value = 0
                        rsSchedule.Fields("TeamID").Value = CoachList.Item(TeamList.Item(z).GetCoachID(1)).TeamID
                        rsSchedule.Fields("Type").Value = "campreport"

                        rsSchedule.Update(1)

                        rsSchedule.Close()
                        dbSchedule.Close()
                        If CoachList.Item(TeamList.Item(z).GetCoachID(1)).CoachID = League.CoachLoaded Then
                            PlayNonLoopSound(True, "\audio\interface\email.wav")
                        End If
                    End If
                Next z
            End If
        ElseIf shortDraftNum >= 4 Then                    'drafts 4 onwards in the league
            sMsg = ""

            For b = 1 To 5
                topFive(b) = 0
                topScoutRating(b) = 0
            Next b

            top = 0

            For x = 1 To RecruitList.Count
                If RecruitList.Item(x).CampAttend = shortDraftNum Then
                    top = top + 1
                    topScout(top) = x
                    topName(top) = RecruitList.Item(x).GetLastName
                    For b = 1 To 5
                        If RecruitList.Item(x).Credits > topScoutRating(b) Then
                            For c = 5 To b + 1 Step -1
                                topFive(c) = topFive(c - 1)
                                topScoutRating(c) = topScoutRating(c - 1)
                            Next c
                            topFive(b) = x
                            topScoutRating(b) = RecruitList.Item(x).Credits
                            b = 5
                        End If
                    Next b
                End If
            Next x

            'now reorder the top scout into last name order
            For x = 1 To top
                For z = 1 To top - 1
                    If topName(z) > topName(z + 1) Then
                        tempStr = topName(z)
                        topName(z) = topName(z + 1)
                        topName(z + 1) = tempStr
                        tempScout = topScout(z)
                        topScout(z) = topScout(z + 1)
                        topScout(z + 1) = tempScout
                    End If
                Next z
            Next x

            'start pressing the sMsg string with the recap message
            With RecruitList
                ' Assigns rather than appends, so no text from an earlier camp carries over.
                sMsg = "WSSN was live at the " & campName & " to provide this quick recap of the camp. " & ConvertPosition(.Item(topFive(1)).Position) & " " & .Item(topFive(1)).GetFirstName & " " & .Item(topFive(1)).GetLastName & " from " & .Item(topFive(1)).GetHomeTown & ", " & .Item(topFive(1)).GetHomeState & " outperformed the rest of the field and took home Camp MVP honors in addition to being named to the all-camp team. Joining him in that honor were " & ConvertPosition(.Item(topFive(2)).Position) & " " & .Item(topFive(2)).GetFirstName & " " & .Item(topFive(2)).GetLastName & " (" & .Item(topFive(2)).GetHomeTown & ", " & .Item(topFive(2)).GetHomeState & "), " & ConvertPosition(.Item(topFive(3)).Position) & " " & .Item(topFive(3)).GetFirstName & " " & .Item(topFive(3)).GetLastName & " (" & .Item(topFive(3)).GetHomeTown & ", " & .Item(topFive(3)).GetHomeState & "), " & ConvertPosition(.Item(topFive(4)).Position) & " " & .Item(topFive(4)).GetFirstName & " " & .Item(topFive(4)).GetLastName & " (" & .Item(topFive(4)).GetHomeTown & ", " & .Item(topFive(4)).GetHomeState & ") and " & ConvertPosition(.Item(topFive(5)).Position) & " " & .Item(topFive(5)).GetFirstName & " " & .Item(topFive(5)).GetLastName & " (" & .Item(topFive(5)).GetHomeTown & ", " & .Item(topFive(5)).GetHomeState & ")" & vbNewLine & vbNewLine
            End With

            sMsg = sMsg & "Here is the full list of recruits that attended the " & campName & vbNewLine & "-------------------------------------------------" & vbNewLine
            For x = 1 To top
                With RecruitList.Item(topScout(x))
                    sMsg = sMsg & ConvertPosition(.Position) & " " & .GetFirstName & " " & .GetLastName & " (" & .GetHomeTown & ", " & .GetHomeState & ")" & vbNewLine
                End With
            Next x

            ' A human-owned team can get two copies: one for the head coach and one for the coach
            ' in the slot that GetAssignedCoach(1) returns, each only if that coach is human.
            For z = 1 To TeamList.Count
                If TeamList.Item(z).HumanOwned Then
                    If CoachList.Item(TeamList.Item(z).GetCoachID(1)).IsHuman Then

                        iPath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(z).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(z).GetCoachID(1)).GetLastName & ".coa"
                        dbSchedule = DAODBEngine_definst.OpenDatabase(iPath, True, False, ";pwd=YOUR_DB_PASSWORD")
                        rsSchedule = dbSchedule.OpenRecordset("Emails")
                        rsSchedule.AddNew()
                        rsSchedule.Fields("From").Value = "WSSN"
                        rsSchedule.Fields("Subject").Value = campName & " Recap"
                        rsSchedule.Fields("Message").Value = sMsg
                        ' Dated ahead of today. Camps 5 and 7 get 3 days, matching the
                        ' two-plus-one days InitializeCamp then advances for them. Camps 4, 6 and
                        ' 8 get 2, matching their two-day advance. Example: camp 5 on day 86 dates
                        ' its recap 89.
                        If shortDraftNum = 5 Or shortDraftNum = 7 Then
                            rsSchedule.Fields("Day").Value = League.GameDate + 3
                        Else
                            rsSchedule.Fields("Day").Value = League.GameDate + 2
                        End If
                        rsSchedule.Fields("CoachID").Value = CoachList.Item(TeamList.Item(z).GetCoachID(1)).CoachID
                        rsSchedule.Fields("ActionNeeded").Value = 0
                        rsSchedule.Fields("ActionTaken").Value = 0
                        rsSchedule.Fields("Read").Value = 0
                        rsSchedule.Fields("Player").Value = 0
                        rsSchedule.Fields("TeamID").Value = CoachList.Item(TeamList.Item(z).GetCoachID(1)).TeamID
                        rsSchedule.Fields("Type").Value = "campreport"

                        rsSchedule.Update(1)

                        rsSchedule.Close()
                        dbSchedule.Close()

                        If CoachList.Item(TeamList.Item(z).GetCoachID(1)).CoachID = League.CoachLoaded Then
                            PlayNonLoopSound(True, "\audio\interface\email.wav")
                        End If
                    End If
                    ' The assigned coach is found by passing the slot number from
                    ' GetAssignedCoach(1) into GetCoachID.
                    If CoachList.Item(TeamList.Item(z).GetCoachID(TeamList.Item(z).GetAssignedCoach(1))).IsHuman Then
                        iPath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(z).GetCoachID(TeamList.Item(z).GetAssignedCoach(1))).GetFirstName & " " & CoachList.Item(TeamList.Item(z).GetCoachID(TeamList.Item(z).GetAssignedCoach(1))).GetLastName & ".coa"

                        dbSchedule = DAODBEngine_definst.OpenDatabase(iPath, True, False, ";pwd=YOUR_DB_PASSWORD")
                        rsSchedule = dbSchedule.OpenRecordset("Emails")
                        rsSchedule.AddNew()
                        rsSchedule.Fields("From").Value = "WSSN"
                        rsSchedule.Fields("Subject").Value = campName & " Recap"
                        rsSchedule.Fields("Message").Value = sMsg
                        If shortDraftNum = 5 Or shortDraftNum = 7 Then
                            rsSchedule.Fields("Day").Value = League.GameDate + 3
                        Else
                            rsSchedule.Fields("Day").Value = League.GameDate + 2
                        End If
                        rsSchedule.Fields("CoachID").Value = CoachList.Item(TeamList.Item(z).GetCoachID(TeamList.Item(z).GetAssignedCoach(1))).CoachID
                        rsSchedule.Fields("ActionNeeded").Value = 0
                        rsSchedule.Fields("ActionTaken").Value = 0
                        rsSchedule.Fields("Read").Value = 0
                        rsSchedule.Fields("Player").Value = 0
                        rsSchedule.Fields("TeamID").Value = CoachList.Item(TeamList.Item(z).GetCoachID(TeamList.Item(z).GetAssignedCoach(1))).TeamID
                        rsSchedule.Fields("Type").Value = "campreport"

                        rsSchedule.Update(1)

                        rsSchedule.Close()
                        dbSchedule.Close()

                        If CoachList.Item(TeamList.Item(z).GetCoachID(TeamList.Item(z).GetAssignedCoach(1))).CoachID = League.CoachLoaded Then
                            PlayNonLoopSound(True, "\audio\interface\email.wav")
                        End If
                    End If
                End If
            Next z
        End If

        ' Only human-owned teams that visited this camp get watch-list notes and a summary mail.
        For z = 1 To TeamList.Count                     'Add watch list player scouts
            If TeamList.Item(z).HumanOwned And TeamList.Item(z).GetCampVisit(shortDraftNum) Then

                ' str collects one line per watched attendee, and bScout records whether any were
                ' found. Both are reset for each team.
                str = ""
                bScout = False

                ' The watch list has 50 slots. A value above 0 is a RecruitList index; 0 marks an
                ' empty slot.
                For r = 1 To 50
                    If TeamList.Item(z).GetWatchList(r) > 0 Then
                        If RecruitList.Item(TeamList.Item(z).GetWatchList(r)).CampAttend = shortDraftNum Then
                            str1 = ConvertPosition(RecruitList.Item(TeamList.Item(z).GetWatchList(r)).Position) & " " & RecruitList.Item(TeamList.Item(z).GetWatchList(r)).GetFirstName & " " & RecruitList.Item(TeamList.Item(z).GetWatchList(r)).GetLastName & vbNewLine
                            str = str & str1

                            bScout = True

                            ' Placement is found by counting attendees with strictly higher
                            ' Credits, so n becomes the number of players ahead of the watched
                            ' recruit. This reuses n; the attendee count is no longer needed.
                            tempRating = RecruitList.Item(TeamList.Item(z).GetWatchList(r)).Credits
                            n = 0
                            For x = 1 To RecruitList.Count()
                                If RecruitList.Item(x).CampAttend = shortDraftNum And RecruitList.Item(x).Credits > tempRating Then
                                    n = n + 1
                                End If
                            Next x

                            ' n is the count ahead: 0 gives MVP, 1 to 4 top five, 5 to 9 top ten,
                            ' 10 to 24 top twenty five, 25 to 50 decent, and above 50 no standout.
                            ' Example: seven attendees with more Credits give n = 7 and the
                            ' top-ten line. Recruits tied on Credits do not count against each
                            ' other, so they share the better tier.
                            If n = 0 Then
                                str1 = RecruitList.Item(TeamList.Item(z).GetWatchList(r)).GetFirstName & " was named MVP at the " & campName
                            ElseIf n <= 4 Then
                                str1 = RecruitList.Item(TeamList.Item(z).GetWatchList(r)).GetFirstName & " was easily in the top five at the " & campName
                            ElseIf n <= 9 Then
                                str1 = RecruitList.Item(TeamList.Item(z).GetWatchList(r)).GetFirstName & " was definitely a top ten player at the " & campName
                            ElseIf n <= 24 Then
                                str1 = RecruitList.Item(TeamList.Item(z).GetWatchList(r)).GetFirstName & " was in the top twenty five at the " & campName
                            ElseIf n <= 50 Then
                                str1 = RecruitList.Item(TeamList.Item(z).GetWatchList(r)).GetFirstName & " had a decent, yet not spectacular, showing at the " & campName
                            Else
                                str1 = RecruitList.Item(TeamList.Item(z).GetWatchList(r)).GetFirstName & " really didn't stand out at the " & campName
                            End If

                            ' The note goes into the RecruitNotes table, keyed by recruit index
                            ' and dated today. It is written for the head coach and again for the
                            ' assigned coach, each only if human.
                            If CoachList.Item(TeamList.Item(z).GetCoachID(1)).IsHuman Then
                                iPath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(z).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(z).GetCoachID(1)).GetLastName & ".coa"
                                dbSchedule = DAODBEngine_definst.OpenDatabase(iPath, True, False, ";pwd=YOUR_DB_PASSWORD")
                                rsSchedule = dbSchedule.OpenRecordset("RecruitNotes")
                                rsSchedule.AddNew()

                                rsSchedule.Fields("RecruitID").Value = TeamList.Item(z).GetWatchList(r)
                                rsSchedule.Fields("Date").Value = League.GameDate
                                rsSchedule.Fields("Note").Value = str1

                                rsSchedule.Update(1)

                                rsSchedule.Close()
                                dbSchedule.Close()
                            End If

                            If CoachList.Item(TeamList.Item(z).GetCoachID(TeamList.Item(z).GetAssignedCoach(1))).IsHuman Then
                                iPath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(z).GetCoachID(TeamList.Item(z).GetAssignedCoach(1))).GetFirstName & " " & CoachList.Item(TeamList.Item(z).GetCoachID(TeamList.Item(z).GetAssignedCoach(1))).GetLastName & ".coa"
                                dbSchedule = DAODBEngine_definst.OpenDatabase(iPath, True, False, ";pwd=YOUR_DB_PASSWORD")
                                rsSchedule = dbSchedule.OpenRecordset("RecruitNotes")
                                rsSchedule.AddNew()

                                rsSchedule.Fields("RecruitID").Value = TeamList.Item(z).GetWatchList(r)
                                rsSchedule.Fields("Date").Value = League.GameDate
                                rsSchedule.Fields("Note").Value = str1

                                rsSchedule.Update(1)

                                rsSchedule.Close()
                                dbSchedule.Close()
                            End If
                        End If
                    End If
                Next r

                ' The summary mail is sent even when no watched player attended, using the
                ' alternate message. The head coach copy comes first, then the assigned coach
                ' copy.
                If CoachList.Item(TeamList.Item(z).GetCoachID(1)).IsHuman Then
                    iPath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(z).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(z).GetCoachID(1)).GetLastName & ".coa"
                    dbSchedule = DAODBEngine_definst.OpenDatabase(iPath, True, False, ";pwd=YOUR_DB_PASSWORD")
                    rsSchedule = dbSchedule.OpenRecordset("Emails")
                    rsSchedule.AddNew()
                    rsSchedule.Fields("From").Value = "Coaching Staff"
                    rsSchedule.Fields("Subject").Value = campName & " Recruits"
                    ' bScout picks the message. str holds one position-and-name line per watched
                    ' attendee.
                    If bScout Then
                        rsSchedule.Fields("Message").Value = "Coach - these players from our watch list were in attendance at the " & campName & "." & vbNewLine & vbNewLine & str
                    Else
                        rsSchedule.Fields("Message").Value = "Coach - none of the players from our watch list attended the " & campName & "."
                    End If
                    rsSchedule.Fields("Day").Value = League.GameDate
                    rsSchedule.Fields("CoachID").Value = CoachList.Item(TeamList.Item(z).GetCoachID(1)).CoachID
                    rsSchedule.Fields("ActionNeeded").Value = 0
                    rsSchedule.Fields("ActionTaken").Value = 0
                    rsSchedule.Fields("Read").Value = 0
                    rsSchedule.Fields("Player").Value = 0
                    rsSchedule.Fields("TeamID").Value = CoachList.Item(TeamList.Item(z).GetCoachID(1)).TeamID
                    rsSchedule.Fields("Type").Value = "recruits"

                    rsSchedule.Update(1)

                    rsSchedule.Close()
                    dbSchedule.Close()

                    If CoachList.Item(TeamList.Item(z).GetCoachID(1)).CoachID = League.CoachLoaded Then
                        PlayNonLoopSound(True, "\audio\interface\email.wav")
                    End If
                End If
                If CoachList.Item(TeamList.Item(z).GetCoachID(TeamList.Item(z).GetAssignedCoach(1))).IsHuman Then
                    iPath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(z).GetCoachID(TeamList.Item(z).GetAssignedCoach(1))).GetFirstName & " " & CoachList.Item(TeamList.Item(z).GetCoachID(TeamList.Item(z).GetAssignedCoach(1))).GetLastName & ".coa"
                    dbSchedule = DAODBEngine_definst.OpenDatabase(iPath, True, False, ";pwd=YOUR_DB_PASSWORD")
                    rsSchedule = dbSchedule.OpenRecordset("Emails")
                    rsSchedule.AddNew()
                    rsSchedule.Fields("From").Value = "Coaching Staff"
                    rsSchedule.Fields("Subject").Value = campName & " Recruits"
                    If bScout Then
                        rsSchedule.Fields("Message").Value = "Coach - these players from our watch list were in attendance at the " & campName & "." & vbNewLine & vbNewLine & str
                    Else
                        rsSchedule.Fields("Message").Value = "Coach - none of the players from our watch list attended the " & campName & "."
                    End If
                    rsSchedule.Fields("Day").Value = League.GameDate
                    rsSchedule.Fields("CoachID").Value = CoachList.Item(TeamList.Item(z).GetCoachID(TeamList.Item(z).GetAssignedCoach(1))).CoachID
                    rsSchedule.Fields("ActionNeeded").Value = 0
                    rsSchedule.Fields("ActionTaken").Value = 0
                    rsSchedule.Fields("Read").Value = 0
                    rsSchedule.Fields("Player").Value = 0
                    rsSchedule.Fields("TeamID").Value = CoachList.Item(TeamList.Item(z).GetCoachID(TeamList.Item(z).GetAssignedCoach(1))).TeamID
                    rsSchedule.Fields("Type").Value = "recruits"

                    rsSchedule.Update(1)

                    rsSchedule.Close()
                    dbSchedule.Close()

                    If CoachList.Item(TeamList.Item(z).GetCoachID(TeamList.Item(z).GetAssignedCoach(1))).CoachID = League.CoachLoaded Then
                        PlayNonLoopSound(True, "\audio\interface\email.wav")
                    End If
                End If
            End If
        Next z

        ' Chains the camps: 1 runs 2, which runs 3. The recursion stops at 3 and leaves
        ' shortDraftNum there for InitializeCamp. Camps 4 and up never chain.
        If shortDraftNum < 3 Then
            shortDraftNum = shortDraftNum + 1
            RunCamp()
        End If
    End Sub

    ''' <summary>
    ''' Assigns recruits to regional camps 4 to 8 by home region, working in WSSN rank order, with
    ''' at most 100 per region. Every recruit's CampAttend is cleared first, so any recruit left
    ''' unplaced ends at 0 and attends no camp.
    ''' </summary>
    Private Sub AutoAllocateRecruits()
        Dim Used As Boolean
        Dim orig As Short
        Dim n As Integer
        Dim x As Integer
        Dim x2 As Short
        Dim x3 As Short
        Dim myRegion As Short
        Dim RegionNum(5) As Short
        ' Indexed 0 to 1800, so RecruitList.Count must not exceed 1800. CampSelected holds each
        ' recruit's sort key, and RecruitID is permuted with it.
        Dim RecruitID(1800) As Short
        Dim CampSelected(1800) As Short

        For n = 1 To RecruitList.Count()
            RecruitList.Item(n).CampAttend = 0
            RecruitID(n) = n
            If RecruitList.Item(n).Year = 0 Then
                ' Sort key is WSSN rank 1 for recruits with Year 0. Everyone else gets 10000,
                ' which pushes them after every ranked recruit and still fits in a Short.
                CampSelected(n) = RecruitList.Item(n).GetWSSNRank(1)
            Else
                CampSelected(n) = 10000
            End If
        Next

        ' Bubble sort ascending by key, swapping RecruitID alongside, so RecruitID(1) ends as the
        ' best-ranked Year 0 recruit. It runs Count passes, which is enough for any order to
        ' finish.
        For n = 1 To RecruitList.Count()
            For x = 1 To RecruitList.Count() - 1
                If CampSelected(x) > CampSelected(x + 1) Then
                    orig = CampSelected(x)
                    CampSelected(x) = CampSelected(x + 1)
                    CampSelected(x + 1) = orig
                    x2 = RecruitID(x)
                    RecruitID(x) = RecruitID(x + 1)
                    RecruitID(x + 1) = x2
                End If
            Next
        Next

        ' Clears the per-region counts, indexed 1 to 5 here, before any placement.
        For x2 = 1 To 5
            RegionNum(x2) = 0
        Next

        For x = 1 To RecruitList.Count()
            ' The twenty best-ranked recruits each get a 25 percent draw. Rnd times 100,
            ' truncated, plus 1 gives 1 to 100, and 25 or less places the recruit. All others are
            ' placed outright, including those keyed 10000.
            If x <= 20 Then
                x3 = Int(Rnd() * 100) + 1
                If x3 <= 25 Then
                    Used = True
                Else
                    Used = False
                End If
            Else
                Used = True
            End If

            If Used Then
                ' Region comes from the home state. Region r maps to camp r + 3, so region 1
                ' attends camp 4 and region 5 attends camp 8. RegionNum accepts indexes 0 to 5.
                myRegion = GetRegionByGroup(RecruitList.Item(RecruitID(x)).GetHomeState)
                ' Cap of 100 per region. Once a region is full, later recruits from it stay at 0,
                ' and since placement follows rank order, the cap drops the lowest-ranked.
                If RegionNum(myRegion) < 100 Then
                    RegionNum(myRegion) = RegionNum(myRegion) + 1
                    RecruitList.Item(RecruitID(x)).CampAttend = myRegion + 3
                End If
            End If
        Next
    End Sub
End Class
