' Fills the coach office's team statistics panel for the loaded team. It shows per-game averages
' for the team and for its opponents, each followed by the team's league rank, and the roster's
' leader in each per-game category. LoadTeamStats reads season totals from TeamStatsList, player
' averages from CurrentStatsList, roster membership from TeamList and names from PlayerList, all
' keyed by League.TeamLoaded. Each ranking builds a value for every team, bubble-sorts those
' values together with a parallel array of team numbers, then finds where the loaded team landed.
' The rank text is appended to label text set earlier in the same call, so the averages block must
' run before any ranking block.
Imports DAO

Partial Public Class frmCoachOffice
    Inherits LoadOnceForm

    ''' <summary>
    ''' Runs twelve rank passes and six roster-leader scans in a fixed order. The first block
    ''' assigns every average label outright rather than appending to it, so calling this again
    ''' replaces the previous output instead of stacking a second rank onto it.
    ''' </summary>
    Private Sub LoadTeamStats()
        Dim i, j, PlayerToUse As Short
        Dim z As Integer
        Dim LeaderToUse As Integer
        Dim PlayerValue As Object
        ' Per-game value for each team, indexed by team number from 1 to j with slot 0 unused, so
        ' the league can hold at most 352 teams. Because the elements are Object, the comparisons
        ' in the sort are late-bound, and the numbers stored there compare numerically.
        Dim TempValue(352) As Object
        ' Team number that travels with each TempValue entry during the sort, so after sorting,
        ' position k tells which team holds rank k.
        Dim TempVal2(352) As Short
        Dim Temp As Object
        Dim Temp2 As Short

        ' Load the team stats
        j = League.NumTeams

        ' Guards every division below against zero games. A team with no games shows "0.0" in all
        ' twelve average labels, and the rank blocks still append a rank to that "0.0".
        If TeamStatsList.Item(League.TeamLoaded).TeamG <> 0 Then
            ' VB's "/" yields a Double. For example, 2150 points over 20 games gives 107.5, which
            ' the "0.0" format renders as "107.5".
            labTeamPPG.Text = Format(TeamStatsList.Item(League.TeamLoaded).TeamPoints / TeamStatsList.Item(League.TeamLoaded).TeamG, "0.0")
            labTeamAPG.Text = Format(TeamStatsList.Item(League.TeamLoaded).TeamAssists / TeamStatsList.Item(League.TeamLoaded).TeamG, "0.0")
            ' Rebounds per game is the sum of offensive and defensive rebounds divided by games.
            ' For example, (300 + 500) / 20 gives "40.0".
            labTeamRPG.Text = Format((TeamStatsList.Item(League.TeamLoaded).TeamOffRebounds + TeamStatsList.Item(League.TeamLoaded).TeamDefRebounds) / TeamStatsList.Item(League.TeamLoaded).TeamG, "0.0")
            labTeamBPG.Text = Format(TeamStatsList.Item(League.TeamLoaded).TeamBlocks / TeamStatsList.Item(League.TeamLoaded).TeamG, "0.0")
            labTeamSPG.Text = Format(TeamStatsList.Item(League.TeamLoaded).TeamSteals / TeamStatsList.Item(League.TeamLoaded).TeamG, "0.0")
            labTeamTOPG.Text = Format(TeamStatsList.Item(League.TeamLoaded).TeamTurnovers / TeamStatsList.Item(League.TeamLoaded).TeamG, "0.0")

            labOppPPG.Text = Format(TeamStatsList.Item(League.TeamLoaded).OpponentPoints / TeamStatsList.Item(League.TeamLoaded).TeamG, "0.0")
            labOppAPG.Text = Format(TeamStatsList.Item(League.TeamLoaded).OpponentAssists / TeamStatsList.Item(League.TeamLoaded).TeamG, "0.0")
            labOppRPG.Text = Format((TeamStatsList.Item(League.TeamLoaded).OpponentOffRebounds + TeamStatsList.Item(League.TeamLoaded).OpponentDefRebounds) / TeamStatsList.Item(League.TeamLoaded).TeamG, "0.0")
            labOppBPG.Text = Format(TeamStatsList.Item(League.TeamLoaded).OpponentBlocks / TeamStatsList.Item(League.TeamLoaded).TeamG, "0.0")
            labOppSPG.Text = Format(TeamStatsList.Item(League.TeamLoaded).OpponentSteals / TeamStatsList.Item(League.TeamLoaded).TeamG, "0.0")
            labOppTOPG.Text = Format(TeamStatsList.Item(League.TeamLoaded).OpponentTurnovers / TeamStatsList.Item(League.TeamLoaded).TeamG, "0.0")
        Else
            labTeamPPG.Text = "0.0"
            labTeamAPG.Text = "0.0"
            labTeamRPG.Text = "0.0"
            labTeamBPG.Text = "0.0"
            labTeamSPG.Text = "0.0"
            labTeamTOPG.Text = "0.0"

            labOppPPG.Text = "0.0"
            labOppAPG.Text = "0.0"
            labOppRPG.Text = "0.0"
            labOppBPG.Text = "0.0"
            labOppSPG.Text = "0.0"
            labOppTOPG.Text = "0.0"
        End If

        ' Every ranking block starts by rebuilding the values for all j teams, because the
        ' previous sort reordered both arrays.
        For i = 1 To j
            If TeamStatsList.Item(i).TeamG > 0 Then
                TempValue(i) = TeamStatsList.Item(i).TeamPoints / TeamStatsList.Item(i).TeamG
            Else
                ' A team with no games still takes part in the ranking with a value of 0. In the
                ' descending categories it sinks to the bottom. In the ascending ones, turnovers
                ' and opponent stats except opponent turnovers, it rises toward the top.
                TempValue(i) = 0
            End If
            ' Resets the parallel array to the identity, so before the sort position i holds team
            ' i.
            TempVal2(i) = i
        Next

        ' Now figure out the standings for Team PPG
        For z = 1 To j
            ' Makes j passes over the j-1 adjacent pairs. A bubble sort needs at most j-1 passes,
            ' so the array is always fully ordered when the loop ends, at a cost that grows with
            ' the square of the team count.
            For i = 1 To j - 1
                ' Strict "<" sorts from highest to lowest and leaves equal values unswapped. Among
                ' tied teams, the lower team number therefore keeps the better rank.
                If TempValue(i) < TempValue(i + 1) Then
                    ' Switch positions
                    PlayerValue = TempValue(i)
                    TempValue(i) = TempValue(i + 1)
                    TempValue(i + 1) = PlayerValue

                    ' Swaps the team numbers in step with the values. Without this, TempVal2 would
                    ' no longer say which team owns each sorted value.
                    PlayerToUse = TempVal2(i)
                    TempVal2(i) = TempVal2(i + 1)
                    TempVal2(i + 1) = PlayerToUse
                End If
            Next
        Next

        ' Temp2 counts sorted positions from 1, so it always equals i and becomes the rank of the
        ' team found at that position.
        Temp2 = 0
        For i = 1 To j
            Temp2 = Temp2 + 1
            If TempVal2(i) = League.TeamLoaded Then
                ' For example, with three teams at 101.2, 98.0 and 104.5 and team 1 loaded, the
                ' sorted order of teams is 3, 1, 2. The label then reads "101.2 (2)".
                labTeamPPG.Text = labTeamPPG.Text & " (" & Temp2 & ")"
            End If
        Next

        ' Now figure out the standings for Team APG
        For i = 1 To j
            If TeamStatsList.Item(i).TeamG > 0 Then
                ' Same procedure as for points, applied to assists per game, still ranked from
                ' highest to lowest.
                TempValue(i) = TeamStatsList.Item(i).TeamAssists / TeamStatsList.Item(i).TeamG
            Else
                TempValue(i) = 0
            End If
            TempVal2(i) = i
        Next

        ' Now figure out the standings for Team APG
        For z = 1 To j
            For i = 1 To j - 1
                If TempValue(i) < TempValue(i + 1) Then
                    ' Switch positions
                    PlayerValue = TempValue(i)
                    TempValue(i) = TempValue(i + 1)
                    TempValue(i + 1) = PlayerValue

                    PlayerToUse = TempVal2(i)
                    TempVal2(i) = TempVal2(i + 1)
                    TempVal2(i + 1) = PlayerToUse
                End If
            Next
        Next

        Temp2 = 0
        For i = 1 To j
            Temp2 = Temp2 + 1
            If TempVal2(i) = League.TeamLoaded Then
                labTeamAPG.Text = labTeamAPG.Text & " (" & Temp2 & ")"
            End If
        Next

        ' Now figure out the standings for Team RPG
        For i = 1 To j
            If TeamStatsList.Item(i).TeamG > 0 Then
                ' Rebound ranking uses the same offensive-plus-defensive sum as the label above,
                ' so the rank matches the number shown.
                TempValue(i) = (TeamStatsList.Item(i).TeamOffRebounds + TeamStatsList.Item(i).TeamDefRebounds) / TeamStatsList.Item(i).TeamG
            Else
                TempValue(i) = 0
            End If
            TempVal2(i) = i
        Next

        ' Now figure out the standings for Team RPG
        For z = 1 To j
            For i = 1 To j - 1
                If TempValue(i) < TempValue(i + 1) Then
                    ' Switch positions
                    PlayerValue = TempValue(i)
                    TempValue(i) = TempValue(i + 1)
                    TempValue(i + 1) = PlayerValue

                    PlayerToUse = TempVal2(i)
                    TempVal2(i) = TempVal2(i + 1)
                    TempVal2(i + 1) = PlayerToUse
                End If
            Next
        Next

        Temp2 = 0
        For i = 1 To j
            Temp2 = Temp2 + 1
            If TempVal2(i) = League.TeamLoaded Then
                labTeamRPG.Text = labTeamRPG.Text & " (" & Temp2 & ")"
            End If
        Next

        ' Now figure out the standings for Team BPG
        For i = 1 To j
            If TeamStatsList.Item(i).TeamG > 0 Then
                ' Blocks per game, ranked from highest to lowest like the preceding team
                ' categories.
                TempValue(i) = TeamStatsList.Item(i).TeamBlocks / TeamStatsList.Item(i).TeamG
            Else
                TempValue(i) = 0
            End If
            TempVal2(i) = i
        Next

        ' Now figure out the standings for Team BPG
        For z = 1 To j
            For i = 1 To j - 1
                If TempValue(i) < TempValue(i + 1) Then
                    ' Switch positions
                    PlayerValue = TempValue(i)
                    TempValue(i) = TempValue(i + 1)
                    TempValue(i + 1) = PlayerValue

                    PlayerToUse = TempVal2(i)
                    TempVal2(i) = TempVal2(i + 1)
                    TempVal2(i + 1) = PlayerToUse
                End If
            Next
        Next

        Temp2 = 0
        For i = 1 To j
            Temp2 = Temp2 + 1
            If TempVal2(i) = League.TeamLoaded Then
                labTeamBPG.Text = labTeamBPG.Text & " (" & Temp2 & ")"
            End If
        Next

        ' Now figure out the standings for Team SPG
        For i = 1 To j
            If TeamStatsList.Item(i).TeamG > 0 Then
                ' Steals per game, ranked from highest to lowest.
                TempValue(i) = TeamStatsList.Item(i).TeamSteals / TeamStatsList.Item(i).TeamG
            Else
                TempValue(i) = 0
            End If
            TempVal2(i) = i
        Next

        ' Now figure out the standings for Team SPG
        For z = 1 To j
            For i = 1 To j - 1
                If TempValue(i) < TempValue(i + 1) Then
                    ' Switch positions
                    PlayerValue = TempValue(i)
                    TempValue(i) = TempValue(i + 1)
                    TempValue(i + 1) = PlayerValue

                    PlayerToUse = TempVal2(i)
                    TempVal2(i) = TempVal2(i + 1)
                    TempVal2(i + 1) = PlayerToUse
                End If
            Next
        Next

        Temp2 = 0
        For i = 1 To j
            Temp2 = Temp2 + 1
            If TempVal2(i) = League.TeamLoaded Then
                labTeamSPG.Text = labTeamSPG.Text & " (" & Temp2 & ")"
            End If
        Next

        ' Now figure out the standings for Team TOPG
        For i = 1 To j
            If TeamStatsList.Item(i).TeamG > 0 Then
                ' Turnovers per game for each team. Zero-game teams get 0 here, which places them
                ' at the front of this ascending ranking.
                TempValue(i) = TeamStatsList.Item(i).TeamTurnovers / TeamStatsList.Item(i).TeamG
            Else
                TempValue(i) = 0
            End If
            TempVal2(i) = i
        Next

        ' Now figure out the standings for Team TOPG
        For z = 1 To j
            For i = 1 To j - 1
                ' The comparison is ">" here, so the order runs from lowest to highest: the team
                ' with the fewest turnovers per game gets rank 1. Ties again keep the lower team
                ' number first.
                If TempValue(i) > TempValue(i + 1) Then
                    ' Switch positions
                    PlayerValue = TempValue(i)
                    TempValue(i) = TempValue(i + 1)
                    TempValue(i + 1) = PlayerValue

                    PlayerToUse = TempVal2(i)
                    TempVal2(i) = TempVal2(i + 1)
                    TempVal2(i + 1) = PlayerToUse
                End If
            Next
        Next

        Temp2 = 0
        For i = 1 To j
            Temp2 = Temp2 + 1
            If TempVal2(i) = League.TeamLoaded Then
                ' Appends the turnover rank under the ascending order above. For example, if "12.4
                ' (1)" appears, no other team averages fewer turnovers.
                labTeamTOPG.Text = labTeamTOPG.Text & " (" & Temp2 & ")"
            End If
        Next

        ' Opponents
        ' Now figure out the standings for Opponent PPG
        For i = 1 To j
            If TeamStatsList.Item(i).TeamG > 0 Then
                ' The opponent blocks rank what other teams recorded against each team, still
                ' divided by that team's own games played.
                TempValue(i) = TeamStatsList.Item(i).OpponentPoints / TeamStatsList.Item(i).TeamG
            Else
                TempValue(i) = 0
            End If
            TempVal2(i) = i
        Next

        ' Now figure out the standings for Opponent PPG
        For z = 1 To j
            For i = 1 To j - 1
                ' Ascending order, so the team that allows the fewest points per game ranks 1.
                ' Opponent assists, rebounds, blocks and steals use the same direction.
                If TempValue(i) > TempValue(i + 1) Then
                    ' Switch positions
                    PlayerValue = TempValue(i)
                    TempValue(i) = TempValue(i + 1)
                    TempValue(i + 1) = PlayerValue

                    PlayerToUse = TempVal2(i)
                    TempVal2(i) = TempVal2(i + 1)
                    TempVal2(i + 1) = PlayerToUse
                End If
            Next
        Next

        Temp2 = 0
        For i = 1 To j
            Temp2 = Temp2 + 1
            If TempVal2(i) = League.TeamLoaded Then
                labOppPPG.Text = labOppPPG.Text & " (" & Temp2 & ")"
            End If
        Next

        ' Now figure out the standings for Opponent APG
        For i = 1 To j
            If TeamStatsList.Item(i).TeamG > 0 Then
                TempValue(i) = TeamStatsList.Item(i).OpponentAssists / TeamStatsList.Item(i).TeamG
            Else
                TempValue(i) = 0
            End If
            TempVal2(i) = i
        Next

        ' Now figure out the standings for Opponent APG
        For z = 1 To j
            For i = 1 To j - 1
                ' Opponent assists sort from lowest to highest, so allowing fewer assists earns
                ' the better rank.
                If TempValue(i) > TempValue(i + 1) Then
                    ' Switch positions
                    PlayerValue = TempValue(i)
                    TempValue(i) = TempValue(i + 1)
                    TempValue(i + 1) = PlayerValue

                    PlayerToUse = TempVal2(i)
                    TempVal2(i) = TempVal2(i + 1)
                    TempVal2(i + 1) = PlayerToUse
                End If
            Next
        Next

        Temp2 = 0
        For i = 1 To j
            Temp2 = Temp2 + 1
            If TempVal2(i) = League.TeamLoaded Then
                labOppAPG.Text = labOppAPG.Text & " (" & Temp2 & ")"
            End If
        Next

        ' Now figure out the standings for Opponent RPG
        For i = 1 To j
            If TeamStatsList.Item(i).TeamG > 0 Then
                ' Opponent rebounds combine the opponents' offensive and defensive boards,
                ' matching the labOppRPG value shown earlier.
                TempValue(i) = (TeamStatsList.Item(i).OpponentOffRebounds + TeamStatsList.Item(i).OpponentDefRebounds) / TeamStatsList.Item(i).TeamG
            Else
                TempValue(i) = 0
            End If
            TempVal2(i) = i
        Next

        ' Now figure out the standings for Opponent RPG
        For z = 1 To j
            For i = 1 To j - 1
                If TempValue(i) > TempValue(i + 1) Then
                    ' Switch positions
                    PlayerValue = TempValue(i)
                    TempValue(i) = TempValue(i + 1)
                    TempValue(i + 1) = PlayerValue

                    PlayerToUse = TempVal2(i)
                    TempVal2(i) = TempVal2(i + 1)
                    TempVal2(i + 1) = PlayerToUse
                End If
            Next
        Next

        Temp2 = 0
        For i = 1 To j
            Temp2 = Temp2 + 1
            If TempVal2(i) = League.TeamLoaded Then
                labOppRPG.Text = labOppRPG.Text & " (" & Temp2 & ")"
            End If
        Next

        ' Now figure out the standings for Opponent BPG
        For i = 1 To j
            If TeamStatsList.Item(i).TeamG > 0 Then
                TempValue(i) = TeamStatsList.Item(i).OpponentBlocks / TeamStatsList.Item(i).TeamG
            Else
                TempValue(i) = 0
            End If
            TempVal2(i) = i
        Next

        ' Now figure out the standings for Opponent BPG
        For z = 1 To j
            For i = 1 To j - 1
                ' Opponent blocks sort from lowest to highest.
                If TempValue(i) > TempValue(i + 1) Then
                    ' Switch positions
                    PlayerValue = TempValue(i)
                    TempValue(i) = TempValue(i + 1)
                    TempValue(i + 1) = PlayerValue

                    PlayerToUse = TempVal2(i)
                    TempVal2(i) = TempVal2(i + 1)
                    TempVal2(i + 1) = PlayerToUse
                End If
            Next
        Next

        Temp2 = 0
        For i = 1 To j
            Temp2 = Temp2 + 1
            If TempVal2(i) = League.TeamLoaded Then
                labOppBPG.Text = labOppBPG.Text & " (" & Temp2 & ")"
            End If
        Next

        ' Now figure out the standings for Opponent SPG
        For i = 1 To j
            If TeamStatsList.Item(i).TeamG > 0 Then
                TempValue(i) = TeamStatsList.Item(i).OpponentSteals / TeamStatsList.Item(i).TeamG
            Else
                TempValue(i) = 0
            End If
            TempVal2(i) = i
        Next

        ' Now figure out the standings for Opponent SPG
        For z = 1 To j
            For i = 1 To j - 1
                ' Opponent steals sort from lowest to highest.
                If TempValue(i) > TempValue(i + 1) Then
                    ' Switch positions
                    PlayerValue = TempValue(i)
                    TempValue(i) = TempValue(i + 1)
                    TempValue(i + 1) = PlayerValue

                    PlayerToUse = TempVal2(i)
                    TempVal2(i) = TempVal2(i + 1)
                    TempVal2(i + 1) = PlayerToUse
                End If
            Next
        Next

        Temp2 = 0
        For i = 1 To j
            Temp2 = Temp2 + 1
            If TempVal2(i) = League.TeamLoaded Then
                labOppSPG.Text = labOppSPG.Text & " (" & Temp2 & ")"
            End If
        Next

        ' Now figure out the standings for Opponent TOPG
        For i = 1 To j
            If TeamStatsList.Item(i).TeamG > 0 Then
                ' Turnovers committed by opponents against each team.
                TempValue(i) = TeamStatsList.Item(i).OpponentTurnovers / TeamStatsList.Item(i).TeamG
            Else
                TempValue(i) = 0
            End If
            TempVal2(i) = i
        Next

        ' Now figure out the standings for Opponent TOPG
        For z = 1 To j
            For i = 1 To j - 1
                ' Descending again, the reverse of the team turnover ranking: the team whose
                ' opponents commit the most turnovers per game ranks 1.
                If TempValue(i) < TempValue(i + 1) Then
                    ' Switch positions
                    PlayerValue = TempValue(i)
                    TempValue(i) = TempValue(i + 1)
                    TempValue(i + 1) = PlayerValue

                    PlayerToUse = TempVal2(i)
                    TempVal2(i) = TempVal2(i + 1)
                    TempVal2(i + 1) = PlayerToUse
                End If
            Next
        Next

        Temp2 = 0
        For i = 1 To j
            Temp2 = Temp2 + 1
            If TempVal2(i) = League.TeamLoaded Then
                ' This is the last rank appended. After this, all twelve average labels carry both
                ' a value and a rank.
                labOppTOPG.Text = labOppTOPG.Text & " (" & Temp2 & ")"
            End If
        Next

        ' The leader scans start Temp at 0 and keep a player only on a strictly greater average.
        ' Only positive averages qualify, and on a tie the earlier roster slot stays the leader.
        Temp = 0
        ' Walks roster slots 1 through NumPlayers. GetCurrentPlayers(i) returns the player number
        ' used to index both CurrentStatsList and PlayerList. A roster of zero players leaves Temp
        ' at 0.
        For i = 1 To TeamList.Item(League.TeamLoaded).NumPlayers
            If CurrentStatsList.Item(TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)).PPG > Temp Then
                Temp = CurrentStatsList.Item(TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)).PPG
                ' LeaderToUse is shared by all six scans and is not cleared between them.
                LeaderToUse = TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)
            End If
        Next i

        ' Temp above 0 can only happen if this scan itself assigned LeaderToUse, so a value left
        ' over from an earlier category is never shown. If no player has a positive average, or
        ' the roster is empty, the label reads "N/A".
        If Temp > 0 Then
            ' For example, a leader averaging 18.25 points shows as the first name, a space, the
            ' last name, then " - 18.3", with the average rounded by the "0.0" format.
            labTeamPPGLeader.Text = PlayerList.Item(LeaderToUse).GetFirstName & " " & PlayerList.Item(LeaderToUse).GetLastName & " - " & Format(Temp, "0.0")
        Else
            labTeamPPGLeader.Text = "N/A"
        End If

        Temp = 0
        For i = 1 To TeamList.Item(League.TeamLoaded).NumPlayers
            If CurrentStatsList.Item(TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)).APG > Temp Then
                ' Assist leader, chosen with the same strictly-greater rule as the points scan.
                Temp = CurrentStatsList.Item(TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)).APG
                LeaderToUse = TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)
            End If
        Next i

        If Temp > 0 Then
            labTeamAPGLeader.Text = PlayerList.Item(LeaderToUse).GetFirstName & " " & PlayerList.Item(LeaderToUse).GetLastName & " - " & Format(Temp, "0.0")
        Else
            labTeamAPGLeader.Text = "N/A"
        End If

        Temp = 0
        For i = 1 To TeamList.Item(League.TeamLoaded).NumPlayers
            If CurrentStatsList.Item(TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)).RPG > Temp Then
                ' The rebound leader comes from the stored RPG average, not from a sum computed
                ' here.
                Temp = CurrentStatsList.Item(TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)).RPG
                LeaderToUse = TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)
            End If
        Next i

        If Temp > 0 Then
            labTeamRPGLeader.Text = PlayerList.Item(LeaderToUse).GetFirstName & " " & PlayerList.Item(LeaderToUse).GetLastName & " - " & Format(Temp, "0.0")
        Else
            labTeamRPGLeader.Text = "N/A"
        End If

        Temp = 0
        For i = 1 To TeamList.Item(League.TeamLoaded).NumPlayers
            If CurrentStatsList.Item(TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)).BPG > Temp Then
                ' Block leader, using the same tie and zero rules as above.
                Temp = CurrentStatsList.Item(TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)).BPG
                LeaderToUse = TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)
            End If
        Next i

        If Temp > 0 Then
            labTeamBPGLeader.Text = PlayerList.Item(LeaderToUse).GetFirstName & " " & PlayerList.Item(LeaderToUse).GetLastName & " - " & Format(Temp, "0.0")
        Else
            labTeamBPGLeader.Text = "N/A"
        End If

        Temp = 0
        For i = 1 To TeamList.Item(League.TeamLoaded).NumPlayers
            If CurrentStatsList.Item(TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)).SPG > Temp Then
                ' Steal leader, using the same tie and zero rules as above.
                Temp = CurrentStatsList.Item(TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)).SPG
                LeaderToUse = TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)
            End If
        Next i

        If Temp > 0 Then
            labTeamSPGLeader.Text = PlayerList.Item(LeaderToUse).GetFirstName & " " & PlayerList.Item(LeaderToUse).GetLastName & " - " & Format(Temp, "0.0")
        Else
            labTeamSPGLeader.Text = "N/A"
        End If

        Temp = 0
        For i = 1 To TeamList.Item(League.TeamLoaded).NumPlayers
            ' Picks the player with the most turnovers per game. This runs opposite to the team
            ' turnover ranking, where fewer is better.
            If CurrentStatsList.Item(TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)).TOPG > Temp Then
                Temp = CurrentStatsList.Item(TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)).TOPG
                LeaderToUse = TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)
            End If
        Next i

        ' As with the other categories, a roster where no one has a positive turnover average
        ' shows "N/A".
        If Temp > 0 Then
            labTeamTOPGLeader.Text = PlayerList.Item(LeaderToUse).GetFirstName & " " & PlayerList.Item(LeaderToUse).GetLastName & " - " & Format(Temp, "0.0")
        Else
            labTeamTOPGLeader.Text = "N/A"
        End If

    End Sub

End Class
