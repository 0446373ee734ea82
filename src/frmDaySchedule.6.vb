' Runs one pass of random team-chemistry events. Each team that passes a coin flip gets three
' steps: rolls for player-versus-player arguments and fights, a tally of small mood drifts from
' personality pairings, then rolls for friction between each player and the head coach. Player
' moods toward teammates (AttitudeT) and toward the coach (AttitudeC) are changed in place through
' PlayerList, found by each team's current roster positions. When a human-owned team's human head
' coach is involved, an incident email row is added to the "Emails" table of that coach's .coa
' save file through DAO. A sound plays if that coach is the one loaded. The class fields hold the
' database, recordset and file path used by those writes.
Imports DAO


Partial Public Class frmDaySchedule
    Inherits LoadOnceForm

    ''' <summary>
    ''' Database handle for a coach save file; each email block opens, writes and closes it, so it
    ''' is not left open between events.
    ''' </summary>
    Dim bds As Database
    ''' <summary>
    ''' Recordset over the "Emails" table of the database in bds; every email block closes it before
    ''' closing bds.
    ''' </summary>
    Dim bdt As Recordset
    ''' <summary>
    ''' Full path of the human head coach's save file: the application folder, then "saves", then
    ''' first name, a space, last name and ".coa".
    ''' </summary>
    Dim CoachFilePath As String


    ''' <summary>
    ''' Works through each selected team in three ordered phases. First, pairwise teammate events
    ''' that also tally per-player modifiers. Second, applying those modifiers and clamping
    ''' AttitudeT. Third, coach-relationship rolls that change and clamp AttitudeC. The second phase
    ''' must follow the first because it reads the incident flags and tallies the first phase leaves
    ''' behind. A player with an injury ID from 42 to 56 is left out of the pair and coach rolls.
    ''' </summary>
    Private Sub C0AA1()
        Dim y, z As Short
        Dim x, w As Short
        ' Net mood drift per roster position from the pair rolls, indexed 1 to 15 and reset for
        ' each team. Only its sign matters in the end, because it is clamped to -1..1 before use.
        Dim ModifierAsTeams(15) As Short
        ' Stays True for a roster position until that player takes part in an argument or fight in
        ' this pass. Only positions still True receive their ModifierAsTeams drift.
        Dim FatedDuelists(15) As Boolean
        Dim CoachEffect As Boolean
        ' Reused for every random roll; each roll has the form Int(Rnd()*n)+1, which gives a whole
        ' number from 1 to n.
        Dim EffectAmount As Short
        Dim Player3 As clsPlayer
        Dim InjuredTeammate As Boolean
        Dim MotivateTeammate As Boolean
        ' Reused as a roll threshold. In the teammate phase it holds two players' combined
        ' Personality. In the coach phase it holds a percentage derived from Discipline and
        ' Personality.
        Dim WorstPersonality As Short

        For y = 1 To TeamList.Count
            ' A roll from 1 to 100 at or below 50 gives each team an even chance of being
            ' processed in this pass. Teams that fail skip all three phases.
            EffectAmount = Int(Rnd() * 100) + 1
            If EffectAmount <= 50 Then
                CoachEffect = True
            Else
                CoachEffect = False
            End If
            If CoachEffect Then
                Dim t As Short

                ' Every later TeamList lookup for this team uses its TeamID as the key, not its
                ' list position y.
                t = TeamList.Item(y).TeamID
                ' Reset for each team so tallies and incident flags from the previous team do not
                ' carry over.
                For x = 1 To 15
                    ModifierAsTeams(x) = 0
                    FatedDuelists(x) = True
                Next
                ' Visits each unordered pair of roster positions once. With 4 players the pairs
                ' are (1,2), (1,3), (1,4), (2,3), (2,4) and (3,4).
                For x = 1 To TeamList.Item(t).NumPlayers - 1
                    For w = x + 1 To TeamList.Item(t).NumPlayers
                        ' Player3 is the player at position x. The partner at position w is looked
                        ' up again from PlayerList wherever it is needed.
                        Player3 = PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(x))

                        InjuredTeammate = False
                        ' An injury ID from 42 to 56 on either player removes the whole pair from
                        ' this phase, including the modifier tally. The partner is checked only
                        ' when Player3 is healthy.
                        If Player3.InjuryID >= 42 And Player3.InjuryID <= 56 Then
                            InjuredTeammate = True
                        Else
                            If PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(w)).InjuryID >= 42 And PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(w)).InjuryID <= 56 Then
                                InjuredTeammate = True
                            End If
                        End If
                        If InjuredTeammate = False Then
                            ' Reset for each pair. Only a near match of Destiny can set it, and
                            ' when set the pair skips the modifier roll below.
                            MotivateTeammate = False
                            ' Identical Destiny values make the pair prone to conflict. A near
                            ' match is handled by the ElseIf further down.
                            If Player3.Destiny = PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(w)).Destiny Then
                                ' The roll runs from 1 to 30, so an argument happens with a 1 in
                                ' 30 chance.
                                EffectAmount = Int(Rnd() * 30) + 1
                                If EffectAmount = 1 Then
                                    ' Both players' teammate attitude shrinks by 3% and then drops
                                    ' 3 more: AttitudeT 80 becomes Int(77.6) - 3 = 74.
                                    Player3.AttitudeT = Int(Player3.AttitudeT * 0.97) - 3

                                    PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(w)).AttitudeT = Int(PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(w)).AttitudeT * 0.97) - 3

                                    ' The argument spreads to every other teammate z through two
                                    ' separate rolls, one against each arguer. A 1..200 roll above
                                    ' the two players' combined Personality costs both of them 1
                                    ' point. With Personality 60 and 70 the sum is 130, so 70 of
                                    ' 200 rolls (35%) do damage; a sum of 200 or more gives full
                                    ' protection.
                                    For z = 1 To TeamList.Item(t).NumPlayers
                                        If Not z = x And Not z = w Then
                                            WorstPersonality = Player3.Personality + PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(z)).Personality
                                            EffectAmount = Int(Rnd() * 200) + 1
                                            If EffectAmount > WorstPersonality Then
                                                Player3.AttitudeT = Player3.AttitudeT - 1
                                                PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(z)).AttitudeT = PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(z)).AttitudeT - 1
                                            End If
                                            WorstPersonality = PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(w)).Personality + PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(z)).Personality
                                            EffectAmount = Int(Rnd() * 200) + 1
                                            If EffectAmount > WorstPersonality Then
                                                PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(w)).AttitudeT = PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(w)).AttitudeT - 1
                                                PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(z)).AttitudeT = PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(z)).AttitudeT - 1
                                            End If
                                        End If
                                    Next

                                    ' An email is filed only when the team is human-owned and its
                                    ' head coach (GetCoachID(1)) is human. Other teams get the
                                    ' attitude changes with no message.
                                    If TeamList.Item(t).HumanOwned And CoachList.Item(TeamList.Item(t).GetCoachID(1)).IsHuman Then
                                        ' The save file name is built from the head coach's first
                                        ' and last names, so it has to match the name the save
                                        ' file was created under.
                                        CoachFilePath = My.Application.Info.DirectoryPath & "\" & "saves" & "\" & CoachList.Item(TeamList.Item(t).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(t).GetCoachID(1)).GetLastName & ".coa"

                                        ' Raises the DAO lock limit before the save database is
                                        ' opened for writing.
                                        DAODBEngine_definst.SetOption(SetOptionEnum.dbMaxLocksPerFile, 15000)
                                        ' Opens the save file exclusively and writable, using a
                                        ' connect string that carries the database password.
                                        bds = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")


                                        bdt = bds.OpenRecordset("Emails")
                                        bdt.AddNew()

                                        ' The report is signed "Coach" plus the last name of the
                                        ' coach returned by GetCoachID(2).
                                        bdt.Fields("From").Value = "Coach " & CoachList.Item(TeamList.Item(t).GetCoachID(2)).GetLastName
                                        bdt.Fields("Subject").Value = "Team Incident Report"
                                        bdt.Fields("Message").Value = "Coach - I just wanted to bring this to your attention but I was walking by and overheard " & Player3.GetFirstName & " " & Player3.GetLastName & " and " & PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(w)).GetFirstName & " " & PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(w)).GetLastName & " having a loud argument. I don't know how serious it was but I figured it was best to bring it to your attention. You may want to see how the team relationship stands with our players based on this incident."
                                        ' The email is stamped with the current league game date.
                                        ' ActionNeeded, ActionTaken and Read start at 0, and
                                        ' Player is 0 because the email concerns two players.
                                        bdt.Fields("Day").Value = League.GameDate
                                        bdt.Fields("CoachID").Value = TeamList.Item(t).GetCoachID(1)
                                        bdt.Fields("ActionNeeded").Value = 0
                                        bdt.Fields("ActionTaken").Value = 0
                                        bdt.Fields("Read").Value = 0
                                        bdt.Fields("Player").Value = 0
                                        bdt.Fields("TeamID").Value = CoachList.Item(TeamList.Item(t).GetCoachID(1)).TeamID
                                        bdt.Fields("Type").Value = "incident"
                                        ' Update commits the new row; the recordset is then closed
                                        ' before its database.
                                        bdt.Update()
                                        bdt.Close()
                                        bds.Close()
                                        ' The email sound plays only when this head coach is the
                                        ' one currently loaded.
                                        If CoachList.Item(TeamList.Item(t).GetCoachID(1)).CoachID = League.CoachLoaded Then
                                            PlayNonLoopSound(True, "\audio\interface\email.wav")
                                        End If
                                    End If

                                    ' Marks both arguers so the next phase does not apply their
                                    ' tallied ModifierAsTeams; their AttitudeT is still clamped
                                    ' there.
                                    FatedDuelists(x) = False
                                    FatedDuelists(w) = False
                                Else
                                    ' Reached on the 29 in 30 rolls that produced no argument. A
                                    ' roll from 1 to 100 then gives a fight on 1 in 100 of those,
                                    ' about 0.97% per same-Destiny pair overall.
                                    EffectAmount = Int(Rnd() * 100) + 1
                                    If EffectAmount = 1 Then
                                        ' A fight hits harder than an argument: AttitudeT 80
                                        ' becomes Int(74.4) - 5 = 69.
                                        Player3.AttitudeT = Int(Player3.AttitudeT * 0.93) - 5

                                        PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(w)).AttitudeT = Int(PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(w)).AttitudeT * 0.93) - 5

                                        ' Spreads to the other teammates the same way an argument
                                        ' does, but each failed roll costs 2 points instead of 1.
                                        For z = 1 To TeamList.Item(t).NumPlayers
                                            If Not z = x And Not z = w Then
                                                WorstPersonality = Player3.Personality + PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(z)).Personality
                                                EffectAmount = Int(Rnd() * 200) + 1
                                                If EffectAmount > WorstPersonality Then
                                                    Player3.AttitudeT = Player3.AttitudeT - 2
                                                    PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(z)).AttitudeT = PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(z)).AttitudeT - 2
                                                End If
                                                WorstPersonality = PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(w)).Personality + PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(z)).Personality
                                                EffectAmount = Int(Rnd() * 200) + 1
                                                If EffectAmount > WorstPersonality Then
                                                    PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(w)).AttitudeT = PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(w)).AttitudeT - 2
                                                    PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(z)).AttitudeT = PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(z)).AttitudeT - 2
                                                End If
                                            End If
                                        Next

                                        ' Follows the same email path as the argument, with a
                                        ' fight message instead.
                                        If TeamList.Item(t).HumanOwned And CoachList.Item(TeamList.Item(t).GetCoachID(1)).IsHuman Then
                                            CoachFilePath = My.Application.Info.DirectoryPath & "\" & "saves" & "\" & CoachList.Item(TeamList.Item(t).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(t).GetCoachID(1)).GetLastName & ".coa"

                                            DAODBEngine_definst.SetOption(SetOptionEnum.dbMaxLocksPerFile, 15000)
                                            bds = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")

                                            bdt = bds.OpenRecordset("Emails")
                                            bdt.AddNew()

                                            bdt.Fields("From").Value = "Coach " & CoachList.Item(TeamList.Item(t).GetCoachID(2)).GetLastName
                                            bdt.Fields("Subject").Value = "Team Incident Report"
                                            bdt.Fields("Message").Value = "Coach - I hate to have to report this to you but I just witnessed " & Player3.GetFirstName & " " & Player3.GetLastName & " and " & PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(w)).GetFirstName & " " & PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(w)).GetLastName & " pushing and shoving each other after quite a heated exchange. Obviously I don't think it's a good idea to let this go so you might want to consider talking to the guys about their attitudes."
                                            bdt.Fields("Day").Value = League.GameDate
                                            bdt.Fields("CoachID").Value = TeamList.Item(t).GetCoachID(1)
                                            bdt.Fields("ActionNeeded").Value = 0
                                            bdt.Fields("ActionTaken").Value = 0
                                            bdt.Fields("Read").Value = 0
                                            bdt.Fields("Player").Value = 0
                                            bdt.Fields("TeamID").Value = CoachList.Item(TeamList.Item(t).GetCoachID(1)).TeamID
                                            bdt.Fields("Type").Value = "incident"
                                            bdt.Update()
                                            bdt.Close()
                                            bds.Close()
                                            If CoachList.Item(TeamList.Item(t).GetCoachID(1)).CoachID = League.CoachLoaded Then
                                                PlayNonLoopSound(True, "\audio\interface\email.wav")
                                            End If
                                        End If

                                        ' The fighters lose their tallied drift, as the arguers
                                        ' do.
                                        FatedDuelists(x) = False
                                        FatedDuelists(w) = False
                                    End If
                                End If
                            ElseIf Math.Abs(Player3.Destiny - PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(w)).Destiny) <= 5 Then
                                EffectAmount = Int(Rnd() * 100) + 1
                                If EffectAmount < 10 Then
                                    MotivateTeammate = True
                                End If
                            End If

                            ' The tally runs if at least one of the pair has not yet been in an
                            ' incident. Both positions are tallied even when only one of them will
                            ' still receive it.
                            If (FatedDuelists(x) Or FatedDuelists(w)) And MotivateTeammate = False Then
                                ' A high combined Personality favours a positive drift. If a
                                ' 1..200 roll is at or below the sum, a second 1..100 roll of 80
                                ' or more (21%) adds 1 to both. Otherwise the same first roll must
                                ' exceed the sum plus 100 to subtract 1: with a sum of 60 that is
                                ' rolls 161 to 200, or 20%. A sum of 100 or more can never
                                ' subtract.
                                WorstPersonality = Player3.Personality + PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(w)).Personality
                                EffectAmount = Int(Rnd() * 200) + 1
                                If EffectAmount <= WorstPersonality Then
                                    EffectAmount = Int(Rnd() * 100) + 1
                                    If EffectAmount >= 80 Then
                                        ModifierAsTeams(x) = ModifierAsTeams(x) + 1
                                        ModifierAsTeams(w) = ModifierAsTeams(w) + 1
                                    End If
                                Else
                                    If EffectAmount > WorstPersonality + 100 Then
                                        ModifierAsTeams(x) = ModifierAsTeams(x) - 1
                                        ModifierAsTeams(w) = ModifierAsTeams(w) - 1
                                    End If
                                End If
                            End If
                        End If
                    Next
                Next

                ' Applies the tallies to players who were never in an incident, then clamps every
                ' current player's AttitudeT, injured players included.
                For x = 1 To TeamList.Item(t).NumPlayers
                    With PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(x))
                        If FatedDuelists(x) Then
                            ' However many pairs pushed one way, a player moves by at most one
                            ' point: a tally of +3 adds 1 and a tally of -2 subtracts 1.
                            If ModifierAsTeams(x) > 1 Then
                                ModifierAsTeams(x) = 1

                            ElseIf ModifierAsTeams(x) < -1 Then
                                ModifierAsTeams(x) = -1
                            End If

                            .AttitudeT = .AttitudeT + ModifierAsTeams(x)
                        End If
                        ' Keeps AttitudeT between 1 and 100. A value of zero or below, including
                        ' one caused by incidents, is raised to 1.
                        If .AttitudeT <= 0.0# Then
                            .AttitudeT = 1
                        ElseIf .AttitudeT > 100.0# Then
                            .AttitudeT = 100
                        End If
                    End With
                Next

                ' Coach phase: each non-injured player rolls against the head coach,
                ' GetCoachID(1).
                For x = 1 To TeamList.Item(t).NumPlayers
                    With PlayerList.Item(TeamList.Item(t).GetCurrentPlayers(x))
                        InjuredTeammate = False
                        If .InjuryID >= 42 And .InjuryID <= 56 Then
                            InjuredTeammate = True
                        End If
                        If InjuredTeammate = False Then
                            MotivateTeammate = False
                            ' A Destiny equal to the head coach's leads to conflict rolls; a near
                            ' match leads to a chance of motivation.
                            If .Destiny = CoachList.Item(TeamList.Item(t).GetCoachID(1)).Destiny Then
                                ' The roll runs from 1 to 14, so the milder clash happens with a 1
                                ' in 14 chance.
                                EffectAmount = Int(Rnd() * 14) + 1
                                If EffectAmount = 1 Then
                                    ' The loss grows with the coach's Temper: Temper 10 costs
                                    ' Int(2.5) + 1 = 3 points, and Temper 0 still costs 1.
                                    .AttitudeC = .AttitudeC - (Int(CoachList.Item(TeamList.Item(t).GetCoachID(1)).Temper / 4) + 1)
                                    If TeamList.Item(t).HumanOwned And CoachList.Item(TeamList.Item(t).GetCoachID(1)).IsHuman Then
                                        CoachFilePath = My.Application.Info.DirectoryPath & "\" & "saves" & "\" & CoachList.Item(TeamList.Item(t).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(t).GetCoachID(1)).GetLastName & ".coa"

                                        DAODBEngine_definst.SetOption(SetOptionEnum.dbMaxLocksPerFile, 15000)
                                        bds = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")

                                        bdt = bds.OpenRecordset("Emails")
                                        bdt.AddNew()

                                        ' Sent in the player's name. Player holds the PlayerID,
                                        ' and Type "player_incident1" tells this clash apart from
                                        ' the harsher one.
                                        bdt.Fields("From").Value = .GetFirstName & " " & .GetLastName
                                        bdt.Fields("Subject").Value = "Our Relationship"
                                        bdt.Fields("Message").Value = "Coach - you've been pretty rought on me lately. I know that I did some things wrong but you're too hard on me and it seems like you're picking on me. Maybe we need to have a talk about things."
                                        bdt.Fields("Day").Value = League.GameDate
                                        bdt.Fields("CoachID").Value = TeamList.Item(t).GetCoachID(1)
                                        bdt.Fields("ActionNeeded").Value = 0
                                        bdt.Fields("ActionTaken").Value = 0
                                        bdt.Fields("Read").Value = 0
                                        bdt.Fields("Player").Value = .PlayerID
                                        bdt.Fields("TeamID").Value = CoachList.Item(TeamList.Item(t).GetCoachID(1)).TeamID
                                        bdt.Fields("Type").Value = "player_incident1"
                                        bdt.Update()
                                        bdt.Close()
                                        bds.Close()
                                        If CoachList.Item(TeamList.Item(t).GetCoachID(1)).CoachID = League.CoachLoaded Then
                                            PlayNonLoopSound(True, "\audio\interface\email.wav")
                                        End If
                                    End If
                                Else
                                    ' Reached only on the other 13 of 14 rolls for a matching
                                    ' Destiny. A roll from 1 to 50 then gives the harsher clash
                                    ' with a 1 in 50 chance.
                                    EffectAmount = Int(Rnd() * 50) + 1
                                    If EffectAmount = 1 Then
                                        ' Temper is halved here rather than quartered: Temper 10
                                        ' costs Int(5) + 1 = 6 points.
                                        .AttitudeC = .AttitudeC - (Int(CoachList.Item(TeamList.Item(t).GetCoachID(1)).Temper / 2) + 1)
                                        If TeamList.Item(t).HumanOwned And CoachList.Item(TeamList.Item(t).GetCoachID(1)).IsHuman Then
                                            CoachFilePath = My.Application.Info.DirectoryPath & "\" & "saves" & "\" & CoachList.Item(TeamList.Item(t).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(t).GetCoachID(1)).GetLastName & ".coa"

                                            DAODBEngine_definst.SetOption(SetOptionEnum.dbMaxLocksPerFile, 15000)
                                            bds = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")

                                            bdt = bds.OpenRecordset("Emails")
                                            bdt.AddNew()

                                            bdt.Fields("From").Value = .GetFirstName & " " & .GetLastName
                                            bdt.Fields("Subject").Value = "Our Relationship"
                                            bdt.Fields("Message").Value = "Coach - I'm tired of the way you've been disrespecting me in front of the team lately. I'm willing to take criticism but I'm not going to just put up with you saying that kind of stuff to me."
                                            bdt.Fields("Day").Value = League.GameDate
                                            bdt.Fields("CoachID").Value = TeamList.Item(t).GetCoachID(1)
                                            bdt.Fields("ActionNeeded").Value = 0
                                            bdt.Fields("ActionTaken").Value = 0
                                            bdt.Fields("Read").Value = 0
                                            bdt.Fields("Player").Value = .PlayerID
                                            bdt.Fields("TeamID").Value = CoachList.Item(TeamList.Item(t).GetCoachID(1)).TeamID
                                            ' Type "player_incident2" marks the harsher clash in
                                            ' the save file.
                                            bdt.Fields("Type").Value = "player_incident2"
                                            bdt.Update()
                                            bdt.Close()
                                            bds.Close()
                                            If CoachList.Item(TeamList.Item(t).GetCoachID(1)).CoachID = League.CoachLoaded Then
                                                PlayNonLoopSound(True, "\audio\interface\email.wav")
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf Math.Abs(.Destiny - CoachList.Item(TeamList.Item(t).GetCoachID(1)).Destiny) <= 5 Then
                                EffectAmount = Int(Rnd() * 100) + 1
                                If EffectAmount < 20 Then
                                    MotivateTeammate = True
                                End If
                            End If

                            ' The discipline roll compares the player's Personality with the
                            ' coach's Discipline. One 1..100 roll serves the first check in both
                            ' branches.
                            If MotivateTeammate = False Then
                                EffectAmount = Int(Rnd() * 100) + 1
                                ' When Personality is at most Discipline*8, the gap between them
                                ' is the percent chance of losing 1 to 5 points: Discipline 8 and
                                ' Personality 40 give 64 - 40 = 24%.
                                If .Personality <= CoachList.Item(TeamList.Item(t).GetCoachID(1)).Discipline * 8 Then
                                    WorstPersonality = CoachList.Item(TeamList.Item(t).GetCoachID(1)).Discipline * 8 - .Personality
                                    If EffectAmount <= WorstPersonality Then
                                        .AttitudeC = .AttitudeC - (Int(Rnd() * 5) + 1)
                                    End If
                                Else
                                    ' Otherwise there is a small chance of losing 1 point:
                                    ' Discipline 3 and Personality 50 give 40 + 20 - 50 = 10%. The
                                    ' floor of 1 keeps at least a 1% chance whatever the
                                    ' Personality.
                                    WorstPersonality = 40 + ((CoachList.Item(TeamList.Item(t).GetCoachID(1)).Discipline - 1) * 10) - .Personality
                                    If WorstPersonality < 1 Then
                                        WorstPersonality = 1
                                    End If
                                    If EffectAmount <= WorstPersonality Then
                                        .AttitudeC = .AttitudeC - 1
                                    Else
                                        ' A fresh roll decides whether the player gains 1 point.
                                        ' With Discipline 3 and Personality 50 the threshold is 50
                                        ' + 20 - 20 = 50, so half of these rolls add a point. Each
                                        ' extra point of Discipline lowers this chance by 10.
                                        EffectAmount = Int(Rnd() * 100) + 1
                                        WorstPersonality = .Personality + 20 - ((CoachList.Item(TeamList.Item(t).GetCoachID(1)).Discipline - 1) * 10)
                                        If EffectAmount <= WorstPersonality Then
                                            .AttitudeC = .AttitudeC + 1
                                        End If
                                    End If
                                End If
                            End If
                            ' Keeps AttitudeC between 1 and 100. This clamp sits inside the injury
                            ' check, so an injured player's AttitudeC is not changed in this
                            ' phase.
                            If .AttitudeC <= 0.0# Then
                                .AttitudeC = 1
                            ElseIf .AttitudeC > 100.0# Then
                                .AttitudeC = 100
                            End If
                        End If
                    End With
                Next
            End If
        Next
    End Sub


End Class
