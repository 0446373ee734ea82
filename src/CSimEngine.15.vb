' Posts the results of a simulated game and applies injuries to the players in it. After a game,
' PostGameTeamRecord totals each side's player lines from GamePlayerStats and adds them to that
' team's own totals and to the other team's opponent totals in TeamStatsList. PostGameInjury only
' decides, from durability and playing time, whether an injured player leaves the game.
' LongTermInjury and InGameInjury pick an injury from InjuryList, set the player's injury fields
' in PlayerList, and may append a row to the Transactions table of the working save. Both injury
' routines read the shared League date and season and the engine's GamePlayers slots.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math

Partial Public Class CSimEngine


    ''' <summary>
    ''' Folds one finished game into the season totals kept in TeamStatsList, keyed by each side's
    ''' TeamID. Side 0 and side 1 are handled the same way in turn: sum that side's player lines,
    ''' add the sums to its own Team fields, then add the same sums to the other side's Opponent
    ''' fields.
    ''' </summary>
    Private Sub PostGameTeamRecord()

        ' Name and games played are updated for both sides before any stat is added; every call
        ' counts as one game for each team.
        TeamStatsList.Item(GameTeams(0).TeamID).SetTeamName(GameTeams(0).SchoolName)
        TeamStatsList.Item(GameTeams(1).TeamID).SetTeamName(GameTeams(1).SchoolName)

        TeamStatsList.Item(GameTeams(0).TeamID).TeamG += 1
        TeamStatsList.Item(GameTeams(1).TeamID).TeamG += 1

        ' These Long accumulators hold one side's totals at a time and are reused for side 1.
        Dim Points, FGA, FGM, FTA, FTM, FG3PA, FG3PM, Assists, ORebs, DRebs, Blocks, Steals, Turnovers As Long

        Points = 0 : FGA = 0 : FGM = 0 : FTA = 0 : FTM = 0
        FG3PA = 0 : FG3PM = 0 : Assists = 0 : ORebs = 0
        DRebs = 0 : Blocks = 0 : Steals = 0 : Turnovers = 0

        ' Player slots are summed from 1 to NumPlayers, so slot 0 is never counted; with
        ' NumPlayers of 0 the loop is skipped and zeros are posted.
        For Player As Short = 1 To GameTeams(0).NumPlayers
            Points += GamePlayerStats(0, Player).Points
            FGA += GamePlayerStats(0, Player).FGA
            FGM += GamePlayerStats(0, Player).FGM
            FTA += GamePlayerStats(0, Player).FTA
            FTM += GamePlayerStats(0, Player).FTM
            FG3PA += GamePlayerStats(0, Player).FGA3
            FG3PM += GamePlayerStats(0, Player).FGM3
            Assists += GamePlayerStats(0, Player).Assists
            ORebs += GamePlayerStats(0, Player).ORebs
            DRebs += GamePlayerStats(0, Player).DRebs
            Blocks += GamePlayerStats(0, Player).Blocks
            Steals += GamePlayerStats(0, Player).Steals
            Turnovers += GamePlayerStats(0, Player).Turnovers
        Next Player

        TeamStatsList.Item(GameTeams(0).TeamID).TeamPoints += Points
        TeamStatsList.Item(GameTeams(0).TeamID).TeamFGA += FGA
        TeamStatsList.Item(GameTeams(0).TeamID).TeamFGM += FGM
        TeamStatsList.Item(GameTeams(0).TeamID).TeamFTA += FTA
        TeamStatsList.Item(GameTeams(0).TeamID).TeamFTM += FTM
        TeamStatsList.Item(GameTeams(0).TeamID).TeamFG3PA += FG3PA
        TeamStatsList.Item(GameTeams(0).TeamID).TeamFG3PM += FG3PM
        TeamStatsList.Item(GameTeams(0).TeamID).TeamAssists += Assists
        TeamStatsList.Item(GameTeams(0).TeamID).TeamOffRebounds += ORebs
        TeamStatsList.Item(GameTeams(0).TeamID).TeamDefRebounds += DRebs
        TeamStatsList.Item(GameTeams(0).TeamID).TeamBlocks += Blocks
        TeamStatsList.Item(GameTeams(0).TeamID).TeamSteals += Steals
        TeamStatsList.Item(GameTeams(0).TeamID).TeamTurnovers += Turnovers

        ' Side 0's offense is side 1's defense, so the same sums go into side 1's Opponent fields;
        ' for example, 72 points by side 0 raise side 0's TeamPoints and side 1's OpponentPoints
        ' by 72 each.
        TeamStatsList.Item(GameTeams(1).TeamID).OpponentPoints += Points
        TeamStatsList.Item(GameTeams(1).TeamID).OpponentFGA += FGA
        TeamStatsList.Item(GameTeams(1).TeamID).OpponentFGM += FGM
        TeamStatsList.Item(GameTeams(1).TeamID).OpponentFTA += FTA
        TeamStatsList.Item(GameTeams(1).TeamID).OpponentFTM += FTM
        TeamStatsList.Item(GameTeams(1).TeamID).OpponentFG3PA += FG3PA
        TeamStatsList.Item(GameTeams(1).TeamID).OpponentFG3PM += FG3PM
        TeamStatsList.Item(GameTeams(1).TeamID).OpponentAssists += Assists
        TeamStatsList.Item(GameTeams(1).TeamID).OpponentOffRebounds += ORebs
        TeamStatsList.Item(GameTeams(1).TeamID).OpponentDefRebounds += DRebs
        TeamStatsList.Item(GameTeams(1).TeamID).OpponentBlocks += Blocks
        TeamStatsList.Item(GameTeams(1).TeamID).OpponentSteals += Steals
        TeamStatsList.Item(GameTeams(1).TeamID).OpponentTurnovers += Turnovers

        ' Clearing here is required: without it side 1's totals would include side 0's, and side
        ' 0's figures would be posted a second time.
        Points = 0 : FGA = 0 : FGM = 0 : FTA = 0 : FTM = 0
        FG3PA = 0 : FG3PM = 0 : Assists = 0 : ORebs = 0
        DRebs = 0 : Blocks = 0 : Steals = 0 : Turnovers = 0

        For Player As Short = 1 To GameTeams(1).NumPlayers
            Points += GamePlayerStats(1, Player).Points
            FGA += GamePlayerStats(1, Player).FGA
            FGM += GamePlayerStats(1, Player).FGM
            FTA += GamePlayerStats(1, Player).FTA
            FTM += GamePlayerStats(1, Player).FTM
            FG3PA += GamePlayerStats(1, Player).FGA3
            FG3PM += GamePlayerStats(1, Player).FGM3
            Assists += GamePlayerStats(1, Player).Assists
            ORebs += GamePlayerStats(1, Player).ORebs
            DRebs += GamePlayerStats(1, Player).DRebs
            Blocks += GamePlayerStats(1, Player).Blocks
            Steals += GamePlayerStats(1, Player).Steals
            Turnovers += GamePlayerStats(1, Player).Turnovers
        Next Player

        TeamStatsList.Item(GameTeams(1).TeamID).TeamPoints += Points
        TeamStatsList.Item(GameTeams(1).TeamID).TeamFGA += FGA
        TeamStatsList.Item(GameTeams(1).TeamID).TeamFGM += FGM
        TeamStatsList.Item(GameTeams(1).TeamID).TeamFTA += FTA
        TeamStatsList.Item(GameTeams(1).TeamID).TeamFTM += FTM
        TeamStatsList.Item(GameTeams(1).TeamID).TeamFG3PA += FG3PA
        TeamStatsList.Item(GameTeams(1).TeamID).TeamFG3PM += FG3PM
        TeamStatsList.Item(GameTeams(1).TeamID).TeamAssists += Assists
        TeamStatsList.Item(GameTeams(1).TeamID).TeamOffRebounds += ORebs
        TeamStatsList.Item(GameTeams(1).TeamID).TeamDefRebounds += DRebs
        TeamStatsList.Item(GameTeams(1).TeamID).TeamBlocks += Blocks
        TeamStatsList.Item(GameTeams(1).TeamID).TeamSteals += Steals
        TeamStatsList.Item(GameTeams(1).TeamID).TeamTurnovers += Turnovers

        ' Mirror of the earlier block: side 1's totals become side 0's Opponent figures.
        TeamStatsList.Item(GameTeams(0).TeamID).OpponentPoints += Points
        TeamStatsList.Item(GameTeams(0).TeamID).OpponentFGA += FGA
        TeamStatsList.Item(GameTeams(0).TeamID).OpponentFGM += FGM
        TeamStatsList.Item(GameTeams(0).TeamID).OpponentFTA += FTA
        TeamStatsList.Item(GameTeams(0).TeamID).OpponentFTM += FTM
        TeamStatsList.Item(GameTeams(0).TeamID).OpponentFG3PA += FG3PA
        TeamStatsList.Item(GameTeams(0).TeamID).OpponentFG3PM += FG3PM
        TeamStatsList.Item(GameTeams(0).TeamID).OpponentAssists += Assists
        TeamStatsList.Item(GameTeams(0).TeamID).OpponentOffRebounds += ORebs
        TeamStatsList.Item(GameTeams(0).TeamID).OpponentDefRebounds += DRebs
        TeamStatsList.Item(GameTeams(0).TeamID).OpponentBlocks += Blocks
        TeamStatsList.Item(GameTeams(0).TeamID).OpponentSteals += Steals
        TeamStatsList.Item(GameTeams(0).TeamID).OpponentTurnovers += Turnovers

    End Sub

    ''' <summary>
    ''' Decides whether an injury ends the player's game; it only reads state and returns the
    ''' result, leaving injury timers to the other routines. The durability band sets the size of a
    ''' roll from 1 to InjuryChance, and only a roll of 5 or less can remove the player, so sturdier
    ''' players are removed less often.
    ''' </summary>
    Public Function PostGameInjury(ByVal InjuredTeam As Short, ByVal InjuredPlayer As Short) As Boolean
        Dim InjuryChance As Short
        Dim InjuryMinutes As Short
        Dim InjuredOutOfGame As Boolean

        ' Bands are tested from the top down, so each ElseIf's upper bound is already implied.
        ' Chances of a roll of 5 or less: durability 85 gives 5 in 550 (about 0.9%), 50 gives 5 in
        ' 270, and anything under 20 gives 5 in 140 (about 3.6%).
        If GamePlayers(InjuredTeam, InjuredPlayer).Durability >= 80 Then
            InjuryChance = 550
        ElseIf (GamePlayers(InjuredTeam, InjuredPlayer).Durability >= 60 And GamePlayers(InjuredTeam, InjuredPlayer).Durability < 80) Then
            InjuryChance = 450
        ElseIf (GamePlayers(InjuredTeam, InjuredPlayer).Durability >= 40 And GamePlayers(InjuredTeam, InjuredPlayer).Durability < 60) Then
            InjuryChance = 270
        ElseIf (GamePlayers(InjuredTeam, InjuredPlayer).Durability >= 20 And GamePlayers(InjuredTeam, InjuredPlayer).Durability < 40) Then
            InjuryChance = 200
        Else
            InjuryChance = 140
        End If

        ' Rnd returns a value from 0 up to but not including 1, so with InjuryChance 450 this is a
        ' whole number from 1 to 450.
        InjuryMinutes = Int(InjuryChance * Rnd()) + 1

        If InjuryMinutes <= 5 Then                                          'An injury of 5 will likely stop play
            ' A player with 60 seconds or less of playing time stays in even on a low roll.
            If GamePlayerStats(InjuredTeam, InjuredPlayer).SecondsPlayed > 60 Then     'for enough time to see something
                InjuredOutOfGame = True                                             'funny happen, like a ref fainting.
            Else
                InjuredOutOfGame = False
            End If
        Else
            InjuredOutOfGame = False
        End If

        PostGameInjury = InjuredOutOfGame

    End Function

    'To take care of injuries when the player was hurt a game or more ago, rather than during a game
    Private Sub LongTermInjury(ByVal InjuredTeam As Short, ByVal InjuredPlayer As Short)
        ' Only one of the two branches runs per call. A player whose TimeInjured is zero or less
        ' gets a new injury from indices 21 to 54 of InjuryList. A player whose TimeInjured is
        ' still positive keeps the old injury and may have the remaining time raised.
        Dim iDB As DAO.Database
        Dim InjuryLength, InjuryRnd, InjuryIndex As Short
        Dim PlayerRNG As DAO.Recordset
        Dim InjuryCode As Short

        '**** This is for a player injured prior to the game
        'If the player isn't already hurt, then randomly choose an injury and send the player to the trainer
        'for rest and recovery.
        If PlayerList.Item(GamePlayers(InjuredTeam, InjuredPlayer).PlayerID).TimeInjured <= 0 Then
            ' InjuryRnd runs 1 to 100: 90-100 (11%) picks 51-54, 40-89 (50%) picks 41-50, 5-39
            ' (35%) picks 31-40, and 1-4 (4%) picks 21-30; all of these must be valid keys of
            ' InjuryList.
            InjuryRnd = Int(100 * Rnd()) + 1
            If InjuryRnd >= 90 Then
                InjuryIndex = Int(4 * Rnd()) + 51
            ElseIf InjuryRnd >= 40 Then
                InjuryIndex = Int(10 * Rnd()) + 41
            ElseIf InjuryRnd >= 5 Then
                InjuryIndex = Int(10 * Rnd()) + 31
            Else
                InjuryIndex = Int(10 * Rnd()) + 21
            End If

            InjuryCode = InjuryList.Item(InjuryIndex).InjuryCode

            ' Length is drawn from the upper half of MaxTime, with / doing floating division
            ' before Int floors it. With MaxTime 7: Int(3.5 + 1) = 4 gives an extra of 0 to 3, and
            ' the base is Int(3.5) + 1 = 4, so the result is 4 to 7.
            InjuryLength = Int(Int(InjuryList.Item(InjuryIndex).MaxTime / 2 + 1) * Rnd()) + Int(InjuryList.Item(InjuryIndex).MaxTime / 2) + 1

            'Set injury code and send the player to the trainer
            With PlayerList.Item(GamePlayers(InjuredTeam, InjuredPlayer).PlayerID)
                ' TimeInjured above zero is what marks the player as hurt in both routines;
                ' InjuryLength keeps the full length rolled, and both start equal here.
                .TimeInjured = InjuryLength
                .InjuryLength = InjuryLength
                .DayInjured = League.GameDate
                .InjuryID = InjuryIndex
                ' Every index drawn in this branch is 21 or more, so a new long-term injury is
                ' always logged.
                If InjuryIndex > 10 Then
                    ' The second argument True asks DAO for exclusive access to the working save,
                    ' which is opened and closed again around a single new row. The row holds
                    ' UniquePID, full name, game date, season and a text built with ConvertDate,
                    ' and TeamID is written as 0.
                    iDB = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True)
                    PlayerRNG = iDB.OpenRecordset("Transactions")
                    PlayerRNG.AddNew()
                    PlayerRNG.Fields("PlayerID").Value = .UniquePID
                    PlayerRNG.Fields("PlayerName").Value = .GetFirstName & " " & .GetLastName
                    PlayerRNG.Fields("Day").Value = League.GameDate
                    PlayerRNG.Fields("Season").Value = League.SeasonID
                    PlayerRNG.Fields("Transaction").Value = "+ Injured with " & InjuryList.Item(InjuryIndex).GetInjuryName & " on " & ConvertDate(League.GameDate)
                    PlayerRNG.Fields("TeamID").Value = 0
                    Call PlayerRNG.Update()
                    PlayerRNG.Close()
                    iDB.Close()
                End If
            End With


        Else
            'If the player is already injured, then roll a new time out from the previous injury
            'and keep it if it is longer than the time left.
            InjuryIndex = PlayerList.Item(GamePlayers(InjuredTeam, InjuredPlayer).PlayerID).InjuryID
            InjuryCode = InjuryList.Item(InjuryIndex).InjuryCode
            ' The reroll uses the stored InjuryID, so the aggravation is of the same kind as the
            ' original injury; only TimeInjured can change, while InjuryLength and DayInjured keep
            ' their first values.
            InjuryLength = Int(Int(InjuryList.Item(InjuryIndex).MaxTime / 2 + 1) * Rnd()) + Int(InjuryList.Item(InjuryIndex).MaxTime / 2) + 1

            ' Remaining time becomes the larger of the two: with 3 left and a roll of 5 it rises
            ' to 5, and with 6 left and a roll of 4 it stays 6.
            If InjuryLength > PlayerList.Item(GamePlayers(InjuredTeam, InjuredPlayer).PlayerID).TimeInjured Then
                PlayerList.Item(GamePlayers(InjuredTeam, InjuredPlayer).PlayerID).TimeInjured = InjuryLength
            End If

            ' The test reads the stored InjuryID, so stored IDs of 1 to 10, which InGameInjury can
            ' assign, are not logged as aggravations.
            If PlayerList.Item(GamePlayers(InjuredTeam, InjuredPlayer).PlayerID).InjuryID > 10 Then
                iDB = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True)
                PlayerRNG = iDB.OpenRecordset("Transactions")
                PlayerRNG.AddNew()
                PlayerRNG.Fields("PlayerID").Value = PlayerList.Item(GamePlayers(InjuredTeam, InjuredPlayer).PlayerID).UniquePID
                PlayerRNG.Fields("PlayerName").Value = PlayerList.Item(GamePlayers(InjuredTeam, InjuredPlayer).PlayerID).GetFirstName & " " & PlayerList.Item(GamePlayers(InjuredTeam, InjuredPlayer).PlayerID).GetLastName
                PlayerRNG.Fields("Day").Value = League.GameDate
                PlayerRNG.Fields("Season").Value = League.SeasonID
                PlayerRNG.Fields("Transaction").Value = "+ Aggravated injury (" & ConvertDate(League.GameDate) & ")"
                PlayerRNG.Fields("TeamID").Value = 0
                Call PlayerRNG.Update()
                PlayerRNG.Close()
                iDB.Close()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Handles an injury suffered during play. Unlike LongTermInjury, it stacks new time onto an
    ''' existing injury instead of keeping the larger value, and it can also pick the lightest
    ''' indices 1 to 10.
    ''' </summary>
    Private Sub InGameInjury(ByVal InjuredTeam As Short, ByVal InjuredPlayer As Short)
        Dim iDB As DAO.Database
        Dim InjuryLength, InjuryRnd, InjuryIndex As Short
        Dim PlayerRNG As DAO.Recordset
        Dim InjuryCode As Short

        '**** This is for a player injured during a game, so will add onto the previous injury
        '**** which it should, and will update the injury database
        InjuryRnd = Int(100 * Rnd()) + 1
        ' InjuryRnd runs 1 to 100: 66-100 (35%) picks 21-30, 16-65 (50%) picks 11-20, and 1-15
        ' (15%) picks 1-10.
        If InjuryRnd > 65 Then
            InjuryIndex = Int(10 * Rnd()) + 21
        ElseIf InjuryRnd > 15 Then
            InjuryIndex = Int(10 * Rnd()) + 11
        Else
            InjuryIndex = Int(10 * Rnd()) + 1
        End If

        InjuryCode = InjuryList.Item(InjuryIndex).InjuryCode
        ' Same half-to-full MaxTime roll as in LongTermInjury.
        InjuryLength = Int(Int(InjuryList.Item(InjuryIndex).MaxTime / 2 + 1) * Rnd()) + Int(InjuryList.Item(InjuryIndex).MaxTime / 2) + 1


        With PlayerList.Item(GamePlayers(InjuredTeam, InjuredPlayer).PlayerID)
            ' A player who is not hurt gets the new injury recorded in full; a player already hurt
            ' keeps the old InjuryID and only has time added.
            If .TimeInjured <= 0 Then
                .TimeInjured = InjuryLength
                .InjuryLength = InjuryLength
                .DayInjured = League.GameDate
                .InjuryID = InjuryIndex

                ' Indices 1 to 10 set the injury fields but write no transaction row, so about 15%
                ' of new in-game injuries leave no log entry.
                If InjuryIndex > 10 Then
                    iDB = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True)
                    PlayerRNG = iDB.OpenRecordset("Transactions")
                    PlayerRNG.AddNew()
                    PlayerRNG.Fields("PlayerID").Value = .UniquePID
                    PlayerRNG.Fields("PlayerName").Value = .GetFirstName & " " & .GetLastName
                    PlayerRNG.Fields("Day").Value = League.GameDate
                    PlayerRNG.Fields("Season").Value = League.SeasonID
                    PlayerRNG.Fields("Transaction").Value = "+ Injured with " & InjuryList.Item(InjuryIndex).GetInjuryName & " on " & ConvertDate(League.GameDate)
                    PlayerRNG.Fields("TeamID").Value = 0
                    Call PlayerRNG.Update()
                    PlayerRNG.Close()
                    iDB.Close()
                End If
            Else
                ' This adds the new roll on top of the time left: 4 left plus a roll of 3 gives 7.
                ' The newly rolled InjuryIndex is not stored, so the original injury stays
                ' attached to the player.
                PlayerList.Item(GamePlayers(InjuredTeam, InjuredPlayer).PlayerID).TimeInjured += InjuryLength

                ' The aggravation row depends on the original injury's ID, not on the index just
                ' rolled.
                If PlayerList.Item(GamePlayers(InjuredTeam, InjuredPlayer).PlayerID).InjuryID > 10 Then
                    iDB = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True)
                    PlayerRNG = iDB.OpenRecordset("Transactions")
                    PlayerRNG.AddNew()
                    PlayerRNG.Fields("PlayerID").Value = PlayerList.Item(GamePlayers(InjuredTeam, InjuredPlayer).PlayerID).UniquePID
                    PlayerRNG.Fields("PlayerName").Value = PlayerList.Item(GamePlayers(InjuredTeam, InjuredPlayer).PlayerID).GetFirstName & " " & PlayerList.Item(GamePlayers(InjuredTeam, InjuredPlayer).PlayerID).GetLastName
                    PlayerRNG.Fields("Day").Value = League.GameDate
                    PlayerRNG.Fields("Season").Value = League.SeasonID
                    PlayerRNG.Fields("Transaction").Value = "+ Aggravated injury (" & ConvertDate(League.GameDate) & ")"
                    PlayerRNG.Fields("TeamID").Value = 0
                    Call PlayerRNG.Update()
                    PlayerRNG.Close()
                    iDB.Close()
                End If
            End If
        End With


    End Sub


End Class
