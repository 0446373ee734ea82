' Deletes the current league when Continue is pressed; Cancel only closes the form. Continue first
' removes the league's save file. It then closes the other game forms and the power bar, and hides
' or disables the top bar controls that need a loaded league. It sets every global league object
' and list to Nothing, and finally removes the working save and any coach files from the saves
' folder.
Option Strict Off
Option Explicit On
Public Class frmDeleteLeague

    Private Sub frmDeleteLeague_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Attaches the form to the background window, then hides and shows it again after the
        ' change of parent.
        Me.MdiParent = frmBackground
        Me.Visible = False
        Me.Visible = True
    End Sub

    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.Close()
    End Sub

    ''' <summary>
    ''' The save name is read while League is still set, because League is cleared further down.
    ''' Kill raises an error if this file does not exist.
    ''' So it is checked first.
    ''' </summary>
    Private Sub butContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butContinue.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Dim shtIndex As Short
        Dim sSaveFile As String

        sSaveFile = League.GetSaveName
        If fileExists(My.Application.Info.DirectoryPath & "\saves\" & sSaveFile & ".cbb") Then
            Kill(My.Application.Info.DirectoryPath & "\saves\" & sSaveFile & ".cbb")
        End If

        UnloadActiveForms("frmMainMenu")
        frmPowerBar.Close()

        ' With no league loaded, the top bar loses its league menu, user panel and file buttons,
        ' and each button or label that shows or opens league data is hidden, because the objects
        ' it would read are released below.
        With frmTopBar
            .fraTopBarMenu.Visible = False
            .fraUser.Visible = False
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
        ' ScheduleList is an array, so its slots 1 through 142 are cleared one at a time; a slot
        ' 0, if the array has one, is left unchanged.
        For shtIndex = 1 To 142
            ScheduleList(shtIndex) = Nothing
        Next shtIndex
        ' League is released in the middle of the other globals, and nothing after this point
        ' reads it.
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

        ' The working save file is deleted as well, only after all in-memory league data has been
        ' released.
        If fileExists(My.Application.Info.DirectoryPath & "\saves\working.cbb") Then
            Kill(My.Application.Info.DirectoryPath & "\saves\working.cbb")
        End If

        ' Kill accepts wildcards, so this one call deletes every .coa file in the saves folder.
        If fileExists(My.Application.Info.DirectoryPath & "\saves\*.coa") Then
            Kill(My.Application.Info.DirectoryPath & "\saves\*.coa")
        End If

    End Sub
End Class
