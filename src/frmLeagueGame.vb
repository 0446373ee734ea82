''' <summary>
''' Shows the matchup screen before a league game starts and lets the user pick jerseys and human or
''' CPU control for each side. DisplayTeams needs PlayGame to be set; it reads the home and visitor
''' IDs from it, fills the logos, jerseys, records and name labels, and copies the choices into the
''' shared HomeTeamTemp, AwayTeamTemp, jersey and control Temp globals. The jersey combo handlers
''' swap the jersey images and keep the jersey Temp globals in step, while the four image clicks
''' flip PlayGame.HomeControl or VisitorControl. Back clears PlayGame and PlayGameCast and returns
''' to the day schedule; the two Next buttons set PlayType and open frmPreGame. Load moves the
''' controls onto the imgBase picture and centres it, and Resize keeps it centred after that.
''' </summary>
Public Class frmLeagueGame
    ''' <summary>
    ''' Stays False until Load has placed the controls and done its own first centring, so the
    ''' Resize raised by setting Dock in Load does not call UpdateFormSize early.
    ''' </summary>
    Dim iResize1 As Boolean
    ''' <summary>
    ''' Team IDs taken from PlayGame, plus the chosen jersey per side as the combo index: 0 home
    ''' kit, 1 away kit, 2 alternate.
    ''' </summary>
    Dim iHomeTeam1, iAwayTeam1, iHomeJersey1, iAwayJersey1 As Integer


    Public Sub DisplayTeams()

        iHomeTeam1 = PlayGame.HomeID
        iAwayTeam1 = PlayGame.VisitorID

        ' A side counts as human only when the team is HumanOwned and the coach from GetCoachID(1)
        ' IsHuman. "And" does not short-circuit, so the CoachList lookup runs even for teams that
        ' are not human owned. imgHome visible means human and HomeControl 1; imgHomeD visible
        ' means CPU and HomeControl 0.
        If TeamList.Item(iHomeTeam1).HumanOwned = True And CoachList.Item(TeamList.Item(iHomeTeam1).GetCoachID(1)).IsHuman = True Then
            chkHumanHome.Checked = True
            imgHome.Visible = True
            imgHomeD.Visible = False
            PlayGame.HomeControl = 1
            ' imgHomeD stays enabled only for a human side, so the user can click back to human
            ' after handing it to the CPU. A CPU side shows imgHomeD disabled and cannot be
            ' switched to human.
            imgHomeD.Enabled = True
        Else
            chkHumanHome.Checked = False
            imgHome.Visible = False
            imgHomeD.Visible = True
            PlayGame.HomeControl = 0
            imgHomeD.Enabled = False
        End If

        If TeamList.Item(iAwayTeam1).HumanOwned = True And CoachList.Item(TeamList.Item(iAwayTeam1).GetCoachID(1)).IsHuman = True Then
            chkHumanAway.Checked = True
            imgAway.Visible = True
            imgAwayD.Visible = False
            PlayGame.VisitorControl = 1
            imgAwayD.Enabled = True
        Else
            chkHumanAway.Checked = False
            imgAway.Visible = False
            imgAwayD.Visible = True
            PlayGame.VisitorControl = 0
            imgAwayD.Enabled = False
        End If

        ' The jersey values copied here are whatever the fields held before this call; the combo
        ' handlers raised further down overwrite HomeJerseyTemp and AwayJerseyTemp.
        HomeTeamTemp = iHomeTeam1
        AwayTeamTemp = iAwayTeam1
        HomeJerseyTemp = iHomeJersey1
        AwayJerseyTemp = iAwayJersey1
        HomeControlTemp = PlayGame.HomeControl
        AwayControlTemp = PlayGame.VisitorControl


        ' The image path is the league logo folder joined to the team's file. A missing file
        ' leaves the picture empty instead of throwing.
        If fileExists(League.GetLogoPath & TeamList.Item(iHomeTeam1).GetLogoPath) Then
            Me.imgHomeLogo.Image = Bitmap.FromFile(League.GetLogoPath & TeamList.Item(iHomeTeam1).GetLogoPath)
        Else
            Me.imgHomeLogo.Image = Nothing
        End If

        If fileExists(League.GetLogoPath & TeamList.Item(iAwayTeam1).GetLogoPath) Then
            Me.imgAwayLogo.Image = Bitmap.FromFile(League.GetLogoPath & TeamList.Item(iAwayTeam1).GetLogoPath)
        Else
            Me.imgAwayLogo.Image = Nothing
        End If

        If fileExists(League.GetJerseyPath & TeamList.Item(iAwayTeam1).GetAwayJerseyPath) Then
            Me.imgAwayJersey.Image = Bitmap.FromFile(League.GetJerseyPath & TeamList.Item(iAwayTeam1).GetAwayJerseyPath)
        Else
            Me.imgAwayJersey.Image = Nothing
        End If

        ' Index 1 matches the "Away" combo entry, so the visitor defaults to its away kit.
        iAwayJersey1 = 1
        ' The record shows as "(wins-losses)"; for example 12 wins and 3 losses gives "(12-3)".
        Me.labAwayRecord.Text = "(" & CStr(CInt(TeamList.Item(iAwayTeam1).Wins)) & "-" & CStr(CInt(TeamList.Item(iAwayTeam1).Losses)) & ")"
        Me.cmbAwayJersey.Items.Clear()
        Me.cmbAwayJersey.Items.Add("Home")
        Me.cmbAwayJersey.Items.Add("Away")
        ' "Alternate" is added only when the team's alternate jersey path is not "n_a.gif", so
        ' index 2 exists only for those teams. Items.Clear has emptied the list, so setting
        ' SelectedIndex afterwards raises the change handler, which reloads the image and sets
        ' AwayJerseyTemp.
        If TeamList.Item(iAwayTeam1).GetAlternateJerseyPath <> "n_a.gif" Then
            Me.cmbAwayJersey.Items.Add("Alternate")
        End If
        Me.cmbAwayJersey.SelectedIndex = 1

        ' Tournament games leave the arena label as a single space instead of the home arena.
        If PlayGame.Tournament = True Then
            Me.labArena.Text = " "
        Else
            Me.labArena.Text = TeamList.Item(iHomeTeam1).GetArena
        End If

        If fileExists(League.GetJerseyPath & TeamList.Item(iHomeTeam1).GetHomeJerseyPath) Then
            Me.imgHomeJersey.Image = Bitmap.FromFile(League.GetJerseyPath & TeamList.Item(iHomeTeam1).GetHomeJerseyPath)
        Else
            Me.imgHomeJersey.Image = Nothing
        End If
        Me.labHomeRecord.Text = "(" & CStr(CInt(TeamList.Item(iHomeTeam1).Wins)) & "-" & CStr(CInt(TeamList.Item(iHomeTeam1).Losses)) & ")"
        iHomeJersey1 = 0
        Me.cmbHomeJersey.Items.Clear()
        Me.cmbHomeJersey.Items.Add("Home")
        Me.cmbHomeJersey.Items.Add("Away")
        If TeamList.Item(iHomeTeam1).GetAlternateJerseyPath <> "n_a.gif" Then
            Me.cmbHomeJersey.Items.Add("Alternate")
        End If
        Me.cmbHomeJersey.SelectedIndex = 0

        'set team name
        If PlayGame.TournamentNumber = 10 Then
            ' For tournament number 10 the labels show seeds. The schedule for the day is
            ' ScheduleList(League.GameDate - 196); for example GameDate 200 reads ScheduleList(4).
            ' The 1-based scan keeps the last entry whose home and visitor both match. With no
            ' match the seeds stay 0 and show as "(0)".
            Dim iSeedHome, iSeedVisitor As Short
            For z As Short = 1 To ScheduleList(League.GameDate - 196).Count
                If ScheduleList(League.GameDate - 196).Item(z).Home = iHomeTeam1 And ScheduleList(League.GameDate - 196).Item(z).Visitor = iAwayTeam1 Then
                    iSeedHome = ScheduleList(League.GameDate - 196).Item(z).HomeSeed
                    iSeedVisitor = ScheduleList(League.GameDate - 196).Item(z).VisitorSeed
                End If
            Next
            Me.labAwayTeam0.Text = "(" & CStr(iSeedVisitor) & ") " & TeamList.Item(iAwayTeam1).GetSchoolName
            Me.labAwayTeam1.Text = TeamList.Item(iAwayTeam1).GetMascotName
            Me.labHomeTeam0.Text = "(" & CStr(iSeedHome) & ") " & TeamList.Item(iHomeTeam1).GetSchoolName
            Me.labHomeTeam1.Text = TeamList.Item(iHomeTeam1).GetMascotName
        Else


            ' A ranked team gets a "#rank " prefix, for example "#5 " followed by the school name;
            ' rank 0 or below shows the plain school name.
            If TeamList.Item(iAwayTeam1).Rank > 0 Then
                Me.labAwayTeam0.Text = "#" & CStr(TeamList.Item(iAwayTeam1).Rank) & " " & TeamList.Item(iAwayTeam1).GetSchoolName
                Me.labAwayTeam1.Text = TeamList.Item(iAwayTeam1).GetMascotName
            Else
                Me.labAwayTeam0.Text = TeamList.Item(iAwayTeam1).GetSchoolName
                Me.labAwayTeam1.Text = TeamList.Item(iAwayTeam1).GetMascotName
            End If
            If TeamList.Item(iHomeTeam1).Rank > 0 Then
                Me.labHomeTeam0.Text = "#" & CStr(TeamList.Item(iHomeTeam1).Rank) & " " & TeamList.Item(iHomeTeam1).GetSchoolName
                Me.labHomeTeam1.Text = TeamList.Item(iHomeTeam1).GetMascotName
            Else
                Me.labHomeTeam0.Text = TeamList.Item(iHomeTeam1).GetSchoolName
                Me.labHomeTeam1.Text = TeamList.Item(iHomeTeam1).GetMascotName
            End If

        End If

    End Sub
    ''' <summary>
    ''' Index 0 loads the home kit, 1 the away kit, and any other index the alternate kit. The old
    ''' image is held until the new one is in the picture box and is disposed only then, so the
    ''' control never shows a disposed bitmap. The chosen index goes into both iAwayJersey1 and the
    ''' shared AwayJerseyTemp.
    ''' </summary>
    Private Sub cmbAwayJersey_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAwayJersey.SelectedIndexChanged
        Dim oldAwayJersey As Image = Me.imgAwayJersey.Image

        If Me.cmbAwayJersey.SelectedIndex = 0 Then
            If fileExists(League.GetJerseyPath & TeamList.Item(iAwayTeam1).GetHomeJerseyPath) Then
                Me.imgAwayJersey.Image = Bitmap.FromFile(League.GetJerseyPath & TeamList.Item(iAwayTeam1).GetHomeJerseyPath)
            Else
                Me.imgAwayJersey.Image = Nothing
            End If
        ElseIf Me.cmbAwayJersey.SelectedIndex = 1 Then
            If fileExists(League.GetJerseyPath & TeamList.Item(iAwayTeam1).GetAwayJerseyPath) Then
                Me.imgAwayJersey.Image = Bitmap.FromFile(League.GetJerseyPath & TeamList.Item(iAwayTeam1).GetAwayJerseyPath)
            Else
                Me.imgAwayJersey.Image = Nothing
            End If
        Else
            If fileExists(League.GetJerseyPath & TeamList.Item(iAwayTeam1).GetAlternateJerseyPath) Then
                Me.imgAwayJersey.Image = Bitmap.FromFile(League.GetJerseyPath & TeamList.Item(iAwayTeam1).GetAlternateJerseyPath)
            Else
                Me.imgAwayJersey.Image = Nothing
            End If
        End If
        ' Releases the bitmap that Bitmap.FromFile created for the earlier choice.
        If oldAwayJersey IsNot Nothing Then
            oldAwayJersey.Dispose()
        End If
        iAwayJersey1 = Me.cmbAwayJersey.SelectedIndex
        AwayJerseyTemp = iAwayJersey1
    End Sub
    ''' <summary>
    ''' Mirrors the away handler for the home side, storing the index in iHomeJersey1 and
    ''' HomeJerseyTemp.
    ''' </summary>
    Private Sub cmbHomeJersey_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbHomeJersey.SelectedIndexChanged
        Dim oldHomeJersey As Image = Me.imgHomeJersey.Image

        If Me.cmbHomeJersey.SelectedIndex = 0 Then
            If fileExists(League.GetJerseyPath & TeamList.Item(iHomeTeam1).GetHomeJerseyPath) Then
                Me.imgHomeJersey.Image = Bitmap.FromFile(League.GetJerseyPath & TeamList.Item(iHomeTeam1).GetHomeJerseyPath)
            Else
                Me.imgHomeJersey.Image = Nothing
            End If
        ElseIf Me.cmbHomeJersey.SelectedIndex = 1 Then
            If fileExists(League.GetJerseyPath & TeamList.Item(iHomeTeam1).GetAwayJerseyPath) Then
                Me.imgHomeJersey.Image = Bitmap.FromFile(League.GetJerseyPath & TeamList.Item(iHomeTeam1).GetAwayJerseyPath)
            Else
                Me.imgHomeJersey.Image = Nothing
            End If
        Else
            If fileExists(League.GetJerseyPath & TeamList.Item(iHomeTeam1).GetAlternateJerseyPath) Then
                Me.imgHomeJersey.Image = Bitmap.FromFile(League.GetJerseyPath & TeamList.Item(iHomeTeam1).GetAlternateJerseyPath)
            Else
                Me.imgHomeJersey.Image = Nothing
            End If
        End If
        If oldHomeJersey IsNot Nothing Then
            oldHomeJersey.Dispose()
        End If
        iHomeJersey1 = Me.cmbHomeJersey.SelectedIndex
        HomeJerseyTemp = iHomeJersey1
    End Sub

    ''' <summary>
    ''' Hands the home side to the CPU. Only PlayGame.HomeControl changes here; HomeControlTemp
    ''' keeps the value set in DisplayTeams.
    ''' </summary>
    Private Sub imgHome_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgHome.Click
        chkHumanHome.Checked = False
        Me.imgHome.Visible = False
        Me.imgHomeD.Visible = True
        PlayGame.HomeControl = 0
    End Sub

    ''' <summary>
    ''' Hands the visitor to the CPU, changing only PlayGame.VisitorControl.
    ''' </summary>
    Private Sub imgAway_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgAway.Click
        chkHumanAway.Checked = False
        Me.imgAway.Visible = False
        Me.imgAwayD.Visible = True
        PlayGame.VisitorControl = 0
    End Sub

    ''' <summary>
    ''' Returns the visitor to human control. This can only be clicked when DisplayTeams left
    ''' imgAwayD enabled.
    ''' </summary>
    Private Sub imgAwayD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgAwayD.Click
        chkHumanAway.Checked = True
        Me.imgAway.Visible = True
        Me.imgAwayD.Visible = False
        PlayGame.VisitorControl = 1
    End Sub

    ''' <summary>
    ''' Returns the home side to human control; it can only be reached when DisplayTeams enabled
    ''' imgHomeD.
    ''' </summary>
    Private Sub imgHomeD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgHomeD.Click
        chkHumanHome.Checked = True
        Me.imgHome.Visible = True
        Me.imgHomeD.Visible = False
        PlayGame.HomeControl = 1
    End Sub

    Private Sub butBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butBack.Click
        'restores everything and shows the DaySchedule form.
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        frmDaySchedule.butPlaySimButton.Enabled = True

        g_iProgress = 1


        ' Both game objects are cleared, so they must be set again before DisplayTeams or either
        ' Next button is used.
        PlayGame = Nothing
        PlayGameCast = Nothing


        ' Shows again the top bar panels that Load hid.
        With frmTopBar
            .fraMain.Visible = True
            .fraMenu.Visible = True
            .fraUser.Visible = True
            .fraTopBarMenu.Visible = True
            .picDDSCBLogo.Visible = True
        End With


        frmDaySchedule.Visible = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the pre-game form as a child of frmBackground for the "GC" play type. This button
    ''' reads Tournament from PlayGameCast, while the 2D button reads it from PlayGame. For a
    ''' tournament game, GameDate 295 shows imgBBS and any other date shows imgTourn.
    ''' </summary>
    Private Sub butNextGC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butNextGC.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        PlayType = "GC"
        frmPreGame.MdiParent = frmBackground
        frmPreGame.Visible = True

        If PlayGameCast.Tournament Then
            If League.GameDate <> 295 Then
                frmPreGame.imgTourn.Visible = True
            Else
                frmPreGame.imgBBS.Visible = True
            End If
        End If


    End Sub
    ''' <summary>
    ''' Same as the GC button, but for the "2D" play type and reading Tournament from PlayGame.
    ''' </summary>
    Private Sub butNext2D_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butNext2D.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")


        PlayType = "2D"

        frmPreGame.MdiParent = frmBackground
        frmPreGame.Visible = True

        If PlayGame.Tournament Then
            If League.GameDate <> 295 Then
                frmPreGame.imgTourn.Visible = True
            Else
                frmPreGame.imgBBS.Visible = True
            End If
        End If


    End Sub


    Private Sub frmLeagueGame_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        'variable to know which form is active
        sActiveForm = ""

        iResize1 = False

        'moves the controls from the form onto the background picturebox so they draw over it
        labArena.Location = imgBase.PointToClient(Me.PointToScreen(labArena.Location))
        ' Each control's location is first turned into screen coordinates from the form, then into
        ' imgBase coordinates. This must happen before Parent changes, so the control keeps its
        ' spot on screen and draws on top of the picture.
        labArena.Parent = imgBase

        imgAwayLogo.Location = imgBase.PointToClient(Me.PointToScreen(imgAwayLogo.Location))
        imgAwayLogo.Parent = imgBase

        labAwayTeam0.Location = imgBase.PointToClient(Me.PointToScreen(labAwayTeam0.Location))
        labAwayTeam0.Parent = imgBase

        labAwayTeam1.Location = imgBase.PointToClient(Me.PointToScreen(labAwayTeam1.Location))
        labAwayTeam1.Parent = imgBase

        labAwayRecord.Location = imgBase.PointToClient(Me.PointToScreen(labAwayRecord.Location))
        labAwayRecord.Parent = imgBase

        imgAwayD.Location = imgBase.PointToClient(Me.PointToScreen(imgAwayD.Location))
        imgAwayD.Parent = imgBase

        imgAway.Location = imgBase.PointToClient(Me.PointToScreen(imgAway.Location))
        imgAway.Parent = imgBase

        cmbAwayJersey.Location = imgBase.PointToClient(Me.PointToScreen(cmbAwayJersey.Location))
        cmbAwayJersey.Parent = imgBase

        imgAwayJersey.Location = imgBase.PointToClient(Me.PointToScreen(imgAwayJersey.Location))
        imgAwayJersey.Parent = imgBase

        imgHomeLogo.Location = imgBase.PointToClient(Me.PointToScreen(imgHomeLogo.Location))
        imgHomeLogo.Parent = imgBase

        labHomeTeam0.Location = imgBase.PointToClient(Me.PointToScreen(labHomeTeam0.Location))
        labHomeTeam0.Parent = imgBase

        labHomeTeam1.Location = imgBase.PointToClient(Me.PointToScreen(labHomeTeam1.Location))
        labHomeTeam1.Parent = imgBase

        labHomeRecord.Location = imgBase.PointToClient(Me.PointToScreen(labHomeRecord.Location))
        labHomeRecord.Parent = imgBase

        imgHomeD.Location = imgBase.PointToClient(Me.PointToScreen(imgHomeD.Location))
        imgHomeD.Parent = imgBase

        imgHome.Location = imgBase.PointToClient(Me.PointToScreen(imgHome.Location))
        imgHome.Parent = imgBase

        cmbHomeJersey.Location = imgBase.PointToClient(Me.PointToScreen(cmbHomeJersey.Location))
        cmbHomeJersey.Parent = imgBase

        imgHomeJersey.Location = imgBase.PointToClient(Me.PointToScreen(imgHomeJersey.Location))
        imgHomeJersey.Parent = imgBase

        butNext2D.Location = imgBase.PointToClient(Me.PointToScreen(butNext2D.Location))
        butNext2D.Parent = imgBase

        butNextGC.Location = imgBase.PointToClient(Me.PointToScreen(butNextGC.Location))
        butNextGC.Parent = imgBase

        butBack.Location = imgBase.PointToClient(Me.PointToScreen(butBack.Location))
        butBack.Parent = imgBase

        ' hides the top bar form

        With frmTopBar
            ' Hides the top bar panels while this screen is open; butBack_Click shows them again.
            .fraTopBarMenu.Visible = False
            .fraUser.Visible = False
            .fraMain.Visible = False
            .fraMenu.Visible = False
            .picDDSCBLogo.Visible = False
        End With

        'gets rid of gap at top so whole screen is not desktop
        MdiParent = frmBackground

        ' Setting Dock raises Resize, but iResize1 is still False, so the explicit UpdateFormSize
        ' call below does the first centring.
        Dock = DockStyle.Fill

        'use this to resize and center the form on screen change
        UpdateFormSize()

        ' From here on, each Resize centres imgBase again.
        iResize1 = True


    End Sub
    Private Sub Form_Resize1(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize
        'Moves picture boxes to keep them center of the form
        If iResize1 = True Then
            UpdateFormSize()
        End If
    End Sub
    Private Sub UpdateFormSize()

        ' Centres imgBase inside the form; for example a 1024-wide form and an 800-wide image give
        ' Left = 112. Int rounds down, so an odd gap such as 225 gives 112. A form smaller than
        ' the image gives a negative offset.
        imgBase.Left = Int((Me.Width - imgBase.Width) / 2)
        imgBase.Top = Int((Me.Height - imgBase.Height) / 2)


    End Sub

End Class
