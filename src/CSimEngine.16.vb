' After a simulated game, this code checks every player's box-score totals on both sides against
' the team, conference and league single-game record books, and enters any value that beats a
' book's 30th entry. sim_FinishGameRecords reads GamePlayerStats, GamePlayers, GameTeams and
' TeamList, and calls AddToRecordBook once for each book that is beaten. Each call passes the stat
' key, the book's key (team ID, conference ID, or 0 for the league) and a splitter string that
' picks the book. AddToRecordBook finds the first of slots 1 to 30 holding a lower value and fills
' slot 0 with the player's name, the home and opposing team IDs, the team, the value and
' League.SeasonID. It then hands that position to CascadeRecords. The game's teams and stats must
' be in place before this runs, and each check reads the books after earlier players may already
' have changed them.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class CSimEngine



#Region "Finish funcs"
    ''' <summary>
    ''' Runs a fixed list of stats per player, each with the same three checks: team book, then
    ''' conference book, then league book. A check passes only when the value is strictly greater
    ''' than the stored value in slot 30 of that book for that stat key, so equalling the 30th entry
    ''' adds nothing. The three checks are independent, so one game can enter none, one, two or all
    ''' three books.
    ''' </summary>
    Private Sub sim_FinishGameRecords()

        ' Side index into GameTeams and the first dimension of GamePlayers and GamePlayerStats;
        ' only 0 and 1 are visited.
        Dim i As Short
        ' Player slot within a side, counted from 1 up to that side's NumPlayers, so slot 0 of the
        ' player arrays is never read here.
        Dim ii As Short

        ' Double, so the percentage ratios below keep their fraction instead of being rounded.
        Dim newVal As Double

        '/// Itterate through both teams
        '/// The teams are stored inside the Team box scores
        For i = 0 To 1

            '/// Check each player in the tean for their total Achievements.
            For ii = 1 To GameTeams(i).NumPlayers
                '/// Players always rank higher then the teams from which they
                '/// Gets their accomplishments. To prevent our records from
                '/// going out of sync we want to check that the player's
                '/// accomplishments rank filesNew to their record. And if so we are
                '/// just going to add it back.

                '/// First are the traditional values
                '/// All of them follow the same syntax

                '/// FGM
                newVal = GamePlayerStats(i, ii).FGM
                '/// TEAM FIRST
                If newVal > TeamGameRecordList.Item(GameTeams(i).TeamID)(30).GetRecordValue("FGM") Then
                    '/// The player has ranked higher we should add this record back
                    AddToRecordBook("FGM", GamePlayers(i, ii).PlayerID, GameTeams(i).TeamID, newVal, "game", "team")
                End If
                '/// CONF NEXT
                If newVal > ConfGameRecordList.Item(TeamList.Item(GameTeams(i).TeamID).ConferenceID)(30).GetRecordValue("FGM") Then
                    ' For the conference book, the TeamID argument carries the conference ID.
                    ' AddToRecordBook looks up the player's own team separately.
                    AddToRecordBook("FGM", GamePlayers(i, ii).PlayerID, TeamList.Item(GameTeams(i).TeamID).ConferenceID, newVal, "game", "conf")
                End If

                '/// LEAGUE THIRD
                If newVal > LeagueGameRecord(30).GetRecordValue("FGM") Then
                    ' For the league book, 0 is passed as the team. AddToRecordBook replaces it with the
                    ' player's team.
                    AddToRecordBook("FGM", GamePlayers(i, ii).PlayerID, 0, newVal, "game", "league")
                End If

                '/// Now the repeats

                '/// FGA
                newVal = GamePlayerStats(i, ii).FGA
                '/// TEAM FIRST
                If newVal > TeamGameRecordList.Item(GameTeams(i).TeamID)(30).GetRecordValue("FGA") Then
                    ' Attempts use the same pattern as makes. The string key is the only link
                    ' between the stat read here and the record column, so it must match the key
                    ' used by GetRecordValue.
                    AddToRecordBook("FGA", GamePlayers(i, ii).PlayerID, GameTeams(i).TeamID, newVal, "game", "team")
                End If
                '/// CONF NEXT
                If newVal > ConfGameRecordList.Item(TeamList.Item(GameTeams(i).TeamID).ConferenceID)(30).GetRecordValue("FGA") Then
                    ' The conference book is found through the team's ConferenceID in TeamList,
                    ' and the same lookup is repeated for the call, so both use the same book.
                    AddToRecordBook("FGA", GamePlayers(i, ii).PlayerID, TeamList.Item(GameTeams(i).TeamID).ConferenceID, newVal, "game", "conf")
                End If
                '/// LEAGUE THIRD
                If newVal > LeagueGameRecord(30).GetRecordValue("FGA") Then
                    ' The league book is a single list and is not keyed by team or conference.
                    AddToRecordBook("FGA", GamePlayers(i, ii).PlayerID, 0, newVal, "game", "league")
                End If


                '/// FTM
                newVal = GamePlayerStats(i, ii).FTM
                '/// TEAM FIRST
                If newVal > TeamGameRecordList.Item(GameTeams(i).TeamID)(30).GetRecordValue("FTM") Then
                    ' Free throws made go into the "FTM" column of this team's book.
                    AddToRecordBook("FTM", GamePlayers(i, ii).PlayerID, GameTeams(i).TeamID, newVal, "game", "team")
                End If
                '/// CONF NEXT
                If newVal > ConfGameRecordList.Item(TeamList.Item(GameTeams(i).TeamID).ConferenceID)(30).GetRecordValue("FTM") Then
                    AddToRecordBook("FTM", GamePlayers(i, ii).PlayerID, TeamList.Item(GameTeams(i).TeamID).ConferenceID, newVal, "game", "conf")
                End If

                '/// LEAGUE THIRD
                If newVal > LeagueGameRecord(30).GetRecordValue("FTM") Then
                    ' A player can hold a team record without reaching the league book, for
                    ' example when his value beats the team's 30th entry but not the league's.
                    AddToRecordBook("FTM", GamePlayers(i, ii).PlayerID, 0, newVal, "game", "league")
                End If

                '/// FTA
                newVal = GamePlayerStats(i, ii).FTA
                '/// TEAM FIRST
                If newVal > TeamGameRecordList.Item(GameTeams(i).TeamID)(30).GetRecordValue("FTA") Then
                    AddToRecordBook("FTA", GamePlayers(i, ii).PlayerID, GameTeams(i).TeamID, newVal, "game", "team")
                End If
                '/// CONF NEXT
                If newVal > ConfGameRecordList.Item(TeamList.Item(GameTeams(i).TeamID).ConferenceID)(30).GetRecordValue("FTA") Then
                    AddToRecordBook("FTA", GamePlayers(i, ii).PlayerID, TeamList.Item(GameTeams(i).TeamID).ConferenceID, newVal, "game", "conf")
                End If
                '/// LEAGUE THIRD
                If newVal > LeagueGameRecord(30).GetRecordValue("FTA") Then
                    ' As with the other counting stats, the raw attempt count is compared with no
                    ' minimum.
                    AddToRecordBook("FTA", GamePlayers(i, ii).PlayerID, 0, newVal, "game", "league")
                End If

                '/// 3PM
                newVal = GamePlayerStats(i, ii).FGM3
                '/// TEAM FIRST
                If newVal > TeamGameRecordList.Item(GameTeams(i).TeamID)(30).GetRecordValue("3PM") Then
                    ' The FGM3 field is stored under the "3PM" key, so the field name and record
                    ' key differ here.
                    AddToRecordBook("3PM", GamePlayers(i, ii).PlayerID, GameTeams(i).TeamID, newVal, "game", "team")
                End If
                '/// CONF NEXT
                If newVal > ConfGameRecordList.Item(TeamList.Item(GameTeams(i).TeamID).ConferenceID)(30).GetRecordValue("3PM") Then
                    AddToRecordBook("3PM", GamePlayers(i, ii).PlayerID, TeamList.Item(GameTeams(i).TeamID).ConferenceID, newVal, "game", "conf")
                End If

                '/// LEAGUE THIRD
                If newVal > LeagueGameRecord(30).GetRecordValue("3PM") Then
                    AddToRecordBook("3PM", GamePlayers(i, ii).PlayerID, 0, newVal, "game", "league")
                End If

                '/// 3PA
                newVal = GamePlayerStats(i, ii).FGA3
                '/// TEAM FIRST
                If newVal > TeamGameRecordList.Item(GameTeams(i).TeamID)(30).GetRecordValue("3PA") Then
                    ' The FGA3 field is stored under the "3PA" key.
                    AddToRecordBook("3PA", GamePlayers(i, ii).PlayerID, GameTeams(i).TeamID, newVal, "game", "team")
                End If
                '/// CONF NEXT
                If newVal > ConfGameRecordList.Item(TeamList.Item(GameTeams(i).TeamID).ConferenceID)(30).GetRecordValue("3PA") Then
                    AddToRecordBook("3PA", GamePlayers(i, ii).PlayerID, TeamList.Item(GameTeams(i).TeamID).ConferenceID, newVal, "game", "conf")
                End If

                '/// LEAGUE THIRD
                If newVal > LeagueGameRecord(30).GetRecordValue("3PA") Then
                    AddToRecordBook("3PA", GamePlayers(i, ii).PlayerID, 0, newVal, "game", "league")
                End If

                '/// The non-repeats

                '/// FG%
                If GamePlayerStats(i, ii).FGA > 8 Then
                    ' VB's "/" always divides as Double, so 7 made of 9 attempts gives about 0.778
                    ' rather than 0. "FGA > 8" means at least 9 attempts, so 8 of 8 falls to the
                    ' else branch.
                    newVal = GamePlayerStats(i, ii).FGM / GamePlayerStats(i, ii).FGA
                Else
                    ' A value of 0 can pass the strict "greater than" checks below only against a
                    ' stored value under zero, so low-volume games are kept out of the FG% books.
                    newVal = 0
                End If
                '/// TEAM FIRST
                If newVal > TeamGameRecordList.Item(GameTeams(i).TeamID)(30).GetRecordValue("FG%") Then
                    AddToRecordBook("FG%", GamePlayers(i, ii).PlayerID, GameTeams(i).TeamID, newVal, "game", "team")
                End If
                '/// CONF NEXT
                If newVal > ConfGameRecordList.Item(TeamList.Item(GameTeams(i).TeamID).ConferenceID)(30).GetRecordValue("FG%") Then
                    AddToRecordBook("FG%", GamePlayers(i, ii).PlayerID, TeamList.Item(GameTeams(i).TeamID).ConferenceID, newVal, "game", "conf")
                End If

                '/// LEAGUE THIRD
                If newVal > LeagueGameRecord(30).GetRecordValue("FG%") Then
                    AddToRecordBook("FG%", GamePlayers(i, ii).PlayerID, 0, newVal, "game", "league")
                End If


                '/// FT%
                If GamePlayerStats(i, ii).FTA > 4 Then
                    ' At least 5 free-throw attempts are needed, so 5 of 5 gives 1.0 while 4 of 4
                    ' gives 0.
                    newVal = GamePlayerStats(i, ii).FTM / GamePlayerStats(i, ii).FTA
                Else
                    newVal = 0
                End If

                '/// TEAM FIRST
                If newVal > TeamGameRecordList.Item(GameTeams(i).TeamID)(30).GetRecordValue("FT%") Then
                    AddToRecordBook("FT%", GamePlayers(i, ii).PlayerID, GameTeams(i).TeamID, newVal, "game", "team")
                End If
                '/// CONF NEXT
                If newVal > ConfGameRecordList.Item(TeamList.Item(GameTeams(i).TeamID).ConferenceID)(30).GetRecordValue("FT%") Then
                    AddToRecordBook("FT%", GamePlayers(i, ii).PlayerID, TeamList.Item(GameTeams(i).TeamID).ConferenceID, newVal, "game", "conf")
                End If

                '/// LEAGUE THIRD
                If newVal > LeagueGameRecord(30).GetRecordValue("FT%") Then
                    AddToRecordBook("FT%", GamePlayers(i, ii).PlayerID, 0, newVal, "game", "league")
                End If

                '/// 3P%
                If GamePlayerStats(i, ii).FGA3 > 4 Then
                    ' At least 5 three-point attempts are needed, so 3 of 5 gives 0.6 while 4 of 4
                    ' gives 0.
                    newVal = GamePlayerStats(i, ii).FGM3 / GamePlayerStats(i, ii).FGA3
                Else
                    newVal = 0
                End If
                '/// TEAM FIRST
                If newVal > TeamGameRecordList.Item(GameTeams(i).TeamID)(30).GetRecordValue("3P%") Then
                    AddToRecordBook("3P%", GamePlayers(i, ii).PlayerID, GameTeams(i).TeamID, newVal, "game", "team")
                End If
                '/// CONF NEXT
                If newVal > ConfGameRecordList.Item(TeamList.Item(GameTeams(i).TeamID).ConferenceID)(30).GetRecordValue("3P%") Then
                    AddToRecordBook("3P%", GamePlayers(i, ii).PlayerID, TeamList.Item(GameTeams(i).TeamID).ConferenceID, newVal, "game", "conf")
                End If

                '/// LEAGUE THIRD
                If newVal > LeagueGameRecord(30).GetRecordValue("3P%") Then
                    AddToRecordBook("3P%", GamePlayers(i, ii).PlayerID, 0, newVal, "game", "league")
                End If

                '/// The repeats again...

                '/// PTS
                newVal = GamePlayerStats(i, ii).Points
                '/// TEAM FIRST
                If newVal > TeamGameRecordList.Item(GameTeams(i).TeamID)(30).GetRecordValue("Points") Then
                    ' Points are taken as stored in the player's game stats, not recomputed from
                    ' makes here.
                    AddToRecordBook("Points", GamePlayers(i, ii).PlayerID, GameTeams(i).TeamID, newVal, "game", "team")
                End If
                '/// CONF NEXT
                If newVal > ConfGameRecordList.Item(TeamList.Item(GameTeams(i).TeamID).ConferenceID)(30).GetRecordValue("Points") Then
                    AddToRecordBook("Points", GamePlayers(i, ii).PlayerID, TeamList.Item(GameTeams(i).TeamID).ConferenceID, newVal, "game", "conf")
                End If

                '/// LEAGUE THIRD
                If newVal > LeagueGameRecord(30).GetRecordValue("Points") Then
                    AddToRecordBook("Points", GamePlayers(i, ii).PlayerID, 0, newVal, "game", "league")
                End If

                '/// ASS
                newVal = GamePlayerStats(i, ii).Assists
                '/// TEAM FIRST
                If newVal > TeamGameRecordList.Item(GameTeams(i).TeamID)(30).GetRecordValue("Assists") Then
                    AddToRecordBook("Assists", GamePlayers(i, ii).PlayerID, GameTeams(i).TeamID, newVal, "game", "team")
                End If
                '/// CONF NEXT
                If newVal > ConfGameRecordList.Item(TeamList.Item(GameTeams(i).TeamID).ConferenceID)(30).GetRecordValue("Assists") Then
                    AddToRecordBook("Assists", GamePlayers(i, ii).PlayerID, TeamList.Item(GameTeams(i).TeamID).ConferenceID, newVal, "game", "conf")
                End If

                '/// LEAGUE THIRD
                If newVal > LeagueGameRecord(30).GetRecordValue("Assists") Then
                    AddToRecordBook("Assists", GamePlayers(i, ii).PlayerID, 0, newVal, "game", "league")
                End If

                '/// REBS
                newVal = GamePlayerStats(i, ii).DRebs + GamePlayerStats(i, ii).ORebs
                '/// TEAM FIRST
                If newVal > TeamGameRecordList.Item(GameTeams(i).TeamID)(30).GetRecordValue("Rebounds") Then
                    ' Rebounds are the sum of defensive and offensive, so 4 defensive plus 7
                    ' offensive is checked as 11 under the "Rebounds" key.
                    AddToRecordBook("Rebounds", GamePlayers(i, ii).PlayerID, GameTeams(i).TeamID, newVal, "game", "team")
                End If
                '/// CONF NEXT
                If newVal > ConfGameRecordList.Item(TeamList.Item(GameTeams(i).TeamID).ConferenceID)(30).GetRecordValue("Rebounds") Then
                    AddToRecordBook("Rebounds", GamePlayers(i, ii).PlayerID, TeamList.Item(GameTeams(i).TeamID).ConferenceID, newVal, "game", "conf")
                End If

                '/// LEAGUE THIRD
                If newVal > LeagueGameRecord(30).GetRecordValue("Rebounds") Then
                    AddToRecordBook("Rebounds", GamePlayers(i, ii).PlayerID, 0, newVal, "game", "league")
                End If

                '/// Steals
                newVal = GamePlayerStats(i, ii).Steals
                '/// TEAM FIRST
                If newVal > TeamGameRecordList.Item(GameTeams(i).TeamID)(30).GetRecordValue("Steals") Then
                    ' Steals follow the same three-book pattern as the counting stats above.
                    AddToRecordBook("Steals", GamePlayers(i, ii).PlayerID, GameTeams(i).TeamID, newVal, "game", "team")
                End If
                '/// CONF NEXT
                If newVal > ConfGameRecordList.Item(TeamList.Item(GameTeams(i).TeamID).ConferenceID)(30).GetRecordValue("Steals") Then
                    AddToRecordBook("Steals", GamePlayers(i, ii).PlayerID, TeamList.Item(GameTeams(i).TeamID).ConferenceID, newVal, "game", "conf")
                End If

                '/// LEAGUE THIRD
                If newVal > LeagueGameRecord(30).GetRecordValue("Steals") Then
                    AddToRecordBook("Steals", GamePlayers(i, ii).PlayerID, 0, newVal, "game", "league")
                End If


                '/// Block
                newVal = GamePlayerStats(i, ii).Blocks
                '/// TEAM FIRST
                If newVal > TeamGameRecordList.Item(GameTeams(i).TeamID)(30).GetRecordValue("Blocks") Then

                    ' Blocks are the last stat checked for each player before the loop moves to
                    ' the next player.
                    AddToRecordBook("Blocks", GamePlayers(i, ii).PlayerID, GameTeams(i).TeamID, newVal, "game", "team")
                End If
                '/// CONF NEXT
                If newVal > ConfGameRecordList.Item(TeamList.Item(GameTeams(i).TeamID).ConferenceID)(30).GetRecordValue("Blocks") Then
                    AddToRecordBook("Blocks", GamePlayers(i, ii).PlayerID, TeamList.Item(GameTeams(i).TeamID).ConferenceID, newVal, "game", "conf")
                End If

                '/// LEAGUE THIRD
                If newVal > LeagueGameRecord(30).GetRecordValue("Blocks") Then
                    ' The league book is updated last, after the team and conference books for the
                    ' same stat.
                    AddToRecordBook("Blocks", GamePlayers(i, ii).PlayerID, 0, newVal, "game", "league")
                End If

            Next ii 'players

        Next i 'teams
    End Sub

    '/// MOVED FROM modSim_support to clsSimEngine
    Private Sub AddToRecordBook(ByVal rType As String, ByVal PlayerID As Short, ByVal TeamID As Short, ByVal value As Double, ByVal RecordType As String, ByVal Splitter As String)
        '===================================================================
        ' This function handles adding (If the record set was broken) or
        '  adding back (If a record set was tied) to the appropriate record books
        '
        ' rType            : Contains the index of what Stat is being changed
        'PlayerId          : Contains the player's Id
        'TeamID            : Contains the TeamID
        'Value             : The new Stat Value To Be Added
        'RecordType        : Either "game","season", or "career".Current always "game"
        'Splitter          : Always Conf,team, or league
        '===================================================================

        Dim Counter As Short
        ' Stays 0 if no slot from 1 to 30 holds a lower value. Otherwise it is the first such
        ' slot, and that is what gets passed to CascadeRecords.
        Dim pos As Short
        ' Copy of value used only for the slot search; value itself is what gets written into slot
        ' 0.
        Dim rValue As Double

        ' The two stay equal here, so the comparison and the stored value always agree.
        rValue = value

        ' Only "team", "conf" and "league" are handled, each only for RecordType "game". Any other
        ' pair of strings returns without touching a book.
        If Splitter = "team" Then
            If RecordType = "game" Then
                '/// Find the index of the record that would come after this one had it set a
                '/// record rather then tying it.
                pos = 0
                ' Scans from the top slot down and takes the first slot with a strictly lower
                ' value. If slot 1 holds 40, slot 2 holds 38 and slot 3 holds 35, a value of 36
                ' gives pos 3, and a value of 38 also gives pos 3 because the tie at slot 2 does
                ' not count.
                For Counter = 1 To 30
                    If TeamGameRecordList.Item(TeamID)(Counter).GetRecordValue(rType) < rValue Then
                        pos = Counter
                        Exit For
                    End If
                Next Counter
                Dim THome As Short
                Dim TOpp As Short

                ' In the team book TeamID is a real team ID, so it can be matched directly against
                ' the game's two teams.
                If GameTeams(0).TeamID = TeamID Then
                    ' The opponent is whichever of the two game teams is not the player's team.
                    TOpp = GameTeams(1).TeamID
                    THome = GameTeams(0).TeamID
                Else
                    TOpp = GameTeams(0).TeamID
                    ' The home value is taken from GameTeams(0) in this branch as well.
                    THome = GameTeams(0).TeamID
                End If

                ' The player's name is read through a string key built from PlayerID.
                With PlayerList.Item(CStr(PlayerID))
                    ' Slot 0 acts as a staging row, and only the rType column of it is written
                    ' here. Every field for this stat is set before CascadeRecords runs, so it
                    ' sees a complete entry.
                    TeamGameRecordList.Item(TeamID)(0).SetRecordFirstName(rType, .GetFirstName)
                    TeamGameRecordList.Item(TeamID)(0).SetRecordLastName(rType, .GetLastName)
                    TeamGameRecordList.Item(TeamID)(0).SetRecordHome(rType, THome)
                    TeamGameRecordList.Item(TeamID)(0).SetRecordOpp(rType, TOpp)
                    TeamGameRecordList.Item(TeamID)(0).SetRecordTeam(rType, TeamID)
                    TeamGameRecordList.Item(TeamID)(0).SetRecordValue(rType, value)
                End With
                ' The entry is stamped with the current League.SeasonID, read outside the With
                ' block.
                TeamGameRecordList.Item(TeamID)(0).SetRecordYear(rType, League.SeasonID)

                ' When called from sim_FinishGameRecords, pos is always between 1 and 30, because
                ' that caller already found slot 30 lower than the value. A zero pos would leave
                ' the new entry only in slot 0.
                If pos > 0 Then
                    Call TeamGameRecordList.Item(TeamID).CascadeRecords(rType, pos)
                End If
            End If
        ElseIf Splitter = "conf" Then
            ' Here TeamID carries a conference ID and is used only to pick the entry in
            ' ConfGameRecordList.
            If RecordType = "game" Then
                '/// Find the index Of the Record that would come after this one had it set a
                '/// record rather then tying it.
                pos = 0
                For Counter = 1 To 30
                    ' Same first-lower-slot search as the team branch, run against the conference
                    ' book.
                    If ConfGameRecordList.Item(TeamID)(Counter).GetRecordValue(rType) < rValue Then
                        pos = Counter
                        Exit For
                    End If
                Next Counter
                Dim THome As Short
                Dim TOpp As Short

                ' Because TeamID is a conference in this branch, the player's own team from
                ' PlayerList is what gets matched against the game's teams.
                If GameTeams(0).TeamID = PlayerList.Item(PlayerID).TeamID Then
                    TOpp = GameTeams(1).TeamID
                    THome = GameTeams(0).TeamID
                Else
                    TOpp = GameTeams(0).TeamID
                    THome = GameTeams(0).TeamID
                End If

                With PlayerList.Item(CStr(PlayerID))
                    ConfGameRecordList.Item(TeamID)(0).SetRecordFirstName(rType, .GetFirstName)
                    ConfGameRecordList.Item(TeamID)(0).SetRecordLastName(rType, .GetLastName)
                    ConfGameRecordList.Item(TeamID)(0).SetRecordHome(rType, THome)
                    ConfGameRecordList.Item(TeamID)(0).SetRecordOpp(rType, TOpp)
                    ' The team column receives the player's team, not the conference ID used to
                    ' pick the book.
                    ConfGameRecordList.Item(TeamID)(0).SetRecordTeam(rType, PlayerList.Item(PlayerID).TeamID)
                    ConfGameRecordList.Item(TeamID)(0).SetRecordValue(rType, value)
                End With
                ' The conference entry gets the same season stamp as the team entry.
                ConfGameRecordList.Item(TeamID)(0).SetRecordYear(rType, League.SeasonID)

                If pos > 0 Then
                    ' The position is applied to this conference's list only.
                    Call ConfGameRecordList.Item(TeamID).CascadeRecords(rType, pos)
                End If
            End If
        ElseIf Splitter = "league" Then
            If RecordType = "game" Then
                '/// Find the index Of the Record that would come after this one had it set a
                '/// record rather then tying it.
                pos = 0
                For Counter = 1 To 30
                    ' The league book is indexed directly, with no team or conference key.
                    If LeagueGameRecord(Counter).GetRecordValue(rType) < rValue Then
                        pos = Counter
                        Exit For
                    End If
                Next Counter
                Dim THome As Short
                Dim TOpp As Short
                ' TeamID is overwritten with the player's team, since the caller passes 0. Because
                ' it is ByVal, the caller's 0 is unchanged.
                TeamID = PlayerList.Item(PlayerID).TeamID

                ' After the overwrite above, the home and opponent selection works the same way as
                ' in the team branch.
                If GameTeams(0).TeamID = TeamID Then
                    TOpp = GameTeams(1).TeamID
                    THome = GameTeams(0).TeamID
                Else
                    TOpp = GameTeams(0).TeamID
                    THome = GameTeams(0).TeamID
                End If

                With PlayerList.Item(CStr(PlayerID))
                    LeagueGameRecord(0).SetRecordFirstName(rType, .GetFirstName)
                    LeagueGameRecord(0).SetRecordLastName(rType, .GetLastName)
                    LeagueGameRecord(0).SetRecordHome(rType, THome)
                    LeagueGameRecord(0).SetRecordOpp(rType, TOpp)
                    ' The team column holds the player's team rather than the 0 the caller passed
                    ' in.
                    LeagueGameRecord(0).SetRecordTeam(rType, TeamID)
                    LeagueGameRecord(0).SetRecordValue(rType, value)
                End With
                LeagueGameRecord(0).SetRecordYear(rType, League.SeasonID)

                If pos > 0 Then
                    ' CascadeRecords is called on the league list itself rather than on an item
                    ' picked by key.
                    Call LeagueGameRecord.CascadeRecords(rType, pos)
                End If
            End If
        End If
    End Sub

#End Region

End Class
