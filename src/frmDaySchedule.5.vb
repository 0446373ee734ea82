' Checks that both teams in a scheduled game have complete rosters before play, leaving a reason
' in bdr, and handles the buttons that switch between the day's games and tournaments. It also
' pages the game list between two groups. The group buttons set iStartDayDisplay and swap their
' own enabled states before DisplayDaysGames redraws the list.
Imports System.Windows.Forms

Partial Public Class frmDaySchedule
    Inherits LoadOnceForm

    ''' <summary>
    ''' Returns False if any depth chart slot or any cell of the 5 by 22 sub matrix is zero for the
    ''' visitor or the home team. MissType is overwritten by each later failure, so only the last
    ''' failing check is reported. For example, a visitor depth chart gap plus a home sub matrix gap
    ''' gives MissType 4, naming only the home team.
    ''' </summary>
    Private Function CheckRosters(ByVal GameNum As Short) As Boolean
        Dim p As Short
        Dim m As Short
        Dim MissType As Short
        ' bdr is reset on every call, so a valid roster leaves only this prefix.
        bdr = "Invalid Roster Settings - "

        'returns true if Rosters are good to go
        CheckRosters = True
        MissType = 0
        ' Loop bound is NumPlayers, so a team with zero players skips the depth chart check.
        For p = 1 To TeamList(ScheduleList(iGameDay_Counter).Item(GameNum).Visitor).NumPlayers
            If TeamList(ScheduleList(iGameDay_Counter).Item(GameNum).Visitor).GetDepthChart(p) = 0 Then
                CheckRosters = False
                MissType = 1
            End If
        Next
        For p = 1 To 5
            For m = 1 To 22
                If TeamList(ScheduleList(iGameDay_Counter).Item(GameNum).Visitor).GetSubMatrix(p, m) = 0 Then
                    CheckRosters = False
                    MissType = 2
                End If
            Next
        Next
        For p = 1 To TeamList(ScheduleList(iGameDay_Counter).Item(GameNum).Home).NumPlayers
            If TeamList(ScheduleList(iGameDay_Counter).Item(GameNum).Home).GetDepthChart(p) = 0 Then
                CheckRosters = False
                MissType = 3
            End If
        Next
        For p = 1 To 5
            For m = 1 To 22
                If TeamList(ScheduleList(iGameDay_Counter).Item(GameNum).Home).GetSubMatrix(p, m) = 0 Then
                    CheckRosters = False
                    MissType = 4
                End If
            Next
        Next
        ' Exactly one message is appended, chosen by the final MissType; zero appends nothing.
        If MissType = 1 Then
            bdr = bdr & " " & TeamList(ScheduleList(iGameDay_Counter).Item(GameNum).Visitor).GetSchoolName & " is missing a player on their depth chart."
        ElseIf MissType = 2 Then
            bdr = bdr & " " & TeamList(ScheduleList(iGameDay_Counter).Item(GameNum).Visitor).GetSchoolName & " is missing a player in their sub matrix."
        ElseIf MissType = 3 Then
            bdr = bdr & " " & TeamList(ScheduleList(iGameDay_Counter).Item(GameNum).Home).GetSchoolName & " is missing a player on their depth chart."
        ElseIf MissType = 4 Then
            bdr = bdr & " " & TeamList(ScheduleList(iGameDay_Counter).Item(GameNum).Home).GetSchoolName & " is missing a player in their sub matrix."
        End If
    End Function

    Private Sub butShowGames_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butShowGames.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' The two view buttons toggle so only one is visible at a time.
        butShowGames.Visible = False
        butShowTourneys.Visible = True
        ' Closes the tournament form only if it is showing.
        If frmTournament.Visible = True Then
            frmTournament.Close()
        End If
    End Sub

    Private Sub butShowTourneys_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butShowTourneys.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        butShowGames.Visible = True
        butShowTourneys.Visible = False
        ' ShowTournaments displays the tournament view that butShowGames later closes.
        frmTournament.ShowTournaments()
    End Sub


    Private Sub butNextGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butNextGroup.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' Only the opposite group button stays enabled, so iStartDayDisplay is always 1 or 2.
        iStartDayDisplay = 2
        butPrevGroup.Enabled = True
        butNextGroup.Enabled = False
        ' Redraw after changing iStartDayDisplay so the other group of games appears.
        DisplayDaysGames()
    End Sub

    Private Sub butPrevGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butPrevGroup.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        iStartDayDisplay = 1
        butPrevGroup.Enabled = False
        butNextGroup.Enabled = True
        DisplayDaysGames()
    End Sub


End Class
