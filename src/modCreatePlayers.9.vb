Option Strict Off
Option Explicit On

Partial Module modCreatePlayers

    ''' <summary>
    ''' Runs after the position routine, which only set the potentials (index 2). A three-point
    ''' potential comes from the jumper and the perimeter preference, and every rating gets its
    ''' starting value (index 1): 55 to 75 percent of its potential, the defensive ratings a little
    ''' lower, since freshmen learn defense last.
    ''' </summary>
    Private Sub GenerateDefense()
        With CurrentPlayer
            .SetFG3(Int(.GetFGJ(2) - 12 + .PrefPerim / 4 + Rnd() * 6), 2)
            If .GetFG3(2) < 10 Then .SetFG3(10, 2)

            .SetScoring(StartValue(.GetScoring(2), 0), 1)
            .SetPassing(StartValue(.GetPassing(2), 0), 1)
            .SetHandling(StartValue(.GetHandling(2), 0), 1)
            .SetOReb(StartValue(.GetOReb(2), 0), 1)
            .SetDReb(StartValue(.GetDReb(2), 5), 1)
            .SetBlock(StartValue(.GetBlock(2), 5), 1)
            .SetSteal(StartValue(.GetSteal(2), 5), 1)
            .SetDefender(StartValue(.GetDefender(2), 5), 1)
            .SetDiscipline(StartValue(.GetDiscipline(2), 0), 1)
            .SetDrawFoul(StartValue(.GetDrawFoul(2), 0), 1)
            .SetBballIQ(StartValue(.GetBballIQ(2), 0), 1)
            .SetAthletic(StartValue(.GetAthletic(2), 0), 1)
            ' Endurance, the one unpaired rating, follows athleticism (injuries scale both alike);
            ' the engines take a player whose endurance is 0 at the horn as hurt in the game.
            .Endurance = .GetAthletic(1)
            .SetFGD(StartValue(.GetFGD(2), 0), 1)
            .SetFGI(StartValue(.GetFGI(2), 0), 1)
            .SetFGJ(StartValue(.GetFGJ(2), 0), 1)
            .SetFT(StartValue(.GetFT(2), 0), 1)
            .SetFG3(StartValue(.GetFG3(2), 0), 1)
        End With
    End Sub

    Private Function StartValue(ByVal iPotential As Short, ByVal iLess As Short) As Short
        StartValue = Int(iPotential * (55 - iLess + Rnd() * 20) / 100)
    End Function

    ''' <summary>
    ''' One year of development for a player created past his first year: each rating closes
    ''' 20 to 40 percent of the gap to its potential, as CPlayerDev does at the end of a season.
    ''' </summary>
    Private Sub ImproveShooter()
        Dim dStep As Double
        dStep = 0.2 + Rnd() * 0.2
        With CurrentPlayer
            .SetScoring(.GetScoring(1) + Int((.GetScoring(2) - .GetScoring(1)) * dStep), 1)
            .SetPassing(.GetPassing(1) + Int((.GetPassing(2) - .GetPassing(1)) * dStep), 1)
            .SetHandling(.GetHandling(1) + Int((.GetHandling(2) - .GetHandling(1)) * dStep), 1)
            .SetOReb(.GetOReb(1) + Int((.GetOReb(2) - .GetOReb(1)) * dStep), 1)
            .SetDReb(.GetDReb(1) + Int((.GetDReb(2) - .GetDReb(1)) * dStep), 1)
            .SetBlock(.GetBlock(1) + Int((.GetBlock(2) - .GetBlock(1)) * dStep), 1)
            .SetSteal(.GetSteal(1) + Int((.GetSteal(2) - .GetSteal(1)) * dStep), 1)
            .SetDefender(.GetDefender(1) + Int((.GetDefender(2) - .GetDefender(1)) * dStep), 1)
            .SetDiscipline(.GetDiscipline(1) + Int((.GetDiscipline(2) - .GetDiscipline(1)) * dStep), 1)
            .SetDrawFoul(.GetDrawFoul(1) + Int((.GetDrawFoul(2) - .GetDrawFoul(1)) * dStep), 1)
            .SetBballIQ(.GetBballIQ(1) + Int((.GetBballIQ(2) - .GetBballIQ(1)) * dStep), 1)
            .SetAthletic(.GetAthletic(1) + Int((.GetAthletic(2) - .GetAthletic(1)) * dStep), 1)
            .SetFGD(.GetFGD(1) + Int((.GetFGD(2) - .GetFGD(1)) * dStep), 1)
            .SetFGI(.GetFGI(1) + Int((.GetFGI(2) - .GetFGI(1)) * dStep), 1)
            .SetFGJ(.GetFGJ(1) + Int((.GetFGJ(2) - .GetFGJ(1)) * dStep), 1)
            .SetFT(.GetFT(1) + Int((.GetFT(2) - .GetFT(1)) * dStep), 1)
            .SetFG3(.GetFG3(1) + Int((.GetFG3(2) - .GetFG3(1)) * dStep), 1)
        End With
    End Sub

End Module
