' Finds single-game player records after a game and writes them into the team, conference and
' league record tables held in modGlobal. CheckGameRecordsGT walks each rostered player on both
' sides, works out fourteen per-game statistics, and compares each against entry 30 of the
' matching team, conference and league table; each value that beats it goes to SetGameRecord.
' SetGameRecord finds the first entry from 1 to 30 that the value beats, fills entry 0 of that
' table with the player's name, home team, opponent, team, value and season, then calls
' CascadeRecords with that position. The tables are changed in place, so later players and later
' scopes are checked against tables already updated earlier in the same pass.
Partial Public Class CGameCastEngine
#Region "Private Variables"
    ' Current game state data

#End Region
#Region "Record Setting Functions"
    '************************************************
    ' CheckGameRecordsGT
    '
    ' Checks all game player records for records that
    ' broke.  Sets any new records.
    '************************************************
    Private Sub CheckGameRecordsGT()
        ' The idea is to go through each stat, and see if any 
        ' of the players broke the record in their team
        ' then do a similar check in their conference
        ' and then a similar check in the league.
        ' When a new record is set, still need to keep
        ' checking the other stats to see if other records were broken
        Dim tdDouble As Double
        ' Side index 0 or 1; it selects the matching row of teams, rosterPlayerStats and
        ' rosterPlayers together, so all three must be laid out by the same side order.
        Dim paramSide As Short
        ' Short roster position; NumPlayers bounds it, so a team with zero players skips the inner
        ' loop entirely.
        Dim playerIndex As Short

        ' DO ONGAME RECORDS FIRST
        For paramSide = 0 To 1
            ' Roster positions start at 1, so slot 0 of rosterPlayerStats and rosterPlayers is
            ' never read here.
            For playerIndex = 1 To teams(paramSide).NumPlayers
                ' All stat reads below come from this player's game line; the player's ID for the
                ' record comes from rosterPlayers at the same side and position.
                With rosterPlayerStats(paramSide, playerIndex)
                    ' check FGM
                    tdDouble = .FGM
                    ' Entry 30 is the last place in a table, so a value must strictly beat it to
                    ' enter the list at all; tying entry 30 is not enough. Because of this gate,
                    ' the scan in SetGameRecord from 1 to 30 finds a beaten entry for each call
                    ' made from here.
                    If tdDouble > modGlobal.TeamGameRecordList.Item(CStr(teams(paramSide).TeamID))(30).GetRecordValue("FGM") Then
                        SetGameRecord("FGM", rosterPlayers(paramSide, playerIndex).PlayerID, teams(paramSide).TeamID, tdDouble, "game", "team")
                    End If
                    ' The conference table is keyed by the conference ID of the player's team, not
                    ' by the team ID, and that conference ID is what SetGameRecord receives as its
                    ' team argument for the "conf" scope.
                    If tdDouble > modGlobal.ConfGameRecordList.Item(CStr(modGlobal.TeamList.Item(teams(paramSide).TeamID).ConferenceID))(30).GetRecordValue("FGM") Then
                        SetGameRecord("FGM", rosterPlayers(paramSide, playerIndex).PlayerID, modGlobal.TeamList.Item(teams(paramSide).TeamID).ConferenceID, tdDouble, "game", "conf")
                    End If
                    ' There is one league table, so 0 is passed as the team ID; the league branch
                    ' of SetGameRecord replaces it with the player's own team.
                    If tdDouble > modGlobal.LeagueGameRecord(30).GetRecordValue("FGM") Then
                        SetGameRecord("FGM", rosterPlayers(paramSide, playerIndex).PlayerID, 0, tdDouble, "game", "league")
                    End If

                    ' check FGA
                    tdDouble = .FGA
                    ' If the FGM checks above just changed a table, this read still works on a
                    ' different stat key, so one player can set records in several stats and all
                    ' three scopes in a single pass.
                    If tdDouble > modGlobal.TeamGameRecordList.Item(CStr(teams(paramSide).TeamID))(30).GetRecordValue("FGA") Then
                        SetGameRecord("FGA", rosterPlayers(paramSide, playerIndex).PlayerID, teams(paramSide).TeamID, tdDouble, "game", "team")
                    End If
                    If tdDouble > modGlobal.ConfGameRecordList.Item(CStr(modGlobal.TeamList.Item(teams(paramSide).TeamID).ConferenceID))(30).GetRecordValue("FGA") Then
                        SetGameRecord("FGA", rosterPlayers(paramSide, playerIndex).PlayerID, modGlobal.TeamList.Item(teams(paramSide).TeamID).ConferenceID, tdDouble, "game", "conf")
                    End If
                    If tdDouble > modGlobal.LeagueGameRecord(30).GetRecordValue("FGA") Then
                        SetGameRecord("FGA", rosterPlayers(paramSide, playerIndex).PlayerID, 0, tdDouble, "game", "league")
                    End If

                    ' check FTM
                    tdDouble = .FTM
                    ' Each scope is read again right before its own comparison, so a record set by
                    ' a teammate earlier in the loop raises the bar this player must beat.
                    If tdDouble > modGlobal.TeamGameRecordList.Item(CStr(teams(paramSide).TeamID))(30).GetRecordValue("FTM") Then
                        SetGameRecord("FTM", rosterPlayers(paramSide, playerIndex).PlayerID, teams(paramSide).TeamID, tdDouble, "game", "team")
                    End If
                    If tdDouble > modGlobal.ConfGameRecordList.Item(CStr(modGlobal.TeamList.Item(teams(paramSide).TeamID).ConferenceID))(30).GetRecordValue("FTM") Then
                        SetGameRecord("FTM", rosterPlayers(paramSide, playerIndex).PlayerID, modGlobal.TeamList.Item(teams(paramSide).TeamID).ConferenceID, tdDouble, "game", "conf")
                    End If
                    If tdDouble > modGlobal.LeagueGameRecord(30).GetRecordValue("FTM") Then
                        SetGameRecord("FTM", rosterPlayers(paramSide, playerIndex).PlayerID, 0, tdDouble, "game", "league")
                    End If

                    ' check FTA
                    tdDouble = .FTA
                    If tdDouble > modGlobal.TeamGameRecordList.Item(CStr(teams(paramSide).TeamID))(30).GetRecordValue("FTA") Then
                        SetGameRecord("FTA", rosterPlayers(paramSide, playerIndex).PlayerID, teams(paramSide).TeamID, tdDouble, "game", "team")
                    End If
                    If tdDouble > modGlobal.ConfGameRecordList.Item(CStr(modGlobal.TeamList.Item(teams(paramSide).TeamID).ConferenceID))(30).GetRecordValue("FTA") Then
                        SetGameRecord("FTA", rosterPlayers(paramSide, playerIndex).PlayerID, modGlobal.TeamList.Item(teams(paramSide).TeamID).ConferenceID, tdDouble, "game", "conf")
                    End If
                    If tdDouble > modGlobal.LeagueGameRecord(30).GetRecordValue("FTA") Then
                        SetGameRecord("FTA", rosterPlayers(paramSide, playerIndex).PlayerID, 0, tdDouble, "game", "league")
                    End If

                    ' check 3PM
                    tdDouble = .FGM3
                    If tdDouble > modGlobal.TeamGameRecordList.Item(CStr(teams(paramSide).TeamID))(30).GetRecordValue("3PM") Then
                        SetGameRecord("3PM", rosterPlayers(paramSide, playerIndex).PlayerID, teams(paramSide).TeamID, tdDouble, "game", "team")
                    End If
                    If tdDouble > modGlobal.ConfGameRecordList.Item(CStr(modGlobal.TeamList.Item(teams(paramSide).TeamID).ConferenceID))(30).GetRecordValue("3PM") Then
                        SetGameRecord("3PM", rosterPlayers(paramSide, playerIndex).PlayerID, modGlobal.TeamList.Item(teams(paramSide).TeamID).ConferenceID, tdDouble, "game", "conf")
                    End If
                    If tdDouble > modGlobal.LeagueGameRecord(30).GetRecordValue("3PM") Then
                        SetGameRecord("3PM", rosterPlayers(paramSide, playerIndex).PlayerID, 0, tdDouble, "game", "league")
                    End If

                    ' check 3PA
                    tdDouble = .FGA3
                    If tdDouble > modGlobal.TeamGameRecordList.Item(CStr(teams(paramSide).TeamID))(30).GetRecordValue("3PA") Then
                        SetGameRecord("3PA", rosterPlayers(paramSide, playerIndex).PlayerID, teams(paramSide).TeamID, tdDouble, "game", "team")
                    End If
                    If tdDouble > modGlobal.ConfGameRecordList.Item(CStr(modGlobal.TeamList.Item(teams(paramSide).TeamID).ConferenceID))(30).GetRecordValue("3PA") Then
                        SetGameRecord("3PA", rosterPlayers(paramSide, playerIndex).PlayerID, modGlobal.TeamList.Item(teams(paramSide).TeamID).ConferenceID, tdDouble, "game", "conf")
                    End If
                    If tdDouble > modGlobal.LeagueGameRecord(30).GetRecordValue("3PA") Then
                        SetGameRecord("3PA", rosterPlayers(paramSide, playerIndex).PlayerID, 0, tdDouble, "game", "league")
                    End If

                    ' FG%  - for more than 8 attempts
                    If .FGA > 8 Then
                        ' Only more than 8 attempts count: 5 of 8 falls to the Else branch, while
                        ' 7 of 9 gives 0.777..., which is then compared like any other value.
                        tdDouble = .FGM / .FGA
                    Else
                        ' With the strict comparisons below, a 0 cannot beat a stored entry of 0
                        ' or more, so too few attempts never records a percentage.
                        tdDouble = 0
                    End If
                    If tdDouble > modGlobal.TeamGameRecordList.Item(CStr(teams(paramSide).TeamID))(30).GetRecordValue("FG%") Then
                        SetGameRecord("FG%", rosterPlayers(paramSide, playerIndex).PlayerID, teams(paramSide).TeamID, tdDouble, "game", "team")
                    End If
                    If tdDouble > modGlobal.ConfGameRecordList.Item(CStr(modGlobal.TeamList.Item(teams(paramSide).TeamID).ConferenceID))(30).GetRecordValue("FG%") Then
                        SetGameRecord("FG%", rosterPlayers(paramSide, playerIndex).PlayerID, modGlobal.TeamList.Item(teams(paramSide).TeamID).ConferenceID, tdDouble, "game", "conf")
                    End If
                    If tdDouble > modGlobal.LeagueGameRecord(30).GetRecordValue("FG%") Then
                        SetGameRecord("FG%", rosterPlayers(paramSide, playerIndex).PlayerID, 0, tdDouble, "game", "league")
                    End If

                    ' FT%  - for more than 4 attempts
                    If .FTA > 4 Then
                        ' More than 4 free-throw attempts are needed: 5 of 5 gives 1.0, while 4 of
                        ' 4 is treated as 0.
                        tdDouble = .FTM / .FTA
                    Else
                        tdDouble = 0
                    End If
                    If tdDouble > modGlobal.TeamGameRecordList.Item(CStr(teams(paramSide).TeamID))(30).GetRecordValue("FT%") Then
                        SetGameRecord("FT%", rosterPlayers(paramSide, playerIndex).PlayerID, teams(paramSide).TeamID, tdDouble, "game", "team")
                    End If
                    If tdDouble > modGlobal.ConfGameRecordList.Item(CStr(modGlobal.TeamList.Item(teams(paramSide).TeamID).ConferenceID))(30).GetRecordValue("FT%") Then
                        SetGameRecord("FT%", rosterPlayers(paramSide, playerIndex).PlayerID, modGlobal.TeamList.Item(teams(paramSide).TeamID).ConferenceID, tdDouble, "game", "conf")
                    End If
                    If tdDouble > modGlobal.LeagueGameRecord(30).GetRecordValue("FT%") Then
                        SetGameRecord("FT%", rosterPlayers(paramSide, playerIndex).PlayerID, 0, tdDouble, "game", "league")
                    End If

                    ' 3P%  - for more than 4 attempts
                    If .FGA3 > 4 Then
                        ' Same threshold as free throws: 4 of 5 three-point attempts gives 0.8; 4
                        ' of 4 gives 0.
                        tdDouble = .FGM3 / .FGA3
                    Else
                        tdDouble = 0
                    End If
                    If tdDouble > modGlobal.TeamGameRecordList.Item(CStr(teams(paramSide).TeamID))(30).GetRecordValue("3P%") Then
                        SetGameRecord("3P%", rosterPlayers(paramSide, playerIndex).PlayerID, teams(paramSide).TeamID, tdDouble, "game", "team")
                    End If
                    If tdDouble > modGlobal.ConfGameRecordList.Item(CStr(modGlobal.TeamList.Item(teams(paramSide).TeamID).ConferenceID))(30).GetRecordValue("3P%") Then
                        SetGameRecord("3P%", rosterPlayers(paramSide, playerIndex).PlayerID, modGlobal.TeamList.Item(teams(paramSide).TeamID).ConferenceID, tdDouble, "game", "conf")
                    End If
                    If tdDouble > modGlobal.LeagueGameRecord(30).GetRecordValue("3P%") Then
                        SetGameRecord("3P%", rosterPlayers(paramSide, playerIndex).PlayerID, 0, tdDouble, "game", "league")
                    End If

                    ' Points
                    tdDouble = .Points
                    If tdDouble > modGlobal.TeamGameRecordList.Item(CStr(teams(paramSide).TeamID))(30).GetRecordValue("Points") Then
                        SetGameRecord("Points", rosterPlayers(paramSide, playerIndex).PlayerID, teams(paramSide).TeamID, tdDouble, "game", "team")
                    End If
                    If tdDouble > modGlobal.ConfGameRecordList.Item(CStr(modGlobal.TeamList.Item(teams(paramSide).TeamID).ConferenceID))(30).GetRecordValue("Points") Then
                        SetGameRecord("Points", rosterPlayers(paramSide, playerIndex).PlayerID, modGlobal.TeamList.Item(teams(paramSide).TeamID).ConferenceID, tdDouble, "game", "conf")
                    End If
                    If tdDouble > modGlobal.LeagueGameRecord(30).GetRecordValue("Points") Then
                        SetGameRecord("Points", rosterPlayers(paramSide, playerIndex).PlayerID, 0, tdDouble, "game", "league")
                    End If

                    ' Assists
                    tdDouble = .Assists
                    If tdDouble > modGlobal.TeamGameRecordList.Item(CStr(teams(paramSide).TeamID))(30).GetRecordValue("Assists") Then
                        SetGameRecord("Assists", rosterPlayers(paramSide, playerIndex).PlayerID, teams(paramSide).TeamID, tdDouble, "game", "team")
                    End If
                    If tdDouble > modGlobal.ConfGameRecordList.Item(CStr(modGlobal.TeamList.Item(teams(paramSide).TeamID).ConferenceID))(30).GetRecordValue("Assists") Then
                        SetGameRecord("Assists", rosterPlayers(paramSide, playerIndex).PlayerID, modGlobal.TeamList.Item(teams(paramSide).TeamID).ConferenceID, tdDouble, "game", "conf")
                    End If
                    If tdDouble > modGlobal.LeagueGameRecord(30).GetRecordValue("Assists") Then
                        SetGameRecord("Assists", rosterPlayers(paramSide, playerIndex).PlayerID, 0, tdDouble, "game", "league")
                    End If

                    ' Rebounds
                    tdDouble = .DRebs + .ORebs
                    ' Rebounds are not stored as one stat, so the record value is defensive plus
                    ' offensive rebounds, e.g. 9 + 4 = 13.
                    If tdDouble > modGlobal.TeamGameRecordList.Item(CStr(teams(paramSide).TeamID))(30).GetRecordValue("Rebounds") Then
                        SetGameRecord("Rebounds", rosterPlayers(paramSide, playerIndex).PlayerID, teams(paramSide).TeamID, tdDouble, "game", "team")
                    End If
                    If tdDouble > modGlobal.ConfGameRecordList.Item(CStr(modGlobal.TeamList.Item(teams(paramSide).TeamID).ConferenceID))(30).GetRecordValue("Rebounds") Then
                        SetGameRecord("Rebounds", rosterPlayers(paramSide, playerIndex).PlayerID, modGlobal.TeamList.Item(teams(paramSide).TeamID).ConferenceID, tdDouble, "game", "conf")
                    End If
                    If tdDouble > modGlobal.LeagueGameRecord(30).GetRecordValue("Rebounds") Then
                        SetGameRecord("Rebounds", rosterPlayers(paramSide, playerIndex).PlayerID, 0, tdDouble, "game", "league")
                    End If

                    ' Steals
                    tdDouble = .Steals
                    If tdDouble > modGlobal.TeamGameRecordList.Item(CStr(teams(paramSide).TeamID))(30).GetRecordValue("Steals") Then
                        SetGameRecord("Steals", rosterPlayers(paramSide, playerIndex).PlayerID, teams(paramSide).TeamID, tdDouble, "game", "team")
                    End If
                    If tdDouble > modGlobal.ConfGameRecordList.Item(CStr(modGlobal.TeamList.Item(teams(paramSide).TeamID).ConferenceID))(30).GetRecordValue("Steals") Then
                        SetGameRecord("Steals", rosterPlayers(paramSide, playerIndex).PlayerID, modGlobal.TeamList.Item(teams(paramSide).TeamID).ConferenceID, tdDouble, "game", "conf")
                    End If
                    If tdDouble > modGlobal.LeagueGameRecord(30).GetRecordValue("Steals") Then
                        SetGameRecord("Steals", rosterPlayers(paramSide, playerIndex).PlayerID, 0, tdDouble, "game", "league")
                    End If

                    ' Blocks
                    tdDouble = .Blocks
                    If tdDouble > modGlobal.TeamGameRecordList.Item(CStr(teams(paramSide).TeamID))(30).GetRecordValue("Blocks") Then
                        SetGameRecord("Blocks", rosterPlayers(paramSide, playerIndex).PlayerID, teams(paramSide).TeamID, tdDouble, "game", "team")
                    End If
                    If tdDouble > modGlobal.ConfGameRecordList.Item(CStr(modGlobal.TeamList.Item(teams(paramSide).TeamID).ConferenceID))(30).GetRecordValue("Blocks") Then
                        SetGameRecord("Blocks", rosterPlayers(paramSide, playerIndex).PlayerID, modGlobal.TeamList.Item(teams(paramSide).TeamID).ConferenceID, tdDouble, "game", "conf")
                    End If
                    If tdDouble > modGlobal.LeagueGameRecord(30).GetRecordValue("Blocks") Then
                        ' Blocks is the last of the fourteen stats; adding a stat means repeating
                        ' the same three-scope block with a key the record tables accept.
                        SetGameRecord("Blocks", rosterPlayers(paramSide, playerIndex).PlayerID, 0, tdDouble, "game", "league")
                    End If
                End With
            Next playerIndex
        Next paramSide
    End Sub

    ''' <summary>
    ''' Writes one record into a table picked by scope: paramTeamID is a team ID for "team", a
    ''' conference ID for "conf", and is replaced by the player's team for "league". Only paramType
    ''' "game" is handled; any other type or scope does nothing.
    ''' </summary>
    Private Sub SetGameRecord(ByVal paramKey As String, ByVal paramPlayerID As Short, ByVal paramTeamID As Short, ByVal paramValue As Double, ByVal paramType As String, ByVal paramScope As String)
        ' checkValue holds the candidate used by all three scans, while paramValue is what gets
        ' stored in entry 0.
        Dim checkValue As Double = paramValue
        Dim recordIndex As Short
        Dim cutPosition As Short
        Dim oppTeam As Short
        Dim paramHome As Short
        ' The three scope branches follow the same steps: scan for the cut position, fill entry 0,
        ' stamp the season, then cascade.
        If paramScope = "team" Then
            If paramType = "game" Then
                ' Zero means no entry was beaten, and then the cascade is skipped, leaving only
                ' entry 0 written.
                cutPosition = 0
                For recordIndex = 1 To 30 'Record count
                    ' we check each record from lowest to highest
                    ' when we find one we beat (by less than, so on ties, first occurrence of the 
                    ' record stands as the record holder.
                    ' the first one we beat is also the position we will cut the list.
                    ' this is different from the first one we find that is equal or less
                    ' so as soon as we beat something, the list, from this position on
                    ' keeps the record, but our record setter moves down one. Two players
                    ' tied for first, sets of 30 pts, one will have the record, the other will have record 0 (the most recent 30 pt holder)
                    ' they move in tandem after this point.
                    If modGlobal.TeamGameRecordList.Item(CStr(paramTeamID))(recordIndex).GetRecordValue(paramKey) < checkValue Then
                        ' Example for Points with entries 40, 35, 30 at positions 1 to 3: a 36
                        ' stops at position 2, since 35 < 36. A 35 ties position 2, so the scan
                        ' goes on to position 3, and the earlier 35 stays ahead.
                        cutPosition = recordIndex
                        Exit For
                    End If
                Next

                ' Home is recorded as teams(0)'s ID in both branches; the opponent is whichever
                ' side's team is not the record team.
                If teams(0).TeamID = paramTeamID Then
                    oppTeam = teams(1).TeamID
                    paramHome = teams(0).TeamID
                Else
                    oppTeam = teams(0).TeamID
                    paramHome = teams(0).TeamID
                End If

                ' The player is looked up by the string form of the ID, so PlayerList must hold a
                ' key for every rostered player or this lookup fails.
                With modGlobal.PlayerList.Item(CStr(paramPlayerID))
                    modGlobal.TeamGameRecordList.Item(CStr(paramTeamID))(0).SetRecordFirstName(paramKey, .GetFirstName())
                    modGlobal.TeamGameRecordList.Item(CStr(paramTeamID))(0).SetRecordLastName(paramKey, .GetLastName())
                    modGlobal.TeamGameRecordList.Item(CStr(paramTeamID))(0).SetRecordHome(paramKey, paramHome)
                    modGlobal.TeamGameRecordList.Item(CStr(paramTeamID))(0).SetRecordOpp(paramKey, oppTeam)
                    modGlobal.TeamGameRecordList.Item(CStr(paramTeamID))(0).SetRecordTeam(paramKey, paramTeamID)
                    ' The raw value is stored, so percentages go in as fractions such as 0.8
                    ' rather than 80.
                    modGlobal.TeamGameRecordList.Item(CStr(paramTeamID))(0).SetRecordValue(paramKey, paramValue)
                End With

                ' The season comes from the league's current SeasonID, not from anything passed
                ' in.
                modGlobal.TeamGameRecordList.Item(CStr(paramTeamID))(0).SetRecordYear(paramKey, modGlobal.League.SeasonID)

                ' CASCADE NOW for the cut position
                If cutPosition > 0 Then
                    ' CascadeRecords gets the stat key and the position found above, after entry 0
                    ' has been fully filled for this key.
                    modGlobal.TeamGameRecordList.Item(CStr(paramTeamID)).CascadeRecords(paramKey, cutPosition)
                End If
            End If
        ElseIf paramScope = "conf" Then

            ' CONF GAME STUFF  CHECK CONFERENCE ID
            If paramType = "game" Then
                ' Same scan as the team branch, but over the conference table keyed by
                ' paramTeamID, which here holds a conference ID.
                cutPosition = 0
                For recordIndex = 1 To 30 'Record count
                    ' we check each record from lowest to highest
                    ' when we find one we beat we stop
                    If modGlobal.ConfGameRecordList.Item(CStr(paramTeamID))(recordIndex).GetRecordValue(paramKey) < checkValue Then
                        cutPosition = recordIndex
                        Exit For
                    End If
                Next
                ' paramTeamID is a conference here, so the side is worked out from the player's
                ' own team in PlayerList instead.
                If teams(0).TeamID = modGlobal.PlayerList.Item(paramPlayerID).TeamID Then
                    oppTeam = teams(1).TeamID
                    paramHome = teams(0).TeamID
                Else
                    oppTeam = teams(0).TeamID
                    paramHome = teams(0).TeamID
                End If
                With modGlobal.PlayerList.Item(CStr(paramPlayerID))
                    modGlobal.ConfGameRecordList.Item(CStr(paramTeamID))(0).SetRecordFirstName(paramKey, .GetFirstName())
                    modGlobal.ConfGameRecordList.Item(CStr(paramTeamID))(0).SetRecordLastName(paramKey, .GetLastName())
                    modGlobal.ConfGameRecordList.Item(CStr(paramTeamID))(0).SetRecordHome(paramKey, paramHome)
                    modGlobal.ConfGameRecordList.Item(CStr(paramTeamID))(0).SetRecordOpp(paramKey, oppTeam)
                    ' The team column stores the player's real team, since paramTeamID holds the
                    ' conference in this branch.
                    modGlobal.ConfGameRecordList.Item(CStr(paramTeamID))(0).SetRecordTeam(paramKey, modGlobal.PlayerList.Item(paramPlayerID).TeamID)
                    modGlobal.ConfGameRecordList.Item(CStr(paramTeamID))(0).SetRecordValue(paramKey, paramValue)
                End With

                ' Season is stamped after the other fields, matching the team branch, before any
                ' cascade runs.
                modGlobal.ConfGameRecordList.Item(CStr(paramTeamID))(0).SetRecordYear(paramKey, modGlobal.League.SeasonID)
                If cutPosition > 0 Then
                    ' The cascade runs on the conference table for the same key and position found
                    ' in the scan.
                    modGlobal.ConfGameRecordList.Item(CStr(paramTeamID)).CascadeRecords(paramKey, cutPosition)
                End If
            End If


            ' LeagueStuff now
            ' LEAGUE GAME STUFF
        ElseIf paramScope = "league" Then
            If paramType = "game" Then
                cutPosition = 0
                ' The single league table is scanned the same way; a tie with an entry does not
                ' displace it.
                For recordIndex = 1 To 30
                    If modGlobal.LeagueGameRecord(recordIndex).GetRecordValue(paramKey) < checkValue Then
                        cutPosition = recordIndex
                        Exit For
                    End If
                Next
                ' The caller passes 0 for the league scope, so the player's own team is loaded
                ' here and used both for picking sides and for the team column.
                paramTeamID = modGlobal.PlayerList.Item(paramPlayerID).TeamID
                ' If the player's team is teams(0), the opponent is teams(1); otherwise the
                ' opponent is teams(0), and home stays teams(0) either way.
                If teams(0).TeamID = paramTeamID Then
                    oppTeam = teams(1).TeamID
                    paramHome = teams(0).TeamID
                Else
                    oppTeam = teams(0).TeamID
                    paramHome = teams(0).TeamID
                End If

                With modGlobal.PlayerList.Item(CStr(paramPlayerID))
                    modGlobal.LeagueGameRecord(0).SetRecordFirstName(paramKey, .GetFirstName())
                    modGlobal.LeagueGameRecord(0).SetRecordLastName(paramKey, .GetLastName())
                    modGlobal.LeagueGameRecord(0).SetRecordHome(paramKey, paramHome)
                    modGlobal.LeagueGameRecord(0).SetRecordOpp(paramKey, oppTeam)
                    ' Stores the team loaded from PlayerList above, not the 0 the caller passed.
                    modGlobal.LeagueGameRecord(0).SetRecordTeam(paramKey, paramTeamID)
                    modGlobal.LeagueGameRecord(0).SetRecordValue(paramKey, paramValue)
                End With

                modGlobal.LeagueGameRecord(0).SetRecordYear(paramKey, modGlobal.League.SeasonID)
                If cutPosition > 0 Then
                    ' The league table is cascaded directly, with no key lookup, for the stat key
                    ' and the position from the scan.
                    modGlobal.LeagueGameRecord.CascadeRecords(paramKey, cutPosition)
                End If
            End If
        End If
    End Sub
#End Region
End Class
