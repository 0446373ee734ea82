' Adds one game's box score to season team records, decides post-game injuries, and assigns or
' extends injuries with a log entry. PlayerGenerateTeamComposite sums the per-player rows in
' rosterPlayerStats for both sides of teams and adds them to the TeamStatsList entries found by
' TeamID. PostGameInjury only decides whether an injury happens. PostGameInjuryHealed and
' FatigueGain pick an entry from InjuryList, write the injury fields on the player's PlayerList
' object, and append a row to the Transactions table in the working save database. All random
' draws come from VB's shared Rnd sequence.
Imports VB = Microsoft.VisualBasic
Imports System.Math

Partial Public Class CGameCastEngine

    ''' <summary>
    ''' Adds one game to both teams' running season totals. Each side's players are summed, and the
    ''' sum goes to that team's Team* fields and to the other team's Opponent* fields. Every update
    ''' adds to the stored value, so calling this twice for the same game counts the game twice.
    ''' </summary>
    Private Sub PlayerGenerateTeamComposite()
        Dim i As Short
        ' Long accumulators hold whole-roster sums, so a large stat line cannot overflow the Short
        ' loop index type.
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

        ' The school name is written again every game, so a renamed school shows its current name
        ' in the season stats.
        TeamStatsList.Item(teams(0).TeamID).SetTeamName(teams(0).SchoolName)
        TeamStatsList.Item(teams(1).TeamID).SetTeamName(teams(1).SchoolName)
        ' TeamG counts games played, one per call for each side.
        TeamStatsList.Item(teams(0).TeamID).TeamG = TeamStatsList.Item(teams(0).TeamID).TeamG + 1
        TeamStatsList.Item(teams(1).TeamID).TeamG = TeamStatsList.Item(teams(1).TeamID).TeamG + 1

        ' The accumulators are set to zero before each side is summed, because the same variables
        ' are reused for team 1.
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

        ' Roster slots run from 1 to NumPlayers. Slot 0 of rosterPlayerStats is never read here.
        For i = 1 To teams(0).NumPlayers
            Pts = Pts + rosterPlayerStats(0, i).Points
            FGA = FGA + rosterPlayerStats(0, i).FGA
            FGM = FGM + rosterPlayerStats(0, i).FGM
            FTA = FTA + rosterPlayerStats(0, i).FTA
            FTM = FTM + rosterPlayerStats(0, i).FTM
            FGA3 = FGA3 + rosterPlayerStats(0, i).FGA3
            FGM3 = FGM3 + rosterPlayerStats(0, i).FGM3
            ast = ast + rosterPlayerStats(0, i).Assists
            ORebs = ORebs + rosterPlayerStats(0, i).ORebs
            DRebs = DRebs + rosterPlayerStats(0, i).DRebs
            blk = blk + rosterPlayerStats(0, i).Blocks
            stl = stl + rosterPlayerStats(0, i).Steals
            tov = tov + rosterPlayerStats(0, i).Turnovers
        Next i
        ' Team 0's totals grow by this game's sums. For example, a stored TeamPoints of 1500 and a
        ' game Pts of 72 gives 1572.
        TeamStatsList.Item(teams(0).TeamID).TeamPoints = TeamStatsList.Item(teams(0).TeamID).TeamPoints + Pts
        TeamStatsList.Item(teams(0).TeamID).TeamFGA = TeamStatsList.Item(teams(0).TeamID).TeamFGA + FGA
        TeamStatsList.Item(teams(0).TeamID).TeamFGM = TeamStatsList.Item(teams(0).TeamID).TeamFGM + FGM
        TeamStatsList.Item(teams(0).TeamID).TeamFTA = TeamStatsList.Item(teams(0).TeamID).TeamFTA + FTA
        TeamStatsList.Item(teams(0).TeamID).TeamFTM = TeamStatsList.Item(teams(0).TeamID).TeamFTM + FTM
        TeamStatsList.Item(teams(0).TeamID).TeamFG3PA = TeamStatsList.Item(teams(0).TeamID).TeamFG3PA + FGA3
        TeamStatsList.Item(teams(0).TeamID).TeamFG3PM = TeamStatsList.Item(teams(0).TeamID).TeamFG3PM + FGM3
        TeamStatsList.Item(teams(0).TeamID).TeamAssists = TeamStatsList.Item(teams(0).TeamID).TeamAssists + ast
        TeamStatsList.Item(teams(0).TeamID).TeamOffRebounds = TeamStatsList.Item(teams(0).TeamID).TeamOffRebounds + ORebs
        TeamStatsList.Item(teams(0).TeamID).TeamDefRebounds = TeamStatsList.Item(teams(0).TeamID).TeamDefRebounds + DRebs
        TeamStatsList.Item(teams(0).TeamID).TeamBlocks = TeamStatsList.Item(teams(0).TeamID).TeamBlocks + blk
        TeamStatsList.Item(teams(0).TeamID).TeamSteals = TeamStatsList.Item(teams(0).TeamID).TeamSteals + stl
        TeamStatsList.Item(teams(0).TeamID).TeamTurnovers = TeamStatsList.Item(teams(0).TeamID).TeamTurnovers + tov

        ' The same team-0 sums become team 1's Opponent* totals. After the call, team 0's
        ' TeamPoints gain equals team 1's OpponentPoints gain.
        TeamStatsList.Item(teams(1).TeamID).OpponentPoints = TeamStatsList.Item(teams(1).TeamID).OpponentPoints + Pts
        TeamStatsList.Item(teams(1).TeamID).OpponentFGA = TeamStatsList.Item(teams(1).TeamID).OpponentFGA + FGA
        TeamStatsList.Item(teams(1).TeamID).OpponentFGM = TeamStatsList.Item(teams(1).TeamID).OpponentFGM + FGM
        TeamStatsList.Item(teams(1).TeamID).OpponentFTA = TeamStatsList.Item(teams(1).TeamID).OpponentFTA + FTA
        TeamStatsList.Item(teams(1).TeamID).OpponentFTM = TeamStatsList.Item(teams(1).TeamID).OpponentFTM + FTM
        TeamStatsList.Item(teams(1).TeamID).OpponentFG3PA = TeamStatsList.Item(teams(1).TeamID).OpponentFG3PA + FGA3
        TeamStatsList.Item(teams(1).TeamID).OpponentFG3PM = TeamStatsList.Item(teams(1).TeamID).OpponentFG3PM + FGM3
        TeamStatsList.Item(teams(1).TeamID).OpponentAssists = TeamStatsList.Item(teams(1).TeamID).OpponentAssists + ast
        TeamStatsList.Item(teams(1).TeamID).OpponentOffRebounds = TeamStatsList.Item(teams(1).TeamID).OpponentOffRebounds + ORebs
        TeamStatsList.Item(teams(1).TeamID).OpponentDefRebounds = TeamStatsList.Item(teams(1).TeamID).OpponentDefRebounds + DRebs
        TeamStatsList.Item(teams(1).TeamID).OpponentBlocks = TeamStatsList.Item(teams(1).TeamID).OpponentBlocks + blk
        TeamStatsList.Item(teams(1).TeamID).OpponentSteals = TeamStatsList.Item(teams(1).TeamID).OpponentSteals + stl
        TeamStatsList.Item(teams(1).TeamID).OpponentTurnovers = TeamStatsList.Item(teams(1).TeamID).OpponentTurnovers + tov

        ' Without this reset, team 1's totals would also include team 0's numbers from the first
        ' loop.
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

        For i = 1 To teams(1).NumPlayers
            Pts = Pts + rosterPlayerStats(1, i).Points
            FGA = FGA + rosterPlayerStats(1, i).FGA
            FGM = FGM + rosterPlayerStats(1, i).FGM
            FTA = FTA + rosterPlayerStats(1, i).FTA
            FTM = FTM + rosterPlayerStats(1, i).FTM
            FGA3 = FGA3 + rosterPlayerStats(1, i).FGA3
            FGM3 = FGM3 + rosterPlayerStats(1, i).FGM3
            ast = ast + rosterPlayerStats(1, i).Assists
            ORebs = ORebs + rosterPlayerStats(1, i).ORebs
            DRebs = DRebs + rosterPlayerStats(1, i).DRebs
            blk = blk + rosterPlayerStats(1, i).Blocks
            stl = stl + rosterPlayerStats(1, i).Steals
            tov = tov + rosterPlayerStats(1, i).Turnovers
        Next i
        TeamStatsList.Item(teams(1).TeamID).TeamPoints = TeamStatsList.Item(teams(1).TeamID).TeamPoints + Pts
        TeamStatsList.Item(teams(1).TeamID).TeamFGA = TeamStatsList.Item(teams(1).TeamID).TeamFGA + FGA
        TeamStatsList.Item(teams(1).TeamID).TeamFGM = TeamStatsList.Item(teams(1).TeamID).TeamFGM + FGM
        TeamStatsList.Item(teams(1).TeamID).TeamFTA = TeamStatsList.Item(teams(1).TeamID).TeamFTA + FTA
        TeamStatsList.Item(teams(1).TeamID).TeamFTM = TeamStatsList.Item(teams(1).TeamID).TeamFTM + FTM
        TeamStatsList.Item(teams(1).TeamID).TeamFG3PA = TeamStatsList.Item(teams(1).TeamID).TeamFG3PA + FGA3
        TeamStatsList.Item(teams(1).TeamID).TeamFG3PM = TeamStatsList.Item(teams(1).TeamID).TeamFG3PM + FGM3
        TeamStatsList.Item(teams(1).TeamID).TeamAssists = TeamStatsList.Item(teams(1).TeamID).TeamAssists + ast
        TeamStatsList.Item(teams(1).TeamID).TeamOffRebounds = TeamStatsList.Item(teams(1).TeamID).TeamOffRebounds + ORebs
        TeamStatsList.Item(teams(1).TeamID).TeamDefRebounds = TeamStatsList.Item(teams(1).TeamID).TeamDefRebounds + DRebs
        TeamStatsList.Item(teams(1).TeamID).TeamBlocks = TeamStatsList.Item(teams(1).TeamID).TeamBlocks + blk
        TeamStatsList.Item(teams(1).TeamID).TeamSteals = TeamStatsList.Item(teams(1).TeamID).TeamSteals + stl
        TeamStatsList.Item(teams(1).TeamID).TeamTurnovers = TeamStatsList.Item(teams(1).TeamID).TeamTurnovers + tov

        ' Team 1's sums go into team 0's Opponent* fields, which completes the symmetric update
        ' for both teams.
        TeamStatsList.Item(teams(0).TeamID).OpponentPoints = TeamStatsList.Item(teams(0).TeamID).OpponentPoints + Pts
        TeamStatsList.Item(teams(0).TeamID).OpponentFGA = TeamStatsList.Item(teams(0).TeamID).OpponentFGA + FGA
        TeamStatsList.Item(teams(0).TeamID).OpponentFGM = TeamStatsList.Item(teams(0).TeamID).OpponentFGM + FGM
        TeamStatsList.Item(teams(0).TeamID).OpponentFTA = TeamStatsList.Item(teams(0).TeamID).OpponentFTA + FTA
        TeamStatsList.Item(teams(0).TeamID).OpponentFTM = TeamStatsList.Item(teams(0).TeamID).OpponentFTM + FTM
        TeamStatsList.Item(teams(0).TeamID).OpponentFG3PA = TeamStatsList.Item(teams(0).TeamID).OpponentFG3PA + FGA3
        TeamStatsList.Item(teams(0).TeamID).OpponentFG3PM = TeamStatsList.Item(teams(0).TeamID).OpponentFG3PM + FGM3
        TeamStatsList.Item(teams(0).TeamID).OpponentAssists = TeamStatsList.Item(teams(0).TeamID).OpponentAssists + ast
        TeamStatsList.Item(teams(0).TeamID).OpponentOffRebounds = TeamStatsList.Item(teams(0).TeamID).OpponentOffRebounds + ORebs
        TeamStatsList.Item(teams(0).TeamID).OpponentDefRebounds = TeamStatsList.Item(teams(0).TeamID).OpponentDefRebounds + DRebs
        TeamStatsList.Item(teams(0).TeamID).OpponentBlocks = TeamStatsList.Item(teams(0).TeamID).OpponentBlocks + blk
        TeamStatsList.Item(teams(0).TeamID).OpponentSteals = TeamStatsList.Item(teams(0).TeamID).OpponentSteals + stl
        TeamStatsList.Item(teams(0).TeamID).OpponentTurnovers = TeamStatsList.Item(teams(0).TeamID).OpponentTurnovers + tov

    End Sub

    ''' <summary>
    ''' Returns True when a random draw from 1 to ChanceOfInjury lands on 5 or lower, and only if
    ''' the player logged more than 60 seconds. A durability of 85 gives 5 in 550, about 0.9
    ''' percent. A durability of 10 gives 5 in 140, about 3.6 percent.
    ''' </summary>
    Public Function PostGameInjury(ByVal InjuredTeam As Short, ByVal InjuredPlayer As Short) As Boolean
        Dim ChanceOfInjury As Short
        Dim x As Short

        ' Higher durability picks a larger range, which makes the fixed five winning values less
        ' likely. The bands are 80 and up, 60 to 79, 40 to 59, 20 to 39, and everything below 20.
        If rosterPlayers(InjuredTeam, InjuredPlayer).Durability >= 80 Then
            ChanceOfInjury = 550
        ElseIf (rosterPlayers(InjuredTeam, InjuredPlayer).Durability >= 60) And (rosterPlayers(InjuredTeam, InjuredPlayer).Durability < 80) Then
            ChanceOfInjury = 450
        ElseIf (rosterPlayers(InjuredTeam, InjuredPlayer).Durability >= 40) And (rosterPlayers(InjuredTeam, InjuredPlayer).Durability < 60) Then
            ChanceOfInjury = 270
        ElseIf (rosterPlayers(InjuredTeam, InjuredPlayer).Durability >= 20) And (rosterPlayers(InjuredTeam, InjuredPlayer).Durability < 40) Then
            ChanceOfInjury = 200
        Else
            ChanceOfInjury = 140
        End If

        ' Rnd returns a value in [0, 1), so Int(ChanceOfInjury * Rnd()) + 1 is evenly spread from
        ' 1 to ChanceOfInjury.
        x = Int(ChanceOfInjury * Rnd()) + 1
        If x <= 5 Then
            ' A player with exactly 60 seconds or fewer is never injured, even on a winning draw.
            If rosterPlayerStats(InjuredTeam, InjuredPlayer).SecondsPlayed > 60 Then
                PostGameInjury = True
            Else
                PostGameInjury = False
            End If
        Else
            PostGameInjury = False
        End If

    End Function
    '############################################################################
    Private Sub PostGameInjuryHealed(ByVal TeamBoxPos As Short, ByVal PlayerBoxPos As Short)
        ' Gives the player a new injury or extends an existing one. An uninjured player, meaning
        ' TimeInjured of zero or less, gets a randomly chosen injury. An injured player keeps the
        ' current InjuryID and may have the remaining time raised. Either path can append a
        ' Transactions row to the working save.
        Dim db As DAO.Database
        Dim LengthOfInjury As Short
        Dim CryptID As Short
        Dim Severity As Short
        Dim InjuryID As Short
        Dim rs As DAO.Recordset

        If PlayerList.Item(rosterPlayers(TeamBoxPos, PlayerBoxPos).PlayerID).TimeInjured <= 0 Then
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

            ' Draws a length from about half of MaxTime up to about MaxTime. With MaxTime 10,
            ' Int(10 / 2 + 1) is 6, the random part is 0 to 5, and adding Int(5) + 1 gives 6 to
            ' 11. With MaxTime 7, the result is 4 to 7.
            LengthOfInjury = Int(Int(InjuryList.Item(InjuryID).MaxTime / 2 + 1) * Rnd()) + Int(InjuryList.Item(InjuryID).MaxTime / 2) + 1
            With PlayerList.Item(rosterPlayers(TeamBoxPos, PlayerBoxPos).PlayerID)
                ' TimeInjured and InjuryLength start equal, and DayInjured records the game date
                ' the injury began.
                .TimeInjured = LengthOfInjury
                .InjuryLength = LengthOfInjury
                .DayInjured = League.GameDate
                .InjuryID = InjuryID
                ' Every InjuryID chosen above is at least 21, so this branch always writes a row
                ' on the new-injury path.
                If InjuryID > 10 Then
                    'Make an entry into the transactions file
                    db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, False)
                    rs = db.OpenRecordset("Transactions")
                    rs.AddNew()
                    rs.Fields("PlayerID").Value = .UniquePID
                    rs.Fields("PlayerName").Value = .GetFirstName & " " & .GetLastName
                    rs.Fields("Day").Value = League.GameDate
                    rs.Fields("Season").Value = League.SeasonID
                    ' The row stores the player's UniquePID and full name, the game day and
                    ' season, a readable message, and TeamID 0.
                    rs.Fields("Transaction").Value = "+ Injured with " & InjuryList.Item(InjuryID).GetInjuryName & " on " & ConvertDate(League.GameDate)
                    rs.Fields("TeamID").Value = 0
                    rs.Update()
                    rs.Close()

                    db.Close()
                End If
            End With
        Else
            'What if player is already injured?
            InjuryID = PlayerList.Item(rosterPlayers(TeamBoxPos, PlayerBoxPos).PlayerID).InjuryID
            Severity = InjuryList.Item(InjuryID).InjuryCode
            ' The new length is drawn from the existing injury's range and replaces TimeInjured
            ' only if it is longer. The remaining time is never shortened, and InjuryLength and
            ' DayInjured stay unchanged.
            LengthOfInjury = Int(Int(InjuryList.Item(InjuryID).MaxTime / 2 + 1) * Rnd()) + Int(InjuryList.Item(InjuryID).MaxTime / 2) + 1
            If LengthOfInjury > PlayerList.Item(rosterPlayers(TeamBoxPos, PlayerBoxPos).PlayerID).TimeInjured Then
                PlayerList.Item(rosterPlayers(TeamBoxPos, PlayerBoxPos).PlayerID).TimeInjured = LengthOfInjury
            End If
            ' The aggravation row is written whenever the existing InjuryID is above 10, even when
            ' the new draw did not raise TimeInjured.
            If PlayerList.Item(rosterPlayers(TeamBoxPos, PlayerBoxPos).PlayerID).InjuryID > 10 Then
                'Make an entry into the transactions file
                db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, False)
                rs = db.OpenRecordset("Transactions")
                rs.AddNew()
                rs.Fields("PlayerID").Value = PlayerList.Item(rosterPlayers(TeamBoxPos, PlayerBoxPos).PlayerID).UniquePID
                rs.Fields("PlayerName").Value = PlayerList.Item(rosterPlayers(TeamBoxPos, PlayerBoxPos).PlayerID).GetFirstName & " " & PlayerList.Item(rosterPlayers(TeamBoxPos, PlayerBoxPos).PlayerID).GetLastName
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
    Private Sub FatigueGain(ByVal TeamBoxPos As Short, ByVal PlayerBoxPos As Short)
        ' Adds a lighter random injury than PostGameInjuryHealed does, drawing from IDs 1 to 30.
        ' An uninjured player receives the drawn injury in full. An already injured player keeps
        ' the old InjuryID, and the new length is added on top of the remaining time.
        Dim db As DAO.Database
        Dim LengthOfInjury As Short
        Dim CryptID As Short
        Dim Severity As Short
        Dim InjuryID As Short
        Dim p As clsPlayer
        Dim rs As DAO.Recordset

        ' CryptID values 66 to 100 (35 percent) give IDs 21 to 30, values 16 to 65 (50 percent)
        ' give 11 to 20, and values 1 to 15 (15 percent) give 1 to 10.
        CryptID = Int(100 * Rnd()) + 1
        If CryptID > 65 Then
            InjuryID = Int(10 * Rnd()) + 21
        ElseIf CryptID > 15 Then
            InjuryID = Int(10 * Rnd()) + 11
        Else
            InjuryID = Int(10 * Rnd()) + 1
        End If
        Severity = InjuryList.Item(InjuryID).InjuryCode

        ' The length is drawn before the injury status is checked, so both branches below use this
        ' value. With MaxTime 4, the range is 3 to 5.
        LengthOfInjury = Int(Int(InjuryList.Item(InjuryID).MaxTime / 2 + 1) * Rnd()) + Int(InjuryList.Item(InjuryID).MaxTime / 2) + 1
        p = PlayerList.Item(rosterPlayers(TeamBoxPos, PlayerBoxPos).PlayerID)
        With p
            If .TimeInjured <= 0 Then
                .TimeInjured = LengthOfInjury
                .InjuryLength = LengthOfInjury
                .DayInjured = League.GameDate
                .InjuryID = InjuryID
                ' Injuries with IDs 1 to 10 change the player's fields but leave no Transactions
                ' row.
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
                ' This adds the full new length to the remaining time instead of keeping the
                ' larger value. For example, 3 days remaining plus a drawn 5 gives 8.
                PlayerList.Item(rosterPlayers(TeamBoxPos, PlayerBoxPos).PlayerID).TimeInjured = PlayerList.Item(rosterPlayers(TeamBoxPos, PlayerBoxPos).PlayerID).TimeInjured + LengthOfInjury
                ' The log test uses the player's existing InjuryID, not the one just drawn,
                ' because the drawn ID is not stored on this path.
                If PlayerList.Item(rosterPlayers(TeamBoxPos, PlayerBoxPos).PlayerID).InjuryID > 10 Then
                    'Make an entry into the transactions file
                    db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, False)
                    rs = db.OpenRecordset("Transactions")
                    rs.AddNew()
                    rs.Fields("PlayerID").Value = PlayerList.Item(rosterPlayers(TeamBoxPos, PlayerBoxPos).PlayerID).UniquePID
                    rs.Fields("PlayerName").Value = PlayerList.Item(rosterPlayers(TeamBoxPos, PlayerBoxPos).PlayerID).GetFirstName & " " & PlayerList.Item(rosterPlayers(TeamBoxPos, PlayerBoxPos).PlayerID).GetLastName
                    rs.Fields("Day").Value = League.GameDate
                    rs.Fields("Season").Value = League.SeasonID
                    ' The message records an aggravated injury and the game date, without naming
                    ' the injury.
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
