' Acts as the application's background form: on load it reads photo limits, seeds the random
' generator, turns sound and widgets on and opens the splash form. On closing it asks the user to
' confirm, then drops every shared list and record object and deletes the working save and all
' .coa files in the saves folder. Whenever the form is resized while in the normal state, it
' recentres itself on the primary screen.
Partial Public Class frmBackground
    Private Declare Function GetTickCount Lib "kernel32" () As Integer
    Private Sub frmBackground_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Answering No sets e.Cancel to True, so the form stays open and no data is cleared or
        ' deleted.
        If MessageBox.Show("Are you sure want to exit Draft Day Sports: College Basketball 2?", "Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            e.Cancel = False
            ''Clear components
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
            Dim iCtr As Short
            ' Only schedule slots 1 to 142 are set to Nothing here.
            For iCtr = 1 To 142
                ScheduleList(iCtr) = Nothing
            Next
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

            'Delete working file
            If fileExists(My.Application.Info.DirectoryPath & "\saves\working.cbb") = True Then
                Kill(My.Application.Info.DirectoryPath & "\saves\working.cbb")
            End If
            ' Kill accepts the *.coa pattern and removes every matching file in the saves folder
            ' in one call.
            If fileExists(My.Application.Info.DirectoryPath & "\saves\*.coa") = True Then
                Kill(My.Application.Info.DirectoryPath & "\saves\*.coa")
            End If
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub frmBackground_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadPhotoLimits()
        ' Randomize seeds Rnd from the system timer, so random sequences differ from run to run.
        Randomize()
        g_iSound = 1            'option sound on/off (0=OFF,1=ON)
        g_iWidgets = 1
        ' Show opens the splash form modelessly, so Load returns right away.
        frmSplash.Show() : Exit Sub
    End Sub
    Private Sub frmBackground_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' With a 1920-pixel-wide working area and an 800-pixel-wide form, Left becomes (1920 -
        ' 800) / 2 = 560.
        If Not Me.WindowState = FormWindowState.Maximized And Not Me.WindowState = FormWindowState.Minimized Then
            Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
            Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2
        End If
    End Sub

End Class
