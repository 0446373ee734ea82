''' <summary>
''' Shows a confirmation panel centred over frmBackground as its MDI child. Cancel plays the click
''' sound and closes only the panel. Exit plays the sound, releases every global league collection,
''' and deletes the working save and any .coa files from the saves folder. Only after that teardown
''' does it call ExitApp.
''' </summary>
Public Class frmExitApp

    Private Sub frmExitApp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '-load a semi-translucent 'exit application' panel 

        '-set form as MDI child
        Me.MdiParent = frmBackground

        '-set form attributes
        Me.Visible = False
        ' Int floors half the size difference. For example, a background 1024 wide and a panel 400
        ' wide give Left = frmBackground.Left + 312. Hiding the panel first means it reappears
        ' only once it is centred.
        Me.Left = frmBackground.Left + Int((frmBackground.Width - Me.Width) / 2)
        Me.Top = frmBackground.Top + Int((frmBackground.Height - Me.Height) / 2)
        Me.Visible = True

    End Sub

    ''' <summary>
    ''' Leaves all global state and save files untouched, so the program carries on exactly as
    ''' before.
    ''' </summary>
    Private Sub butCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCancel.Click

        '-play a click sound
        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")

        '-close the form
        Me.Close()

    End Sub

    Private Sub butExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butExit.Click

        '-play a click sound
        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")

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
        Dim i As Short
        ' Only elements 1 to 142 are set to Nothing. ScheduleList itself stays allocated, unlike
        ' the other globals above, which become Nothing outright.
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

        '-exit the application
        ExitApp()

    End Sub

End Class
