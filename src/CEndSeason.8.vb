' At season end, writes the players flagged as declaring into two database files in the current
' save's folder. Each file is first copied from a template in the application directory, then
' opened through DAO and filled one row per player from the in-memory PlayerList, TeamList,
' CoachList and CurrentStatsList. The rookies file gets a short record for every declaring player.
' The draft pool file gets a full ratings and stats record, but only for players with enough
' scoring potential or on a human-owned team. The module-level file name, database and recordset
' fields carry state between the two phases.
Option Strict Off
Option Explicit On

Imports DAO

Partial Public Class CEndSeason

    ''' <summary>
    ''' Holds the path of whichever save file is being filled; it is reassigned between the rookies
    ''' phase and the draft pool phase.
    ''' </summary>
    Private gcFileName As String
    ''' <summary>
    ''' Database and recordset are reused by both phases, so each phase closes them before the next
    ''' one reopens them.
    ''' </summary>
    Private gdDatabase As DAO.Database
    Private gdRecordSet As DAO.Recordset

    ''' <summary>
    ''' Each phase overwrites its target file with a fresh template copy, so running the export
    ''' again replaces the earlier output rather than adding to it.
    ''' </summary>
    Private Sub ExportRookieData()
        Dim p As Short

        'DATABASE AT THE END OF THE SEASON
        'COPY USER.DAT TO SAVES FOLDER
        FileCopy(My.Application.Info.DirectoryPath & "\user.dat", My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName() & "\rookies.cbb")
        ' Must equal the copy destination above, because the copied file is the one opened and
        ' filled below.
        gcFileName = My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName() & "\rookies.cbb"

        ' The second argument opens the file in exclusive mode. The connect string supplies the
        ' password the rookies file needs.
        gdDatabase = DAODBEngine_definst.OpenDatabase(gcFileName, True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
        Dim TeamIsHuman As Boolean
        ' The editor database is the source of the Rookies rows that the next statement copies
        ' into the new rookies file.
        Dim d As DAO.Database = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\editor.dat", True, False)
        ' Running SELECT ... INTO ... IN creates a Rookies table inside the external file at
        ' gcFileName, filled from editor.dat's Rookies table. This must happen before
        ' OpenRecordset("Rookies") below, which needs that table.
        d.Execute("SELECT [Rookies].*INTO[Rookies]IN """ & gcFileName & """ FROM [Rookies]")
        d.Close()
        gdRecordSet = gdDatabase.OpenRecordset("Rookies")
        ' PlayerList is read as a 1-based collection, with indices from 1 to Count.
        For p = 1 To PlayerList.Count
            If PlayerList.Item(p).Declaring Then
                With PlayerList.Item(p)
                    gdRecordSet.AddNew()
                    gdRecordSet.Fields("RookieID").Value = .PlayerID
                    gdRecordSet.Fields("PlayerName").Value = .GetFirstName & " " & .GetLastName
                    gdRecordSet.Fields("Credits").Value = .CreditsPot
                    ' A TeamID of 0 or less means the player has no team. Such a row gets CoachID
                    ' 0, a single-space coach name and the school "none" instead of lookups that
                    ' would need a valid team.
                    If .TeamID > 0 Then
                        ' The coach ID from the team is then used as the key into CoachList for
                        ' the coach's name on the next line.
                        gdRecordSet.Fields("CoachID").Value = TeamList.Item(.TeamID).GetCoachID(1)
                        gdRecordSet.Fields("CoachName").Value = CoachList.Item(TeamList.Item(.TeamID).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(.TeamID).GetCoachID(1)).GetLastName
                        gdRecordSet.Fields("School").Value = TeamList.Item(.TeamID).GetSchoolName()
                    Else
                        gdRecordSet.Fields("CoachID").Value = 0
                        gdRecordSet.Fields("CoachName").Value = " "
                        gdRecordSet.Fields("School").Value = "none"
                    End If
                    gdRecordSet.Fields("Position").Value = .Position
                    ' Update commits the pending AddNew row. Without it the row is discarded when
                    ' the recordset moves or closes.
                    gdRecordSet.Update(DAO.UpdateTypeEnum.dbUpdateRegular, False)
                End With
            End If
        Next p
        ' Both objects are closed here so the same fields can be reopened on the draft pool file.
        gdRecordSet.Close()
        gdDatabase.Close()

        'DRAFT DATABASE
        'COPY draftpool.rkf TO SAVES FOLDER
        FileCopy(My.Application.Info.DirectoryPath & "\draftpool.rkf", My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName() & "\draftpool.rkf")
        gcFileName = My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName() & "\draftpool.rkf"

        ' The draft pool file is opened exclusively and with no password, unlike the rookies file.
        gdDatabase = DAODBEngine_definst.OpenDatabase(gcFileName, True, False)
        gdRecordSet = gdDatabase.OpenRecordset("Rookies")

        For p = 1 To PlayerList.Count
            ' Reset for every player so a previous player's human-owned team doesn't carry over to
            ' a player without a team.
            TeamIsHuman = False
            If PlayerList.Item(p).TeamID > 0 Then
                TeamIsHuman = TeamList.Item(PlayerList.Item(p).TeamID).HumanOwned
            End If
            ' A declaring player is exported if his scoring potential is at least 30 or his team
            ' is human-owned. For example, a potential of 25 is skipped on a computer team but
            ' kept on a human team.
            If (PlayerList.Item(p).Declaring) And (PlayerList.Item(p).GetScoring(2) >= 30 Or TeamIsHuman) Then
                With PlayerList.Item(p)
                    gdRecordSet.AddNew()
                    gdRecordSet.Fields("FirstName").Value = .GetFirstName
                    gdRecordSet.Fields("LastName").Value = .GetLastName
                    gdRecordSet.Fields("Position").Value = .Position
                    gdRecordSet.Fields("Age").Value = .Age
                    gdRecordSet.Fields("Height").Value = .Height
                    gdRecordSet.Fields("DisplayHeight").Value = .GetDisplayHeight
                    gdRecordSet.Fields("Weight").Value = .Weight
                    If .TeamID > 0 Then
                        gdRecordSet.Fields("College").Value = TeamList.Item(.TeamID).GetSchoolName()
                    Else
                        gdRecordSet.Fields("College").Value = "none"
                    End If

                    gdRecordSet.Fields("Consistency").Value = .Consistency
                    ' Rnd returns a value in [0, 1), so each trait is a random whole number from 1
                    ' to 100. For example, Rnd = 0 gives 1 and Rnd = 0.999 gives 100. These three
                    ' traits are rolled fresh and not taken from the player.
                    gdRecordSet.Fields("Greed").Value = Int(Rnd() * 100) + 1
                    gdRecordSet.Fields("Loyalty").Value = Int(Rnd() * 100) + 1
                    gdRecordSet.Fields("PlayForWinner").Value = Int(Rnd() * 100) + 1

                    gdRecordSet.Fields("PlayingTime").Value = .PlayingTime
                    gdRecordSet.Fields("Personality").Value = .Personality
                    gdRecordSet.Fields("Durability").Value = .Durability
                    gdRecordSet.Fields("WorkEthic").Value = .WorkEthic
                    gdRecordSet.Fields("Popularity").Value = .Popularity

                    gdRecordSet.Fields("Drive").Value = .PrefDrive
                    gdRecordSet.Fields("Dunk").Value = .PrefDunk
                    gdRecordSet.Fields("Jumper").Value = .PrefJumper
                    gdRecordSet.Fields("Post").Value = .PrefPost
                    gdRecordSet.Fields("Three").Value = .PrefPerim

                    ' Index 1 getters feed the plain columns and index 2 getters feed the matching
                    ' _POT columns further down.
                    gdRecordSet.Fields("FGD").Value = .GetFGD(1)
                    gdRecordSet.Fields("FGI").Value = .GetFGI(1)
                    gdRecordSet.Fields("FGJ").Value = .GetFGJ(1)
                    gdRecordSet.Fields("FT").Value = .GetFT(1)
                    gdRecordSet.Fields("FG3").Value = .GetFG3(1)
                    ' The eight skill ratings from Scoring to Defender are floored at 30 before
                    ' they are written. For example, 24 is stored as 30 and 41 is stored as 41.
                    If .GetScoring(1) < 30 Then
                        gdRecordSet.Fields("Scoring").Value = 30
                    Else
                        gdRecordSet.Fields("Scoring").Value = .GetScoring(1)
                    End If
                    If .GetPassing(1) < 30 Then
                        gdRecordSet.Fields("Passing").Value = 30
                    Else
                        gdRecordSet.Fields("Passing").Value = .GetPassing(1)
                    End If

                    If .GetHandling(1) < 30 Then
                        gdRecordSet.Fields("Handling").Value = 30
                    Else
                        gdRecordSet.Fields("Handling").Value = .GetHandling(1)
                    End If
                    If .GetOReb(1) < 30 Then
                        gdRecordSet.Fields("OReb").Value = 30
                    Else
                        gdRecordSet.Fields("OReb").Value = .GetOReb(1)
                    End If

                    If .GetDReb(1) < 30 Then
                        gdRecordSet.Fields("DReb").Value = 30
                    Else
                        gdRecordSet.Fields("DReb").Value = .GetDReb(1)
                    End If
                    If .GetBlock(1) < 30 Then
                        gdRecordSet.Fields("Block").Value = 30
                    Else
                        gdRecordSet.Fields("Block").Value = .GetBlock(1)
                    End If
                    If .GetSteal(1) < 30 Then
                        gdRecordSet.Fields("Steal").Value = 30
                    Else
                        gdRecordSet.Fields("Steal").Value = .GetSteal(1)
                    End If
                    If .GetDefender(1) < 30 Then
                        gdRecordSet.Fields("Defender").Value = 30
                    Else
                        gdRecordSet.Fields("Defender").Value = .GetDefender(1)
                    End If

                    ' DrawFoul, Discipline, BballIQ and the shooting fields are written as they
                    ' are, with no floor at 30.
                    gdRecordSet.Fields("DrawFoul").Value = .GetDrawFoul(1)
                    gdRecordSet.Fields("Discipline").Value = .GetDiscipline(1)
                    gdRecordSet.Fields("BballIQ").Value = .GetBballIQ(1)

                    gdRecordSet.Fields("FGD_POT").Value = .GetFGD(2)
                    gdRecordSet.Fields("FGI_POT").Value = .GetFGI(2)
                    gdRecordSet.Fields("FGJ_POT").Value = .GetFGJ(2)
                    gdRecordSet.Fields("FT_POT").Value = .GetFT(2)
                    gdRecordSet.Fields("FG3_POT").Value = .GetFG3(2)
                    ' The potential ratings use the same floor of 30 as the current ratings above.
                    If .GetScoring(2) < 30 Then
                        gdRecordSet.Fields("Scoring_POT").Value = 30
                    Else
                        gdRecordSet.Fields("Scoring_POT").Value = .GetScoring(2)
                    End If
                    If .GetPassing(2) < 30 Then
                        gdRecordSet.Fields("Passing_POT").Value = 30
                    Else
                        gdRecordSet.Fields("Passing_POT").Value = .GetPassing(2)
                    End If

                    If .GetHandling(2) < 30 Then
                        gdRecordSet.Fields("Handling_POT").Value = 30
                    Else
                        gdRecordSet.Fields("Handling_POT").Value = .GetHandling(2)
                    End If
                    If .GetOReb(2) < 30 Then
                        gdRecordSet.Fields("OReb_POT").Value = 30
                    Else
                        gdRecordSet.Fields("OReb_POT").Value = .GetOReb(2)
                    End If

                    If .GetDReb(2) < 30 Then
                        gdRecordSet.Fields("DReb_POT").Value = 30
                    Else
                        gdRecordSet.Fields("DReb_POT").Value = .GetDReb(2)
                    End If
                    If .GetBlock(2) < 30 Then
                        gdRecordSet.Fields("Block_POT").Value = 30
                    Else
                        gdRecordSet.Fields("Block_POT").Value = .GetBlock(2)
                    End If
                    If .GetSteal(2) < 30 Then
                        gdRecordSet.Fields("Steal_POT").Value = 30
                    Else
                        gdRecordSet.Fields("Steal_POT").Value = .GetSteal(2)
                    End If
                    If .GetDefender(2) < 30 Then
                        gdRecordSet.Fields("Defender_POT").Value = 30
                    Else
                        gdRecordSet.Fields("Defender_POT").Value = .GetDefender(2)
                    End If

                    gdRecordSet.Fields("DrawFoul_POT").Value = .GetDrawFoul(2)
                    gdRecordSet.Fields("Discipline_POT").Value = .GetDiscipline(2)
                    gdRecordSet.Fields("BballIQ_POT").Value = .GetBballIQ(2)

                    ' The stat columns are first set to 0 and then overwritten below with the
                    ' values from CurrentStatsList.
                    gdRecordSet.Fields("MPG").Value = 0
                    gdRecordSet.Fields("PPG").Value = 0
                    gdRecordSet.Fields("APG").Value = 0
                    gdRecordSet.Fields("RPG").Value = 0
                    gdRecordSet.Fields("BPG").Value = 0
                    gdRecordSet.Fields("SPG").Value = 0
                    gdRecordSet.Fields("TOPG").Value = 0
                    ' CurrentStatsList is keyed by PlayerID, while PlayerList is walked by
                    ' position p.
                    gdRecordSet.Fields("MPG").Value = CurrentStatsList.Item(.PlayerID).MPG
                    gdRecordSet.Fields("PPG").Value = CurrentStatsList.Item(.PlayerID).PPG
                    gdRecordSet.Fields("APG").Value = CurrentStatsList.Item(.PlayerID).APG
                    gdRecordSet.Fields("RPG").Value = CurrentStatsList.Item(.PlayerID).RPG
                    gdRecordSet.Fields("BPG").Value = CurrentStatsList.Item(.PlayerID).BPG
                    gdRecordSet.Fields("SPG").Value = CurrentStatsList.Item(.PlayerID).SPG
                    gdRecordSet.Fields("TOPG").Value = CurrentStatsList.Item(.PlayerID).TOPG

                    gdRecordSet.Update(DAO.UpdateTypeEnum.dbUpdateRegular, False)
                End With
            End If
        Next p
        ' Closing here releases the draft pool file once every qualifying player has been written.
        gdRecordSet.Close()
        gdDatabase.Close()
    End Sub
End Class
