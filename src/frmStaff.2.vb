Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Partial Public Class frmStaff
    Inherits System.Windows.Forms.Form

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
    Friend WithEvents imgHeader As System.Windows.Forms.PictureBox
    Friend WithEvents imgBase As System.Windows.Forms.PictureBox

    Dim faq As Boolean
    Dim BEAAA As Boolean
    Dim CEAA1() As PictureBox
    Dim far() As Label
    Dim fas() As Label
    Dim fat() As Label
    Dim fau() As Label
    Dim fav() As Label
    Dim faw() As Label
    Dim fax() As Label
    Dim fay() As Label
    Dim faz() As Label
    Dim fba() As Label
    Dim BFAAA() As Label
    Dim CFAA1() As Label
    Dim fbb() As Label
    Dim fbc() As Label
    Dim fbd() As Label
    Dim fbe() As Label
    Dim fbf() As PictureBox
    Dim fbg() As PictureBox
    Dim fbh() As PictureBox
    Dim fbi() As PictureBox
    Dim fbj() As PictureBox
    Dim fbk() As Button
    Dim BGAAA() As Button
    Dim CGAA1() As Button
    Dim fbl() As Button
    Dim fbm() As CheckBox
    Dim fbn As ArrayList
    Dim fbo As ArrayList
    Private fbq As DataTable

    Private Sub frmStaff_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sWork As String
        Dim i, i2, i3 As Short
        Dim asConf(35) As String
        Dim aiConf(35) As Int16

        sActiveForm = ""

        ' faq stays False until the conference and team combos are filled, so
        ' cmbTeams_SelectedIndexChanged does not change League.TeamLoaded or call fbu while
        ' binding. BEAAA keeps Resize from running fbr before the controls below are reparented,
        ' because setting Dock to Fill raises Resize.
        faq = False
        BEAAA = False
        CEAA1 = ControlArrayUtils.getControlArray(Me, "imgCoach", "")
        far = ControlArrayUtils.getControlArray(Me, "labCoachName", "")
        fas = ControlArrayUtils.getControlArray(Me, "labCoachAge", "")
        fat = ControlArrayUtils.getControlArray(Me, "labCoachExperience", "")
        fau = ControlArrayUtils.getControlArray(Me, "labContract", "")
        fav = ControlArrayUtils.getControlArray(Me, "labContractYears", "")
        faw = ControlArrayUtils.getControlArray(Me, "labCareerEarnings", "")
        fax = ControlArrayUtils.getControlArray(Me, "labReputation", "")
        fay = ControlArrayUtils.getControlArray(Me, "labAmbition", "")
        faz = ControlArrayUtils.getControlArray(Me, "labAcademics", "")
        fba = ControlArrayUtils.getControlArray(Me, "labDiscipline", "")
        BFAAA = ControlArrayUtils.getControlArray(Me, "labTemper", "")
        CFAA1 = ControlArrayUtils.getControlArray(Me, "labOffense", "")
        fbb = ControlArrayUtils.getControlArray(Me, "labDefense", "")
        fbc = ControlArrayUtils.getControlArray(Me, "labRecruiting", "")
        fbd = ControlArrayUtils.getControlArray(Me, "labScouting", "")
        fbe = ControlArrayUtils.getControlArray(Me, "labPlayerDev", "")
        fbf = ControlArrayUtils.getControlArray(Me, "imgOffense", "")
        fbg = ControlArrayUtils.getControlArray(Me, "imgDefense", "")
        fbh = ControlArrayUtils.getControlArray(Me, "imgRecruiting", "")
        fbi = ControlArrayUtils.getControlArray(Me, "imgScouting", "")
        fbj = ControlArrayUtils.getControlArray(Me, "imgPlayerDev", "")
        fbk = ControlArrayUtils.getControlArray(Me, "butDemote", "")
        BGAAA = ControlArrayUtils.getControlArray(Me, "butPromote", "")
        CGAA1 = ControlArrayUtils.getControlArray(Me, "butFire", "")
        fbl = ControlArrayUtils.getControlArray(Me, "butNegotiate", "")
        fbm = ControlArrayUtils.getControlArrayPanel(Me, fraAvailable, "chkPosition", "")

        ' The location is converted to imgHeader client coordinates before Parent changes, so the
        ' control keeps its place on screen. Reversing the two lines would shift it by imgHeader's
        ' offset.
        imgLogo.Location = imgHeader.PointToClient(Me.PointToScreen(imgLogo.Location))
        imgLogo.Parent = imgHeader

        labTeamName.Location = imgHeader.PointToClient(Me.PointToScreen(labTeamName.Location))
        labTeamName.Parent = imgHeader

        ' Each control array must hold at least four entries (indices 0 to 3), or this throws.
        For i = 0 To 3
            CEAA1(i).Location = imgBase.PointToClient(Me.PointToScreen(CEAA1(i).Location))
            CEAA1(i).Parent = imgBase

            far(i).Location = imgBase.PointToClient(Me.PointToScreen(far(i).Location))
            far(i).Parent = imgBase

            fas(i).Location = imgBase.PointToClient(Me.PointToScreen(fas(i).Location))
            fas(i).Parent = imgBase

            fat(i).Location = imgBase.PointToClient(Me.PointToScreen(fat(i).Location))
            fat(i).Parent = imgBase

            fau(i).Location = imgBase.PointToClient(Me.PointToScreen(fau(i).Location))
            fau(i).Parent = imgBase

            fav(i).Location = imgBase.PointToClient(Me.PointToScreen(fav(i).Location))
            fav(i).Parent = imgBase

            faw(i).Location = imgBase.PointToClient(Me.PointToScreen(faw(i).Location))
            faw(i).Parent = imgBase

            fax(i).Location = imgBase.PointToClient(Me.PointToScreen(fax(i).Location))
            fax(i).Parent = imgBase

            faz(i).Location = imgBase.PointToClient(Me.PointToScreen(faz(i).Location))
            faz(i).Parent = imgBase

            fay(i).Location = imgBase.PointToClient(Me.PointToScreen(fay(i).Location))
            fay(i).Parent = imgBase

            fba(i).Location = imgBase.PointToClient(Me.PointToScreen(fba(i).Location))
            fba(i).Parent = imgBase

            BFAAA(i).Location = imgBase.PointToClient(Me.PointToScreen(BFAAA(i).Location))
            BFAAA(i).Parent = imgBase

            CFAA1(i).Location = imgBase.PointToClient(Me.PointToScreen(CFAA1(i).Location))
            CFAA1(i).Parent = imgBase

            fbb(i).Location = imgBase.PointToClient(Me.PointToScreen(fbb(i).Location))
            fbb(i).Parent = imgBase

            fbc(i).Location = imgBase.PointToClient(Me.PointToScreen(fbc(i).Location))
            fbc(i).Parent = imgBase

            fbd(i).Location = imgBase.PointToClient(Me.PointToScreen(fbd(i).Location))
            fbd(i).Parent = imgBase

            fbe(i).Location = imgBase.PointToClient(Me.PointToScreen(fbe(i).Location))
            fbe(i).Parent = imgBase

            fbf(i).Location = imgBase.PointToClient(Me.PointToScreen(fbf(i).Location))
            fbf(i).Parent = imgBase

            fbg(i).Location = imgBase.PointToClient(Me.PointToScreen(fbg(i).Location))
            fbg(i).Parent = imgBase

            fbh(i).Location = imgBase.PointToClient(Me.PointToScreen(fbh(i).Location))
            fbh(i).Parent = imgBase

            fbi(i).Location = imgBase.PointToClient(Me.PointToScreen(fbi(i).Location))
            fbi(i).Parent = imgBase

            fbj(i).Location = imgBase.PointToClient(Me.PointToScreen(fbj(i).Location))
            fbj(i).Parent = imgBase

            BGAAA(i).Location = imgBase.PointToClient(Me.PointToScreen(BGAAA(i).Location))
            BGAAA(i).Parent = imgBase

            fbk(i).Location = imgBase.PointToClient(Me.PointToScreen(fbk(i).Location))
            fbk(i).Parent = imgBase

            CGAA1(i).Location = imgBase.PointToClient(Me.PointToScreen(CGAA1(i).Location))
            CGAA1(i).Parent = imgBase

            fbl(i).Location = imgBase.PointToClient(Me.PointToScreen(fbl(i).Location))
            fbl(i).Parent = imgBase
        Next i


        ' Only entries 2 to 4 of fbm get this handler, so fbm needs at least five entries.
        For i = 2 To 4
            AddHandler fbm(i).Click, AddressOf C0AA1
        Next i

        ' Each handler is shared by all four cards of its kind.
        For i = 0 To 3
            AddHandler fbk(i).Click, AddressOf fbx
            AddHandler BGAAA(i).Click, AddressOf fbw
            AddHandler CGAA1(i).Click, AddressOf fcd
            AddHandler fbl(i).Click, AddressOf fca
        Next i

        For i = 0 To 3
            AddHandler far(i).DoubleClick, AddressOf fbv
        Next i

        fbn.Clear()
        ' The DataSource is cleared first because Items cannot be changed while the combo is
        ' bound.
        cmbConferences.DataSource = Nothing
        cmbConferences.Items.Clear()
        ' Both arrays are filled from index 1 to Count and index 0 is not used, so more than 35
        ' conferences overflows asConf and aiConf.
        For i = 1 To ConferenceList.Count
            asConf(i) = ConferenceList.Item(i).GetConfName
            aiConf(i) = ConferenceList.Item(i).ConferenceID
        Next i

        ' This bubble sort orders the conferences by name. Each ID is swapped together with its
        ' name, so the pairs stay aligned.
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

        ' DisplayMember and ValueMember are set before DataSource so that binding uses them at
        ' once.
        With Me.cmbConferences
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = (fbn)
        End With

        ' After the loop above, i is ConferenceList.Count + 1, so i - 2 is the last index in fbn
        ' (3 conferences: i ends at 4, so indices 0 to 2 are checked). Changing i before this
        ' point breaks the range. Selecting the conference that contains the loaded team fires
        ' cmbConferences_SelectedIndexChanged, which fills the team list.
        For i2 = 0 To i - 2
            If fbn.Item(i2).value = TeamList.Item(League.TeamLoaded).ConferenceID Then
                cmbConferences.SelectedIndex = i2
            End If
        Next i2

        ' From here on, a change of team by the user reloads the staff through fbu.
        faq = True

        ' The column order matters, because the widths below are set by index. cid and lname are
        ' columns 8 and 9, which are hidden.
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

        CoachGrid.Columns(8).Width = 0
        CoachGrid.Columns(8).Visible = False
        CoachGrid.Columns(9).Width = 0
        CoachGrid.Columns(9).Visible = False

        CoachGrid.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        CoachGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        fbu()

        Me.MdiParent = frmBackground
        Me.Dock = DockStyle.Fill

        ' The panel is centred on x = 507 whatever the form width. The Double result is rounded
        ' when stored. Example: a width of 301 gives 356.5, which becomes 356.
        fraAvailable.Left = 507 - (fraAvailable.Width / 2)
        fraAvailable.Top = (Me.Height / 2) - (fraAvailable.Height / 2)

        ' This is called directly, since the Resize calls during Load were skipped.
        fbr()
        BEAAA = True
    End Sub

    Private Sub frmStaff_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If BEAAA Then
            fbr()
        End If
    End Sub

    Private Sub fbr()
        Dim i, i2, i3, iCliffAdd As Short

        ' This runs only while the form sits at the top. After the first pass Top is 107, so the
        ' height is reduced only once.
        If Me.Top = 0 Then
            Me.Top = 107
            Me.Height = Me.Height - 107
        End If

        modGlobal.DisplayWidgets()

        ' On forms taller than 721, 130 pixels are left out of the space used for centring.
        ' Example: Height 800 gives i3 = 670. With a 100 px header and a 400 px base, Top =
        ' Int((670 - 100 - 400) / 2) + 100 = 185.
        If Me.Height > 721 Then
            i3 = Me.Height - 130
        Else
            i3 = Me.Height
        End If
        i2 = imgBase.Top
        imgBase.Top = Int((i3 - imgHeader.Height - imgBase.Height) / 2) + imgHeader.Height
        i = imgBase.Top
        iCliffAdd = i - i2
        imgHeader.Width = Me.Width
        ' These values are in imgHeader coordinates, because Load reparented the logo and the team
        ' name. The logo keeps 170 px from the right edge, and the team name ends 10 px left of
        ' the logo.
        imgLogo.Left = imgHeader.Width - 170
        labTeamName.Left = imgLogo.Left - labTeamName.Width - 10

    End Sub

    Private Sub cmbConferences_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbConferences.SelectedIndexChanged
        Dim sWork As String
        Dim i, i2, i3 As Short
        Dim sTeam As String
        ' These arrays use indices 1 to 18, so a conference with more than 18 teams overflows
        ' them.
        Dim asTeam(18) As String
        Dim aiTeam(18) As Int16

        ' SelectedValue is the ConferenceID, and it is used directly as the key into
        ' ConferenceList.
        ConferenceLoaded = CShort(cmbConferences.SelectedValue)
        fbo.Clear()
        cmbTeams.DataSource = Nothing
        cmbTeams.Items.Clear()
        For i = 1 To ConferenceList.Item(ConferenceLoaded).NumTeams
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
            ' Binding selects index 0. Once faq is True, this makes the first team in name order
            ' the loaded team, unless the loop below finds League.TeamLoaded in this conference.
            .DataSource = (fbo)
        End With

        ' As in Load, i is NumTeams + 1 here, so this covers indices 0 to NumTeams - 1. With no
        ' teams, i ends at 1 and the loop does not run.
        For i2 = 0 To i - 2
            If fbo.Item(i2).value = League.TeamLoaded Then
                cmbTeams.SelectedIndex = i2
            End If
        Next i2

    End Sub

    Private Sub cmbTeams_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTeams.SelectedIndexChanged
        ' This skips calls made while the combo is unbound and has no selected value, and all
        ' calls before Load sets faq.
        If faq And cmbTeams.SelectedValue <> Nothing Then
            League.TeamLoaded = CShort(cmbTeams.SelectedValue)
            fbu()
        End If
    End Sub

End Class
