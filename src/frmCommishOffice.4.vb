Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports DAO
Partial Public Class frmCommishOffice
    Inherits LoadOnceForm

    Private Sub butExportDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butExportDB.Click

        Dim j As Short

        Dim i As DAO.Database
        Dim nw As DAO.Recordset

        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")

        If VB.Dir((My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\DB\"), FileAttribute.Directory) = "" Then
            MkDir(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\DB\")
        End If

        'Open up the database template

        If fileExists(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\DB\" & League.GetSaveName & "edit.mdb") = True Then
            Kill(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\DB\" & League.GetSaveName & "edit.mdb")
        End If

        FileCopy(My.Application.Info.DirectoryPath & "\editor.dat", My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\DB\" & League.GetSaveName & "edit.mdb")
        i = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\DB\" & League.GetSaveName & "edit.mdb", True, False)

        'Export the players

        nw = i.OpenRecordset("Players")

        For j = 1 To PlayerList.Count

            With PlayerList.Item(j)

                nw.AddNew()
                nw.Fields("PlayerID").Value = .PlayerID
                nw.Fields("TeamID").Value = .TeamID
                If .TeamID > 0 Then nw.Fields("Team").Value = TeamList.Item(.TeamID).GetTeamAbbrev() Else nw.Fields("Team").Value = "none"
                nw.Fields("FirstName").Value = .GetFirstName()
                nw.Fields("LastName").Value = .GetLastName()
                nw.Fields("Position").Value = .Position
                nw.Fields("DepthPG").Value = .DepthPG
                nw.Fields("DepthSG").Value = .DepthSG
                nw.Fields("DepthSF").Value = .DepthSF
                nw.Fields("DepthPF").Value = .DepthPF
                nw.Fields("DepthC").Value = .DepthC
                nw.Fields("Age").Value = .Age
                nw.Fields("Experience").Value = .Experience
                nw.Fields("JerseyNum").Value = .JerseyNum
                nw.Fields("Height").Value = .Height
                nw.Fields("DisplayHeight").Value = .GetDisplayHeight()
                nw.Fields("Weight").Value = .Weight
                nw.Fields("Redshirt").Value = .Redshirt
                nw.Fields("RedshirtUsed").Value = .RedshirtUsed
                nw.Fields("Scholarship").Value = .Scholarship
                nw.Fields("HighSchool").Value = .GetHighSchool()
                nw.Fields("HomeTown").Value = .GetHomeTown()
                nw.Fields("HomeState").Value = .GetHomeState()
                nw.Fields("SAT").Value = .SAT
                nw.Fields("GPA").Value = .GPA
                nw.Fields("AttitudeC").Value = .AttitudeC
                nw.Fields("AttitudeT").Value = .AttitudeT
                nw.Fields("Consistency").Value = .Consistency
                nw.Fields("PlayingTime").Value = .PlayingTime
                nw.Fields("Personality").Value = .Personality
                nw.Fields("Durability").Value = .Durability
                nw.Fields("WorkEthic").Value = .WorkEthic
                nw.Fields("Popularity").Value = .Popularity
                nw.Fields("Dunk").Value = .PrefDunk
                nw.Fields("Post").Value = .PrefPost
                nw.Fields("Drive").Value = .PrefDrive
                nw.Fields("Jumper").Value = .PrefJumper
                nw.Fields("Three").Value = .PrefPerim
                nw.Fields("FGJ").Value = .GetFGJ(1)
                nw.Fields("FT").Value = .GetFT(1)
                nw.Fields("FGI").Value = .GetFGI(1)
                nw.Fields("FGD").Value = .GetFGD(1)
                nw.Fields("FG3").Value = .GetFG3(1)
                nw.Fields("Scoring").Value = .GetScoring(1)
                nw.Fields("Passing").Value = .GetPassing(1)
                nw.Fields("Handling").Value = .GetHandling(1)
                nw.Fields("OReb").Value = .GetOReb(1)
                nw.Fields("DReb").Value = .GetDReb(1)
                nw.Fields("Block").Value = .GetBlock(1)
                nw.Fields("Steal").Value = .GetSteal(1)
                nw.Fields("Defender").Value = .GetDefender(1)
                nw.Fields("Discipline").Value = .GetDiscipline(1)
                nw.Fields("DrawFoul").Value = .GetDrawFoul(1)
                nw.Fields("BballIQ").Value = .GetBballIQ(1)
                nw.Fields("Athletic").Value = .GetAthletic(1)
                nw.Fields("Endurance").Value = .Endurance
                nw.Fields("FGJ_POT").Value = .GetFGJ(2)
                nw.Fields("FT_POT").Value = .GetFT(2)
                nw.Fields("FGI_POT").Value = .GetFGI(2)
                nw.Fields("FGD_POT").Value = .GetFGD(2)
                nw.Fields("FG3_POT").Value = .GetFG3(2)
                nw.Fields("Scoring_POT").Value = .GetScoring(2)
                nw.Fields("Passing_POT").Value = .GetPassing(2)
                nw.Fields("Handling_POT").Value = .GetHandling(2)
                nw.Fields("OReb_POT").Value = .GetOReb(2)
                nw.Fields("DReb_POT").Value = .GetDReb(2)
                nw.Fields("Block_POT").Value = .GetBlock(2)
                nw.Fields("Steal_POT").Value = .GetSteal(2)
                nw.Fields("Defender_POT").Value = .GetDefender(2)
                nw.Fields("Discipline_POT").Value = .GetDiscipline(2)
                nw.Fields("DrawFoul_POT").Value = .GetDrawFoul(2)
                nw.Fields("BballIQ_POT").Value = .GetBballIQ(2)
                nw.Fields("Athletic_POT").Value = .GetAthletic(2)
                nw.Fields("TimeInjured").Value = .TimeInjured
                nw.Fields("InjuryID").Value = .InjuryID
                nw.Fields("OffAware1").Value = .GetOffenseAware(1)
                nw.Fields("OffAware2").Value = .GetOffenseAware(2)
                nw.Fields("OffAware3").Value = .GetOffenseAware(3)
                nw.Fields("OffAware4").Value = .GetOffenseAware(4)
                nw.Fields("OffAware5").Value = .GetOffenseAware(5)
                nw.Fields("OffAware6").Value = .GetOffenseAware(6)
                nw.Fields("OffAware7").Value = .GetOffenseAware(7)
                nw.Fields("OffAware8").Value = .GetOffenseAware(8)
                nw.Fields("OffAware9").Value = .GetOffenseAware(9)
                nw.Fields("OffAware10").Value = .GetOffenseAware(10)
                nw.Fields("DefAware1").Value = .GetDefenseAware(1)
                nw.Fields("DefAware2").Value = .GetDefenseAware(2)
                nw.Fields("DefAware3").Value = .GetDefenseAware(3)
                nw.Fields("DefAware4").Value = .GetDefenseAware(4)
                nw.Fields("DefAware5").Value = .GetDefenseAware(5)
                nw.Fields("DefAware6").Value = .GetDefenseAware(6)
                nw.Fields("DefAware7").Value = .GetDefenseAware(7)
                nw.Fields("DefAware8").Value = .GetDefenseAware(8)
                nw.Fields("DefAware9").Value = .GetDefenseAware(9)
                nw.Fields("DefAware10").Value = .GetDefenseAware(10)
                nw.Update()

            End With

        Next

        nw.Close()
        ReleaseComObject(nw)

        'Export the coaches

        nw = i.OpenRecordset("Coaches")

        For j = 1 To CoachList.Count

            With CoachList.Item(j)

                nw.AddNew()
                nw.Fields("CoachID").Value = .CoachID
                nw.Fields("FirstName").Value = .GetFirstName()
                nw.Fields("LastName").Value = .GetLastName()
                nw.Fields("TeamID").Value = .TeamID
                nw.Fields("Level").Value = .Level
                nw.Fields("Age").Value = .CoachAge
                nw.Fields("Experience").Value = .CoachExperience
                nw.Fields("Wins").Value = .CoachWins
                nw.Fields("Losses").Value = .CoachLosses
                nw.Fields("CurrentRep").Value = .CurrentRep
                nw.Fields("HistoricalRep").Value = .HistoricalRep
                nw.Fields("Mentor").Value = .Mentor
                nw.Fields("ContractYears").Value = .ContractYears
                nw.Fields("ContractPer").Value = .ContractPerYear
                nw.Fields("MainDef").Value = .MainDef
                nw.Fields("MainPress").Value = .MainPress
                nw.Fields("FullCourtD").Value = .FullCtD
                nw.Fields("ZoneD").Value = .ZoneD
                nw.Fields("DefIntensity").Value = .DefIntesity
                nw.Fields("DefCrash").Value = .CrashDefReb
                nw.Fields("OffCrash").Value = .CrashOffReb
                nw.Fields("Rotation").Value = .Rotation
                nw.Fields("PlayerPref").Value = .PlayerPref
                nw.Fields("OffPace").Value = .OffPace
                nw.Fields("OffFocus").Value = .OffFocus
                nw.Fields("OffFreedom").Value = .TransOff
                nw.Fields("Temper").Value = .Temper
                nw.Fields("Ambition").Value = .Ambition
                nw.Fields("Academics").Value = .Academics
                nw.Fields("Integrity").Value = .Integrity
                nw.Fields("Discipline").Value = .Discipline
                nw.Fields("Goodwill").Value = .FireRating
                nw.Fields("Offense").Value = .GetOffSkill(1)
                nw.Fields("Defense").Value = .GetDefSkill(1)
                nw.Fields("Recruiting").Value = .GetRecruiting(1)
                nw.Fields("Scouting").Value = .GetScouting(1)
                nw.Fields("DevPlayers").Value = .GetDevPlayer(1)
                nw.Fields("Offense_POT").Value = .GetOffSkill(2)
                nw.Fields("Defense_POT").Value = .GetDefSkill(2)
                nw.Fields("Recruiting_POT").Value = .GetRecruiting(2)
                nw.Fields("Scouting_POT").Value = .GetScouting(2)
                nw.Fields("DevPlayers_POT").Value = .GetDevPlayer(2)
                nw.Fields("ConfTourneyChamp").Value = .ConfChamps
                nw.Fields("MainTourneyAppear").Value = .MainTournAppear
                nw.Fields("SecondTourneyAppear").Value = .SecondTournAppear
                nw.Fields("Sweet16s").Value = .Sweet16s
                nw.Fields("Final4s").Value = .Final4s
                nw.Fields("MainTourneyChamps").Value = .Championships
                nw.Fields("SecondTourneyChamps").Value = .SecondTournChamps
                nw.Fields("TwentyWins").Value = .TwentyWinSeasons
                nw.Fields("ConfCOY").Value = .ConfCOY
                nw.Fields("NationalCOY").Value = .NationalCOY
                nw.Fields("AllConfPlayers").Value = .AllConfPlayers
                nw.Fields("AllAmericanPlayers").Value = .AllAmericanPlayers
                nw.Fields("NationalPOYs").Value = .NationalPOYs
                nw.Fields("ProPlayers").Value = .DraftedPlayers
                nw.Update()

            End With

        Next j

        nw.Close()
        ReleaseComObject(nw)

        'Export the teams

        nw = i.OpenRecordset("Teams")

        For j = 1 To TeamList.Count

            With TeamList.Item(j)

                nw.AddNew()
                nw.Fields("TeamID").Value = .TeamID
                nw.Fields("SchoolName").Value = .GetSchoolName()
                nw.Fields("MascotName").Value = .GetMascotName()
                nw.Fields("Abbrev").Value = .GetTeamAbbrev()
                nw.Fields("City").Value = .GetCityName()
                nw.Fields("State").Value = .GetState()
                nw.Fields("CoachH").Value = .GetCoachID(1)
                nw.Fields("Coach1").Value = .GetCoachID(2)
                nw.Fields("Coach2").Value = .GetCoachID(3)
                nw.Fields("Coach3").Value = .GetCoachID(4)
                nw.Fields("DivID").Value = .DivisionID
                nw.Fields("ConfID").Value = .ConferenceID
                nw.Fields("CurrentPrestige").Value = .CurrentPrestige
                nw.Fields("HistoricalPrestige").Value = .HistoricalPrestige
                nw.Fields("Arena").Value = .GetArena()
                nw.Fields("Capacity").Value = .Capacity
                nw.Fields("Academics").Value = .Academics
                nw.Fields("Facilities").Value = .Facilities
                nw.Fields("TeamWins").Value = .TeamWins
                nw.Fields("TeamLosses").Value = .TeamLosses
                nw.Fields("TeamChampionships").Value = .TeamChampionships
                nw.Fields("TeamFinalFours").Value = .TeamFinal4s
                nw.Fields("TeamSweetSixteens").Value = .TeamSweet16s
                nw.Fields("TeamConfChamps").Value = .TeamConfChamp
                nw.Fields("TeamMainTournAppear").Value = .TeamMainTournAppear
                nw.Fields("TeamSecondTournAppear").Value = .TeamSecondTournAppear
                nw.Fields("TeamSecondTournChamps").Value = .TeamSecondTournChamps
                nw.Fields("LogoPath").Value = .GetLogoPath()
                nw.Fields("CourtPath").Value = .GetCourtPath()
                nw.Fields("HomeJersey").Value = .GetHomeJerseyPath()
                nw.Fields("NumColorHome").Value = .NumberColorHome
                nw.Fields("AwayJersey").Value = .GetAwayJerseyPath()
                nw.Fields("NumColorAway").Value = .NumberColorAway
                nw.Fields("AltJersey").Value = .GetAlternateJerseyPath()
                nw.Fields("NumColorAlt").Value = .NumberColorAlternate
                nw.Fields("PrimeColor").Value = .PrimeColor
                nw.Fields("SecondColor").Value = .SecondColor
                nw.Update()

            End With

        Next j

        nw.Close()
        ReleaseComObject(nw)

        'Export the Conferences

        nw = i.OpenRecordset("Conferences")

        For j = 1 To ConferenceList.Count

            With ConferenceList.Item(j)

                nw.AddNew()
                nw.Fields("ConfID").Value = .ConferenceID
                nw.Fields("ConfName").Value = .GetConfName()
                nw.Fields("ConfAbbrev").Value = .GetConfAbbrev()
                nw.Fields("NumTeams").Value = .NumTeams
                nw.Fields("NumDivisions").Value = .NumDiv
                nw.Fields("DivName1").Value = .GetDivName(1)
                nw.Fields("DivName2").Value = .GetDivName(2)
                nw.Fields("LogoPath").Value = .GetLogoPath()
                nw.Fields("ConfType").Value = .GetConfType()
                nw.Fields("ConfTourney").Value = .ConfTourn
                nw.Fields("TourneyType").Value = .GetTournType()
                nw.Fields("NumInTourney").Value = .NumInTourn
                nw.Update()

            End With

        Next j

        nw.Close()
        ReleaseComObject(nw)

        i.Close()
        ReleaseComObject(i)

        MsgBox("Your export is complete and can be found at " & My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\DB\" & League.GetSaveName & "edit.mdb - WARNING: DO NOT ADD OR DELETE ENTRIES IF YOU PLAN ON IMPORTING YOUR CHANGES. Simply edit the info that is there or else your file will become corrupt. Also, do not edit the first ID column for any table - you may edit other IDs in the tables in order to reference the proper field of another table.")

    End Sub

End Class
