' Builds a new association save when the last creation step is confirmed. It copies a template
' career database into the save folder and into a working file, then pulls history tables from the
' chosen roster database into that working file. Next it fills the in-memory league through lists
' held outside this method: coaches, players, recruits, teams, stats, record books, recruit
' reports, schedules, plays, rosters and prestige. It then creates one mailbox database per human
' coach plus a commissioner file, seeds first-day emails, rates and ranks players, writes the
' binary save and copies the working database back as the save's career file. Order matters
' throughout, because later loops read lists filled by earlier calls, and a progress popup
' advances after each stage.
Imports DAO

Partial Public Class frmCreate4
    Inherits LoadOnceForm

    ''' <summary>
    ''' Runs the whole creation in one pass on the UI thread. Only the roster table copy has its own
    ''' error handling, which restores the form before rethrowing.
    ''' </summary>
    Private Sub butNext_Click(ByVal sender As System.Object,
               ByVal e As System.EventArgs) Handles butNext.Click
        Dim frm As New CRosterSetup
        ' Holds the combined prestige of each team in one conference during the conference pass.
        ' Slots 1 to 16 are used and slot 0 is left alone.
        Dim lTeamIDArr(16) As Short
        Dim rst As Recordset
        Dim db As DAO.Database
        Dim db2 As DAO.Database
        Dim daypath As String
        Dim defaultpath As String
        Dim rosterpath As String
        Dim dbPath As String
        Dim saveName As String
        Dim playname As String
        Dim popup As frmPopup
        Dim i As Short
        Dim ii As Short
        Dim iii As Short
        Dim temp As Short
        Dim Filename As String
        Dim cRecordTeam As clsTeamRecord
        Dim cPlayName As clsPlay
        Dim cReport As clsRecruitReport
        Dim cStat As clsStat
        Dim cTeamRecord As clsTeamRecord
        Dim cTeamStat As clsTeamStat

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' Both buttons stay disabled until the method either ends by closing this form or the
        ' table copy fails and re-enables them.
        butNext.Enabled = False
        butCancel.Enabled = False

        ' popup refers to the default form instance. Setting the local variable to Nothing at the
        ' end of this block does not close the window, and later calls through frmPopup reach the
        ' same form.
        popup = frmPopup
        popup.Show()
        popup.imgProgressBar.Width = 0
        popup.imgProgressBar.Visible = True
        ' iIncrements is the stage counter read by MoveBar. It starts at zero here, and every
        ' stage below adds one before moving the bar.
        iProgress = 15
        iIncrements = 0
        popup.labMessage.Text = "Creating Association"
        ' Lets the popup paint before the long file work begins.
        Application.DoEvents()
        popup = Nothing

        ' Both the roster source path and the save name come straight from the first creation
        ' form's text boxes.
        rosterpath = frmCreate.txtRosterSource.Text
        'Check if directory exists and create if it doesn't
        saveName = frmCreate.txtSaveName.Text
        ' Dir with the Directory attribute returns an empty string when the folder is missing, so
        ' the folder is created only then; an existing folder is reused as is.
        If Dir(My.Application.Info.DirectoryPath & "\saves\" & saveName, FileAttribute.Directory) = vbNullString Then
            MkDir(My.Application.Info.DirectoryPath & "\saves\" & saveName)
        End If
        ' The template career.dat becomes the save's career.cbb and is then copied again to the
        ' single working.cbb under saves, which all later database steps write into. FileCopy
        ' replaces either target if it already exists.
        FileCopy(My.Application.Info.DirectoryPath & "\career.dat", My.Application.Info.DirectoryPath & "\saves\" & saveName & "\career.cbb")
        FileCopy(My.Application.Info.DirectoryPath & "\saves\" & saveName & "\career.cbb", My.Application.Info.DirectoryPath & "\saves\working.cbb")

        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        dbPath = My.Application.Info.DirectoryPath & "\saves\working.cbb"
        ' The working file opens exclusive and writable, while the roster source opens with
        ' default options.
        db = DAODBEngine_definst.OpenDatabase(dbPath, True, False)
        db2 = DAODBEngine_definst.OpenDatabase(rosterpath)
        Try
        ' Each statement runs in the roster database as a make-table query. It reads a whole
        ' source table and creates a table of the given name inside the working file named by the
        ' quoted path in the IN clause. Chr(34) supplies the quotes, so the path may contain
        ' spaces.
        db2.Execute("SELECT [Awards].*INTO[Awards]IN " & Chr(34) & dbPath & Chr(34) & " FROM [Awards]")
        db2.Execute("SELECT [Bribes].*INTO[Bribes]IN " & Chr(34) & dbPath & Chr(34) & " FROM [Bribes]")
        db2.Execute("SELECT [CoachHistory].*INTO[CoachHistory]IN " & Chr(34) & dbPath & Chr(34) & " FROM [CoachHistory]")
        db2.Execute("SELECT [Champions].*INTO[Champions]IN " & Chr(34) & dbPath & Chr(34) & " FROM [Champions]")
        ' The source Media table is stored under the name MediaNews.
        db2.Execute("SELECT [Media].*INTO[MediaNews]IN " & Chr(34) & dbPath & Chr(34) & " FROM [Media]")
        db2.Execute("SELECT [PastStandings].*INTO[PastStandings]IN " & Chr(34) & dbPath & Chr(34) & " FROM [PastStandings]")
        db2.Execute("SELECT [RetiredCoaches].*INTO[RetiredCoaches]IN " & Chr(34) & dbPath & Chr(34) & " FROM [RetiredCoaches]")
        db2.Execute("SELECT [SeasonStats].*INTO[SeasonStats]IN " & Chr(34) & dbPath & Chr(34) & " FROM [SeasonStats]")
        ' SeasonStats is copied twice, so LastSeason starts as an identical copy of the roster's
        ' season stats.
        db2.Execute("SELECT [SeasonStats].*INTO[LastSeason]IN " & Chr(34) & dbPath & Chr(34) & " FROM [SeasonStats]")
        db2.Execute("SELECT [Signings].*INTO[Signings]IN " & Chr(34) & dbPath & Chr(34) & " FROM [Signings]")
        db2.Execute("SELECT [TeamsLast].*INTO[TeamsLast]IN " & Chr(34) & dbPath & Chr(34) & " FROM [TeamsLast]")
        db2.Execute("SELECT [TourneyHistory].*INTO[TourneyHistory]IN " & Chr(34) & dbPath & Chr(34) & " FROM [TourneyHistory]")
        db2.Execute("SELECT [TourneyStats].*INTO[TourneyStats]IN " & Chr(34) & dbPath & Chr(34) & " FROM [TourneyStats]")
        db2.Execute("SELECT [Transactions].*INTO[Transactions]IN " & Chr(34) & dbPath & Chr(34) & " FROM [Transactions]")
        Catch
            ' On any failure both databases are closed, the popup is dismissed and both buttons
            ' are re-enabled so the user can try again. The original exception then propagates to
            ' the caller.
            db2.Close()
            db.Close()
            frmPopup.Close()
            butNext.Enabled = True
            butCancel.Enabled = True
            Throw
        End Try

        ' Both handles are closed before the working file is reopened later under other handles.
        db2.Close()

        db.Close()

        Config = New clsConfig

        iIncrements = iIncrements + 1
        frmPopup.MoveBar()
        PSDoevents()

        ' The stages run in a fixed order: coaches, players, recruits, then team setup. The loops
        ' below read PlayerList, TeamList, CoachList and League as these calls leave them.
        frmPopup.labMessage.Text = "Creating Coaches"
        CreateNewCoaches()
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()
        PSDoevents()

        frmPopup.labMessage.Text = "Creating Players"
        LoadPlayers()
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()
        PSDoevents()

        frmPopup.labMessage.Text = "Creating Recruits"
        CreateRecruitList()
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()
        PSDoevents()

        frmPopup.labMessage.Text = "Initializing Teams"
        CreateTSO()
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        ' ChooseRegion runs once for each value 1 to 4, after CreateTSO and before any stat lists
        ' are built.
        For i = 1 To 4
            ChooseRegion(i)
        Next i

        PSDoevents()

        frmPopup.labMessage.Text = "Initializing Association"

        ' Four parallel stat lists, for the current season and three tournament lists, each get
        ' one separate empty clsStat per player, in PlayerList order.
        CurrentStatsList = New clsStatsList

        Tourn1StatsList = New clsStatsList

        Tourn2StatsList = New clsStatsList

        Tourn3StatsList = New clsStatsList

        cStat = New clsStat

        ' PlayerList is read by index from 1 to Count.
        For i = 1 To PlayerList.Count
            cStat = New clsStat
            cStat.PlayerID = PlayerList.Item(i).PlayerID
            CurrentStatsList.Add(cStat)
            cStat = New clsStat
            cStat.PlayerID = PlayerList.Item(i).PlayerID
            Tourn1StatsList.Add(cStat)
            cStat = New clsStat
            cStat.PlayerID = PlayerList.Item(i).PlayerID
            Tourn2StatsList.Add(cStat)
            cStat = New clsStat
            cStat.PlayerID = PlayerList.Item(i).PlayerID
            Tourn3StatsList.Add(cStat)
            ' Each player's per-game stat list is dropped, so the new association starts with no
            ' game history.
            PlayerList.Item(i).clsGameStatsList = Nothing

            ' The bar moves once per player here and once per team in the next loop, so the number
            ' of MoveBar calls grows with the league size.
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
        Next i

        AwardList = New clsAwardList

        TeamStatsList = New clsTeamStatsList

        cTeamStat = New clsTeamStat

        ' Adds one empty team stat entry per team, keyed by the TeamID taken from TeamList. The
        ' bound is League.NumTeams, so TeamList must hold at least that many teams.
        For i = 1 To League.NumTeams
            cTeamStat = New clsTeamStat
            cTeamStat.TeamID = TeamList.Item(i).TeamID
            TeamStatsList.Add(cTeamStat)
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
        Next i

        ' The record books follow one pattern three times, for game, season and career. Each has
        ' one clsTeamRecord per team, one per index 1 to 33 in a conference list, and a single
        ' league book with TeamID 0. Every book has categories 0 to 30 with slots 1 to 17, which
        ' is 527 slots, each blanked to a space for names and zero for values.
        TeamGameRecordList = New clsTeamRecordList

        cTeamRecord = New clsTeamRecord

        For i = 1 To League.NumTeams
            cTeamRecord = New clsTeamRecord
            For ii = 0 To 30
                ' TeamID here is the loop index, not the TeamID read from TeamList, so these books
                ' line up with teams only when teams are numbered 1 to NumTeams.
                cTeamRecord.TeamID = i
                With cTeamRecord.Item(ii)
                    For iii = 1 To 17
                        .BinarySetFName(iii, " ")
                        .BinarySetLName(iii, " ")
                        .BinarySetValue(iii, 0)
                        .BinarySetHome(iii, 0)
                        .BinarySetOpp(iii, 0)
                        .BinarySetTeam(iii, 0)
                        .BinarySetYear(iii, 0)
                    Next iii
                End With
            Next ii
            TeamGameRecordList.Add(cTeamRecord)
        Next i

        ConfGameRecordList = New clsTeamRecordList

        cRecordTeam = New clsTeamRecord

        ' Exactly 33 conference books are made, whatever ConferenceList.Count is.
        For i = 1 To 33
            cRecordTeam = New clsTeamRecord
            For ii = 0 To 30
                cRecordTeam.TeamID = i
                With cRecordTeam.Item(ii)
                    For iii = 1 To 17
                        .BinarySetFName(iii, " ")
                        .BinarySetLName(iii, " ")
                        .BinarySetValue(iii, 0)
                        .BinarySetHome(iii, 0)
                        .BinarySetOpp(iii, 0)
                        .BinarySetTeam(iii, 0)
                        .BinarySetYear(iii, 0)
                    Next iii
                End With
            Next ii
            ConfGameRecordList.Add(cRecordTeam)
        Next i

        LeagueGameRecord = New clsTeamRecord

        With LeagueGameRecord
            For ii = 0 To 30
                .TeamID = 0
                With .Item(ii)
                    For iii = 1 To 17
                        .BinarySetFName(iii, " ")
                        .BinarySetLName(iii, " ")
                        .BinarySetValue(iii, 0)
                        .BinarySetHome(iii, 0)
                        .BinarySetOpp(iii, 0)
                        .BinarySetTeam(iii, 0)
                        .BinarySetYear(iii, 0)
                    Next iii
                End With
            Next ii
        End With

        ' Season books repeat the game-book layout: one per team, 33 for conferences and one for
        ' the league.
        TeamSeasonRecordList = New clsTeamRecordList

        For i = 1 To League.NumTeams
            cTeamRecord = New clsTeamRecord
            For ii = 0 To 30
                cTeamRecord.TeamID = i
                With cTeamRecord.Item(ii)
                    For iii = 1 To 17
                        .BinarySetFName(iii, " ")
                        .BinarySetLName(iii, " ")
                        .BinarySetValue(iii, 0)
                        .BinarySetHome(iii, 0)
                        .BinarySetOpp(iii, 0)
                        .BinarySetTeam(iii, 0)
                        .BinarySetYear(iii, 0)
                    Next iii
                End With
            Next ii
            TeamSeasonRecordList.Add(cTeamRecord)
        Next i

        ConfSeasonRecordList = New clsTeamRecordList

        For i = 1 To 33
            cRecordTeam = New clsTeamRecord
            For ii = 0 To 30
                cRecordTeam.TeamID = i
                With cRecordTeam.Item(ii)
                    For iii = 1 To 17
                        .BinarySetFName(iii, " ")
                        .BinarySetLName(iii, " ")
                        .BinarySetValue(iii, 0)
                        .BinarySetHome(iii, 0)
                        .BinarySetOpp(iii, 0)
                        .BinarySetTeam(iii, 0)
                        .BinarySetYear(iii, 0)
                    Next iii
                End With
            Next ii
            ConfSeasonRecordList.Add(cRecordTeam)
        Next i

        LeagueSeasonRecord = New clsTeamRecord

        With LeagueSeasonRecord
            For ii = 0 To 30
                .TeamID = 0
                With .Item(ii)
                    For iii = 1 To 17
                        .BinarySetFName(iii, " ")
                        .BinarySetLName(iii, " ")
                        .BinarySetValue(iii, 0)
                        .BinarySetHome(iii, 0)
                        .BinarySetOpp(iii, 0)
                        .BinarySetTeam(iii, 0)
                        .BinarySetYear(iii, 0)
                    Next iii
                End With
            Next ii
        End With

        ' Career books use the same layout, so all nine record structures start empty at creation.
        TeamCareerRecordList = New clsTeamRecordList

        For i = 1 To League.NumTeams
            cTeamRecord = New clsTeamRecord
            For ii = 0 To 30
                cTeamRecord.TeamID = i
                With cTeamRecord.Item(ii)
                    For iii = 1 To 17
                        .BinarySetFName(iii, " ")
                        .BinarySetLName(iii, " ")
                        .BinarySetValue(iii, 0)
                        .BinarySetHome(iii, 0)
                        .BinarySetOpp(iii, 0)
                        .BinarySetTeam(iii, 0)
                        .BinarySetYear(iii, 0)
                    Next iii
                End With
            Next ii
            TeamCareerRecordList.Add(cTeamRecord)
        Next i

        ConfCareerRecordList = New clsTeamRecordList

        For i = 1 To 33
            cRecordTeam = New clsTeamRecord
            For ii = 0 To 30
                cRecordTeam.TeamID = i
                With cRecordTeam.Item(ii)
                    For iii = 1 To 17
                        .BinarySetFName(iii, " ")
                        .BinarySetLName(iii, " ")
                        .BinarySetValue(iii, 0)
                        .BinarySetHome(iii, 0)
                        .BinarySetOpp(iii, 0)
                        .BinarySetTeam(iii, 0)
                        .BinarySetYear(iii, 0)
                    Next iii
                End With
            Next ii
            ConfCareerRecordList.Add(cRecordTeam)
        Next i

        LeagueCareerRecord = New clsTeamRecord

        With LeagueCareerRecord
            For ii = 0 To 30
                .TeamID = 0
                With .Item(ii)
                    For iii = 1 To 17
                        .BinarySetFName(iii, " ")
                        .BinarySetLName(iii, " ")
                        .BinarySetValue(iii, 0)
                        .BinarySetHome(iii, 0)
                        .BinarySetOpp(iii, 0)
                        .BinarySetTeam(iii, 0)
                        .BinarySetYear(iii, 0)
                    Next iii
                End With
            Next ii
        End With

        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        ' Creates six recruit reports with IDs 1 to 6. Each has 200 entries whose player, credits
        ' and rank start at zero.
        RecruitReportList = New clsRecruitReportList
        cReport = New clsRecruitReport

        For i = 1 To 6
            cReport = New clsRecruitReport
            cReport.ReportID = i
            For ii = 1 To 200
                cReport.SetPlayer(0, ii)
                cReport.SetCredits(0, ii)
                cReport.SetRank(0, ii)
            Next ii
            RecruitReportList.Add(cReport)
        Next i

        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        ' Transfer and suggestion lists start empty.
        TransferList = New clsTransferList

        SuggestionList = New clsSuggestionList

        ' ScheduleList is filled at indexes 1 to 142 with fresh empty lists, so it must accept
        ' index 142.
        For i = 1 To 142
            ScheduleList(i) = New clsScheduleList
        Next i

        PlayList = New clsPlayList
        cPlayName = New clsPlay

        ' Each .ply file in the plays folder is a small database. Dir$ with a pattern returns the
        ' first match, and Dir$() with no argument returns the next one, ending with an empty
        ' string. Play IDs therefore follow that order: the first file found gets 1 and the next
        ' gets 2.
        Filename = Dir$(My.Application.Info.DirectoryPath & "\plays\" & "*.ply")
        Do While Filename <> vbNullString
            cPlayName = New clsPlay
            dbPath = My.Application.Info.DirectoryPath & "\plays\" & Filename
            ' db is reused for each play file; its earlier handle was closed after the roster
            ' copy.
            db = DAODBEngine_definst.OpenDatabase(dbPath)
            cPlayName.PlayID = PlayList.Count + 1
            ' PlayInfo supplies the play name and the stage count. The stage loop then reads
            ' tables named Stage1 to StageN.
            rst = db.OpenRecordset("SELECT * FROM PlayInfo")
            cPlayName.SetPlayName(rst.Fields("PlayName").Value)
            cPlayName.TotalStages = rst.Fields("NumStages").Value
            rst.Close()
            ' i is reused as the stage counter, since the earlier loops over i have finished. Each
            ' stage table's current first row gives positions for slots 1 to 5, in the order PG,
            ' SG, SF, PF, C, plus the action and the receiver. A play with NumStages 3 reads
            ' Stage1, Stage2 and Stage3.
            For i = 1 To cPlayName.TotalStages
                playname = "Stage" & i
                rst = db.OpenRecordset("SELECT * FROM " & playname)
                cPlayName.SetLocation(rst.Fields("PGLoc").Value, 1, i)
                cPlayName.SetLocation(rst.Fields("SGLoc").Value, 2, i)
                cPlayName.SetLocation(rst.Fields("SFLoc").Value, 3, i)
                cPlayName.SetLocation(rst.Fields("PFLoc").Value, 4, i)
                cPlayName.SetLocation(rst.Fields("CLoc").Value, 5, i)
                cPlayName.SetAction(rst.Fields("Action").Value, i)
                cPlayName.SetTarget(rst.Fields("Receiver").Value, i)
                rst.Close()
            Next
            ' Each play database is closed before Dir$() is asked for the next file name.
            db.Close()

            PlayList.Add(cPlayName)
            Filename = Dir$()
        Loop

        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        'Next create the current rosters
        For i = 1 To League.NumTeams
            ' One roster setup object is reused for every team, and the second argument is True
            ' for all of them.
            frm.Initialize(TeamList.Item(i).TeamID, True)
        Next i

        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        ' Rankings are updated before the prestige rework below.
        UpdateRankings()

        For i = 1 To TeamList.Count
            ' The head coach is coach slot 1 of each team, and his current plus historical
            ' reputation picks a bonus from 1 to 5. A total of 85 or more gives 5, 75 to 84 gives
            ' 4, 60 to 74 gives 3, 40 to 59 gives 2, and anything lower gives 1. For example, 50
            ' plus 30 is 80, which gives 4.
            temp = CoachList.Item(TeamList.Item(i).GetCoachID(1)).CurrentRep +
                CoachList.Item(TeamList.Item(i).GetCoachID(1)).HistoricalRep
            If temp >= 85 Then
                temp = 5
            ElseIf temp >= 75 Then
                temp = 4
            ElseIf temp >= 60 Then
                temp = 3
            ElseIf temp >= 40 Then
                temp = 2
            Else
                temp = 1
            End If
            ' Teams whose two prestige values sum to exactly -10 are left unchanged. Otherwise
            ' historical prestige is scaled by 75/80 and current prestige by 15/20, both
            ' truncated, and the bonus is added to each. With a bonus of 4, historical 64 gives
            ' Int(60) plus 4, which is 64, and current 16 gives Int(12) plus 4, which is 16.
            If TeamList.Item(i).CurrentPrestige +
                    TeamList.Item(i).HistoricalPrestige <> -10 Then
                TeamList.Item(i).HistoricalPrestige = Int(TeamList.Item(i).HistoricalPrestige / 80 * 75) + temp
                TeamList.Item(i).CurrentPrestige = Int(TeamList.Item(i).CurrentPrestige / 20 * 15) + temp
            End If
        Next i

        For i = 1 To ConferenceList.Count
            ' The conference with abbreviation "Ind" gets prestige 0. Every other conference is
            ' rated from its members' combined prestige.
            If ConferenceList.Item(i).GetConfAbbrev = "Ind" Then
                ConferenceList.Item(i).Prestige = 0
            Else
                ' Clearing all 16 slots keeps values from the previous conference out when this
                ' one has fewer teams.
                For ii = 1 To 16
                    lTeamIDArr(ii) = 0
                Next ii
                For ii = 1 To ConferenceList.Item(i).NumTeams
                    lTeamIDArr(ii) = TeamList.Item(ConferenceList.Item(i).GetTeams(ii)).CurrentPrestige +
                        TeamList.Item(ConferenceList.Item(i).GetTeams(ii)).HistoricalPrestige
                Next ii
                ' A bubble sort puts the combined values in descending order across slots 1 to
                ' NumTeams, so slots 1 to 5 hold the five best.
                For ii = 1 To ConferenceList.Item(i).NumTeams
                    For iii = 1 To ConferenceList.Item(i).NumTeams - 1
                        If lTeamIDArr(iii) < lTeamIDArr(iii + 1) Then
                            temp = lTeamIDArr(iii)
                            lTeamIDArr(iii) = lTeamIDArr(iii + 1)
                            lTeamIDArr(iii + 1) = temp
                        End If
                    Next iii
                Next ii
                ' The top five are averaged and weighted at 80 percent. A total of 400 averages
                ' 80, and Int(80 / 100 * 80) gives 64.
                temp = 0
                For ii = 1 To 5
                    temp = temp + lTeamIDArr(ii)
                Next ii
                temp = Int((temp / 5) / 100 * 80)
                ConferenceList.Item(i).Prestige = temp
                temp = 0
                For ii = 6 To ConferenceList.Item(i).NumTeams
                    temp = temp + lTeamIDArr(ii)
                Next ii
                ' Weighs the rest of the conference at 20 percent. Only slots 6 onward count, so a
                ' conference of exactly five teams skips this and adds nothing. With fewer than
                ' five teams, the empty top slots count as zero.
                If ConferenceList.Item(i).NumTeams <> 5 Then temp = Int((temp / (ConferenceList.Item(i).NumTeams - 5)) / 100 * 20)
                ' The two weighted parts are added, then the sum is raised by 10 percent and
                ' truncated. For example, 64 from the top five plus 10 from three more teams
                ' totalling 150 (average 50, times 20 percent) gives 74, and Int(74 * 1.1) =
                ' Int(81.4) = 81.
                ConferenceList.Item(i).Prestige = ConferenceList.Item(i).Prestige + temp
                ConferenceList.Item(i).Prestige = Int(ConferenceList.Item(i).Prestige * 1.1)
            End If
        Next i

        Dim c As clsCoach
        ' For each coach with a mentor, the coach's UniqueCID is written into the first free
        ' protege slot (value 0) among the mentor's slots 1 to 100, and Mentor serves as the index
        ' into CoachList. Setting ii to 100 makes Next step past the bound and end the scan. If
        ' all 100 slots are taken, nothing is stored.
        For i = 1 To CoachList.Count
            If CoachList.Item(i).Mentor > 0 Then
                For ii = 1 To 100
                    c = CoachList.Item(CoachList.Item(i).Mentor)
                    If c.GetProteges(ii) = 0 Then
                        c.SetProteges(CoachList.Item(i).UniqueCID, ii)
                        ii = 100
                    End If
                    c = Nothing
                Next ii
            End If
        Next i

        ' Coach slots 2 to 4 of each team then get the head coach's UniqueCID as their mentor.
        ' This runs after the protege pass, so these links are not written into the head coach's
        ' protege slots here.
        For i = 1 To TeamList.Count
            For ii = 2 To 4
                CoachList.Item(TeamList.Item(i).GetCoachID(ii)).Mentor = CoachList.Item(TeamList.Item(i).GetCoachID(1)).UniqueCID
            Next ii
        Next i

        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        ' Each human coach gets a mailbox database named from the first and last name plus .coa in
        ' the save folder, copied from user.dat. Two human coaches with the same full name
        ' therefore resolve to the same file. Its tables come from default.dat, with SeasonPrev
        ' stored as ConfPrev.
        For i = 1 To CoachList.Count
            If CoachList.Item(i).IsHuman = True Then
                FileCopy(My.Application.Info.DirectoryPath & "\user.dat", My.Application.Info.DirectoryPath & "\saves\" & frmCreate.txtSaveName.Text & "\" & CoachList.Item(i).GetFirstName & " " & CoachList.Item(i).GetLastName & ".coa")
                dbPath = My.Application.Info.DirectoryPath & "\saves\" & frmCreate.txtSaveName.Text & "\" & CoachList.Item(i).GetFirstName & " " & CoachList.Item(i).GetLastName & ".coa"
                db = DAODBEngine_definst.OpenDatabase(dbPath, True, False, vbNullString & ";pwd=YOUR_DB_PASSWORD")
                db2 = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\default.dat")
                db2.Execute("SELECT [CoachNotes].*INTO[CoachNotes]IN " & Chr(34) & dbPath & Chr(34) & " FROM [CoachNotes]")
                db2.Execute("SELECT [Emails].*INTO[Emails]IN " & Chr(34) & dbPath & Chr(34) & " FROM [Emails]")
                db2.Execute("SELECT [RecruitNotes].*INTO[RecruitNotes]IN " & Chr(34) & dbPath & Chr(34) & " FROM [RecruitNotes]")
                db2.Execute("SELECT [RecruitSkills].*INTO[RecruitSkills]IN " & Chr(34) & dbPath & Chr(34) & " FROM [RecruitSkills]")
                db2.Execute("SELECT [Scouted].*INTO[Scouted]IN " & Chr(34) & dbPath & Chr(34) & " FROM [Scouted]")
                db2.Execute("SELECT [ScoutReport].*INTO[ScoutReport]IN " & Chr(34) & dbPath & Chr(34) & " FROM [ScoutReport]")
                db2.Execute("SELECT [SeasonPrev].*INTO[ConfPrev]IN " & Chr(34) & dbPath & Chr(34) & " FROM [SeasonPrev]")
                ' Both handles close for each coach, so every pass reopens default.dat.
                db2.Close()
                db.Close()
            End If
        Next i

        ' The commissioner file commish.coa is created unconditionally, for single player leagues
        ' too. It keeps SeasonPrev under its own name and also receives RecClass, TransferPrev and
        ' CampPrev.
        FileCopy(My.Application.Info.DirectoryPath & "\user.dat", My.Application.Info.DirectoryPath & "\saves\" & frmCreate.txtSaveName.Text & "\commish.coa")
        dbPath = My.Application.Info.DirectoryPath & "\saves\" & frmCreate.txtSaveName.Text & "\commish.coa"
        db = DAODBEngine_definst.OpenDatabase(dbPath, True, False, vbNullString & ";pwd=YOUR_DB_PASSWORD")
        db2 = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\default.dat")
        db2.Execute("SELECT [CoachNotes].*INTO[CoachNotes]IN " & Chr(34) & dbPath & Chr(34) & " FROM [CoachNotes]")
        db2.Execute("SELECT [Emails].*INTO[Emails]IN " & Chr(34) & dbPath & Chr(34) & " FROM [Emails]")
        db2.Execute("SELECT [SeasonPrev].*INTO[SeasonPrev]IN " & Chr(34) & dbPath & Chr(34) & " FROM [SeasonPrev]")
        db2.Execute("SELECT [RecClass].*INTO[RecClass]IN " & Chr(34) & dbPath & Chr(34) & " FROM [RecClass]")
        db2.Execute("SELECT [TransferPrev].*INTO[TransferPrev]IN " & Chr(34) & dbPath & Chr(34) & " FROM [TransferPrev]")
        db2.Execute("SELECT [CampPrev].*INTO[CampPrev]IN " & Chr(34) & dbPath & Chr(34) & " FROM [CampPrev]")
        db2.Close()
        db.Close()

        ' Multiplayer leagues seed the commissioner mailbox with a welcome row on day 0 and a day
        ' 1 row of type reportsrun, then fill the human coaches' mailboxes.
        If League.IsMPLeague = True Then
            'set up email box
            dbPath = My.Application.Info.DirectoryPath & "\saves\" & frmCreate.txtSaveName.Text & "\commish.coa"
            ' The commissioner file is reopened here because it was closed right after its tables
            ' were copied.
            db = DAODBEngine_definst.OpenDatabase(dbPath, True, False, vbNullString & ";pwd=YOUR_DB_PASSWORD")
            ' Opening the table by name gives a recordset that accepts AddNew, and each Update
            ' commits one row. TeamID is not set on the commissioner rows, so it keeps the table's
            ' default.
            rst = db.OpenRecordset("Emails")
            rst.AddNew()
            rst.Fields("From").Value = "DDS:CB2 Developer"
            rst.Fields("Subject").Value = "Welcome To DDS: College Basketball 2!"
            rst.Fields("Message").Value = "Welcome to Draft Day Sports: College Basketball 2. This email box is only accessible by you, the association commissioner, and will be used to help advance your association along in certain stages. You will see options in the boxes below. Make sure that your owners are always using the latest file to send in export files." & vbNewLine & vbNewLine &
            "Here's to a successful association!" & vbNewLine & vbNewLine & vbNewLine &
                "Bravelix Velrelin" & vbNewLine & "Developer of Draft Day Sports: College Basketball 2"
            rst.Fields("Day").Value = 0
            rst.Fields("CoachID").Value = 0
            rst.Fields("ActionNeeded").Value = 0
            rst.Fields("ActionTaken").Value = 0
            rst.Fields("Read").Value = 0
            rst.Fields("Player").Value = 0
            rst.Fields("Type").Value = "welcome"
            rst.Update()
            rst.AddNew()
            rst.Fields("From").Value = "DDS:CB2 Developer"
            rst.Fields("Subject").Value = "Recruiting Services Session"
            rst.Fields("Message").Value = "As Commissioner you have the ability to advance through the season by using the icons above. Remember that if you are running a MultiPlayer league make sure you have imported all the team files prior to running any processes or stages during the season. If this is a single player league you can advance through all the stages without entering the commissioner's office." & vbNewLine & vbNewLine &
                    "To run the report purchasing stage click the >> button above."
            rst.Fields("Day").Value = 1
            rst.Fields("CoachID").Value = 0
            rst.Fields("ActionNeeded").Value = 0
            rst.Fields("ActionTaken").Value = 0
            rst.Fields("Read").Value = 0
            rst.Fields("Player").Value = 0
            rst.Fields("Type").Value = "reportsrun"
            rst.Update()
            rst.Close()
            db.Close()
            For i = 1 To CoachList.Count
                If CoachList.Item(i).IsHuman = True Then
                    dbPath = My.Application.Info.DirectoryPath & "\saves\" & frmCreate.txtSaveName.Text & "\" & CoachList.Item(i).GetFirstName & " " & CoachList.Item(i).GetLastName & ".coa"
                    db = DAODBEngine_definst.OpenDatabase(dbPath, True, False, vbNullString & ";pwd=YOUR_DB_PASSWORD")
                    rst = db.OpenRecordset("Emails")
                    rst.AddNew()
                    rst.Fields("From").Value = "DDS:CB2 Developer"
                    rst.Fields("Subject").Value = "Welcome To DDS: College Basketball 2!"
                    rst.Fields("Message").Value = "Welcome to Draft Day Sports: College Basketball 2. Be sure to check your email box often as you will receive news and information about your players and recruits and also may have special situations to deal with which will be handled by you making a selection from the boxes below." & vbNewLine & vbNewLine &
                    "Good luck to you in your coaching career!" & vbNewLine & vbNewLine & vbNewLine &
                    "Bravelix Velrelin" & vbNewLine & "Developer of Draft Day Sports: College Basketball 2"
                    rst.Fields("Day").Value = 0
                    ' Each human coach gets a day 0 welcome row tagged with its CoachID and
                    ' TeamID.
                    rst.Fields("CoachID").Value = CoachList.Item(i).CoachID
                    rst.Fields("ActionNeeded").Value = 0
                    rst.Fields("ActionTaken").Value = 0
                    rst.Fields("Read").Value = 0
                    rst.Fields("Player").Value = 0
                    rst.Fields("TeamID").Value = CoachList.Item(i).TeamID
                    rst.Fields("Type").Value = "welcome"
                    rst.Update()
                    ' Only coaches with a team (TeamID above 0) and Level 1 also get the day 1
                    ' budget, scheduling and scouting rows.
                    If CoachList.Item(i).TeamID > 0 And CoachList.Item(i).Level = 1 Then
                        rst.AddNew()
                        rst.Fields("From").Value = "Athletic Director"
                        rst.Fields("Subject").Value = "Basketball Budget For The " & League.SeasonID & " Season"
                        ' The multiplayer budget text quotes both OrigBudget and CurrentBudget.
                        ' Format with "0,000" groups thousands, so 1250000 shows as 1,250,000.
                        rst.Fields("Message").Value = "Coach - the budget has been set this year at $" & Format(TeamList.Item(CoachList.Item(i).TeamID).OrigBudget, "0,000") & " Assistant coach salaries come off the top leaving you with " & Format(TeamList.Item(CoachList.Item(i).TeamID).CurrentBudget, "0,000") & " that you can spend on any recruiting tools or activities you want. On screens where the budget is shown you will be seeing your entire budget for the year so plan carefully and don't spend it all at once. You can always check on your budget by going to the Team Info screen."
                        rst.Fields("Day").Value = 1
                        rst.Fields("CoachID").Value = CoachList.Item(i).CoachID
                        rst.Fields("ActionNeeded").Value = 0
                        rst.Fields("ActionTaken").Value = 0
                        rst.Fields("Read").Value = 0
                        rst.Fields("Player").Value = 0
                        rst.Fields("TeamID").Value = CoachList.Item(i).TeamID
                        rst.Fields("Type").Value = "budget"
                        rst.Update()
                        rst.AddNew()
                        rst.Fields("From").Value = "Athletic Director"
                        rst.Fields("Subject").Value = "Scheduling Notice"
                        rst.Fields("Message").Value = "Coach - just wanted to let you know that I'm in the preliminary stages of putting together our non-conference schedule for this season. If you have any input on the type of schedule you want feel free to call me using the office phone. Just do it before the end of August please. Once the schedule is set you will be able to make some changes to it but this is your chance for the most input."
                        rst.Fields("Day").Value = 1
                        rst.Fields("CoachID").Value = CoachList.Item(i).CoachID
                        rst.Fields("ActionNeeded").Value = 0
                        rst.Fields("ActionTaken").Value = 0
                        rst.Fields("Read").Value = 0
                        rst.Fields("Player").Value = 0
                        rst.Fields("TeamID").Value = CoachList.Item(i).TeamID
                        rst.Fields("Type").Value = "schedule reminder"
                        rst.Update()
                        rst.AddNew()
                        rst.Fields("From").Value = "Scouting Services"
                        rst.Fields("Subject").Value = "Purchase Your " & League.SeasonID & " Scouting Reports"
                        rst.Fields("Message").Value = "Well coach, it's time for another exciting season and we all know how important getting good recruits to your school is. You don't want to be a step behind on all the recruits do you? Well you no longer have to be with our recruiting reports." & vbNewLine & vbNewLine &
                            "There are six different reports you can purchase - we have one for each region and a national report that gives you the top 150 recruits! Each report offers two levels of information : the basic report lists the prospects and whether or not your school is on their radar and in the Gold Edition reports we rank and rate each player to help you waste less time in recruiting." & vbNewLine & vbNewLine &
                            "Click the button above labeled 'buy reports' to select the reports you wish to purchase. You can purchase as many as you like or none at all." & vbNewLine & vbNewLine &
                            "After you have made your selection(s) on the next screen you will have a chance to export your selections to a file. You will need to email the file to the association commissioner."
                        rst.Fields("Day").Value = 1
                        rst.Fields("CoachID").Value = CoachList.Item(i).CoachID
                        rst.Fields("ActionNeeded").Value = 0
                        rst.Fields("ActionTaken").Value = 0
                        rst.Fields("Read").Value = 0
                        rst.Fields("Player").Value = 0
                        rst.Fields("TeamID").Value = CoachList.Item(i).TeamID
                        rst.Fields("Type").Value = "reports"
                        rst.Update()
                    End If
                    rst.Close()
                    db.Close()
                End If
            Next i
        Else
            ' Single player leagues skip the commissioner rows. Each human coach gets the same set
            ' of rows with longer texts, and the budget text quotes only OrigBudget.
            For i = 1 To CoachList.Count
                If CoachList.Item(i).IsHuman = True Then
                    dbPath = My.Application.Info.DirectoryPath & "\saves\" & frmCreate.txtSaveName.Text & "\" & CoachList.Item(i).GetFirstName & " " & CoachList.Item(i).GetLastName & ".coa"
                    db = DAODBEngine_definst.OpenDatabase(dbPath, True, False, vbNullString & ";pwd=YOUR_DB_PASSWORD")
                    rst = db.OpenRecordset("Emails")
                    rst.AddNew()
                    rst.Fields("From").Value = "DDS:CB2 Developer"
                    rst.Fields("Subject").Value = "Welcome To DDS: College Basketball 2!"
                    rst.Fields("Message").Value = "Welcome to Draft Day Sports: College Basketball 2. Be sure to check your email box often as you will receive news and information about your players and recruits and also may have special situations to deal with which will be handled by you making a selection from the boxes below. You can use the Options button at the top to turn on AI support in game areas." & vbNewLine & vbNewLine &
                   "You will also notice a >> icon become active at points during the offseason. When it is active you must use that button to activate the recruiting actions for the week (if applicable) and advance to the next week." & vbNewLine & vbNewLine &
                   "Good luck to you in your coaching career!" & vbNewLine & vbNewLine & vbNewLine &
                   "Bravelix Velrelin" & vbNewLine & "Developer of Draft Day Sports: College Basketball 2"
                    rst.Fields("Day").Value = 0
                    rst.Fields("CoachID").Value = CoachList.Item(i).CoachID
                    rst.Fields("ActionNeeded").Value = 0
                    rst.Fields("ActionTaken").Value = 0
                    rst.Fields("Read").Value = 0
                    rst.Fields("Player").Value = 0
                    rst.Fields("TeamID").Value = CoachList.Item(i).TeamID
                    rst.Fields("Type").Value = "welcome"
                    rst.Update()
                    If CoachList.Item(i).TeamID > 0 And CoachList.Item(i).Level = 1 Then
                        rst.AddNew()
                        rst.Fields("From").Value = "Athletic Director"
                        rst.Fields("Subject").Value = "Basketball Budget For The " & League.SeasonID & " Season"
                        rst.Fields("Message").Value = "Coach - the budget has been set this year at $" & Format(TeamList.Item(CoachList.Item(i).TeamID).OrigBudget, "0,000") & " Assistant coach salaries come off the top and the rest you can spend on any recruiting tools or activities you want. On screens where the budget is shown you will be seeing your entire budget for the year so plan carefully and don't spend it all at once. You can always check on your budget by going to the Team Info screen."
                        rst.Fields("Day").Value = 1
                        rst.Fields("CoachID").Value = CoachList.Item(i).CoachID
                        rst.Fields("ActionNeeded").Value = 0
                        rst.Fields("ActionTaken").Value = 0
                        rst.Fields("Read").Value = 0
                        rst.Fields("Player").Value = 0
                        rst.Fields("TeamID").Value = CoachList.Item(i).TeamID
                        rst.Fields("Type").Value = "budget"
                        rst.Update()
                        rst.AddNew()
                        rst.Fields("From").Value = "Athletic Director"
                        rst.Fields("Subject").Value = "Scheduling Notice"
                        rst.Fields("Message").Value = "Coach - just wanted to let you know that I'm in the preliminary stages of putting together our non-conference schedule for this season. If you have any input on the type of schedule you want feel free to call me using the office phone. Just do it before the end of August please. Once the schedule is set you will be able to make some changes to it but this is your chance for the most input."
                        rst.Fields("Day").Value = 1
                        rst.Fields("CoachID").Value = CoachList.Item(i).CoachID
                        rst.Fields("ActionNeeded").Value = 0
                        rst.Fields("ActionTaken").Value = 0
                        rst.Fields("Read").Value = 0
                        rst.Fields("Player").Value = 0
                        rst.Fields("TeamID").Value = CoachList.Item(i).TeamID
                        rst.Fields("Type").Value = "schedule reminder"
                        rst.Update()
                        rst.AddNew()
                        rst.Fields("From").Value = "Scouting Services"
                        rst.Fields("Subject").Value = "Purchase Your " & League.SeasonID & " Scouting Reports"
                        rst.Fields("Message").Value = "Well coach, it's time for another exciting season and we all know how important getting good recruits to your school is. Here's your chance to get the information your rivals are getting!" & vbNewLine & vbNewLine &
                            "You don't want to be a step behind on all the recruits do you? Well you no longer have to with our recruiting reports. There are six different reports you can purchase - we have one for each region and a national blockbuster report that gives you the top 150 recruits all in one report! Each report offers two levels of information. For a nominal fee you can receive our basic report which lists the prospects and whether or not your school is on their radar or you can purchase our Gold Edition reports where we rank and rate each player to help you waste less time in recruiting." & vbNewLine & vbNewLine &
                            "Whether you select the basic or Gold Edition reports we know this is information your team cannot be without so please follow the button below here to select the reports you wish to purchase. You can purchase as many as you like or none at all but is that a chance you want to take?"
                        rst.Fields("Day").Value = 1
                        rst.Fields("CoachID").Value = CoachList.Item(i).CoachID
                        rst.Fields("ActionNeeded").Value = 0
                        rst.Fields("ActionTaken").Value = 0
                        rst.Fields("Read").Value = 0
                        rst.Fields("Player").Value = 0
                        rst.Fields("TeamID").Value = CoachList.Item(i).TeamID
                        rst.Fields("Type").Value = "reports"
                        rst.Update()
                    End If
                    rst.Close()
                    db.Close()
                End If
            Next i
        End If
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        ' Every .coa file in the save's folder, named by League.GetSaveName, is copied up into the
        ' saves folder itself, replacing any files of the same name there.
        Filename = "*.coa"
        daypath = My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\"
        defaultpath = Dir$(daypath & Filename)
        Do While defaultpath <> vbNullString
            FileCopy(daypath & defaultpath, My.Application.Info.DirectoryPath & "\saves\" & defaultpath)
            defaultpath = Dir$()
        Loop

        ' Single player leagues rate players only for human-owned teams, while multiplayer leagues
        ' rate every team. Each call passes the team's ID twice.
        If League.IsMPLeague = False Then
            For i = 1 To League.NumTeams
                If TeamList.Item(i).HumanOwned = True Then
                    RatePlayers(TeamList.Item(i).TeamID, TeamList.Item(i).TeamID)
                End If
            Next i
        Else
            For i = 1 To League.NumTeams
                RatePlayers(TeamList.Item(i).TeamID, TeamList.Item(i).TeamID)
            Next i
        End If
        ' Classes are ranked after all the rating calls have run.
        RankClasses()
        saveName = League.GetSaveName
        ' The binary save is written beside the save folder as the save name plus .cbb.
        StoreBinary(My.Application.Info.DirectoryPath & "\saves\" & saveName & ".cbb")
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()
        ' The save folder's career.cbb still holds the template copied at the start. It is deleted
        ' and replaced by working.cbb, which now carries the copied roster tables. Kill raises an
        ' error if that file is missing.
        Kill(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\career.cbb")
        FileCopy(My.Application.Info.DirectoryPath & "\saves\working.cbb", My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\career.cbb")
        ' The load form opens first, then the creation forms, the popup and this form close.
        frmLoadLeague.Show()
        frmCreate.Close()
        frmCreate2.Close()
        frmCreate3.Close()
        frmPopup.Close()
        Me.Close()

    End Sub

End Class
