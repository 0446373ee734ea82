' Loads a league's edited Access database back into the in-memory league when the import button is
' clicked. The handler checks that the edit file exists, opens it through DAO, and reads four
' tables in turn (players, coaches, teams, conferences), copying each row's columns onto the
' object that PlayerList, CoachList, TeamList or ConferenceList already holds under that row's ID.
' Rows only overwrite existing objects and never add or remove any. After the database is closed,
' RatePlayers runs for human-owned teams, or for every team when League.IsMPLeague is True, and a
' message confirms the import.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices.Marshal

Partial Public Class frmCommishOffice
	Inherits LoadOnceForm

    Private Sub butImportDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butImportDB.Click
        Dim bFileExists As Boolean
        Dim myDB As DAO.Database
        Dim myRS As DAO.Recordset
        ' Loop index over TeamList at the end; as a Short it can only count up to 32767 teams.
        Dim x As Short

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' The path is saves\<save name>\DB\<save name>edit.mdb under the application folder, so a
        ' save called Dynasty is read from saves\Dynasty\DB\Dynastyedit.mdb.
        If fileExists(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\DB\" & League.GetSaveName & "edit.mdb") = True Then
            bFileExists = True
        Else
            bFileExists = False
        End If

        ' A missing file ends the handler here with the full path shown, before any list is
        ' touched.
        If bFileExists = False Then
            MsgBox("Cannot find the file " & My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\DB\" & League.GetSaveName & "edit.mdb")
            Exit Sub
        End If

        ' The second and third arguments open the file exclusively and read-only, so the import
        ' never writes back to the edit database. An exception here leaves the handler directly,
        ' since nothing is open yet that needs closing.
        myDB = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\DB\" & League.GetSaveName & "edit.mdb", True, True)
        ' One Try covers all four tables. Rows copied before a failure stay applied to the lists,
        ' because the Catch only closes the database objects.
        Try
        ' ORDER BY only fixes the visiting order; each row finds its target through its PlayerID
        ' value, not its position.
        myRS = myDB.OpenRecordset("SELECT * FROM Players ORDER BY PlayerID")
        Do While myRS.EOF = False
            ' Players with no row in the table keep their current values, since only rows that are
            ' present are copied.
            With PlayerList.Item(myRS.Fields("PlayerID").Value)
                .SetFirstName(myRS.Fields("FirstName").Value)
                .SetLastName(myRS.Fields("LastName").Value)
                ' Option Strict Off lets each field's Variant value be converted implicitly to the
                ' property's type. A Null in a numeric column fails that conversion and sends
                ' control to the Catch.
                .Position = myRS.Fields("Position").Value
                .DepthPG = myRS.Fields("DepthPG").Value
                .DepthSG = myRS.Fields("DepthSG").Value
                .DepthSF = myRS.Fields("DepthSF").Value
                .DepthPF = myRS.Fields("DepthPF").Value
                .DepthC = myRS.Fields("DepthC").Value
                .Age = myRS.Fields("Age").Value
                .Experience = myRS.Fields("Experience").Value
                .JerseyNum = myRS.Fields("JerseyNum").Value
                .Height = myRS.Fields("Height").Value
                .SetDisplayHeight(myRS.Fields("DisplayHeight").Value)
                .Weight = myRS.Fields("Weight").Value
                .Redshirt = myRS.Fields("Redshirt").Value
                .RedshirtUsed = myRS.Fields("RedshirtUsed").Value
                .Scholarship = myRS.Fields("Scholarship").Value
                .SetHighSchool(myRS.Fields("HighSchool").Value)
                .SetHomeTown(myRS.Fields("HomeTown").Value)
                .SetHomeState(myRS.Fields("HomeState").Value)
                .SAT = myRS.Fields("SAT").Value
                .GPA = myRS.Fields("GPA").Value
                .AttitudeC = myRS.Fields("AttitudeC").Value
                .AttitudeT = myRS.Fields("AttitudeT").Value
                .Consistency = myRS.Fields("Consistency").Value
                .PlayingTime = myRS.Fields("PlayingTime").Value
                .Personality = myRS.Fields("Personality").Value
                .Durability = myRS.Fields("Durability").Value
                .WorkEthic = myRS.Fields("WorkEthic").Value
                .Popularity = myRS.Fields("Popularity").Value
                ' The Three column feeds PrefPerim; the other preference columns match their
                ' property names.
                .PrefDunk = myRS.Fields("Dunk").Value
                .PrefPost = myRS.Fields("Post").Value
                .PrefDrive = myRS.Fields("Drive").Value
                .PrefJumper = myRS.Fields("Jumper").Value
                .PrefPerim = myRS.Fields("Three").Value
                ' The second argument picks the slot: 1 receives the current rating here, and the
                ' same setters are called again below with 2 for the _POT columns.
                .SetFGJ(myRS.Fields("FGJ").Value, 1)
                .SetFT(myRS.Fields("FT").Value, 1)
                .SetFGI(myRS.Fields("FGI").Value, 1)
                .SetFGD(myRS.Fields("FGD").Value, 1)
                .SetFG3(myRS.Fields("FG3").Value, 1)
                .SetScoring(myRS.Fields("Scoring").Value, 1)
                .SetPassing(myRS.Fields("Passing").Value, 1)
                .SetHandling(myRS.Fields("Handling").Value, 1)
                .SetOReb(myRS.Fields("OReb").Value, 1)
                .SetDReb(myRS.Fields("DReb").Value, 1)
                .SetBlock(myRS.Fields("Block").Value, 1)
                .SetSteal(myRS.Fields("Steal").Value, 1)
                .SetDefender(myRS.Fields("Defender").Value, 1)
                .SetDiscipline(myRS.Fields("Discipline").Value, 1)
                .SetDrawFoul(myRS.Fields("DrawFoul").Value, 1)
                .SetBballIQ(myRS.Fields("BBallIQ").Value, 1)
                .SetAthletic(myRS.Fields("Athletic").Value, 1)
                ' Endurance has a single value; there is no Endurance_POT column to read.
                .Endurance = myRS.Fields("Endurance").Value
                .SetFGJ(myRS.Fields("FGJ_POT").Value, 2)
                .SetFT(myRS.Fields("FT_POT").Value, 2)
                .SetFGI(myRS.Fields("FGI_POT").Value, 2)
                .SetFGD(myRS.Fields("FGD_POT").Value, 2)
                .SetFG3(myRS.Fields("FG3_POT").Value, 2)
                .SetScoring(myRS.Fields("Scoring_POT").Value, 2)
                .SetPassing(myRS.Fields("Passing_POT").Value, 2)
                .SetHandling(myRS.Fields("Handling_POT").Value, 2)
                .SetOReb(myRS.Fields("OReb_POT").Value, 2)
                .SetDReb(myRS.Fields("DReb_POT").Value, 2)
                .SetBlock(myRS.Fields("Block_POT").Value, 2)
                .SetSteal(myRS.Fields("Steal_POT").Value, 2)
                .SetDefender(myRS.Fields("Defender_POT").Value, 2)
                .SetDiscipline(myRS.Fields("Discipline_POT").Value, 2)
                .SetDrawFoul(myRS.Fields("DrawFoul_POT").Value, 2)
                .SetBballIQ(myRS.Fields("BBallIQ_POT").Value, 2)
                .SetAthletic(myRS.Fields("Athletic_POT").Value, 2)
                .TimeInjured = myRS.Fields("TimeInjured").Value
                .InjuryID = myRS.Fields("InjuryID").Value
                ' The ten awareness columns go into slots 1 to 10, matching each column's numeric
                ' suffix.
                .SetOffenseAware(myRS.Fields("OffAware1").Value, 1)
                .SetOffenseAware(myRS.Fields("OffAware2").Value, 2)
                .SetOffenseAware(myRS.Fields("OffAware3").Value, 3)
                .SetOffenseAware(myRS.Fields("OffAware4").Value, 4)
                .SetOffenseAware(myRS.Fields("OffAware5").Value, 5)
                .SetOffenseAware(myRS.Fields("OffAware6").Value, 6)
                .SetOffenseAware(myRS.Fields("OffAware7").Value, 7)
                .SetOffenseAware(myRS.Fields("OffAware8").Value, 8)
                .SetOffenseAware(myRS.Fields("OffAware9").Value, 9)
                .SetOffenseAware(myRS.Fields("OffAware10").Value, 10)
                .SetDefenseAware(myRS.Fields("DefAware1").Value, 1)
                .SetDefenseAware(myRS.Fields("DefAware2").Value, 2)
                .SetDefenseAware(myRS.Fields("DefAware3").Value, 3)
                .SetDefenseAware(myRS.Fields("DefAware4").Value, 4)
                .SetDefenseAware(myRS.Fields("DefAware5").Value, 5)
                .SetDefenseAware(myRS.Fields("DefAware6").Value, 6)
                .SetDefenseAware(myRS.Fields("DefAware7").Value, 7)
                .SetDefenseAware(myRS.Fields("DefAware8").Value, 8)
                .SetDefenseAware(myRS.Fields("DefAware9").Value, 9)
                .SetDefenseAware(myRS.Fields("DefAware10").Value, 10)
            End With
            ' Without MoveNext the recordset would never reach EOF and the loop would not end.
            myRS.MoveNext()
        Loop
        ' The recordset is closed and released before myRS is reused for the next table.
        myRS.Close()
        ReleaseComObject(myRS)

        'Import the coach attribute DB file
        myRS = myDB.OpenRecordset("SELECT * FROM Coaches ORDER BY CoachID")
        Do While myRS.EOF = False
            ' Coaches are matched by CoachID; coaches with no row are left unchanged.
            With CoachList.Item(myRS.Fields("CoachID").Value)
                .SetFirstName(myRS.Fields("FirstName").Value)
                .SetLastName(myRS.Fields("LastName").Value)
                ' The table's Age, Experience, Wins and Losses columns map onto Coach-prefixed
                ' properties.
                .CoachAge = myRS.Fields("Age").Value
                .CoachExperience = myRS.Fields("Experience").Value
                .CoachWins = myRS.Fields("Wins").Value
                .CoachLosses = myRS.Fields("Losses").Value
                .CurrentRep = myRS.Fields("CurrentRep").Value
                .HistoricalRep = myRS.Fields("HistoricalRep").Value
                .Mentor = myRS.Fields("Mentor").Value
                .ContractYears = myRS.Fields("ContractYears").Value
                .ContractPerYear = myRS.Fields("ContractPer").Value
                .MainDef = myRS.Fields("MainDef").Value
                .MainPress = myRS.Fields("MainPress").Value
                .FullCtD = myRS.Fields("FullCourtD").Value
                .ZoneD = myRS.Fields("ZoneD").Value
                .DefIntesity = myRS.Fields("DefIntensity").Value
                .CrashDefReb = myRS.Fields("DefCrash").Value
                .CrashOffReb = myRS.Fields("OffCrash").Value
                .Rotation = myRS.Fields("Rotation").Value
                .PlayerPref = myRS.Fields("PlayerPref").Value
                .OffPace = myRS.Fields("OffPace").Value
                ' The OffFreedom column feeds TransOff, and NormalOff is not read from the file
                ' but derived as its complement, so a stored 30 gives NormalOff 70 and the two
                ' always total 100 after import.
                .TransOff = myRS.Fields("OffFreedom").Value
                .NormalOff = 100 - .TransOff
                .OffFocus = myRS.Fields("OffFocus").Value
                .Temper = myRS.Fields("Temper").Value
                .Ambition = myRS.Fields("Ambition").Value
                .Academics = myRS.Fields("Academics").Value
                .Integrity = myRS.Fields("Integrity").Value
                .Discipline = myRS.Fields("Discipline").Value
                ' The Goodwill column is stored as FireRating.
                .FireRating = myRS.Fields("Goodwill").Value
                ' As with players, slot 1 takes the current skill and slot 2, below, takes the
                ' _POT value.
                .SetOffSkill(myRS.Fields("Offense").Value, 1)
                .SetDefSkill(myRS.Fields("Defense").Value, 1)
                .SetRecruiting(myRS.Fields("Recruiting").Value, 1)
                .SetScouting(myRS.Fields("Scouting").Value, 1)
                .SetDevPlayer(myRS.Fields("DevPlayers").Value, 1)
                .SetOffSkill(myRS.Fields("Offense_POT").Value, 2)
                .SetDefSkill(myRS.Fields("Defense_POT").Value, 2)
                .SetRecruiting(myRS.Fields("Recruiting_POT").Value, 2)
                .SetScouting(myRS.Fields("Scouting_POT").Value, 2)
                .SetDevPlayer(myRS.Fields("DevPlayers_POT").Value, 2)
                .ConfChamps = myRS.Fields("ConfTourneyChamp").Value
                .MainTournAppear = myRS.Fields("MainTourneyAppear").Value
                .SecondTournAppear = myRS.Fields("SecondTourneyAppear").Value
                .Sweet16s = myRS.Fields("Sweet16s").Value
                .Final4s = myRS.Fields("Final4s").Value
                .Championships = myRS.Fields("MainTourneyChamps").Value
                .SecondTournChamps = myRS.Fields("SecondTourneyChamps").Value
                .TwentyWinSeasons = myRS.Fields("TwentyWins").Value
                .ConfCOY = myRS.Fields("ConfCOY").Value
                .NationalCOY = myRS.Fields("NationalCOY").Value
                .AllConfPlayers = myRS.Fields("AllConfPlayers").Value
                .AllAmericanPlayers = myRS.Fields("AllAmericanPlayers").Value
                .NationalPOYs = myRS.Fields("NationalPOYs").Value
                .DraftedPlayers = myRS.Fields("ProPlayers").Value
            End With
            myRS.MoveNext()
        Loop
        myRS.Close()
        ReleaseComObject(myRS)

        'Import the team attribute DB file
        myRS = myDB.OpenRecordset("SELECT * FROM Teams ORDER BY TeamID")
        Do While myRS.EOF = False
            ' Teams are matched by TeamID. Only names, arena, ratings and history counts are read,
            ' so ownership such as HumanOwned is never changed by the import.
            With TeamList.Item(myRS.Fields("TeamID").Value)
                .SetSchoolName(myRS.Fields("SchoolName").Value)
                .SetMascotName(myRS.Fields("MascotName").Value)
                .SetTeamAbbrev(myRS.Fields("Abbrev").Value)
                .SetCityName(myRS.Fields("City").Value)
                .SetState(myRS.Fields("State").Value)
                .CurrentPrestige = myRS.Fields("CurrentPrestige").Value
                .HistoricalPrestige = myRS.Fields("HistoricalPrestige").Value
                .SetArena(myRS.Fields("Arena").Value)
                .Capacity = myRS.Fields("Capacity").Value
                .Academics = myRS.Fields("Academics").Value
                .Facilities = myRS.Fields("Facilities").Value
                .TeamWins = myRS.Fields("TeamWins").Value
                .TeamLosses = myRS.Fields("TeamLosses").Value
                .TeamChampionships = myRS.Fields("TeamChampionships").Value
                .TeamFinal4s = myRS.Fields("TeamFinalFours").Value
                .TeamSweet16s = myRS.Fields("TeamSweetSixteens").Value
                .TeamConfChamp = myRS.Fields("TeamConfChamps").Value
                .TeamMainTournAppear = myRS.Fields("TeamMainTournAppear").Value
                .TeamSecondTournAppear = myRS.Fields("TeamSecondTournAppear").Value
                .TeamSecondTournChamps = myRS.Fields("TeamSecondTournChamps").Value
            End With
            myRS.MoveNext()
        Loop
        myRS.Close()
        ReleaseComObject(myRS)

        'Import the conference attribute DB file
        myRS = myDB.OpenRecordset("SELECT * FROM Conferences ORDER BY ConfID")
        Do While myRS.EOF = False
            ' Conferences are matched by ConfID, the last of the four tables.
            With ConferenceList.Item(myRS.Fields("ConfID").Value)
                .SetConfName(myRS.Fields("ConfName").Value)
                .SetConfAbbrev(myRS.Fields("ConfAbbrev").Value)
                ' Each conference has two division name slots, filled from DivName1 and DivName2.
                .SetDivName(myRS.Fields("DivName1").Value, 1)
                .SetDivName(myRS.Fields("DivName2").Value, 2)
                .SetLogoPath(myRS.Fields("LogoPath").Value)
                .ConfTourn = myRS.Fields("ConfTourney").Value
                .SetTournType(myRS.Fields("TourneyType").Value)
                .NumInTourn = myRS.Fields("NumInTourney").Value
            End With
            myRS.MoveNext()
        Loop
        myRS.Close()
        ReleaseComObject(myRS)

        Catch
            ' The inner Try swallows errors from a recordset that is already closed or was never
            ' opened, so the database is still closed and released.
            Try
                myRS.Close()
                ReleaseComObject(myRS)
            Catch
            End Try
            myDB.Close()
            ReleaseComObject(myDB)
            ' Rethrowing keeps the original exception; ratings are not recalculated and no success
            ' message is shown after a failure.
            Throw
        End Try

        ' On success the database is closed only after all four tables have been read.
        myDB.Close()
        ReleaseComObject(myDB)

        ' RatePlayers runs only after every table has been copied and the file is closed, so it
        ' sees the imported values; each call passes the team's TeamID as both arguments.
        If League.IsMPLeague = False Then
            For x = 1 To TeamList.Count
                If TeamList.Item(x).HumanOwned = True Then
                    Call RatePlayers(TeamList.Item(x).TeamID, TeamList.Item(x).TeamID)
                End If
            Next
        Else
            For x = 1 To TeamList.Count
                Call RatePlayers(TeamList.Item(x).TeamID, TeamList.Item(x).TeamID)
            Next
        End If

        ' Reached only when all four tables were read and the rating pass finished without an
        ' exception.
        MsgBox("League data imported!")

    End Sub
End Class
