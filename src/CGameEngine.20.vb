' Applies post-game morale effects to both teams' rosters and records tournament champions in the
' working save. PostGameCoachingEffect walks each roster once. For each player it sets a
' playing-time expectation from PlayingTime and compares it with the game's BoxScores and final
' score to adjust AttitudeT and AttitudeC. When a player on a losing team falls short of that
' expectation it can also write incident e-mails into a human coach's .coa save. A second pass
' then clamps both attitude values into the range 1 to 100. C2AA1 stands apart and appends one row
' to the Champions table of working.cbb.
Imports System.Runtime.InteropServices

Partial Public Class CGameEngine
    '    'MATRICES

    Private Sub PostGameCoachingEffect()
        ' expectedSeconds is the playing time a player needs to count as having played enough.
        ' Both the incident check and the AttitudeC adjustment compare BoxScores SecondsPlayed
        ' against it.
        Dim teamIndex As Short, playerIndex As Short, reactionRoll As Short, attitudeChange As Short, expectedSeconds As Short
        Dim personalityTotal As Short
        Dim didNotPlay As Boolean
        Dim db As DAO.Database
        Dim coachFile As String
        Dim rs As DAO.Recordset
        Dim roll As Short


        'Handle player attitude and injuries.
        For teamIndex = 0 To 1
            ' Index 0 is scored with Game.ScoreHome and index 1 with Game.ScoreAway, so 0 is the
            ' home side. Roster and box score rows are read from 1 up to NumPlayers.
            For playerIndex = 1 To Teams(teamIndex).NumPlayers


                ' Every change below is made through PlayerList.Item, so the attitude values
                ' persist on the player object and not on the per-game roster entry.
                With PlayerList.Item(TeamRosters(teamIndex, playerIndex).PlayerID)

                    ' Players with Credits below 200 get no attitude change here, though the
                    ' clamping pass further down still visits them.
                    If .Credits >= 200 Then

                        'How much time should each player have played?
                        If .PlayingTime >= 80 Then
                            ' PlayingTime is banded into expectations: 80 or more needs 1800
                            ' seconds, 60 to 79 needs 1200, 40 to 59 needs 600 and 20 to 39 needs
                            ' 300. Anything lower expects nothing. For example, PlayingTime 65
                            ' expects 1200 seconds.
                            expectedSeconds = 1800
                        ElseIf .PlayingTime >= 60 And .PlayingTime < 80 Then
                            expectedSeconds = 1200
                        ElseIf .PlayingTime >= 40 And .PlayingTime < 60 Then
                            expectedSeconds = 600
                        ElseIf .PlayingTime >= 20 And .PlayingTime < 40 Then
                            expectedSeconds = 300
                        Else
                            expectedSeconds = 0
                        End If

                        ' An injured player expects 0 seconds, so he can never fall short and
                        ' cannot trigger an incident.
                        If .InjuryID > 0 Then
                            expectedSeconds = 0
                        End If

                        'If the player "didn't play" then raise him and his competitor's attitude.
                        didNotPlay = False
                        ' Only a strict loss counts here; a tied score never sets didNotPlay for
                        ' either side.
                        If teamIndex = 0 Then
                            If Game.ScoreHome < Game.ScoreAway Then
                                If BoxScores(teamIndex, playerIndex).SecondsPlayed < expectedSeconds Then
                                    didNotPlay = True
                                End If
                            End If
                        Else
                            If Game.ScoreAway < Game.ScoreHome Then
                                If BoxScores(teamIndex, playerIndex).SecondsPlayed < expectedSeconds Then
                                    didNotPlay = True
                                End If
                            End If
                        End If

                        If didNotPlay = True Then
                            ' The player compared against is the ID in slot 1 of the team's
                            ' GetSubMatrix for this player's Position. If the player is that ID
                            ' himself, no incident happens.
                            If TeamRosters(teamIndex, playerIndex).PlayerID <> TeamList.Item(Teams(teamIndex).TeamID).GetSubMatrix(TeamRosters(teamIndex, playerIndex).Position, 1) Then

                                'Lower the player's attitude and the team's attitude toward him.
                                If .Destiny = PlayerList.Item(TeamList.Item(Teams(teamIndex).TeamID).GetSubMatrix(TeamRosters(teamIndex, playerIndex).Position, 1)).Destiny Then
                                    ' With matching Destiny, both players lose attitude, and the
                                    ' complaining player loses a further 10. For example,
                                    ' AttitudeT 50 becomes Int(46.5) - 10 = 36, and the other
                                    ' player's 50 becomes 46. Values at or below 0 are lifted to 1
                                    ' by the clamping pass.
                                    .AttitudeT = Int(.AttitudeT * 0.93) - 10
                                    PlayerList.Item(TeamList.Item(Teams(teamIndex).TeamID).GetSubMatrix(TeamRosters(teamIndex, playerIndex).Position, 1)).AttitudeT = Int(PlayerList.Item(TeamList.Item(Teams(teamIndex).TeamID).GetSubMatrix(TeamRosters(teamIndex, playerIndex).Position, 1)).AttitudeT * 0.93)

                                    'Send an E-Mail in this case if the team is human owned.
                                    If TeamList.Item(Teams(teamIndex).TeamID).HumanOwned And CoachList.Item(TeamList.Item(Teams(teamIndex).TeamID).GetCoachID(1)).IsHuman Then
                                        ' The e-mail is written only when the team is HumanOwned
                                        ' and its coach 1 IsHuman. The target save is named from
                                        ' that coach's first and last names under the saves
                                        ' folder.
                                        coachFile = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(Teams(teamIndex).TeamID).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(Teams(teamIndex).TeamID).GetCoachID(1)).GetLastName & ".coa"
                                        ' The .coa file is opened exclusively and writable, and it
                                        ' is closed again right after the single row is added, so
                                        ' each incident opens and closes the file once.
                                        db = DAODBEngine_definst.OpenDatabase(coachFile, True, False, ";pwd=YOUR_DB_PASSWORD")
                                        rs = db.OpenRecordset("Emails")
                                        rs.AddNew()
                                        ' The message is signed by coach 2's last name but filed
                                        ' under coach 1's CoachID and that coach's TeamID.
                                        rs.Fields("From").Value = "Coach " & CoachList.Item(TeamList.Item(Teams(teamIndex).TeamID).GetCoachID(2)).GetLastName
                                        rs.Fields("Subject").Value = "Post Game Incident Report"
                                        rs.Fields("Message").Value = "Coach - I think you need to know about something that happened after you left the locker room. Apparently " & .GetFirstName & " " & .GetLastName & " started yelling at " & PlayerList.Item(TeamList.Item(Teams(teamIndex).TeamID).GetSubMatrix(TeamRosters(teamIndex, playerIndex).Position, 1)).GetFirstName & " " & PlayerList.Item(TeamList.Item(Teams(teamIndex).TeamID).GetSubMatrix(TeamRosters(teamIndex, playerIndex).Position, 1)).GetLastName & ". He accused him of costing us this game and claimed he could do a far better job if given the chance. I'll leave it up to you to handle this one but be careful, this probably won't be the only instance like this."
                                        rs.Fields("Day").Value = League.GameDate
                                        rs.Fields("CoachID").Value = TeamList.Item(Teams(teamIndex).TeamID).GetCoachID(1)
                                        ' ActionNeeded, ActionTaken, Read and Player are all
                                        ' stored as 0, which leaves the new e-mail unread with no
                                        ' action attached. Type "incident3" is shared by both
                                        ' incident messages.
                                        rs.Fields("ActionNeeded").Value = 0
                                        rs.Fields("ActionTaken").Value = 0
                                        rs.Fields("Read").Value = 0
                                        rs.Fields("Player").Value = 0
                                        rs.Fields("TeamID").Value = CoachList.Item(TeamList.Item(Teams(teamIndex).TeamID).GetCoachID(1)).TeamID
                                        rs.Fields("Type").Value = "incident3"
                                        rs.Update()
                                        rs.Close()
                                        db.Close()
                                        'Play a sound if this is the user's team.
                                        If CoachList.Item(TeamList.Item(Teams(teamIndex).TeamID).GetCoachID(1)).CoachID = League.CoachLoaded Then
                                            ' The notification sound plays only when coach 1 is
                                            ' the coach currently loaded in League. E-mails for
                                            ' other human coaches are stored silently.
                                            PlayNonLoopSound(True, "\audio\interface\email.wav")
                                        End If
                                    End If

                                Else
                                    'It's a random chance whether the attitude gets lowered based on their competitor's personality.
                                    personalityTotal = .Personality + PlayerList.Item(TeamList.Item(Teams(teamIndex).TeamID).GetSubMatrix(TeamRosters(teamIndex, playerIndex).Position, 1)).Personality
                                    ' With Int(Rnd() * 200) + 1, roll takes a value from 1 to 200.
                                    roll = Int(Rnd() * 200) + 1

                                    ' A higher combined Personality makes the drop rarer. For
                                    ' example, personalities 30 and 40 total 70, so the roll must
                                    ' exceed 170, which is 30 of 200 outcomes (15%). A total of
                                    ' 100 or more can never be beaten.
                                    If roll > personalityTotal + 100 Then
                                        ' Unlike the matching-Destiny case, only the complaining
                                        ' player's AttitudeT drops here, by 7% rounded down, with
                                        ' no extra 10.
                                        .AttitudeT = Int(.AttitudeT * 0.93)

                                        'Send an E-Mail in this case if the team is human owned.
                                        If TeamList.Item(Teams(teamIndex).TeamID).HumanOwned And CoachList.Item(TeamList.Item(Teams(teamIndex).TeamID).GetCoachID(1)).IsHuman Then
                                            ' This writes the same kind of e-mail record as the
                                            ' matching-Destiny case, with different message text.
                                            coachFile = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(Teams(teamIndex).TeamID).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(Teams(teamIndex).TeamID).GetCoachID(1)).GetLastName & ".coa"
                                            db = DAODBEngine_definst.OpenDatabase(coachFile, True, False, ";pwd=YOUR_DB_PASSWORD")
                                            rs = db.OpenRecordset("Emails")
                                            rs.AddNew()
                                            rs.Fields("From").Value = "Coach " & CoachList.Item(TeamList.Item(Teams(teamIndex).TeamID).GetCoachID(2)).GetLastName
                                            rs.Fields("Subject").Value = "Post Game Incident Report"
                                            rs.Fields("Message").Value = "Coach - I think you need to know about something that happened after you left the locker room. A couple of the guys came to me and said that " & .GetFirstName & " " & .GetLastName & " was mouthing off about " & PlayerList.Item(TeamList.Item(Teams(teamIndex).TeamID).GetSubMatrix(TeamRosters(teamIndex, playerIndex).Position, 1)).GetFirstName & " " & PlayerList.Item(TeamList.Item(Teams(teamIndex).TeamID).GetSubMatrix(TeamRosters(teamIndex, playerIndex).Position, 1)).GetLastName & ". He was saying the usual stuff about how you don't like him and we would be so much better if you played him instead. I'll leave it up to you to handle this one but be careful, this probably won't be the only instance like this."
                                            rs.Fields("Day").Value = League.GameDate
                                            rs.Fields("CoachID").Value = TeamList.Item(Teams(teamIndex).TeamID).GetCoachID(1)
                                            rs.Fields("ActionNeeded").Value = 0
                                            rs.Fields("ActionTaken").Value = 0
                                            rs.Fields("Read").Value = 0
                                            rs.Fields("Player").Value = 0
                                            rs.Fields("TeamID").Value = CoachList.Item(TeamList.Item(Teams(teamIndex).TeamID).GetCoachID(1)).TeamID
                                            rs.Fields("Type").Value = "incident3"
                                            rs.Update()
                                            rs.Close()
                                            db.Close()
                                            'Play a sound if this is the user's team.
                                            If CoachList.Item(TeamList.Item(Teams(teamIndex).TeamID).GetCoachID(1)).CoachID = League.CoachLoaded Then
                                                PlayNonLoopSound(True, "\audio\interface\email.wav")
                                            End If
                                        End If

                                    End If

                                End If

                            End If

                        End If

                        'Raise/lower the player's current attitude.
                        attitudeChange = 0
                        ' Injured players are skipped, leaving attitudeChange at 0, so their
                        ' AttitudeC is unchanged.
                        If .InjuryID = 0 Then
                            If teamIndex = 0 Then
                                If Me.Game.ScoreHome > Me.Game.ScoreAway Then
                                    ' On a win, a player who met his expectation gains 1 or 2
                                    ' unless AttitudeC is already 100 or more. A player who fell
                                    ' short gets -1 or 0, because Int(Rnd() * 2) is either 0 or 1.
                                    If BoxScores(teamIndex, playerIndex).SecondsPlayed >= expectedSeconds And .AttitudeC < 100 Then
                                        attitudeChange = Int(Rnd() * 2) + 1    '1 - 2
                                    ElseIf BoxScores(teamIndex, playerIndex).SecondsPlayed < expectedSeconds Then
                                        attitudeChange = Int(Rnd() * 2) - 1    '(-1) - 0
                                    End If
                                Else
                                    ' On a loss or a tie, the branch runs only while AttitudeC is
                                    ' above 0. Falling short costs 1 or 2, and meeting the
                                    ' expectation costs 1 or nothing.
                                    If BoxScores(teamIndex, playerIndex).SecondsPlayed < expectedSeconds And .AttitudeC > 0 Then
                                        attitudeChange = Int(Rnd() * 2) - 2    '(-2) - (-1)
                                    ElseIf BoxScores(teamIndex, playerIndex).SecondsPlayed >= expectedSeconds And .AttitudeC > 0 Then
                                        attitudeChange = Int(Rnd() * 2) - 1    '(-1) - 0
                                    End If
                                End If
                            Else
                                If Me.Game.ScoreAway > Me.Game.ScoreHome Then
                                    ' The away side repeats the home rules, judged by ScoreAway
                                    ' against ScoreHome.
                                    If BoxScores(teamIndex, playerIndex).SecondsPlayed >= expectedSeconds And .AttitudeC < 100 Then
                                        attitudeChange = Int(Rnd() * 2) + 1    '1 - 2
                                    ElseIf BoxScores(teamIndex, playerIndex).SecondsPlayed < expectedSeconds Then
                                        attitudeChange = Int(Rnd() * 2) - 1    '(-1) - 0
                                    End If
                                Else
                                    If BoxScores(teamIndex, playerIndex).SecondsPlayed < expectedSeconds And .AttitudeC > 0 Then
                                        attitudeChange = Int(Rnd() * 2) - 2    '(-2) - (-1)
                                    ElseIf BoxScores(teamIndex, playerIndex).SecondsPlayed >= expectedSeconds And .AttitudeC > 0 Then
                                        attitudeChange = Int(Rnd() * 2) - 1    '(-1) - 0
                                    End If
                                End If

                            End If

                        End If

                        'Have the player react to the change.
                        reactionRoll = Int(Rnd() * 100) + 1
                        ' A negative change is applied only when reactionRoll, from 1 to 100,
                        ' passes one of the Personality-banded thresholds. Otherwise the drop is
                        ' ignored. A player with a negative Personality matches no branch and
                        ' never takes the drop.
                        If attitudeChange < 0 Then
                            If .Personality >= 80 And reactionRoll >= 70 Then
                                .AttitudeC += attitudeChange
                            ElseIf .Personality >= 60 And reactionRoll >= 60 Then
                                .AttitudeC += attitudeChange
                            ElseIf .Personality >= 40 And reactionRoll >= 45 Then
                                .AttitudeC += attitudeChange
                            ElseIf .Personality >= 20 And reactionRoll >= 30 Then
                                .AttitudeC += attitudeChange
                            ElseIf .Personality >= 0 And reactionRoll >= 20 Then
                                .AttitudeC += attitudeChange
                            End If
                        Else
                            ' Zero or positive changes are always applied. A gain can push
                            ' AttitudeC above 100 when it starts at 99, and the pass below brings
                            ' it back to 100.
                            .AttitudeC += attitudeChange
                        End If


                    End If

                End With

            Next playerIndex
        Next teamIndex

        'Ensure that the player's attitude and moral aren't lower than 0 or higher than 100.
        For teamIndex = 0 To 1
            ' The clamp runs as a separate pass after all adjustments, so it also corrects a
            ' player changed through the slot-1 lookup, provided that player is on one of the two
            ' rosters.
            For playerIndex = 1 To Teams(teamIndex).NumPlayers
                ' Values above 100 become 100, and values at or below 0 become 1 rather than 0.
                ' For example, an AttitudeT of -4 is stored as 1.
                If PlayerList.Item(TeamRosters(teamIndex, playerIndex).PlayerID).AttitudeT > 100 Then
                    PlayerList.Item(TeamRosters(teamIndex, playerIndex).PlayerID).AttitudeT = 100
                ElseIf PlayerList.Item(TeamRosters(teamIndex, playerIndex).PlayerID).AttitudeT <= 0 Then
                    PlayerList.Item(TeamRosters(teamIndex, playerIndex).PlayerID).AttitudeT = 1
                End If
                ' AttitudeC is clamped the same way, so both attitudes leave this method in the
                ' range 1 to 100 for every roster player.
                If PlayerList.Item(TeamRosters(teamIndex, playerIndex).PlayerID).AttitudeC > 100 Then
                    PlayerList.Item(TeamRosters(teamIndex, playerIndex).PlayerID).AttitudeC = 100
                ElseIf PlayerList.Item(TeamRosters(teamIndex, playerIndex).PlayerID).AttitudeC <= 0 Then
                    PlayerList.Item(TeamRosters(teamIndex, playerIndex).PlayerID).AttitudeC = 1
                End If

            Next playerIndex
        Next teamIndex

    End Sub

    ''' <summary>
    ''' C2AA1 records one tournament result. It takes the winning and losing team IDs, the
    ''' tournament ID and both final scores, and writes them together with League.SeasonID.
    ''' </summary>
    Private Sub C2AA1(ByVal champID As Short, ByVal loserID As Short, ByVal tournID As Short, ByVal champScore As Short, ByVal loserScore As Short)
        Dim db As DAO.Database
        Dim rs As DAO.Recordset

        'Get the database and the champions table.
        db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, False)
        ' Each call opens working.cbb exclusively and writable, and appends exactly one Champions
        ' row. Calling it twice for the same tournament stores two rows.
        rs = db.OpenRecordset("Champions")
        rs.AddNew()
        rs.Fields("SeasonID").Value = League.SeasonID
        rs.Fields("ChampID").Value = champID
        ' The winner's school and mascot names are copied into separate fields, while the loser is
        ' stored only as one combined school-and-mascot string with its ID discarded. The names
        ' are copied as text at write time, so later renames in TeamList do not change stored
        ' rows.
        rs.Fields("ChampSchool").Value = TeamList.Item(champID).GetSchoolName
        rs.Fields("ChampMascot").Value = TeamList.Item(champID).GetMascotName
        rs.Fields("Loser").Value = TeamList.Item(loserID).GetSchoolName & " " & TeamList.Item(loserID).GetMascotName
        rs.Fields("ChampScore").Value = champScore
        rs.Fields("LoserScore").Value = loserScore
        rs.Fields("TournID").Value = tournID
        rs.Update()
        rs.Close()
        ' Both the recordset and the database are closed before returning, so the exclusive lock
        ' on working.cbb is held only for the duration of this insert.
        db.Close()

    End Sub


End Class
