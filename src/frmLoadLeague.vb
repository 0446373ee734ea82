''' <summary>
''' Login screen for an opened league. On load it lists the human coaches sorted by name, adds a
''' commissioner entry with value 0 at the end, and binds the list to the combo box. On Continue it
''' checks the chosen entry, plus the coach or league password in a multiplayer league. It then
''' records the coach and team in League and UserLoaded, reloads frmTopBar and shows its menu
''' controls. The login frame is kept centred on resize, and the background image is released when
''' the form closes.
''' </summary>
Public Class frmLoadLeague
    ''' <summary>
    ''' Data source for cmbCoaches, holding one ValueDescriptionPair per entry, where Value is a
    ''' coach ID, or 0 for the commissioner.
    ''' </summary>
    Private CoachNames As New ArrayList

    Private Sub frmLoadLeague_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Int16
        ' Both arrays use slots 1 to j, with slot 0 unused. j ends as the number of human coaches,
        ' so unused trailing slots are never read.
        Dim c(CoachList.Count) As String
        Dim ci(CoachList.Count) As Int16
        Dim j As Int16
        Dim k As Int16
        Dim temp As Int16
        Dim stemp As String
        j = 0
        If League.IsMPLeague = True Then
            txtPassword.Enabled = True
        Else
            txtPassword.Enabled = False
        End If
        ' CoachList is read 1-based here, and only human coaches are offered for login.
        For i = 1 To CoachList.Count
            If CoachList.Item(i).IsHuman = True Then
                j = j + 1
                c(j) = CoachList.Item(i).GetFirstName & " " & CoachList.Item(i).GetLastName
                ci(j) = CoachList.Item(i).CoachID
            End If
        Next i
        ' A bubble sort by full name that swaps the ID array alongside, so each ID stays with its
        ' name. For example, "Zed A" before "Amy B" swaps both the names and their IDs.
        For i = 1 To j
            For k = 1 To j - 1
                If c(k) > c(k + 1) Then
                    stemp = c(k)
                    c(k) = c(k + 1)
                    c(k + 1) = stemp
                    temp = ci(k)
                    ci(k) = ci(k + 1)
                    ci(k + 1) = temp
                End If
            Next k
        Next i
		cmbCoaches.Items.Clear()
		For i = 1 To j
			CoachNames.Add(New ValueDescriptionPair(ci(i), c(i)))
		Next i

		' The commissioner entry is added after sorting, so it always appears last. Its value 0
		' selects the commissioner branch in butContinue_Click.
		CoachNames.Add(New ValueDescriptionPair(0, "Commissioner's Office"))

		With cmbCoaches
			.DisplayMember = "Description"
			.ValueMember = "Value"
			.DataSource = CoachNames
		End With
		Me.MdiParent = frmBackground
        Me.Dock = DockStyle.Fill
        Me.BackgroundImageLayout = ImageLayout.Stretch
        If fileExists(My.Application.Info.DirectoryPath & "/graphics/resource/bg.png") = True Then
            Me.BackgroundImage = Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/bg.png")
        Else
            Me.BackgroundImage = Nothing
        End If
        ' Centres the login frame. For example, a form width of 800 and a frame width of 300 give
        ' Left = 250.
        fraLogin.Left = (Me.Width - fraLogin.Width) / 2
        fraLogin.Top = (Me.Height - fraLogin.Height) / 2
    End Sub

    Private Sub butContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butContinue.Click
        ' Demo restrictions are checked before any selection is processed.
        If IsDemo = True Then
            If League.IsMPLeague = True Then
                MsgBox("Multiplayer Leagues cannot be loaded with the demo version")
                Exit Sub
            ElseIf League.SeasonID <> 2011 Then
                MsgBox("You cannot load a non-demo league with the demo")
                Exit Sub
            End If
        End If

        Dim loaded As Boolean = False

        ' A positive value is a coach ID and is passed straight to CoachList.Item, so the list is
        ' indexed by coach ID here.
        If cmbCoaches.SelectedValue > 0 Then
            If League.IsMPLeague = False Then
                ' A coach without a team (TeamID of 0 or less) loads with TeamLoaded = -1. This
                ' keeps it distinct from 0, which the commissioner uses.
                If CoachList.Item(cmbCoaches.SelectedValue).TeamID > 0 Then
                    League.TeamLoaded = CoachList.Item(cmbCoaches.SelectedValue).TeamID
                Else
                    League.TeamLoaded = -1
                End If
                SetSelectedCoach()
                frmTopBar.LoadCoach()
                loaded = True
                Me.Close()
            Else
                ' In a multiplayer league the coach's own password must match. The single-player
                ' branch above skips this check.
                If txtPassword.Text = CoachList.Item(cmbCoaches.SelectedValue).GetCoachPassword Then
                    If CoachList.Item(cmbCoaches.SelectedValue).TeamID > 0 Then
                        League.TeamLoaded = CoachList.Item(cmbCoaches.SelectedValue).TeamID
                    Else
                        League.TeamLoaded = -1
                    End If
                    SetSelectedCoach()
                    frmTopBar.LoadCoach()
                    loaded = True
                    Me.Close()
                Else
                    MsgBox("The password entered is incorrect!")
                End If
            End If
        ElseIf cmbCoaches.SelectedValue = 0 Then
            If League.IsMPLeague = False Then
                League.TeamLoaded = 0
                SetSelectedCoach()
                frmTopBar.LoadCoach()
                loaded = True
                Me.Close()
            Else
                If txtPassword.Text = League.GetLeaguePassword Then
                    League.TeamLoaded = 0
                    SetSelectedCoach()
                    frmTopBar.LoadCoach()
                    loaded = True
                    Me.Close()
                Else
                    MsgBox("The password entered is incorrect!")
                End If
            End If
        Else
            MsgBox("You need to select a valid user!")
        End If

        ' After a wrong password or an invalid selection, loaded stays False and the form stays
        ' open so the user can retry.
        If loaded = False Then
            Exit Sub
        End If

        ' The top bar's menu and navigation controls are revealed only after a successful load.
        With frmTopBar
            .fraTopBarMenu.Visible = True
            .fraUser.Visible = True
            .butCreate.Enabled = True
            .butLoad.Enabled = True
            .butSave.Enabled = True
            .butWidgets.Enabled = True
            .butOptions.Enabled = True
            .cmbCoaches.Visible = True
            .butClipboard.Visible = True
            .butCoachLineage.Visible = True
            .labCurrentDate.Visible = True
            .labRecord.Visible = True
            .labRank.Visible = True
            .labRPI.Visible = True
            .butAdvance.Visible = True
            .butAction.Visible = True
            .butPlaySim.Visible = True
            .butOffice.Visible = True
            .butStaff.Visible = True
            .butRoster.Visible = True
            .butSchedule.Visible = True
            .butTeamInfo.Visible = True
            .butTeamHistory.Visible = True
            .butStandings.Visible = True
            .butLeaders.Visible = True
            .butTeamStats.Visible = True
            .butAlmanac.Visible = True
            .butSearch.Visible = True
            .butRecruit.Visible = True
            .butAssign.Visible = True
        End With
    End Sub

    ''' <summary>
    ''' The league just opened from the main menu can be deleted instead of entered; frmDeleteLeague
    ''' removes the loaded league's file and returns to the main menu.
    ''' </summary>
    Private Sub butDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDelete.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        frmDeleteLeague.Show()
        frmDeleteLeague.BringToFront()
    End Sub

    Private Sub cmbCoaches_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCoaches.SelectedIndexChanged
        ' Continue is enabled only once a selection has been made.
        butContinue.Enabled = True
    End Sub

    ''' <summary>
    ''' Copies the selected ID into League.CoachLoaded and UserLoaded. It runs before
    ''' frmTopBar.LoadCoach in every success branch.
    ''' </summary>
    Private Sub SetSelectedCoach()
        League.CoachLoaded = cmbCoaches.SelectedValue
        UserLoaded = League.CoachLoaded
    End Sub

    Private Sub frmLoadLeague_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Applies the same centring as on load, so the frame stays in the middle when the form is
        ' resized.
        fraLogin.Left = (Me.Width - fraLogin.Width) / 2
        fraLogin.Top = (Me.Height - fraLogin.Height) / 2
    End Sub

    Private Sub frmLoadLeague_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' The image is detached before it is disposed, so the form never holds a disposed image.
        ' Disposing it also releases the file opened by Image.FromFile.
        Dim img As Image = Me.BackgroundImage
        Me.BackgroundImage = Nothing
        If img IsNot Nothing Then img.Dispose()
    End Sub
End Class
