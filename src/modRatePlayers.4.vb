Option Strict Off
Option Explicit On

Imports DAO

Partial Module modRatePlayers

    ''' <summary>
    ''' The staff of team iTeamID scouts the players of team iOppTeamID (its own team when both are
    ''' the same). Each player's ScoutedCredits(1) and ScoutedPotential(1) are his Credits and
    ''' CreditsPot as the staff sees them: the error shrinks as the staff's best Scouting rises.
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

        If HumanCoach Is Nothing Then Exit Sub

        RatePlayer(iPlayerID, iScouting * 12)
        db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\" & HumanCoach.GetFirstName() & " " & HumanCoach.GetLastName() & ".coa")
        rs = db.OpenRecordset("SELECT * FROM Scouted WHERE PlayerID = " & iPlayerID)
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

End Module
