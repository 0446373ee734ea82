' Sets up an exhibition game between two teams picked from the league's team list. On load it
' sorts the teams by school name, binds that order to both team combo boxes, and stores each
' sorted slot's logo file in WHATLOGO so a logo can be found from a combo index. A team change
' runs LoadLogo, which reads both selections into HTEAM and VTEAM, passes team IDs and jersey
' choices to the shared PlayGame engine, and enables Next only for two different valid teams.
' Jersey and control clicks also write to PlayGame; Next opens the game screen, while Back and
' Cancel set the global league data to Nothing, delete working save files and close the form.
Partial Public Class frmExhibitionGame

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Logo file names by sorted position plus one: slot 1 holds the logo of combo index 0. Slot 0
    ''' stays unused, and with 353 slots the load loops fit at most 352 teams.
    ''' </summary>
    Private WHATLOGO() As String = New String(352) {}
    ''' <summary>
    ''' TeamIDs of the chosen home and visiting teams, taken from the combos' SelectedValue in
    ''' LoadLogo and then used directly as TeamList indexes.
    ''' </summary>
    Private HTEAM, VTEAM As Short
    ''' <summary>
    ''' Jersey choice indexes in combo order: 0 Home, 1 Away, 2 Alternate.
    ''' </summary>
    Private HJERSEY, VJERSEY As Short
    ''' <summary>
    ''' False until Load has finished, so Resize does not centre imgBase while the controls are
    ''' still being built.
    ''' </summary>
    Private fCreate As Boolean
    ''' <summary>
    ''' Each combo gets its own list; two combos bound to one list would share a currency manager,
    ''' and picking a team in one would move the other.
    ''' </summary>
    Private HomeTeams As New ArrayList
    Private AwayTeams As New ArrayList

    Private Sub frmGameStart_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i, j As Integer
        Dim iString As String
        Dim tmpArray(352) As String
        Dim tmpArray2(352) As Integer
        Dim iSwap As Integer


        fCreate = False

        ' A fresh engine for every visit to this form; the team, jersey and control handlers below
        ' all write into it.
        PlayGame = New CGameEngine

        PlayGame.GameType = 0

        'Reset images
        imgHomeLogo.Image = Nothing
        imgAwayLogo.Image = Nothing

        'Change PictureBoxes from Child of Form to Child of PictureBox (so we can have gradient background)
        labArena.Location = imgBase.PointToClient(Me.PointToScreen(labArena.Location))
        ' Location is converted from form coordinates through screen coordinates into imgBase
        ' coordinates before Parent changes, so each control keeps its place on screen. Setting
        ' Parent first would make the old form-relative Location be read against imgBase.
        labArena.Parent = imgBase
        cmbAwayTeam.Location = imgBase.PointToClient(Me.PointToScreen(cmbAwayTeam.Location))
        cmbAwayTeam.Parent = imgBase
        imgAwayLogo.Location = imgBase.PointToClient(Me.PointToScreen(imgAwayLogo.Location))
        imgAwayLogo.Parent = imgBase
        labAwayTeam.Location = imgBase.PointToClient(Me.PointToScreen(labAwayTeam.Location))
        labAwayTeam.Parent = imgBase
        imgAwayD.Location = imgBase.PointToClient(Me.PointToScreen(imgAwayD.Location))
        imgAwayD.Parent = imgBase
        imgAway.Location = imgBase.PointToClient(Me.PointToScreen(imgAway.Location))
        imgAway.Parent = imgBase
        cmbAwayJersey.Location = imgBase.PointToClient(Me.PointToScreen(cmbAwayJersey.Location))
        cmbAwayJersey.Parent = imgBase
        imgAwayJersey.Location = imgBase.PointToClient(Me.PointToScreen(imgAwayJersey.Location))
        imgAwayJersey.Parent = imgBase
        cmbHomeTeam.Location = imgBase.PointToClient(Me.PointToScreen(cmbHomeTeam.Location))
        cmbHomeTeam.Parent = imgBase
        imgHomeLogo.Location = imgBase.PointToClient(Me.PointToScreen(imgHomeLogo.Location))
        imgHomeLogo.Parent = imgBase
        labHomeTeam.Location = imgBase.PointToClient(Me.PointToScreen(labHomeTeam.Location))
        labHomeTeam.Parent = imgBase
        imgHomeD.Location = imgBase.PointToClient(Me.PointToScreen(imgHomeD.Location))
        imgHomeD.Parent = imgBase
        imgHome.Location = imgBase.PointToClient(Me.PointToScreen(imgHome.Location))
        imgHome.Parent = imgBase
        cmbHomeJersey.Location = imgBase.PointToClient(Me.PointToScreen(cmbHomeJersey.Location))
        cmbHomeJersey.Parent = imgBase
        imgHomeJersey.Location = imgBase.PointToClient(Me.PointToScreen(imgHomeJersey.Location))
        imgHomeJersey.Parent = imgBase

        butCancel.Location = imgBase.PointToClient(Me.PointToScreen(butCancel.Location))
        butCancel.Parent = imgBase
        butNext.Location = imgBase.PointToClient(Me.PointToScreen(butNext.Location))
        butNext.Parent = imgBase
        butBack.Location = imgBase.PointToClient(Me.PointToScreen(butBack.Location))
        butBack.Parent = imgBase


        j = 0
        ' Slots start at 1 to match TeamList; slot 0 of both temporary arrays stays unused.
        For i = 1 To League.NumTeams
            tmpArray(i) = TeamList(i).GetSchoolName
            tmpArray2(i) = TeamList(i).TeamID
        Next i
        ' This is a bubble sort by school name over slots 1 to NumTeams. Every swap is mirrored in
        ' tmpArray2, so each name keeps its TeamID.
        For i = 1 To League.NumTeams
            For j = 1 To League.NumTeams - 1
                ' Example: names B then A with IDs 7 and 3 become A then B with IDs 3 and 7. All
                ' NumTeams passes run, with no early exit.
                If tmpArray(j) > tmpArray(j + 1) Then
                    iString = tmpArray(j)
                    tmpArray(j) = tmpArray(j + 1)
                    tmpArray(j + 1) = iString
                    iSwap = tmpArray2(j)
                    tmpArray2(j) = tmpArray2(j + 1)
                    tmpArray2(j + 1) = iSwap
                End If
            Next j
        Next i

        AwayTeams.Clear()

        HomeTeams.Clear()

        ' DataSource is cleared first because Items.Clear raises an error while a combo is
        ' data-bound.
        cmbAwayTeam.DataSource = Nothing
        cmbHomeTeam.DataSource = Nothing

        cmbAwayTeam.Items.Clear()
        cmbHomeTeam.Items.Clear()

        j = 1

        For i = 1 To League.NumTeams
            iString = tmpArray(i)
            ' Value holds the TeamID and Description the school name, matching ValueMember and
            ' DisplayMember set below.
            AwayTeams.Add(New ValueDescriptionPair(tmpArray2(i), iString))
            HomeTeams.Add(New ValueDescriptionPair(tmpArray2(i), iString))
            j = j + 1
        Next i
        i = 0
        For j = 1 To League.NumTeams
            i = i + 1
            ' TeamList is indexed here by TeamID, so WHATLOGO(k) is the logo of the team at combo
            ' index k - 1.
            WHATLOGO(i) = TeamList(tmpArray2(j)).GetLogoPath
        Next j

        With cmbAwayTeam
            .DisplayMember = "Description"
            .ValueMember = "Value"
            ' Any SelectedIndexChanged raised while only this combo is bound reaches LoadLogo with
            ' the home combo at index -1, which falls back to team 1 for the home side.
            .DataSource = AwayTeams
        End With

        With cmbHomeTeam
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = HomeTeams
        End With

        ' Different starting indexes give two different teams, so ValidateNext can enable Next at
        ' once. This needs at least two teams in the league.
        cmbHomeTeam.SelectedIndex = 0
        cmbAwayTeam.SelectedIndex = 1

        Me.MdiParent = frmBackground
        Me.Dock = DockStyle.Fill
        ' Called directly because fCreate is still False, so any Resize raised by Dock = Fill
        ' above skipped the centring.
        ResizeToolbar()

        fCreate = True

    End Sub


    ''' <summary>
    ''' Centres imgBase in the form. Example: form 1000 wide, imgBase 801 wide gives Int(199 / 2) =
    ''' 99. A form smaller than imgBase gives a negative offset.
    ''' </summary>
    Private Sub ResizeToolbar()

        imgBase.Left = Int((Me.Width - imgBase.Width) / 2)
        imgBase.Top = Int((Me.Height - imgBase.Height) / 2)
    End Sub

    Private Sub frmExhibitionGame_Resize(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Resize
        If fCreate Then
            ResizeToolbar()
        End If
    End Sub


    Private Sub cmbAwayJersey_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbAwayJersey.SelectedIndexChanged

        ' The old picture is kept so it can be disposed once the PictureBox no longer shows it;
        ' Image.FromFile keeps its file open until the image is disposed.
        Dim oldAwayJersey As Image = imgAwayJersey.Image
        ' Any index other than 0 or 1 takes the alternate branch.
        If cmbAwayJersey.SelectedIndex = 0 Then
            If fileExists(League.GetJerseyPath & TeamList(VTEAM).GetHomeJerseyPath) = True Then
                imgAwayJersey.Image = Image.FromFile((League.GetJerseyPath & TeamList(VTEAM).GetHomeJerseyPath))
            Else
                ' A missing file only blanks the picture; the choice is still stored below.
                imgAwayJersey.Image = Nothing
            End If
        ElseIf cmbAwayJersey.SelectedIndex = 1 Then
            If fileExists(League.GetJerseyPath & TeamList(VTEAM).GetAwayJerseyPath) = True Then
                imgAwayJersey.Image = Image.FromFile((League.GetJerseyPath & TeamList(VTEAM).GetAwayJerseyPath))
            Else
                imgAwayJersey.Image = Nothing
            End If
        Else
            If fileExists(League.GetJerseyPath & TeamList(VTEAM).GetAlternateJerseyPath) = True Then
                imgAwayJersey.Image = Image.FromFile((League.GetJerseyPath & TeamList(VTEAM).GetAlternateJerseyPath))
            Else
                imgAwayJersey.Image = Nothing
            End If
        End If
        If oldAwayJersey IsNot Nothing Then oldAwayJersey.Dispose()
        VJERSEY = cmbAwayJersey.SelectedIndex
        ' The engine keeps the last chosen jersey index, even when its picture file was missing.
        PlayGame.VisitorJersey = VJERSEY
    End Sub


    Private Sub cmbAwayTeam_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbAwayTeam.SelectedIndexChanged

        ' LoadLogo must run first so VTEAM already holds the new team before its jersey paths are
        ' read.
        LoadLogo()

        If VTEAM = -10 Then
            imgAwayJersey.Image = Nothing
            cmbAwayJersey.Items.Clear()
            Exit Sub
        End If

        Dim oldAwayJersey As Image = imgAwayJersey.Image
        ' A new visiting team always starts in its away jersey.
        If fileExists(League.GetJerseyPath & TeamList(VTEAM).GetAwayJerseyPath) = True Then
            imgAwayJersey.Image = Image.FromFile((League.GetJerseyPath & TeamList(VTEAM).GetAwayJerseyPath))
        Else
            imgAwayJersey.Image = Nothing
        End If
        If oldAwayJersey IsNot Nothing Then oldAwayJersey.Dispose()

        ' The away jersey is shown by default, and PlayGame.VisitorJersey is set to match it here,
        ' because LoadLogo already ran at 542.
        VJERSEY = 1
        PlayGame.VisitorJersey = VJERSEY
        ' The choice list is rebuilt for the new team, with nothing selected in it.
        cmbAwayJersey.Items.Clear()
        cmbAwayJersey.Items.Add("Home")
        cmbAwayJersey.Items.Add("Away")

        ' Alternate is offered only when the team has a jersey file other than n_a.gif, so the
        ' list holds two or three items.
        If TeamList(VTEAM).GetAlternateJerseyPath <> "n_a.gif" Then
            cmbAwayJersey.Items.Add("Alternate")
        End If

    End Sub


    Private Sub cmbHomeJersey_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbHomeJersey.SelectedIndexChanged

        Dim oldHomeJersey As Image = imgHomeJersey.Image
        If cmbHomeJersey.SelectedIndex = 0 Then
            If fileExists(League.GetJerseyPath & TeamList(HTEAM).GetHomeJerseyPath) = True Then
                imgHomeJersey.Image = Image.FromFile((League.GetJerseyPath & TeamList(HTEAM).GetHomeJerseyPath))
            Else
                imgHomeJersey.Image = Nothing
            End If
        ElseIf cmbHomeJersey.SelectedIndex = 1 Then
            If fileExists(League.GetJerseyPath & TeamList(HTEAM).GetAwayJerseyPath) = True Then
                imgHomeJersey.Image = Image.FromFile((League.GetJerseyPath & TeamList(HTEAM).GetAwayJerseyPath))
            Else
                imgHomeJersey.Image = Nothing
            End If
        Else
            If fileExists(League.GetJerseyPath & TeamList(HTEAM).GetAlternateJerseyPath) = True Then
                imgHomeJersey.Image = Image.FromFile((League.GetJerseyPath & TeamList(HTEAM).GetAlternateJerseyPath))
            Else
                imgHomeJersey.Image = Nothing
            End If
        End If
        If oldHomeJersey IsNot Nothing Then oldHomeJersey.Dispose()
        HJERSEY = cmbHomeJersey.SelectedIndex
        PlayGame.HomeJersey = HJERSEY

    End Sub


    Private Sub cmbHomeTeam_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbHomeTeam.SelectedIndexChanged

        LoadLogo()

        If HTEAM = -10 Then
            imgAwayJersey.Image = Nothing
            cmbAwayJersey.Items.Clear()
            Exit Sub
        End If

        ' Concatenating "" turns a Nothing arena name into an empty string.
        labArena.Text = TeamList(HTEAM).GetArena & ""


        Dim oldHomeJersey As Image = imgHomeJersey.Image
        ' A new home team always starts in its home jersey.
        If fileExists(League.GetJerseyPath & TeamList(HTEAM).GetHomeJerseyPath) = True Then
            imgHomeJersey.Image = Image.FromFile(League.GetJerseyPath & TeamList(HTEAM).GetHomeJerseyPath)
        Else
            imgHomeJersey.Image = Nothing
        End If
        If oldHomeJersey IsNot Nothing Then oldHomeJersey.Dispose()

        ' The home jersey is shown by default, and PlayGame.HomeJersey is set to match it here,
        ' because LoadLogo already ran at 597.
        HJERSEY = 0
        PlayGame.HomeJersey = HJERSEY
        cmbHomeJersey.Items.Clear()
        cmbHomeJersey.Items.Add("Home")
        cmbHomeJersey.Items.Add("Away")

        ' Same rule as for the visitor: no Alternate item when the path is n_a.gif.
        If TeamList(HTEAM).GetAlternateJerseyPath <> "n_a.gif" Then
            cmbHomeJersey.Items.Add("Alternate")
        End If

    End Sub


    ''' <summary>
    ''' Both combos are read on every call, so changing one team reloads both logos and both mascot
    ''' labels.
    ''' </summary>
    Private Sub LoadLogo()

        If cmbHomeTeam.SelectedIndex = -1 Then
            ' With no selection the team falls back to ID 1, and the old logo stays in place.
            HTEAM = 1
        Else
            ' SelectedValue holds the TeamID from ValueDescriptionPair.Value and is converted
            ' implicitly to Short.
            HTEAM = cmbHomeTeam.SelectedValue
            Dim oldHomeLogo As Image = imgHomeLogo.Image
            ' WHATLOGO is offset by one: combo index 0 reads WHATLOGO(1), the first team in sorted
            ' order.
            If fileExists((League.GetLogoPath & WHATLOGO(cmbHomeTeam.SelectedIndex + 1))) = True Then
                imgHomeLogo.Image = Image.FromFile((League.GetLogoPath & WHATLOGO(cmbHomeTeam.SelectedIndex + 1)))
            Else
                imgHomeLogo.Image = Nothing
            End If
            If oldHomeLogo IsNot Nothing Then oldHomeLogo.Dispose()
        End If

        If cmbAwayTeam.SelectedIndex = -1 Then
            VTEAM = 1
        Else
            VTEAM = cmbAwayTeam.SelectedValue
            Dim oldAwayLogo As Image = imgAwayLogo.Image
            If fileExists((League.GetLogoPath & WHATLOGO(cmbAwayTeam.SelectedIndex + 1))) = True Then
                imgAwayLogo.Image = Image.FromFile((League.GetLogoPath & WHATLOGO(cmbAwayTeam.SelectedIndex + 1)))
            Else
                imgAwayLogo.Image = Nothing
            End If
            If oldAwayLogo IsNot Nothing Then oldAwayLogo.Dispose()
        End If

        'Change game details for team-specific jersey check
        PlayGame.HomeID = HTEAM
        PlayGame.VisitorID = VTEAM
        ' HJERSEY and VJERSEY still hold the previous choices here; the team-change handlers reset
        ' them after this returns.
        PlayGame.HomeJersey = HJERSEY
        PlayGame.VisitorJersey = VJERSEY

        labAwayTeam.Text = TeamList(VTEAM).GetMascotName() & ""
        labHomeTeam.Text = TeamList(HTEAM).GetMascotName() & ""

        ' Rechecked on every team change, so Next follows the current pair.
        ValidateNext()


    End Sub


    ''' <summary>
    ''' Enables Next only when both IDs are at least 1 and differ. Example: 5 and 5 disables it, and
    ''' so does 0 against 4, since 0 - 1 = -1. The And here evaluates all three tests.
    ''' </summary>
    Private Sub ValidateNext()
        Dim HomeNOTFCS, AwayNOTFCS As Integer


        HomeNOTFCS = HTEAM - 1
        AwayNOTFCS = VTEAM - 1

        If HomeNOTFCS >= 0 And AwayNOTFCS >= 0 And HTEAM <> VTEAM Then
            butNext.Enabled = True
        Else
            butNext.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' imgHome and imgHomeD form a toggle: only one is visible, and clicking it shows the other.
    ''' HomeControl 0 goes with chkHumanHome unchecked, 1 with checked.
    ''' </summary>
    Private Sub imgHome_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgHome.Click

        chkHumanHome.Checked = False
        imgHome.Visible = False
        imgHomeD.Visible = True

        PlayGame.HomeControl = 0

    End Sub


    ''' <summary>
    ''' Same toggle for the visitor: VisitorControl 0 goes with chkHumanAway unchecked.
    ''' </summary>
    Private Sub imgAway_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAway.Click

        chkHumanAway.Checked = False
        imgAway.Visible = False
        imgAwayD.Visible = True

        PlayGame.VisitorControl = 0

    End Sub


    ''' <summary>
    ''' Reverses imgAway_Click, setting VisitorControl 1 and checking chkHumanAway.
    ''' </summary>
    Private Sub imgAwayD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAwayD.Click

        chkHumanAway.Checked = True
        imgAway.Visible = True
        imgAwayD.Visible = False

        PlayGame.VisitorControl = 1

    End Sub


    ''' <summary>
    ''' Reverses imgHome_Click, setting HomeControl 1 and checking chkHumanHome.
    ''' </summary>
    Private Sub imgHomeD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgHomeD.Click

        chkHumanHome.Checked = True
        imgHome.Visible = True
        imgHomeD.Visible = False

        PlayGame.HomeControl = 1

    End Sub


    Private Sub butNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butNext.Click

        modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")

        PlayType = "2D"
        ' PlayGame already holds the teams, jerseys and control modes set on this form; the screen
        ' is set up before the engine initializes, and then frmGameScreen is shown. This form
        ' stays open.
        PlayGame.InitializeScreen()
        PlayGame.Initialize()

        frmGameScreen.Show()


    End Sub

    ''' <summary>
    ''' Sets every global league object to Nothing, deletes the working save files and closes the
    ''' form.
    ''' </summary>
    Private Sub butCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butCancel.Click
        modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")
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
        Dim j As Short
        ' Only slots 1 to 142 of ScheduleList are cleared; the array itself is kept.
        For j = 1 To 142
            ScheduleList(j) = Nothing
        Next j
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
        PlayGame = Nothing
        PlayList = Nothing
        SuggestionList = Nothing
        RecruitReportList = Nothing
        TransferList = Nothing

        ' Each delete is guarded because Kill raises an error when no file matches.
        If fileExists((My.Application.Info.DirectoryPath & "\saves\working.cbb")) Then
            Kill((My.Application.Info.DirectoryPath & "\saves\working.cbb"))
        End If

        ' The wildcard makes Kill delete every .coa file in the saves folder.
        If fileExists((My.Application.Info.DirectoryPath & "\saves\*.coa")) Then
            Kill((My.Application.Info.DirectoryPath & "\saves\*.coa"))
        End If
        Close()

    End Sub

    ''' <summary>
    ''' Does the same clean-up as butCancel_Click, step for step; a change to one probably belongs
    ''' in both.
    ''' </summary>
    Private Sub butBack_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butBack.Click

        modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")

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
        Dim j As Short
        For j = 1 To 142
            ScheduleList(j) = Nothing
        Next j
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
        PlayGame = Nothing
        PlayList = Nothing
        SuggestionList = Nothing
        RecruitReportList = Nothing
        TransferList = Nothing

        If fileExists((My.Application.Info.DirectoryPath & "\saves\working.cbb")) Then
            Kill((My.Application.Info.DirectoryPath & "\saves\working.cbb"))
        End If

        ' As in Cancel, the wildcard removes all .coa files in the saves folder before the form
        ' closes.
        If fileExists((My.Application.Info.DirectoryPath & "\saves\*.coa")) Then
            Kill((My.Application.Info.DirectoryPath & "\saves\*.coa"))
        End If
        Close()

    End Sub

End Class
