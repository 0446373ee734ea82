' Applies post-game attitude changes to every player in a finished game, and separately records
' tournament champions in the working save database. PostGameCoachingEffect walks both team slots,
' judging slot 0 by ScoreHome and slot 1 by ScoreAway. For each player with at least 200 Credits
' it turns PlayingTime into an expected number of seconds and compares that with seconds actually
' played. It then lowers AttitudeT for players who sat too long in a loss, and moves AttitudeC
' according to the result. Some incidents also add a row to the human coach's Emails table, and a
' final pass keeps both attitudes of every listed player between 1 and 100.
Option Strict Off
Option Explicit On

Partial Public Class CSimEngine


    ''' <summary>
    ''' Reads the final scores from GameStatus and each player's SecondsPlayed from GamePlayerStats,
    ''' and changes the PlayerList entries in place. It therefore belongs after those values are
    ''' final, and a second call on the same game would apply every change again.
    ''' </summary>
    Private Sub PostGameCoachingEffect()
        Dim hTeam As Short
        Dim h As Short
        Dim k As Short
        Dim RatingComponent As Short
        Dim CoachingModifier As Short
        Dim bProb As Short
        Dim bHTeamPenalty As Boolean
        Dim db As DAO.Database
        Dim rs As DAO.Recordset
        Dim filename As String

        For hTeam = 0 To 1 'Do process once for each team.
            With GameTeams(hTeam)
                For h = 1 To .NumPlayers 'Cycle through players on team
                    With PlayerList.Item(GamePlayers(hTeam, h).PlayerID)
                        ' Players under 200 Credits skip all attitude logic here but are still
                        ' clamped by the second loop.
                        If .Credits >= 200 Then
                            If .PlayingTime >= 80 Then
                                ' Expected seconds come from PlayingTime buckets times 60, so
                                ' PlayingTime 65 gives 20 * 60 = 1200 seconds. Anything under 20
                                ' gives 0, which no SecondsPlayed can fall short of.
                                RatingComponent = 30 * 60
                            ElseIf .PlayingTime >= 60 And .PlayingTime < 80 Then 'plays 60 to 79
                                RatingComponent = 20 * 60
                            ElseIf .PlayingTime >= 40 And .PlayingTime < 60 Then 'plays 40 to 59
                                RatingComponent = 10 * 60
                            ElseIf .PlayingTime >= 20 And .PlayingTime < 40 Then 'plays 20 to 39
                                RatingComponent = 5 * 60
                            Else 'plays 0 to 19
                                RatingComponent = 0
                            End If

                            ' An injured player expects 0 seconds, so he is never penalised, and
                            ' the chemistry step below skips him as well.
                            If .InjuryID > 0 Then
                                RatingComponent = 0
                            End If

                            ' Check if the player played less than expected in a loss
                            bHTeamPenalty = False
                            ' The penalty needs a strict loss, so a tie never sets it. For
                            ' example, a 1200-second expectation with 900 seconds played in a loss
                            ' sets it.
                            If hTeam = 0 Then
                                If GameStatus.ScoreHome < GameStatus.ScoreAway Then
                                    If GamePlayerStats(hTeam, h).SecondsPlayed < RatingComponent Then
                                        bHTeamPenalty = True
                                    End If
                                End If
                            Else
                                If GameStatus.ScoreAway < GameStatus.ScoreHome Then
                                    If GamePlayerStats(hTeam, h).SecondsPlayed < RatingComponent Then
                                        bHTeamPenalty = True
                                    End If
                                End If
                            End If

                            If bHTeamPenalty = True Then
                                ' Applies only when this player is not the ID that GetSubMatrix
                                ' returns for his Position and slot 1. That returned ID is then
                                ' used as a PlayerList key, so it has to exist there.
                                If GamePlayers(hTeam, h).PlayerID <> TeamList.Item(GameTeams(hTeam).TeamID).GetSubMatrix(GamePlayers(hTeam, h).Position, 1) Then
                                    ' With equal Destiny the outcome is certain. AttitudeT 50
                                    ' becomes Int(46.5) - 10 = 36, the other player's 50 becomes
                                    ' 46, and an email may follow.
                                    If .Destiny = PlayerList.Item(TeamList.Item(GameTeams(hTeam).TeamID).GetSubMatrix(GamePlayers(hTeam, h).Position, 1)).Destiny Then
                                        .AttitudeT = Int(.AttitudeT * 0.93) - 10

                                        ' But the coach getting angry changes the starters attitude
                                        PlayerList.Item(TeamList.Item(GameTeams(hTeam).TeamID).GetSubMatrix(GamePlayers(hTeam, h).Position, 1)).AttitudeT = Int(PlayerList.Item(TeamList.Item(GameTeams(hTeam).TeamID).GetSubMatrix(GamePlayers(hTeam, h).Position, 1)).AttitudeT * 0.93)

                                        ' Send coach an email
                                        If TeamList.Item(GameTeams(hTeam).TeamID).HumanOwned = True And CoachList.Item(TeamList.Item(GameTeams(hTeam).TeamID).GetCoachID(1)).IsHuman = True Then
                                            ' The mail goes into the coach's own save file, named
                                            ' from first and last name in the saves folder and
                                            ' opened exclusive and writable. Names must therefore
                                            ' form a valid file name, and the file must not
                                            ' already be open.
                                            filename = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(GameTeams(hTeam).TeamID).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(GameTeams(hTeam).TeamID).GetCoachID(1)).GetLastName & ".coa"
                                            db = DAODBEngine_definst.OpenDatabase(filename, True, False, ";pwd=YOUR_DB_PASSWORD")
                                            rs = db.OpenRecordset("Emails")
                                            rs.AddNew()
                                            ' The sender line uses the coach from GetCoachID(2),
                                            ' while the row is addressed to GetCoachID(1).
                                            rs.Fields("From").Value = "Coach " & CoachList.Item(TeamList.Item(GameTeams(hTeam).TeamID).GetCoachID(2)).GetLastName
                                            rs.Fields("Subject").Value = "Post Game Incident Report"
                                            rs.Fields("Message").Value = "Coach - I think you need to know about something that happened after you left the locker room. Apparently " & .GetFirstName & " " & .GetLastName & " started yelling at " & PlayerList.Item(TeamList.Item(GameTeams(hTeam).TeamID).GetSubMatrix(GamePlayers(hTeam, h).Position, 1)).GetFirstName & " " & PlayerList.Item(TeamList.Item(GameTeams(hTeam).TeamID).GetSubMatrix(GamePlayers(hTeam, h).Position, 1)).GetLastName & ". He accused him of costing us this game and claimed he could do a far better job if given the chance. I'll leave it up to you to handle this one but be careful, this probably won't be the only instance like this."
                                            rs.Fields("Day").Value = League.GameDate
                                            rs.Fields("CoachID").Value = TeamList.Item(GameTeams(hTeam).TeamID).GetCoachID(1)
                                            rs.Fields("ActionNeeded").Value = 0
                                            rs.Fields("ActionTaken").Value = 0
                                            rs.Fields("Read").Value = 0
                                            rs.Fields("Player").Value = 0
                                            rs.Fields("TeamID").Value = CoachList.Item(TeamList.Item(GameTeams(hTeam).TeamID).GetCoachID(1)).TeamID
                                            ' Both incident branches write the same Subject and
                                            ' Type, so only Message tells the two kinds of row
                                            ' apart.
                                            rs.Fields("Type").Value = "incident3"
                                            rs.Update()
                                            rs.Close()
                                            db.Close()
                                            ' The row is written for any human coach, but the
                                            ' sound plays only for the coach currently loaded.
                                            If CoachList.Item(TeamList.Item(GameTeams(hTeam).TeamID).GetCoachID(1)).CoachID = League.CoachLoaded Then
                                                PlayNonLoopSound(True, "\audio\interface\email.wav")
                                            End If
                                        End If
                                    Else
                                        ' Random path. The sum of both personalities sets the bar,
                                        ' and bProb runs from 1 to 200. With 30 + 40 = 70 the
                                        ' incident needs 171 to 200, a 30 in 200 chance, and a sum
                                        ' of 100 or more never triggers it.
                                        CoachingModifier = .Personality + PlayerList.Item(TeamList.Item(GameTeams(hTeam).TeamID).GetSubMatrix(GamePlayers(hTeam, h).Position, 1)).Personality
                                        bProb = Int(Rnd() * 200) + 1
                                        If bProb > CoachingModifier + 100 Then
                                            ' Here only this player loses 7% of AttitudeT, without
                                            ' the extra 10, and the other player is untouched.
                                            .AttitudeT = Int(.AttitudeT * 0.93)
                                            ' Send coach an email
                                            If TeamList.Item(GameTeams(hTeam).TeamID).HumanOwned = True And CoachList.Item(TeamList.Item(GameTeams(hTeam).TeamID).GetCoachID(1)).IsHuman = True Then
                                                filename = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(GameTeams(hTeam).TeamID).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(GameTeams(hTeam).TeamID).GetCoachID(1)).GetLastName & ".coa"
                                                db = DAODBEngine_definst.OpenDatabase(filename, True, False, ";pwd=YOUR_DB_PASSWORD")
                                                rs = db.OpenRecordset("Emails")
                                                rs.AddNew()
                                                rs.Fields("From").Value = "Coach " & CoachList.Item(TeamList.Item(GameTeams(hTeam).TeamID).GetCoachID(2)).GetLastName
                                                rs.Fields("Subject").Value = "Post Game Incident Report"
                                                rs.Fields("Message").Value = "Coach - I think you need to know about something that happened after you left the locker room. A couple of the guys came to me and said that " & .GetFirstName & " " & .GetLastName & " was mouthing off about " & PlayerList.Item(TeamList.Item(GameTeams(hTeam).TeamID).GetSubMatrix(GamePlayers(hTeam, h).Position, 1)).GetFirstName & " " & PlayerList.Item(TeamList.Item(GameTeams(hTeam).TeamID).GetSubMatrix(GamePlayers(hTeam, h).Position, 1)).GetLastName & ". He was saying the usual stuff about how you don't like him and we would be so much better if you played him instead. I'll leave it up to you to handle this one but be careful, this probably won't be the only instance like this."
                                                rs.Fields("Day").Value = League.GameDate
                                                rs.Fields("CoachID").Value = TeamList.Item(GameTeams(hTeam).TeamID).GetCoachID(1)
                                                rs.Fields("ActionNeeded").Value = 0
                                                rs.Fields("ActionTaken").Value = 0
                                                rs.Fields("Read").Value = 0
                                                rs.Fields("Player").Value = 0
                                                rs.Fields("TeamID").Value = CoachList.Item(TeamList.Item(GameTeams(hTeam).TeamID).GetCoachID(1)).TeamID
                                                rs.Fields("Type").Value = "incident3"
                                                rs.Update()
                                                rs.Close()
                                                db.Close()
                                                If CoachList.Item(TeamList.Item(GameTeams(hTeam).TeamID).GetCoachID(1)).CoachID = League.CoachLoaded Then
                                                    PlayNonLoopSound(True, "\audio\interface\email.wav")
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If

                            ' Calculate Chemistry
                            Dim cb As Short
                            ' A local declared inside a loop body keeps its value between
                            ' iterations in VB. This reset stops a player who matches no branch
                            ' below from inheriting the previous player's change.
                            cb = 0
                            If .InjuryID = 0 Then
                                If hTeam = 0 Then
                                    ' A tie falls into the Else branch, so chemistry treats it
                                    ' like a loss, unlike the penalty check above.
                                    If GameStatus.ScoreHome > GameStatus.ScoreAway Then
                                        ' A winner who played enough but already has AttitudeC 100
                                        ' or more matches neither condition and keeps cb at 0.
                                        If GamePlayerStats(hTeam, h).SecondsPlayed >= RatingComponent And .AttitudeC < 100 Then
                                            ' Int(Rnd() * 2) is 0 or 1. So a win with enough time
                                            ' gives +1 or +2, and a win with too little gives -1
                                            ' or 0. A loss with too little gives -2 or -1, and a
                                            ' loss with enough gives -1 or 0. Both loss cases are
                                            ' skipped once AttitudeC is 0 or below.
                                            cb = Int(Rnd() * 2) + 1
                                        ElseIf GamePlayerStats(hTeam, h).SecondsPlayed < RatingComponent Then
                                            cb = Int(Rnd() * 2) - 1
                                        End If
                                    Else
                                        If GamePlayerStats(hTeam, h).SecondsPlayed < RatingComponent And .AttitudeC > 0 Then
                                            cb = Int(Rnd() * 2) - 2
                                        ElseIf GamePlayerStats(hTeam, h).SecondsPlayed >= RatingComponent And .AttitudeC > 0 Then
                                            cb = Int(Rnd() * 2) - 1
                                        End If
                                    End If
                                Else
                                    ' Same rules for the away slot, judged by ScoreAway.
                                    If GameStatus.ScoreAway > GameStatus.ScoreHome Then
                                        If GamePlayerStats(hTeam, h).SecondsPlayed >= RatingComponent And .AttitudeC < 100 Then
                                            cb = Int(Rnd() * 2) + 1
                                        ElseIf GamePlayerStats(hTeam, h).SecondsPlayed < RatingComponent Then
                                            cb = Int(Rnd() * 2) - 1
                                        End If
                                    Else
                                        If GamePlayerStats(hTeam, h).SecondsPlayed < RatingComponent And .AttitudeC > 0 Then
                                            cb = Int(Rnd() * 2) - 2
                                        ElseIf GamePlayerStats(hTeam, h).SecondsPlayed >= RatingComponent And .AttitudeC > 0 Then
                                            cb = Int(Rnd() * 2) - 1
                                        End If
                                    End If
                                End If
                            End If

                            ' k runs from 1 to 100 and is drawn for every processed player, even
                            ' when cb is not negative.
                            k = Int(Rnd() * 100) + 1

                            ' Only drops pass through this Personality and k gate. A zero or
                            ' positive cb is added directly and may push AttitudeC past 100, which
                            ' the clamp below then corrects.
                            If cb < 0 Then
                                If .Personality >= 80 And k >= 70 Then
                                    .AttitudeC = .AttitudeC + cb
                                ElseIf .Personality >= 60 And k >= 60 Then
                                    .AttitudeC = .AttitudeC + cb
                                ElseIf .Personality >= 40 And k >= 45 Then
                                    .AttitudeC = .AttitudeC + cb
                                ElseIf .Personality >= 20 And k >= 30 Then
                                    .AttitudeC = .AttitudeC + cb
                                ElseIf .Personality >= 0 And k >= 20 Then
                                    .AttitudeC = .AttitudeC + cb
                                End If
                            Else
                                .AttitudeC = .AttitudeC + cb
                            End If
                        End If
                    End With
                Next h
            End With
        Next hTeam

        'Make sure the attitude values are still between 0 and 100
        For hTeam = 0 To 1
            With GameTeams(hTeam)
                For h = 1 To .NumPlayers
                    ' This pass covers every listed player on both teams, including those skipped
                    ' above. Values above 100 become 100, and values at or below 0 become 1, not
                    ' 0. For example, AttitudeT 8 hit by the certain penalty gives Int(7.44) - 10
                    ' = -3, which ends at 1.
                    If PlayerList.Item(GamePlayers(hTeam, h).PlayerID).AttitudeT > 100 Then
                        PlayerList.Item(GamePlayers(hTeam, h).PlayerID).AttitudeT = 100
                    ElseIf PlayerList.Item(GamePlayers(hTeam, h).PlayerID).AttitudeT <= 0 Then
                        PlayerList.Item(GamePlayers(hTeam, h).PlayerID).AttitudeT = 1
                    End If
                    If PlayerList.Item(GamePlayers(hTeam, h).PlayerID).AttitudeC > 100 Then
                        PlayerList.Item(GamePlayers(hTeam, h).PlayerID).AttitudeC = 100
                    ElseIf PlayerList.Item(GamePlayers(hTeam, h).PlayerID).AttitudeC <= 0 Then
                        PlayerList.Item(GamePlayers(hTeam, h).PlayerID).AttitudeC = 1
                    End If
                Next h
            End With
        Next hTeam
    End Sub

    ''' <summary>
    ''' Appends one Champions row to working.cbb for each call, with no check for an existing row
    ''' for the same season or tournament. ChampID and LoserID are used directly as TeamList keys.
    ''' </summary>
    Private Sub UpdateChampions(ByVal ChampID As Short, ByVal LoserID As Short, ByVal TournID As Short, ByVal ChampScore As Short, ByVal LoserScore As Short)
        Dim db As DAO.Database
        Dim rs As DAO.Recordset
        db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, False)
        rs = db.OpenRecordset("Champions")
        rs.AddNew()
        ' Uses the season currently held in League, so the row belongs to whatever season is
        ' active when this runs.
        rs.Fields("SeasonID").Value = League.SeasonID
        rs.Fields("ChampID").Value = ChampID
        rs.Fields("ChampSchool").Value = TeamList.Item(ChampID).GetSchoolName
        rs.Fields("ChampMascot").Value = TeamList.Item(ChampID).GetMascotName
        ' The loser is stored as one "School Mascot" string, while the champion's school and
        ' mascot go into separate fields.
        rs.Fields("Loser").Value = TeamList.Item(LoserID).GetSchoolName & " " & TeamList.Item(LoserID).GetMascotName
        rs.Fields("ChampScore").Value = ChampScore
        rs.Fields("LoserScore").Value = LoserScore
        rs.Fields("TournID").Value = TournID
        rs.Update()
        rs.Close()
        db.Close()
    End Sub

End Class
