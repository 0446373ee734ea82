Option Strict Off
Option Explicit On

Imports DAO

Partial Module modRatePlayers

    ''' <summary>
    ''' The staff of team iTeamID scouts the players of team iOppTeamID (its own team when both are
    ''' the same). Each player's ScoutedCredits(1) and ScoutedPotential(1) are his Credits and
    ''' CreditsPot as the staff sees them: the error shrinks as the staff's best Scouting rises.
    ''' His skills' slots 3 and 4, read by the roster, the player card and the search, are slots 1
    ''' and 2 as the staff sees them (StaffRatingError).
    ''' When a human coach leads team iTeamID, the strengths and weaknesses found are written to
    ''' the Scouted table of his coach file.
    ''' </summary>
    Public Sub RatePlayers(ByVal iTeamID As Short, ByVal iOppTeamID As Short)
        Dim k As Short
        For k = 1 To TeamList.Item(iOppTeamID).NumPlayers
            If TeamList.Item(iOppTeamID).GetCurrentPlayers(k) > 0 Then
                RateIndivPlayer(iTeamID, TeamList.Item(iOppTeamID).GetCurrentPlayers(k))
            End If
        Next k
    End Sub

    ''' <summary>
    ''' RatePlayers for one player, iPlayerID, seen by the staff of team iTeamID.
    ''' </summary>
    Public Sub RateIndivPlayer(ByVal iTeamID As Short, ByVal iPlayerID As Short)
        Dim c As Short
        Dim iScouting As Short
        Dim dError As Double
        Dim iRatingError As Short
        Dim HumanCoach As clsCoach
        Dim db As Database
        Dim rs As Recordset

        iScouting = 0
        HumanCoach = Nothing
        For c = 1 To CoachList.Count
            If CoachList.Item(c).TeamID = iTeamID Then
                If CoachList.Item(c).GetScouting(1) > iScouting Then iScouting = CoachList.Item(c).GetScouting(1)
                If CoachList.Item(c).IsHuman Then HumanCoach = CoachList.Item(c)
            End If
        Next c

        ' A staff scouting 100 sees the true values; one scouting 0 can be off by 30 percent.
        dError = (100 - iScouting) / 100 * 0.3
        With PlayerList.Item(iPlayerID)
            .SetScoutedCredits(Int(.Credits * (1 + (Rnd() * 2 - 1) * dError)), 1)
            .SetScoutedPotential(Int(.CreditsPot * (1 + (Rnd() * 2 - 1) * dError)), 1)
        End With

        ' The ratings the screens show, slot 3 current and slot 4 potential, are the true ones
        ' (slots 1 and 2) moved by one error of the staff, on the league's 1-10 or 1-100 scale.
        iRatingError = StaffRatingError(iTeamID)
        With PlayerList.Item(iPlayerID)
            .SetFGD(SeenRating(.GetFGD(1), iRatingError), 3)
            .SetFGD(SeenRating(.GetFGD(2), iRatingError), 4)
            .SetFGI(SeenRating(.GetFGI(1), iRatingError), 3)
            .SetFGI(SeenRating(.GetFGI(2), iRatingError), 4)
            .SetFGJ(SeenRating(.GetFGJ(1), iRatingError), 3)
            .SetFGJ(SeenRating(.GetFGJ(2), iRatingError), 4)
            .SetFT(SeenRating(.GetFT(1), iRatingError), 3)
            .SetFT(SeenRating(.GetFT(2), iRatingError), 4)
            .SetFG3(SeenRating(.GetFG3(1), iRatingError), 3)
            .SetFG3(SeenRating(.GetFG3(2), iRatingError), 4)
            .SetScoring(SeenRating(.GetScoring(1), iRatingError), 3)
            .SetScoring(SeenRating(.GetScoring(2), iRatingError), 4)
            .SetPassing(SeenRating(.GetPassing(1), iRatingError), 3)
            .SetPassing(SeenRating(.GetPassing(2), iRatingError), 4)
            .SetHandling(SeenRating(.GetHandling(1), iRatingError), 3)
            .SetHandling(SeenRating(.GetHandling(2), iRatingError), 4)
            .SetOReb(SeenRating(.GetOReb(1), iRatingError), 3)
            .SetOReb(SeenRating(.GetOReb(2), iRatingError), 4)
            .SetDReb(SeenRating(.GetDReb(1), iRatingError), 3)
            .SetDReb(SeenRating(.GetDReb(2), iRatingError), 4)
            .SetBlock(SeenRating(.GetBlock(1), iRatingError), 3)
            .SetBlock(SeenRating(.GetBlock(2), iRatingError), 4)
            .SetSteal(SeenRating(.GetSteal(1), iRatingError), 3)
            .SetSteal(SeenRating(.GetSteal(2), iRatingError), 4)
            .SetDefender(SeenRating(.GetDefender(1), iRatingError), 3)
            .SetDefender(SeenRating(.GetDefender(2), iRatingError), 4)
            .SetDiscipline(SeenRating(.GetDiscipline(1), iRatingError), 3)
            .SetDiscipline(SeenRating(.GetDiscipline(2), iRatingError), 4)
            .SetDrawFoul(SeenRating(.GetDrawFoul(1), iRatingError), 3)
            .SetDrawFoul(SeenRating(.GetDrawFoul(2), iRatingError), 4)
            .SetBballIQ(SeenRating(.GetBballIQ(1), iRatingError), 3)
            .SetBballIQ(SeenRating(.GetBballIQ(2), iRatingError), 4)
            .SetAthletic(SeenRating(.GetAthletic(1), iRatingError), 3)
            .SetAthletic(SeenRating(.GetAthletic(2), iRatingError), 4)
        End With

        If HumanCoach Is Nothing Then Exit Sub

        RatePlayer(iPlayerID, iScouting * 12)
        db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\" & HumanCoach.GetFirstName() & " " & HumanCoach.GetLastName() & ".coa")
        Dim qd As QueryDef = db.CreateQueryDef("", "PARAMETERS pPlayer Long; SELECT * FROM Scouted WHERE PlayerID = pPlayer")
        qd.Parameters("pPlayer").Value = iPlayerID
        rs = qd.OpenRecordset()
        If rs.EOF Then
            rs.AddNew()
            rs.Fields("PlayerID").Value = iPlayerID
        Else
            rs.Edit()
        End If
        rs.Fields("Strengths").Value = sStrength
        rs.Fields("Weaknesses").Value = sWeakness
        rs.Update()
        rs.Close()
        db.Close()
    End Sub

    ''' <summary>
    ''' One rating error of team iTeamID's staff, rolled as RateRecruit rolls it when the full staff
    ''' rates a recruit: each of the four coaches rolls 1 to 100, his Scouting sets the rolls that
    ''' err (-10..9 at 80 and up, out to -25..24 below 20), and the errors count by 0.5, 0.25,
    ''' 0.15 and 0.1 from the head coach down. An empty coach's chair adds nothing.
    ''' </summary>
    Private Function StaffRatingError(ByVal iTeamID As Short) As Short
        Dim r As Short
        Dim iCoach As Short
        Dim iLow As Short
        Dim iHigh As Short
        Dim iRoll As Short
        Dim iError As Short
        Dim dWeight() As Double = {0, 0.5, 0.25, 0.15, 0.1}

        StaffRatingError = 0
        For r = 1 To 4
            iCoach = TeamList.Item(iTeamID).GetCoachID(r)
            If iCoach > 0 Then
                Select Case CoachList.Item(iCoach).GetScouting(1)
                    Case Is >= 80 : iLow = 10 : iHigh = 90
                    Case Is >= 60 : iLow = 12 : iHigh = 87
                    Case Is >= 40 : iLow = 17 : iHigh = 82
                    Case Is >= 20 : iLow = 20 : iHigh = 80
                    Case Else : iLow = 25 : iHigh = 75
                End Select
                iRoll = CShort(Int(Rnd() * 100) + 1)
                If iRoll <= iLow Then
                    iError = -iRoll
                ElseIf iRoll > iHigh Then
                    iError = 100 - iRoll
                Else
                    iError = 0
                End If
                StaffRatingError = StaffRatingError + Int(iError * dWeight(r))
            End If
        Next r
    End Function

    ''' <summary>
    ''' A true rating (0 to 100) moved by iError and held to 1..100, then put on the scale the
    ''' screens show: 1 to 10 in a league made with DisplayMode 0 (1-10 is 1, 91-100 is 10).
    ''' </summary>
    Private Function SeenRating(ByVal iTrue As Short, ByVal iError As Short) As Short
        SeenRating = iTrue + iError
        If SeenRating < 1 Then SeenRating = 1
        If SeenRating > 100 Then SeenRating = 100
        If League.DisplayMode = 0 Then SeenRating = CShort(Int((SeenRating + 9) / 10))
    End Function

End Module
