' Scans the current game's box scores for single-game records at three scopes (team, conference
' and league) and writes any qualifying performance into the matching record list.
' CheckForGameRecords goes through players 1 to NumPlayers of Teams(0) and Teams(1), compares
' fourteen stats against entry 30 of each list, and calls SetRecord for every value that beats it.
' SetRecord finds where the value ranks, fills entry 0 of that list with the player's names, home
' and opponent team IDs, team, value and season, then passes the rank to the list's
' CascadeRecords. Both methods share engine state: Teams, TeamRosters and BoxScores for this game,
' plus PlayerList, TeamList, League.SeasonID and the three record collections.
Partial Public Class CGameEngine

#Region "Member Variables"


#End Region

#Region "records"

    ''' <summary>
    ''' Runs the same three tests for each stat, in the order team, conference, league. Each test is
    ''' a strict greater-than against entry 30 of the list, so merely equalling that entry does not
    ''' qualify. The player ID comes from TeamRosters and the numbers from BoxScores, both indexed
    ''' by the same (team, player) pair, so the two arrays must stay aligned.
    ''' </summary>
    Private Sub CheckForGameRecords()

        'loop through teams
        For t As Int16 = 0 To 1

            'loop through players
            For p As Int16 = 1 To Teams(t).NumPlayers

                ' Declared as Double so the same variable can hold whole counts and the shooting
                ' ratios computed below.
                Dim tempValue As Double

                'Section: FGM
                tempValue = BoxScores(t, p).FGM

                ' Entry 30 of this team's list is the bar to clear. The same key string is passed
                ' to SetRecord, so the comparison and the write refer to the same stat.
                If tempValue > TeamGameRecordList.Item(Teams(t).TeamID).Item(30).GetRecordValue("FGM") Then 'team record
                    SetRecord("FGM", TeamRosters(t, p).PlayerID, Teams(t).TeamID, tempValue, "game", "team")
                End If
                ' The conference list is keyed by the team's ConferenceID, looked up through
                ' TeamList. That conference ID is what SetRecord receives in its TeamID parameter
                ' for "conf" records.
                If tempValue > ConfGameRecordList.Item(TeamList.Item(Teams(t).TeamID).ConferenceID).Item(30).GetRecordValue("FGM") Then 'conf record
                    SetRecord("FGM", TeamRosters(t, p).PlayerID, TeamList.Item(Teams(t).TeamID).ConferenceID, tempValue, "game", "conf")
                End If
                ' The league has a single list, so 0 is passed as the ID. SetRecord discards it
                ' and looks up the player's own team instead.
                If tempValue > LeagueGameRecord.Item(30).GetRecordValue("FGM") Then 'league record
                    SetRecord("FGM", TeamRosters(t, p).PlayerID, 0, tempValue, "game", "league")
                End If

                'Section: FGA
                tempValue = BoxScores(t, p).FGA

                If tempValue > TeamGameRecordList.Item(Teams(t).TeamID).Item(30).GetRecordValue("FGA") Then 'team record
                    SetRecord("FGA", TeamRosters(t, p).PlayerID, Teams(t).TeamID, tempValue, "game", "team")
                End If
                If tempValue > ConfGameRecordList.Item(TeamList.Item(Teams(t).TeamID).ConferenceID).Item(30).GetRecordValue("FGA") Then 'conf record
                    SetRecord("FGA", TeamRosters(t, p).PlayerID, TeamList.Item(Teams(t).TeamID).ConferenceID, tempValue, "game", "conf")
                End If
                If tempValue > LeagueGameRecord.Item(30).GetRecordValue("FGA") Then 'league record
                    SetRecord("FGA", TeamRosters(t, p).PlayerID, 0, tempValue, "game", "league")
                End If

                'Section: FTM
                tempValue = BoxScores(t, p).FTM

                If tempValue > TeamGameRecordList.Item(Teams(t).TeamID).Item(30).GetRecordValue("FTM") Then 'team record
                    SetRecord("FTM", TeamRosters(t, p).PlayerID, Teams(t).TeamID, tempValue, "game", "team")
                End If
                If tempValue > ConfGameRecordList.Item(TeamList.Item(Teams(t).TeamID).ConferenceID).Item(30).GetRecordValue("FTM") Then 'conf record
                    SetRecord("FTM", TeamRosters(t, p).PlayerID, TeamList.Item(Teams(t).TeamID).ConferenceID, tempValue, "game", "conf")
                End If
                If tempValue > LeagueGameRecord.Item(30).GetRecordValue("FTM") Then 'league record
                    SetRecord("FTM", TeamRosters(t, p).PlayerID, 0, tempValue, "game", "league")
                End If

                'Section: FTA
                tempValue = BoxScores(t, p).FTA

                If tempValue > TeamGameRecordList.Item(Teams(t).TeamID).Item(30).GetRecordValue("FTA") Then 'team record
                    SetRecord("FTA", TeamRosters(t, p).PlayerID, Teams(t).TeamID, tempValue, "game", "team")
                End If
                If tempValue > ConfGameRecordList.Item(TeamList.Item(Teams(t).TeamID).ConferenceID).Item(30).GetRecordValue("FTA") Then 'conf record
                    SetRecord("FTA", TeamRosters(t, p).PlayerID, TeamList.Item(Teams(t).TeamID).ConferenceID, tempValue, "game", "conf")
                End If
                If tempValue > LeagueGameRecord.Item(30).GetRecordValue("FTA") Then 'league record
                    SetRecord("FTA", TeamRosters(t, p).PlayerID, 0, tempValue, "game", "league")
                End If

                'Section: FGM3
                tempValue = BoxScores(t, p).FGM3

                ' The box score field FGM3 is stored under the key "3PM", so the key does not
                ' match the field name here.
                If tempValue > TeamGameRecordList.Item(Teams(t).TeamID).Item(30).GetRecordValue("3PM") Then 'team record
                    SetRecord("3PM", TeamRosters(t, p).PlayerID, Teams(t).TeamID, tempValue, "game", "team")
                End If
                If tempValue > ConfGameRecordList.Item(TeamList.Item(Teams(t).TeamID).ConferenceID).Item(30).GetRecordValue("3PM") Then 'conf record
                    SetRecord("3PM", TeamRosters(t, p).PlayerID, TeamList.Item(Teams(t).TeamID).ConferenceID, tempValue, "game", "conf")
                End If
                If tempValue > LeagueGameRecord.Item(30).GetRecordValue("3PM") Then 'league record
                    SetRecord("3PM", TeamRosters(t, p).PlayerID, 0, tempValue, "game", "league")
                End If

                'Section: FGA3
                tempValue = BoxScores(t, p).FGA3

                ' FGA3 likewise maps to the key "3PA".
                If tempValue > TeamGameRecordList.Item(Teams(t).TeamID).Item(30).GetRecordValue("3PA") Then 'team record
                    SetRecord("3PA", TeamRosters(t, p).PlayerID, Teams(t).TeamID, tempValue, "game", "team")
                End If
                If tempValue > ConfGameRecordList.Item(TeamList.Item(Teams(t).TeamID).ConferenceID).Item(30).GetRecordValue("3PA") Then 'conf record
                    SetRecord("3PA", TeamRosters(t, p).PlayerID, TeamList.Item(Teams(t).TeamID).ConferenceID, tempValue, "game", "conf")
                End If
                If tempValue > LeagueGameRecord.Item(30).GetRecordValue("3PA") Then 'league record
                    SetRecord("3PA", TeamRosters(t, p).PlayerID, 0, tempValue, "game", "league")
                End If

                'Section: FG%
                If BoxScores(t, p).FGA > 8 Then
                    ' Only players with more than 8 field-goal attempts get a real ratio. For
                    ' example, 7 of 9 gives about 0.778, while 8 of 8 gives 0 because 8 is not
                    ' greater than 8. The / operator yields a Double, so the fraction is kept.
                    tempValue = BoxScores(t, p).FGM / BoxScores(t, p).FGA
                Else
                    ' A forced 0 cannot beat a stored value of 0 or more, so low-volume shooters
                    ' never enter the percentage lists.
                    tempValue = 0
                End If

                If tempValue > TeamGameRecordList.Item(Teams(t).TeamID).Item(30).GetRecordValue("FG%") Then 'team record
                    SetRecord("FG%", TeamRosters(t, p).PlayerID, Teams(t).TeamID, tempValue, "game", "team")
                End If
                If tempValue > ConfGameRecordList.Item(TeamList.Item(Teams(t).TeamID).ConferenceID).Item(30).GetRecordValue("FG%") Then 'conf record
                    SetRecord("FG%", TeamRosters(t, p).PlayerID, TeamList.Item(Teams(t).TeamID).ConferenceID, tempValue, "game", "conf")
                End If
                If tempValue > LeagueGameRecord.Item(30).GetRecordValue("FG%") Then 'league record
                    SetRecord("FG%", TeamRosters(t, p).PlayerID, 0, tempValue, "game", "league")
                End If

                'Section: FT%
                If BoxScores(t, p).FTA > 4 Then
                    ' Free-throw percentage needs more than 4 attempts. For example, 5 of 5 gives
                    ' 1.0, while 4 of 4 falls to 0.
                    tempValue = BoxScores(t, p).FTM / BoxScores(t, p).FTA
                Else
                    tempValue = 0
                End If

                If tempValue > TeamGameRecordList.Item(Teams(t).TeamID).Item(30).GetRecordValue("FT%") Then 'team record
                    SetRecord("FT%", TeamRosters(t, p).PlayerID, Teams(t).TeamID, tempValue, "game", "team")
                End If
                If tempValue > ConfGameRecordList.Item(TeamList.Item(Teams(t).TeamID).ConferenceID).Item(30).GetRecordValue("FT%") Then 'conf record
                    SetRecord("FT%", TeamRosters(t, p).PlayerID, TeamList.Item(Teams(t).TeamID).ConferenceID, tempValue, "game", "conf")
                End If
                If tempValue > LeagueGameRecord.Item(30).GetRecordValue("FT%") Then 'league record
                    SetRecord("FT%", TeamRosters(t, p).PlayerID, 0, tempValue, "game", "league")
                End If

                'Section: FG%3
                If BoxScores(t, p).FGA3 > 4 Then
                    ' Three-point percentage uses the same more-than-4 attempts threshold and is
                    ' stored under "3P%".
                    tempValue = BoxScores(t, p).FGM3 / BoxScores(t, p).FGA3
                Else
                    tempValue = 0
                End If

                If tempValue > TeamGameRecordList.Item(Teams(t).TeamID).Item(30).GetRecordValue("3P%") Then 'team record
                    SetRecord("3P%", TeamRosters(t, p).PlayerID, Teams(t).TeamID, tempValue, "game", "team")
                End If
                If tempValue > ConfGameRecordList.Item(TeamList.Item(Teams(t).TeamID).ConferenceID).Item(30).GetRecordValue("3P%") Then 'conf record
                    SetRecord("3P%", TeamRosters(t, p).PlayerID, TeamList.Item(Teams(t).TeamID).ConferenceID, tempValue, "game", "conf")
                End If
                If tempValue > LeagueGameRecord.Item(30).GetRecordValue("3P%") Then 'league record
                    SetRecord("3P%", TeamRosters(t, p).PlayerID, 0, tempValue, "game", "league")
                End If

                'Section: Points
                tempValue = BoxScores(t, p).Points

                If tempValue > TeamGameRecordList.Item(Teams(t).TeamID).Item(30).GetRecordValue("Points") Then 'team record
                    SetRecord("Points", TeamRosters(t, p).PlayerID, Teams(t).TeamID, tempValue, "game", "team")
                End If
                If tempValue > ConfGameRecordList.Item(TeamList.Item(Teams(t).TeamID).ConferenceID).Item(30).GetRecordValue("Points") Then 'conf record
                    SetRecord("Points", TeamRosters(t, p).PlayerID, TeamList.Item(Teams(t).TeamID).ConferenceID, tempValue, "game", "conf")
                End If
                If tempValue > LeagueGameRecord.Item(30).GetRecordValue("Points") Then 'league record
                    SetRecord("Points", TeamRosters(t, p).PlayerID, 0, tempValue, "game", "league")
                End If

                'Section: Assists
                tempValue = BoxScores(t, p).Assists

                If tempValue > TeamGameRecordList.Item(Teams(t).TeamID).Item(30).GetRecordValue("Assists") Then 'team record
                    SetRecord("Assists", TeamRosters(t, p).PlayerID, Teams(t).TeamID, tempValue, "game", "team")
                End If
                If tempValue > ConfGameRecordList.Item(TeamList.Item(Teams(t).TeamID).ConferenceID).Item(30).GetRecordValue("Assists") Then 'conf record
                    SetRecord("Assists", TeamRosters(t, p).PlayerID, TeamList.Item(Teams(t).TeamID).ConferenceID, tempValue, "game", "conf")
                End If
                If tempValue > LeagueGameRecord.Item(30).GetRecordValue("Assists") Then 'league record
                    SetRecord("Assists", TeamRosters(t, p).PlayerID, 0, tempValue, "game", "league")
                End If

                'Section: Rebounds
                tempValue = BoxScores(t, p).DRebs + BoxScores(t, p).ORebs

                ' Rebounds are not a single box score field. They are the sum of defensive and
                ' offensive boards, so 7 defensive plus 4 offensive compares as 11.
                If tempValue > TeamGameRecordList.Item(Teams(t).TeamID).Item(30).GetRecordValue("Rebounds") Then 'team record
                    SetRecord("Rebounds", TeamRosters(t, p).PlayerID, Teams(t).TeamID, tempValue, "game", "team")
                End If
                If tempValue > ConfGameRecordList.Item(TeamList.Item(Teams(t).TeamID).ConferenceID).Item(30).GetRecordValue("Rebounds") Then 'conf record
                    SetRecord("Rebounds", TeamRosters(t, p).PlayerID, TeamList.Item(Teams(t).TeamID).ConferenceID, tempValue, "game", "conf")
                End If
                If tempValue > LeagueGameRecord.Item(30).GetRecordValue("Rebounds") Then 'league record
                    SetRecord("Rebounds", TeamRosters(t, p).PlayerID, 0, tempValue, "game", "league")
                End If

                'Section: Steals
                tempValue = BoxScores(t, p).Steals

                If tempValue > TeamGameRecordList.Item(Teams(t).TeamID).Item(30).GetRecordValue("Steals") Then 'team record
                    SetRecord("Steals", TeamRosters(t, p).PlayerID, Teams(t).TeamID, tempValue, "game", "team")
                End If
                If tempValue > ConfGameRecordList.Item(TeamList.Item(Teams(t).TeamID).ConferenceID).Item(30).GetRecordValue("Steals") Then 'conf record
                    SetRecord("Steals", TeamRosters(t, p).PlayerID, TeamList.Item(Teams(t).TeamID).ConferenceID, tempValue, "game", "conf")
                End If
                If tempValue > LeagueGameRecord.Item(30).GetRecordValue("Steals") Then 'league record
                    SetRecord("Steals", TeamRosters(t, p).PlayerID, 0, tempValue, "game", "league")
                End If

                'Section: Blocks
                tempValue = BoxScores(t, p).Blocks

                ' Blocks is the last stat for a player. The next player's checks read the same
                ' lists that this player's SetRecord calls have just written to.
                If tempValue > TeamGameRecordList.Item(Teams(t).TeamID).Item(30).GetRecordValue("Blocks") Then 'team record
                    SetRecord("Blocks", TeamRosters(t, p).PlayerID, Teams(t).TeamID, tempValue, "game", "team")
                End If
                If tempValue > ConfGameRecordList.Item(TeamList.Item(Teams(t).TeamID).ConferenceID).Item(30).GetRecordValue("Blocks") Then 'conf record
                    SetRecord("Blocks", TeamRosters(t, p).PlayerID, TeamList.Item(Teams(t).TeamID).ConferenceID, tempValue, "game", "conf")
                End If
                If tempValue > LeagueGameRecord.Item(30).GetRecordValue("Blocks") Then 'league record
                    SetRecord("Blocks", TeamRosters(t, p).PlayerID, 0, tempValue, "game", "league")
                End If

            Next

        Next

    End Sub

    ''' <summary>
    ''' Records one qualifying value in a list chosen by recordType. The meaning of TeamID depends
    ''' on that choice: a team ID for "team", a conference ID for "conf", and an ignored placeholder
    ''' for "league". Only timeFrame "game" is handled, so any other timeFrame or recordType returns
    ''' without writing anything.
    ''' </summary>
    Private Sub SetRecord(ByVal statName As String, ByVal playerID As Int16, ByVal TeamID As Int16, ByVal value As Double, ByVal timeFrame As String, ByVal recordType As String)
        'variable declarations
        Dim SRV As Double = value 'The new Stat Record Value
        ' Stays 0 if no entry from 1 to 30 is below the new value. When called from
        ' CheckForGameRecords, the value has already beaten entry 30, so the scan always stops by
        ' entry 30 at the latest.
        Dim SRL As Int16 = 0 'The first record in the list with a value less than the new value.
        ' SRH and SRO hold the home and opponent team IDs stored with the record. i is the scan
        ' index.
        Dim i, SRH, SRO As Int16

        'Determine where the record will sit in the list (SRL)
        If recordType = "team" Then
            If timeFrame = "game" Then
                ' Entries are scanned from 1 to 30 and the first one below the new value is taken.
                ' With values 40, 38, 38, 35 in entries 1 to 4 and a new 38, SRL becomes 4, so a
                ' tie ranks below the existing holders.
                For i = 1 To 30
                    If TeamGameRecordList.Item(TeamID).Item(i).GetRecordValue(statName) < SRV Then
                        SRL = i
                        Exit For
                    End If
                Next

                'Determine Home and Opponent Team
                If Teams(0).TeamID = TeamID Then
                    ' When the record team is Teams(0), the opponent is Teams(1).
                    SRO = Teams(1).TeamID
                    SRH = Teams(0).TeamID
                Else
                    ' Otherwise the opponent is Teams(0). In both branches the home ID is taken
                    ' from Teams(0).
                    SRO = Teams(0).TeamID
                    SRH = Teams(0).TeamID
                End If

                'Set the record value
                With PlayerList.Item(CStr(playerID))
                    ' The player's details are written into entry 0 of the list, not into slot
                    ' SRL. The rank is handed separately to CascadeRecords below.
                    TeamGameRecordList.Item(TeamID).Item(0).SetRecordFirstName(statName, .GetFirstName)
                    TeamGameRecordList.Item(TeamID).Item(0).SetRecordLastName(statName, .GetLastName)
                    TeamGameRecordList.Item(TeamID).Item(0).SetRecordHome(statName, SRH)
                    TeamGameRecordList.Item(TeamID).Item(0).SetRecordOpp(statName, SRO)
                    TeamGameRecordList.Item(TeamID).Item(0).SetRecordTeam(statName, TeamID)
                    ' The original Double is stored, so percentages keep their full fraction.
                    TeamGameRecordList.Item(TeamID).Item(0).SetRecordValue(statName, value)
                End With
                ' The season comes from League.SeasonID rather than the player, which is why this
                ' call sits outside the With block.
                TeamGameRecordList.Item(TeamID).Item(0).SetRecordYear(statName, League.SeasonID)

                'Cascade the list (if necessary)
                If SRL > 0 Then
                    ' CascadeRecords receives both the stat key and the rank found above. It is
                    ' skipped when SRL is 0, leaving the new values only in entry 0.
                    TeamGameRecordList.Item(TeamID).CascadeRecords(statName, SRL)
                End If
            End If

        ElseIf recordType = "conf" Then
            ' In this branch TeamID holds the conference ID passed by the caller, so it indexes
            ' ConfGameRecordList, not a team.
            If timeFrame = "game" Then
                For i = 1 To 30
                    If ConfGameRecordList.Item(TeamID).Item(i).GetRecordValue(statName) < SRV Then
                        SRL = i
                        Exit For
                    End If
                Next

                'Determine Home and Opponent Team
                If Teams(0).TeamID = PlayerList.Item(playerID).TeamID Then
                    ' Because the ID argument is a conference, the player's own team comes from
                    ' PlayerList for the home and opponent test.
                    SRO = Teams(1).TeamID
                    SRH = Teams(0).TeamID
                Else
                    SRO = Teams(0).TeamID
                    SRH = Teams(0).TeamID
                End If

                'Set the record value
                With PlayerList.Item(CStr(playerID))
                    ConfGameRecordList.Item(TeamID).Item(0).SetRecordFirstName(statName, .GetFirstName)
                    ConfGameRecordList.Item(TeamID).Item(0).SetRecordLastName(statName, .GetLastName)
                    ConfGameRecordList.Item(TeamID).Item(0).SetRecordHome(statName, SRH)
                    ConfGameRecordList.Item(TeamID).Item(0).SetRecordOpp(statName, SRO)
                    ' The stored team is the player's team from PlayerList, not the conference ID
                    ' used to pick the list.
                    ConfGameRecordList.Item(TeamID).Item(0).SetRecordTeam(statName, PlayerList.Item(playerID).TeamID)
                    ConfGameRecordList.Item(TeamID).Item(0).SetRecordValue(statName, value)
                End With
                ConfGameRecordList.Item(TeamID).Item(0).SetRecordYear(statName, League.SeasonID)

                'Cascade the list (if necessary)
                If SRL > 0 Then
                    ' The cascade runs on the conference's own list, keyed by the same conference
                    ' ID.
                    ConfGameRecordList.Item(TeamID).CascadeRecords(statName, SRL)
                End If
            End If

        ElseIf recordType = "league" Then
            If timeFrame = "game" Then
                ' The single league list is scanned exactly like the team and conference lists.
                For i = 1 To 30
                    If LeagueGameRecord.Item(i).GetRecordValue(statName) < SRV Then
                        SRL = i
                        Exit For
                    End If
                Next

                ' The 0 passed by the caller is replaced by the player's team from PlayerList. The
                ' home and opponent test and SetRecordTeam then use a real team ID.
                TeamID = PlayerList.Item(playerID).TeamID

                'Determine Home and Opponent Team
                If Teams(0).TeamID = TeamID Then
                    ' Same opponent choice as in the team branch. The home ID again comes from
                    ' Teams(0).
                    SRO = Teams(1).TeamID
                    SRH = Teams(0).TeamID
                Else
                    SRO = Teams(0).TeamID
                    SRH = Teams(0).TeamID
                End If

                'Set the record value
                With PlayerList.Item(CStr(playerID))
                    LeagueGameRecord.Item(0).SetRecordFirstName(statName, .GetFirstName)
                    LeagueGameRecord.Item(0).SetRecordLastName(statName, .GetLastName)
                    LeagueGameRecord.Item(0).SetRecordHome(statName, SRH)
                    LeagueGameRecord.Item(0).SetRecordOpp(statName, SRO)
                    ' Stores the team looked up above, not the 0 the caller passed.
                    LeagueGameRecord.Item(0).SetRecordTeam(statName, TeamID)
                    LeagueGameRecord.Item(0).SetRecordValue(statName, value)
                End With
                LeagueGameRecord.Item(0).SetRecordYear(statName, League.SeasonID)

                'Cascade the list (if necessary)
                If SRL > 0 Then
                    ' LeagueGameRecord is a single list, so CascadeRecords is called on it
                    ' directly instead of through an ID.
                    LeagueGameRecord.CascadeRecords(statName, SRL)
                End If
            End If
        End If
    End Sub

#End Region


End Class
