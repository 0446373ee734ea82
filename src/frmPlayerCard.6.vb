' Fills the player card's stats grid with a row for the current season, a row for each stored
' record of the player, and a closing CAREER row. FillCareerStats takes the current season from an
' in-memory stats list and the stored rows from the saved working database, and CardMode chooses
' regular-season or tournament sources. Counting totals are built up in TempSum as rows are added.
' Averages and percentages are derived into TempStat only at the end, so each career per-game
' value is weighted by total games rather than averaged across seasons. Both arrays share index
' positions with the grid's columns.
Imports VB6 = Microsoft.VisualBasic

Partial Public Class frmPlayerCard
    Inherits LoadOnceForm

    ''' <summary>
    ''' Writes the whole grid in one pass: the current-season row first, then the stored records
    ''' newest season first, then the CAREER row last. The career figures include every season's
    ''' counting stats but only one copy of the current season.
    ''' </summary>
    Private Sub FillCareerStats()
        'This Sub will calculate a players Career Stats

        Dim X As Short
        ' Each index matches a column position in tblStatsGrid: 0 is SeasonID, 1 Team, 2 G, and
        ' so on up to 29 DQ. Slot 4 holds total Minutes rather than MPG, and slot 5 stays unused
        ' because PPG is derived from slot 6. Keep these indices in step with the column order of
        ' every Rows.Add call.
        Dim TempSum(29) As Integer
        ' Holds the formatted averages and percentages for the CAREER row at the same column
        ' positions as TempSum. Only the derived slots (4, 5, 9, 12, 15, 16, 18, 19, 21, 23, 25,
        ' 27) are ever filled; counting columns are taken straight from TempSum.
        Dim TempStat(29) As String

        ' Local arrays already start at zero in .NET, so this loop only makes the starting totals
        ' explicit. Slots 0 and 1 (SeasonID and Team) are never summed.
        For X = 1 To 29
            TempSum(X) = 0
        Next X

        tblStatsGrid.Clear()

        Dim objSeasonStat As clsStat

        ' CardMode 0 builds the card from regular-season data (CurrentStatsList and SeasonStats).
        ' Any other value uses the tournament lists and TourneyStats.
        If CardMode = 0 Then

            'Current Season Stats will always be the CurrentStatsList
            objSeasonStat = CurrentStatsList.Item(PlayerList.Item(txtPID.Text).PlayerID)
            ' The current-season row comes from memory, looked up by the PlayerID that PlayerList
            ' gives for the text in txtPID. It is labelled "Current Season" under League.SeasonID,
            ' and its argument order must match the grid's column order.
            tblStatsGrid.Rows.Add(League.SeasonID, "Current Season", objSeasonStat.G, objSeasonStat.GS, Format(objSeasonStat.MPG, "0.0"), Format(objSeasonStat.PPG, "0.0"), objSeasonStat.Points, objSeasonStat.FGA, objSeasonStat.FGM, Format(objSeasonStat.FGPct, ".000"), objSeasonStat.FTA, objSeasonStat.FTM, Format(objSeasonStat.FTPct, ".000"), objSeasonStat.FG3PA, objSeasonStat.FG3PM, Format(objSeasonStat.FG3PPct, ".000"), Format(objSeasonStat.APG, "0.0"), objSeasonStat.Assists, Format(objSeasonStat.RPG, "0.0"), Format(objSeasonStat.dRPG, "0.0"), objSeasonStat.DRebs, Format(objSeasonStat.ORPG, "0.0"), objSeasonStat.ORebs, Format(objSeasonStat.SPG, "0.0"), objSeasonStat.Steals, Format(objSeasonStat.BPG, "0.0"), objSeasonStat.Blocks, Format(objSeasonStat.TOPG, "0.0"), objSeasonStat.Turnovers, objSeasonStat.DQ)
            ' Totals are taken from raw counts, with Minutes rather than MPG, so that career rates
            ' can later be computed as total divided by total games.
            TempSum(2) = TempSum(2) + objSeasonStat.G
            TempSum(3) = TempSum(3) + objSeasonStat.GS
            TempSum(4) = TempSum(4) + objSeasonStat.Minutes
            TempSum(6) = TempSum(6) + objSeasonStat.Points
            TempSum(7) = TempSum(7) + objSeasonStat.FGA
            TempSum(8) = TempSum(8) + objSeasonStat.FGM
            TempSum(10) = TempSum(10) + objSeasonStat.FTA
            TempSum(11) = TempSum(11) + objSeasonStat.FTM
            TempSum(13) = TempSum(13) + objSeasonStat.FG3PA
            TempSum(14) = TempSum(14) + objSeasonStat.FG3PM
            TempSum(17) = TempSum(17) + objSeasonStat.Assists
            TempSum(20) = TempSum(20) + objSeasonStat.DRebs
            TempSum(22) = TempSum(22) + objSeasonStat.ORebs
            TempSum(24) = TempSum(24) + objSeasonStat.Steals
            TempSum(26) = TempSum(26) + objSeasonStat.Blocks
            TempSum(28) = TempSum(28) + objSeasonStat.Turnovers
            TempSum(29) = TempSum(29) + objSeasonStat.DQ


            'Clean up
            objSeasonStat = Nothing

            'PULL RECORDS
            db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb")
            ' Only the stored records are filtered by intPlayerID, while the in-memory row was
            ' found through txtPID. Both must name the same player for the career row to combine
            ' one player's numbers. Minutes is selected only for the totals and is never shown in
            ' a row.
            rsSeason = db.OpenRecordset("SELECT SeasonID, Team, G, GS, Minutes, MPG, PPG, Points, FGA, FGM, FGPct, FTA, FTM, FTPct, FG3PA, FG3PM, FG3PPCt, APG, Assists, RPG, DRPG, DRebs, ORPG, ORebs, SPG, Steals, BPG, Blocks, TOPG, Turnovers, DQ FROM SeasonStats Where PlayerID = " & intPlayerID & " ORDER BY SeasonID Desc, Key Desc")

            ' Stops at EOF, so a player with no stored records gets no extra rows, and the CAREER
            ' row then repeats the current-season counts.
            Do While rsSeason.EOF = False
                'Add Row with each seasons individual values
                tblStatsGrid.Rows.Add(rsSeason.Fields("SeasonID").Value, rsSeason.Fields("Team").Value, rsSeason.Fields("G").Value, rsSeason.Fields("GS").Value, Format(rsSeason.Fields("MPG").Value, "0.0"), Format(rsSeason.Fields("PPG").Value, "0.0"), rsSeason.Fields("Points").Value, rsSeason.Fields("FGA").Value, rsSeason.Fields("FGM").Value, Format(rsSeason.Fields("FGPct").Value, ".000"), rsSeason.Fields("FTA").Value, rsSeason.Fields("FTM").Value, Format(rsSeason.Fields("FTPct").Value, ".000"), rsSeason.Fields("FG3PA").Value, rsSeason.Fields("FG3PM").Value, Format(rsSeason.Fields("FG3PPct").Value, ".000"), Format(rsSeason.Fields("APG").Value, "0.0"), rsSeason.Fields("Assists").Value, Format(rsSeason.Fields("RPG").Value, "0.0"), Format(rsSeason.Fields("DRPG").Value, "0.0"), rsSeason.Fields("DRebs").Value, Format(rsSeason.Fields("ORPG").Value, "0.0"), rsSeason.Fields("ORebs").Value, Format(rsSeason.Fields("SPG").Value, "0.0"), rsSeason.Fields("Steals").Value, Format(rsSeason.Fields("BPG").Value, "0.0"), rsSeason.Fields("Blocks").Value, Format(rsSeason.Fields("TOPG").Value, "0.0"), rsSeason.Fields("Turnovers").Value, rsSeason.Fields("DQ").Value)
                ' A stored row for the current League.SeasonID is still displayed but is left out
                ' of the totals, because that season's counts were already added from the
                ' in-memory row. Summing it here would count the current season twice.
                If rsSeason.Fields("SeasonID").Value <> League.SeasonID Then
                    TempSum(2) = TempSum(2) + rsSeason.Fields("G").Value
                    TempSum(3) = TempSum(3) + rsSeason.Fields("GS").Value
                    TempSum(4) = TempSum(4) + rsSeason.Fields("Minutes").Value
                    TempSum(6) = TempSum(6) + rsSeason.Fields("Points").Value
                    TempSum(7) = TempSum(7) + rsSeason.Fields("FGA").Value
                    TempSum(8) = TempSum(8) + rsSeason.Fields("FGM").Value
                    TempSum(10) = TempSum(10) + rsSeason.Fields("FTA").Value
                    TempSum(11) = TempSum(11) + rsSeason.Fields("FTM").Value
                    TempSum(13) = TempSum(13) + rsSeason.Fields("FG3PA").Value
                    TempSum(14) = TempSum(14) + rsSeason.Fields("FG3PM").Value
                    TempSum(17) = TempSum(17) + rsSeason.Fields("Assists").Value
                    TempSum(20) = TempSum(20) + rsSeason.Fields("DRebs").Value
                    TempSum(22) = TempSum(22) + rsSeason.Fields("ORebs").Value
                    TempSum(24) = TempSum(24) + rsSeason.Fields("Steals").Value
                    TempSum(26) = TempSum(26) + rsSeason.Fields("Blocks").Value
                    TempSum(28) = TempSum(28) + rsSeason.Fields("Turnovers").Value
                    TempSum(29) = TempSum(29) + rsSeason.Fields("DQ").Value
                End If
                ' Without MoveNext the loop would never reach EOF and would keep adding the same
                ' row.
                rsSeason.MoveNext()
            Loop
            ' The recordset is closed before the database that owns it.
            rsSeason.Close()
            db.Close()

            ' VB's / operator divides as Double, so zero games would give NaN or Infinity strings
            ' instead of raising an error. This guard sends that case to the fixed zero strings
            ' below.
            If TempSum(2) > 0 Then

                ' Career MPG is total minutes over total games. For example, 2400 minutes in 80
                ' games formats as "30.0".
                TempStat(4) = Format(TempSum(4) / TempSum(2), "0.0")
                ' PPG goes into slot 5 but is computed from the point total in slot 6. For
                ' example, 1600 points in 80 games gives "20.0".
                TempStat(5) = Format(TempSum(6) / TempSum(2), "0.0")
                ' The shooting percentages divide by attempts, not games, so each one needs its
                ' own zero check even when games are positive. For example, 450 made of 1000
                ' attempted formats as ".450".
                If TempSum(7) > 0 Then
                    TempStat(9) = Format(TempSum(8) / TempSum(7), ".000")
                Else
                    TempStat(9) = ".000"
                End If

                ' Free-throw percentage uses the same rule: FTM over FTA, or ".000" when there
                ' were no attempts.
                If TempSum(10) > 0 Then
                    TempStat(12) = Format(TempSum(11) / TempSum(10), ".000")
                Else
                    TempStat(12) = ".000"
                End If

                ' Three-point percentage is FG3PM over FG3PA, with the same ".000" fallback when
                ' there were no attempts.
                If TempSum(13) > 0 Then
                    TempStat(15) = Format(TempSum(14) / TempSum(13), ".000")
                Else
                    TempStat(15) = ".000"
                End If

                TempStat(16) = Format(TempSum(17) / TempSum(2), "0.0")
                ' Total rebounds are not stored separately, so RPG is rebuilt from defensive plus
                ' offensive rebounds. For example, 320 + 80 over 80 games gives "5.0".
                TempStat(18) = Format((TempSum(20) + TempSum(22)) / TempSum(2), "0.0")
                TempStat(19) = Format(TempSum(20) / TempSum(2), "0.0")
                TempStat(21) = Format(TempSum(22) / TempSum(2), "0.0")
                TempStat(23) = Format(TempSum(24) / TempSum(2), "0.0")
                TempStat(25) = Format(TempSum(26) / TempSum(2), "0.0")
                TempStat(27) = Format(TempSum(28) / TempSum(2), "0.0")
            Else
                ' The fallback strings match the formats used above, so a player with no games
                ' shows zeros in the same shape as real values.
                TempStat(4) = "0.0"
                TempStat(5) = "0.0"
                TempStat(9) = ".000"
                TempStat(12) = ".000"
                TempStat(15) = ".000"
                TempStat(16) = "0.0"
                TempStat(18) = "0.0"
                TempStat(19) = "0.0"
                TempStat(21) = "0.0"
                TempStat(23) = "0.0"
                TempStat(25) = "0.0"
                TempStat(27) = "0.0"
            End If
            ' The CAREER label fills the SeasonID column and Team is left blank. Counting columns
            ' come from TempSum and rate columns from TempStat at the same index.
            tblStatsGrid.Rows.Add("CAREER", "", TempSum(2), TempSum(3), TempStat(4), TempStat(5), TempSum(6), TempSum(7), TempSum(8), TempStat(9), TempSum(10), TempSum(11), TempStat(12), TempSum(13), TempSum(14), TempStat(15), TempStat(16), TempSum(17), TempStat(18), TempStat(19), TempSum(20), TempStat(21), TempSum(22), TempStat(23), TempSum(24), TempStat(25), TempSum(26), TempStat(27), TempSum(28), TempSum(29))
        Else
            ' The tournament current-season row comes from the first of the three tournament lists
            ' in which the player has played any games. If neither of the first two has games,
            ' Tourn3StatsList is used whatever its game count.
            If Tourn1StatsList.Item(PlayerList.Item(txtPID.Text).PlayerID).G > 0 Then

                objSeasonStat = Tourn1StatsList.Item(PlayerList.Item(txtPID.Text).PlayerID)
                ' The row uses the same column order and "Current Season" label as the
                ' regular-season branch, even though the stats come from a tournament list.
                tblStatsGrid.Rows.Add(League.SeasonID, "Current Season", objSeasonStat.G, objSeasonStat.GS, Format(objSeasonStat.MPG, "0.0"), Format(objSeasonStat.PPG, "0.0"), objSeasonStat.Points, objSeasonStat.FGA, objSeasonStat.FGM, Format(objSeasonStat.FGPct, ".000"), objSeasonStat.FTA, objSeasonStat.FTM, Format(objSeasonStat.FTPct, ".000"), objSeasonStat.FG3PA, objSeasonStat.FG3PM, Format(objSeasonStat.FG3PPct, ".000"), Format(objSeasonStat.APG, "0.0"), objSeasonStat.Assists, Format(objSeasonStat.RPG, "0.0"), Format(objSeasonStat.dRPG, "0.0"), objSeasonStat.DRebs, Format(objSeasonStat.ORPG, "0.0"), objSeasonStat.ORebs, Format(objSeasonStat.SPG, "0.0"), objSeasonStat.Steals, Format(objSeasonStat.BPG, "0.0"), objSeasonStat.Blocks, Format(objSeasonStat.TOPG, "0.0"), objSeasonStat.Turnovers, objSeasonStat.DQ)
                ' Only the chosen tournament list is added into the totals, so the player's
                ' current figures from the other tournament lists do not appear on the card.
                TempSum(2) = TempSum(2) + objSeasonStat.G
                TempSum(3) = TempSum(3) + objSeasonStat.GS
                TempSum(4) = TempSum(4) + objSeasonStat.Minutes
                TempSum(6) = TempSum(6) + objSeasonStat.Points
                TempSum(7) = TempSum(7) + objSeasonStat.FGA
                TempSum(8) = TempSum(8) + objSeasonStat.FGM
                TempSum(10) = TempSum(10) + objSeasonStat.FTA
                TempSum(11) = TempSum(11) + objSeasonStat.FTM
                TempSum(13) = TempSum(13) + objSeasonStat.FG3PA
                TempSum(14) = TempSum(14) + objSeasonStat.FG3PM
                TempSum(17) = TempSum(17) + objSeasonStat.Assists
                TempSum(20) = TempSum(20) + objSeasonStat.DRebs
                TempSum(22) = TempSum(22) + objSeasonStat.ORebs
                TempSum(24) = TempSum(24) + objSeasonStat.Steals
                TempSum(26) = TempSum(26) + objSeasonStat.Blocks
                TempSum(28) = TempSum(28) + objSeasonStat.Turnovers
                TempSum(29) = TempSum(29) + objSeasonStat.DQ


                'Clean up
                objSeasonStat = Nothing


            ElseIf Tourn2StatsList.Item(PlayerList.Item(txtPID.Text).PlayerID).G > 0 Then

                ' Reached only when the player has no games in Tourn1StatsList.
                objSeasonStat = Tourn2StatsList.Item(PlayerList.Item(txtPID.Text).PlayerID)
                tblStatsGrid.Rows.Add(League.SeasonID, "Current Season", objSeasonStat.G, objSeasonStat.GS, Format(objSeasonStat.MPG, "0.0"), Format(objSeasonStat.PPG, "0.0"), objSeasonStat.Points, objSeasonStat.FGA, objSeasonStat.FGM, Format(objSeasonStat.FGPct, ".000"), objSeasonStat.FTA, objSeasonStat.FTM, Format(objSeasonStat.FTPct, ".000"), objSeasonStat.FG3PA, objSeasonStat.FG3PM, Format(objSeasonStat.FG3PPct, ".000"), Format(objSeasonStat.APG, "0.0"), objSeasonStat.Assists, Format(objSeasonStat.RPG, "0.0"), Format(objSeasonStat.dRPG, "0.0"), objSeasonStat.DRebs, Format(objSeasonStat.ORPG, "0.0"), objSeasonStat.ORebs, Format(objSeasonStat.SPG, "0.0"), objSeasonStat.Steals, Format(objSeasonStat.BPG, "0.0"), objSeasonStat.Blocks, Format(objSeasonStat.TOPG, "0.0"), objSeasonStat.Turnovers, objSeasonStat.DQ)
                TempSum(2) = TempSum(2) + objSeasonStat.G
                TempSum(3) = TempSum(3) + objSeasonStat.GS
                TempSum(4) = TempSum(4) + objSeasonStat.Minutes
                TempSum(6) = TempSum(6) + objSeasonStat.Points
                TempSum(7) = TempSum(7) + objSeasonStat.FGA
                TempSum(8) = TempSum(8) + objSeasonStat.FGM
                TempSum(10) = TempSum(10) + objSeasonStat.FTA
                TempSum(11) = TempSum(11) + objSeasonStat.FTM
                TempSum(13) = TempSum(13) + objSeasonStat.FG3PA
                TempSum(14) = TempSum(14) + objSeasonStat.FG3PM
                TempSum(17) = TempSum(17) + objSeasonStat.Assists
                TempSum(20) = TempSum(20) + objSeasonStat.DRebs
                TempSum(22) = TempSum(22) + objSeasonStat.ORebs
                TempSum(24) = TempSum(24) + objSeasonStat.Steals
                TempSum(26) = TempSum(26) + objSeasonStat.Blocks
                TempSum(28) = TempSum(28) + objSeasonStat.Turnovers
                TempSum(29) = TempSum(29) + objSeasonStat.DQ


                'Clean up
                objSeasonStat = Nothing

            Else

                ' Fallback when neither of the first two tournament lists has games for the
                ' player. With zero games here, the current row shows that list's values and adds
                ' nothing to the totals.
                objSeasonStat = Tourn3StatsList.Item(PlayerList.Item(txtPID.Text).PlayerID)
                tblStatsGrid.Rows.Add(League.SeasonID, "Current Season", objSeasonStat.G, objSeasonStat.GS, Format(objSeasonStat.MPG, "0.0"), Format(objSeasonStat.PPG, "0.0"), objSeasonStat.Points, objSeasonStat.FGA, objSeasonStat.FGM, Format(objSeasonStat.FGPct, ".000"), objSeasonStat.FTA, objSeasonStat.FTM, Format(objSeasonStat.FTPct, ".000"), objSeasonStat.FG3PA, objSeasonStat.FG3PM, Format(objSeasonStat.FG3PPct, ".000"), Format(objSeasonStat.APG, "0.0"), objSeasonStat.Assists, Format(objSeasonStat.RPG, "0.0"), Format(objSeasonStat.dRPG, "0.0"), objSeasonStat.DRebs, Format(objSeasonStat.ORPG, "0.0"), objSeasonStat.ORebs, Format(objSeasonStat.SPG, "0.0"), objSeasonStat.Steals, Format(objSeasonStat.BPG, "0.0"), objSeasonStat.Blocks, Format(objSeasonStat.TOPG, "0.0"), objSeasonStat.Turnovers, objSeasonStat.DQ)
                TempSum(2) = TempSum(2) + objSeasonStat.G
                TempSum(3) = TempSum(3) + objSeasonStat.GS
                TempSum(4) = TempSum(4) + objSeasonStat.Minutes
                TempSum(6) = TempSum(6) + objSeasonStat.Points
                TempSum(7) = TempSum(7) + objSeasonStat.FGA
                TempSum(8) = TempSum(8) + objSeasonStat.FGM
                TempSum(10) = TempSum(10) + objSeasonStat.FTA
                TempSum(11) = TempSum(11) + objSeasonStat.FTM
                TempSum(13) = TempSum(13) + objSeasonStat.FG3PA
                TempSum(14) = TempSum(14) + objSeasonStat.FG3PM
                TempSum(17) = TempSum(17) + objSeasonStat.Assists
                TempSum(20) = TempSum(20) + objSeasonStat.DRebs
                TempSum(22) = TempSum(22) + objSeasonStat.ORebs
                TempSum(24) = TempSum(24) + objSeasonStat.Steals
                TempSum(26) = TempSum(26) + objSeasonStat.Blocks
                TempSum(28) = TempSum(28) + objSeasonStat.Turnovers
                TempSum(29) = TempSum(29) + objSeasonStat.DQ


                'Clean up
                objSeasonStat = Nothing


            End If



            'PULL RECORDS
            db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, True)
            ' Same query shape as the regular-season one, but reading TourneyStats. The database
            ' is opened with the extra DAO arguments for exclusive and read-only access.
            rsSeason = db.OpenRecordset("SELECT SeasonID, Team, G, GS, Minutes, MPG, PPG, Points, FGA, FGM, FGPct, FTA, FTM, FTPct, FG3PA, FG3PM, FG3PPCt, APG, Assists, RPG, DRPG, DRebs, ORPG, ORebs, SPG, Steals, BPG, Blocks, TOPG, Turnovers, DQ FROM TourneyStats Where PlayerID = " & intPlayerID & " ORDER BY SeasonID Desc, Key Desc")

            ' Each stored tournament record becomes its own row, newest season first, with the
            ' same column layout as the current row.
            Do While rsSeason.EOF = False
                'Add Row with each seasons individual values
                tblStatsGrid.Rows.Add(rsSeason.Fields("SeasonID").Value, rsSeason.Fields("Team").Value, rsSeason.Fields("G").Value, rsSeason.Fields("GS").Value, Format(rsSeason.Fields("MPG").Value, "0.0"), Format(rsSeason.Fields("PPG").Value, "0.0"), rsSeason.Fields("Points").Value, rsSeason.Fields("FGA").Value, rsSeason.Fields("FGM").Value, Format(rsSeason.Fields("FGPct").Value, ".000"), rsSeason.Fields("FTA").Value, rsSeason.Fields("FTM").Value, Format(rsSeason.Fields("FTPct").Value, ".000"), rsSeason.Fields("FG3PA").Value, rsSeason.Fields("FG3PM").Value, Format(rsSeason.Fields("FG3PPct").Value, ".000"), Format(rsSeason.Fields("APG").Value, "0.0"), rsSeason.Fields("Assists").Value, Format(rsSeason.Fields("RPG").Value, "0.0"), Format(rsSeason.Fields("DRPG").Value, "0.0"), rsSeason.Fields("DRebs").Value, Format(rsSeason.Fields("ORPG").Value, "0.0"), rsSeason.Fields("ORebs").Value, Format(rsSeason.Fields("SPG").Value, "0.0"), rsSeason.Fields("Steals").Value, Format(rsSeason.Fields("BPG").Value, "0.0"), rsSeason.Fields("Blocks").Value, Format(rsSeason.Fields("TOPG").Value, "0.0"), rsSeason.Fields("Turnovers").Value, rsSeason.Fields("DQ").Value)
                ' As in the regular-season loop, records of the current League.SeasonID are shown
                ' but not summed, because the in-memory tournament row already supplied that
                ' season.
                If rsSeason.Fields("SeasonID").Value <> League.SeasonID Then
                    TempSum(2) = TempSum(2) + rsSeason.Fields("G").Value
                    TempSum(3) = TempSum(3) + rsSeason.Fields("GS").Value
                    TempSum(4) = TempSum(4) + rsSeason.Fields("Minutes").Value
                    TempSum(6) = TempSum(6) + rsSeason.Fields("Points").Value
                    TempSum(7) = TempSum(7) + rsSeason.Fields("FGA").Value
                    TempSum(8) = TempSum(8) + rsSeason.Fields("FGM").Value
                    TempSum(10) = TempSum(10) + rsSeason.Fields("FTA").Value
                    TempSum(11) = TempSum(11) + rsSeason.Fields("FTM").Value
                    TempSum(13) = TempSum(13) + rsSeason.Fields("FG3PA").Value
                    TempSum(14) = TempSum(14) + rsSeason.Fields("FG3PM").Value
                    TempSum(17) = TempSum(17) + rsSeason.Fields("Assists").Value
                    TempSum(20) = TempSum(20) + rsSeason.Fields("DRebs").Value
                    TempSum(22) = TempSum(22) + rsSeason.Fields("ORebs").Value
                    TempSum(24) = TempSum(24) + rsSeason.Fields("Steals").Value
                    TempSum(26) = TempSum(26) + rsSeason.Fields("Blocks").Value
                    TempSum(28) = TempSum(28) + rsSeason.Fields("Turnovers").Value
                    TempSum(29) = TempSum(29) + rsSeason.Fields("DQ").Value
                End If
                rsSeason.MoveNext()
            Loop
            ' The recordset is closed before its database, and both are closed before the averages
            ' are computed.
            rsSeason.Close()
            db.Close()

            ' This is the same division-by-zero guard as in the regular-season branch. Total games
            ' in slot 2 is the divisor for every per-game rate.
            If TempSum(2) > 0 Then

                TempStat(4) = Format(TempSum(4) / TempSum(2), "0.0")
                TempStat(5) = Format(TempSum(6) / TempSum(2), "0.0")
                ' Percentages divide by attempts, so they keep their own zero checks. For example,
                ' 90 made of 200 attempted gives ".450".
                If TempSum(7) > 0 Then
                    TempStat(9) = Format(TempSum(8) / TempSum(7), ".000")
                Else
                    TempStat(9) = ".000"
                End If

                If TempSum(10) > 0 Then
                    TempStat(12) = Format(TempSum(11) / TempSum(10), ".000")
                Else
                    TempStat(12) = ".000"
                End If

                If TempSum(13) > 0 Then
                    TempStat(15) = Format(TempSum(14) / TempSum(13), ".000")
                Else
                    TempStat(15) = ".000"
                End If

                TempStat(16) = Format(TempSum(17) / TempSum(2), "0.0")
                ' Tournament RPG is also rebuilt from defensive plus offensive rebounds, because
                ' no total-rebound sum is kept.
                TempStat(18) = Format((TempSum(20) + TempSum(22)) / TempSum(2), "0.0")
                TempStat(19) = Format(TempSum(20) / TempSum(2), "0.0")
                TempStat(21) = Format(TempSum(22) / TempSum(2), "0.0")
                TempStat(23) = Format(TempSum(24) / TempSum(2), "0.0")
                TempStat(25) = Format(TempSum(26) / TempSum(2), "0.0")
                TempStat(27) = Format(TempSum(28) / TempSum(2), "0.0")
            Else
                ' Zero-game tournament careers get the same fixed zero strings as the
                ' regular-season branch.
                TempStat(4) = "0.0"
                TempStat(5) = "0.0"
                TempStat(9) = ".000"
                TempStat(12) = ".000"
                TempStat(15) = ".000"
                TempStat(16) = "0.0"
                TempStat(18) = "0.0"
                TempStat(19) = "0.0"
                TempStat(21) = "0.0"
                TempStat(23) = "0.0"
                TempStat(25) = "0.0"
                TempStat(27) = "0.0"
            End If
            ' Closes the tournament card with the CAREER row, built from the same TempSum and
            ' TempStat positions as the regular-season branch.
            tblStatsGrid.Rows.Add("CAREER", "", TempSum(2), TempSum(3), TempStat(4), TempStat(5), TempSum(6), TempSum(7), TempSum(8), TempStat(9), TempSum(10), TempSum(11), TempStat(12), TempSum(13), TempSum(14), TempStat(15), TempStat(16), TempSum(17), TempStat(18), TempStat(19), TempSum(20), TempStat(21), TempSum(22), TempStat(23), TempSum(24), TempStat(25), TempSum(26), TempStat(27), TempSum(28), TempSum(29))
        End If

    End Sub

End Class
