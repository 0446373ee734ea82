Partial Module modCreateRecruits

    ''' <summary>
    ''' Leans the recruit's shot preferences towards what his potential ratings say he does best:
    ''' a good three-point shooter looks for the jumper and the perimeter, a good ball handler
    ''' drives, and a tall athletic player goes inside. Each lean adds 1 to 3. The position routine
    ''' set only the potentials (index 2), so every rating then gets its starting value (index 1),
    ''' as a created player's does: 55 to 75 percent of its potential, the defensive ones a little
    ''' lower. Credits, the camps and the signed player's ratings read these.
    ''' </summary>
    Private Sub Determine_Style(ByVal r As clsRecruit)
        With r
            If .GetFG3(2) >= 70 Then
                .PrefJumper = .PrefJumper + RecruitRandom.Next(1, 4)
                .PrefPerim = .PrefPerim + RecruitRandom.Next(1, 4)
            End If
            If .GetHandling(2) >= 70 Then
                .PrefDrive = .PrefDrive + RecruitRandom.Next(1, 4)
            End If
            If .Height >= 81 And .GetAthletic(2) >= 70 Then
                .PrefPost = .PrefPost + RecruitRandom.Next(1, 4)
                .PrefDunk = .PrefDunk + RecruitRandom.Next(1, 4)
            End If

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
            .SetFGD(StartValue(.GetFGD(2), 0), 1)
            .SetFGI(StartValue(.GetFGI(2), 0), 1)
            .SetFGJ(StartValue(.GetFGJ(2), 0), 1)
            .SetFT(StartValue(.GetFT(2), 0), 1)
            .SetFG3(StartValue(.GetFG3(2), 0), 1)
        End With
    End Sub

    Private Function StartValue(ByVal iPotential As Short, ByVal iLess As Short) As Short
        StartValue = Int(iPotential * (55 - iLess + RecruitRandom.Next(0, 21)) / 100)
    End Function

    ''' <summary>
    ''' One year of development for a recruit who has already played (a junior college year):
    ''' every current rating (index 1) closes part of the gap to its potential (index 2). The part
    ''' grows with WorkEthic, from 15% at 0 to 35% at 100.
    ''' </summary>
    Private Sub age_ManualPlayer(ByVal r As clsRecruit)
        Dim dGrowth As Double

        With r
            dGrowth = 0.15 + .WorkEthic / 500
            .SetScoring(.GetScoring(1) + Int((.GetScoring(2) - .GetScoring(1)) * dGrowth), 1)
            .SetPassing(.GetPassing(1) + Int((.GetPassing(2) - .GetPassing(1)) * dGrowth), 1)
            .SetHandling(.GetHandling(1) + Int((.GetHandling(2) - .GetHandling(1)) * dGrowth), 1)
            .SetOReb(.GetOReb(1) + Int((.GetOReb(2) - .GetOReb(1)) * dGrowth), 1)
            .SetDReb(.GetDReb(1) + Int((.GetDReb(2) - .GetDReb(1)) * dGrowth), 1)
            .SetBlock(.GetBlock(1) + Int((.GetBlock(2) - .GetBlock(1)) * dGrowth), 1)
            .SetSteal(.GetSteal(1) + Int((.GetSteal(2) - .GetSteal(1)) * dGrowth), 1)
            .SetDefender(.GetDefender(1) + Int((.GetDefender(2) - .GetDefender(1)) * dGrowth), 1)
            .SetDiscipline(.GetDiscipline(1) + Int((.GetDiscipline(2) - .GetDiscipline(1)) * dGrowth), 1)
            .SetDrawFoul(.GetDrawFoul(1) + Int((.GetDrawFoul(2) - .GetDrawFoul(1)) * dGrowth), 1)
            .SetBballIQ(.GetBballIQ(1) + Int((.GetBballIQ(2) - .GetBballIQ(1)) * dGrowth), 1)
            .SetAthletic(.GetAthletic(1) + Int((.GetAthletic(2) - .GetAthletic(1)) * dGrowth), 1)
            .SetFGD(.GetFGD(1) + Int((.GetFGD(2) - .GetFGD(1)) * dGrowth), 1)
            .SetFGI(.GetFGI(1) + Int((.GetFGI(2) - .GetFGI(1)) * dGrowth), 1)
            .SetFGJ(.GetFGJ(1) + Int((.GetFGJ(2) - .GetFGJ(1)) * dGrowth), 1)
            .SetFT(.GetFT(1) + Int((.GetFT(2) - .GetFT(1)) * dGrowth), 1)
            .SetFG3(.GetFG3(1) + Int((.GetFG3(2) - .GetFG3(1)) * dGrowth), 1)
        End With
    End Sub

End Module
