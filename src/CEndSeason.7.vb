' Totals one player's season statistic rows from the working save database and checks each total
' against the stored team, conference and league records. It calls AmendRecord_Renamed whenever
' the player's figure is strictly higher than the stored one. Control runs in two phases: a DAO
' query sums fields across every matching SeasonStats row and the connection is closed, then each
' statistic is compared in turn at the three levels. The player is picked by index i into
' PlayerList, and the team by index ST into TeamList, whose TeamID and ConferenceID select the
' record lists to compare against. Counting totals are compared directly, while the three shooting
' percentages are computed only when the player averaged enough attempts per game.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class CEndSeason

    ''' <summary>
    ''' Database handle held at class level; CAAA1 opens it on the working save file and closes it
    ''' again before any record comparison, so it is not left open between calls.
    ''' </summary>
    Dim gxu As DAO.Database
    ''' <summary>
    ''' Recordset over the player's SeasonStats rows; it is opened and closed within the same call
    ''' as gxu and is closed just before gxu.
    ''' </summary>
    Dim gxv As DAO.Recordset


    '------------------SEASON STATS

    '=================================================================
    Private Sub CAAA1(ByVal i As Short, ByVal ST As Short)
        '=================================================================
        'cycles through the player's season stats and compares
        '  the totals with the team, conference and league records

        If ST <= 0 Then Exit Sub


        'STAT HOLD VARABLES
        Dim G1, G3, G4, G5, G6, G7, G8, G9, G10, G11, G12, G18, G19, G20, G21, G22, G23, G24, G25, G26, G27, G28 As Integer '<---all are holder variables


        ' Locals already start at zero in VB, so these assignments only restate the starting
        ' totals; every sum below adds onto them once per row.
        G1 = 0 : G3 = 0 : G4 = 0 : G5 = 0 : G6 = 0 : G7 = 0 : G8 = 0 : G9 = 0 : G10 = 0 : G11 = 0 : G12 = 0 : G19 = 0 : G20 = 0 : G21 = 0 : G22 = 0 : G23 = 0 : G24 = 0 : G25 = 0 : G26 = 0
        G27 = 0 : G28 = 0

        'open the working db and opens all that currect player's season stats
        gxu = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, True)
        ' OpenDatabase here passes True for exclusive and read-only access, so this method only
        ' reads the file. The query returns every SeasonStats row for the player's UniquePID;
        ' several rows are summed, and no rows leave all totals at zero, which the games check
        ' below then skips.
        gxv = gxu.OpenRecordset("SELECT * FROM SeasonStats WHERE PlayerID = " & PlayerList.Item(i).UniquePID)
        ' Each field is added through its late-bound Value object, which Option Strict Off
        ' permits; the loop stops at EOF, so an empty result adds nothing.
        Do While Not gxv.EOF
            G1 = G1 + gxv.Fields("G").Value
            G3 = G3 + gxv.Fields("Points").Value
            G4 = G4 + gxv.Fields("Assists").Value
            ' Rebounds are not stored as one field: offensive and defensive rebounds are added
            ' together into G5.
            G5 = G5 + gxv.Fields("ORebs").Value + gxv.Fields("DRebs").Value
            G6 = G6 + gxv.Fields("Blocks").Value
            G7 = G7 + gxv.Fields("Steals").Value
            G8 = G8 + gxv.Fields("DoubleDoubles").Value
            G9 = G9 + gxv.Fields("TripleDoubles").Value
            G18 = G18 + gxv.Fields("FGA").Value
            G19 = G19 + gxv.Fields("FGM").Value
            G21 = G21 + gxv.Fields("FTA").Value
            G20 = G20 + gxv.Fields("FTM").Value
            G22 = G22 + gxv.Fields("FG3PM").Value
            G23 = G23 + gxv.Fields("FG3PA").Value
            gxv.MoveNext()
        Loop


        ' Both handles are released before the comparisons, since from here on only the in-memory
        ' totals and record lists are used.
        gxv.Close()
        gxu.Close()


        ' x holds each candidate value as a Single, so integer totals and fractional shooting
        ' ratios pass through the same variable and the same comparisons.
        Dim x As Single
        ' Zero games means no checks at all; this guard also keeps the per-game divisions below
        ' from dividing by zero.
        If G1 > 0 Then 'games 
            'FGM
            x = G19
            ' Every comparison is strictly greater, so tying an existing record never replaces it.
            ' The entry read is index 30 of the list that TeamCareerRecordList holds for the
            ' team's TeamID.
            If x > TeamCareerRecordList.Item(TeamList.Item(ST).TeamID)(30).GetRecordValue("FGM") Then
                AmendRecord_Renamed("FGM", i, TeamList.Item(ST).TeamID, x)
            End If
            If x > ConfSeasonRecordList.Item(TeamList.Item(ST).ConferenceID)(30).GetRecordValue("FGM") Then
                ' Conference calls pass the ConferenceID in place of the TeamID, plus the strings
                ' "career" and "conf"; team calls omit those trailing optional arguments.
                AmendRecord_Renamed("FGM", i, TeamList.Item(ST).ConferenceID, x, "career", "conf")
            End If
            If x > LeagueSeasonRecord(30).GetRecordValue("FGM") Then 'since all 3 season records are the same, i only need to check this one
                ' League calls leave the ID argument empty, since there is a single league record
                ' set, and pass only the "league" scope.
                AmendRecord_Renamed("FGM", i, , x, , "league")
            End If
            'FGA
            x = G18
            If x > TeamCareerRecordList.Item(TeamList.Item(ST).TeamID)(30).GetRecordValue("FGA") Then
                AmendRecord_Renamed("FGA", i, TeamList.Item(ST).TeamID, x)
            End If
            If x > ConfSeasonRecordList.Item(TeamList.Item(ST).ConferenceID)(30).GetRecordValue("FGA") Then
                AmendRecord_Renamed("FGA", i, TeamList.Item(ST).ConferenceID, x, "career", "conf")
            End If
            If x > LeagueSeasonRecord(30).GetRecordValue("FGA") Then
                AmendRecord_Renamed("FGA", i, , x, , "league")
            End If
            'FTM
            x = G20
            If x > TeamCareerRecordList.Item(TeamList.Item(ST).TeamID)(30).GetRecordValue("FTM") Then
                AmendRecord_Renamed("FTM", i, TeamList.Item(ST).TeamID, x)
            End If
            If x > ConfSeasonRecordList.Item(TeamList.Item(ST).ConferenceID)(30).GetRecordValue("FTM") Then
                AmendRecord_Renamed("FTM", i, TeamList.Item(ST).ConferenceID, x, "career", "conf")
            End If
            If x > LeagueSeasonRecord(30).GetRecordValue("FTM") Then
                AmendRecord_Renamed("FTM", i, , x, , "league")
            End If
            'FTA
            x = G21
            If x > TeamCareerRecordList.Item(TeamList.Item(ST).TeamID)(30).GetRecordValue("FTA") Then
                AmendRecord_Renamed("FTA", i, TeamList.Item(ST).TeamID, x)
            End If
            If x > ConfSeasonRecordList.Item(TeamList.Item(ST).ConferenceID)(30).GetRecordValue("FTA") Then
                AmendRecord_Renamed("FTA", i, TeamList.Item(ST).ConferenceID, x, "career", "conf")
            End If
            If x > LeagueSeasonRecord(30).GetRecordValue("FTA") Then
                AmendRecord_Renamed("FTA", i, , x, , "league")
            End If
            'FG3PM
            x = G22
            ' The three-point keys are "3PM" and "3PA" in the record lists, unlike the FG3PM and
            ' FG3PA column names read from the database.
            If x > TeamCareerRecordList.Item(TeamList.Item(ST).TeamID)(30).GetRecordValue("3PM") Then
                AmendRecord_Renamed("3PM", i, TeamList.Item(ST).TeamID, x)
            End If
            If x > ConfSeasonRecordList.Item(TeamList.Item(ST).ConferenceID)(30).GetRecordValue("3PM") Then
                AmendRecord_Renamed("3PM", i, TeamList.Item(ST).ConferenceID, x, "career", "conf")
            End If
            If x > LeagueSeasonRecord(30).GetRecordValue("3PM") Then
                AmendRecord_Renamed("3PM", i, , x, , "league")
            End If
            'FG3PA
            x = G23
            If x > TeamCareerRecordList.Item(TeamList.Item(ST).TeamID)(30).GetRecordValue("3PA") Then
                AmendRecord_Renamed("3PA", i, TeamList.Item(ST).TeamID, x)
            End If
            If x > ConfSeasonRecordList.Item(TeamList.Item(ST).ConferenceID)(30).GetRecordValue("3PA") Then
                AmendRecord_Renamed("3PA", i, TeamList.Item(ST).ConferenceID, x, "career", "conf")
            End If
            If x > LeagueSeasonRecord(30).GetRecordValue("3PA") Then
                AmendRecord_Renamed("3PA", i, , x, , "league")
            End If

            'FGP
            If G18 / G1 >= 8 Then
                x = G19 / G18
            Else
                ' A value of 0 cannot exceed any record of 0 or more, so a player below the
                ' attempt threshold never changes the percentage records.
                x = 0
            End If
            If x > TeamCareerRecordList.Item(TeamList.Item(ST).TeamID)(30).GetRecordValue("FG%") Then
                AmendRecord_Renamed("FG%", i, TeamList.Item(ST).TeamID, x)
            End If
            ' The percentage checks read ConfCareerRecordList and LeagueCareerRecord rather than
            ' the season lists used for the counting totals.
            If x > ConfCareerRecordList.Item(TeamList.Item(ST).ConferenceID)(30).GetRecordValue("FG%") Then
                AmendRecord_Renamed("FG%", i, TeamList.Item(ST).ConferenceID, x, "career", "conf")
            End If
            If x > LeagueCareerRecord(30).GetRecordValue("FG%") Then
                AmendRecord_Renamed("FG%", i, , x, , "league")
            End If

            'FTP
            If G21 / G1 >= 4 Then
                x = G20 / G21
            Else
                x = 0
            End If
            If x > TeamCareerRecordList.Item(TeamList.Item(ST).TeamID)(30).GetRecordValue("FT%") Then
                AmendRecord_Renamed("FT%", i, TeamList.Item(ST).TeamID, x)
            End If
            If x > ConfCareerRecordList.Item(TeamList.Item(ST).ConferenceID)(30).GetRecordValue("FT%") Then
                AmendRecord_Renamed("FT%", i, TeamList.Item(ST).ConferenceID, x, "career", "conf")
            End If
            If x > LeagueCareerRecord(30).GetRecordValue("FT%") Then
                AmendRecord_Renamed("FT%", i, , x, , "league")
            End If

            'FG3P
            If G23 / G1 >= 4 Then
                x = G22 / G23
            Else
                x = 0
            End If
            If x > TeamCareerRecordList.Item(TeamList.Item(ST).TeamID)(30).GetRecordValue("3P%") Then
                AmendRecord_Renamed("3P%", i, TeamList.Item(ST).TeamID, x)
            End If
            If x > ConfCareerRecordList.Item(TeamList.Item(ST).ConferenceID)(30).GetRecordValue("3P%") Then
                AmendRecord_Renamed("3P%", i, TeamList.Item(ST).ConferenceID, x, "career", "conf")
            End If
            If x > LeagueCareerRecord(30).GetRecordValue("3P%") Then
                AmendRecord_Renamed("3P%", i, , x, , "league")
            End If

            'POINTS
            x = G3
            ' From here on, counting totals are compared directly at all three levels, in the same
            ' team, conference, league order as the shooting totals above.
            If x > TeamCareerRecordList.Item(TeamList.Item(ST).TeamID)(30).GetRecordValue("Points") Then
                AmendRecord_Renamed("Points", i, TeamList.Item(ST).TeamID, x)
            End If
            If x > ConfSeasonRecordList.Item(TeamList.Item(ST).ConferenceID)(30).GetRecordValue("Points") Then
                AmendRecord_Renamed("Points", i, TeamList.Item(ST).ConferenceID, x, "career", "conf")
            End If
            If x > LeagueSeasonRecord(30).GetRecordValue("Points") Then
                AmendRecord_Renamed("Points", i, , x, , "league")
            End If

            'Assists
            x = G4
            If x > TeamCareerRecordList.Item(TeamList.Item(ST).TeamID)(30).GetRecordValue("Assists") Then
                AmendRecord_Renamed("Assists", i, TeamList.Item(ST).TeamID, x)
            End If
            If x > ConfSeasonRecordList.Item(TeamList.Item(ST).ConferenceID)(30).GetRecordValue("Assists") Then
                AmendRecord_Renamed("Assists", i, TeamList.Item(ST).ConferenceID, x, "career", "conf")
            End If
            If x > LeagueSeasonRecord(30).GetRecordValue("Assists") Then
                AmendRecord_Renamed("Assists", i, , x, , "league")
            End If

            'rebounds
            x = G5
            ' G5 is the combined offensive plus defensive rebound sum built in the loop.
            If x > TeamCareerRecordList.Item(TeamList.Item(ST).TeamID)(30).GetRecordValue("Rebounds") Then
                AmendRecord_Renamed("Rebounds", i, TeamList.Item(ST).TeamID, x)
            End If
            If x > ConfSeasonRecordList.Item(TeamList.Item(ST).ConferenceID)(30).GetRecordValue("Rebounds") Then
                AmendRecord_Renamed("Rebounds", i, TeamList.Item(ST).ConferenceID, x, "career", "conf")
            End If
            If x > LeagueSeasonRecord(30).GetRecordValue("Rebounds") Then
                AmendRecord_Renamed("Rebounds", i, , x, , "league")
            End If

            'Steals
            x = G7
            If x > TeamCareerRecordList.Item(TeamList.Item(ST).TeamID)(30).GetRecordValue("Steals") Then
                AmendRecord_Renamed("Steals", i, TeamList.Item(ST).TeamID, x)
            End If
            If x > ConfSeasonRecordList.Item(TeamList.Item(ST).ConferenceID)(30).GetRecordValue("Steals") Then
                AmendRecord_Renamed("Steals", i, TeamList.Item(ST).ConferenceID, x, "career", "conf")
            End If
            If x > LeagueSeasonRecord(30).GetRecordValue("Steals") Then
                AmendRecord_Renamed("Steals", i, , x, , "league")
            End If

            'Blocks
            x = G6
            If x > TeamCareerRecordList.Item(TeamList.Item(ST).TeamID)(30).GetRecordValue("Blocks") Then
                AmendRecord_Renamed("Blocks", i, TeamList.Item(ST).TeamID, x)
            End If
            If x > ConfSeasonRecordList.Item(TeamList.Item(ST).ConferenceID)(30).GetRecordValue("Blocks") Then
                AmendRecord_Renamed("Blocks", i, TeamList.Item(ST).ConferenceID, x, "career", "conf")
            End If
            If x > LeagueSeasonRecord(30).GetRecordValue("Blocks") Then
                AmendRecord_Renamed("Blocks", i, , x, , "league")
            End If

            'DoubleDoubles
            x = G8
            If x > TeamCareerRecordList.Item(TeamList.Item(ST).TeamID)(30).GetRecordValue("DoubleDoubles") Then
                AmendRecord_Renamed("DoubleDoubles", i, TeamList.Item(ST).TeamID, x)
            End If
            If x > ConfSeasonRecordList.Item(TeamList.Item(ST).ConferenceID)(30).GetRecordValue("DoubleDoubles") Then
                AmendRecord_Renamed("DoubleDoubles", i, TeamList.Item(ST).ConferenceID, x, "career", "conf")
            End If
            If x > LeagueSeasonRecord(30).GetRecordValue("DoubleDoubles") Then
                AmendRecord_Renamed("DoubleDoubles", i, , x, , "league")
            End If

            'TripleDoubles
            x = G9
            If x > TeamCareerRecordList.Item(TeamList.Item(ST).TeamID)(30).GetRecordValue("TripleDoubles") Then
                AmendRecord_Renamed("TripleDoubles", i, TeamList.Item(ST).TeamID, x)
            End If
            If x > ConfSeasonRecordList.Item(TeamList.Item(ST).ConferenceID)(30).GetRecordValue("TripleDoubles") Then
                AmendRecord_Renamed("TripleDoubles", i, TeamList.Item(ST).ConferenceID, x, "career", "conf")
            End If
            If x > LeagueSeasonRecord(30).GetRecordValue("TripleDoubles") Then
                AmendRecord_Renamed("TripleDoubles", i, , x, , "league")
            End If

            'GAMES
            x = G1
            ' Games played is itself a record; G1 is at least 1 here because of the earlier guard,
            ' so any player reaching this point is a candidate.
            If x > TeamCareerRecordList.Item(TeamList.Item(ST).TeamID)(30).GetRecordValue("Games") Then
                AmendRecord_Renamed("Games", i, TeamList.Item(ST).TeamID, x)
            End If
            If x > ConfSeasonRecordList.Item(TeamList.Item(ST).ConferenceID)(30).GetRecordValue("Games") Then
                AmendRecord_Renamed("Games", i, TeamList.Item(ST).ConferenceID, x, "career", "conf")
            End If
            If x > LeagueSeasonRecord(30).GetRecordValue("Games") Then
                AmendRecord_Renamed("Games", i, , x, , "league")
            End If

        End If

    End Sub

End Class
