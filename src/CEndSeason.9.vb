Imports EVBEMEX.modGlobal
Partial Public Class CEndSeason

    ''' <summary>
    ''' Full path of the save folder's copy of the rookie pool database. It is shared with RKdb and
    ''' RKrs, which DumpDDSPBRookies opens against that copy and closes again before it returns.
    ''' </summary>
    Dim rkpath As String
    Dim RKdb As DAO.Database
    Dim RKrs As DAO.Recordset

    ''' <summary>
    ''' Rebuilds the rookie pool file for the current save. It copies a fresh template, appends one
    ''' Rookies row for each qualifying player, closes the database, and then duplicates the filled
    ''' file as DDSCB2pool.rkf.
    ''' </summary>
    Public Sub DumpDDSPBRookies()
        Dim PInit As Boolean
        Dim Hum As Boolean
        Dim PLoop As Short

        ' Pool files left in the save folder by an earlier run are deleted first, so the pool
        ' below starts from the template's contents.
        If fileExists(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\DDSCBpool.rkf") Then
            Kill(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\DDSCBpool.rkf")
        End If
        If fileExists(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\DDSCB2pool.rkf") Then
            Kill(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\DDSCB2pool.rkf")
        End If

        ' The template in the application folder is only read here. Every row added below goes
        ' into the save folder's copy.
        FileCopy(My.Application.Info.DirectoryPath & "\DDSCBpool.rkf", My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\DDSCBpool.rkf")

        rkpath = My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\DDSCBpool.rkf"
        ' In DAO, True as the second argument opens the database exclusively, and False means it
        ' is not read-only, so rows can be appended.
        RKdb = DAODBEngine_definst.OpenDatabase(rkpath, True, False)
        RKrs = RKdb.OpenRecordset("Rookies", Type.Missing, Type.Missing)

        ' PlayerList is read with indexes from 1 to Count. PLoop is a Short, so the loop can index
        ' at most 32767 players.
        For PLoop = 1 To PlayerList.Count
            PInit = False
            Hum = False
            ' A TeamID of 0 or less means the player has no team. Hum then stays False, and the
            ' player has no human-owner exemption.
            If PlayerList(PLoop).TeamID > 0 Then
                Hum = TeamList(PlayerList(PLoop).TeamID).HumanOwned
            End If
            ' Up to GameDate 307, a player qualifies with CreditsPot of at least 600 or Experience
            ' of at least 4. After that date, the Declaring flag takes the place of the credits
            ' test. In both cases the player also needs a GetScoring(2) of at least 30, unless his
            ' team is human-owned. Example: on date 300, Experience 2, CreditsPot 650 and
            ' GetScoring(2) 25 on a computer team gives True And False, so he is skipped. The same
            ' player on a human team is added.
            If League.GameDate <= 307 Then
                If (PlayerList(PLoop).CreditsPot >= 600 Or PlayerList(PLoop).Experience >= 4) And (PlayerList(PLoop).GetScoring(2) >= 30 Or Hum) Then PInit = True
            Else
                If (PlayerList(PLoop).Declaring Or PlayerList(PLoop).Experience >= 4) And (PlayerList(PLoop).GetScoring(2) >= 30 Or Hum) Then PInit = True
            End If
            If PInit Then
                With PlayerList(PLoop)
                    ' AddNew begins a pending row. Its fields stay uncommitted until the Update
                    ' call at the end of this block.
                    RKrs.AddNew()
                    RKrs.Fields("FirstName").Value = .GetFirstName
                    RKrs.Fields("LastName").Value = .GetLastName
                    RKrs.Fields("Position").Value = .Position
                    RKrs.Fields("Age").Value = .Age
                    ' The player's Experience value is what the pool stores as CollegeYear.
                    RKrs.Fields("CollegeYear").Value = .Experience
                    RKrs.Fields("Photo").Value = .GetPhoto
                    RKrs.Fields("Height").Value = .Height
                    RKrs.Fields("DisplayHeight").Value = .GetDisplayHeight
                    RKrs.Fields("Weight").Value = .Weight
                    If .TeamID > 0 Then
                        ' For a player with a team, College takes that team's school name. A
                        ' player with no team gets the literal "none".
                        RKrs.Fields("College").Value = TeamList(.TeamID).GetSchoolName
                    Else
                        RKrs.Fields("College").Value = "none"
                    End If
                    RKrs.Fields("Consistency").Value = .Consistency
                    ' Greed, Loyalty and PlayForWinner are generated fresh rather than copied from
                    ' the player. Rnd() returns a value in [0, 1), so Int(Rnd() * 100) gives 0 to
                    ' 99, and adding 1 gives 1 to 100.
                    RKrs.Fields("Greed").Value = Int(Rnd() * 100) + 1
                    RKrs.Fields("Loyalty").Value = Int(Rnd() * 100) + 1
                    RKrs.Fields("PlayForWinner").Value = Int(Rnd() * 100) + 1
                    RKrs.Fields("PlayingTime").Value = .PlayingTime
                    RKrs.Fields("Personality").Value = .Personality
                    RKrs.Fields("Durability").Value = .Durability
                    RKrs.Fields("WorkEthic").Value = .WorkEthic
                    RKrs.Fields("Popularity").Value = .Popularity
                    RKrs.Fields("Drive").Value = .PrefDrive
                    RKrs.Fields("Dunk").Value = .PrefDunk
                    RKrs.Fields("Jumper").Value = .PrefJumper
                    RKrs.Fields("Post").Value = .PrefPost
                    RKrs.Fields("Three").Value = .PrefPerim
                    ' Getters called with 1 fill the plain columns, and the same getters called
                    ' with 2 fill the matching _POT columns below.
                    RKrs.Fields("FGD").Value = .GetFGD(1)
                    RKrs.Fields("FGI").Value = .GetFGI(1)
                    RKrs.Fields("FGJ").Value = .GetFGJ(1)
                    RKrs.Fields("FT").Value = .GetFT(1)
                    RKrs.Fields("FG3").Value = .GetFG3(1)
                    ' Scoring, Passing, Handling, OReb, DReb, Block, Steal and Defender are
                    ' floored at 30. A rating of 22 is stored as 30, and 45 is stored as 45. The
                    ' five shooting values and DrawFoul, Discipline and BballIQ are written
                    ' unchanged.
                    If .GetScoring(1) < 30 Then
                        RKrs.Fields("Scoring").Value = 30
                    Else
                        RKrs.Fields("Scoring").Value = .GetScoring(1)
                    End If
                    If .GetPassing(1) < 30 Then
                        RKrs.Fields("Passing").Value = 30
                    Else
                        RKrs.Fields("Passing").Value = .GetPassing(1)
                    End If
                    If .GetHandling(1) < 30 Then
                        RKrs.Fields("Handling").Value = 30
                    Else
                        RKrs.Fields("Handling").Value = .GetHandling(1)
                    End If
                    If .GetOReb(1) < 30 Then
                        RKrs.Fields("OReb").Value = 30
                    Else
                        RKrs.Fields("OReb").Value = .GetOReb(1)
                    End If
                    If .GetDReb(1) < 30 Then
                        RKrs.Fields("DReb").Value = 30
                    Else
                        RKrs.Fields("DReb").Value = .GetDReb(1)
                    End If
                    If .GetBlock(1) < 30 Then
                        RKrs.Fields("Block").Value = 30
                    Else
                        RKrs.Fields("Block").Value = .GetBlock(1)
                    End If
                    If .GetSteal(1) < 30 Then
                        RKrs.Fields("Steal").Value = 30
                    Else
                        RKrs.Fields("Steal").Value = .GetSteal(1)
                    End If
                    If .GetDefender(1) < 30 Then
                        RKrs.Fields("Defender").Value = 30
                    Else
                        RKrs.Fields("Defender").Value = .GetDefender(1)
                    End If
                    RKrs.Fields("DrawFoul").Value = .GetDrawFoul(1)
                    RKrs.Fields("Discipline").Value = .GetDiscipline(1)
                    RKrs.Fields("BballIQ").Value = .GetBballIQ(1)

                    RKrs.Fields("FGD_POT").Value = .GetFGD(2)
                    RKrs.Fields("FGI_POT").Value = .GetFGI(2)
                    RKrs.Fields("FGJ_POT").Value = .GetFGJ(2)
                    RKrs.Fields("FT_POT").Value = .GetFT(2)
                    RKrs.Fields("FG3_POT").Value = .GetFG3(2)
                    ' The potential columns use the same floor of 30. A player admitted through
                    ' the human-owner exemption with a GetScoring(2) of 20 therefore gets a
                    ' Scoring_POT of 30.
                    If .GetScoring(2) < 30 Then
                        RKrs.Fields("Scoring_POT").Value = 30
                    Else
                        RKrs.Fields("Scoring_POT").Value = .GetScoring(2)
                    End If
                    If .GetPassing(2) < 30 Then
                        RKrs.Fields("Passing_POT").Value = 30
                    Else
                        RKrs.Fields("Passing_POT").Value = .GetPassing(2)
                    End If
                    If .GetHandling(2) < 30 Then
                        RKrs.Fields("Handling_POT").Value = 30
                    Else
                        RKrs.Fields("Handling_POT").Value = .GetHandling(2)
                    End If
                    If .GetOReb(2) < 30 Then
                        RKrs.Fields("OReb_POT").Value = 30
                    Else
                        RKrs.Fields("OReb_POT").Value = .GetOReb(2)
                    End If
                    If .GetDReb(2) < 30 Then
                        RKrs.Fields("DReb_POT").Value = 30
                    Else
                        RKrs.Fields("DReb_POT").Value = .GetDReb(2)
                    End If
                    If .GetBlock(2) < 30 Then
                        RKrs.Fields("Block_POT").Value = 30
                    Else
                        RKrs.Fields("Block_POT").Value = .GetBlock(2)
                    End If
                    If .GetSteal(2) < 30 Then
                        RKrs.Fields("Steal_POT").Value = 30
                    Else
                        RKrs.Fields("Steal_POT").Value = .GetSteal(2)
                    End If
                    If .GetDefender(2) < 30 Then
                        RKrs.Fields("Defender_POT").Value = 30
                    Else
                        RKrs.Fields("Defender_POT").Value = .GetDefender(2)
                    End If
                    RKrs.Fields("DrawFoul_POT").Value = .GetDrawFoul(2)
                    RKrs.Fields("Discipline_POT").Value = .GetDiscipline(2)
                    RKrs.Fields("BballIQ_POT").Value = .GetBballIQ(2)

                    RKrs.Fields("MPG").Value = 0
                    RKrs.Fields("PPG").Value = 0
                    RKrs.Fields("APG").Value = 0
                    RKrs.Fields("RPG").Value = 0
                    RKrs.Fields("BPG").Value = 0
                    RKrs.Fields("SPG").Value = 0
                    RKrs.Fields("TOPG").Value = 0

                    ' Season averages are looked up in CurrentStatsList by the player's PlayerID,
                    ' not by the loop index PLoop.
                    RKrs.Fields("MPG").Value = CurrentStatsList.Item(.PlayerID).MPG
                    RKrs.Fields("PPG").Value = CurrentStatsList.Item(.PlayerID).PPG
                    RKrs.Fields("APG").Value = CurrentStatsList.Item(.PlayerID).APG
                    RKrs.Fields("RPG").Value = CurrentStatsList.Item(.PlayerID).RPG
                    RKrs.Fields("BPG").Value = CurrentStatsList.Item(.PlayerID).BPG
                    RKrs.Fields("SPG").Value = CurrentStatsList.Item(.PlayerID).SPG
                    RKrs.Fields("TOPG").Value = CurrentStatsList.Item(.PlayerID).TOPG


                    ' Update writes the pending row. In DAO, 1 is a regular update, and False does
                    ' not force the write over another user's changes.
                    RKrs.Update(1, False)

                End With

            End If
        Next PLoop


        ' The recordset is closed before its database, and both are closed before the file is
        ' copied, so the copy includes every appended row.
        RKrs.Close()
        RKdb.Close()
        ' DDSCB2pool.rkf is a byte-for-byte duplicate of the pool just filled.
        FileCopy(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\DDSCBpool.rkf", My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\DDSCB2pool.rkf")
    End Sub
End Class
