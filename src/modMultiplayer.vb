''' <summary>
''' Exchanges one team's multiplayer state as small binary record files, passed either through the
''' league's FTP site or by hand from a local folder. Each Create routine fills one of the
''' structures at the bottom, mostly from the loaded team, and writes it with FilePut under
''' Multiplayer\&lt;save name&gt;. It then either uploads and deletes the file or keeps it and shows
''' its path, depending on whether the FTP site is "none". Each Read routine looks for a team's file
''' in that same folder, checks the record's team ID (and, for rosters and transfers, the game date)
''' before copying values back into the game objects, and then deletes the file. DownloadFiles
''' fetches a named file into that folder and removes the server copy, so a remote file must be
''' downloaded before a Read routine can find it; every Create and Read routine uses file number 7
''' and closes it before returning.
''' </summary>
Module modMultiplayer

    ''' <summary>
    ''' Writes the loaded team's twelve report flags to ScoutReports&lt;team&gt;.rep;
    ''' ReadReportsBinary restores the same record for that team ID.
    ''' </summary>
    Sub CreateReportsBinary()
        Dim s1 As String
        Dim sendFile As String
        Dim sDir As String
        Dim sTeamID As String
        Dim f1ID As Short
        Dim i As Short
        Dim recReport As Report_Type
        Dim LoggedFile As String
        Dim LoggedDate As String

        f1ID = League.TeamLoaded
        sTeamID = CStr(f1ID)

        ' Dir with vbDirectory returns "" when the folder is absent, so the Multiplayer folder and
        ' then the per-save subfolder are each created only on first use; every Create routine
        ' opens with these same two steps.
        s1 = Dir(My.Application.Info.DirectoryPath & "\Multiplayer", vbDirectory)
        If s1 = "" Then MkDir(My.Application.Info.DirectoryPath & "\Multiplayer\")

        sDir = My.Application.Info.DirectoryPath & "\Multiplayer\" & League.GetSaveName()
        s1 = Dir(sDir, vbDirectory)
        If s1 = "" Then MkDir(sDir & "\")


        ' sDir becomes the full local path while sendFile keeps only the bare name, because the
        ' FTP target is built from the site string plus that name alone.
        sDir = sDir & "\ScoutReports" & sTeamID & ".rep"
        sendFile = "ScoutReports" & sTeamID & ".rep"

        FileOpen(7, sDir, OpenMode.Binary, OpenAccess.Write)
        ' Initialize sizes Report to indices 0 through 12; only 1 through 12 are filled, so slot 0
        ' stays False in the file.
        recReport.Initialize()
        '**Lets fill our user defined type with the appropriate data before we write to our file...
        recReport.TeamID = f1ID
        For i = 1 To 12
            recReport.Report(i) = TeamList.Item(f1ID).GetRecReport(i)
        Next i

        FilePut(7, recReport)
        FileClose(7)

        ' Only the exact string "none" selects local mode. UploadFiles handles a WebException
        ' itself and does not rethrow it, so Kill runs whether or not the upload got through; in
        ' local mode the file is kept for the user to pass on.
        If League.GetFTPSite() <> "none" Then
            LoggedFile = sDir
            LoggedDate = sendFile
            UploadFiles(LoggedFile, LoggedDate)
            Kill(sDir)
        Else
            MsgBox("Your team multiplayer file has been saved here: " & sDir & ".")
        End If

    End Sub
    ''' <summary>
    ''' Same flow as the report file, for the loaded team's eight camp-visit flags in
    ''' Camps&lt;team&gt;.tra.
    ''' </summary>
    Sub CreateTravelBinary()

        Dim s1 As String
        Dim sendFile As String
        Dim sDir As String
        Dim sTeamID As String
        Dim f1ID As Short
        Dim i As Short
        Dim recCamp As Camp_Type
        Dim LoggedFile As String
        Dim LoggedDate As String

        f1ID = League.TeamLoaded
        sTeamID = CStr(f1ID)

        s1 = Dir(My.Application.Info.DirectoryPath & "\Multiplayer", vbDirectory)
        If s1 = "" Then MkDir(My.Application.Info.DirectoryPath & "\Multiplayer\")

        sDir = My.Application.Info.DirectoryPath & "\Multiplayer\" & League.GetSaveName()
        s1 = Dir(sDir, vbDirectory)
        If s1 = "" Then MkDir(sDir & "\")


        sDir = sDir & "\Camps" & sTeamID & ".tra"
        sendFile = "Camps" & sTeamID & ".tra"

        FileOpen(7, sDir, OpenMode.Binary, OpenAccess.Write)
        ' Camp gets indices 0 through 8; the loop fills 1 through 8 and slot 0 stays False.
        recCamp.Initialize()
        recCamp.TeamID = f1ID
        For i = 1 To 8
            recCamp.Camp(i) = TeamList.Item(f1ID).GetCampVisit(i)
        Next i

        FilePut(7, recCamp)
        FileClose(7)

        If League.GetFTPSite() <> "none" Then
            LoggedFile = sDir
            LoggedDate = sendFile
            UploadFiles(LoggedFile, LoggedDate)
            Kill(sDir)
        Else
            MsgBox("Your team multiplayer file has been saved here: " & sDir & ".")
        End If
    End Sub
    ''' <summary>
    ''' Writes two records back to back to Team&lt;team&gt;.tem: first the loaded coach's game
    ''' settings as NPData_Type, then the team's roster and recruiting state as RosterData_Type.
    ''' ReadRosterBinary reads them in this same order, so the order of the two FilePut calls must
    ''' not change.
    ''' </summary>
    Sub CreateRosterBinary()

        Dim s1 As String
        Dim r1 As NPData_Type
        Dim r2 As RosterData_Type
        Dim i As Short
        Dim coach As clsCoach
        Dim Team As clsTeam
        Dim Player As clsPlayer
        Dim j As Short
        Dim a As Short
        Dim f1ID As Short

        Dim sDir As String
        Dim sTeamID As String

        Dim LoggedFile As String
        Dim LoggedDate As String


        f1ID = League.TeamLoaded
        sTeamID = CStr(f1ID)

        s1 = Dir(My.Application.Info.DirectoryPath & "\Multiplayer", vbDirectory)
        If s1 = "" Then MkDir(My.Application.Info.DirectoryPath & "\Multiplayer\")

        sDir = My.Application.Info.DirectoryPath & "\Multiplayer\" & League.GetSaveName()
        s1 = Dir(sDir, vbDirectory)
        If s1 = "" Then MkDir(sDir & "\")

        sDir = sDir & "\Team" & sTeamID & ".tem"
        LoggedDate = "Team" & sTeamID & ".tem"


        FileOpen(7, sDir, OpenMode.Binary, OpenAccess.Write)

        ' Day and NPID travel with the coach settings so that the reader can reject a file from
        ' another game date, or one naming a coach who is no longer on that team.
        r1.Day = League.GameDate
        r1.Team = f1ID
        r1.NPID = League.CoachLoaded
        coach = CoachList.Item(League.CoachLoaded)
        With r1
            .Rotation = coach.Rotation
            .PlayerPref = coach.PlayerPref
            .FullCtD = coach.FullCtD
            .ZoneD = coach.ZoneD
            .DefIntesity = coach.DefIntesity
            .CrashDefReb = coach.CrashDefReb
            .CrashOffReb = coach.CrashOffReb
            .OffPace = coach.OffPace
        End With
        coach = Nothing
        FilePut(7, r1)

        ' Initialize has to run before any element is set, because the arrays of RosterData_Type
        ' are Nothing until it sizes them.
        r2.Initialize()
        r2.Day = League.GameDate
        r2.TeamID = f1ID
        Team = TeamList.Item(f1ID)
        With r2
            .NumPlayers = Team.NumPlayers
            .NumRedshirt = Team.NumRedshirt
        End With

        For i = 1 To 15
            r2.DepthChart(i) = Team.GetDepthChart(i)
            r2.CurrentPlayers(i) = Team.GetCurrentPlayers(i)
        Next i
        ' Both matrices are copied 5 by 22 starting at index 1, which matches the ReDim bounds in
        ' Initialize.
        For a = 1 To 5
            For j = 1 To 22
                r2.SubMatrix(a, j) = Team.GetSubMatrix(a, j)
                r2.LockedMatrix(a, j) = Team.GetLockedMatrix(a, j)
            Next j
        Next a
        With r2
            .PressOpt = Team.PressOpt
            .TransOff = Team.TransOff
            .NormalOff = Team.NormalOff
        End With

        For i = 1 To 10
            r2.OffenseSets(i) = Team.GetOffenseSets(i)
            r2.DefenseSets(i) = Team.GetDefenseSets(i)
        Next i
        With r2
            .OffFocus = Team.OffFocus
            .OffPace = Team.OffPace
        End With

        'Miscellaneous Variables
        For i = 1 To 3
            r2.AssignedCoach(i) = Team.GetAssignedCoach(i)
        Next i
        For i = 1 To 20
            r2.PracticeSet(i) = Team.GetPracticeSet(i)
        Next i
        For i = 1 To 50
            r2.CallList(i) = Team.GetCallList(i)
            r2.WatchList(i) = Team.GetWatchList(i)
        Next i
        For i = 1 To 10
            r2.GameTapes(i) = Team.GetGameTapes(i)
        Next i
        For i = 1 To 3
            r2.ScoutLive(i) = Team.GetScoutLive(i)
            r2.Hosting(i) = Team.GetHosting(i)
        Next i
        For i = 1 To 4
            r2.Visiting(i) = Team.GetVisiting(i)
            r2.VisitPitch(i) = Team.GetVisitPitch(i)
        Next i

        ' o counts the offers found. Each offered recruit is stored by its position in
        ' RecruitList, not by a player ID, and the reader uses the value as a RecruitList index.
        ' For example, offers to the recruits at positions 4 and 9 give OfferedScholarship(1) = 4
        ' and OfferedScholarship(2) = 9, with the rest left 0.
        Dim o As Short
        o = 0
        ' Zeroing first leaves unused slots at 0, which the reader skips through its
        ' greater-than-zero test.
        For i = 1 To 15
            r2.OfferedScholarship(i) = 0
        Next i
        For i = 1 To RecruitList.Count()
            If RecruitList.Item(i).GetScholarshipOffer(Team.TeamID) Then
                o += 1
                r2.OfferedScholarship(o) = i
            End If
        Next i


        'Local Variables
        r2.CurrentBudget = Team.CurrentBudget
        r2.Schedule = Team.ScheduleLevel


        Team = Nothing

        'Teamlist Index
        For i = 1 To 15
            ' Only occupied slots get a RosterPlayers entry; an empty slot keeps a default entry
            ' with PlayerID 0, which the reader ignores.
            If TeamList.Item(f1ID).GetCurrentPlayers(i) > 0 Then
                Player = PlayerList.Item(TeamList.Item(f1ID).GetCurrentPlayers(i))
                r2.RosterPlayers(i).PlayerID = Player.PlayerID
                r2.RosterPlayers(i).DepthPG = Player.DepthPG
                r2.RosterPlayers(i).DepthSG = Player.DepthSG
                r2.RosterPlayers(i).DepthSF = Player.DepthSF
                r2.RosterPlayers(i).DepthPF = Player.DepthPF
                r2.RosterPlayers(i).DepthC = Player.DepthC
                r2.RosterPlayers(i).Redshirt = Player.Redshirt
                r2.RosterPlayers(i).SubOut = Player.SubOut
                Player = Nothing
            End If
        Next i

        ' r2 follows r1 directly at the current file position, which is where the reader's second
        ' FileGet expects it.
        FilePut(7, r2)
        FileClose(7)
        '***********************************************
        If League.GetFTPSite() <> "none" Then
            LoggedFile = sDir
            UploadFiles(LoggedFile, LoggedDate)
            Kill(sDir)
        Else
            MsgBox("Your team multiplayer file has been saved here: " & sDir & ".")
        End If
    End Sub
    ''' <summary>
    ''' Unlike the other files, this one is named by the coach ID, not the team ID. It records both
    ''' the coach and the team passed in by the caller, and no other game state.
    ''' </summary>
    Sub CreateHeadCoachBinary(iCoachID As Short, iApplyTeam As Short)

        Dim s1 As String
        Dim headCoachRec As HeadCoach_Type

        Dim sDir As String
        Dim sTeamID As String

        Dim LoggedFile As String
        Dim LoggedDate As String


        sTeamID = CStr(iCoachID)

        s1 = Dir(My.Application.Info.DirectoryPath & "\Multiplayer", vbDirectory)
        If s1 = "" Then MkDir(My.Application.Info.DirectoryPath & "\Multiplayer\")

        sDir = My.Application.Info.DirectoryPath & "\Multiplayer\" & League.GetSaveName()
        s1 = Dir(sDir, vbDirectory)
        If s1 = "" Then MkDir(sDir & "\")

        sDir = sDir & "\HeadCoach" & sTeamID & ".hco"
        LoggedDate = "HeadCoach" & sTeamID & ".hco"


        FileOpen(7, sDir, OpenMode.Binary, OpenAccess.Write)

        headCoachRec.CoachID = iCoachID
        headCoachRec.TeamID = iApplyTeam
        FilePut(7, headCoachRec)

        FileClose(7)
        '***********************************************
        If League.GetFTPSite() <> "none" Then
            LoggedFile = sDir
            UploadFiles(LoggedFile, LoggedDate)
            Kill(sDir)
        Else
            MsgBox("Your team multiplayer file has been saved here: " & sDir & ".")
        End If
    End Sub
    ''' <summary>
    ''' Writes the loaded team's four assistant-coach offer slots (coach, salary, years) to
    ''' AsstCoach&lt;team&gt;.aco.
    ''' </summary>
    Sub CreateAsstCoachBinary()

        Dim s1 As String
        Dim i As Short
        Dim acoa As AsstCoach_Type
        Dim f1ID As Short

        Dim sDir As String
        Dim sTeamID As String

        Dim LoggedFile As String
        Dim LoggedDate As String


        f1ID = League.TeamLoaded
        sTeamID = CStr(f1ID)

        s1 = Dir(My.Application.Info.DirectoryPath & "\Multiplayer", vbDirectory)
        If s1 = "" Then MkDir(My.Application.Info.DirectoryPath & "\Multiplayer\")

        sDir = My.Application.Info.DirectoryPath & "\Multiplayer\" & League.GetSaveName()
        s1 = Dir(sDir, vbDirectory)
        If s1 = "" Then MkDir(sDir & "\")


        sDir = sDir & "\AsstCoach" & sTeamID & ".aco"
        LoggedDate = "AsstCoach" & sTeamID & ".aco"

        FileOpen(7, sDir, OpenMode.Binary, OpenAccess.Write)

        'Teamlist Index
        acoa.Initialize()
        acoa.TeamID = f1ID
        For i = 1 To 4
            ' A slot is copied only when it names a coach whose TeamID is still 0. Any other case
            ' writes three zeros, and the reader then clears that slot. For example, an offer to
            ' coach 12, who has since joined team 5, is sent as 0, 0, 0.
            If TeamList.Item(f1ID).GetCoachOffering(i) > 0 Then
                If CoachList.Item(TeamList.Item(f1ID).GetCoachOffering(i)).TeamID = 0 Then
                    acoa.CoachOffering(i) = TeamList.Item(f1ID).GetCoachOffering(i)
                    acoa.CoachOfferSalary(i) = TeamList.Item(f1ID).GetCoachOfferSalary(i)
                    acoa.CoachOfferYears(i) = TeamList.Item(f1ID).GetCoachOfferYears(i)
                Else ' Offer has been filled by another team
                    acoa.CoachOffering(i) = 0
                    acoa.CoachOfferSalary(i) = 0
                    acoa.CoachOfferYears(i) = 0
                End If
            Else
                acoa.CoachOffering(i) = 0
                acoa.CoachOfferSalary(i) = 0
                acoa.CoachOfferYears(i) = 0
            End If
        Next i

        FilePut(7, acoa)
        FileClose(7)

        '**********************************
        If League.GetFTPSite() <> "none" Then
            LoggedFile = sDir
            UploadFiles(LoggedFile, LoggedDate)
            Kill(sDir)
        Else
            MsgBox("Your team multiplayer file has been saved here: " & sDir & ".")
        End If


    End Sub

    ''' <summary>
    ''' Writes the loaded team's ten transfer contacts and its current transfer scholarship offers
    ''' to Transfer&lt;team&gt;.tfr, stamped with the game date.
    ''' </summary>
    Sub CreateTransfersBinary()

        Dim s1 As String
        Dim sSendFile As String
        Dim sDir As String
        Dim sTeamID As String
        Dim f1ID As Short
        Dim i As Short
        Dim j As Short
        Dim recXfer As Transfer_Type
        Dim LoggedFile As String
        Dim LoggedDate As String

        f1ID = League.TeamLoaded
        sTeamID = CStr(f1ID)

        s1 = Dir(My.Application.Info.DirectoryPath & "\Multiplayer", vbDirectory)
        If s1 = "" Then MkDir(My.Application.Info.DirectoryPath & "\Multiplayer\")

        sDir = My.Application.Info.DirectoryPath & "\Multiplayer\" & League.GetSaveName()
        s1 = Dir(sDir, vbDirectory)
        If s1 = "" Then MkDir(sDir & "\")


        sDir = sDir & "\Transfer" & sTeamID & ".tfr"
        sSendFile = "Transfer" & sTeamID & ".tfr"

        FileOpen(7, sDir, OpenMode.Binary, OpenAccess.Write)
        recXfer.Initialize()
        recXfer.Day = League.GameDate
        recXfer.TeamID = f1ID
        For i = 1 To 10
            recXfer.TransferContact(i) = TeamList.Item(f1ID).GetTransferContact(i)
        Next i
        'Scholarships
        For i = 1 To 15
            recXfer.OfferedScholarship(i) = 0
        Next i
        ' Unlike the roster file, transfer offers are stored by PlayerID and not by list position,
        ' so the reader has to search TransferList for each ID.
        j = 0
        For i = 1 To TransferList.Count()
            If TransferList.Item(i).GetScholarshipOffer(f1ID) Then
                j += 1
                recXfer.OfferedScholarship(j) = TransferList.Item(i).PlayerID
            End If
        Next i

        FilePut(7, recXfer)

        FileClose(7)

        'Ftp send
        '**********************************
        If League.GetFTPSite() <> "none" Then
            LoggedFile = sDir
            LoggedDate = sSendFile
            UploadFiles(LoggedFile, LoggedDate)
            Kill(sDir)
        Else


            MsgBox("Your team multiplayer file has been saved here: " & sDir & ".")

        End If
    End Sub
    ''' <summary>
    ''' Writes a single board request code for the loaded team to Board&lt;team&gt;.brq; the request
    ''' value comes from the caller.
    ''' </summary>
    Sub CreateBoardBinary(iRequest As Integer)

        Dim s1 As String
        Dim Board As Board_Type
        Dim sDir As String
        Dim sTeamID As String
        Dim f1ID As Short
        Dim LoggedFile As String
        Dim LoggedDate As String

        f1ID = League.TeamLoaded
        sTeamID = CStr(f1ID)

        s1 = Dir(My.Application.Info.DirectoryPath & "\Multiplayer", vbDirectory)
        If s1 = "" Then MkDir(My.Application.Info.DirectoryPath & "\Multiplayer\")

        sDir = My.Application.Info.DirectoryPath & "\Multiplayer\" & League.GetSaveName()
        s1 = Dir(sDir, vbDirectory)
        If s1 = "" Then MkDir(sDir & "\")

        sDir = sDir & "\Board" & sTeamID & ".brq"
        LoggedDate = "Board" & sTeamID & ".brq"


        FileOpen(7, sDir, OpenMode.Binary, OpenAccess.Write)

        'Teamlist Index

        Board.TeamID = f1ID
        Board.Request = iRequest
        FilePut(7, Board)

        FileClose(7)


        If League.GetFTPSite() <> "none" Then
            LoggedFile = sDir
            UploadFiles(LoggedFile, LoggedDate)
            Kill(sDir)
        Else


            MsgBox("Your team multiplayer file has been saved here: " & sDir & ".")

        End If

    End Sub

    ''' <summary>
    ''' Returns without doing anything when the team has no report file. Otherwise it applies the
    ''' file's flags and deletes it.
    ''' </summary>
    Sub ReadReportsBinary(iTeamID As Short)

        Dim recRep As Report_Type
        Dim s1 As String
        Dim sDir As String
        Dim sTeamID As String
        Dim i As Short


        sTeamID = CStr(iTeamID)

        sDir = My.Application.Info.DirectoryPath & "\Multiplayer\" & League.GetSaveName() & "\ScoutReports" & sTeamID & ".rep"
        s1 = Dir(sDir, FileAttribute.Normal)

        If s1 = "" Then
            Exit Sub
        End If

        FileOpen(7, sDir, OpenMode.Binary, OpenAccess.Read)
        Try
        FileGet(7, recRep)

        ' A record whose TeamID differs from the requested team is dropped without a message, but
        ' the file is still deleted below.
        If iTeamID = recRep.TeamID Then
            'Good to go, just read the files...

            For i = 1 To 12
                TeamList.Item(iTeamID).SetRecReport(recRep.Report(i), i)
            Next i
        End If

        Finally
            FileClose(7)
        End Try
        ' Kill comes after the Finally block, so a file is consumed by a single read whether or
        ' not it matched. If FileGet throws, Finally still closes number 7, but Kill is skipped
        ' and the file remains.
        Kill(sDir)

    End Sub

    ''' <summary>
    ''' Same flow as ReadReportsBinary, for the eight camp-visit flags.
    ''' </summary>
    Sub ReadTravelBinary(iTeamID As Short)

        Dim recTrav As Camp_Type
        Dim s1 As String
        Dim sDir As String
        Dim sTeamID As String
        Dim i As Short


        sTeamID = CStr(iTeamID)
        sDir = My.Application.Info.DirectoryPath & "\Multiplayer\" & League.GetSaveName() & "\Camps" & sTeamID & ".tra"
        s1 = Dir(sDir, FileAttribute.Normal)

        If s1 = "" Then Exit Sub

        FileOpen(7, sDir, OpenMode.Binary, OpenAccess.Read)
        Try
        FileGet(7, recTrav)

        If iTeamID = recTrav.TeamID Then
            'Good to go, just read the files...
            For i = 1 To 8
                TeamList.Item(iTeamID).SetCampVisit(recTrav.Camp(i), i)
            Next i
        End If

        Finally
            FileClose(7)
        End Try
        Kill(sDir)

    End Sub
    ''' <summary>
    ''' Applies both records of a Team&lt;team&gt;.tem file. The coach settings and the roster part
    ''' are each checked on their own, so either one can be applied while the other is rejected.
    ''' </summary>
    Sub ReadRosterBinary(iTeamId As Short)
        Dim recRoster As RosterData_Type
        Dim s1 As String
        Dim sDir As String
        Dim sTeamID As String
        Dim i As Short
        Dim h As Boolean
        Dim recNPData As NPData_Type
        Dim coach As clsCoach
        Dim Team As clsTeam
        Dim Player As clsPlayer
        Dim j As Short
        ' Slot 0 stays 0 while slots 1 through 15 keep the team's roster from before the file is
        ' applied; they are used below to accept only players the team already had.
        Dim origPlayers(15) As Short


        h = False

        sTeamID = CStr(iTeamId)
        sDir = My.Application.Info.DirectoryPath & "\Multiplayer\" & League.GetSaveName() & "\Team" & sTeamID & ".tem"
        s1 = Dir(sDir, FileAttribute.Normal)

        If s1 = "" Then Exit Sub


        FileOpen(7, sDir, OpenMode.Binary, OpenAccess.Read)
        Try

        FileGet(7, recNPData)

        ' VB evaluates (Day And Team) first, and AndAlso then skips the CoachList lookup unless
        ' both match. The coach's settings are applied only when NPID names a coach who is
        ' currently on this team.
        If recNPData.Day = League.GameDate And recNPData.Team = iTeamId AndAlso CoachList.Item(recNPData.NPID).TeamID = iTeamId Then
            coach = CoachList.Item(recNPData.NPID)
            With recNPData
                coach.Rotation = .Rotation
                coach.PlayerPref = .PlayerPref
                coach.FullCtD = .FullCtD
                coach.ZoneD = .ZoneD
                coach.DefIntesity = .DefIntesity
                coach.CrashDefReb = .CrashDefReb
                coach.CrashOffReb = .CrashOffReb
                coach.OffPace = .OffPace
            End With
            coach = Nothing
        End If


        FileGet(7, recRoster)
        ' All three checks must pass. A file written when the team had a different player count,
        ' or on another game date, is rejected whole and the user is told.
        If iTeamId = recRoster.TeamID And League.GameDate = recRoster.Day And TeamList.Item(iTeamId).NumPlayers = recRoster.NumPlayers Then
            'Good to go, just read the files...
            h = True
            Team = TeamList.Item(iTeamId)
            For i = 1 To 15
                ' The old slot is saved before SetCurrentPlayers overwrites it, because the
                ' per-player step below needs the pre-load roster.
                origPlayers(i) = Team.GetCurrentPlayers(i)
                Team.SetDepthChart(recRoster.DepthChart(i), i)
                Team.SetCurrentPlayers(recRoster.CurrentPlayers(i), i)
            Next i
            For i = 1 To 5
                For j = 1 To 22
                    Team.SetSubMatrix(recRoster.SubMatrix(i, j), i, j)
                    Team.SetLockedMatrix(recRoster.LockedMatrix(i, j), i, j)
                Next j
            Next i
            With Team
                .PressOpt = recRoster.PressOpt
                .TransOff = recRoster.TransOff
                .NormalOff = recRoster.NormalOff
            End With

            For i = 1 To 10
                Team.SetOffenseSets(recRoster.OffenseSets(i), i)
                Team.SetDefenseSets(recRoster.DefenseSets(i), i)
            Next i
            With Team
                .OffFocus = recRoster.OffFocus
                .OffPace = recRoster.OffPace
            End With

            'Miscellaneous Variables
            For i = 1 To 3
                Team.SetAssignedCoach(recRoster.AssignedCoach(i), i)
            Next i
            For i = 1 To 20
                Team.SetPracticeSet(recRoster.PracticeSet(i), i)
            Next i
            For i = 1 To 50
                Team.SetCallList(recRoster.CallList(i), i)
                Team.SetWatchList(recRoster.WatchList(i), i)
            Next i
            For i = 1 To 10
                Team.SetGameTapes(recRoster.GameTapes(i), i)
            Next i
            For i = 1 To 3
                Team.SetScoutLive(recRoster.ScoutLive(i), i)
                Team.SetHosting(recRoster.Hosting(i), i)
            Next i
            For i = 1 To 4
                Team.SetVisiting(recRoster.Visiting(i), i)
                Team.SetVisitPitch(recRoster.VisitPitch(i), i)
            Next i

            ' Every existing offer from this team is withdrawn first and its scholarship returned
            ' to ScholarshipsAvail. The offers in the file then replace the old set rather than
            ' adding to it.
            For i = 1 To RecruitList.Count()
                If RecruitList.Item(i).GetScholarshipOffer(Team.TeamID) Then
                    RecruitList.Item(i).SetScholarshipOffer(False, Team.TeamID)
                    Team.ScholarshipsAvail = Team.ScholarshipsAvail + 1
                End If
            Next i
            For i = 1 To 15
                ' Offers are re-applied in file order while scholarships remain, and out-of-range
                ' indices are skipped. For example, with 2 available plus 3 withdrawn, there are 5
                ' to give, so if the file lists 6 recruits only the first 5 get offers.
                If recRoster.OfferedScholarship(i) > 0 And recRoster.OfferedScholarship(i) <= RecruitList.Count() And Team.ScholarshipsAvail > 0 Then
                    Team.ScholarshipsAvail = Team.ScholarshipsAvail - 1
                    RecruitList.Item(recRoster.OfferedScholarship(i)).SetScholarshipOffer(True, Team.TeamID)
                End If
            Next i

            'Local Variables
            Team.CurrentBudget = recRoster.CurrentBudget
            Team.ScheduleLevel = recRoster.Schedule

            Team = Nothing

            'Teamlist Index
            For i = 1 To 15
                ' This compares the file's slot with the team's slot as it stands after the load
                ' above, so per-player settings are applied only where those agree.
                If recRoster.CurrentPlayers(i) = TeamList.Item(iTeamId).GetCurrentPlayers(i) Then
                    ' Array.IndexOf returns -1 when the ID is missing, and index 0 holds 0, which
                    ' the PlayerID > 0 test already rules out. So only players who sat in one of
                    ' the team's original slots 1 through 15 get their depth, redshirt and SubOut
                    ' values.
                    If recRoster.RosterPlayers(i).PlayerID > 0 AndAlso Array.IndexOf(origPlayers, recRoster.RosterPlayers(i).PlayerID) >= 1 Then
                        Player = PlayerList.Item(recRoster.RosterPlayers(i).PlayerID)
                        Player.DepthPG = recRoster.RosterPlayers(i).DepthPG
                        Player.DepthSG = recRoster.RosterPlayers(i).DepthSG
                        Player.DepthSF = recRoster.RosterPlayers(i).DepthSF
                        Player.DepthPF = recRoster.RosterPlayers(i).DepthPF
                        Player.DepthC = recRoster.RosterPlayers(i).DepthC
                        Player.Redshirt = recRoster.RosterPlayers(i).Redshirt
                        Player.SubOut = recRoster.RosterPlayers(i).SubOut
                        Player = Nothing
                    End If
                End If
            Next i
        Else
            h = False
            MsgBox("The team file for " & TeamList.Item(iTeamId).GetSchoolName() & " is invalid and was not updated")
        End If

        Finally
            FileClose(7)
        End Try
        Kill(sDir)

    End Sub

    ''' <summary>
    ''' Applies all four assistant-coach offer slots when the team ID matches, including zeroed
    ''' slots, which clear the team's offer. There is no game-date check here.
    ''' </summary>
    Sub ReadAsstCoachBinary(iTeamId As Short)

        Dim recACO As AsstCoach_Type
        Dim s1 As String
        Dim sDir As String
        Dim sTeamID As String
        Dim i As Short


        sTeamID = CStr(iTeamId)
        sDir = My.Application.Info.DirectoryPath & "\Multiplayer\" & League.GetSaveName() & "\AsstCoach" & sTeamID & ".aco"
        s1 = Dir(sDir, FileAttribute.Normal)

        If s1 = "" Then Exit Sub

        FileOpen(7, sDir, OpenMode.Binary, OpenAccess.Read)
        Try
        FileGet(7, recACO)

        If iTeamId = recACO.TeamID Then
            'Good to go, just read the files...
            For i = 1 To 4
                TeamList.Item(iTeamId).SetCoachOffering(recACO.CoachOffering(i), i)
                TeamList.Item(iTeamId).SetCoachOfferSalary(recACO.CoachOfferSalary(i), i)
                TeamList.Item(iTeamId).SetCoachOfferYears(recACO.CoachOfferYears(i), i)
            Next i
        End If

        Finally
            FileClose(7)
        End Try
        Kill(sDir)

    End Sub

    ''' <summary>
    ''' Applies transfer contacts and offers only when both the team ID and the game date match the
    ''' file. Offers already held in TransferList are only added to and never withdrawn.
    ''' </summary>
    Sub ReadTransfersBinary(iTeamID As Short)

        Dim recXfer As Transfer_Type
        Dim s1 As String
        Dim sDir As String
        Dim sTeamID As String
        Dim i As Short
        Dim j As Short

        sTeamID = CStr(iTeamID)
        sDir = My.Application.Info.DirectoryPath & "\Multiplayer\" & League.GetSaveName() & "\Transfer" & sTeamID & ".tfr"
        s1 = Dir(sDir, FileAttribute.Normal)

        If s1 = "" Then Exit Sub


        FileOpen(7, sDir, OpenMode.Binary, OpenAccess.Read)
        Try
        FileGet(7, recXfer)

        If iTeamID = recXfer.TeamID And League.GameDate = recXfer.Day Then
            'Good to go, just read the files...
            For i = 1 To 10
                TeamList.Item(iTeamID).SetTransferContact(recXfer.TransferContact(i), i)
            Next i
            'Scholarships
            For i = 1 To 15
                If recXfer.OfferedScholarship(i) > 0 Then
                    ' Setting j to the count ends the For loop after this pass, so only the first
                    ' transfer with that PlayerID receives the offer.
                    For j = 1 To TransferList.Count()
                        If TransferList.Item(j).PlayerID = recXfer.OfferedScholarship(i) Then
                            TransferList.Item(j).SetScholarshipOffer(True, iTeamID)
                            j = TransferList.Count()
                        End If
                    Next j
                End If
            Next i

        End If

        Finally
            FileClose(7)
        End Try
        Kill(sDir)

    End Sub


    ''' <summary>
    ''' Sends a local file to the FTP site under the name sTo, using the league's site, user and
    ''' password. Only a WebException is caught and shown in a message box; other exceptions, such
    ''' as an IOException from opening the local file, reach the caller.
    ''' </summary>
    Private Sub UploadFiles(ByVal sFrom As String, ByVal sTo As String)


        Dim ftpSourceFile As String = sFrom
        Dim ftpTargetFile As String = sTo
        Dim ftpServer As String = League.GetFTPSite()
        Dim ftpUserName As String = League.GetFTPUser()
        Dim ftpPassword As String = League.GetFTPPassword()

        Try


            ' The name is appended directly to the site string with no separator added, so the
            ' site value must already end where the file name belongs.
            Dim target As String = ftpServer & ftpTargetFile
            Dim request As System.Net.FtpWebRequest = DirectCast(System.Net.WebRequest.Create(target), System.Net.FtpWebRequest)
            request.Credentials = New System.Net.NetworkCredential(ftpUserName, ftpPassword)
            ' KeepAlive False closes the control connection after this one request. UseBinary
            ' keeps the record bytes unchanged in transfer, and UsePassive False selects
            ' active-mode FTP, where the server opens the data connection back to this machine.
            request.KeepAlive = False
            request.UseBinary = True
            request.Method = System.Net.WebRequestMethods.Ftp.UploadFile
            request.UsePassive = False

            'This block of code, actually uploads the file

            Dim buffer As Byte() = New Byte(2047) {}
            Dim readcount As Integer
            Using fs As IO.FileStream = IO.File.OpenRead(ftpSourceFile)
            Using requestStream As IO.Stream = request.GetRequestStream()

                ' The file is copied in chunks of up to 2048 bytes until Read returns 0 at end of
                ' file.
                readcount = fs.Read(buffer, 0, buffer.Length)
                Do While readcount <> 0
                    requestStream.Write(buffer, 0, readcount)
                    readcount = fs.Read(buffer, 0, buffer.Length)
                Loop

                requestStream.Close()
            End Using

            fs.Close()
            End Using


            ' This message is reached only when no exception was raised while opening, writing or
            ' closing the streams.
            MsgBox("Your file has been successfully uploaded!")
        Catch ex As System.Net.WebException

            Dim sResponse As String = ""
            If ex.Response IsNot Nothing Then sResponse = ex.Response.ToString()
            MsgBox(sResponse & ControlChars.NewLine & CStr(ex.Status) & ControlChars.NewLine & ex.Message)
        End Try




    End Sub
    ''' <summary>
    ''' Fetches sFile from the FTP site into Multiplayer\&lt;save name&gt; under the same name, then
    ''' deletes the server copy so each uploaded file is delivered once. Any WebException is caught
    ''' and ignored, so a missing remote file simply leaves nothing new locally.
    ''' </summary>
    Public Sub DownloadFiles(sFile As String)
        Dim ftpServer As String
        Dim ftpUserName As String
        Dim ftpPassword As String


        Dim ftpSourceFile As String = My.Application.Info.DirectoryPath & "\Multiplayer\" & League.GetSaveName() & "\" & sFile
        Dim ftpTargetFile As String = sFile

        ftpServer = League.GetFTPSite()
        ftpUserName = League.GetFTPUser()
        ftpPassword = League.GetFTPPassword()

        Try


            Dim target As String = ftpServer & ftpTargetFile
            Dim request As System.Net.FtpWebRequest = DirectCast(System.Net.WebRequest.Create(target), System.Net.FtpWebRequest)
            request.Credentials = New System.Net.NetworkCredential(ftpUserName, ftpPassword)
            request.KeepAlive = False
            request.UseBinary = True
            request.Method = System.Net.WebRequestMethods.Ftp.DownloadFile
            request.UsePassive = False
            Using response As System.Net.FtpWebResponse = DirectCast(request.GetResponse, System.Net.FtpWebResponse)
                Using responseStream As IO.Stream = response.GetResponseStream
                    ' The league's multiplayer folder is made here on a machine that has not written one.
                    If Dir(My.Application.Info.DirectoryPath & "\Multiplayer\" & League.GetSaveName(), vbDirectory) = "" Then MkDir(My.Application.Info.DirectoryPath & "\Multiplayer\" & League.GetSaveName())
                    ' FileMode.Create replaces any existing local file of that name, so an earlier
                    ' unread copy is overwritten.
                    Using fs As New IO.FileStream(ftpSourceFile, IO.FileMode.Create)
                        Dim buffer As Byte() = New Byte(2047) {}
                        Dim readCount As Integer = 0
                        ' The loop ends only after a Read returns 0, and that last pass writes
                        ' zero bytes, which leaves the file unchanged.
                        Do
                            readCount = responseStream.Read(buffer, 0, buffer.Length)
                            fs.Write(buffer, 0, readCount)
                        Loop Until readCount = 0

                        responseStream.Close()
                        fs.Flush()
                        fs.Close()

                    End Using
                    responseStream.Close()
                End Using
                response.Close()
            End Using


            ' The server copy is deleted only after the local file is fully written; a
            ' WebException earlier in the Try skips this call.
            DeleteFile(ftpServer, ftpTargetFile, ftpUserName, ftpPassword)



        Catch ex As System.Net.WebException

        End Try

    End Sub

    ''' <summary>
    ''' Deletes one file from the FTP site. Every exception is caught and dropped, so a failed
    ''' delete leaves the remote file in place without telling the caller; only the status text of a
    ''' successful call goes to the console.
    ''' </summary>
    Private Sub DeleteFile(ByVal ftpServer As String, ByVal ftpTargetFile As String, ByVal ftpUser As String, ByVal ftpPassword As String)

        Dim request As System.Net.FtpWebRequest

        Dim response As System.Net.FtpWebResponse

        Try


            Dim pathstring As String = ftpServer & ftpTargetFile
            request = DirectCast(System.Net.WebRequest.Create(pathstring), System.Net.FtpWebRequest)

            request.Credentials = New System.Net.NetworkCredential(ftpUser, ftpPassword)

            request.Method = System.Net.WebRequestMethods.Ftp.DeleteFile

            response = DirectCast(request.GetResponse(), System.Net.FtpWebResponse)

            Console.WriteLine("Delete status: {0}", response.StatusDescription)
            response.Close()
        Catch ex As Exception
            'Do Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Twelve scout-report flags for one team; after Initialize, Report runs from 0 to 12 and the
    ''' routines here use 1 through 12.
    ''' </summary>
    Public Structure Report_Type
        'Reports
        Public TeamID As Short
        Public Report() As Boolean
        Public Sub Initialize()
            ReDim Report(12)
        End Sub
    End Structure
    ''' <summary>
    ''' Eight camp-visit flags for one team; after Initialize, Camp runs from 0 to 8 and only 1
    ''' through 8 are used.
    ''' </summary>
    Public Structure Camp_Type
        Public TeamID As Short
        Public Camp() As Boolean
        Public Sub Initialize()
            ReDim Camp(8)
        End Sub
    End Structure
    ''' <summary>
    ''' The second record of a team file. Day, TeamID and NumPlayers are the fields ReadRosterBinary
    ''' checks, and Initialize must run before the arrays are filled, with each sized so that index
    ''' 1 up to its bound is used.
    ''' </summary>
    Private Structure RosterData_Type
        'Rosters
        Public Day As Short
        Public TeamID As Short
        Public CurrentBudget As Long
        Public NumPlayers As Short
        Public NumRedshirt As Short
        Public DepthChart() As Short
        Public CurrentPlayers() As Short
        Public SubMatrix(,) As Short
        Public LockedMatrix(,) As Short
        Public PressOpt As Short
        Public TransOff As Short
        Public NormalOff As Short
        Public OffenseSets() As Short
        Public DefenseSets() As Short
        Public OffFocus As Short
        Public OffPace As Short
        Public AssignedCoach() As Short ' Positions will be as follows: HC, DC, OC
        Public PracticeSet() As Short
        Public CallList() As Short
        Public WatchList() As Short
        Public GameTapes() As Short
        Public ScoutLive() As Short
        Public Hosting() As Short
        Public Visiting() As Short
        Public VisitPitch() As Short
        ''' <summary>
        ''' Holds up to fifteen 1-based RecruitList positions, with 0 marking an unused slot.
        ''' </summary>
        Public OfferedScholarship() As Short
        Public Schedule As Short
        Public RosterPlayers() As RosterPlayer_Type

        Public Sub Initialize()
            ReDim DepthChart(15)
            ReDim CurrentPlayers(15)
            ReDim SubMatrix(5, 22)
            ReDim LockedMatrix(5, 22)
            ReDim OffenseSets(10)
            ReDim DefenseSets(10)
            ReDim AssignedCoach(3)
            ReDim PracticeSet(20)
            ReDim CallList(50)
            ReDim WatchList(50)
            ReDim GameTapes(10)
            ReDim ScoutLive(3)
            ReDim Hosting(3)
            ReDim Visiting(4)
            ReDim VisitPitch(4)
            ReDim OfferedScholarship(15)
            ReDim RosterPlayers(15)
        End Sub
    End Structure
    ''' <summary>
    ''' Four assistant-coach offers; a 0 in CoachOffering marks an empty or withdrawn slot, whose
    ''' salary and years are also 0.
    ''' </summary>
    Public Structure AsstCoach_Type
        Public TeamID As Short
        Public CoachOffering() As Short
        Public CoachOfferSalary() As Long
        Public CoachOfferYears() As Short

        Public Sub Initialize()
            ReDim CoachOffering(4)
            ReDim CoachOfferSalary(4)
            ReDim CoachOfferYears(4)
        End Sub

    End Structure
    ''' <summary>
    ''' Transfer contacts and up to fifteen offered transfer PlayerIDs, stamped with the game date
    ''' for the reader's check.
    ''' </summary>
    Public Structure Transfer_Type
        'Transfers
        Public Day As Short
        Public TeamID As Short
        Public TransferContact() As Short
        Public OfferedScholarship() As Short

        Public Sub Initialize()
            ReDim TransferContact(10)
            ReDim OfferedScholarship(15)
        End Sub
    End Structure
    ''' <summary>
    ''' One board request code for one team, with no arrays, so it needs no Initialize.
    ''' </summary>
    Public Structure Board_Type
        Public TeamID As Short
        Public Request As Short

    End Structure
    ''' <summary>
    ''' Pairs a coach ID with the team that coach is applied to.
    ''' </summary>
    Public Structure HeadCoach_Type
        Public CoachID As Short
        Public TeamID As Short
    End Structure
    ''' <summary>
    ''' The loaded coach's game settings, preceded by the game date, team and coach ID that
    ''' ReadRosterBinary checks before applying them.
    ''' </summary>
    Public Structure NPData_Type
        Public Day As Short
        Public Team As Short
        Public NPID As Short
        Public Rotation As Short
        Public PlayerPref As Short
        Public FullCtD As Short
        Public ZoneD As Short
        Public DefIntesity As Short
        Public CrashDefReb As Short
        Public CrashOffReb As Short
        Public OffPace As Short
    End Structure
    ''' <summary>
    ''' Per-player depth flags, redshirt status and SubOut for one roster slot; a PlayerID of 0
    ''' marks an empty slot that the reader skips.
    ''' </summary>
    Public Structure RosterPlayer_Type
        Public PlayerID As Short
        Public DepthPG As Boolean
        Public DepthSG As Boolean
        Public DepthSF As Boolean
        Public DepthPF As Boolean
        Public DepthC As Boolean
        Public Redshirt As Boolean
        Public SubOut As Short
    End Structure
End Module
