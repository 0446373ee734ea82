' Produces a one-sentence scouting note about a recruit and appends it to the RecruitNotes table
' of each human coach's save file for the team. The scouting area comes from a human choice made
' through the scouting form, or from a random pick for computer teams. An accuracy offset based on
' the assigned coach's scouting rating is added to the recruit's preference values before fixed
' thresholds pick a phrase. The globals QuizHold and ScoutAreaChosen carry the human's choice into
' this method, and the DBname, wrs and wrt fields are reused by both note writes.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class CRecruiting
	
	''' <summary>
	''' Database and recordset for one note write; each write block opens them, adds one row and
	''' closes both before the next block reuses them.
	''' </summary>
	Private wrs As DAO.Database
	Private wrt As DAO.Recordset
	Private DBname As String
	
	''' <summary>
	''' TID indexes TeamList and SRID indexes RecruitList; SRID is also stored as the note's
	''' RecruitID.
	''' </summary>
	Private Sub NoteScouting(ByVal TID As Short, ByVal SRID As Short)
        'This sub will add a note in the recruiting of the scouting area chosen.
        Dim NoteText As String
        Dim AreaChose As Short
        Dim ScoutAccuracy As Short
        Dim NoteBase As String
        Dim i As Short
        Dim HighAware As Short
		
		NoteText = ""
		NoteBase = ""
		
        'If the team is a human team, then ask the human what area to scout
        'Otherwise, randomly pick an area to scout
        If CoachList.Item(TeamList.Item(TID).GetCoachID(TeamList.Item(TID).GetAssignedCoach(1))).IsHuman = True Then
            ' QuizHold is set to 1 before the form loads, and the loop below waits until it
            ' changes. ScoutAreaChosen defaults to 1, so area 1 is used if nothing replaces it.
            QuizHold = 1
            ScoutAreaChosen = 1
            'Pick a scouting area to add a note on if human
            frmScoutRecruit.LoadScouting(TID, SRID)
            ' Blocks this method until QuizHold is no longer 1, calling PSDoevents on every pass.
            While QuizHold = 1
                PSDoevents()
            End While
            AreaChose = ScoutAreaChosen
        Else
            ' Rnd returns a value in [0, 1), so this yields a whole number from 1 to 9 with equal
            ' chance.
            AreaChose = Int(Rnd() * 9) + 1
        End If

        'See how accurate the scouting is
        If CoachList.Item(TeamList.Item(TID).GetCoachID(TeamList.Item(TID).GetAssignedCoach(1))).GetScouting(1) >= 80 Then
            ' The offset range widens as the assigned coach's scouting rating falls. At 80 or more
            ' it is -3 to +2, at 60 to 79 it is -5 to +4, at 40 to 59 it is -7 to +6, at 20 to 39
            ' it is -10 to +9, and below 20 it is -13 to +12. One offset is drawn per call and
            ' shared by every comparison below.
            ScoutAccuracy = CShort(Int(Rnd() * 6) - 3)
        ElseIf CoachList.Item(TeamList.Item(TID).GetCoachID(TeamList.Item(TID).GetAssignedCoach(1))).GetScouting(1) >= 60 Then
            ScoutAccuracy = CShort(Int(Rnd() * 10) - 5)
        ElseIf CoachList.Item(TeamList.Item(TID).GetCoachID(TeamList.Item(TID).GetAssignedCoach(1))).GetScouting(1) >= 40 Then
            ScoutAccuracy = CShort(Int(Rnd() * 14) - 7)
        ElseIf CoachList.Item(TeamList.Item(TID).GetCoachID(TeamList.Item(TID).GetAssignedCoach(1))).GetScouting(1) >= 20 Then
            ScoutAccuracy = CShort(Int(Rnd() * 20) - 10)
        Else
            ScoutAccuracy = CShort(Int(Rnd() * 26) - 13)
        End If

        ' Areas 1 to 4 each read one preference plus the offset and pick one of five phrases.
        ' Perimeter and drive use cut-offs of 40, 25, 10 and 5, while jumper and post use 60, 40,
        ' 25 and 10. For example, PrefPerim 22 with offset +3 gives 25, which selects the second
        ' perimeter phrase.
        If AreaChose = 1 Then
            'perimeter shot score
            If (RecruitList.Item(SRID).PrefPerim + ScoutAccuracy) >= 40 Then
                NoteText = RecruitList.Item(SRID).GetFirstName & " definitely spends a lot of time behind the arc."
            ElseIf (RecruitList.Item(SRID).PrefPerim + ScoutAccuracy) >= 25 Then
                NoteText = RecruitList.Item(SRID).GetFirstName & " seems to spend a pretty decent amount of time looking for threes."
            ElseIf (RecruitList.Item(SRID).PrefPerim + ScoutAccuracy) >= 10 Then
                NoteText = RecruitList.Item(SRID).GetFirstName & " looks comfortable stepping out and shoot the three in some instances."
            ElseIf (RecruitList.Item(SRID).PrefPerim + ScoutAccuracy) >= 5 Then
                NoteText = RecruitList.Item(SRID).GetFirstName & " doesn't spend much time at all looking for threes."
            Else
                NoteText = RecruitList.Item(SRID).GetFirstName & " seems to rarely ever look for a three point shot on offense."
            End If
        ElseIf AreaChose = 2 Then
            'jump shot score
            If (RecruitList.Item(SRID).PrefJumper + ScoutAccuracy) >= 60 Then
                NoteText = RecruitList.Item(SRID).GetFirstName & " spends a majority of his time on offense looking for jumpers."
            ElseIf (RecruitList.Item(SRID).PrefJumper + ScoutAccuracy) >= 40 Then
                NoteText = RecruitList.Item(SRID).GetFirstName & " seems to favor the jump shot on offense."
            ElseIf (RecruitList.Item(SRID).PrefJumper + ScoutAccuracy) >= 25 Then
                NoteText = RecruitList.Item(SRID).GetFirstName & " doesn't seem to shy away from the jumper but it's not his main focus."
            ElseIf (RecruitList.Item(SRID).PrefJumper + ScoutAccuracy) >= 10 Then
                NoteText = RecruitList.Item(SRID).GetFirstName & " doesn't seem to shoot many jump shots."
            Else
                NoteText = RecruitList.Item(SRID).GetFirstName & " rarely ever looks to put up a jumper."
            End If
        ElseIf AreaChose = 3 Then
            'post shot score
            If (RecruitList.Item(SRID).PrefPost + ScoutAccuracy) >= 60 Then
                NoteText = RecruitList.Item(SRID).GetFirstName & " spends most of his time on offense playing in the post area."
            ElseIf (RecruitList.Item(SRID).PrefPost + ScoutAccuracy) >= 40 Then
                NoteText = RecruitList.Item(SRID).GetFirstName & " seems to be most comfortable playing in the post on offense."
            ElseIf (RecruitList.Item(SRID).PrefPost + ScoutAccuracy) >= 25 Then
                NoteText = RecruitList.Item(SRID).GetFirstName & " seems willing to mix in some post play as part of his offensive repertoire."
            ElseIf (RecruitList.Item(SRID).PrefPost + ScoutAccuracy) >= 10 Then
                NoteText = RecruitList.Item(SRID).GetFirstName & " does not seem to be the kind of player who gets in the post that often."
            Else
                NoteText = RecruitList.Item(SRID).GetFirstName & " seems to avoid the post on offense as much as possible."
            End If
        ElseIf AreaChose = 4 Then
            'drive score
            If (RecruitList.Item(SRID).PrefDrive + ScoutAccuracy) >= 40 Then
                NoteText = RecruitList.Item(SRID).GetFirstName & " loves to try to take the ball to the basket on offense."
            ElseIf (RecruitList.Item(SRID).PrefDrive + ScoutAccuracy) >= 25 Then
                NoteText = RecruitList.Item(SRID).GetFirstName & " is definitely willing to put the ball on the floor and try to get to the basket."
            ElseIf (RecruitList.Item(SRID).PrefDrive + ScoutAccuracy) >= 10 Then
                NoteText = RecruitList.Item(SRID).GetFirstName & " does try to drive to the basket on occasion but its not his strong suit."
            ElseIf (RecruitList.Item(SRID).PrefDrive + ScoutAccuracy) >= 5 Then
                NoteText = RecruitList.Item(SRID).GetFirstName & " seems to prefer to be a more stand-still player than a slasher-type."
            Else
                NoteText = RecruitList.Item(SRID).GetFirstName & " just doesn't look good or comfortable putting the ball on the floor."
            End If
        ElseIf AreaChose = 5 Then
            ' Checks run in a fixed order, so the first preference over its cut-off wins even when
            ' a later one is higher. For example, PrefPerim 45 and PrefPost 70 with offset 0 give
            ' "a three point shooter".
            If (RecruitList.Item(SRID).PrefPerim + ScoutAccuracy) >= 40 Then
                NoteBase = "a three point shooter"
            ElseIf (RecruitList.Item(SRID).PrefJumper + ScoutAccuracy) >= 60 Then
                NoteBase = "a jump shooter"
            ElseIf (RecruitList.Item(SRID).PrefPost + ScoutAccuracy) >= 60 Then
                NoteBase = "a post player"
            ElseIf (RecruitList.Item(SRID).PrefDrive + ScoutAccuracy) >= 40 Then
                NoteBase = "a slasher"
            Else
                NoteBase = "a fairly balanced player"
            End If

            NoteText = RecruitList.Item(SRID).GetFirstName & " seems to be primarily " & NoteBase & "."
        ElseIf AreaChose = 6 Then
            'recruit's type of offense
            HighAware = 0
            ' Keeps the last index with positive awareness, so the highest qualifying index wins,
            ' not the largest value. For example, awareness 5 at index 3 and 1 at index 6 gives 6,
            ' which is triangle. The offset plays no part in areas 6 to 9.
            For i = 2 To 7
                If RecruitList.Item(SRID).GetOffenseAware(i) > 0 Then
                    HighAware = i
                End If
            Next
            If HighAware = 2 Then
                NoteBase = "flex"
            ElseIf HighAware = 3 Then
                NoteBase = "high post"
            ElseIf HighAware = 4 Then
                NoteBase = "shuffle"
            ElseIf HighAware = 5 Then
                NoteBase = "princeton"
            ElseIf HighAware = 6 Then
                NoteBase = "triangle"
            ElseIf HighAware = 7 Then
                NoteBase = "5 out"
            End If

            ' When HighAware is 0, NoteBase is still empty here, and the next line replaces this
            ' sentence.
            NoteText = RecruitList.Item(SRID).GetFirstName & " has some knowledge of the " & NoteBase & " offense."
            If HighAware = 0 Then NoteText = RecruitList.Item(SRID).GetFirstName & " doesn't seem to know any set offenses."
        ElseIf AreaChose = 7 Then
            'recruit's type of offense
            HighAware = 0
            ' Offense awareness indexes 8 to 10 are treated as zone attacks, separate from the set
            ' offenses at 2 to 7.
            For i = 8 To 10
                If RecruitList.Item(SRID).GetOffenseAware(i) > 0 Then
                    HighAware = i
                End If
            Next
            If HighAware = 8 Then
                NoteBase = "1-3-1 zone attack"
            ElseIf HighAware = 9 Then
                NoteBase = "2-3 zone attack"
            ElseIf HighAware = 10 Then
                NoteBase = "1-2-2 zone attack"
            End If

            NoteText = RecruitList.Item(SRID).GetFirstName & " has some knowledge of the " & NoteBase & " offense."
            If HighAware = 0 Then NoteText = RecruitList.Item(SRID).GetFirstName & " doesn't seem to know any zone attacks."
        ElseIf AreaChose = 8 Then
            'recruit's type of defense
            HighAware = 0
            ' Defense awareness indexes 2 to 5 are treated as zone defenses here, and area 9 scans
            ' 7 to 10.
            For i = 2 To 5
                If RecruitList.Item(SRID).GetDefenseAware(i) > 0 Then
                    HighAware = i
                End If
            Next
            If HighAware = 2 Then
                NoteBase = "2-3 zone"
            ElseIf HighAware = 3 Then
                NoteBase = "1-3-1 zone"
            ElseIf HighAware = 4 Then
                NoteBase = "1-2-2 zone"
            ElseIf HighAware = 5 Then
                NoteBase = "3-2 zone"
            End If

            NoteText = RecruitList.Item(SRID).GetFirstName & " has some knowledge of the " & NoteBase & " defense."
            If HighAware = 0 Then NoteText = RecruitList.Item(SRID).GetFirstName & " doesn't seem to know any zone defenses."
        ElseIf AreaChose = 9 Then
            'recruit's pressing defense
            HighAware = 0
            ' Same highest-index rule as the other awareness areas, applied to the press and trap
            ' indexes.
            For i = 7 To 10
                If RecruitList.Item(SRID).GetDefenseAware(i) > 0 Then
                    HighAware = i
                End If
            Next
            ' Each of areas 6 to 9 has its own sentence for a recruit with no awareness in its range.
            If HighAware > 0 Then
                If HighAware = 7 Then
                    NoteBase = "1-2-1-1 zone press"
                ElseIf HighAware = 8 Then
                    NoteBase = "1-2-2 zone press"
                ElseIf HighAware = 9 Then
                    NoteBase = "2-2-1 zone press"
                ElseIf HighAware = 10 Then
                    NoteBase = "half court trap"
                End If

                NoteText = RecruitList.Item(SRID).GetFirstName & " has some knowledge of the " & NoteBase & "."
            Else
                NoteText = RecruitList.Item(SRID).GetFirstName & " doesn't seem to know any zone presses or traps."
            End If
        End If

        'Add note for the human only
        If CoachList.Item(TeamList.Item(TID).GetCoachID(1)).IsHuman = True Then
            ' The save file is found by the coach's first and last name joined by a space, with a
            ' .coa extension, in the saves folder under the application directory.
            DBname = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(TID).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(TID).GetCoachID(1)).GetLastName & ".coa"
            ' DAO OpenDatabase options: the second argument True opens the file exclusively and
            ' False opens it for writing. The connect string supplies the file's password.
            wrs = DAODBEngine_definst.OpenDatabase(DBname, True, False, ";pwd=tcbenter")
            wrt = wrs.OpenRecordset("RecruitNotes")
            ' AddNew starts a new row, and only Update commits it. Closing the recordset before
            ' the database releases the exclusive open before the next block tries to open a file.
            wrt.AddNew()
            wrt.Fields("RecruitID").Value = SRID
            wrt.Fields("Date").Value = League.GameDate
            wrt.Fields("Note").Value = NoteText
            wrt.Update()
            wrt.Close()
            wrs.Close()
        End If

        'Add note for assistant coach if assistant coach is a human
        If CoachList.Item(TeamList.Item(TID).GetCoachID(TeamList.Item(TID).GetAssignedCoach(1))).IsHuman = True Then
            ' Builds the assistant's save path the same way as the head coach's.
            DBname = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(TID).GetCoachID(TeamList.Item(TID).GetAssignedCoach(1))).GetFirstName & " " & CoachList.Item(TeamList.Item(TID).GetCoachID(TeamList.Item(TID).GetAssignedCoach(1))).GetLastName & ".coa"
            ' Same exclusive, writable open as the head coach block, reusing wrs and wrt after
            ' they were closed above.
            wrs = DAODBEngine_definst.OpenDatabase(DBname, True, False, ";pwd=tcbenter")
            wrt = wrs.OpenRecordset("RecruitNotes")
            ' Writes the same RecruitID, game date and note text as the head coach row, so both
            ' files record identical notes.
            wrt.AddNew()
            wrt.Fields("RecruitID").Value = SRID
            wrt.Fields("Date").Value = League.GameDate
            wrt.Fields("Note").Value = NoteText
            wrt.Update()
            wrt.Close()
            wrs.Close()
        End If
    End Sub
End Class
