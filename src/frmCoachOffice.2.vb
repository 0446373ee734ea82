' Sets up the coach office screen the first time it loads, then lays it out again on each resize.
' The Load handler moves the coach profile controls into picLeftBar and the office controls into
' picRightBar, keeping each one at the same spot on screen. It then builds control arrays from
' their containers and wires their click handlers. It also binds the news-day combo, the grids and
' three conference filter combos, fills the form and docks it into frmBackground. The Open flag
' stays False until all of that is done, so the Resize handler does not run ReSizeRoutine on a
' half-built form. ReSizeRoutine centres the two bars vertically within the form height and
' centres the frames across a fixed 1014-pixel width.
Option Explicit On

Imports EVBEMEX.ControlArrayUtils


Partial Public Class frmCoachOffice
    Inherits LoadOnceForm

    ''' <summary>
    ''' These WithEvents fields hold controls that the Load handler moves into picRightBar and later
    ''' looks up as members of the news and magazine control arrays.
    ''' </summary>
    Friend WithEvents labMagName4 As System.Windows.Forms.Label
    Friend WithEvents labMagName5 As System.Windows.Forms.Label
    ''' <summary>
    ''' picLeftBar and picRightBar are the containers that the Load handler moves controls into, and
    ''' ReSizeRoutine places every frame relative to them.
    ''' </summary>
    Friend WithEvents picLeftBar As System.Windows.Forms.PictureBox
    Friend WithEvents picRightBar As System.Windows.Forms.PictureBox
    Friend WithEvents labNews4 As System.Windows.Forms.Label
    Friend WithEvents labNews5 As System.Windows.Forms.Label
    Friend WithEvents labNews10 As System.Windows.Forms.Label
    Friend WithEvents labNews9 As System.Windows.Forms.Label
    Friend WithEvents labNews8 As System.Windows.Forms.Label
    Friend WithEvents labNews7 As System.Windows.Forms.Label
    Friend WithEvents labNews6 As System.Windows.Forms.Label
    Friend WithEvents butDeleteAll As System.Windows.Forms.Button
    Friend WithEvents butNews As System.Windows.Forms.Button
    Friend WithEvents imgMag6 As System.Windows.Forms.PictureBox
    Friend WithEvents labMagName6 As System.Windows.Forms.Label

    ''' <summary>
    ''' The order matters here: controls are moved before the control arrays are built from their
    ''' new containers, and Open is set True only as the last step.
    ''' </summary>
    Private Sub frmCoachOffice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'this sub runs first when frmCoachOffice appears

        Dim tmpConfList(33) As String
        Dim tmpConfIDList(33) As Short

        ' Moving controls, docking the form and changing its height all raise Resize, and the
        ' Resize handler checks this flag to skip layout until Load has finished.
        Open = False

        '--- Move contents of pictureboxes into form ---------------------------------------

        imgCoachPhoto.Location = picLeftBar.PointToClient(Me.PointToScreen(imgCoachPhoto.Location))
        ' The location is converted from form coordinates to picLeftBar client coordinates before
        ' Parent changes, so the control stays at the same place on screen. For example, a label
        ' at (120, 200) on the form ends up at (20, 50) in a bar whose client origin sits at (100,
        ' 150). If the two steps were swapped, the old form-relative point would be read inside
        ' the bar.
        imgCoachPhoto.Parent = picLeftBar
        labName.Location = picLeftBar.PointToClient(Me.PointToScreen(labName.Location))
        labName.Parent = picLeftBar
        labAge.Location = picLeftBar.PointToClient(Me.PointToScreen(labAge.Location))
        labAge.Parent = picLeftBar
        labExperience.Location = picLeftBar.PointToClient(Me.PointToScreen(labExperience.Location))
        labExperience.Parent = picLeftBar
        labContract.Location = picLeftBar.PointToClient(Me.PointToScreen(labContract.Location))
        labContract.Parent = picLeftBar
        labContractYears.Location = picLeftBar.PointToClient(Me.PointToScreen(labContractYears.Location))
        labContractYears.Parent = picLeftBar
        labEarnings.Location = picLeftBar.PointToClient(Me.PointToScreen(labEarnings.Location))
        labEarnings.Parent = picLeftBar
        imgJobSecurity.Location = picLeftBar.PointToClient(Me.PointToScreen(imgJobSecurity.Location))
        imgJobSecurity.Parent = picLeftBar
        labRating1.Location = picLeftBar.PointToClient(Me.PointToScreen(labRating1.Location))
        labRating1.Parent = picLeftBar
        labRating2.Location = picLeftBar.PointToClient(Me.PointToScreen(labRating2.Location))
        labRating2.Parent = picLeftBar
        labRating3.Location = picLeftBar.PointToClient(Me.PointToScreen(labRating3.Location))
        labRating3.Parent = picLeftBar
        labRating4.Location = picLeftBar.PointToClient(Me.PointToScreen(labRating4.Location))
        labRating4.Parent = picLeftBar
        labRating5.Location = picLeftBar.PointToClient(Me.PointToScreen(labRating5.Location))
        labRating5.Parent = picLeftBar
        labRating6.Location = picLeftBar.PointToClient(Me.PointToScreen(labRating6.Location))
        labRating6.Parent = picLeftBar
        imgRatingS1.Location = picLeftBar.PointToClient(Me.PointToScreen(imgRatingS1.Location))
        imgRatingS1.Parent = picLeftBar
        imgRatingS2.Location = picLeftBar.PointToClient(Me.PointToScreen(imgRatingS2.Location))
        imgRatingS2.Parent = picLeftBar
        imgRatingS3.Location = picLeftBar.PointToClient(Me.PointToScreen(imgRatingS3.Location))
        imgRatingS3.Parent = picLeftBar
        imgRatingS4.Location = picLeftBar.PointToClient(Me.PointToScreen(imgRatingS4.Location))
        imgRatingS4.Parent = picLeftBar
        imgRatingS5.Location = picLeftBar.PointToClient(Me.PointToScreen(imgRatingS5.Location))
        imgRatingS5.Parent = picLeftBar
        imgRatingP1.Location = picLeftBar.PointToClient(Me.PointToScreen(imgRatingP1.Location))
        imgRatingP1.Parent = picLeftBar
        imgRatingP2.Location = picLeftBar.PointToClient(Me.PointToScreen(imgRatingP2.Location))
        imgRatingP2.Parent = picLeftBar
        imgRatingP3.Location = picLeftBar.PointToClient(Me.PointToScreen(imgRatingP3.Location))
        imgRatingP3.Parent = picLeftBar
        imgRatingP4.Location = picLeftBar.PointToClient(Me.PointToScreen(imgRatingP4.Location))
        imgRatingP4.Parent = picLeftBar
        imgRatingP5.Location = picLeftBar.PointToClient(Me.PointToScreen(imgRatingP5.Location))
        imgRatingP5.Parent = picLeftBar
        imgRatingP6.Location = picLeftBar.PointToClient(Me.PointToScreen(imgRatingP6.Location))
        imgRatingP6.Parent = picLeftBar
        imgRatingP7.Location = picLeftBar.PointToClient(Me.PointToScreen(imgRatingP7.Location))
        imgRatingP7.Parent = picLeftBar
        imgRatingP8.Location = picLeftBar.PointToClient(Me.PointToScreen(imgRatingP8.Location))
        imgRatingP8.Parent = picLeftBar

        ' The right-bar controls are moved with the same convert-then-reparent pattern, this time
        ' into picRightBar.
        butDates.Location = picRightBar.PointToClient(Me.PointToScreen(butDates.Location))
        butDates.Parent = picRightBar
        butInfo.Location = picRightBar.PointToClient(Me.PointToScreen(butInfo.Location))
        butInfo.Parent = picRightBar
        butEmail.Location = picRightBar.PointToClient(Me.PointToScreen(butEmail.Location))
        butEmail.Parent = picRightBar
        butPhone.Location = picRightBar.PointToClient(Me.PointToScreen(butPhone.Location))
        butPhone.Parent = picRightBar
        butChangePhilosophy.Location = picRightBar.PointToClient(Me.PointToScreen(butChangePhilosophy.Location))
        butChangePhilosophy.Parent = picRightBar
        butUpload.Location = picRightBar.PointToClient(Me.PointToScreen(butUpload.Location))
        butUpload.Parent = picRightBar
        labNews1.Location = picRightBar.PointToClient(Me.PointToScreen(labNews1.Location))
        labNews1.Parent = picRightBar
        labNews2.Location = picRightBar.PointToClient(Me.PointToScreen(labNews2.Location))
        labNews2.Parent = picRightBar
        labNews3.Location = picRightBar.PointToClient(Me.PointToScreen(labNews3.Location))
        labNews3.Parent = picRightBar
        labNews4.Location = picRightBar.PointToClient(Me.PointToScreen(labNews4.Location))
        labNews4.Parent = picRightBar
        labNews5.Location = picRightBar.PointToClient(Me.PointToScreen(labNews5.Location))
        labNews5.Parent = picRightBar
        labNews6.Location = picRightBar.PointToClient(Me.PointToScreen(labNews6.Location))
        labNews6.Parent = picRightBar
        labNews7.Location = picRightBar.PointToClient(Me.PointToScreen(labNews7.Location))
        labNews7.Parent = picRightBar
        labNews8.Location = picRightBar.PointToClient(Me.PointToScreen(labNews8.Location))
        labNews8.Parent = picRightBar
        labNews9.Location = picRightBar.PointToClient(Me.PointToScreen(labNews9.Location))
        labNews9.Parent = picRightBar
        labNews10.Location = picRightBar.PointToClient(Me.PointToScreen(labNews10.Location))
        labNews10.Parent = picRightBar
        butNews.Location = picRightBar.PointToClient(Me.PointToScreen(butNews.Location))
        butNews.Parent = picRightBar
        labMagName1.Location = picRightBar.PointToClient(Me.PointToScreen(labMagName1.Location))
        labMagName1.Parent = picRightBar
        labMagName2.Location = picRightBar.PointToClient(Me.PointToScreen(labMagName2.Location))
        labMagName2.Parent = picRightBar
        labMagName3.Location = picRightBar.PointToClient(Me.PointToScreen(labMagName3.Location))
        labMagName3.Parent = picRightBar
        labMagName4.Location = picRightBar.PointToClient(Me.PointToScreen(labMagName4.Location))
        labMagName4.Parent = picRightBar
        labMagName5.Location = picRightBar.PointToClient(Me.PointToScreen(labMagName5.Location))
        labMagName5.Parent = picRightBar
        labMagName6.Location = picRightBar.PointToClient(Me.PointToScreen(labMagName6.Location))
        labMagName6.Parent = picRightBar
        imgMag1.Location = picRightBar.PointToClient(Me.PointToScreen(imgMag1.Location))
        imgMag1.Parent = picRightBar
        imgMag2.Location = picRightBar.PointToClient(Me.PointToScreen(imgMag2.Location))
        imgMag2.Parent = picRightBar
        imgMag3.Location = picRightBar.PointToClient(Me.PointToScreen(imgMag3.Location))
        imgMag3.Parent = picRightBar
        imgMag4.Location = picRightBar.PointToClient(Me.PointToScreen(imgMag4.Location))
        imgMag4.Parent = picRightBar
        imgMag5.Location = picRightBar.PointToClient(Me.PointToScreen(imgMag5.Location))
        imgMag5.Parent = picRightBar
        imgMag6.Location = picRightBar.PointToClient(Me.PointToScreen(imgMag6.Location))
        imgMag6.Parent = picRightBar

        '-----------------------------------------------------------------------------------

        butAction = getControlArrayPanel(Me, fraEmail, "butAction", "")
        ' The rating and magazine arrays are requested from picLeftBar and picRightBar, so these
        ' calls must come after the reparenting above.
        labRating = getControlArrayPicture(Me, picLeftBar, "labRating", "")
        imgRatingS = getControlArrayPicture(Me, picLeftBar, "imgRatingS", "")
        imgRatingP = getControlArrayPicture(Me, picLeftBar, "imgRatingP", "")
        labHead = getControlArrayPanel(Me, fraNews, "labHeadlineN", "")
        labStory = getControlArrayPanel(Me, fraNews, "labHeadlineC", "")

        magazineButtons = getControlArrayPicture(Me, picRightBar, "imgMag", "")
        magazineLabels = getControlArrayPicture(Me, picRightBar, "labMagName", "")

        dayGameLabels = getControlArrayPanel(Me, fraHeader, "labGame", "")
        dayDateLabels = getControlArrayPanel(Me, fraHeader, "labDay", "")
        dayLogoImages = getControlArrayPanel(Me, fraHeader, "imgLogo", "")

        labResponse = getControlArrayPanel(Me, fraPhone, "labResponse", "")
        optResponse = getControlArrayPanel(Me, fraPhone, "butResponse", "")

        ' Each loop uses its own index range: butAction runs 1 to 3, optResponse runs 0 to 5, the
        ' magazine images run 1 to 6 and the headlines run 1 to 21. Every one of those indexes
        ' must exist in the array it reads.
        For tmpIndex As Short = 1 To 3
            AddHandler butAction(tmpIndex).Click, AddressOf butAction_Click
        Next

        For tmpIndex As Short = 0 To 5
            AddHandler optResponse(tmpIndex).Click, AddressOf optResponse_Click
        Next

        For tmpIndex As Short = 1 To 6
            AddHandler magazineButtons(tmpIndex).Click, AddressOf MagazineSection_Click
        Next

        ' Each index wires two handlers: clicking the headline label calls CReadNews_Click, and
        ' clicking the matching story label calls CReadEmailNews_Click.
        For tmpIndex As Short = 1 To 21
            AddHandler labHead(tmpIndex).Click, AddressOf CReadNews_Click
            AddHandler labStory(tmpIndex).Click, AddressOf CReadEmailNews_Click
        Next

        ' The DataSource is cleared before Items.Clear because a ComboBox will not let its Items
        ' collection be changed while it is data-bound.
        cmbNewsDayRecords.Clear()
        cmbNewsDay.DataSource = Nothing
        cmbNewsDay.Items.Clear()
        ' One entry is made per day number from 1 to 365. The day number is the stored Value and
        ' the text from ConvertFullDate is what is shown.
        For tmpIndex As Short = 1 To 365
            cmbNewsDayRecords.Add(New ValueDescriptionPair(tmpIndex, EVBEMEX.modGlobal.ConvertFullDate(tmpIndex)))
        Next

        ' DisplayMember and ValueMember are set before DataSource, so the binding uses them as
        ' soon as the list is attached.
        With cmbNewsDay
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = cmbNewsDayRecords
        End With

        SetupDay()

        dudNewsStoryCount = 0

        ' EmailGrid gets five unnamed columns. Four string columns are shown at fixed widths, and
        ' the fifth holds a Short for each row that is hidden and shrunk to its minimum width.
        EmailGridRecords.Columns.Add("", GetType(String))
        EmailGridRecords.Columns.Add("", GetType(String))
        EmailGridRecords.Columns.Add("", GetType(String))
        EmailGridRecords.Columns.Add("", GetType(String))
        EmailGridRecords.Columns.Add("", GetType(Short))
        EmailGridSource.DataSource = EmailGridRecords
        EmailGrid.DataSource = EmailGridSource
        EmailGrid.Columns(0).Width = 75
        EmailGrid.Columns(1).Width = 410
        EmailGrid.Columns(2).Width = 325
        EmailGrid.Columns(3).Width = 30
        EmailGrid.Columns(4).Width = EmailGrid.Columns(4).MinimumWidth
        EmailGrid.Columns(4).Visible = False

        ' The RPI grid and the two bubble grids each get three string columns. They differ only in
        ' the width of the middle column.
        RPIGridRecords.Columns.Add("", GetType(String))
        RPIGridRecords.Columns.Add("", GetType(String))
        RPIGridRecords.Columns.Add("", GetType(String))
        RPIGridSource.DataSource = RPIGridRecords
        RPIGrid.DataSource = RPIGridSource
        RPIGrid.Columns(0).Width = 40
        RPIGrid.Columns(1).Width = 330
        RPIGrid.Columns(2).Width = 60

        BubbleInGridRecords.Columns.Add("", GetType(String))
        BubbleInGridRecords.Columns.Add("", GetType(String))
        BubbleInGridRecords.Columns.Add("", GetType(String))
        BubbleInGridSource.DataSource = BubbleInGridRecords
        BubbleInGrid.DataSource = BubbleInGridSource
        BubbleInGrid.Columns(0).Width = 40
        BubbleInGrid.Columns(1).Width = 275
        BubbleInGrid.Columns(2).Width = 60

        BubbleOutGridRecords.Columns.Add("", GetType(String))
        BubbleOutGridRecords.Columns.Add("", GetType(String))
        BubbleOutGridRecords.Columns.Add("", GetType(String))
        BubbleOutGridSource.DataSource = BubbleOutGridRecords
        BubbleOutGrid.DataSource = BubbleOutGridSource
        BubbleOutGrid.Columns(0).Width = 40
        BubbleOutGrid.Columns(1).Width = 275
        BubbleOutGrid.Columns(2).Width = 60

        ' The signings and injury grids each show one 815-wide text column, with a hidden Short
        ' column beside it.
        SigningsGridRecords.Columns.Add("", GetType(String))
        SigningsGridRecords.Columns.Add("", GetType(Short))
        SigningsGridSource.DataSource = SigningsGridRecords
        SigningsGrid.DataSource = SigningsGridSource
        SigningsGrid.Columns(0).Width = 815
        SigningsGrid.Columns(1).Width = SigningsGrid.Columns(1).MinimumWidth
        SigningsGrid.Columns(1).Visible = False

        InjuryGridRecords.Columns.Add("", GetType(String))
        InjuryGridRecords.Columns.Add("", GetType(Short))
        InjuryGridSource.DataSource = InjuryGridRecords
        InjuryGrid.DataSource = InjuryGridSource
        InjuryGrid.Columns(0).Width = 815
        InjuryGrid.Columns(1).Width = InjuryGrid.Columns(1).MinimumWidth
        InjuryGrid.Columns(1).Visible = False

        ' The awards grid shows two 400-wide text columns, and each one is followed by a hidden
        ' Short column.
        AwardGridRecords.Columns.Add("", GetType(String))
        AwardGridRecords.Columns.Add("", GetType(Short))
        AwardGridRecords.Columns.Add("", GetType(String))
        AwardGridRecords.Columns.Add("", GetType(Short))
        AwardGridSource.DataSource = AwardGridRecords
        AwardsGrid.DataSource = AwardGridSource
        AwardsGrid.Columns(0).Width = 400
        AwardsGrid.Columns(1).Width = AwardsGrid.Columns(1).MinimumWidth
        AwardsGrid.Columns(1).Visible = False
        AwardsGrid.Columns(2).Width = 400
        AwardsGrid.Columns(3).Width = AwardsGrid.Columns(3).MinimumWidth
        AwardsGrid.Columns(3).Visible = False

        ' Conference names and IDs are copied into the parallel arrays from index 1, so that the
        ' sort below can reorder them together.
        For tmpIndex As Short = 1 To ConferenceList.Count
            tmpConfList(tmpIndex) = ConferenceList.Item(tmpIndex).GetConfName
            tmpConfIDList(tmpIndex) = ConferenceList.Item(tmpIndex).ConferenceID
        Next

        Dim tmpValue As String
        Dim tmpShortValue As Short
        Dim x As Short

        ' This bubble sort orders the conferences by name. Each pass compares neighbours 1 to
        ' Count-1 and swaps the name and the ID together so the pairs stay matched. For example,
        ' names ("West", "East") with IDs (4, 2) become ("East", "West") with IDs (2, 4). With
        ' zero or one conference the inner loop never runs.
        For i As Short = 1 To ConferenceList.Count
            For x = 1 To ConferenceList.Count - 1
                If tmpConfList(x) > tmpConfList(x + 1) Then
                    tmpValue = tmpConfList(x)
                    tmpConfList(x) = tmpConfList(x + 1)
                    tmpConfList(x + 1) = tmpValue
                    tmpShortValue = tmpConfIDList(x)
                    tmpConfIDList(x) = tmpConfIDList(x + 1)
                    tmpConfIDList(x + 1) = tmpShortValue
                End If
            Next
        Next i

        ' Each conference combo is unbound and emptied for the same reason as cmbNewsDay above:
        ' bound Items cannot be changed.
        cmbInjuryConfRecords.Clear()
        cmbInjuryConf.DataSource = Nothing
        cmbInjuryConf.Items.Clear()
        cmbAwardsConfRecords.Clear()
        cmbAwardsConf.DataSource = Nothing
        cmbAwardsConf.Items.Clear()
        cmbSigningsConfRecords.Clear()
        cmbSigningsConf.DataSource = Nothing
        cmbSigningsConf.Items.Clear()

        ' Index 0 of each list is the whole-association choice with Value 0, so sorted conference
        ' x ends up at combo index x.
        cmbInjuryConfRecords.Add(New ValueDescriptionPair(0, "Entire Assn."))
        cmbAwardsConfRecords.Add(New ValueDescriptionPair(0, "Entire Assn."))
        cmbSigningsConfRecords.Add(New ValueDescriptionPair(0, "Entire Assn."))

        For x = 1 To ConferenceList.Count
            Dim tmpAbbrev As String = tmpConfList(x)
            cmbInjuryConfRecords.Add(New ValueDescriptionPair(tmpConfIDList(x), tmpAbbrev))
            cmbSigningsConfRecords.Add(New ValueDescriptionPair(tmpConfIDList(x), tmpAbbrev))
            cmbAwardsConfRecords.Add(New ValueDescriptionPair(tmpConfIDList(x), tmpAbbrev))
        Next

        With cmbInjuryConf
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = cmbInjuryConfRecords
        End With

        With cmbAwardsConf
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = cmbAwardsConfRecords
        End With

        With cmbSigningsConf
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = cmbSigningsConfRecords
        End With

        ' When a team is loaded, each combo is set to the entry whose Value matches that team's
        ' conference. Setting x to ConferenceList.Count ends the loop once Next has incremented
        ' it. If nothing matches, the selection stays wherever the binding left it.
        If League.TeamLoaded > 0 Then
            For x = 0 To ConferenceList.Count
                If cmbInjuryConfRecords.Item(x).value = TeamList.Item(League.TeamLoaded).ConferenceID Then
                    cmbInjuryConf.SelectedIndex = x
                    x = ConferenceList.Count
                End If
            Next
            For x = 0 To ConferenceList.Count
                If cmbAwardsConfRecords.Item(x).value = TeamList.Item(League.TeamLoaded).ConferenceID Then
                    cmbAwardsConf.SelectedIndex = x
                    x = ConferenceList.Count
                End If
            Next
            For x = 0 To ConferenceList.Count
                If cmbSigningsConfRecords.Item(x).value = TeamList.Item(League.TeamLoaded).ConferenceID Then
                    cmbSigningsConf.SelectedIndex = x
                    x = ConferenceList.Count
                End If
            Next
        Else
            ' With no team loaded, all three filters start on the whole-association entry at index
            ' 0.
            cmbInjuryConf.SelectedIndex = 0
            cmbAwardsConf.SelectedIndex = 0
            cmbSigningsConf.SelectedIndex = 0
        End If

        '--- These sub routines are used immediately after the initialization routine ---

        DisplayCoach()

        FillForm()

        ' The coach profile controls are shown only after DisplayCoach and FillForm have run, and
        ' only the first six labRating entries are made visible.
        imgCoachPhoto.Visible = True
        labAge.Visible = True
        labExperience.Visible = True
        labContract.Visible = True
        labContractYears.Visible = True
        labEarnings.Visible = True
        labName.Visible = True
        For x = 1 To 6
            labRating(x).Visible = True
        Next x
        imgJobSecurity.Visible = True

        '------------------------------------------------------------------------------------

        Me.MdiParent = frmBackground
        ' Docking with Fill sizes the form to its MDI parent, and iMidFormHt then records the
        ' height that results from this.
        Me.Dock = DockStyle.Fill

        iMidFormHt = Me.Height

        WidgetCheck()

        ReSizeRoutine()

        ' Only from this point does Resize run ReSizeRoutine.
        Open = True

    End Sub

    ''' <summary>
    ''' Any Resize raised during Load is ignored, because Load calls ReSizeRoutine itself once setup
    ''' is complete.
    ''' </summary>
    Private Sub frmCoachOffice_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        If Open Then
            ReSizeRoutine()
        End If

    End Sub

    ''' <summary>
    ''' The bars' vertical position depends on the form height, while the frames are centred on a
    ''' fixed 1014 width instead of the real form width.
    ''' </summary>
    Private Sub ReSizeRoutine()
        'this subroutine repositions form components when the form is resized

        Dim tmpHt As Short

        ' A form sitting at the very top is moved down 107 pixels and shrunk by the same amount,
        ' so its bottom edge does not move. The height change raises Resize and runs this routine
        ' again, but by then Top is 107 and this block is skipped.
        If Me.Top = 0 Then
            Me.Top = 107
            Me.Height = Me.Height - 107
        End If

        DisplayWidgets()

        'This causes the newspaper type object in the middle to try to move to the middle of the screen vertically so it grows and shrinks in height from the center
        If Me.Height > 721 Then
            ' On taller forms, 130 pixels are taken off before centring, which places the bars
            ' higher than true centre.
            tmpHt = Me.Height - 130
        Else
            tmpHt = Me.Height
        End If

        If Me.Height > 591 Then
            ' The bars sit 48 pixels down plus half of whatever height is left after 48 and 543
            ' are taken away. For example, a height of 900 gives tmpHt 770, then Int((770 - 591) /
            ' 2) = 89, so Top is 137. A height of 650 gives Int(59 / 2) = 29, so Top is 77.
            picLeftBar.Top = 48 + Int((tmpHt - 48 - 543) / 2)
            picRightBar.Top = 48 + Int((tmpHt - 48 - 543) / 2)
            ' Every frame keeps a fixed offset from the bar top: fraPhone lines up with it,
            ' fraPhilosophy sits 39 below and the other frames sit 7 below. The small-screen
            ' branch keeps the same offsets from 49.
            fraPhone.Top = picLeftBar.Top
            fraDates.Top = picLeftBar.Top + 7
            fraTeamInfo.Top = picLeftBar.Top + 7
            fraPhilosophy.Top = picLeftBar.Top + 39
            fraEmail.Top = picLeftBar.Top + 7
            fraNews.Top = picLeftBar.Top + 7
        Else
            'The formula above moves the object too high for a small screen
            picLeftBar.Top = 49
            picRightBar.Top = 49
            fraPhone.Top = 49
            fraDates.Top = 56
            fraTeamInfo.Top = 56
            fraPhilosophy.Top = 88
            fraEmail.Top = 56
            fraNews.Top = 56
        End If

        ' Each frame is centred horizontally in 1014 pixels, whatever the actual form width. For
        ' example, a frame 800 wide gets Left = Int(214 / 2) = 107.
        fraDates.Left = Int((1014 - fraDates.Width) / 2)
        fraTeamInfo.Left = Int((1014 - fraTeamInfo.Width) / 2)
        fraPhilosophy.Left = Int((1014 - fraPhilosophy.Width) / 2)
        fraEmail.Left = Int((1014 - fraEmail.Width) / 2)
        fraNews.Left = Int((1014 - fraNews.Width) / 2)

        ' The new-mail and ring images move with the right bar, staying 63 pixels below its top.
        imgNewMail.Top = picRightBar.Top + 63
        imgRing.Top = picRightBar.Top + 63

    End Sub

End Class
