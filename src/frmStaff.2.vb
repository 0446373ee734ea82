' Staff screen for one team. Load gathers the per-slot coach widgets into arrays, moves them onto
' the header and base pictures, and wires their click handlers. It then fills a conference combo
' sorted by name, sets up the coach grid table and draws the loaded team. Picking a conference
' refills the team combo with that conference's teams sorted by school name, and picking a team
' sets League.TeamLoaded and redraws through DrawTeam. fbr lays the two pictures out for the
' current form size; Resize calls it only after Load has finished, and the faq flag makes
' team-combo changes during Load's binding do nothing.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Partial Public Class frmStaff
    Inherits LoadOnceForm

    ''' <summary>
    ''' Slot 0 widgets. Load's getControlArray calls collect these with their same-named siblings
    ''' into the Pos arrays, which the loops then index as slots 0 to 3.
    ''' </summary>
    Friend WithEvents imgDefense0 As System.Windows.Forms.PictureBox
    Friend WithEvents imgOffense0 As System.Windows.Forms.PictureBox
    Friend WithEvents butFire0 As System.Windows.Forms.Button
    Friend WithEvents butDemote0 As System.Windows.Forms.Button
    Friend WithEvents butPromote0 As System.Windows.Forms.Button
    Friend WithEvents butNegotiate0 As System.Windows.Forms.Button
    Friend WithEvents labPlayerDev0 As System.Windows.Forms.Label
    Friend WithEvents labScouting0 As System.Windows.Forms.Label
    Friend WithEvents labRecruiting0 As System.Windows.Forms.Label
    Friend WithEvents labDefense0 As System.Windows.Forms.Label
    Friend WithEvents labTemper0 As System.Windows.Forms.Label
    Friend WithEvents labDiscipline0 As System.Windows.Forms.Label
    Friend WithEvents labAcademics0 As System.Windows.Forms.Label
    Friend WithEvents labAmbition0 As System.Windows.Forms.Label
    Friend WithEvents labContractYears0 As System.Windows.Forms.Label
    Friend WithEvents labCareerEarnings0 As System.Windows.Forms.Label
    Friend WithEvents labContract0 As System.Windows.Forms.Label
    Friend WithEvents labCoachExperience0 As System.Windows.Forms.Label
    Friend WithEvents labOffense0 As System.Windows.Forms.Label
    Friend WithEvents labReputation0 As System.Windows.Forms.Label
    Friend WithEvents labCoachAge0 As System.Windows.Forms.Label
    Friend WithEvents labCoachName0 As System.Windows.Forms.Label
    Friend WithEvents imgCoach0 As System.Windows.Forms.PictureBox
    Friend WithEvents cmbTeams As System.Windows.Forms.ComboBox
    Friend WithEvents butViewCoaches As System.Windows.Forms.Button
    Friend WithEvents cmbConferences As System.Windows.Forms.ComboBox
    Friend WithEvents labTeamName As System.Windows.Forms.Label
    Friend WithEvents imgLogo As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' In Load, imgHeader becomes the parent of the logo and team name, and imgBase becomes the
    ''' parent of every slot widget. fbr can therefore move all of them by moving only these two
    ''' pictures.
    ''' </summary>
    Friend WithEvents imgHeader As System.Windows.Forms.PictureBox
    Friend WithEvents imgBase As System.Windows.Forms.PictureBox

    Dim faq As Boolean
    Dim LayoutReady As Boolean
    ''' <summary>
    ''' Check boxes named chkPosition inside fraAvailable; only entries 2 to 4 get a Click handler
    ''' in Load.
    ''' </summary>
    Dim fbm() As CheckBox
    ''' <summary>
    ''' Conference ID and name pairs in alphabetical order, used as the DataSource of
    ''' cmbConferences.
    ''' </summary>
    Dim fbn As New ArrayList
    ''' <summary>
    ''' Team ID and school name pairs for the selected conference, used as the DataSource of
    ''' cmbTeams and rebuilt on each conference change.
    ''' </summary>
    Dim fbo As New ArrayList
    ''' <summary>
    ''' Table behind CoachGrid through CoachGridSource. Its ten columns are added once in Load, and
    ''' the cid and lname columns stay hidden in the grid.
    ''' </summary>
    Private fbq As New DataTable

    Private Sub frmStaff_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sWork As String
        Dim i, i2, i3 As Short
        Dim asConf(35) As String
        Dim aiConf(35) As Int16

        sActiveForm = ""

        ' faq stays False until the conference and team combos are filled, so
        ' cmbTeams_SelectedIndexChanged does not change League.TeamLoaded or call DrawTeam while
        ' binding. LayoutReady keeps Resize from running fbr before the controls below are reparented,
        ' because setting Dock to Fill raises Resize.
        faq = False
        LayoutReady = False
        ' The loops below treat index i of every one of these arrays as the same coach slot, so
        ' each array must hold slots 0 to 3 in matching order.
        PosPic = ControlArrayUtils.getControlArray(Me, "imgCoach", "")
        PosName = ControlArrayUtils.getControlArray(Me, "labCoachName", "")
        PosAge = ControlArrayUtils.getControlArray(Me, "labCoachAge", "")
        PosExp = ControlArrayUtils.getControlArray(Me, "labCoachExperience", "")
        PosSalary = ControlArrayUtils.getControlArray(Me, "labContract", "")
        PosContract = ControlArrayUtils.getControlArray(Me, "labContractYears", "")
        PosEarnings = ControlArrayUtils.getControlArray(Me, "labCareerEarnings", "")
        PosReputation = ControlArrayUtils.getControlArray(Me, "labReputation", "")
        PosAmbition = ControlArrayUtils.getControlArray(Me, "labAmbition", "")
        PosAcademics = ControlArrayUtils.getControlArray(Me, "labAcademics", "")
        PosDiscipline = ControlArrayUtils.getControlArray(Me, "labDiscipline", "")
        PosTemper = ControlArrayUtils.getControlArray(Me, "labTemper", "")
        PosOffSkill = ControlArrayUtils.getControlArray(Me, "labOffense", "")
        PosDefSkill = ControlArrayUtils.getControlArray(Me, "labDefense", "")
        PosRecruiting = ControlArrayUtils.getControlArray(Me, "labRecruiting", "")
        PosScouting = ControlArrayUtils.getControlArray(Me, "labScouting", "")
        PosTeaching = ControlArrayUtils.getControlArray(Me, "labPlayerDev", "")
        PosOff = ControlArrayUtils.getControlArray(Me, "imgOffense", "")
        PosDef = ControlArrayUtils.getControlArray(Me, "imgDefense", "")
        PosRec = ControlArrayUtils.getControlArray(Me, "imgRecruiting", "")
        PosSco = ControlArrayUtils.getControlArray(Me, "imgScouting", "")
        PosTea = ControlArrayUtils.getControlArray(Me, "imgPlayerDev", "")
        PosDemote = ControlArrayUtils.getControlArray(Me, "butDemote", "")
        PosPromote = ControlArrayUtils.getControlArray(Me, "butPromote", "")
        PosCoach = ControlArrayUtils.getControlArray(Me, "butFire", "")
        PosExtend = ControlArrayUtils.getControlArray(Me, "butNegotiate", "")
        fbm = ControlArrayUtils.getControlArrayPanel(Me, fraAvailable, "chkPosition", "")

        ' Changing Parent alone would keep the old Location, now read relative to the new parent.
        ' Mapping form coordinates to screen and back into the header's client coordinates keeps
        ' the logo where it was drawn.
        imgLogo.Location = imgHeader.PointToClient(Me.PointToScreen(imgLogo.Location))
        imgLogo.Parent = imgHeader

        labTeamName.Location = imgHeader.PointToClient(Me.PointToScreen(labTeamName.Location))
        labTeamName.Parent = imgHeader

        ' The same conversion moves each slot widget onto imgBase, so it keeps its place on screen
        ' and afterwards follows imgBase when fbr changes its Top.
        For i = 0 To 3
            PosPic(i).Location = imgBase.PointToClient(Me.PointToScreen(PosPic(i).Location))
            PosPic(i).Parent = imgBase

            PosName(i).Location = imgBase.PointToClient(Me.PointToScreen(PosName(i).Location))
            PosName(i).Parent = imgBase

            PosAge(i).Location = imgBase.PointToClient(Me.PointToScreen(PosAge(i).Location))
            PosAge(i).Parent = imgBase

            PosExp(i).Location = imgBase.PointToClient(Me.PointToScreen(PosExp(i).Location))
            PosExp(i).Parent = imgBase

            PosSalary(i).Location = imgBase.PointToClient(Me.PointToScreen(PosSalary(i).Location))
            PosSalary(i).Parent = imgBase

            PosContract(i).Location = imgBase.PointToClient(Me.PointToScreen(PosContract(i).Location))
            PosContract(i).Parent = imgBase

            PosEarnings(i).Location = imgBase.PointToClient(Me.PointToScreen(PosEarnings(i).Location))
            PosEarnings(i).Parent = imgBase

            PosReputation(i).Location = imgBase.PointToClient(Me.PointToScreen(PosReputation(i).Location))
            PosReputation(i).Parent = imgBase

            PosAcademics(i).Location = imgBase.PointToClient(Me.PointToScreen(PosAcademics(i).Location))
            PosAcademics(i).Parent = imgBase

            PosAmbition(i).Location = imgBase.PointToClient(Me.PointToScreen(PosAmbition(i).Location))
            PosAmbition(i).Parent = imgBase

            PosDiscipline(i).Location = imgBase.PointToClient(Me.PointToScreen(PosDiscipline(i).Location))
            PosDiscipline(i).Parent = imgBase

            PosTemper(i).Location = imgBase.PointToClient(Me.PointToScreen(PosTemper(i).Location))
            PosTemper(i).Parent = imgBase

            PosOffSkill(i).Location = imgBase.PointToClient(Me.PointToScreen(PosOffSkill(i).Location))
            PosOffSkill(i).Parent = imgBase

            PosDefSkill(i).Location = imgBase.PointToClient(Me.PointToScreen(PosDefSkill(i).Location))
            PosDefSkill(i).Parent = imgBase

            PosRecruiting(i).Location = imgBase.PointToClient(Me.PointToScreen(PosRecruiting(i).Location))
            PosRecruiting(i).Parent = imgBase

            PosScouting(i).Location = imgBase.PointToClient(Me.PointToScreen(PosScouting(i).Location))
            PosScouting(i).Parent = imgBase

            PosTeaching(i).Location = imgBase.PointToClient(Me.PointToScreen(PosTeaching(i).Location))
            PosTeaching(i).Parent = imgBase

            PosOff(i).Location = imgBase.PointToClient(Me.PointToScreen(PosOff(i).Location))
            PosOff(i).Parent = imgBase

            PosDef(i).Location = imgBase.PointToClient(Me.PointToScreen(PosDef(i).Location))
            PosDef(i).Parent = imgBase

            PosRec(i).Location = imgBase.PointToClient(Me.PointToScreen(PosRec(i).Location))
            PosRec(i).Parent = imgBase

            PosSco(i).Location = imgBase.PointToClient(Me.PointToScreen(PosSco(i).Location))
            PosSco(i).Parent = imgBase

            PosTea(i).Location = imgBase.PointToClient(Me.PointToScreen(PosTea(i).Location))
            PosTea(i).Parent = imgBase

            PosPromote(i).Location = imgBase.PointToClient(Me.PointToScreen(PosPromote(i).Location))
            PosPromote(i).Parent = imgBase

            PosDemote(i).Location = imgBase.PointToClient(Me.PointToScreen(PosDemote(i).Location))
            PosDemote(i).Parent = imgBase

            PosCoach(i).Location = imgBase.PointToClient(Me.PointToScreen(PosCoach(i).Location))
            PosCoach(i).Parent = imgBase

            PosExtend(i).Location = imgBase.PointToClient(Me.PointToScreen(PosExtend(i).Location))
            PosExtend(i).Parent = imgBase
        Next i


        ' Only check boxes 2, 3 and 4 of fbm respond to clicks; entries 0 and 1 get no handler
        ' here.
        For i = 2 To 4
            AddHandler fbm(i).Click, AddressOf Handles_chkCoachAvailable_CheckedChanged
        Next i

        ' All four slots share one handler per button kind, so any slot-specific work depends on
        ' the sender.
        For i = 0 To 3
            AddHandler PosDemote(i).Click, AddressOf butDemote_Click
            AddHandler PosPromote(i).Click, AddressOf butPromote_Click
            AddHandler PosCoach(i).Click, AddressOf Handles_butFire_Click
            AddHandler PosExtend(i).Click, AddressOf Handles_butExtend_Click
        Next i

        ' Names respond to DoubleClick, although the handler is called PosName_Click.
        For i = 0 To 3
            AddHandler PosName(i).DoubleClick, AddressOf PosName_Click
        Next i

        fbn.Clear()
        cmbConferences.DataSource = Nothing
        cmbConferences.Items.Clear()
        ' These arrays are 1-based and sized 35, so ConferenceList can hold at most 35
        ' conferences; element 0 is never used.
        For i = 1 To ConferenceList.Count
            asConf(i) = ConferenceList.Item(i).GetConfName
            aiConf(i) = ConferenceList.Item(i).ConferenceID
        Next i

        ' Bubble sort by name that swaps the matching ID along with each name, so pair i stays
        ' aligned. It always makes Count full passes. Example: C, A, B becomes A, C, B after the
        ' first compare and A, B, C after the second.
        For i = 1 To ConferenceList.Count
            For i2 = 1 To ConferenceList.Count - 1
                If asConf(i2) > asConf(i2 + 1) Then
                    sWork = asConf(i2)
                    asConf(i2) = asConf(i2 + 1)
                    asConf(i2 + 1) = sWork
                    i3 = aiConf(i2)
                    aiConf(i2) = aiConf(i2 + 1)
                    aiConf(i2 + 1) = i3
                End If
            Next i2
        Next i

        For i = 1 To ConferenceList.Count
            sWork = asConf(i)
            fbn.Add(New ValueDescriptionPair(aiConf(i), sWork))
        Next i

        With Me.cmbConferences
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = (fbn)
        End With

        ' After the loop above, i is Count + 1, so i - 2 is Count - 1, the last index of the
        ' zero-based fbn; 12 conferences give indices 0 to 11. Selecting the loaded team's
        ' conference runs cmbConferences_SelectedIndexChanged, which fills cmbTeams while faq is
        ' still False.
        For i2 = 0 To i - 2
            If fbn.Item(i2).value = TeamList.Item(League.TeamLoaded).ConferenceID Then
                cmbConferences.SelectedIndex = i2
            End If
        Next i2

        ' From here on, a change of team by the user reloads the staff through DrawTeam.
        faq = True

        ' Column order matters because the width settings below address columns by index. Name is
        ' column 0, and cid and lname are columns 8 and 9, which stay in the table but are hidden.
        fbq.Columns.Add("Name", GetType(String))
        fbq.Columns.Add("Age", GetType(Int16))
        fbq.Columns.Add("Offense", GetType(Int16))
        fbq.Columns.Add("Defense", GetType(Int16))
        fbq.Columns.Add("Recruiting", GetType(Int16))
        fbq.Columns.Add("Scouting", GetType(Int16))
        fbq.Columns.Add("DevPlayer", GetType(Int16))
        fbq.Columns.Add("Reputation", GetType(Int16))
        fbq.Columns.Add("cid", GetType(Int16))
        fbq.Columns.Add("lname", GetType(String))

        CoachGridSource.DataSource = fbq
        CoachGrid.DataSource = CoachGridSource

        CoachGrid.Columns(0).Width = 176
        For i = 1 To 6
            CoachGrid.Columns(i).Width = 100
        Next i
        CoachGrid.Columns(7).Width = 51

        CoachGrid.Columns(8).Width = CoachGrid.Columns(8).MinimumWidth
        CoachGrid.Columns(8).Visible = False
        CoachGrid.Columns(9).Width = CoachGrid.Columns(9).MinimumWidth
        CoachGrid.Columns(9).Visible = False

        CoachGrid.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        CoachGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        ' Draws the staff of League.TeamLoaded before the form is docked and laid out.
        DrawTeam()

        ' Docking to Fill raises Resize, but LayoutReady is still False at that point. fbr is
        ' therefore called explicitly below, after fraAvailable is placed.
        Me.MdiParent = frmBackground
        Me.Dock = DockStyle.Fill

        ' Centres fraAvailable horizontally on x = 507 and vertically on the form; for example, a
        ' panel 300 wide gets Left 357.
        fraAvailable.Left = 507 - (fraAvailable.Width / 2)
        fraAvailable.Top = (Me.Height / 2) - (fraAvailable.Height / 2)

        fbr()
        LayoutReady = True
    End Sub

    Private Sub frmStaff_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If LayoutReady Then
            fbr()
        End If
    End Sub

    ''' <summary>
    ''' Positions the header and base pictures for the current form size. The slot widgets, logo and
    ''' team name move with them because Load made them children of these pictures.
    ''' </summary>
    Private Sub fbr()
        Dim i, i2, i3, iCliffAdd As Short

        ' A form at Top 0 is pushed down 107 pixels and shortened by the same amount, so its
        ' bottom edge stays put. Since Top is then 107, later calls skip this step.
        If Me.Top = 0 Then
            Me.Top = 107
            Me.Height = Me.Height - 107
        End If

        modGlobal.DisplayWidgets()

        ' When the form is taller than 721 pixels, 130 pixels are left out of the height used for
        ' centring.
        If Me.Height > 721 Then
            i3 = Me.Height - 130
        Else
            i3 = Me.Height
        End If
        i2 = imgBase.Top
        ' Centres imgBase in the space below imgHeader within i3 pixels, with Int truncating the
        ' result. Example: Height 800 gives i3 670; with a header 100 high and a base 400 high,
        ' Top becomes (670 - 100 - 400) / 2 + 100 = 185.
        imgBase.Top = Int((i3 - imgHeader.Height - imgBase.Height) / 2) + imgHeader.Height
        i = imgBase.Top
        iCliffAdd = i - i2
        imgHeader.Width = Me.Width
        ' The logo sits 170 pixels left of the header's right edge, and the team name ends 10
        ' pixels left of the logo, so both follow the form width.
        imgLogo.Left = imgHeader.Width - 170
        labTeamName.Left = imgLogo.Left - labTeamName.Width - 10

    End Sub

    ''' <summary>
    ''' Rebuilds the team list for the chosen conference, using the same fill, sort and bind steps
    ''' that Load uses for the conference combo.
    ''' </summary>
    Private Sub cmbConferences_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbConferences.SelectedIndexChanged
        Dim sWork As String
        Dim i, i2, i3 As Short
        Dim sTeam As String
        ' These arrays are 1-based and sized 18, so a conference can have at most 18 teams.
        Dim asTeam(18) As String
        Dim aiTeam(18) As Int16

        ConferenceLoaded = CShort(cmbConferences.SelectedValue)
        fbo.Clear()
        cmbTeams.DataSource = Nothing
        cmbTeams.Items.Clear()
        For i = 1 To ConferenceList.Item(ConferenceLoaded).NumTeams
            ' GetTeams(i) gives the TeamList key of the conference's i-th team, which is then used
            ' to read that team's school name and ID.
            i2 = ConferenceList.Item(ConferenceLoaded).GetTeams(i)
            asTeam(i) = TeamList.Item(i2).GetSchoolName
            aiTeam(i) = TeamList.Item(i2).TeamID
        Next i

        For i = 1 To ConferenceList.Item(ConferenceLoaded).NumTeams
            For i2 = 1 To ConferenceList.Item(ConferenceLoaded).NumTeams - 1
                If asTeam(i2) > asTeam(i2 + 1) Then
                    sWork = asTeam(i2)
                    asTeam(i2) = asTeam(i2 + 1)
                    asTeam(i2 + 1) = sWork
                    i3 = aiTeam(i2)
                    aiTeam(i2) = aiTeam(i2 + 1)
                    aiTeam(i2 + 1) = i3
                End If
            Next i2
        Next i

        For i = 1 To ConferenceList.Item(ConferenceLoaded).NumTeams
            sTeam = asTeam(i)
            fbo.Add(New ValueDescriptionPair(aiTeam(i), sTeam))
        Next i

        With Me.cmbTeams
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = (fbo)
        End With

        ' After the last loop, i is NumTeams + 1, so this covers indices 0 to NumTeams - 1. It
        ' selects the loaded team when that team belongs to this conference; otherwise this loop
        ' sets no index.
        For i2 = 0 To i - 2
            If fbo.Item(i2).value = League.TeamLoaded Then
                cmbTeams.SelectedIndex = i2
            End If
        Next i2

    End Sub

    ''' <summary>
    ''' Besides the faq guard, the SelectedValue check skips changes where the combo has no selected
    ''' value. In either case League.TeamLoaded stays as it was and nothing is redrawn.
    ''' </summary>
    Private Sub cmbTeams_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTeams.SelectedIndexChanged
        If faq And cmbTeams.SelectedValue <> Nothing Then
            League.TeamLoaded = CShort(cmbTeams.SelectedValue)
            DrawTeam()
        End If
    End Sub

End Class
