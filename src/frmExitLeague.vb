''' <summary>
''' Shows a confirmation panel centred over frmBackground for leaving the current league without
''' quitting. Cancel closes the panel after the click sound. Continue unloads the open forms through
''' UnloadActiveForms and hides or disables the league controls on frmTopBar. It then releases the
''' same global collections as the exit-application panel and deletes the working save and .coa
''' files. Unlike that panel, it never calls ExitApp, so the program keeps running.
''' </summary>
Public Class frmExitLeague

    Private Sub frmExitLeague_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-load a semi-translucent 'exit current league' panel 

        '-set form as MDI child
        Me.MdiParent = frmBackground

        '-set form attributes
        Me.Visible = False
        ' This uses the same centring as the exit panel. For example, a background 768 high and a
        ' panel 300 high give Top = frmBackground.Top + 234.
        Me.Left = frmBackground.Left + Int((frmBackground.Width - Me.Width) / 2)
        Me.Top = frmBackground.Top + Int((frmBackground.Height - Me.Height) / 2)
        Me.Visible = True

    End Sub

    Private Sub butCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCancel.Click

        '-play a click sound
        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")

        '-close the form
        Me.Close()

    End Sub

    Private Sub butContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butContinue.Click

        '-play a click sound
        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' Declared at the top because only the schedule-clearing loop further down uses it.
        Dim i As Short

        '-unload any open forms
        Call UnloadActiveForms("frmMainMenu")

        '-reset top bar
        With frmTopBar
            ' Every top-bar item touched here is either hidden or disabled, and nothing in this
            ' handler turns any of them back on.
            .fraTopBarMenu.Visible = False
            .fraUser.Visible = False
            ' Load, Create, Save, Widgets and Options remain on the bar but disabled, while the
            ' other items and both frames are hidden outright.
            .butLoad.Enabled = False
            .butCreate.Enabled = False
            .butSave.Enabled = False
            .butWidgets.Enabled = False
            .butOptions.Enabled = False
            .cmbCoaches.Visible = False
            .butClipboard.Visible = False
            .butCoachLineage.Visible = False
            .labCurrentDate.Visible = False
            .labRecord.Visible = False
            .labRank.Visible = False
            .labRPI.Visible = False
            .butAdvance.Visible = False
            .butAction.Visible = False
            .butPlaySim.Visible = False
            .butOffice.Visible = False
            .butStaff.Visible = False
            .butRoster.Visible = False
            .butSchedule.Visible = False
            .butTeamInfo.Visible = False
            .butTeamHistory.Visible = False
            .butStandings.Visible = False
            .butLeaders.Visible = False
            .butTeamStats.Visible = False
            .butAlmanac.Visible = False
            .butSearch.Visible = False
            .butRecruit.Visible = False
            .butAssign.Visible = False
        End With

        '-clear all global arrays
        Config = Nothing
        PlayerList = Nothing
        CoachList = Nothing
        TeamList = Nothing
        ConferenceList = Nothing
        CurrentStatsList = Nothing
        Tourn1StatsList = Nothing
        Tourn2StatsList = Nothing
        Tourn3StatsList = Nothing
        InjuryList = Nothing
        ' Clears elements 1 to 142 only. The ScheduleList array reference remains, so indexing
        ' those elements afterwards finds Nothing rather than failing on a null array.
        For i = 1 To 142
            ScheduleList(i) = Nothing
        Next i
        League = Nothing
        TeamStatsList = Nothing
        AwardList = Nothing
        RecruitList = Nothing
        TeamGameRecordList = Nothing
        TeamSeasonRecordList = Nothing
        TeamCareerRecordList = Nothing
        ConfGameRecordList = Nothing
        ConfSeasonRecordList = Nothing
        ConfCareerRecordList = Nothing
        LeagueGameRecord = Nothing
        LeagueSeasonRecord = Nothing
        LeagueCareerRecord = Nothing
        PlayList = Nothing
        SuggestionList = Nothing
        RecruitReportList = Nothing
        TransferList = Nothing

        '-delete any existing working save file
        If fileExists(My.Application.Info.DirectoryPath & "\saves\working.cbb") Then Kill(My.Application.Info.DirectoryPath & "\saves\working.cbb")

        '-delete any temp data files
        If fileExists(My.Application.Info.DirectoryPath & "\saves\*.coa") Then Kill(My.Application.Info.DirectoryPath & "\saves\*.coa")

    End Sub

End Class
