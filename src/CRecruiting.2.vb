' Runs one recruiting pass on the league calendar and then handles whatever calendar event falls
' on the day that results. It shows a progress popup, runs the AI targeting and recruiting steps
' according to League.GameDate, clears each team's per-period recruiting counters, and then
' advances the date by a week or by a single day. A chain of exact-date branches then adds notice
' rows to the Emails table of each human coach's .coa save file and, for most events, to the
' commissioner's file. On day 99 it also ranks the Norton candidates and files a news story, and
' on day 141 it starts the schedule. Finally it builds recruit reports on fixed days and refreshes
' an open recruiting form, with all steps sharing League, TeamList, CoachList, PlayerList,
' CoachFilePath and the popup's progress counters.
Partial Public Class CRecruiting

    Public Sub InitializeRecruiting(ByVal bRecWeek As Boolean)

        ' i, a and b are Short loop counters. i is reused by almost every loop, including the
        ' Norton ranking and the form scan at the end, so no loop may rely on i keeping its value
        ' across another.
        Dim i, a, b As Short
        Dim x As Integer
        ' v and s together form the Norton ranking table: v(k) holds the PlayerID and s(k) the
        ' credit total at rank k, for k from 1 to 50. Index 0 is declared but never used.
        Dim v(50) As Short
        Dim s(50) As Integer
        Dim rsRecruit As DAO.Recordset
        Dim dbRecruiting As DAO.Database
        ' oSchedule is only used by the day-141 branch, and oRecruitReports only on the fixed
        ' report days near the end.
        Dim oSchedule As New CSchedule
        Dim oRecruitReports As New CRecruitReports
        ' strEMsg collects the numbered candidate list that forms the body of the day-99 news
        ' story.
        Dim strEMsg As String

        ' The popup stays open through the AI steps and is closed after the date branches.
        frmPopup.Show()
        'setup progress bar
        frmPopup.imgProgressBar.Width = 0
        frmPopup.imgProgressBar.Visible = True
        ' iProgress and iIncrements are the counters the popup's progress bar works from. They are
        ' reset here before any step adds to iIncrements, so a leftover count from an earlier run
        ' cannot carry over.
        iProgress = 4656
        iIncrements = 0

        frmPopup.labMessage.Text = "Targeting Recruits..."
        ' Called after each change of message text so the new text can be drawn before the long
        ' step that follows.
        PSDoevents()

        'checks if targeting process needs to be run
        If League.GameDate >= 92 Then
            ' This step runs before the JUCO, combine and interest steps below, so those steps see
            ' the targets it sets.
            InitializeRecTargeting()
        Else
            'skip to below events if not running
            iIncrements = 352
            frmPopup.MoveBar()
        End If

        frmPopup.labMessage.Text = "Recruiting Players..."
        PSDoevents()

        'run recruiting AI processes
        SignJUCOPlayers()
        RecruitCombine()

        'immediately visit schools after declaring
        If (League.GameDate >= 197 And League.GameDate <= 203) Or League.GameDate >= 344 Then
            AIInterest()
            'start offseason process
        ElseIf League.GameDate >= 124 Then
            OffSeasonRecruiting()
        Else
            ' A fixed 1800 stands in for the skipped step's progress, in the same way as the 352
            ' used for targeting above.
            iIncrements += 1800
            frmPopup.MoveBar()
        End If

        'this piece of code inserted so AI coaches value their 
        'time appropriately during recruiting seasons
        For i = 1 To TeamList.Count
            TeamList.Item(i).QuestionsLeft = 20
            For b = 1 To 50
                ' The setters take the value first and the slot second, so (0, b) clears slot b.
                ' The same order is used by every setter below.
                TeamList.Item(i).SetCoachCalled(0, b)
            Next b
        Next i

        'setup recruit interest - home basketballs
        For i = 1 To TeamList.Count
            For b = 1 To 10
                TeamList.Item(i).SetGameTapes(0, b)
            Next b
            For b = 1 To 3
                TeamList.Item(i).SetScoutLive(0, b)
                TeamList.Item(i).SetHosting(0, b)
            Next b
            For b = 1 To 4
                TeamList.Item(i).SetVisiting(0, b)
                TeamList.Item(i).SetVisitPitch(0, b)
            Next b
        Next i

        ' A recruiting-week call always advances seven days. Otherwise the date moves by one day
        ' only on days 70, 77, 91 and 154, and any other day is left as it is. Every date test
        ' below reads League.GameDate as it stands after this call.
        If bRecWeek = True Then
            AdvanceDate(7)
        Else
            'user going through email - have to purposely advance to next date
            If League.GameDate = 70 Or League.GameDate = 77 Or League.GameDate = 91 _
            Or League.GameDate = 154 Then
                ' Only these four days get this single-day step, which moves the call off that day
                ' before the event branches test the date.
                AdvanceDate(1)
            End If
        End If

        ' This is an exact-equality chain, so at most one event branch runs per call, and a date
        ' not listed sends no notices at all.
        If League.GameDate = 64 Then
            'run national camps
            AdvanceDate(1)

            ' Only coaches with IsHuman set get an email. Each one has a separate save file named
            ' from their first and last name under saves, so CoachFilePath is rebuilt for every
            ' coach and the row goes into that file's Emails table.
            For i = 1 To CoachList.Count
                If CoachList.Item(i).IsHuman = True Then
                    CoachFilePath = My.Application.Info.DirectoryPath & _
                        "\saves\" & CoachList.Item(i).GetFirstName & " " & _
                        CoachList.Item(i).GetLastName & ".coa"

                    ' Each coach file is opened, given one row and closed within the same loop
                    ' pass. The sub has no error handler, so a missing or unopenable file stops
                    ' the whole sub, and rows already written to earlier coaches' files stay in
                    ' place.
                    dbRecruiting = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, _
                        ";pwd=<password>")
                    rsRecruit = dbRecruiting.OpenRecordset("Emails")
                    rsRecruit.AddNew()
                    rsRecruit.Fields("From").Value = "Athletic Director"
                    rsRecruit.Fields("Subject").Value = "National Camps"
                    rsRecruit.Fields("Message").Value = "Coach - its time for the summer camps to begin and it kicks off with the three national camps. If your have elected to travel to one of these camps you will see scouted ability grades when looking at the card of a recruit who was at that camp. To run the national camps click the >> button above."
                    ' Day 65 is one past the 64 this branch matched, the same single step taken by
                    ' the AdvanceDate(1) at the top of the branch.
                    rsRecruit.Fields("Day").Value = 65
                    ' CoachID and TeamID tie the row to this coach and team, while the
                    ' commissioner's copy below carries CoachID 0.
                    rsRecruit.Fields("CoachID").Value = CoachList.Item(i).CoachID
                    rsRecruit.Fields("ActionNeeded").Value = 0
                    rsRecruit.Fields("ActionTaken").Value = 0
                    rsRecruit.Fields("Read").Value = 0
                    rsRecruit.Fields("Player").Value = 0
                    rsRecruit.Fields("TeamID").Value = CoachList.Item(i).TeamID
                    ' Rows with Type "camprun" and ActionNeeded 0 are informational notices. The
                    ' text tells the user to run the camp from the email.
                    rsRecruit.Fields("Type").Value = "camprun"
                    ' DAO Update with type 1 (a regular update) and Force False commits the row
                    ' that AddNew started. The recordset is closed only after this call, so the
                    ' row is saved before the file is released.
                    rsRecruit.Update(1, False)
                    rsRecruit.Close()
                    dbRecruiting.Close()

                    ' The sound plays only when the coach being emailed is the one currently
                    ' loaded, so other human coaches in a shared league hear nothing.
                    If CoachList.Item(i).CoachID = League.CoachLoaded Then
                        PlayNonLoopSound(True, "\audio\interface\email.wav")
                    End If
                End If
            Next i

            ' The commissioner's copy always goes to one fixed file. It carries CoachID 0 and sets
            ' no TeamID field, which sets it apart from the coaches' rows.
            CoachFilePath = My.Application.Info.DirectoryPath & "\saves\commish.coa"

            dbRecruiting = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, _
                ";pwd=<password>")
            rsRecruit = dbRecruiting.OpenRecordset("Emails")
            rsRecruit.AddNew()
            rsRecruit.Fields("From").Value = "DDS:CB2 Developer"
            rsRecruit.Fields("Subject").Value = "National Camps"
            rsRecruit.Fields("Message").Value = "As Commissioner you have the ability to " & _
                "advance through the season via your email box. Remember that if you are " & _
                "running a MultiPlayer league make sure you have imported all the team " & _
                "files prior to running any processes from the email. If this is a single " & _
                "player league you can advance through all the stages without entering " & _
                "the commissioner's office unless you are not the coach of any team in which " & _
                "case you will need to use these emails to advance stages." & Chr(13) & _
                Chr(10) & Chr(13) & Chr(10) & _
                "To run the national camps click the >> button above."
            rsRecruit.Fields("Day").Value = 65
            rsRecruit.Fields("CoachID").Value = 0
            rsRecruit.Fields("ActionNeeded").Value = 0
            rsRecruit.Fields("ActionTaken").Value = 0
            rsRecruit.Fields("Read").Value = 0
            rsRecruit.Fields("Player").Value = 0
            rsRecruit.Fields("Type").Value = "camprun"
            rsRecruit.Update(1, False)
            rsRecruit.Close()
            dbRecruiting.Close()

            ' The national-camps branch is one of the places that autosaves. The branches for days
            ' 71 and 85 below do not.
            If League.AutoSave = True Then
                AutoSave()
            End If
        ElseIf League.GameDate = 71 Then
            ' The day-71 branch repeats the camp pattern for a single regional camp: it moves one
            ' day ahead and stamps the rows with Day 72.
            AdvanceDate(1)

            For i = 1 To CoachList.Count
                If CoachList.Item(i).IsHuman = True Then
                    CoachFilePath = My.Application.Info.DirectoryPath & _
                        "\saves\" & CoachList.Item(i).GetFirstName & " " & _
                        CoachList.Item(i).GetLastName & ".coa"

                    dbRecruiting = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, _
                        ";pwd=<password>")
                    rsRecruit = dbRecruiting.OpenRecordset("Emails")
                    rsRecruit.AddNew()
                    rsRecruit.Fields("From").Value = "Athletic Director"
                    rsRecruit.Fields("Subject").Value = "Houston Classic"
                    rsRecruit.Fields("Message").Value = "Coach - the Great Plains regional camp begins today. If your have elected to travel to this camp you will see scouted ability grades when looking at the card of a recruit who was at this camp. To run the camp click the >> button above."
                    rsRecruit.Fields("Day").Value = 72
                    rsRecruit.Fields("CoachID").Value = CoachList.Item(i).CoachID
                    rsRecruit.Fields("ActionNeeded").Value = 0
                    rsRecruit.Fields("ActionTaken").Value = 0
                    rsRecruit.Fields("Read").Value = 0
                    rsRecruit.Fields("Player").Value = 0
                    rsRecruit.Fields("TeamID").Value = CoachList.Item(i).TeamID
                    rsRecruit.Fields("Type").Value = "camprun"
                    rsRecruit.Update(1, False)
                    rsRecruit.Close()
                    dbRecruiting.Close()

                    If CoachList.Item(i).CoachID = League.CoachLoaded Then
                        PlayNonLoopSound(True, "\audio\interface\email.wav")
                    End If
                End If
            Next i

            CoachFilePath = My.Application.Info.DirectoryPath & "\saves\commish.coa"

            dbRecruiting = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, _
                ";pwd=<password>")
            rsRecruit = dbRecruiting.OpenRecordset("Emails")
            rsRecruit.AddNew()
            rsRecruit.Fields("From").Value = "DDS:CB2 Developer"
            rsRecruit.Fields("Subject").Value = "Houston Classic"
            rsRecruit.Fields("Message").Value = "As Commissioner you have the ability to " & _
                "advance through the season via your email box. Remember that if you are " & _
                "running a MultiPlayer league make sure you have imported all the team " & _
                "files prior to running any processes from the email. If this is a single " & _
                "player league you can advance through all the stages without entering " & _
                "the commissioner's office unless you are not the coach of any team in which " & _
                "case you will need to use these emails to advance stages." & Chr(13) & _
                Chr(10) & Chr(13) & Chr(10) & _
                "To run this camp click the >> button above."
            rsRecruit.Fields("Day").Value = 72
            rsRecruit.Fields("CoachID").Value = 0
            rsRecruit.Fields("ActionNeeded").Value = 0
            rsRecruit.Fields("ActionTaken").Value = 0
            rsRecruit.Fields("Read").Value = 0
            rsRecruit.Fields("Player").Value = 0
            rsRecruit.Fields("Type").Value = "camprun"
            rsRecruit.Update(1, False)
            rsRecruit.Close()
            dbRecruiting.Close()
        ElseIf League.GameDate = 85 Then
            ' The day-85 branch repeats the camp pattern again: it moves one day ahead and stamps
            ' the rows with Day 86.
            AdvanceDate(1)

            For i = 1 To CoachList.Count
                If CoachList.Item(i).IsHuman = True Then
                    CoachFilePath = My.Application.Info.DirectoryPath & _
                        "\saves\" & CoachList.Item(i).GetFirstName & " " & _
                        CoachList.Item(i).GetLastName & ".coa"

                    dbRecruiting = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, _
                        ";pwd=<password>")
                    rsRecruit = dbRecruiting.OpenRecordset("Emails")
                    rsRecruit.AddNew()
                    rsRecruit.Fields("From").Value = "Athletic Director"
                    rsRecruit.Fields("Subject").Value = "Memphis Hoop Summit"
                    rsRecruit.Fields("Message").Value = "Coach - the Southeast regional camp begins today. If your have elected to travel to this camp you will see scouted ability grades when looking at the card of a recruit who was at this camp. To run the camp click the >> button above."
                    rsRecruit.Fields("Day").Value = 86
                    rsRecruit.Fields("CoachID").Value = CoachList.Item(i).CoachID
                    rsRecruit.Fields("ActionNeeded").Value = 0
                    rsRecruit.Fields("ActionTaken").Value = 0
                    rsRecruit.Fields("Read").Value = 0
                    rsRecruit.Fields("Player").Value = 0
                    rsRecruit.Fields("TeamID").Value = CoachList.Item(i).TeamID
                    rsRecruit.Fields("Type").Value = "camprun"
                    rsRecruit.Update(1, False)
                    rsRecruit.Close()
                    dbRecruiting.Close()

                    If CoachList.Item(i).CoachID = League.CoachLoaded Then
                        PlayNonLoopSound(True, "\audio\interface\email.wav")
                    End If
                End If
            Next i

            CoachFilePath = My.Application.Info.DirectoryPath & "\saves\commish.coa"

            dbRecruiting = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, _
                ";pwd=<password>")
            rsRecruit = dbRecruiting.OpenRecordset("Emails")
            rsRecruit.AddNew()
            rsRecruit.Fields("From").Value = "DDS:CB2 Developer"
            rsRecruit.Fields("Subject").Value = "Memphis Hoop Summit"
            rsRecruit.Fields("Message").Value = "As Commissioner you have the ability to " & _
                "advance through the season via your email box. Remember that if you are " & _
                "running a MultiPlayer league make sure you have imported all the team " & _
                "files prior to running any processes from the email. If this is a single " & _
                "player league you can advance through all the stages without entering " & _
                "the commissioner's office unless you are not the coach of any team in which " & _
                "case you will need to use these emails to advance stages." & Chr(13) & _
                Chr(10) & Chr(13) & Chr(10) & _
                "To run this camp click the >> button above."
            rsRecruit.Fields("Day").Value = 86
            rsRecruit.Fields("CoachID").Value = 0
            rsRecruit.Fields("ActionNeeded").Value = 0
            rsRecruit.Fields("ActionTaken").Value = 0
            rsRecruit.Fields("Read").Value = 0
            rsRecruit.Fields("Player").Value = 0
            rsRecruit.Fields("Type").Value = "camprun"
            rsRecruit.Update(1, False)
            rsRecruit.Close()
            dbRecruiting.Close()
        ElseIf League.GameDate = 99 Then
            'setup Norton Award candidate email
            For i = 1 To 50
                v(i) = 0      'store PlayerID
                s(i) = 0      'store credit total
            Next i
            ' Every player is scanned, and each one who qualifies is inserted into the 50-slot
            ' table, which is kept sorted by credits from highest to lowest.
            For i = 1 To PlayerList.Count
                'copy of credits variable to change based on GPA
                x = PlayerList.Item(i).Credits
                'disqualifying factors
                If PlayerList.Item(i).GPA < 2.5 Or PlayerList.Item(i).Personality < 40 _
                Then x = -1
                If x > 0 Then
                    ' The scan finds the first rank whose stored credits are strictly lower than
                    ' x. Because the test is strict, a player tied with an earlier one is ranked
                    ' below them. For example, with s(1..3) = 30, 20, 10 and x = 25, a = 1 fails
                    ' and a = 2 matches, and the table becomes 30, 25, 20, 10.
                    For a = 1 To 50
                        If x > s(a) Then
                            ' The shift runs from rank 50 up to a + 1, so each entry is copied
                            ' down before it is overwritten. The old rank-50 entry drops off the
                            ' table.
                            For b = 50 To a + 1 Step -1
                                v(b) = v(b - 1)
                                s(b) = s(b - 1)
                            Next b
                            ' After the player is placed, a is set to 50, so Next a takes it to 51
                            ' and the scan stops. Without this, the shifted value at a + 1 is
                            ' lower than x, so the same player would be inserted again at every
                            ' following rank.
                            v(a) = PlayerList.Item(i).PlayerID
                            s(a) = x

                            'setup to exit search when spot found
                            a = 50
                        End If
                    Next a
                End If
            Next i

            'store Norton List in League class
            For i = 1 To 50
                ' League keeps the ranks 1 to 50 as PlayerIDs, and every later step reads them
                ' back through GetNortonList rather than the local arrays.
                League.SetNortonList(v(i), i)
            Next i

            'process for announcements, email, etc.
            strEMsg = ""
            ' Each line of the list reads "rank. position First Last (School)", ends in CR LF, and
            ' takes its position text from ConvertPosition.
            For i = 1 To 50
                ' PlayerList.Item is indexed here by the stored PlayerID and TeamList.Item by the
                ' player's TeamID, so both collections are looked up by ID value.
                With PlayerList.Item(League.GetNortonList(i))
                    strEMsg = strEMsg & i & ". " & _
                        ConvertPosition(.Position) & " " & _
                        .GetFirstName & " " & .GetLastName & " (" & _
                        TeamList.Item(.TeamID).GetSchoolName & ")" & Chr(13) & Chr(10)
                End With
            Next i
            ' The news story goes into the MediaNews table of working.cbb, which is opened without
            ' the connect string used for coach files.
            dbRecruiting = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath _
                & "\saves\working.cbb")
            rsRecruit = dbRecruiting.OpenRecordset("MediaNews")
            rsRecruit.AddNew()
            rsRecruit.Fields("Day").Value = 99
            rsRecruit.Fields("StoryType").Value = 6
            rsRecruit.Fields("Title").Value = "Norton Candidates Announced"
            ' The story body is the fixed introduction, a blank line, and then the ranked list
            ' built above.
            rsRecruit.Fields("Story").Value = "The Norton Award is the most prestigious " & _
                "award given out each year to the player who best demonstrates excellence " & _
                "on the court, in the classroom and in the community. The Norton Committee " & _
                "has announced the list of its 50 candidates for the award this season." & _
                Chr(13) & Chr(10) & Chr(13) & Chr(10) & strEMsg
            rsRecruit.Fields("RefID").Value = 0
            rsRecruit.Fields("Conf").Value = 0
            rsRecruit.Fields("Conf2").Value = 0
            rsRecruit.Fields("StoryValue").Value = 10
            rsRecruit.Update(1, False)
            rsRecruit.Close()
            dbRecruiting.Close()

            ' Each nominee whose team's head coach (GetCoachID(1)) is human gets a separate email.
            ' A coach with three nominees therefore receives three rows. The chain from player to
            ' team to head coach is evaluated again for each field.
            For i = 1 To 50
                If CoachList.Item(TeamList.Item(PlayerList.Item(League.GetNortonList(i)) _
                .TeamID).GetCoachID(1)).IsHuman Then
                    CoachFilePath = My.Application.Info.DirectoryPath & _
                        "\saves\" & CoachList.Item(TeamList.Item(PlayerList.Item(League. _
                        GetNortonList(i)).TeamID).GetCoachID(1)).GetFirstName & " " & _
                        CoachList.Item(TeamList.Item(PlayerList.Item(League. _
                        GetNortonList(i)).TeamID).GetCoachID(1)).GetLastName & ".coa"

                    dbRecruiting = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, _
                        ";pwd=<password>")
                    rsRecruit = dbRecruiting.OpenRecordset("Emails")
                    rsRecruit.AddNew()
                    rsRecruit.Fields("From").Value = "Norton Award Committee"
                    ' The subject names the nominee, so each of a coach's Norton emails can be
                    ' told apart.
                    rsRecruit.Fields("Subject").Value = PlayerList.Item(League.GetNortonList _
                        (i)).GetFirstName & " " & PlayerList.Item(League.GetNortonList(i)) _
                        .GetLastName & " has been nominated for the Norton Award"
                    rsRecruit.Fields("Message").Value = "Congratulations to you and your " & _
                        "school, Coach. " & PlayerList.Item(League.GetNortonList(i)). _
                        GetFirstName & " " & PlayerList.Item(League.GetNortonList(i)). _
                        GetLastName & " has been nominated for the prestigious Norton " & _
                        "Award which is given out to the player who exemplifies hard work " & _
                        "on the basketball court, in the classroom and in their community." & _
                        " Good luck to your player this season, coach."
                    rsRecruit.Fields("Day").Value = 99
                    rsRecruit.Fields("CoachID").Value = CoachList.Item(TeamList.Item( _
                        PlayerList.Item(League.GetNortonList(i)).TeamID).GetCoachID(1)) _
                        .CoachID
                    rsRecruit.Fields("ActionNeeded").Value = 0
                    rsRecruit.Fields("ActionTaken").Value = 0
                    rsRecruit.Fields("Read").Value = 0
                    rsRecruit.Fields("Player").Value = 0
                    rsRecruit.Fields("TeamID").Value = CoachList.Item(TeamList.Item( _
                        PlayerList.Item(League.GetNortonList(i)).TeamID).GetCoachID(1)) _
                        .TeamID
                    ' The Type "nortonemail" sets these rows apart from the camp and scheduling
                    ' notices.
                    rsRecruit.Fields("Type").Value = "nortonemail"
                    rsRecruit.Update(1, False)
                    rsRecruit.Close()
                    dbRecruiting.Close()

                    If CoachList.Item(TeamList.Item(PlayerList.Item(League.GetNortonList(i)) _
                    .TeamID).GetCoachID(1)).CoachID = League.CoachLoaded Then
                        PlayNonLoopSound(True, "\audio\interface\email.wav")
                    End If
                End If
            Next i

            'save work in progress
            If League.AutoSave = True Then
                ' The day-99 branch also autosaves once all Norton emails are written.
                AutoSave()
            End If
        ElseIf League.GameDate = 141 Then
            'run scheduling process
            For i = 1 To TeamList.Count
                ' The day-141 branch loops over teams rather than coaches and emails only each
                ' team's head coach, and only when that head coach is human. Assistant coaches get
                ' no scheduling notice.
                If CoachList.Item(TeamList.Item(i).GetCoachID(1)).IsHuman = True Then
                    CoachFilePath = My.Application.Info.DirectoryPath & _
                        "\saves\" & CoachList.Item(TeamList.Item(i).GetCoachID(1)) _
                        .GetFirstName & " " & CoachList.Item(TeamList.Item(i) _
                        .GetCoachID(1)).GetLastName & ".coa"

                    dbRecruiting = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, _
                        ";pwd=<password>")
                    rsRecruit = dbRecruiting.OpenRecordset("Emails")
                    rsRecruit.AddNew()
                    rsRecruit.Fields("From").Value = "Athletic Director"
                    ' The subject and message both include League.SeasonID, so the notice names
                    ' the season being scheduled.
                    rsRecruit.Fields("Subject").Value = "Scheduling for the " & _
                        League.SeasonID & " season"
                    rsRecruit.Fields("Message").Value = "Coach - the " & League.SeasonID & _
                        " schedules have been created. All of your conference games are " & _
                        "locked as some of your non-conference games may be as well. Any " & _
                        "games that are not locked you can schedule a different opponent " & _
                        "from an available list. To finalize your schedule click the " & _
                        "button in the top bar labeled 'schedule'."
                    rsRecruit.Fields("Day").Value = 141
                    rsRecruit.Fields("CoachID").Value = CoachList.Item(TeamList.Item(i) _
                        .GetCoachID(1)).CoachID
                    rsRecruit.Fields("ActionNeeded").Value = 0
                    rsRecruit.Fields("ActionTaken").Value = 0
                    rsRecruit.Fields("Read").Value = 0
                    rsRecruit.Fields("Player").Value = 0
                    rsRecruit.Fields("TeamID").Value = CoachList.Item(TeamList.Item(i) _
                        .GetCoachID(1)).TeamID
                    rsRecruit.Fields("Type").Value = "scheduling"
                    rsRecruit.Update(1, False)
                    rsRecruit.Close()
                    dbRecruiting.Close()

                    If CoachList.Item(TeamList.Item(i).GetCoachID(1)).CoachID = _
                    League.CoachLoaded Then
                        PlayNonLoopSound(True, "\audio\interface\email.wav")
                    End If
                End If
            Next i

            CoachFilePath = My.Application.Info.DirectoryPath & "\saves\commish.coa"

            dbRecruiting = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, _
                ";pwd=<password>")
            rsRecruit = dbRecruiting.OpenRecordset("Emails")
            rsRecruit.AddNew()
            rsRecruit.Fields("From").Value = "DDS:CB2 Developer"
            rsRecruit.Fields("Subject").Value = "Scheduling for the " & _
                League.SeasonID & " season"
            rsRecruit.Fields("Message").Value = "As Commissioner you have the ability to " & _
                "advance through the season via your email box. Remember that if you are " & _
                "running a MultiPlayer league make sure you have imported all the team " & _
                "files prior to running any processes from the email. If this is a " & _
                "single player league you can advance through all the stages without " & _
                "entering the commissioner's office unless you are not the coach of " & _
                "any team in which case you will need to use these emails to advance " & _
                "stages." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                "To finalize the schedules click the >> button above."
            rsRecruit.Fields("Day").Value = 141
            rsRecruit.Fields("CoachID").Value = 0
            ' This commissioner row is marked ActionNeeded 1 with Type "schedulerun", unlike the
            ' coaches' informational rows.
            rsRecruit.Fields("ActionNeeded").Value = 1
            rsRecruit.Fields("ActionTaken").Value = 0
            rsRecruit.Fields("Read").Value = 0
            rsRecruit.Fields("Player").Value = 0
            rsRecruit.Fields("Type").Value = "schedulerun"
            rsRecruit.Update(1, False)
            rsRecruit.Close()
            dbRecruiting.Close()

            ' Schedule generation starts only after every scheduling notice has been written and
            ' closed.
            oSchedule.InitializeSchedule()

        ElseIf League.GameDate = 155 Then
            'generate practice begins email
            For i = 1 To CoachList.Count
                ' The TeamID > 0 test keeps coaches without a team from indexing TeamList.
                ' ConfPreview receives the team's conference and the coach's position i in
                ' CoachList.
                If CoachList.Item(i).IsHuman = True And CoachList.Item(i).TeamID > 0 Then
                    ConfPreview(TeamList.Item(CoachList.Item(i).TeamID).ConferenceID, i)
                End If
            Next i
            For i = 1 To TeamList.Count
                ' Each team can produce two notices: one to its head coach from the Athletic
                ' Director, and one to the coach in assigned slot 3 from the head coach. If both
                ' tests pick the same human coach, that coach gets both rows.
                If CoachList.Item(TeamList.Item(i).GetCoachID(1)).IsHuman = True Then
                    CoachFilePath = My.Application.Info.DirectoryPath & _
                        "\saves\" & CoachList.Item(TeamList.Item(i).GetCoachID(1)) _
                        .GetFirstName & " " & CoachList.Item(TeamList.Item(i) _
                        .GetCoachID(1)).GetLastName & ".coa"

                    dbRecruiting = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, _
                        ";pwd=<password>")
                    rsRecruit = dbRecruiting.OpenRecordset("Emails")
                    rsRecruit.AddNew()
                    rsRecruit.Fields("From").Value = "Athletic Director"
                    rsRecruit.Fields("Subject").Value = "Practice Begins"
                    rsRecruit.Fields("Message").Value = "Coach - beginning this week you " & _
                        "can officially begin practice. You have six weeks before the " & _
                        "season opens up so use your practice time wisely to prepare your " & _
                        "team. Practice continues throughout the season so it is important " & _
                        "to set your practice schedule for the week on each Saturday " & _
                        "throughout the season." & Chr(13) & Chr(10) & Chr(13) & _
                        Chr(10) & "If you visit the assignments screen you will be able to " & _
                        "set your practice schedule, assign tasks to your assistants and " & _
                        "advance to the next week."
                    rsRecruit.Fields("Day").Value = 155
                    rsRecruit.Fields("CoachID").Value = CoachList.Item(TeamList.Item(i) _
                        .GetCoachID(1)).CoachID
                    rsRecruit.Fields("ActionNeeded").Value = 0
                    rsRecruit.Fields("ActionTaken").Value = 0
                    rsRecruit.Fields("Read").Value = 0
                    rsRecruit.Fields("Player").Value = 0
                    rsRecruit.Fields("TeamID").Value = CoachList.Item(TeamList.Item(i) _
                        .GetCoachID(1)).TeamID
                    rsRecruit.Fields("Type").Value = "practicenotice"
                    rsRecruit.Update(1, False)
                    rsRecruit.Close()
                    dbRecruiting.Close()

                    If CoachList.Item(TeamList.Item(i).GetCoachID(1)).CoachID = _
                    League.CoachLoaded Then
                        PlayNonLoopSound(True, "\audio\interface\email.wav")
                    End If
                End If
                ' GetAssignedCoach(3) returns a staff position, which GetCoachID turns into the
                ' CoachList index that the human test and the file name use.
                If CoachList.Item(TeamList.Item(i).GetCoachID(TeamList.Item(i). _
                 GetAssignedCoach(3))).IsHuman = True Then
                    CoachFilePath = My.Application.Info.DirectoryPath & _
                        "\saves\" & CoachList.Item(TeamList.Item(i) _
                        .GetCoachID(TeamList.Item(i) _
                        .GetAssignedCoach(3))).GetFirstName & " " & _
                        CoachList.Item(TeamList.Item(i) _
                        .GetCoachID(TeamList.Item(i) _
                        .GetAssignedCoach(3))).GetLastName & ".coa"

                    dbRecruiting = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, _
                        ";pwd=<password>")
                    rsRecruit = dbRecruiting.OpenRecordset("Emails")
                    rsRecruit.AddNew()
                    ' The From field names the team's head coach, taken from GetCoachID(1), even
                    ' though the row is filed to the assigned coach.
                    rsRecruit.Fields("From").Value = "Head Coach " & CoachList.Item( _
                        TeamList.Item(i).GetCoachID(1)).GetFirstName & " " & _
                        CoachList.Item(TeamList.Item(i).GetCoachID(1)).GetLastName
                    rsRecruit.Fields("Subject").Value = "Practice Begins"
                    rsRecruit.Fields("Message").Value = "Coach - beginning this week " & _
                        "practice officially begins. We have six weeks before the season " & _
                        "opens up so we need to use our practice time wisely to prepare " & _
                        "the team. Practice continues throughout the season and we " & _
                        "set the practice schedule for the week on each Saturday throughout " & _
                        "the season." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                        "Every week when the practice schedule is being set you will receive " & _
                        "a popup allowing you to set the percentage of time you will be " & _
                        "working with our players on different skills that week in practice. " & _
                        "Be careful with it though because it you stray from a balanced " & _
                        "schedule too far you could negatively impact the players just as " & _
                        "easily as helping them improve."
                    rsRecruit.Fields("Day").Value = 155
                    rsRecruit.Fields("CoachID").Value = CoachList.Item(TeamList.Item(i) _
                        .GetCoachID(TeamList.Item(i).GetAssignedCoach(3))).CoachID
                    rsRecruit.Fields("ActionNeeded").Value = 0
                    rsRecruit.Fields("ActionTaken").Value = 0
                    rsRecruit.Fields("Read").Value = 0
                    rsRecruit.Fields("Player").Value = 0
                    rsRecruit.Fields("TeamID").Value = CoachList.Item(TeamList.Item(i) _
                        .GetCoachID(TeamList.Item(i).GetAssignedCoach(3))).TeamID
                    rsRecruit.Fields("Type").Value = "practicenotice"
                    rsRecruit.Update(1, False)
                    rsRecruit.Close()
                    dbRecruiting.Close()

                    If CoachList.Item(TeamList.Item(i).GetCoachID(TeamList.Item(i). _
                     GetAssignedCoach(3))).CoachID = League.CoachLoaded Then
                        PlayNonLoopSound(True, "\audio\interface\email.wav")
                    End If
                End If
            Next i

            CoachFilePath = My.Application.Info.DirectoryPath & "\saves\commish.coa"

            dbRecruiting = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, _
                ";pwd=<password>")
            rsRecruit = dbRecruiting.OpenRecordset("Emails")
            rsRecruit.AddNew()
            rsRecruit.Fields("From").Value = "DDS:CB2 Developer"
            rsRecruit.Fields("Subject").Value = "Practice Week"
            rsRecruit.Fields("Message").Value = "As Commissioner you have the ability to " & _
                "advance through the season via your email box. Remember that if you are " & _
                "running a MultiPlayer league make sure you have imported all the team " & _
                "files prior to running any processes from the email. If this is a single " & _
                "player league you can advance through all the stages without entering the " & _
                "commissioner's office unless you are not the coach of any team in which " & _
                "case you will need to use these emails to advance stages." & Chr(13) & _
                Chr(10) & Chr(13) & Chr(10) & _
                "To advance through this practice week click the >> button above."
            rsRecruit.Fields("Day").Value = 155
            rsRecruit.Fields("CoachID").Value = 0
            ' As on day 141, only the commissioner's row asks for action, here with Type
            ' "practicerun".
            rsRecruit.Fields("ActionNeeded").Value = 1
            rsRecruit.Fields("ActionTaken").Value = 0
            rsRecruit.Fields("Read").Value = 0
            rsRecruit.Fields("Player").Value = 0
            rsRecruit.Fields("Type").Value = "practicerun"
            rsRecruit.Update(1, False)
            rsRecruit.Close()
            dbRecruiting.Close()

            ' The practice branch autosaves after the commissioner's practice-week row is written.
            If League.AutoSave = True Then
                AutoSave()
            End If
        ElseIf League.GameDate = 176 Then
            'create preview news story
            SeasonPreview()

        ElseIf League.GameDate = 197 Then
            'create season begins email
            For i = 1 To CoachList.Count
                ' The day-197 branch gives every human coach an Athletic Director notice. The
                ' team's scouting coach gets a second row written through the same open recordset.
                If CoachList.Item(i).IsHuman = True Then
                    CoachFilePath = My.Application.Info.DirectoryPath & _
                        "\saves\" & CoachList.Item(i).GetFirstName & " " & _
                        CoachList.Item(i).GetLastName & ".coa"

                    dbRecruiting = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, _
                        ";pwd=<password>")
                    rsRecruit = dbRecruiting.OpenRecordset("Emails")
                    rsRecruit.AddNew()
                    rsRecruit.Fields("From").Value = "Athletic Director"
                    rsRecruit.Fields("Subject").Value = "Season Begins"
                    rsRecruit.Fields("Message").Value = "Coach - its time to kick off the " & _
                        "season! You can play or simulate games by clicking the 'play " & _
                        "games' button in the header." & Chr(13) & Chr(10) & Chr(13) & _
                        Chr(10) & "From now until the championship is over all advancing " & _
                        "through the season takes place by simulating the games of each day." & _
                        " The game weeks run from Sunday-Saturday meaning after each Saturday " & _
                        "is simulated your recruiting efforts are run and your practice schedule " & _
                        "goes into effect for the upcoming week so be sure those are finalized " & _
                        "the way you want them before Saturdays are simmed."
                    rsRecruit.Fields("Day").Value = 197
                    rsRecruit.Fields("CoachID").Value = CoachList.Item(i).CoachID
                    rsRecruit.Fields("ActionNeeded").Value = 0
                    rsRecruit.Fields("ActionTaken").Value = 0
                    rsRecruit.Fields("Read").Value = 0
                    rsRecruit.Fields("Player").Value = 0
                    rsRecruit.Fields("TeamID").Value = CoachList.Item(i).TeamID
                    rsRecruit.Fields("Type").Value = "seasonnotice"
                    ' The first row is committed before the optional second AddNew, so a failure
                    ' while adding the scouting row cannot take back the general notice.
                    rsRecruit.Update(1, False)
                    'only send one email per team - to the coach in charge of scouting
                    'and he'll give the reports to the head coach as part of his DD task
                    If CoachList.Item(i).TeamID > 0 Then
                        ' The test compares this coach's ID with the coach in the team's assigned
                        ' slot 2, the scouting role named in the comment above. Only that one
                        ' coach per team gets the second row.
                        If CoachList.Item(i).CoachID = TeamList.Item(CoachList.Item(i) _
                        .TeamID).GetCoachID(TeamList.Item(CoachList.Item(i).TeamID) _
                        .GetAssignedCoach(2)) Then
                            rsRecruit.AddNew()
                            rsRecruit.Fields("From").Value = "Head Coach " & CoachList.Item( _
                                TeamList.Item(CoachList.Item(i).TeamID).GetCoachID( _
                                1)).GetFirstName & " " & CoachList.Item( _
                                TeamList.Item(CoachList.Item(i).TeamID).GetCoachID( _
                                1)).GetLastName
                            rsRecruit.Fields("Subject").Value = "Season Begins"
                            rsRecruit.Fields("Message").Value = "Coach - its time for our " & _
                                "season to begin and as our coach in charge of scouting " & _
                                "you're going to play a big role in that. I receive a " & _
                                "copy of the advance scouting work you do prior to games " & _
                                "but I expect you to know everything there is to know " & _
                                "about our opponents." & Chr(13) & Chr(10) & Chr(13) & _
                                Chr(10) & "In order to complete your task I will be " & _
                                "asking you a couple of key questions about our opponents " & _
                                "prior to each game. Make sure you know them well because " & _
                                "the effectiveness of our gameplans will rely on the " & _
                                "accuracy of the info you give me. You must choose to watch " & _
                                "the games in 2D or GameView mode - if you simulate the " & _
                                "games your answers will be simulated as well."
                            rsRecruit.Fields("Day").Value = 197
                            rsRecruit.Fields("CoachID").Value = CoachList.Item(i).CoachID
                            rsRecruit.Fields("ActionNeeded").Value = 0
                            rsRecruit.Fields("ActionTaken").Value = 0
                            rsRecruit.Fields("Read").Value = 0
                            rsRecruit.Fields("Player").Value = 0
                            rsRecruit.Fields("TeamID").Value = CoachList.Item(i).TeamID
                            rsRecruit.Fields("Type").Value = "seasonnotice"
                            rsRecruit.Update(1, False)
                        End If
                    End If
                    ' The recordset and database are closed once, after one or both rows have been
                    ' written.
                    rsRecruit.Close()
                    dbRecruiting.Close()

                    If CoachList.Item(i).CoachID = League.CoachLoaded Then
                        PlayNonLoopSound(True, "\audio\interface\email.wav")
                    End If
                End If
            Next i
        ElseIf League.GameDate = 365 Then
            ' The day-365 branch gives every human coach an end-of-season notice, and the
            ' commissioner's file gets its own copy after the loop.
            For i = 1 To CoachList.Count
                If CoachList.Item(i).IsHuman = True Then
                    CoachFilePath = My.Application.Info.DirectoryPath & _
                        "\saves\" & CoachList.Item(i).GetFirstName & " " & _
                        CoachList.Item(i).GetLastName & ".coa"

                    dbRecruiting = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, _
                        ";pwd=<password>")
                    rsRecruit = dbRecruiting.OpenRecordset("Emails")
                    rsRecruit.AddNew()
                    rsRecruit.Fields("From").Value = "DDS:CB2 Developer"
                    rsRecruit.Fields("Subject").Value = "End of Season"
                    rsRecruit.Fields("Message").Value = "Coach - another exciting season " & _
                        "has come to an end. To move forward into the next season please " & _
                        "click the >> button in the top bar. After doing so please be " & _
                        "patient while a few season ending tasks are performed. Your season " & _
                        "will be saved automatically when all tasks are done."
                    rsRecruit.Fields("Day").Value = 365
                    rsRecruit.Fields("CoachID").Value = CoachList.Item(i).CoachID
                    If League.IsMPLeague = False Then
                        rsRecruit.Fields("ActionNeeded").Value = 0
                    Else
                        rsRecruit.Fields("ActionNeeded").Value = 0
                    End If
                    rsRecruit.Fields("ActionTaken").Value = 0
                    rsRecruit.Fields("Read").Value = 0
                    rsRecruit.Fields("Player").Value = 0
                    rsRecruit.Fields("TeamID").Value = CoachList.Item(i).TeamID
                    rsRecruit.Fields("Type").Value = "end season"
                    rsRecruit.Update(1, False)
                    rsRecruit.Close()
                    dbRecruiting.Close()

                    If CoachList.Item(i).CoachID = League.CoachLoaded Then
                        PlayNonLoopSound(True, "\audio\interface\email.wav")
                    End If
                End If
            Next i

            CoachFilePath = My.Application.Info.DirectoryPath & "\saves\commish.coa"

            dbRecruiting = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, _
                ";pwd=<password>")
            rsRecruit = dbRecruiting.OpenRecordset("Emails")
            rsRecruit.AddNew()
            rsRecruit.Fields("From").Value = "DDS:CB2 Developer"
            rsRecruit.Fields("Subject").Value = "End of Season"
            rsRecruit.Fields("Message").Value = "Another exciting season has come to an " & _
                "end. To move forward into the next season please click the >> button in " & _
                "the top bar. After doing so please be patient while a few season ending " & _
                "tasks are performed. Your season will be saved automatically when all tasks " & _
                "are done."
            rsRecruit.Fields("Day").Value = 365
            rsRecruit.Fields("CoachID").Value = 0
            rsRecruit.Fields("ActionNeeded").Value = 0
            rsRecruit.Fields("ActionTaken").Value = 0
            rsRecruit.Fields("Read").Value = 0
            rsRecruit.Fields("Player").Value = 0
            rsRecruit.Fields("Type").Value = "endseason"
            rsRecruit.Update(1, False)
            rsRecruit.Close()
            dbRecruiting.Close()
        End If

        'should already be closed, but just in case
        frmPopup.Close()

        'create recruit reports on set days of the season
        If (League.GameDate = 36 Or League.GameDate = 64 Or League.GameDate = 99 _
        Or League.GameDate = 127 Or League.GameDate = 155 Or League.GameDate = 190 _
        Or League.GameDate = 218 Or League.GameDate = 246 Or League.GameDate = 281 _
        Or League.GameDate = 309 Or League.GameDate = 337) _
        Then
            ' Reports are built on days 36, 64, 99, 127, 155, 190, 218, 246, 281, 309 and 337,
            ' which are 28 or 35 days apart. The test reads League.GameDate after any advancing
            ' done above.
            oRecruitReports.CreateRecruitReports()
            ' The popup is closed again after the reports are built.
            frmPopup.Close()
        End If

        'update any open frmRecruiting forms
        For i = My.Application.OpenForms.Count To 1 Step -1
            ' OpenForms is zero-based, so the 1-based counter reads Item(i - 1). Forms are matched
            ' by their Name string.
            If My.Application.OpenForms.Item(i - 1).Name = "frmRecruiting" Then
                ' Both refresh calls go to the default frmRecruiting instance. The form is filled
                ' before the recruit list is redrawn.
                frmRecruiting.FillForm()
                frmRecruiting.ShowRecruits(True)
                ' Setting i to 0 ends the scan after the first match: Next steps i to -1, which is
                ' below the end value 1, so the loop exits and the form is refreshed only once.
                i = 0
            End If
        Next i

    End Sub

End Class
