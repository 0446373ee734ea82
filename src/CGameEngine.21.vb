' Post-game bookkeeping and injury handling for the game engine. One routine adds each side's
' box-score lines to the season totals in modGlobal.TeamStatsList, and credits each team total a
' second time as the other side's opponent total. PostGameInjury only decides, from durability and
' playing time, whether a player is hurt. The two Inflict routines pick an injury from InjuryList
' by ID band, draw a length from its MaxTime and write it onto the player's PlayerList entry.
' Injuries with an ID above 10 also append a row to the Transactions table of the working save
' file through DAO.
Imports DAO
Partial Public Class CGameEngine
    ''' <summary>
    ''' This changes no player ratings; it adds one game's box-score totals to both teams' season
    ''' records. Slot 0 of Teams and BoxScores is the home side and slot 1 the away side. Every
    ''' value is added to a running total, so calling it twice for one game counts that game twice.
    ''' </summary>
    Private Sub UpdatePlayerRatings()

        ' Records are looked up by TeamID, not by the 0/1 slot, so a team's record keeps growing
        ' across games whichever side it plays on.
        modGlobal.TeamStatsList.Item(Teams(0).TeamID).SetTeamName(Teams(0).SchoolName)

        modGlobal.TeamStatsList.Item(Teams(1).TeamID).SetTeamName(Teams(1).SchoolName)

        '------------------------------------------------------------------------------
        'Cycles through each player on a team add up their stats 
        'and add them to the teams records.
        '------------------------------------------------------------------------------
        Dim lTeamPoints As Long
        Dim lTeamFGA As Long
        Dim lTeamFGM As Long
        Dim lTeamFTA As Long
        Dim lTeamFTM As Long
        Dim lTeamFG3PA As Long
        Dim lTeamFG3PM As Long
        Dim lTeamAssists As Long
        Dim lTeamORebounds As Long
        Dim lTeamDRebounds As Long
        Dim lTeamBlocks As Long
        Dim lTeamSteals As Long
        Dim lTeamTurnovers As Long
        ' Short counter over roster slots 1 to NumPlayers; the Long accumulators hold one side's
        ' totals for this game only.
        Dim lIndex As Short

        'give each team a game played and init accumulators
        modGlobal.TeamStatsList.Item(Teams(0).TeamID).TeamG = modGlobal.TeamStatsList.Item(Teams(0).TeamID).TeamG + 1
        modGlobal.TeamStatsList.Item(Teams(1).TeamID).TeamG = modGlobal.TeamStatsList.Item(Teams(1).TeamID).TeamG + 1
        ' The same thirteen accumulators are reused for the away side and zeroed again before that
        ' loop.
        lTeamPoints = 0
        lTeamFGA = 0
        lTeamFGM = 0
        lTeamFTA = 0
        lTeamFTM = 0
        lTeamFG3PA = 0
        lTeamFG3PM = 0
        lTeamAssists = 0
        lTeamORebounds = 0
        lTeamDRebounds = 0
        lTeamBlocks = 0
        lTeamSteals = 0
        lTeamTurnovers = 0


        '------------------------------------------------------------------------------
        'Cycle through each player in the boxscores and add their totals to get the teams totals 

        'Home Team first
        For lIndex = 1 To Teams(0).NumPlayers
            ' Roster slot 0 is never read; player lines start at 1. With NumPlayers = 0 the loop
            ' does not run, every total stays 0 and the game is still counted. Example: three
            ' players with 10, 7 and 0 points leave lTeamPoints at 17.
            lTeamPoints = lTeamPoints + (BoxScores(0, lIndex).Points)
            lTeamFGA = lTeamFGA + (BoxScores(0, lIndex).FGA)
            lTeamFGM = lTeamFGM + BoxScores(0, lIndex).FGM

            lTeamFTA = lTeamFTA + BoxScores(0, lIndex).FTA
            lTeamFTM = lTeamFTM + BoxScores(0, lIndex).FTM

            ' Three-point attempts and makes are summed into their own totals, next to FGA and
            ' FGM.
            lTeamFG3PA = lTeamFG3PA + BoxScores(0, lIndex).FGA3
            lTeamFG3PM = lTeamFG3PM + BoxScores(0, lIndex).FGM3

            lTeamAssists = lTeamAssists + BoxScores(0, lIndex).Assists
            ' Offensive and defensive rebounds stay separate; no combined rebound total is kept.
            lTeamORebounds = lTeamORebounds + BoxScores(0, lIndex).ORebs
            lTeamDRebounds = lTeamDRebounds + BoxScores(0, lIndex).DRebs
            lTeamBlocks = lTeamBlocks + BoxScores(0, lIndex).Blocks
            lTeamSteals = lTeamSteals + BoxScores(0, lIndex).Steals
            lTeamTurnovers = lTeamTurnovers + BoxScores(0, lIndex).Turnovers


        Next

        '---------------Add the Home Team's totals to their record
        modGlobal.TeamStatsList.Item(Teams(0).TeamID).TeamPoints = modGlobal.TeamStatsList.Item(Teams(0).TeamID).TeamPoints + (lTeamPoints)
        modGlobal.TeamStatsList.Item(Teams(0).TeamID).TeamFGA = modGlobal.TeamStatsList.Item(Teams(0).TeamID).TeamFGA + (lTeamFGA)
        modGlobal.TeamStatsList.Item(Teams(0).TeamID).TeamFGM = modGlobal.TeamStatsList.Item(Teams(0).TeamID).TeamFGM + (lTeamFGM)


        modGlobal.TeamStatsList.Item(Teams(0).TeamID).TeamFTA = modGlobal.TeamStatsList.Item(Teams(0).TeamID).TeamFTA + (lTeamFTA)
        modGlobal.TeamStatsList.Item(Teams(0).TeamID).TeamFTM = modGlobal.TeamStatsList.Item(Teams(0).TeamID).TeamFTM + (lTeamFTM)

        modGlobal.TeamStatsList.Item(Teams(0).TeamID).TeamFG3PA = modGlobal.TeamStatsList.Item(Teams(0).TeamID).TeamFG3PA + (lTeamFG3PA)
        modGlobal.TeamStatsList.Item(Teams(0).TeamID).TeamFG3PM = modGlobal.TeamStatsList.Item(Teams(0).TeamID).TeamFG3PM + (lTeamFG3PM)

        modGlobal.TeamStatsList.Item(Teams(0).TeamID).TeamAssists = modGlobal.TeamStatsList.Item(Teams(0).TeamID).TeamAssists + (lTeamAssists)
        modGlobal.TeamStatsList.Item(Teams(0).TeamID).TeamOffRebounds = modGlobal.TeamStatsList.Item(Teams(0).TeamID).TeamOffRebounds + (lTeamORebounds)
        modGlobal.TeamStatsList.Item(Teams(0).TeamID).TeamDefRebounds = modGlobal.TeamStatsList.Item(Teams(0).TeamID).TeamDefRebounds + (lTeamDRebounds)

        modGlobal.TeamStatsList.Item(Teams(0).TeamID).TeamBlocks = modGlobal.TeamStatsList.Item(Teams(0).TeamID).TeamBlocks + (lTeamBlocks)
        modGlobal.TeamStatsList.Item(Teams(0).TeamID).TeamSteals = modGlobal.TeamStatsList.Item(Teams(0).TeamID).TeamSteals + (lTeamSteals)

        modGlobal.TeamStatsList.Item(Teams(0).TeamID).TeamTurnovers = modGlobal.TeamStatsList.Item(Teams(0).TeamID).TeamTurnovers + (lTeamTurnovers)

        '---------------Add the Home Team's totals as the away team's opponent totals
        modGlobal.TeamStatsList.Item(Teams(1).TeamID).OpponentPoints = modGlobal.TeamStatsList.Item(Teams(1).TeamID).OpponentPoints + (lTeamPoints)

        ' Each home total is written twice, to the home team's own fields above and to the away
        ' team's opponent fields here. After both halves run, each team's opponent figures for
        ' this game equal the other team's own figures.
        modGlobal.TeamStatsList.Item(Teams(1).TeamID).OpponentFGA = modGlobal.TeamStatsList.Item(Teams(1).TeamID).OpponentFGA + (lTeamFGA)
        modGlobal.TeamStatsList.Item(Teams(1).TeamID).OpponentFGM = modGlobal.TeamStatsList.Item(Teams(1).TeamID).OpponentFGM + (lTeamFGM)


        modGlobal.TeamStatsList.Item(Teams(1).TeamID).OpponentFTA = modGlobal.TeamStatsList.Item(Teams(1).TeamID).OpponentFTA + (lTeamFTA)
        modGlobal.TeamStatsList.Item(Teams(1).TeamID).OpponentFTM = modGlobal.TeamStatsList.Item(Teams(1).TeamID).OpponentFTM + (lTeamFTM)

        modGlobal.TeamStatsList.Item(Teams(1).TeamID).OpponentFG3PA = modGlobal.TeamStatsList.Item(Teams(1).TeamID).OpponentFG3PA + (lTeamFG3PA)
        modGlobal.TeamStatsList.Item(Teams(1).TeamID).OpponentFG3PM = modGlobal.TeamStatsList.Item(Teams(1).TeamID).OpponentFG3PM + (lTeamFG3PM)


        modGlobal.TeamStatsList.Item(Teams(1).TeamID).OpponentAssists = modGlobal.TeamStatsList.Item(Teams(1).TeamID).OpponentAssists + (lTeamAssists)
        modGlobal.TeamStatsList.Item(Teams(1).TeamID).OpponentOffRebounds = modGlobal.TeamStatsList.Item(Teams(1).TeamID).OpponentOffRebounds + (lTeamORebounds)
        modGlobal.TeamStatsList.Item(Teams(1).TeamID).OpponentDefRebounds = modGlobal.TeamStatsList.Item(Teams(1).TeamID).OpponentDefRebounds + (lTeamDRebounds)

        modGlobal.TeamStatsList.Item(Teams(1).TeamID).OpponentBlocks = modGlobal.TeamStatsList.Item(Teams(1).TeamID).OpponentBlocks + (lTeamBlocks)
        modGlobal.TeamStatsList.Item(Teams(1).TeamID).OpponentSteals = modGlobal.TeamStatsList.Item(Teams(1).TeamID).OpponentSteals + (lTeamSteals)

        modGlobal.TeamStatsList.Item(Teams(1).TeamID).OpponentTurnovers = modGlobal.TeamStatsList.Item(Teams(1).TeamID).OpponentTurnovers + (lTeamTurnovers)


        '****************************************************
        'Away Team's Stats

        lTeamPoints = 0
        ' This reset must come after the home totals have been written to both teams; zeroing
        ' earlier would leave the away team's opponent figures at 0.
        lTeamFGA = 0
        lTeamFGM = 0
        lTeamFTA = 0
        lTeamFTM = 0
        lTeamFG3PA = 0
        lTeamFG3PM = 0
        lTeamAssists = 0
        lTeamORebounds = 0
        lTeamDRebounds = 0
        lTeamBlocks = 0
        lTeamSteals = 0
        lTeamTurnovers = 0

        'Away Team next
        For lIndex = 1 To Teams(1).NumPlayers
            ' Same walk over BoxScores row 1, bounded by the away team's own NumPlayers, so the
            ' two sides may list different numbers of players.
            lTeamPoints = lTeamPoints + (BoxScores(1, lIndex).Points)
            lTeamFGA = lTeamFGA + (BoxScores(1, lIndex).FGA)
            lTeamFGM = lTeamFGM + (BoxScores(1, lIndex).FGM)

            lTeamFTA = lTeamFTA + (BoxScores(1, lIndex).FTA)
            lTeamFTM = lTeamFTM + (BoxScores(1, lIndex).FTM)

            lTeamFG3PA = lTeamFG3PA + (BoxScores(1, lIndex).FGA3)
            lTeamFG3PM = lTeamFG3PM + (BoxScores(1, lIndex).FGM3)

            lTeamAssists = lTeamAssists + (BoxScores(1, lIndex).Assists)
            lTeamORebounds = lTeamORebounds + (BoxScores(1, lIndex).ORebs)
            lTeamDRebounds = lTeamDRebounds + (BoxScores(1, lIndex).DRebs)
            lTeamBlocks = lTeamBlocks + (BoxScores(1, lIndex).Blocks)
            lTeamSteals = lTeamSteals + (BoxScores(1, lIndex).Steals)
            lTeamTurnovers = lTeamTurnovers + (BoxScores(1, lIndex).Turnovers)

        Next

        ' Away totals go to the away team's own fields first, then below to the home team's
        ' opponent fields, completing the mirror begun for the home side.
        modGlobal.TeamStatsList.Item(Teams(1).TeamID).TeamPoints = modGlobal.TeamStatsList.Item(Teams(1).TeamID).TeamPoints + (lTeamPoints)

        modGlobal.TeamStatsList.Item(Teams(1).TeamID).TeamFGA = modGlobal.TeamStatsList.Item(Teams(1).TeamID).TeamFGA + (lTeamFGA)
        modGlobal.TeamStatsList.Item(Teams(1).TeamID).TeamFGM = modGlobal.TeamStatsList.Item(Teams(1).TeamID).TeamFGM + (lTeamFGM)

        modGlobal.TeamStatsList.Item(Teams(1).TeamID).TeamFTA = modGlobal.TeamStatsList.Item(Teams(1).TeamID).TeamFTA + (lTeamFTA)
        modGlobal.TeamStatsList.Item(Teams(1).TeamID).TeamFTM = modGlobal.TeamStatsList.Item(Teams(1).TeamID).TeamFTM + (lTeamFTM)

        modGlobal.TeamStatsList.Item(Teams(1).TeamID).TeamFG3PA = modGlobal.TeamStatsList.Item(Teams(1).TeamID).TeamFG3PA + (lTeamFG3PA)
        modGlobal.TeamStatsList.Item(Teams(1).TeamID).TeamFG3PM = modGlobal.TeamStatsList.Item(Teams(1).TeamID).TeamFG3PM + (lTeamFG3PM)
        modGlobal.TeamStatsList.Item(Teams(1).TeamID).TeamAssists = modGlobal.TeamStatsList.Item(Teams(1).TeamID).TeamAssists + (lTeamAssists)
        modGlobal.TeamStatsList.Item(Teams(1).TeamID).TeamOffRebounds = modGlobal.TeamStatsList.Item(Teams(1).TeamID).TeamOffRebounds + (lTeamORebounds)
        modGlobal.TeamStatsList.Item(Teams(1).TeamID).TeamDefRebounds = modGlobal.TeamStatsList.Item(Teams(1).TeamID).TeamDefRebounds + (lTeamDRebounds)
        modGlobal.TeamStatsList.Item(Teams(1).TeamID).TeamBlocks = modGlobal.TeamStatsList.Item(Teams(1).TeamID).TeamBlocks + (lTeamBlocks)
        modGlobal.TeamStatsList.Item(Teams(1).TeamID).TeamSteals = modGlobal.TeamStatsList.Item(Teams(1).TeamID).TeamSteals + (lTeamSteals)
        modGlobal.TeamStatsList.Item(Teams(1).TeamID).TeamTurnovers = modGlobal.TeamStatsList.Item(Teams(1).TeamID).TeamTurnovers + (lTeamTurnovers)

        '---------------Add the Away Team's totals as the home team's opponent totals
        modGlobal.TeamStatsList.Item(Teams(0).TeamID).OpponentPoints = modGlobal.TeamStatsList.Item(Teams(0).TeamID).OpponentPoints + (lTeamPoints)
        modGlobal.TeamStatsList.Item(Teams(0).TeamID).OpponentFGA = modGlobal.TeamStatsList.Item(Teams(0).TeamID).OpponentFGA + (lTeamFGA)
        modGlobal.TeamStatsList.Item(Teams(0).TeamID).OpponentFGM = modGlobal.TeamStatsList.Item(Teams(0).TeamID).OpponentFGM + (lTeamFGM)

        modGlobal.TeamStatsList.Item(Teams(0).TeamID).OpponentFTA = modGlobal.TeamStatsList.Item(Teams(0).TeamID).OpponentFTA + (lTeamFTA)
        modGlobal.TeamStatsList.Item(Teams(0).TeamID).OpponentFTM = modGlobal.TeamStatsList.Item(Teams(0).TeamID).OpponentFTM + (lTeamFTM)
        modGlobal.TeamStatsList.Item(Teams(0).TeamID).OpponentFG3PA = modGlobal.TeamStatsList.Item(Teams(0).TeamID).OpponentFG3PA + (lTeamFG3PA)
        modGlobal.TeamStatsList.Item(Teams(0).TeamID).OpponentFG3PM = modGlobal.TeamStatsList.Item(Teams(0).TeamID).OpponentFG3PM + (lTeamFG3PM)

        modGlobal.TeamStatsList.Item(Teams(0).TeamID).OpponentAssists = modGlobal.TeamStatsList.Item(Teams(0).TeamID).OpponentAssists + (lTeamAssists)
        modGlobal.TeamStatsList.Item(Teams(0).TeamID).OpponentOffRebounds = modGlobal.TeamStatsList.Item(Teams(0).TeamID).OpponentOffRebounds + (lTeamORebounds)
        modGlobal.TeamStatsList.Item(Teams(0).TeamID).OpponentDefRebounds = modGlobal.TeamStatsList.Item(Teams(0).TeamID).OpponentDefRebounds + (lTeamDRebounds)
        modGlobal.TeamStatsList.Item(Teams(0).TeamID).OpponentBlocks = modGlobal.TeamStatsList.Item(Teams(0).TeamID).OpponentBlocks + (lTeamBlocks)
        modGlobal.TeamStatsList.Item(Teams(0).TeamID).OpponentSteals = modGlobal.TeamStatsList.Item(Teams(0).TeamID).OpponentSteals + (lTeamSteals)
        modGlobal.TeamStatsList.Item(Teams(0).TeamID).OpponentTurnovers = modGlobal.TeamStatsList.Item(Teams(0).TeamID).OpponentTurnovers + (lTeamTurnovers)

    End Sub


    ''' <summary>
    ''' Returns True or False and changes no state. A roll of 5 or less out of 1..slogbase comes up
    ''' with a chance of 5 in slogbase, so higher durability means fewer injuries. Example:
    ''' durability 85 gives base 550, about 0.9 percent; durability 10 gives base 140, about 3.6
    ''' percent.
    ''' </summary>
    Public Function PostGameInjury(ByVal InjuredTeam As Short, ByVal InjuredPlayer As Short) As Boolean

        Dim slogbase As Short
        Dim slogrnd As Short
        Dim bInjured As Boolean

        '----------------------------------------------
        'Find out the base for the injury logic
        If TeamRosters(InjuredTeam, InjuredPlayer).Durability >= 80 Then
            slogbase = 550 'Iron Man
        ElseIf TeamRosters(InjuredTeam, InjuredPlayer).Durability >= 60 And TeamRosters(InjuredTeam, InjuredPlayer).Durability < 80 Then
            slogbase = 450 'Durable
        ElseIf TeamRosters(InjuredTeam, InjuredPlayer).Durability >= 40 And TeamRosters(InjuredTeam, InjuredPlayer).Durability < 60 Then
            slogbase = 270 'Wood Everyman
        ElseIf TeamRosters(InjuredTeam, InjuredPlayer).Durability >= 20 And TeamRosters(InjuredTeam, InjuredPlayer).Durability < 40 Then
            slogbase = 200 'Fragile
        Else
            ' Any durability under 20, negative values included, lands here with the smallest base
            ' and so the highest chance.
            slogbase = 140 'Wasted Talent
        End If

        ' Rnd returns a value in [0, 1), so Int(slogbase * Rnd()) runs 0 to slogbase - 1 and the
        ' +1 shifts the roll to 1..slogbase, each value equally likely. The largest base, 550,
        ' fits in a Short.
        slogrnd = Int(slogbase * Rnd()) + 1

        If slogrnd <= 5 Then 'possible injury conditions have been met...
            ' A winning roll still gives no injury to a player with 60 seconds or less, so someone
            ' who barely played, or did not play, cannot be hurt.
            If BoxScores(InjuredTeam, InjuredPlayer).SecondsPlayed > 60 Then 'Player played more than a minute
                bInjured = True
            Else
                bInjured = False
            End If
        Else
            bInjured = False
        End If

        Return bInjured

    End Function


    ''' <summary>
    ''' Picks and applies an injury in one call, with no roll on whether it happens. A player whose
    ''' TimeInjured is 0 or below gets a new injury; anyone else has the injury they already hold
    ''' aggravated.
    ''' </summary>
    Private Sub InflictInstantInjury(ByVal InjuredTeam As Short, ByVal InjuredPlayer As Short)

        Dim slogrnd As Short
        Dim iInjuryID As Short
        Dim lInjuryTime As Short
        Dim tDB As Database
        Dim tRS As Recordset
        Dim iInjuryCode As Short

        'New Injury Logic September 28, 2012 
        'Start by determining what kind of injury they have 

        If PlayerList.Item(TeamRosters(InjuredTeam, InjuredPlayer).PlayerID).TimeInjured <= 0 Then
            'Determine their new injury 
            slogrnd = Int(100 * Rnd()) + 1
            ' slogrnd runs 1..100, giving 90-100 (11 percent) for IDs 51-54, 40-89 (50 percent)
            ' for IDs 41-50, 5-39 (35 percent) for IDs 31-40 and 1-4 (4 percent) for IDs 21-30.
            ' Each drawn ID is then looked up in InjuryList.
            If slogrnd >= 90 Then
                iInjuryID = Int(4 * Rnd()) + 51 'Major Injury
            ElseIf slogrnd >= 40 Then
                iInjuryID = Int(10 * Rnd()) + 41 'Longer term injury
            ElseIf slogrnd >= 5 Then
                iInjuryID = Int(10 * Rnd()) + 31 'Short term injury
            Else
                iInjuryID = Int(10 * Rnd()) + 21 'Quick injury
            End If

            iInjuryCode = InjuryList.Item(iInjuryID).InjuryCode
            ' The length lands in the upper half of MaxTime. Example: MaxTime 10 gives Int(6 *
            ' Rnd) = 0..5 plus Int(5) + 1 = 6, so 6 to 11 days; MaxTime 7 gives 0..3 plus Int(3.5)
            ' + 1 = 4, so 4 to 7.
            lInjuryTime = Int(Int(InjuryList.Item(iInjuryID).MaxTime / 2 + 1) * Rnd()) + Int(InjuryList.Item(iInjuryID).MaxTime / 2) + 1

            'This player is healthy, give them the new injury
            With PlayerList.Item(TeamRosters(InjuredTeam, InjuredPlayer).PlayerID)
                ' TimeInjured is the value tested against zero for health, while InjuryLength
                ' keeps the length first given; both start equal.
                .TimeInjured = lInjuryTime
                .InjuryLength = lInjuryTime
                .DayInjured = League.GameDate
                .InjuryID = iInjuryID

                'This injury is not a minor injury, add a transaction
                If iInjuryID > 10 Then

                    ' The working save is opened exclusive and writable for a single row, then
                    ' closed again straight after; an exclusive open needs no other connection to
                    ' the file at the same moment.
                    tDB = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, False)
                    tRS = tDB.OpenRecordset("Transactions")

                    tRS.AddNew()
                    tRS.Fields("PlayerID").Value = .UniquePID
                    tRS.Fields("PlayerName").Value = .GetFirstName() + " " + .GetLastName()
                    tRS.Fields("Day").Value = League.GameDate
                    tRS.Fields("Season").Value = League.SeasonID
                    tRS.Fields("Transaction").Value = "+ Injured with " & InjuryList.Item(iInjuryID).GetInjuryName() & " on " & ConvertDate(League.GameDate)
                    ' The row is stored with TeamID 0, not the player's team.
                    tRS.Fields("TeamID").Value = 0
                    tRS.Update()
                    tRS.Close()
                    tDB.Close()
                End If
            End With
        Else

            'Aggravate this player's injury 
            iInjuryID = PlayerList.Item(TeamRosters(InjuredTeam, InjuredPlayer).PlayerID).InjuryID

            ' The injury already held is kept; only its MaxTime is used to draw a fresh length,
            ' with the same upper-half formula as for a new injury.
            iInjuryCode = InjuryList.Item(iInjuryID).InjuryCode

            lInjuryTime = Int(Int(InjuryList.Item(iInjuryID).MaxTime / 2 + 1) * Rnd()) + Int(InjuryList.Item(iInjuryID).MaxTime / 2) + 1

            'If the new injury time is longer than the original, increase it 
            If lInjuryTime > (PlayerList.Item(TeamRosters(InjuredTeam, InjuredPlayer).PlayerID).TimeInjured) Then
                ' Aggravation here keeps the larger of the time left and the new draw and never
                ' adds them; InjuryLength, DayInjured and InjuryID stay as they were. Example: 3
                ' days left and a draw of 8 sets 8; 9 days left and a draw of 8 keeps 9.
                PlayerList.Item(TeamRosters(InjuredTeam, InjuredPlayer).PlayerID).TimeInjured = lInjuryTime
            End If

            'Add a transaction saying that this player's injury has been aggravated 
            If PlayerList.Item(TeamRosters(InjuredTeam, InjuredPlayer).PlayerID).InjuryID > 10 Then

                ' Logging depends on the ID of the injury already held, so only aggravations of
                ' injuries above ID 10 add a row.
                tDB = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, False)
                tRS = tDB.OpenRecordset("Transactions")

                tRS.AddNew()
                tRS.Fields("PlayerID").Value = PlayerList.Item(TeamRosters(InjuredTeam, InjuredPlayer).PlayerID).UniquePID
                tRS.Fields("PlayerName").Value = PlayerList.Item(TeamRosters(InjuredTeam, InjuredPlayer).PlayerID).GetFirstName() + " " + PlayerList.Item(TeamRosters(InjuredTeam, InjuredPlayer).PlayerID).GetLastName()
                tRS.Fields("Day").Value = League.GameDate
                tRS.Fields("Season").Value = League.SeasonID
                tRS.Fields("Transaction").Value = "+ Aggravated injury (" & ConvertDate(League.GameDate) & ")"
                tRS.Fields("TeamID").Value = 0
                tRS.Update()
                tRS.Close()
                tDB.Close()
            End If

        End If

    End Sub


    ''' <summary>
    ''' Picks and applies an injury without deciding whether one occurs; PostGameInjury is the
    ''' routine that makes that decision. Compared with InflictInstantInjury it draws from lower ID
    ''' bands, including the unlogged IDs 1-10, and on aggravation it adds the new time instead of
    ''' taking the larger value.
    ''' </summary>
    Private Sub InflictPostGameInjury(ByVal InjuredTeam As Short, ByVal InjuredPlayer As Short)

        Dim tDB As Database
        Dim lInjuryTime As Short
        Dim slogrnd As Short
        Dim iInjuryID As Short
        Dim iInjuryCode As Short
        Dim tRS As Recordset

        'Determine what kind of injury they have 
        slogrnd = Int(100 * Rnd()) + 1
        ' slogrnd runs 1..100, so 66-100 (35 percent) gives IDs 21-30, 16-65 (50 percent) gives
        ' IDs 11-20 and 1-15 (15 percent) gives IDs 1-10.
        If slogrnd > 65 Then
            iInjuryID = Int(10 * Rnd()) + 21
        ElseIf slogrnd > 15 Then
            iInjuryID = Int(10 * Rnd()) + 11
        Else
            iInjuryID = Int(10 * Rnd()) + 1
        End If

        iInjuryCode = InjuryList.Item(iInjuryID).InjuryCode
        ' The ID and length are drawn before the health check, so for a player who is already
        ' injured the new ID is dropped and only the length is used.
        lInjuryTime = Int(Int(InjuryList.Item(iInjuryID).MaxTime / 2 + 1) * Rnd()) + Int(InjuryList.Item(iInjuryID).MaxTime / 2) + 1

        With PlayerList.Item(TeamRosters(InjuredTeam, InjuredPlayer).PlayerID)
            ' A TimeInjured of zero or below counts as healthy.
            If .TimeInjured <= 0 Then
                'This player is healthy, give them the new injury
                .TimeInjured = lInjuryTime
                .InjuryLength = lInjuryTime
                .DayInjured = League.GameDate
                .InjuryID = iInjuryID

                'This injury is not a minor injury, add a transaction
                If iInjuryID > 10 Then

                    ' Reached only when the new ID is above 10; minor injuries (IDs 1-10) change
                    ' the player record but write no transaction.
                    tDB = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, False)
                    tRS = tDB.OpenRecordset("Transactions")

                    tRS.AddNew()
                    tRS.Fields("PlayerID").Value = .UniquePID
                    tRS.Fields("PlayerName").Value = .GetFirstName() + " " + .GetLastName()
                    tRS.Fields("Day").Value = League.GameDate
                    tRS.Fields("Season").Value = League.SeasonID
                    tRS.Fields("Transaction").Value = "+ Injured with " & InjuryList.Item(iInjuryID).GetInjuryName() & " on " & ConvertDate(League.GameDate)
                    tRS.Fields("TeamID").Value = 0
                    tRS.Update()
                    tRS.Close()
                    tDB.Close()
                End If
            Else
                'Aggravate this player's injury by adding the new injury time
                PlayerList.Item(TeamRosters(InjuredTeam, InjuredPlayer).PlayerID).TimeInjured = PlayerList.Item(TeamRosters(InjuredTeam, InjuredPlayer).PlayerID).TimeInjured + lInjuryTime

                'Add a transaction saying that this player's injury has been aggravated 
                If PlayerList.Item(TeamRosters(InjuredTeam, InjuredPlayer).PlayerID).InjuryID > 10 Then

                    ' Logging depends on the injury already held, not on the ID just drawn, so a
                    ' minor draw can still log an aggravation of a serious injury. The new time
                    ' was added in full: 4 days left and a draw of 6 gives 10.
                    tDB = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, False)
                    tRS = tDB.OpenRecordset("Transactions")

                    tRS.AddNew()
                    tRS.Fields("PlayerID").Value = PlayerList.Item(TeamRosters(InjuredTeam, InjuredPlayer).PlayerID).UniquePID
                    tRS.Fields("PlayerName").Value = PlayerList.Item(TeamRosters(InjuredTeam, InjuredPlayer).PlayerID).GetFirstName() + " " + PlayerList.Item(TeamRosters(InjuredTeam, InjuredPlayer).PlayerID).GetLastName()
                    tRS.Fields("Day").Value = League.GameDate
                    tRS.Fields("Season").Value = League.SeasonID
                    ' Aggravation rows carry only the date, not the injury's name.
                    tRS.Fields("Transaction").Value = "+ Aggravated injury (" & ConvertDate(League.GameDate) & ")"
                    tRS.Fields("TeamID").Value = 0
                    tRS.Update()
                    tRS.Close()
                    tDB.Close()
                End If
            End If
        End With

    End Sub

End Class
