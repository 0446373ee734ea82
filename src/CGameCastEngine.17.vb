' Runs post-game player morale and records tournament champions. PostGameSystem walks both sides'
' rosters using the final GameClock score and each player's SecondsPlayed. It changes the players'
' AttitudeT and AttitudeC values in PlayerList. When a losing bench player sulks, it may also
' write an incident email into the human coach's save database. A second pass then clamps both
' attitude values into 1 to 100 for every rostered player. TournamentResult appends a single row
' to the Champions table of the working save.
Option Strict Off
Option Explicit On

Imports DAO

Partial Public Class CGameCastEngine


    ''' <summary>
    ''' The result depends on the final scores and SecondsPlayed, so both must already be complete
    ''' when this runs. Side 0 is always judged against ScoreHome and side 1 against ScoreAway.
    ''' </summary>
    Private Sub PostGameSystem()

        Dim UnhappyPlayer As Boolean
        Dim DB As Database
        Dim rst As Recordset
        ' PlayForTime is measured in seconds, because it is compared directly with SecondsPlayed.
        Dim PlayForTime As Short
        Dim X As Short
        Dim AttitudeEffect As Short
        Dim GamePer As Short
        Dim LineNum As Short

        ' TestNum is a random roll from 1 to 200. TestNum2 is the combined Personality of the two
        ' players involved.
        Dim TestNum As Short
        Dim TestNum2 As Short

        ' X is the side index and LineNum is the roster line, which starts at 1.
        For X = 0 To 1
            For LineNum = 1 To teams(X).NumPlayers
                With PlayerList.Item(rosterPlayers(X, LineNum).PlayerID)
                    ' Players with fewer than 200 Credits skip every attitude change here, though
                    ' the clamp pass below still touches them.
                    If .Credits >= 200 Then
                        'Unhappy/Happy Players (winning/losing team)
                        If .PlayingTime >= 80 Then
                            ' PlayingTime bands map to expected seconds on the floor. For example,
                            ' PlayingTime 65 falls in the 60 to 79 band and gives 1200 seconds.
                            ' Below 20, the result is 0, which SecondsPlayed can never fall short
                            ' of.
                            PlayForTime = 1800
                        ElseIf .PlayingTime >= 60 And .PlayingTime < 80 Then
                            PlayForTime = 1200
                        ElseIf .PlayingTime >= 40 And .PlayingTime < 60 Then
                            PlayForTime = 600
                        ElseIf .PlayingTime >= 20 And .PlayingTime < 40 Then
                            PlayForTime = 300
                        Else
                            PlayForTime = 0
                        End If

                        'If the player is injured then they probably won't be in the mood to gloat.
                        If .InjuryID > 0 Then PlayForTime = 0

                        ' UnhappyPlayer must be reset for each player, because it is reused across
                        ' the loop.
                        UnhappyPlayer = False
                        Select Case X
                            Case Is = 0
                                ' A strict less-than means a tie never makes a player unhappy.
                                ' Only a loss combined with fewer seconds than expected does.
                                If GameClock.ScoreHome < GameClock.ScoreAway Then
                                    If rosterPlayerStats(X, LineNum).SecondsPlayed < PlayForTime Then
                                        UnhappyPlayer = True
                                    End If
                                End If
                            Case Else
                                If GameClock.ScoreAway < GameClock.ScoreHome Then
                                    If rosterPlayerStats(X, LineNum).SecondsPlayed < PlayForTime Then
                                        UnhappyPlayer = True
                                    End If
                                End If
                        End Select

                        'If its your starting player then there is less chance of an incident.
                        If UnhappyPlayer Then
                            ' The player returned by GetSubMatrix for this position with index 1
                            ' is exempt, so only other players at that position can cause an
                            ' incident.
                            If rosterPlayers(X, LineNum).PlayerID <> TeamList.Item(teams(X).TeamID).GetSubMatrix(rosterPlayers(X, LineNum).Position, 1) Then

                                'If you were candidates for the same position.
                                If .Destiny = PlayerList.Item(TeamList.Item(teams(X).TeamID).GetSubMatrix(rosterPlayers(X, LineNum).Position, 1)).Destiny Then
                                    ' Worked example: an AttitudeT of 80 becomes Int(74.4) - 10 =
                                    ' 64 for the complainer. The other player drops to 74 without
                                    ' the extra 10. Values at or below 0 are lifted to 1 by the
                                    ' clamp pass.
                                    .AttitudeT = Int(.AttitudeT * 0.93) - 10
                                    PlayerList.Item(TeamList.Item(teams(X).TeamID).GetSubMatrix(rosterPlayers(X, LineNum).Position, 1)).AttitudeT = Int(PlayerList.Item(TeamList.Item(teams(X).TeamID).GetSubMatrix(rosterPlayers(X, LineNum).Position, 1)).AttitudeT * 0.93)

                                    ' Mail is only written when the team is human-owned and coach
                                    ' 1 is human. The save file is located by that coach's first
                                    ' and last name under the saves folder.
                                    If TeamList.Item(teams(X).TeamID).HumanOwned And CoachList.Item(TeamList.Item(teams(X).TeamID).GetCoachID(1)).IsHuman Then
                                        Dim DBName As String = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(teams(X).TeamID).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(teams(X).TeamID).GetCoachID(1)).GetLastName & ".coa"

                                        DB = DAODBEngine_definst.OpenDatabase(DBName, True, False, ";pwd=<password>")
                                        rst = DB.OpenRecordset("Emails")
                                        rst.AddNew()
                                        ' The message is signed with coach 2's last name and
                                        ' addressed through coach 1's ID and TeamID.
                                        rst.Fields("From").Value = "Coach " & CoachList.Item(TeamList.Item(teams(X).TeamID).GetCoachID(2)).GetLastName
                                        rst.Fields("Subject").Value = "Post Game Incident Report"
                                        rst.Fields("Message").Value = "Coach - I think you need to know about something that happened after you left the locker room. Apparently " & .GetFirstName & " " & .GetLastName & " started yelling at " & PlayerList.Item(TeamList.Item(teams(X).TeamID).GetSubMatrix(rosterPlayers(X, LineNum).Position, 1)).GetFirstName & " " & PlayerList.Item(TeamList.Item(teams(X).TeamID).GetSubMatrix(rosterPlayers(X, LineNum).Position, 1)).GetLastName & ". He accused him of costing us this game and claimed he could do a far better job if given the chance. I'll leave it up to you to handle this one but be careful, this probably won't be the only instance like this."
                                        rst.Fields("Day").Value = League.GameDate
                                        rst.Fields("CoachID").Value = TeamList.Item(teams(X).TeamID).GetCoachID(1)
                                        rst.Fields("ActionNeeded").Value = 0
                                        rst.Fields("ActionTaken").Value = 0
                                        rst.Fields("Read").Value = 0
                                        rst.Fields("Player").Value = 0
                                        rst.Fields("TeamID").Value = CoachList.Item(TeamList.Item(teams(X).TeamID).GetCoachID(1)).TeamID
                                        rst.Fields("Type").Value = "incident3"
                                        ' Update commits the new row. The recordset is closed
                                        ' before the database that owns it.
                                        rst.Update()
                                        rst.Close()
                                        DB.Close()
                                        ' The sound only plays when the mailed coach is the one
                                        ' currently loaded.
                                        If CoachList.Item(TeamList.Item(teams(X).TeamID).GetCoachID(1)).CoachID = League.CoachLoaded Then
                                            modAudio.PlayNonLoopSound(True, "\audio\interface\email.wav")
                                        End If
                                    End If

                                Else
                                    'If you weren't candidates for the same position then the other player will need to kiss your ass.
                                    TestNum2 = .Personality + PlayerList.Item(TeamList.Item(teams(X).TeamID).GetSubMatrix(rosterPlayers(X, LineNum).Position, 1)).Personality
                                    TestNum = Int(Rnd() * 200) + 1

                                    ' The roll must beat TestNum2 + 100. With a combined
                                    ' Personality of 60, only rolls from 161 to 200 qualify,
                                    ' giving 40 in 200 or 20%. A combined Personality of 100 or
                                    ' more can never trigger it.
                                    If TestNum > TestNum2 + 100 Then
                                        ' In this case only the complaining player loses
                                        ' AttitudeT, and there is no extra 10-point penalty.
                                        .AttitudeT = Int(.AttitudeT * 0.93)

                                        If TeamList.Item(teams(X).TeamID).HumanOwned And CoachList.Item(TeamList.Item(teams(X).TeamID).GetCoachID(1)).IsHuman Then
                                            Dim DBName As String = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(teams(X).TeamID).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(teams(X).TeamID).GetCoachID(1)).GetLastName & ".coa"

                                            DB = DAODBEngine_definst.OpenDatabase(DBName, True, False, ";pwd=<password>")
                                            rst = DB.OpenRecordset("Emails")
                                            rst.AddNew()
                                            rst.Fields("From").Value = "Coach " & CoachList.Item(TeamList.Item(teams(X).TeamID).GetCoachID(2)).GetLastName
                                            rst.Fields("Subject").Value = "Post Game Incident Report"
                                            rst.Fields("Message").Value = "Coach - I think you need to know about something that happened after you left the locker room. A couple of the guys came to me and said that " & .GetFirstName & " " & .GetLastName & " was mouthing off about " & PlayerList.Item(TeamList.Item(teams(X).TeamID).GetSubMatrix(rosterPlayers(X, LineNum).Position, 1)).GetFirstName & " " & PlayerList.Item(TeamList.Item(teams(X).TeamID).GetSubMatrix(rosterPlayers(X, LineNum).Position, 1)).GetLastName & ". He was saying the usual stuff about how you don't like him and we would be so much better if you played him instead. I'll leave it up to you to handle this one but be careful, this probably won't be the only instance like this."
                                            rst.Fields("Day").Value = League.GameDate
                                            rst.Fields("CoachID").Value = TeamList.Item(teams(X).TeamID).GetCoachID(1)
                                            rst.Fields("ActionNeeded").Value = 0
                                            rst.Fields("ActionTaken").Value = 0
                                            rst.Fields("Read").Value = 0
                                            rst.Fields("Player").Value = 0
                                            rst.Fields("TeamID").Value = CoachList.Item(TeamList.Item(teams(X).TeamID).GetCoachID(1)).TeamID
                                            rst.Fields("Type").Value = "incident3"
                                            rst.Update()
                                            rst.Close()
                                            DB.Close()
                                            If CoachList.Item(TeamList.Item(teams(X).TeamID).GetCoachID(1)).CoachID = League.CoachLoaded Then
                                                modAudio.PlayNonLoopSound(True, "\audio\interface\email.wav")
                                            End If
                                        End If

                                    End If
                                End If
                            End If
                        End If

                        'Immediate effect (Play for more time/less time)
                        AttitudeEffect = 0
                        ' Injured players get no immediate effect, so AttitudeEffect stays 0.
                        If .InjuryID = 0 Then
                            Select Case X
                                Case Is = 0
                                    If GameClock.ScoreHome > GameClock.ScoreAway Then
                                        ' A winner who played enough gains 1 or 2, but only while
                                        ' AttitudeC is below 100.
                                        If rosterPlayerStats(X, LineNum).SecondsPlayed >= PlayForTime And .AttitudeC < 100 Then
                                            AttitudeEffect = Int(Rnd() * 2) + 1
                                        ElseIf rosterPlayerStats(X, LineNum).SecondsPlayed < PlayForTime Then
                                            ' A winner who played too little gets -1 or 0 here,
                                            ' with no floor check on AttitudeC.
                                            AttitudeEffect = Int(Rnd() * 2) - 1
                                        End If
                                    Else
                                        If rosterPlayerStats(X, LineNum).SecondsPlayed < PlayForTime And .AttitudeC > 0 Then
                                            ' A loser who played too little gets -2 or -1. Both
                                            ' loss branches need AttitudeC above 0.
                                            AttitudeEffect = Int(Rnd() * 2) - 2
                                        ElseIf rosterPlayerStats(X, LineNum).SecondsPlayed >= PlayForTime And .AttitudeC > 0 Then
                                            ' A loser who played enough gets -1 or 0.
                                            AttitudeEffect = Int(Rnd() * 2) - 1
                                        End If
                                    End If

                                ' This mirrors the home case with the scores swapped, so side 1
                                ' wins when ScoreAway is higher.
                                Case Else
                                    If GameClock.ScoreAway > GameClock.ScoreHome Then
                                        If rosterPlayerStats(X, LineNum).SecondsPlayed >= PlayForTime And .AttitudeC < 100 Then
                                            AttitudeEffect = Int(Rnd() * 2) + 1
                                        ElseIf rosterPlayerStats(X, LineNum).SecondsPlayed < PlayForTime Then
                                            AttitudeEffect = Int(Rnd() * 2) - 1
                                        End If
                                    Else
                                        If rosterPlayerStats(X, LineNum).SecondsPlayed < PlayForTime And .AttitudeC > 0 Then
                                            AttitudeEffect = Int(Rnd() * 2) - 2
                                        ElseIf rosterPlayerStats(X, LineNum).SecondsPlayed >= PlayForTime And .AttitudeC > 0 Then
                                            AttitudeEffect = Int(Rnd() * 2) - 1
                                        End If
                                    End If
                            End Select
                        End If

                        'Chance of making victory/defeat permanent
                        GamePer = Int(Rnd() * 100) + 1
                        ' Only the first matching Personality band is checked, and each higher
                        ' band needs a higher roll. Personality 85 needs a GamePer of 70 or more
                        ' (31%). Personality 50 needs 45 or more (56%). Personality 10 needs 20 or
                        ' more (81%). A negative Personality matches no band, so the loss is never
                        ' applied.
                        If AttitudeEffect < 0 Then
                            If .Personality >= 80 And GamePer >= 70 Then
                                .AttitudeC = .AttitudeC + AttitudeEffect
                            ElseIf .Personality >= 60 And GamePer >= 60 Then
                                .AttitudeC = .AttitudeC + AttitudeEffect
                            ElseIf .Personality >= 40 And GamePer >= 45 Then
                                .AttitudeC = .AttitudeC + AttitudeEffect
                            ElseIf .Personality >= 20 And GamePer >= 30 Then
                                .AttitudeC = .AttitudeC + AttitudeEffect
                            ElseIf .Personality >= 0 And GamePer >= 20 Then
                                .AttitudeC = .AttitudeC + AttitudeEffect
                            End If
                        Else
                            ' Zero and positive effects are always applied, with no roll.
                            .AttitudeC = .AttitudeC + AttitudeEffect
                        End If
                    End If
                End With
            Next
        Next

        'Check for max/min attitudes
        For X = 0 To 1
            For LineNum = 1 To teams(X).NumPlayers

                If PlayerList.Item(rosterPlayers(X, LineNum).PlayerID).AttitudeT > 100 Then
                    PlayerList.Item(rosterPlayers(X, LineNum).PlayerID).AttitudeT = 100
                ElseIf PlayerList.Item(rosterPlayers(X, LineNum).PlayerID).AttitudeT <= 0 Then
                    PlayerList.Item(rosterPlayers(X, LineNum).PlayerID).AttitudeT = 1
                End If

                If PlayerList.Item(rosterPlayers(X, LineNum).PlayerID).AttitudeC > 100 Then
                    PlayerList.Item(rosterPlayers(X, LineNum).PlayerID).AttitudeC = 100
                ElseIf PlayerList.Item(rosterPlayers(X, LineNum).PlayerID).AttitudeC <= 0 Then
                    PlayerList.Item(rosterPlayers(X, LineNum).PlayerID).AttitudeC = 1
                End If

            Next
        Next

    End Sub

    ''' <summary>
    ''' Appends one championship row for the current League.SeasonID. There is no check for an
    ''' existing row, so calling it twice records the result twice.
    ''' </summary>
    Private Sub TournamentResult(ByVal WinnerID As Short, ByVal LoserID As Short, ByVal TournID As Short, ByVal WinScore As Short, ByVal LosingScore As Short)

        Dim DB As Database
        Dim rst As Recordset

        ' The working save is opened with exclusive set to True and read-only set to False, so the
        ' Champions table can be written.
        DB = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, False)
        rst = DB.OpenRecordset("Champions")

        rst.AddNew()
        rst.Fields("SeasonID").Value = League.SeasonID
        rst.Fields("ChampID").Value = WinnerID
        ' The winner's school and mascot are stored in separate fields.
        rst.Fields("ChampSchool").Value = TeamList.Item(WinnerID).GetSchoolName
        rst.Fields("ChampMascot").Value = TeamList.Item(WinnerID).GetMascotName
        ' The loser's school and mascot are joined with a space into a single field.
        rst.Fields("Loser").Value = TeamList.Item(LoserID).GetSchoolName & " " & TeamList.Item(LoserID).GetMascotName
        rst.Fields("ChampScore").Value = WinScore
        rst.Fields("LoserScore").Value = LosingScore
        rst.Fields("TournID").Value = TournID
        rst.Update()

        rst.Close()
        DB.Close()

    End Sub

End Class
