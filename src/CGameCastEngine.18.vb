Imports VB = Microsoft.VisualBasic
Imports System.Math

Partial Public Class CGameCastEngine

    ''' <summary>
    ''' Adds both teams' player box totals to their own Team sums and to the other team's Opponent
    ''' sums. Call once per game, since each call adds one to TeamG and adds the full totals again.
    ''' </summary>
    Private Sub hhg()
        Dim i As Short
        Dim Pts As Long
        Dim FGA As Long
        Dim FGM As Long
        Dim FTA As Long
        Dim FTM As Long
        Dim FGA3 As Long
        Dim FGM3 As Long
        Dim ast As Long
        Dim ORebs As Long
        Dim DRebs As Long
        Dim blk As Long
        Dim stl As Long
        Dim tov As Long

        TeamStatsList.Item(hee(0).TeamID).SetTeamName(hee(0).SchoolName)
        TeamStatsList.Item(hee(1).TeamID).SetTeamName(hee(1).SchoolName)
        TeamStatsList.Item(hee(0).TeamID).TeamG = TeamStatsList.Item(hee(0).TeamID).TeamG + 1
        TeamStatsList.Item(hee(1).TeamID).TeamG = TeamStatsList.Item(hee(1).TeamID).TeamG + 1

        Pts = 0
        FGA = 0
        FGA3 = 0
        FGM = 0
        FGM3 = 0
        FTA = 0
        FTM = 0
        ast = 0
        ORebs = 0
        DRebs = 0
        blk = 0
        stl = 0
        tov = 0

        ' Player slots run from 1 to NumPlayers, so slot 0 is never summed.
        For i = 1 To hee(0).NumPlayers
            Pts = Pts + hej(0, i).Points
            FGA = FGA + hej(0, i).FGA
            FGM = FGM + hej(0, i).FGM
            FTA = FTA + hej(0, i).FTA
            FTM = FTM + hej(0, i).FTM
            FGA3 = FGA3 + hej(0, i).FGA3
            FGM3 = FGM3 + hej(0, i).FGM3
            ast = ast + hej(0, i).Assists
            ORebs = ORebs + hej(0, i).ORebs
            DRebs = DRebs + hej(0, i).DRebs
            blk = blk + hej(0, i).Blocks
            stl = stl + hej(0, i).Steals
            tov = tov + hej(0, i).Turnovers
        Next i
        ' Team 0's totals go to its own Team fields here and to team 1's Opponent fields below, so
        ' each team's Opponent figures mirror the other's Team figures.
        TeamStatsList.Item(hee(0).TeamID).TeamPoints = TeamStatsList.Item(hee(0).TeamID).TeamPoints + Pts
        TeamStatsList.Item(hee(0).TeamID).TeamFGA = TeamStatsList.Item(hee(0).TeamID).TeamFGA + FGA
        TeamStatsList.Item(hee(0).TeamID).TeamFGM = TeamStatsList.Item(hee(0).TeamID).TeamFGM + FGM
        TeamStatsList.Item(hee(0).TeamID).TeamFTA = TeamStatsList.Item(hee(0).TeamID).TeamFTA + FTA
        TeamStatsList.Item(hee(0).TeamID).TeamFTM = TeamStatsList.Item(hee(0).TeamID).TeamFTM + FTM
        TeamStatsList.Item(hee(0).TeamID).TeamFG3PA = TeamStatsList.Item(hee(0).TeamID).TeamFG3PA + FGA3
        TeamStatsList.Item(hee(0).TeamID).TeamFG3PM = TeamStatsList.Item(hee(0).TeamID).TeamFG3PM + FGM3
        TeamStatsList.Item(hee(0).TeamID).TeamAssists = TeamStatsList.Item(hee(0).TeamID).TeamAssists + ast
        TeamStatsList.Item(hee(0).TeamID).TeamOffRebounds = TeamStatsList.Item(hee(0).TeamID).TeamOffRebounds + ORebs
        TeamStatsList.Item(hee(0).TeamID).TeamDefRebounds = TeamStatsList.Item(hee(0).TeamID).TeamDefRebounds + DRebs
        TeamStatsList.Item(hee(0).TeamID).TeamBlocks = TeamStatsList.Item(hee(0).TeamID).TeamBlocks + blk
        TeamStatsList.Item(hee(0).TeamID).TeamSteals = TeamStatsList.Item(hee(0).TeamID).TeamSteals + stl
        TeamStatsList.Item(hee(0).TeamID).TeamTurnovers = TeamStatsList.Item(hee(0).TeamID).TeamTurnovers + tov

        TeamStatsList.Item(hee(1).TeamID).OpponentPoints = TeamStatsList.Item(hee(1).TeamID).OpponentPoints + Pts
        TeamStatsList.Item(hee(1).TeamID).OpponentFGA = TeamStatsList.Item(hee(1).TeamID).OpponentFGA + FGA
        TeamStatsList.Item(hee(1).TeamID).OpponentFGM = TeamStatsList.Item(hee(1).TeamID).OpponentFGM + FGM
        TeamStatsList.Item(hee(1).TeamID).OpponentFTA = TeamStatsList.Item(hee(1).TeamID).OpponentFTA + FTA
        TeamStatsList.Item(hee(1).TeamID).OpponentFTM = TeamStatsList.Item(hee(1).TeamID).OpponentFTM + FTM
        TeamStatsList.Item(hee(1).TeamID).OpponentFG3PA = TeamStatsList.Item(hee(1).TeamID).OpponentFG3PA + FGA3
        TeamStatsList.Item(hee(1).TeamID).OpponentFG3PM = TeamStatsList.Item(hee(1).TeamID).OpponentFG3PM + FGM3
        TeamStatsList.Item(hee(1).TeamID).OpponentAssists = TeamStatsList.Item(hee(1).TeamID).OpponentAssists + ast
        TeamStatsList.Item(hee(1).TeamID).OpponentOffRebounds = TeamStatsList.Item(hee(1).TeamID).OpponentOffRebounds + ORebs
        TeamStatsList.Item(hee(1).TeamID).OpponentDefRebounds = TeamStatsList.Item(hee(1).TeamID).OpponentDefRebounds + DRebs
        TeamStatsList.Item(hee(1).TeamID).OpponentBlocks = TeamStatsList.Item(hee(1).TeamID).OpponentBlocks + blk
        TeamStatsList.Item(hee(1).TeamID).OpponentSteals = TeamStatsList.Item(hee(1).TeamID).OpponentSteals + stl
        TeamStatsList.Item(hee(1).TeamID).OpponentTurnovers = TeamStatsList.Item(hee(1).TeamID).OpponentTurnovers + tov

        ' The sums must be zeroed before the second team, or team 1's totals would include team
        ' 0's.
        Pts = 0
        FGA = 0
        FGA3 = 0
        FGM = 0
        FGM3 = 0
        FTA = 0
        FTM = 0
        ast = 0
        ORebs = 0
        DRebs = 0
        blk = 0
        stl = 0
        tov = 0

        For i = 1 To hee(1).NumPlayers
            Pts = Pts + hej(1, i).Points
            FGA = FGA + hej(1, i).FGA
            FGM = FGM + hej(1, i).FGM
            FTA = FTA + hej(1, i).FTA
            FTM = FTM + hej(1, i).FTM
            FGA3 = FGA3 + hej(1, i).FGA3
            FGM3 = FGM3 + hej(1, i).FGM3
            ast = ast + hej(1, i).Assists
            ORebs = ORebs + hej(1, i).ORebs
            DRebs = DRebs + hej(1, i).DRebs
            blk = blk + hej(1, i).Blocks
            stl = stl + hej(1, i).Steals
            tov = tov + hej(1, i).Turnovers
        Next i
        TeamStatsList.Item(hee(1).TeamID).TeamPoints = TeamStatsList.Item(hee(1).TeamID).TeamPoints + Pts
        TeamStatsList.Item(hee(1).TeamID).TeamFGA = TeamStatsList.Item(hee(1).TeamID).TeamFGA + FGA
        TeamStatsList.Item(hee(1).TeamID).TeamFGM = TeamStatsList.Item(hee(1).TeamID).TeamFGM + FGM
        TeamStatsList.Item(hee(1).TeamID).TeamFTA = TeamStatsList.Item(hee(1).TeamID).TeamFTA + FTA
        TeamStatsList.Item(hee(1).TeamID).TeamFTM = TeamStatsList.Item(hee(1).TeamID).TeamFTM + FTM
        TeamStatsList.Item(hee(1).TeamID).TeamFG3PA = TeamStatsList.Item(hee(1).TeamID).TeamFG3PA + FGA3
        TeamStatsList.Item(hee(1).TeamID).TeamFG3PM = TeamStatsList.Item(hee(1).TeamID).TeamFG3PM + FGM3
        TeamStatsList.Item(hee(1).TeamID).TeamAssists = TeamStatsList.Item(hee(1).TeamID).TeamAssists + ast
        TeamStatsList.Item(hee(1).TeamID).TeamOffRebounds = TeamStatsList.Item(hee(1).TeamID).TeamOffRebounds + ORebs
        TeamStatsList.Item(hee(1).TeamID).TeamDefRebounds = TeamStatsList.Item(hee(1).TeamID).TeamDefRebounds + DRebs
        TeamStatsList.Item(hee(1).TeamID).TeamBlocks = TeamStatsList.Item(hee(1).TeamID).TeamBlocks + blk
        TeamStatsList.Item(hee(1).TeamID).TeamSteals = TeamStatsList.Item(hee(1).TeamID).TeamSteals + stl
        TeamStatsList.Item(hee(1).TeamID).TeamTurnovers = TeamStatsList.Item(hee(1).TeamID).TeamTurnovers + tov

        ' Team 1's totals become team 0's opponent totals.
        TeamStatsList.Item(hee(0).TeamID).OpponentPoints = TeamStatsList.Item(hee(0).TeamID).OpponentPoints + Pts
        TeamStatsList.Item(hee(0).TeamID).OpponentFGA = TeamStatsList.Item(hee(0).TeamID).OpponentFGA + FGA
        TeamStatsList.Item(hee(0).TeamID).OpponentFGM = TeamStatsList.Item(hee(0).TeamID).OpponentFGM + FGM
        TeamStatsList.Item(hee(0).TeamID).OpponentFTA = TeamStatsList.Item(hee(0).TeamID).OpponentFTA + FTA
        TeamStatsList.Item(hee(0).TeamID).OpponentFTM = TeamStatsList.Item(hee(0).TeamID).OpponentFTM + FTM
        TeamStatsList.Item(hee(0).TeamID).OpponentFG3PA = TeamStatsList.Item(hee(0).TeamID).OpponentFG3PA + FGA3
        TeamStatsList.Item(hee(0).TeamID).OpponentFG3PM = TeamStatsList.Item(hee(0).TeamID).OpponentFG3PM + FGM3
        TeamStatsList.Item(hee(0).TeamID).OpponentAssists = TeamStatsList.Item(hee(0).TeamID).OpponentAssists + ast
        TeamStatsList.Item(hee(0).TeamID).OpponentOffRebounds = TeamStatsList.Item(hee(0).TeamID).OpponentOffRebounds + ORebs
        TeamStatsList.Item(hee(0).TeamID).OpponentDefRebounds = TeamStatsList.Item(hee(0).TeamID).OpponentDefRebounds + DRebs
        TeamStatsList.Item(hee(0).TeamID).OpponentBlocks = TeamStatsList.Item(hee(0).TeamID).OpponentBlocks + blk
        TeamStatsList.Item(hee(0).TeamID).OpponentSteals = TeamStatsList.Item(hee(0).TeamID).OpponentSteals + stl
        TeamStatsList.Item(hee(0).TeamID).OpponentTurnovers = TeamStatsList.Item(hee(0).TeamID).OpponentTurnovers + tov

    End Sub

    ''' <summary>
    ''' Returns True with a chance of 5 in ChanceOfInjury, and only for a player with more than 60
    ''' seconds played. Durability is read from hef and seconds from hej, at the same team and
    ''' player index.
    ''' </summary>
    Public Function PostGameInjury(ByVal InjuredTeam As Short, ByVal InjuredPlayer As Short) As Boolean
        Dim ChanceOfInjury As Short
        Dim x As Short

        ' Lower durability gives a smaller range and so higher odds. 80 and up gives 5/550 (about
        ' 0.9%), 60-79 gives 5/450 (1.1%), 40-59 gives 5/270 (1.9%), 20-39 gives 5/200 (2.5%), and
        ' anything below 20 gives 5/140 (3.6%).
        If hef(InjuredTeam, InjuredPlayer).Durability >= 80 Then
            ChanceOfInjury = 550
        ElseIf (hef(InjuredTeam, InjuredPlayer).Durability >= 60) And (hef(InjuredTeam, InjuredPlayer).Durability < 80) Then
            ChanceOfInjury = 450
        ElseIf (hef(InjuredTeam, InjuredPlayer).Durability >= 40) And (hef(InjuredTeam, InjuredPlayer).Durability < 60) Then
            ChanceOfInjury = 270
        ElseIf (hef(InjuredTeam, InjuredPlayer).Durability >= 20) And (hef(InjuredTeam, InjuredPlayer).Durability < 40) Then
            ChanceOfInjury = 200
        Else
            ChanceOfInjury = 140
        End If

        ' Rnd is in [0,1), so x falls in 1 to ChanceOfInjury.
        x = Int(ChanceOfInjury * Rnd()) + 1
        If x <= 5 Then
            ' A player with 60 seconds or fewer is never injured, whatever the roll.
            If hej(InjuredTeam, InjuredPlayer).SecondsPlayed > 60 Then
                PostGameInjury = True
            Else
                PostGameInjury = False
            End If
        Else
            PostGameInjury = False
        End If

    End Function
    '############################################################################
    Private Sub hhh(ByVal TeamBoxPos As Short, ByVal PlayerBoxPos As Short)
        ' For the player in this box slot: if healthy, draws a new injury from IDs 21 to 54. If
        ' already injured, redraws the length of the current injury and keeps the longer time.
        ' Either way it logs a transaction when the ID is above 10.
        Dim db As DAO.Database
        Dim LengthOfInjury As Short
        Dim CryptID As Short
        Dim Severity As Short
        Dim InjuryID As Short
        Dim rs As DAO.Recordset

        If PlayerList.Item(hef(TeamBoxPos, PlayerBoxPos).PlayerID).TimeInjured <= 0 Then
            'If previously uninjured
            CryptID = Int(100 * Rnd()) + 1
            If CryptID >= 90 Then
                InjuryID = Int(4 * Rnd()) + 51
            ElseIf CryptID >= 40 Then
                InjuryID = Int(10 * Rnd()) + 41
            ElseIf CryptID >= 5 Then
                InjuryID = Int(10 * Rnd()) + 31
            Else
                InjuryID = Int(10 * Rnd()) + 21
            End If
            Severity = InjuryList.Item(InjuryID).InjuryCode

            ' The length runs from Int(MaxTime/2)+1 up to Int(MaxTime/2+1)+Int(MaxTime/2). For
            ' MaxTime 10 that is 6 to 11, and for MaxTime 7 it is 4 to 7.
            LengthOfInjury = Int(Int(InjuryList.Item(InjuryID).MaxTime / 2 + 1) * Rnd()) + Int(InjuryList.Item(InjuryID).MaxTime / 2) + 1
            With PlayerList.Item(hef(TeamBoxPos, PlayerBoxPos).PlayerID)
                .TimeInjured = LengthOfInjury
                .InjuryLength = LengthOfInjury
                .DayInjured = League.GameDate
                .InjuryID = InjuryID
                ' Every ID drawn above is at least 21, so a new injury here is always logged.
                If InjuryID > 10 Then
                    'Make an entry into the transactions file
                    db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, False)
                    rs = db.OpenRecordset("Transactions")
                    rs.AddNew()
                    rs.Fields("PlayerID").Value = .UniquePID
                    rs.Fields("PlayerName").Value = .GetFirstName & " " & .GetLastName
                    rs.Fields("Day").Value = League.GameDate
                    rs.Fields("Season").Value = League.SeasonID
                    rs.Fields("Transaction").Value = "+ Injured with " & InjuryList.Item(InjuryID).GetInjuryName & " on " & ConvertDate(League.GameDate)
                    ' Injury entries always carry TeamID 0.
                    rs.Fields("TeamID").Value = 0
                    rs.Update()
                    rs.Close()

                    db.Close()
                End If
            End With
        Else
            'What if player is already injured?
            InjuryID = PlayerList.Item(hef(TeamBoxPos, PlayerBoxPos).PlayerID).InjuryID
            ' The existing InjuryID is kept. Only TimeInjured can change, and only upward.
            ' InjuryLength and DayInjured keep the values from the first injury.
            Severity = InjuryList.Item(InjuryID).InjuryCode
            LengthOfInjury = Int(Int(InjuryList.Item(InjuryID).MaxTime / 2 + 1) * Rnd()) + Int(InjuryList.Item(InjuryID).MaxTime / 2) + 1
            If LengthOfInjury > PlayerList.Item(hef(TeamBoxPos, PlayerBoxPos).PlayerID).TimeInjured Then
                PlayerList.Item(hef(TeamBoxPos, PlayerBoxPos).PlayerID).TimeInjured = LengthOfInjury
            End If
            ' The aggravation entry depends on the stored InjuryID, so injuries with IDs 1 to 10
            ' are never logged here.
            If PlayerList.Item(hef(TeamBoxPos, PlayerBoxPos).PlayerID).InjuryID > 10 Then
                'Make an entry into the transactions file
                db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, False)
                rs = db.OpenRecordset("Transactions")
                rs.AddNew()
                rs.Fields("PlayerID").Value = PlayerList.Item(hef(TeamBoxPos, PlayerBoxPos).PlayerID).UniquePID
                rs.Fields("PlayerName").Value = PlayerList.Item(hef(TeamBoxPos, PlayerBoxPos).PlayerID).GetFirstName & " " & PlayerList.Item(hef(TeamBoxPos, PlayerBoxPos).PlayerID).GetLastName
                rs.Fields("Day").Value = League.GameDate
                rs.Fields("Season").Value = League.SeasonID
                rs.Fields("Transaction").Value = "+ Aggravated injury (" & ConvertDate(League.GameDate) & ")"
                rs.Fields("TeamID").Value = 0
                rs.Update()
                rs.Close()

                db.Close()
            End If

        End If

    End Sub
    '############################################################################
    Private Sub hhi(ByVal TeamBoxPos As Short, ByVal PlayerBoxPos As Short)
        ' For the player in this box slot: draws from IDs 1 to 30. If the player is already
        ' injured, the new length is added to the remaining time instead of replacing it.
        Dim db As DAO.Database
        Dim LengthOfInjury As Short
        Dim CryptID As Short
        Dim Severity As Short
        Dim InjuryID As Short
        Dim p As clsPlayer
        Dim rs As DAO.Recordset

        ' CryptID 66-100 (35%) picks IDs 21-30, 16-65 (50%) picks 11-20, and 1-15 (15%) picks
        ' 1-10.
        CryptID = Int(100 * Rnd()) + 1
        If CryptID > 65 Then
            InjuryID = Int(10 * Rnd()) + 21
        ElseIf CryptID > 15 Then
            InjuryID = Int(10 * Rnd()) + 11
        Else
            InjuryID = Int(10 * Rnd()) + 1
        End If
        Severity = InjuryList.Item(InjuryID).InjuryCode

        LengthOfInjury = Int(Int(InjuryList.Item(InjuryID).MaxTime / 2 + 1) * Rnd()) + Int(InjuryList.Item(InjuryID).MaxTime / 2) + 1
        p = PlayerList.Item(hef(TeamBoxPos, PlayerBoxPos).PlayerID)
        With p
            If .TimeInjured <= 0 Then
                .TimeInjured = LengthOfInjury
                .InjuryLength = LengthOfInjury
                .DayInjured = League.GameDate
                .InjuryID = InjuryID
                ' IDs 1 to 10 still set the player's injury fields but leave no transaction entry.
                If InjuryID > 10 Then
                    'Make an entry into the transactions file
                    db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, False)
                    rs = db.OpenRecordset("Transactions")
                    rs.AddNew()
                    rs.Fields("PlayerID").Value = .UniquePID
                    rs.Fields("PlayerName").Value = .GetFirstName & " " & .GetLastName
                    rs.Fields("Day").Value = League.GameDate
                    rs.Fields("Season").Value = League.SeasonID
                    rs.Fields("Transaction").Value = "+ Injured with " & InjuryList.Item(InjuryID).GetInjuryName & " on " & ConvertDate(League.GameDate)
                    rs.Fields("TeamID").Value = 0
                    rs.Update()
                    rs.Close()

                    db.Close()
                End If
            Else
                ' The added length comes from the newly drawn InjuryID. The player's stored
                ' InjuryID, InjuryLength and DayInjured stay as they were.
                PlayerList.Item(hef(TeamBoxPos, PlayerBoxPos).PlayerID).TimeInjured = PlayerList.Item(hef(TeamBoxPos, PlayerBoxPos).PlayerID).TimeInjured + LengthOfInjury
                ' This check uses the stored InjuryID, not the one just drawn.
                If PlayerList.Item(hef(TeamBoxPos, PlayerBoxPos).PlayerID).InjuryID > 10 Then
                    'Make an entry into the transactions file
                    db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, False)
                    rs = db.OpenRecordset("Transactions")
                    rs.AddNew()
                    rs.Fields("PlayerID").Value = PlayerList.Item(hef(TeamBoxPos, PlayerBoxPos).PlayerID).UniquePID
                    rs.Fields("PlayerName").Value = PlayerList.Item(hef(TeamBoxPos, PlayerBoxPos).PlayerID).GetFirstName & " " & PlayerList.Item(hef(TeamBoxPos, PlayerBoxPos).PlayerID).GetLastName
                    rs.Fields("Day").Value = League.GameDate
                    rs.Fields("Season").Value = League.SeasonID
                    rs.Fields("Transaction").Value = "+ Aggravated injury (" & ConvertDate(League.GameDate) & ")"
                    rs.Fields("TeamID").Value = 0
                    rs.Update()
                    rs.Close()

                    db.Close()
                End If
            End If
        End With
        p = Nothing
    End Sub


End Class
