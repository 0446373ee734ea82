' Provides the team information screen, where the user picks a conference and team and edits that
' team's names, city, arena, capacity, colours, logo, court and jersey settings. Every edit is
' written straight into the shared TeamList entry selected by League.TeamLoaded, and SetupTeamData
' is called after image changes so the screen shows the new file. Form_Load moves the design-time
' controls into their panels and fills the conference combo sorted by name. Choosing a conference
' rebuilds the team combo, and choosing a team changes League.TeamLoaded. bFormLoaded keeps Resize
' from laying out the form until Form_Load has finished, and ResizeThisForm handles every later
' resize.
Partial Public Class frmTeamInfo
    Inherits LoadOnceForm

    ''' <summary>
    ''' Declared WithEvents so that handlers can bind to them with Handles; the labYear names share
    ''' the "labYear" prefix that Form_Load uses to gather aryChampYears.
    ''' </summary>
    Friend WithEvents labYear16 As System.Windows.Forms.Label
    Friend WithEvents labYear17 As System.Windows.Forms.Label
    Friend WithEvents butDown3 As System.Windows.Forms.Button
    Friend WithEvents labYear18 As System.Windows.Forms.Label
    Friend WithEvents butUp3 As System.Windows.Forms.Button
    Friend WithEvents labYear19 As System.Windows.Forms.Label
    Friend WithEvents labYear20 As System.Windows.Forms.Label
    Friend WithEvents labYear21 As System.Windows.Forms.Label
    Friend WithEvents labYear22 As System.Windows.Forms.Label
    Friend WithEvents labYear23 As System.Windows.Forms.Label
    Friend WithEvents labTourn6 As System.Windows.Forms.Label
    Friend WithEvents labTourn5 As System.Windows.Forms.Label
    Friend WithEvents butCloseBanners As System.Windows.Forms.Button

    ''' <summary>
    ''' Runs once when the form loads. It moves controls into their panels, fills and selects the
    ''' conference combo, sets up the admin and team data, docks the form in frmBackground and does
    ''' the first layout.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim intCap As Short, intNum As Short
        Dim strTeams(0 To 35) As String
        Dim intTeamBanners(0 To 35) As Short

        ' Clears the shared active-form name while this form sets itself up.
        sActiveForm = ""

        bFormLoading = False
        ' Stays False until the last line of this method, so any Resize events raised by docking
        ' or MDI parenting during load are ignored, and ResizeThisForm runs once, explicitly, at
        ' the end.
        bFormLoaded = False

        ' Collects the year labels inside fraChamps and the goal labels on the form by name
        ' prefix, so they can be reached by index.
        aryChampYears = ControlArrayUtils.getControlArrayPanel(Me, fraChamps, "labYear", "")
        aryLabGoals = ControlArrayUtils.getControlArray(Me, "labGoals", "")

        With imgLogo
            ' Converts the control's form-relative position to screen coordinates and then into
            ' imgHeader's client coordinates, so the control stays in the same place on screen
            ' after being reparented. Each block below repeats this for a different panel, so the
            ' controls move with their panel when ResizeThisForm shifts it.
            .Location = imgHeader.PointToClient(Me.PointToScreen(.Location))
            .Parent = imgHeader
        End With

        With labTeamName
            .Location = imgHeader.PointToClient(Me.PointToScreen(.Location))
            .Parent = imgHeader
        End With

        With labProbation
            .Location = imgHeader.PointToClient(Me.PointToScreen(.Location))
            .Parent = imgHeader
        End With

        With txtSchoolName
            .Location = picGenInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = picGenInfo
        End With

        With txtSchoolMascot
            .Location = picGenInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = picGenInfo
        End With

        With txtAbbrev
            .Location = picGenInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = picGenInfo
        End With

        With txtCity
            .Location = picGenInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = picGenInfo
        End With

        With txtArena
            .Location = picGenInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = picGenInfo
        End With

        With txtCapacity
            .Location = picGenInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = picGenInfo
        End With

        With cmbState
            .Location = picGenInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = picGenInfo
        End With

        With labFacilities
            .Location = picGenInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = picGenInfo
        End With

        With labAcademics
            .Location = picGenInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = picGenInfo
        End With

        With labConference
            .Location = picGenInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = picGenInfo
        End With

        With labConfPrestige
            .Location = picGenInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = picGenInfo
        End With

        With labPrestige
            .Location = picGenInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = picGenInfo
        End With

        With imgStarCP
            .Location = picGenInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = picGenInfo
        End With

        With imgStarP
            .Location = picGenInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = picGenInfo
        End With

        With labSAT
            .Location = picGenInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = picGenInfo
        End With

        With labRecord
            .Location = Me.picHistInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picHistInfo
        End With

        With labMainTournAppear
            .Location = Me.picHistInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picHistInfo
        End With

        With labSweetSixteens
            .Location = Me.picHistInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picHistInfo
        End With

        With labFinalFours
            .Location = Me.picHistInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picHistInfo
        End With

        With labMainTournChamps
            .Location = Me.picHistInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picHistInfo
        End With

        With labSecondTournAppear
            .Location = Me.picHistInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picHistInfo
        End With

        With labSecondTournChamps
            .Location = Me.picHistInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picHistInfo
        End With

        With labThirdTournAppear
            .Location = Me.picHistInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picHistInfo
        End With

        With labThirdTournChamps
            .Location = Me.picHistInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picHistInfo
        End With

        With labConfChamps
            .Location = Me.picHistInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picHistInfo
        End With

        With labTourn0
            .Location = Me.picHistInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picHistInfo
        End With

        With labTourn1
            .Location = Me.picHistInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picHistInfo
        End With

        With labTourn2
            .Location = Me.picHistInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picHistInfo
        End With

        With labTourn3
            .Location = Me.picHistInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picHistInfo
        End With

        With labTourn4
            .Location = Me.picHistInfo.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picHistInfo
        End With

        With cmbRival
            .Location = Me.picOptions.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picOptions
        End With

        With butLogo
            .Location = Me.picOptions.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picOptions
        End With

        With butCourt
            .Location = Me.picOptions.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picOptions
        End With

        With txtPrimaryColor
            .Location = Me.picOptions.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picOptions
        End With

        With txtSecondaryColor
            .Location = Me.picOptions.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picOptions
        End With

        With chkAlternate
            .Location = Me.picOptions.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picOptions
        End With

        With butHomeJ
            .Location = Me.picOptions.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picOptions
        End With

        With butAwayJ
            .Location = Me.picOptions.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picOptions
        End With

        With butAltJ
            .Location = Me.picOptions.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picOptions
        End With

        With imgHomeJ
            .Location = Me.picOptions.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picOptions
        End With

        With imgAwayJ
            .Location = Me.picOptions.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picOptions
        End With

        With imgAltJ
            .Location = Me.picOptions.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picOptions
        End With

        With imgShadow
            .Location = Me.picOptions.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picOptions
        End With

        With txtHomeJ
            .Location = Me.picOptions.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picOptions
        End With

        With txtAwayJ
            .Location = Me.picOptions.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picOptions
        End With

        With txtAltJ
            .Location = Me.picOptions.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picOptions
        End With

        With labOrigBudget
            .Location = picBudgetGoals.PointToClient(Me.PointToScreen(.Location))
            .Parent = picBudgetGoals
        End With

        With labCoachCosts
            .Location = Me.picBudgetGoals.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picBudgetGoals
        End With

        With labRecruitingCosts
            .Location = Me.picBudgetGoals.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picBudgetGoals
        End With

        With labCurrentBudget
            .Location = Me.picBudgetGoals.PointToClient(Me.PointToScreen(.Location))
            .Parent = Me.picBudgetGoals
        End With

        ' Reparents goal labels 0 through 4, so aryLabGoals must hold at least five labels.
        For intNum = 0 To 4
            With aryLabGoals(intNum)
                .Location = picBudgetGoals.PointToClient(Me.PointToScreen(.Location))
                .Parent = picBudgetGoals
            End With
        Next

        cmbConferencesGroupList.Clear()

        ' The DataSource must be cleared before Items.Clear, because a ComboBox does not allow its
        ' Items to be changed while it is bound.
        cmbConferences.DataSource = Nothing
        cmbConferences.Items.Clear()

        ' Copies each conference's name and ID into parallel arrays at indexes 1..Count. Index 0
        ' is unused, so the arrays hold at most 35 conferences.
        For intNum = 1 To ConferenceList.Count
            strTeams(intNum) = ConferenceList.Item(intNum).GetConfName
            intTeamBanners(intNum) = ConferenceList.Item(intNum).ConferenceID
        Next intNum

        Dim strTemp As String
        Dim strConfName As String
        Dim intTemp As Short
        Dim intLastTeam As Short

        ' Bubble sort by name: Count passes over neighbouring pairs. The ID in intTeamBanners is
        ' swapped in the same step as its name, so each ID stays paired with its conference. For
        ' example, ("West",3),("East",1) becomes ("East",1),("West",3).
        For intNum = 1 To ConferenceList.Count
            For intLastTeam = 1 To ConferenceList.Count - 1
                If strTeams(intLastTeam) > strTeams(intLastTeam + 1) Then
                    strTemp = strTeams(intLastTeam)
                    strTeams(intLastTeam) = strTeams(intLastTeam + 1)
                    strTeams(intLastTeam + 1) = strTemp

                    intTemp = intTeamBanners(intLastTeam)
                    intTeamBanners(intLastTeam) = intTeamBanners(intLastTeam + 1)
                    intTeamBanners(intLastTeam + 1) = intTemp
                End If
            Next intLastTeam
        Next intNum

        ' Builds the bound list in sorted order, with the conference ID as Value and its name as
        ' Description.
        For intCap = 1 To ConferenceList.Count
            strConfName = strTeams(intCap)

            cmbConferencesGroupList.Add(New ValueDescriptionPair _
                (intTeamBanners(intCap), strConfName))
        Next

        With cmbConferences
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = cmbConferencesGroupList
        End With

        ' After the loop above, intCap is Count+1, so this scans list indexes 0 to Count-1. For
        ' example, 5 conferences leave intCap at 6 and the scan runs 0..4.
        For intNum = 0 To intCap - 2

            ' Selects the conference of the team being shown. If this changes the index, it raises
            ' cmbConferences_SelectedIndexChanged, which rebuilds the team combo.
            If cmbConferencesGroupList.Item(intNum).value = TeamList.Item(League.TeamLoaded).ConferenceID Then
                cmbConferences.SelectedIndex = intNum
            End If
        Next

        ' Runs only after the conference combo is bound and selected, so both helpers see the
        ' current League.TeamLoaded and conference.
        SetupAdmin()
        SetupTeamData()

        Me.MdiParent = frmBackground
        Me.Dock = DockStyle.Fill

        ' The first layout is done here by hand, because bFormLoaded was still False during the
        ' docking above.
        ResizeThisForm()
        bFormLoaded = True
    End Sub


    Private Sub Form_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Ignores resizes that happen before Form_Load finishes.
        If bFormLoaded Then ResizeThisForm()
    End Sub


    ''' <summary>
    ''' Places the panels for the current form size. The general and history panels are centred
    ''' vertically below the header, the options and budget panels are stacked beside them, and the
    ''' header, logo, team name and championship frame are aligned to the width.
    ''' </summary>
    Private Sub ResizeThisForm()
        Dim tmpFormHeight As Short
        Dim intOriginalPicGenInfoTop As Short, topDifference As Short
        Dim intPicGenInfoTop As Short

        ' A form sitting at the very top is moved down 107 pixels and made 107 pixels shorter, so
        ' its bottom edge stays where it was.
        If Me.Top = 0 Then
            Me.Top = 107
            Me.Height = Me.Height - 107
        End If

        DisplayWidgets()

        ' On forms taller than 721 pixels, 130 pixels are held back from the height used for
        ' centring.
        If Me.Height > 721 Then
            tmpFormHeight = Me.Height - 130
        Else
            tmpFormHeight = Me.Height
        End If

        intOriginalPicGenInfoTop = picGenInfo.Top

        ' Splits the leftover height equally above and below the general and history panels,
        ' measured from the header. For example, with height 800, header 100, general 250 and
        ' history 300: Int((800-100-250-300)/2)+100 = 175.
        picGenInfo.Top = Int((tmpFormHeight - imgHeader.Height - picGenInfo.Height - picHistInfo.Height) / 2) + imgHeader.Height

        intPicGenInfoTop = picGenInfo.Top

        topDifference = intPicGenInfoTop - intOriginalPicGenInfoTop

        ' The history panel sits 5 pixels below the general panel; in the example it goes to
        ' 175+250+5 = 430.
        picHistInfo.Top = picGenInfo.Top + picGenInfo.Height + 5
        picOptions.Top = picGenInfo.Top
        picBudgetGoals.Top = Me.picOptions.Top + Me.picOptions.Height + 2

        imgHeader.Width = Me.Width
        ' The logo is kept 170 pixels in from the header's right edge, and the team name ends 10
        ' pixels to the left of the logo.
        imgLogo.Left = imgHeader.Width - 170
        labTeamName.Left = imgLogo.Left - labTeamName.Width - 10

        ' Centres the championship frame horizontally; Int drops any half pixel.
        fraChamps.Left = Int((Me.Width - fraChamps.Width) / 2)
    End Sub


    ''' <summary>
    ''' Rebuilds the team combo for the chosen conference, sorted by school name, and selects
    ''' League.TeamLoaded if it belongs to that conference.
    ''' </summary>
    Private Sub cmbConferences_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbConferences.SelectedIndexChanged
        Dim intNum As Short, intCount As Short
        ' Team arrays use indexes 1..NumTeams with index 0 unused, so a conference can list at
        ' most 18 teams here.
        Dim intTeamBanners(0 To 18) As Short
        Dim intTeam As Short
        Dim strTemp As String
        Dim strTeamName As String
        Dim intTemp As Short
        Dim intLastTeam As Short
        Dim strTeamNames(0 To 18) As String

        ' SelectedValue is the ConferenceID stored as Value in Form_Load, and it is used below as
        ' the key into ConferenceList.
        ConferenceLoaded = cmbConferences.SelectedValue

        cmbTeamsDropDownList.Clear()

        cmbTeams.DataSource = Nothing
        cmbTeams.Items.Clear()

        ' GetTeams(n) gives a team index into TeamList. The school name and TeamID are copied into
        ' parallel arrays.
        For intNum = 1 To ConferenceList.Item(ConferenceLoaded).NumTeams
            intTeam = ConferenceList.Item(ConferenceLoaded).GetTeams(intNum)
            strTeamNames(intNum) = TeamList.Item(intTeam).GetSchoolName()
            intTeamBanners(intNum) = TeamList.Item(intTeam).TeamID
        Next

        ' The same paired bubble sort as in Form_Load, ordering teams by school name while keeping
        ' each TeamID with its name.
        For intNum = 1 To ConferenceList.Item(ConferenceLoaded).NumTeams
            For intLastTeam = 1 To ConferenceList.Item(ConferenceLoaded).NumTeams - 1
                If strTeamNames(intLastTeam) > strTeamNames(intLastTeam + 1) Then
                    strTemp = strTeamNames(intLastTeam)
                    strTeamNames(intLastTeam) = strTeamNames(intLastTeam + 1)
                    strTeamNames(intLastTeam + 1) = strTemp

                    intTemp = intTeamBanners(intLastTeam)
                    intTeamBanners(intLastTeam) = intTeamBanners(intLastTeam + 1)
                    intTeamBanners(intLastTeam + 1) = intTemp
                End If
            Next intLastTeam
        Next intNum

        For intCount = 1 To ConferenceList.Item(ConferenceLoaded).NumTeams
            strTeamName = strTeamNames(intCount)

            cmbTeamsDropDownList.Add(New ValueDescriptionPair _
            (intTeamBanners(intCount), strTeamName))
        Next

        With cmbTeams
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = cmbTeamsDropDownList
        End With

        ' intCount ends at NumTeams+1, so this scans indexes 0 to NumTeams-1. If League.TeamLoaded
        ' is not in this conference, no index is set here.
        For intNum = 0 To intCount - 2
            If cmbTeamsDropDownList.Item(intNum).value = League.TeamLoaded Then cmbTeams.SelectedIndex = intNum
        Next

    End Sub


    Private Sub cmbTeams_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTeams.SelectedIndexChanged

        ' Acts only while bFormLoading is set and the combo has a value. In that case the chosen
        ' TeamID becomes the loaded team and the team data is shown again.
        If bFormLoading And cmbTeams.SelectedValue <> Nothing Then
            League.TeamLoaded = cmbTeams.SelectedValue
            SetupTeamData()
        End If

    End Sub

    Private Sub btnTrophies_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butTrophyCase.Click

        ' Opens the trophy case form and closes this one.
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        frmTrophyCase.Show()
        Me.Close()

    End Sub

    Private Sub butChamps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butChamps.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' Hides the button and shows the championship frame in its place.
        butChamps.Visible = False
        fraChamps.Visible = True

    End Sub


    Private Sub chkAlternate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAlternate.CheckedChanged

        ' Checking the box enables the alternate-jersey button and hides imgShadow. Unchecking it
        ' disables the button, shows imgShadow and resets the stored alternate jersey file to
        ' "n_a.jpg".
        If chkAlternate.Checked = True Then
            butAltJ.Enabled = True
            imgShadow.Visible = False
        Else
            butAltJ.Enabled = False
            imgShadow.Visible = True
            TeamList.Item(League.TeamLoaded).SetAlternateJerseyPath("n_a.jpg")
        End If

    End Sub


    Private Sub butAltJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAltJ.Click

        ' The same steps are used for the away jersey, home jersey, logo and court: open a file
        ' dialog in the matching graphics folder, and unless it is cancelled, store the picked
        ' file and refresh with SetupTeamData.
        Dim altJ As New OpenFileDialog
        Dim choice As Integer

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        altJ.InitialDirectory = My.Application.Info.DirectoryPath + "\graphics\jerseys\"
        altJ.Title = "Available Files"
        choice = altJ.ShowDialog()

        If choice <> DialogResult.Cancel Then
            ' SafeFileName is only the file name, without its folder, so only the name is stored
            ' on the team.
            TeamList.Item(League.TeamLoaded).SetAlternateJerseyPath(altJ.SafeFileName)
            SetupTeamData()
        End If

    End Sub

    Private Sub butAwayJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAwayJ.Click

        Dim awayJ As New OpenFileDialog
        Dim choice As Integer

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        awayJ.InitialDirectory = My.Application.Info.DirectoryPath + "\graphics\jerseys\"
        awayJ.Title = "Available Files"
        choice = awayJ.ShowDialog()

        If choice <> DialogResult.Cancel Then
            ' A cancelled dialog leaves the stored away jersey unchanged.
            TeamList.Item(League.TeamLoaded).SetAwayJerseyPath(awayJ.SafeFileName)
            SetupTeamData()
        End If

    End Sub

    Private Sub butHomeJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butHomeJ.Click

        Dim homeJ As New OpenFileDialog
        Dim choice As Integer

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        homeJ.InitialDirectory = My.Application.Info.DirectoryPath + "\graphics\jerseys\"
        homeJ.Title = "Available Files"
        choice = homeJ.ShowDialog()

        If choice <> DialogResult.Cancel Then
            ' Stores the home jersey file name and redraws the team data so the new image appears.
            TeamList.Item(League.TeamLoaded).SetHomeJerseyPath(homeJ.SafeFileName)
            SetupTeamData()
        End If

    End Sub


    Private Sub butLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butLogo.Click

        Dim logo As New OpenFileDialog
        Dim choice As Integer

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' Logos are picked from graphics\logos instead of the jersey folder.
        logo.InitialDirectory = My.Application.Info.DirectoryPath + "\graphics\logos\"
        logo.Title = "Available Files"
        choice = logo.ShowDialog()

        If choice <> DialogResult.Cancel Then
            TeamList.Item(League.TeamLoaded).SetLogoPath(logo.SafeFileName)
            SetupTeamData()
        End If

    End Sub

    Private Sub butCourt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCourt.Click

        Dim court As New OpenFileDialog
        Dim choice As Integer

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' Court images are picked from graphics\courts.
        court.InitialDirectory = My.Application.Info.DirectoryPath + "\graphics\courts\"
        court.Title = "Available Files"
        choice = court.ShowDialog()

        If choice <> DialogResult.Cancel Then
            TeamList.Item(League.TeamLoaded).SetCourtPath(court.SafeFileName)
            SetupTeamData()
        End If

    End Sub


    ''' <summary>
    ''' The colour handlers share ColorDialog1. Each one starts the dialog on the team's stored
    ''' colour, and only on OK updates both the swatch and the stored value.
    ''' </summary>
    Private Sub txtHomeJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHomeJ.Click
        Dim clr As System.Windows.Forms.ColorDialog
        clr = Me.ColorDialog1
        ' The team stores colours as OLE colour integers, and FromOle/ToOle convert them to and
        ' from System.Drawing.Color.
        clr.Color = System.Drawing.ColorTranslator.FromOle(TeamList.Item(League.TeamLoaded).NumberColorHome)
        If (clr.ShowDialog = System.Windows.Forms.DialogResult.OK) Then
            txtHomeJ.BackColor = clr.Color
            TeamList.Item(League.TeamLoaded).NumberColorHome = _
                System.Drawing.ColorTranslator.ToOle(clr.Color)

        End If
    End Sub


    Private Sub txtAwayJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAwayJ.Click
        Dim clr As System.Windows.Forms.ColorDialog
        clr = Me.ColorDialog1
        ' Edits the away number colour. Cancel leaves the swatch and the stored value unchanged.
        clr.Color = System.Drawing.ColorTranslator.FromOle(TeamList.Item(League.TeamLoaded).NumberColorAway)
        If (clr.ShowDialog = System.Windows.Forms.DialogResult.OK) Then
            txtAwayJ.BackColor = clr.Color
            TeamList.Item(League.TeamLoaded).NumberColorAway = _
                System.Drawing.ColorTranslator.ToOle(clr.Color)
        End If
    End Sub


    Private Sub txtAltJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAltJ.Click
        Dim clr As System.Windows.Forms.ColorDialog
        clr = Me.ColorDialog1
        ' Edits the alternate jersey number colour.
        clr.Color = System.Drawing.ColorTranslator.FromOle(TeamList.Item(League.TeamLoaded).NumberColorAlternate)
        If (clr.ShowDialog = System.Windows.Forms.DialogResult.OK) Then
            txtAltJ.BackColor = clr.Color
            TeamList.Item(League.TeamLoaded).NumberColorAlternate = _
                System.Drawing.ColorTranslator.ToOle(clr.Color)
        End If
    End Sub

    Private Sub txtPrimaryColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrimaryColor.Click
        Dim clr As System.Windows.Forms.ColorDialog
        clr = Me.ColorDialog1
        ' Edits the team's primary colour.
        clr.Color = System.Drawing.ColorTranslator.FromOle(TeamList.Item(League.TeamLoaded).PrimeColor)
        If (clr.ShowDialog = System.Windows.Forms.DialogResult.OK) Then
            txtPrimaryColor.BackColor = clr.Color
            TeamList.Item(League.TeamLoaded).PrimeColor = _
                System.Drawing.ColorTranslator.ToOle(clr.Color)
        End If
    End Sub

    Private Sub txtSecondaryColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSecondaryColor.Click
        Dim clr As System.Windows.Forms.ColorDialog
        clr = Me.ColorDialog1
        ' Edits the team's secondary colour.
        clr.Color = System.Drawing.ColorTranslator.FromOle(TeamList.Item(League.TeamLoaded).SecondColor)
        If (clr.ShowDialog = System.Windows.Forms.DialogResult.OK) Then
            txtSecondaryColor.BackColor = clr.Color
            TeamList.Item(League.TeamLoaded).SecondColor = _
                System.Drawing.ColorTranslator.ToOle(clr.Color)
        End If
    End Sub


    ''' <summary>
    ''' The text handlers write every change straight to the loaded team, with no separate save
    ''' step.
    ''' </summary>
    Private Sub txtAbbrev_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAbbrev.TextChanged
        TeamList.Item(League.TeamLoaded).SetTeamAbbrev(txtAbbrev.Text)
    End Sub

    Private Sub txtArena_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtArena.TextChanged
        TeamList.Item(League.TeamLoaded).SetArena(txtArena.Text)
    End Sub

    Private Sub txtCapacity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCapacity.TextChanged

        ' Val reads the leading number and gives 0 for empty or non-numeric text. Any value below
        ' 100 is replaced by 100, which raises this handler again and stores 100. Because the
        ' check runs on every change, typing "5" or clearing the box gives 100 at once.
        If Val(txtCapacity.Text) < 100 Then
            txtCapacity.Text = 100
        End If

        ' CInt rounds a fractional entry before it is stored as the capacity.
        TeamList.Item(League.TeamLoaded).Capacity = CInt(Val(txtCapacity.Text))


    End Sub

    ''' <summary>
    ''' Saves the city name on the loaded team.
    ''' </summary>
    Private Sub txtCity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCity.TextChanged
        TeamList.Item(League.TeamLoaded).SetCityName(txtCity.Text)
    End Sub

    ''' <summary>
    ''' Saves the school name on the loaded team; the team combo is not rebuilt here.
    ''' </summary>
    Private Sub txtSchoolName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSchoolName.TextChanged
        TeamList.Item(League.TeamLoaded).SetSchoolName(txtSchoolName.Text)
    End Sub


End Class
