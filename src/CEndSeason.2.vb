Partial Public Class CEndSeason

    ''' <summary>
    ''' Writes each rostered player's current season totals and derived averages to SeasonStats and
    ''' LastSeason. It also writes the player's tournament totals to TourneyStats when the team
    ''' appears in a tournament game. It works on the working save and closes it when done.
    ''' </summary>
    Private Sub ArchiveSeason()
        ' Indexed by TeamID from 1 to 352, and element 0 is never read.
        Dim TourneyDone(352) As Boolean

        ' Short counters cap PlayerList at 32,767 entries before the loop index overflows.
        Dim i, j As Short

        ' Holds, per TeamID, the TournamentNumber taken from the tournament games scanned below,
        ' with 0 meaning no game was found for that team. Further down, only the values 91, 92 and
        ' 10 pick a name getter and a stats list for the TourneyStats row.
        Dim TourneyCode(352) As Short
        ' Holds the tournament name for the Team column of a TourneyStats row. Each of the three
        ' branches assigns it before reading it, so a value from an earlier player never reaches a
        ' later player's row.
        Dim TeamString As String

        ' Passing True as the options argument opens the save in exclusive mode, so no other
        ' connection can hold working.cbb open while the season is archived.
        DB = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True)

        ' Every team starts unflagged, so only teams found in those schedule entries get
        ' tournament rows.
        For i = 1 To 352
            ' VB.NET local arrays already start as False and 0, so these resets only make the
            ' starting state explicit for indexes 1 to 352. Index 0 is left at its default.
            TourneyDone(i) = False
            ' A code of 0 matches none of 91, 92 or 10, and any team flagged in TourneyDone below
            ' also gets a code in the same pass.
            TourneyCode(i) = 0
        Next i

        ' A team counts as a tournament team only if it appears in the games stored in
        ' ScheduleList entries 121 through 125.
        For i = 121 To 125
            ' Each ScheduleList entry is walked through Item from 1 to Count, so it is 1-based. An
            ' entry with no games adds no teams, because the inner loop does not run.
            For j = 1 To ScheduleList(i).Count
                ' Home and Visitor are used directly as array indexes, so each must lie between 0
                ' and 352. Otherwise the assignment throws IndexOutOfRangeException before any
                ' table is touched.
                TourneyDone(ScheduleList(i).Item(j).Home) = True
                ' Both sides of every game are flagged, so a team that appears only as the visitor
                ' still qualifies for tournament rows.
                TourneyDone(ScheduleList(i).Item(j).Visitor) = True

                ' A team seen in several games keeps the TournamentNumber of the last game
                ' scanned, so each team maps to one tournament and gets at most one TourneyStats
                ' row per player.
                TourneyCode(ScheduleList(i).Item(j).Home) = ScheduleList(i).Item(j).TournamentNumber
                ' Entries are scanned in ascending order of i and then j. For example, a team seen
                ' first in a game numbered 10 in entry 121 and later in one numbered 91 in entry
                ' 123 ends with code 91, and its players are archived from Tourn2StatsList.
                TourneyCode(ScheduleList(i).Item(j).Visitor) = ScheduleList(i).Item(j).TournamentNumber
            Next j
        Next i

        ' LastSeason is emptied before any rows are added, so it holds only the season being
        ' archived. Clearing it after the player loop would wipe the rows just written.
        ' SeasonStats is not cleared and gains one row per rostered player every season.
        dbRecordset = DB.OpenRecordset("LastSeason")
        ' On an empty table EOF is True at once, so the loop body never runs and LastSeason stays
        ' empty.
        Do While dbRecordset.EOF = False
            ' In DAO, Delete removes the current record but does not move the cursor. The MoveNext
            ' that follows is what reaches the next row, and without it the next Delete would act
            ' on the record already deleted.
            dbRecordset.Delete()
            dbRecordset.MoveNext()
        Loop
        ' The shared dbRecordset variable is closed here so it can be reopened on SeasonStats
        ' inside the player loop.
        dbRecordset.Close()

        ' PlayerList is read through Item from 1 to Count. With an empty list no rows are written,
        ' and only the progress step and the database Close below take effect.
        For i = 1 To PlayerList.Count
            ' Players with a TeamID of 0 or less get no rows in any table. TeamID also indexes
            ' TeamList and the two arrays bounded at 352, so it must stay within 1 to 352.
            If PlayerList.Item(i).TeamID > 0 Then

            Else : GoTo NextPlayersLoop
            End If

            ' Each table is opened, given one new row, updated and closed within the same player's
            ' pass, so no recordset stays open from one player to the next.
            dbRecordset = DB.OpenRecordset("SeasonStats")
            ' AddNew starts a blank row in the edit buffer. The assignments that follow fill it,
            ' and the Update further down commits it as one new record.
            dbRecordset.AddNew()
            ' The same League.SeasonID is written to this player's LastSeason row and any
            ' TourneyStats row, so all of a player's rows from one run share a season value.
            dbRecordset.Fields("SeasonID").Value = League.SeasonID
            ' Rows are keyed by UniquePID, while every stats list is indexed by PlayerID. The two
            ' are not interchangeable.
            dbRecordset.Fields("PlayerID").Value = PlayerList.Item(i).UniquePID
            ' First and last name are joined with a single space into one text column.
            dbRecordset.Fields("PlayerName").Value = PlayerList.Item(i).GetFirstName & " " & PlayerList.Item(i).GetLastName
            ' TeamList is indexed directly by TeamID, which is why the positive-TeamID check above
            ' has to pass first. The school name is written as text, not as a team index.
            dbRecordset.Fields("Team").Value = TeamList.Item(PlayerList.Item(i).TeamID).GetSchoolName
            ' The raw counts from here through TripleDoubles are copied straight from the
            ' CurrentStatsList entry for this PlayerID. The derived columns below are computed
            ' from those same values, so every row agrees with itself.
            dbRecordset.Fields("G").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).G
            dbRecordset.Fields("GS").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).GS
            dbRecordset.Fields("Minutes").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).Minutes
            dbRecordset.Fields("FGA").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FGA
            dbRecordset.Fields("FGM").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FGM
            dbRecordset.Fields("FTA").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FTA
            dbRecordset.Fields("FTM").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FTM
            dbRecordset.Fields("FG3PA").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FG3PA
            dbRecordset.Fields("FG3PM").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FG3PM
            dbRecordset.Fields("Points").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).Points
            dbRecordset.Fields("Assists").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).Assists
            dbRecordset.Fields("ORebs").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).ORebs
            dbRecordset.Fields("DRebs").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).DRebs
            dbRecordset.Fields("Steals").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).Steals
            dbRecordset.Fields("Blocks").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).Blocks
            dbRecordset.Fields("Turnovers").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).Turnovers
            dbRecordset.Fields("DQ").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).DQ
            ' DoubleDoubles and TripleDoubles are taken as already counted in CurrentStatsList.
            ' Nothing here derives them from the other totals.
            dbRecordset.Fields("DoubleDoubles").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).DoubleDoubles
            dbRecordset.Fields("TripleDoubles").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).TripleDoubles
            ' Shooting percentages are stored as fractions, not multiplied by 100, so 45 made on
            ' 100 attempts stores 0.45. A player with no attempts gets 0 instead of a division by
            ' zero.
            If CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FGA > 0 Then dbRecordset.Fields("FGPct").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FGM / CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FGA Else dbRecordset.Fields("FGPct").Value = 0
            ' Free throws follow the same rule: 18 made on 24 attempts stores 0.75, and zero
            ' attempts stores 0 instead of leaving the column unset.
            If CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FTA > 0 Then dbRecordset.Fields("FTPct").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FTM / CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FTA Else dbRecordset.Fields("FTPct").Value = 0
            ' Three-point percentage uses only FG3PM over FG3PA, so 10 made on 40 attempts stores
            ' 0.25 whatever the player's other shooting looks like.
            If CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FG3PA > 0 Then dbRecordset.Fields("FG3PPct").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FG3PM / CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FG3PA Else dbRecordset.Fields("FG3PPct").Value = 0
            ' Per-game averages divide season totals by games played, so 312 points over 26 games
            ' gives a PPG of 12. A player with no games gets every average written as 0.
            If CurrentStatsList.Item(PlayerList.Item(i).PlayerID).G > 0 Then
                ' Minutes per game divides total minutes by G, so 780 minutes over 26 games stores
                ' 30. Because / keeps the fraction, 781 minutes over 26 games stores about 30.04.
                dbRecordset.Fields("MPG").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).Minutes / CurrentStatsList.Item(PlayerList.Item(i).PlayerID).G
                dbRecordset.Fields("PPG").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).Points / CurrentStatsList.Item(PlayerList.Item(i).PlayerID).G
                dbRecordset.Fields("APG").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).Assists / CurrentStatsList.Item(PlayerList.Item(i).PlayerID).G
                ' ORPG and dRPG are each divided on their own, while RPG further down is divided
                ' again from the summed totals. For example, 40 offensive and 90 defensive over 26
                ' games give about 1.54 and 3.46.
                dbRecordset.Fields("ORPG").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).ORebs / CurrentStatsList.Item(PlayerList.Item(i).PlayerID).G
                dbRecordset.Fields("dRPG").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).DRebs / CurrentStatsList.Item(PlayerList.Item(i).PlayerID).G
                ' Both rebound kinds are added before dividing, so 40 offensive plus 90 defensive
                ' over 26 games gives 5.
                dbRecordset.Fields("RPG").Value = (CurrentStatsList.Item(PlayerList.Item(i).PlayerID).ORebs + CurrentStatsList.Item(PlayerList.Item(i).PlayerID).DRebs) / CurrentStatsList.Item(PlayerList.Item(i).PlayerID).G
                ' Steals, blocks and turnovers per game use the same G divisor, so 52 steals over
                ' 26 games stores 2.
                dbRecordset.Fields("SPG").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).Steals / CurrentStatsList.Item(PlayerList.Item(i).PlayerID).G
                dbRecordset.Fields("BPG").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).Blocks / CurrentStatsList.Item(PlayerList.Item(i).PlayerID).G
                dbRecordset.Fields("TOPG").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).Turnovers / CurrentStatsList.Item(PlayerList.Item(i).PlayerID).G
            Else
                ' The zeros are written explicitly, so a player who appeared in no games still
                ' gets a value in each of the nine average columns.
                dbRecordset.Fields("MPG").Value = 0
                dbRecordset.Fields("PPG").Value = 0
                dbRecordset.Fields("APG").Value = 0
                dbRecordset.Fields("ORPG").Value = 0
                dbRecordset.Fields("dRPG").Value = 0
                dbRecordset.Fields("RPG").Value = 0
                dbRecordset.Fields("SPG").Value = 0
                dbRecordset.Fields("BPG").Value = 0
                ' Every average set in the G > 0 branch is also set here. A new average column
                ' added above needs a matching zero in this branch.
                dbRecordset.Fields("TOPG").Value = 0
            End If
            ' Nothing reaches the table until Update, so every field has to be set before this
            ' call.
            dbRecordset.Update()
            ' This SeasonStats recordset is closed before the same variable is reassigned to
            ' LastSeason. Reassigning without closing would leave the SeasonStats recordset open
            ' but unreachable.
            dbRecordset.Close()

            ' This row repeats the SeasonStats row field for field. Any column added or changed
            ' there has to be mirrored here.
            dbRecordset = DB.OpenRecordset("LastSeason")
            ' LastSeason was emptied at the start of this run. After the loop it holds exactly one
            ' row per player whose TeamID is positive.
            dbRecordset.AddNew()
            dbRecordset.Fields("SeasonID").Value = League.SeasonID
            dbRecordset.Fields("PlayerID").Value = PlayerList.Item(i).UniquePID
            dbRecordset.Fields("PlayerName").Value = PlayerList.Item(i).GetFirstName & " " & PlayerList.Item(i).GetLastName
            ' As in SeasonStats, Team here is the school name alone, with no tournament suffix.
            dbRecordset.Fields("Team").Value = TeamList.Item(PlayerList.Item(i).TeamID).GetSchoolName
            dbRecordset.Fields("G").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).G
            dbRecordset.Fields("GS").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).GS
            dbRecordset.Fields("Minutes").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).Minutes
            dbRecordset.Fields("FGA").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FGA
            dbRecordset.Fields("FGM").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FGM
            dbRecordset.Fields("FTA").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FTA
            dbRecordset.Fields("FTM").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FTM
            dbRecordset.Fields("FG3PA").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FG3PA
            dbRecordset.Fields("FG3PM").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FG3PM
            dbRecordset.Fields("Points").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).Points
            dbRecordset.Fields("Assists").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).Assists
            dbRecordset.Fields("ORebs").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).ORebs
            dbRecordset.Fields("DRebs").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).DRebs
            dbRecordset.Fields("Steals").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).Steals
            dbRecordset.Fields("Blocks").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).Blocks
            dbRecordset.Fields("Turnovers").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).Turnovers
            dbRecordset.Fields("DQ").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).DQ
            dbRecordset.Fields("DoubleDoubles").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).DoubleDoubles
            dbRecordset.Fields("TripleDoubles").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).TripleDoubles
            ' The percentage and per-game rules match the SeasonStats ones exactly, including
            ' writing 0 when attempts or games are 0, so the two tables agree for the same season
            ' and player.
            If CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FGA > 0 Then dbRecordset.Fields("FGPct").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FGM / CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FGA Else dbRecordset.Fields("FGPct").Value = 0
            If CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FTA > 0 Then dbRecordset.Fields("FTPct").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FTM / CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FTA Else dbRecordset.Fields("FTPct").Value = 0
            If CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FG3PA > 0 Then dbRecordset.Fields("FG3PPct").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FG3PM / CurrentStatsList.Item(PlayerList.Item(i).PlayerID).FG3PA Else dbRecordset.Fields("FG3PPct").Value = 0
            If CurrentStatsList.Item(PlayerList.Item(i).PlayerID).G > 0 Then
                dbRecordset.Fields("MPG").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).Minutes / CurrentStatsList.Item(PlayerList.Item(i).PlayerID).G
                dbRecordset.Fields("PPG").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).Points / CurrentStatsList.Item(PlayerList.Item(i).PlayerID).G
                dbRecordset.Fields("APG").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).Assists / CurrentStatsList.Item(PlayerList.Item(i).PlayerID).G
                dbRecordset.Fields("ORPG").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).ORebs / CurrentStatsList.Item(PlayerList.Item(i).PlayerID).G
                dbRecordset.Fields("dRPG").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).DRebs / CurrentStatsList.Item(PlayerList.Item(i).PlayerID).G
                ' Here too the two rebound totals are added before dividing, so 26 offensive and
                ' 52 defensive over 26 games stores 3.
                dbRecordset.Fields("RPG").Value = (CurrentStatsList.Item(PlayerList.Item(i).PlayerID).ORebs + CurrentStatsList.Item(PlayerList.Item(i).PlayerID).DRebs) / CurrentStatsList.Item(PlayerList.Item(i).PlayerID).G
                dbRecordset.Fields("SPG").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).Steals / CurrentStatsList.Item(PlayerList.Item(i).PlayerID).G
                dbRecordset.Fields("BPG").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).Blocks / CurrentStatsList.Item(PlayerList.Item(i).PlayerID).G
                dbRecordset.Fields("TOPG").Value = CurrentStatsList.Item(PlayerList.Item(i).PlayerID).Turnovers / CurrentStatsList.Item(PlayerList.Item(i).PlayerID).G
            Else
                ' A player with G of 0 gets the same nine zeros here as in SeasonStats.
                dbRecordset.Fields("MPG").Value = 0
                dbRecordset.Fields("PPG").Value = 0
                dbRecordset.Fields("APG").Value = 0
                dbRecordset.Fields("ORPG").Value = 0
                dbRecordset.Fields("dRPG").Value = 0
                dbRecordset.Fields("RPG").Value = 0
                dbRecordset.Fields("SPG").Value = 0
                dbRecordset.Fields("BPG").Value = 0
                dbRecordset.Fields("TOPG").Value = 0
            End If
            ' The LastSeason row is committed before the tournament check. By the time any
            ' TourneyStats work starts, both season rows for this player are already stored.
            dbRecordset.Update()
            dbRecordset.Close()
            ' TourneyDone is indexed by the same TeamID, so every player on a team flagged from
            ' entries 121 to 125 reaches the tournament block. That includes players whose
            ' tournament stats are all zero.
            If TourneyDone(PlayerList.Item(i).TeamID) Then
                'Store Tournament Totals as well
                dbRecordset = DB.OpenRecordset("TourneyStats")

                ' Each tournament number picks its own name getter and its own stats list: 91 uses
                ' the second tournament and Tourn2StatsList, 92 the third and Tourn3StatsList, and
                ' 10 the main one and Tourn1StatsList. A new tournament needs a branch here with
                ' all three matched.
                If TourneyCode(PlayerList.Item(i).TeamID) = 91 Then
                    ' GetSecondTourn supplies only the text shown in the Team column. The numbers
                    ' come from Tourn2StatsList, looked up by PlayerID like the season list.
                    TeamString = League.GetSecondTourn
                    ' Mid is 1-based, so the tournament name keeps its first 17 characters and is
                    ' then trimmed. A 20-character name becomes 17 characters or fewer before it
                    ' is wrapped in parentheses after the school name.
                    If Len(TeamString) > 17 Then TeamString = Trim(Mid(TeamString, 1, 17))
                    ' AddNew comes after the name is prepared, and the shared Update after End If
                    ' commits this row.
                    dbRecordset.AddNew()
                    dbRecordset.Fields("SeasonID").Value = League.SeasonID
                    ' PlayerID again receives UniquePID, so the TourneyStats row carries the same
                    ' key as the player's SeasonStats row for this season.
                    dbRecordset.Fields("PlayerID").Value = PlayerList.Item(i).UniquePID
                    dbRecordset.Fields("PlayerName").Value = PlayerList.Item(i).GetFirstName & " " & PlayerList.Item(i).GetLastName
                    ' Unlike in the season tables, Team here carries the tournament name in
                    ' parentheses after the school name.
                    dbRecordset.Fields("Team").Value = TeamList.Item(PlayerList.Item(i).TeamID).GetSchoolName & " (" & TeamString & ")"
                    ' Totals from G through TripleDoubles come from Tourn2StatsList, so they cover
                    ' only the games counted in that list and not the regular season.
                    dbRecordset.Fields("G").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).G
                    dbRecordset.Fields("GS").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).GS
                    dbRecordset.Fields("Minutes").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).Minutes
                    dbRecordset.Fields("FGA").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).FGA
                    dbRecordset.Fields("FGM").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).FGM
                    dbRecordset.Fields("FTA").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).FTA
                    dbRecordset.Fields("FTM").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).FTM
                    dbRecordset.Fields("FG3PA").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).FG3PA
                    dbRecordset.Fields("FG3PM").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).FG3PM
                    dbRecordset.Fields("Points").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).Points
                    dbRecordset.Fields("Assists").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).Assists
                    dbRecordset.Fields("ORebs").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).ORebs
                    dbRecordset.Fields("DRebs").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).DRebs
                    dbRecordset.Fields("Steals").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).Steals
                    dbRecordset.Fields("Blocks").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).Blocks
                    dbRecordset.Fields("Turnovers").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).Turnovers
                    dbRecordset.Fields("DQ").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).DQ
                    dbRecordset.Fields("DoubleDoubles").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).DoubleDoubles
                    dbRecordset.Fields("TripleDoubles").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).TripleDoubles
                    ' Percentages use tournament attempts alone. A player who made 3 of 4 field
                    ' goal attempts in the tournament stores 0.75 here, whatever the season figure
                    ' is.
                    If Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).FGA > 0 Then dbRecordset.Fields("FGPct").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).FGM / Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).FGA Else dbRecordset.Fields("FGPct").Value = 0
                    If Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).FTA > 0 Then dbRecordset.Fields("FTPct").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).FTM / Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).FTA Else dbRecordset.Fields("FTPct").Value = 0
                    If Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).FG3PA > 0 Then dbRecordset.Fields("FG3PPct").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).FG3PM / Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).FG3PA Else dbRecordset.Fields("FG3PPct").Value = 0
                    ' A team can qualify while one of its players has G of 0 in the tournament
                    ' list. That player still gets a row, with every average set to 0.
                    If Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).G > 0 Then
                        dbRecordset.Fields("MPG").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).Minutes / Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).G
                        dbRecordset.Fields("PPG").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).Points / Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).G
                        dbRecordset.Fields("APG").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).Assists / Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).G
                        dbRecordset.Fields("ORPG").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).ORebs / Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).G
                        dbRecordset.Fields("dRPG").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).DRebs / Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).G
                        ' Six offensive plus nine defensive rebounds over 3 tournament games
                        ' stores 5.
                        dbRecordset.Fields("RPG").Value = (Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).ORebs + Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).DRebs) / Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).G
                        dbRecordset.Fields("SPG").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).Steals / Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).G
                        dbRecordset.Fields("BPG").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).Blocks / Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).G
                        dbRecordset.Fields("TOPG").Value = Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).Turnovers / Tourn2StatsList.Item(PlayerList.Item(i).PlayerID).G
                    Else
                        dbRecordset.Fields("MPG").Value = 0
                        dbRecordset.Fields("PPG").Value = 0
                        dbRecordset.Fields("APG").Value = 0
                        dbRecordset.Fields("ORPG").Value = 0
                        dbRecordset.Fields("dRPG").Value = 0
                        dbRecordset.Fields("RPG").Value = 0
                        dbRecordset.Fields("SPG").Value = 0
                        dbRecordset.Fields("BPG").Value = 0
                        ' These zeros end the 91 branch. The row stays uncommitted until the
                        ' Update after End If.
                        dbRecordset.Fields("TOPG").Value = 0
                    End If
                ElseIf TourneyCode(PlayerList.Item(i).TeamID) = 92 Then
                    ' Code 92 pairs GetThirdTourn with Tourn3StatsList, just as the 91 branch
                    ' pairs the second tournament with Tourn2StatsList. The list of fields is
                    ' otherwise the same.
                    TeamString = League.GetThirdTourn
                    ' Trim runs only when the name is longer than 17 characters. A name of 17
                    ' characters or fewer passes through unchanged, including any spaces at its
                    ' ends.
                    If Len(TeamString) > 17 Then TeamString = Trim(Mid(TeamString, 1, 17))
                    dbRecordset.AddNew()
                    dbRecordset.Fields("SeasonID").Value = League.SeasonID
                    dbRecordset.Fields("PlayerID").Value = PlayerList.Item(i).UniquePID
                    dbRecordset.Fields("PlayerName").Value = PlayerList.Item(i).GetFirstName & " " & PlayerList.Item(i).GetLastName
                    ' The school name is followed by a space and the shortened tournament name in
                    ' parentheses, so the column shows which tournament the totals belong to.
                    dbRecordset.Fields("Team").Value = TeamList.Item(PlayerList.Item(i).TeamID).GetSchoolName & " (" & TeamString & ")"
                    ' All totals in this branch come from Tourn3StatsList, keyed by PlayerID like
                    ' the other stats lists.
                    dbRecordset.Fields("G").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).G
                    dbRecordset.Fields("GS").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).GS
                    dbRecordset.Fields("Minutes").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).Minutes
                    dbRecordset.Fields("FGA").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).FGA
                    dbRecordset.Fields("FGM").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).FGM
                    dbRecordset.Fields("FTA").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).FTA
                    dbRecordset.Fields("FTM").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).FTM
                    dbRecordset.Fields("FG3PA").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).FG3PA
                    dbRecordset.Fields("FG3PM").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).FG3PM
                    dbRecordset.Fields("Points").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).Points
                    dbRecordset.Fields("Assists").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).Assists
                    dbRecordset.Fields("ORebs").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).ORebs
                    dbRecordset.Fields("DRebs").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).DRebs
                    dbRecordset.Fields("Steals").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).Steals
                    dbRecordset.Fields("Blocks").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).Blocks
                    dbRecordset.Fields("Turnovers").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).Turnovers
                    dbRecordset.Fields("DQ").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).DQ
                    dbRecordset.Fields("DoubleDoubles").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).DoubleDoubles
                    dbRecordset.Fields("TripleDoubles").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).TripleDoubles
                    If Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).FGA > 0 Then dbRecordset.Fields("FGPct").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).FGM / Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).FGA Else dbRecordset.Fields("FGPct").Value = 0
                    If Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).FTA > 0 Then dbRecordset.Fields("FTPct").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).FTM / Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).FTA Else dbRecordset.Fields("FTPct").Value = 0
                    If Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).FG3PA > 0 Then dbRecordset.Fields("FG3PPct").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).FG3PM / Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).FG3PA Else dbRecordset.Fields("FG3PPct").Value = 0
                    If Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).G > 0 Then
                        ' Because / keeps the fraction, 65 minutes over 2 tournament games stores
                        ' 32.5.
                        dbRecordset.Fields("MPG").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).Minutes / Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).G
                        dbRecordset.Fields("PPG").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).Points / Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).G
                        dbRecordset.Fields("APG").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).Assists / Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).G
                        dbRecordset.Fields("ORPG").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).ORebs / Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).G
                        dbRecordset.Fields("dRPG").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).DRebs / Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).G
                        dbRecordset.Fields("RPG").Value = (Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).ORebs + Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).DRebs) / Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).G
                        dbRecordset.Fields("SPG").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).Steals / Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).G
                        dbRecordset.Fields("BPG").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).Blocks / Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).G
                        dbRecordset.Fields("TOPG").Value = Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).Turnovers / Tourn3StatsList.Item(PlayerList.Item(i).PlayerID).G
                    Else
                        dbRecordset.Fields("MPG").Value = 0
                        dbRecordset.Fields("PPG").Value = 0
                        dbRecordset.Fields("APG").Value = 0
                        dbRecordset.Fields("ORPG").Value = 0
                        dbRecordset.Fields("dRPG").Value = 0
                        dbRecordset.Fields("RPG").Value = 0
                        dbRecordset.Fields("SPG").Value = 0
                        dbRecordset.Fields("BPG").Value = 0
                        ' As in the 91 branch, the row waits for the shared Update below.
                        dbRecordset.Fields("TOPG").Value = 0
                    End If
                ElseIf TourneyCode(PlayerList.Item(i).TeamID) = 10 Then
                    ' Code 10 pairs GetMainTourn with Tourn1StatsList. It is checked last, but its
                    ' stats list is the one numbered 1.
                    TeamString = League.GetMainTourn
                    If Len(TeamString) > 17 Then TeamString = Trim(Mid(TeamString, 1, 17))
                    dbRecordset.AddNew()
                    dbRecordset.Fields("SeasonID").Value = League.SeasonID
                    dbRecordset.Fields("PlayerID").Value = PlayerList.Item(i).UniquePID
                    dbRecordset.Fields("PlayerName").Value = PlayerList.Item(i).GetFirstName & " " & PlayerList.Item(i).GetLastName
                    dbRecordset.Fields("Team").Value = TeamList.Item(PlayerList.Item(i).TeamID).GetSchoolName & " (" & TeamString & ")"
                    ' Totals here come from Tourn1StatsList, by the same PlayerID index used for
                    ' every other stats list.
                    dbRecordset.Fields("G").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).G
                    dbRecordset.Fields("GS").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).GS
                    dbRecordset.Fields("Minutes").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).Minutes
                    dbRecordset.Fields("FGA").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).FGA
                    dbRecordset.Fields("FGM").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).FGM
                    dbRecordset.Fields("FTA").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).FTA
                    dbRecordset.Fields("FTM").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).FTM
                    dbRecordset.Fields("FG3PA").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).FG3PA
                    dbRecordset.Fields("FG3PM").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).FG3PM
                    dbRecordset.Fields("Points").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).Points
                    dbRecordset.Fields("Assists").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).Assists
                    dbRecordset.Fields("ORebs").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).ORebs
                    dbRecordset.Fields("DRebs").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).DRebs
                    dbRecordset.Fields("Steals").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).Steals
                    dbRecordset.Fields("Blocks").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).Blocks
                    dbRecordset.Fields("Turnovers").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).Turnovers
                    dbRecordset.Fields("DQ").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).DQ
                    dbRecordset.Fields("DoubleDoubles").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).DoubleDoubles
                    dbRecordset.Fields("TripleDoubles").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).TripleDoubles
                    ' Percentages come from Tourn1StatsList alone, so 9 made on 20 field goal
                    ' attempts stores 0.45.
                    If Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).FGA > 0 Then dbRecordset.Fields("FGPct").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).FGM / Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).FGA Else dbRecordset.Fields("FGPct").Value = 0
                    If Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).FTA > 0 Then dbRecordset.Fields("FTPct").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).FTM / Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).FTA Else dbRecordset.Fields("FTPct").Value = 0
                    If Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).FG3PA > 0 Then dbRecordset.Fields("FG3PPct").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).FG3PM / Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).FG3PA Else dbRecordset.Fields("FG3PPct").Value = 0
                    If Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).G > 0 Then
                        ' Per-game values divide by tournament games only, so 45 points over 3
                        ' games stores 15.
                        dbRecordset.Fields("MPG").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).Minutes / Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).G
                        dbRecordset.Fields("PPG").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).Points / Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).G
                        dbRecordset.Fields("APG").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).Assists / Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).G
                        dbRecordset.Fields("ORPG").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).ORebs / Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).G
                        dbRecordset.Fields("dRPG").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).DRebs / Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).G
                        dbRecordset.Fields("RPG").Value = (Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).ORebs + Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).DRebs) / Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).G
                        dbRecordset.Fields("SPG").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).Steals / Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).G
                        dbRecordset.Fields("BPG").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).Blocks / Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).G
                        dbRecordset.Fields("TOPG").Value = Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).Turnovers / Tourn1StatsList.Item(PlayerList.Item(i).PlayerID).G
                    Else
                        dbRecordset.Fields("MPG").Value = 0
                        dbRecordset.Fields("PPG").Value = 0
                        dbRecordset.Fields("APG").Value = 0
                        dbRecordset.Fields("ORPG").Value = 0
                        dbRecordset.Fields("dRPG").Value = 0
                        dbRecordset.Fields("RPG").Value = 0
                        dbRecordset.Fields("SPG").Value = 0
                        dbRecordset.Fields("BPG").Value = 0
                        ' After this branch, the Update below commits whichever of the three rows
                        ' was built.
                        dbRecordset.Fields("TOPG").Value = 0
                    End If
                End If
                ' This one Update serves all three branches, so each branch has to call AddNew
                ' itself.
                dbRecordset.Update()
                ' This Close pairs with the OpenRecordset at the top of the TourneyDone block.
                ' Players who skip the block never open TourneyStats.
                dbRecordset.Close()
            End If
' The GoTo from the TeamID check lands here, so a skipped player moves to the next index without
' opening any recordset.
NextPlayersLoop:
        Next i

        ' Counted once per archive run, not once per player, and done before the progress bar
        ' moves.
        iIncrements += 1

        ' MoveBar runs while working.cbb is still open, and the database is closed only after it
        ' returns.
        Call frmPopup.MoveBar()
        ' Every recordset opened above is already closed by the time the database is.
        DB.Close()

    End Sub

End Class
