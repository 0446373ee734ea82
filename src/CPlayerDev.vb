''' <summary>
''' Advances the skills of every player not declaring, then recomputes that player's Credits from
''' the new values. A per-team rating blended from two coaches sets each player's random growth
''' range. Minutes played widen that range and a work-ethic penalty lowers the roll. Every skill's
''' index 1 value moves toward its index 2 value by one factor shared across that player's skills,
''' and six of the results feed a piecewise credit score.
''' </summary>
Public Class CPlayerDev
    Sub InitializeDevelopment()
        '***************************************************
        'Name: InitializeDevelopment
        'Inputs: none
        'Returns: none
        'Date Created: 3/2
        'Date Last Modified: 12/27
        'Prior Routine: none
        'Next Routine: none
        '
        '***************************************************
        Dim i As Short
        Dim lTotal As Integer
        Dim iExp As Short
        Dim iWorkAdj As Short
        Dim lImpr As Short
        Dim lAdj As Short
        Dim lTempDev() As Short
        ' Filled by team list position; slot 0 is never set and stays 0, so a TeamID of 0 adds
        ' nothing from coaching.
        ReDim lTempDev(352)
        For i = 1 To TeamList.Count
            ' The coach in slot 1 weighs 80% and the coach at slot GetAssignedCoach(3) weighs 20%,
            ' floored; ratings 70 and 50 give 56 + 10 = 66.
            lTempDev(i) = Int(CoachList.Item(TeamList.Item(i).GetCoachID(1)).GetDevPlayer(1) * 0.8 + CoachList.Item(TeamList.Item(i).GetCoachID(TeamList.Item(i).GetAssignedCoach(3))).GetDevPlayer(1) * 0.2)
        Next i
        For i = 1 To PlayerList.Count
            If PlayerList.Item(i).Declaring = False Then
                iExp = PlayerList.Item(i).Experience
                ' Better work ethic subtracts less from the roll: 80 or more costs 5, below 20
                ' costs 15.
                If PlayerList.Item(i).WorkEthic >= 80 Then
                    iWorkAdj = 5
                ElseIf PlayerList.Item(i).WorkEthic >= 60 Then
                    iWorkAdj = 7
                ElseIf PlayerList.Item(i).WorkEthic >= 40 Then
                    iWorkAdj = 10
                ElseIf PlayerList.Item(i).WorkEthic >= 20 Then
                    iWorkAdj = 13
                Else
                    iWorkAdj = 15
                End If
                ' Written by list position but read by TeamID, so the two must agree; a rating of
                ' 66 adds 6 for 26.
                lImpr = 20 + Int(lTempDev(PlayerList.Item(i).TeamID) / 10)
                ' Stats are read at position i, so CurrentStatsList must follow PlayerList order;
                ' over 20 minutes adds 10, over 10 adds 5.
                If CurrentStatsList.Item(i).MPG > 20 Then lImpr = lImpr + 10 _
                    Else If CurrentStatsList.Item(i).MPG > 10 Then lImpr = lImpr + 5
                ' Rnd is in [0,1) and Int floors, so lImpr 36 with penalty 5 gives a roll from -5
                ' to 30.
                lAdj = Int((Rnd() * lImpr) - iWorkAdj)
                With PlayerList.Item(i)
                    ' Half the gap to index 2 times 0.1 + 0.05 per experience + lAdj/100, floored;
                    ' 40 toward 80 with experience 2 and lAdj 10 gains Int(20 * 0.3) = 6, and a
                    ' lower index 2 makes it a loss.
                    .SetFGD(.GetFGD(1) + Int(((.GetFGD(2) - .GetFGD(1)) / 2) * (0.1 + (0.05 * iExp) + (lAdj / 100))), 1)
                    .SetFGI(.GetFGI(1) + Int(((.GetFGI(2) - .GetFGI(1)) / 2) * (0.1 + (0.05 * iExp) + (lAdj / 100))), 1)
                    .SetFGJ(.GetFGJ(1) + Int(((.GetFGJ(2) - .GetFGJ(1)) / 2) * (0.1 + (0.05 * iExp) + (lAdj / 100))), 1)
                    .SetFT(.GetFT(1) + Int(((.GetFT(2) - .GetFT(1)) / 2) * (0.1 + (0.05 * iExp) + (lAdj / 100))), 1)
                    .SetFG3(.GetFG3(1) + Int(((.GetFG3(2) - .GetFG3(1)) / 2) * (0.1 + (0.05 * iExp) + (lAdj / 100))), 1)
                    .SetScoring(.GetScoring(1) + Int(((.GetScoring(2) - .GetScoring(1)) / 2) * (0.1 + (0.05 * iExp) + (lAdj / 100))), 1)
                    .SetPassing(.GetPassing(1) + Int(((.GetPassing(2) - .GetPassing(1)) / 2) * (0.1 + (0.05 * iExp) + (lAdj / 100))), 1)
                    .SetHandling(.GetHandling(1) + Int(((.GetHandling(2) - .GetHandling(1)) / 2) * (0.1 + (0.05 * iExp) + (lAdj / 100))), 1)
                    .SetOReb(.GetOReb(1) + Int(((.GetOReb(2) - .GetOReb(1)) / 2) * (0.1 + (0.05 * iExp) + (lAdj / 100))), 1)
                    .SetDReb(.GetDReb(1) + Int(((.GetDReb(2) - .GetDReb(1)) / 2) * (0.1 + (0.05 * iExp) + (lAdj / 100))), 1)
                    .SetBlock(.GetBlock(1) + Int(((.GetBlock(2) - .GetBlock(1)) / 2) * (0.1 + (0.05 * iExp) + (lAdj / 100))), 1)
                    .SetSteal(.GetSteal(1) + Int(((.GetSteal(2) - .GetSteal(1)) / 2) * (0.1 + (0.05 * iExp) + (lAdj / 100))), 1)
                    .SetDefender(.GetDefender(1) + Int(((.GetDefender(2) - .GetDefender(1)) / 2) * (0.1 + (0.05 * iExp) + (lAdj / 100))), 1)
                    .SetDiscipline(.GetDiscipline(1) + Int(((.GetDiscipline(2) - .GetDiscipline(1)) / 2) * (0.1 + (0.05 * iExp) + (lAdj / 100))), 1)
                    .SetDrawFoul(.GetDrawFoul(1) + Int(((.GetDrawFoul(2) - .GetDrawFoul(1)) / 2) * (0.1 + (0.05 * iExp) + (lAdj / 100))), 1)
                    .SetBballIQ(.GetBballIQ(1) + Int(((.GetBballIQ(2) - .GetBballIQ(1)) / 2) * (0.1 + (0.05 * iExp) + (lAdj / 100))), 1)
                    .SetAthletic(.GetAthletic(1) + Int(((.GetAthletic(2) - .GetAthletic(1)) / 2) * (0.1 + (0.05 * iExp) + (lAdj / 100))), 1)
                    lTotal = 0
                    'compute credits from new skills
                    If .GetScoring(1) >= 30 Then
                        ' Above 29 each point earns the skill's weight, offset so 30 scores
                        ' exactly 1, near the 1.007 the 10 to 29 band reaches at 29; below 10
                        ' earns nothing. lTotal is an Integer, so each running sum is rounded as
                        ' stored: Scoring 50 adds about 9.29, kept as 9.
                        lTotal = lTotal + ((.GetScoring(1) - 29) * 0.4143) + (1 - 0.4143)
                    ElseIf .GetScoring(1) >= 10 Then
                        lTotal = lTotal + (.GetScoring(1) - 10) * 0.053
                    End If

                    If .GetPassing(1) >= 30 Then
                        lTotal = lTotal + ((.GetPassing(1) - 29) * 0.1429) + (1 - 0.1429)
                    ElseIf .GetPassing(1) >= 10 Then
                        lTotal = lTotal + (.GetPassing(1) - 10) * 0.053
                    End If

                    If .GetOReb(1) >= 30 Then
                        lTotal = lTotal + ((.GetOReb(1) - 29) * 0.05) + (1 - 0.05)
                    ElseIf .GetOReb(1) >= 10 Then
                        lTotal = lTotal + (.GetOReb(1) - 10) * 0.053
                    End If

                    If .GetDReb(1) >= 30 Then
                        lTotal = lTotal + ((.GetDReb(1) - 29) * 0.1429) + (1 - 0.1429)
                    ElseIf .GetDReb(1) >= 10 Then
                        lTotal = lTotal + (.GetDReb(1) - 10) * 0.053
                    End If

                    If .GetBlock(1) >= 30 Then
                        lTotal = lTotal + ((.GetBlock(1) - 29) * 0.0357) + (1 - 0.0357)
                    ElseIf .GetBlock(1) >= 10 Then
                        lTotal = lTotal + (.GetBlock(1) - 10) * 0.053
                    End If

                    If .GetSteal(1) >= 30 Then
                        lTotal = lTotal + ((.GetSteal(1) - 29) * 0.0214) + (1 - 0.0214)
                    ElseIf .GetSteal(1) >= 10 Then
                        lTotal = lTotal + (.GetSteal(1) - 10) * 0.053
                    End If

                    ' Scales the skill score by 82 before the flat 200 for Defender 85 or more.
                    lTotal = lTotal * 82
                    If .GetDefender(1) >= 85 Then lTotal = lTotal + 200
                    .Credits = Int(lTotal - (0) * 1)
                    ' 400 or more loses a flat 190, less is halved and floored: 738 gives 548, 328
                    ' gives 164, yet 399 gives 199 and 400 gives 210.
                    If .Credits >= 400 Then
                        .Credits = .Credits - 190
                    Else
                        .Credits = Int(.Credits * 0.5)
                    End If
                End With
            End If
        Next i
    End Sub
End Class
