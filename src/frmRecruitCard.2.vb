' Builds a recruiting card screen on top of three picture-box backdrops. On load, header buttons,
' player bio and stat labels, rating, ranking, school and cost widgets are each moved onto
' imgHeaderT, imgHeaderL or imgBase, and six response buttons and labels onto fraCall. FormatCard
' has to run before the form loads: it fills the cmdButtons and LblLabels arrays that the load
' loop indexes and attaches cmdNegotiate_Click to the response buttons. Load and Resize both lay
' out through ResizeScreen, and blnLoaded keeps Resize from doing so until load has finished.
' Keystrokes go through PassedKey, which either navigates and closes the card or picks a subject,
' depending on whether fraCall is showing.
Partial Public Class frmRecruitCard
    Inherits LoadOnceForm

    ''' <summary>
    ''' WithEvents lets handler methods elsewhere in the class bind to these buttons with Handles
    ''' clauses; each *_Sel button is a separate control from the same-named button without the
    ''' suffix.
    ''' </summary>
    Friend WithEvents butAddWatch_Sel As System.Windows.Forms.Button
    Friend WithEvents butAddBoth_Sel As System.Windows.Forms.Button
    Friend WithEvents butOfferScholarship_Sel As System.Windows.Forms.Button
    Friend WithEvents butRemoveScholarship_Sel As System.Windows.Forms.Button
    Friend WithEvents butRemoveBoth_Sel As System.Windows.Forms.Button
    Friend WithEvents butRemoveWatch_Sel As System.Windows.Forms.Button
    Friend WithEvents butRemoveCall_Sel As System.Windows.Forms.Button
    Friend WithEvents butGameTape_Sel As System.Windows.Forms.Button
    Friend WithEvents butLiveGame_Sel As System.Windows.Forms.Button
    Friend WithEvents butHost_Sel As System.Windows.Forms.Button
    Friend WithEvents butVisit_Sel As System.Windows.Forms.Button
    Friend WithEvents butGameTape As System.Windows.Forms.Button
    Friend WithEvents butLiveGame As System.Windows.Forms.Button
    Friend WithEvents butHost As System.Windows.Forms.Button
    Friend WithEvents butVisit As System.Windows.Forms.Button
    Friend WithEvents butRemoveScholarship As System.Windows.Forms.Button
    Friend WithEvents butRemoveBoth As System.Windows.Forms.Button
    Friend WithEvents butRemoveWatch As System.Windows.Forms.Button
    Friend WithEvents butRemoveCall As System.Windows.Forms.Button
    Friend WithEvents butOfferScholarship As System.Windows.Forms.Button
    Friend WithEvents butAddBoth As System.Windows.Forms.Button
    Friend WithEvents butAddWatch As System.Windows.Forms.Button
    Friend WithEvents butAddCall As System.Windows.Forms.Button
    ''' <summary>
    ''' Moved onto imgHeaderL with the other player labels during load.
    ''' </summary>
    Friend WithEvents labTeam As System.Windows.Forms.Label

    Private Sub frmRecruitCard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cleared back to an empty string only on the X-key close path in PassedKey.
        sActiveForm = "RecruitCard"
        ' Setting MdiParent and Dock further down raises Resize events; with this flag False those
        ' events skip ResizeScreen, and layout runs once, explicitly, near the end of load.
        blnLoaded = False

        'reclaim stuff from the header objects
        butClose.Location = imgHeaderT.PointToClient(Me.PointToScreen(butClose.Location))
        ' Location is rewritten before Parent changes, while it is still relative to the form:
        ' PointToScreen maps it to the screen and imgHeaderT.PointToClient maps it back into the
        ' header's client area. The control therefore keeps its on-screen spot. For example, with
        ' imgHeaderT at (100,10) on a borderless form, a button at (500,20) becomes (400,10).
        butClose.Parent = imgHeaderT
        butNext.Location = imgHeaderT.PointToClient(Me.PointToScreen(butNext.Location))
        butNext.Parent = imgHeaderT
        butPrev.Location = imgHeaderT.PointToClient(Me.PointToScreen(butPrev.Location))
        butPrev.Parent = imgHeaderT
        Button1.Location = imgHeaderT.PointToClient(Me.PointToScreen(Button1.Location))
        Button1.Parent = imgHeaderT
        Button2.Location = imgHeaderT.PointToClient(Me.PointToScreen(Button2.Location))
        Button2.Parent = imgHeaderT
        butDial.Location = imgHeaderT.PointToClient(Me.PointToScreen(butDial.Location))
        butDial.Parent = imgHeaderT

        ' Same conversion for the photo and bio/stat labels, into imgHeaderL. It relies on each
        ' control still being a direct child of the form, since Me.PointToScreen reads Location as
        ' form-relative.
        imgPlayer.Location = imgHeaderL.PointToClient(Me.PointToScreen(imgPlayer.Location))
        imgPlayer.Parent = imgHeaderL
        labAge.Location = imgHeaderL.PointToClient(Me.PointToScreen(labAge.Location))
        labAge.Parent = imgHeaderL
        labExp.Location = imgHeaderL.PointToClient(Me.PointToScreen(labExp.Location))
        labExp.Parent = imgHeaderL
        labHeight.Location = imgHeaderL.PointToClient(Me.PointToScreen(labHeight.Location))
        labHeight.Parent = imgHeaderL
        labWeight.Location = imgHeaderL.PointToClient(Me.PointToScreen(labWeight.Location))
        labWeight.Parent = imgHeaderL
        labHometown.Location = imgHeaderL.PointToClient(Me.PointToScreen(labHometown.Location))
        labHometown.Parent = imgHeaderL
        labHighSchool.Location = imgHeaderL.PointToClient(Me.PointToScreen(labHighSchool.Location))
        labHighSchool.Parent = imgHeaderL
        labGPA.Location = imgHeaderL.PointToClient(Me.PointToScreen(labGPA.Location))
        labGPA.Parent = imgHeaderL
        labStatus.Location = imgHeaderL.PointToClient(Me.PointToScreen(labStatus.Location))
        labStatus.Parent = imgHeaderL
        labPPG.Location = imgHeaderL.PointToClient(Me.PointToScreen(labPPG.Location))
        labPPG.Parent = imgHeaderL
        labAPG.Location = imgHeaderL.PointToClient(Me.PointToScreen(labAPG.Location))
        labAPG.Parent = imgHeaderL
        labRPG.Location = imgHeaderL.PointToClient(Me.PointToScreen(labRPG.Location))
        labRPG.Parent = imgHeaderL
        labSPG.Location = imgHeaderL.PointToClient(Me.PointToScreen(labSPG.Location))
        labSPG.Parent = imgHeaderL
        labBPG.Location = imgHeaderL.PointToClient(Me.PointToScreen(labBPG.Location))
        labBPG.Parent = imgHeaderL
        labPlayerName.Location = imgHeaderL.PointToClient(Me.PointToScreen(labPlayerName.Location))
        labPlayerName.Parent = imgHeaderL
        labTeam.Location = imgHeaderL.PointToClient(Me.PointToScreen(labTeam.Location))
        labTeam.Parent = imgHeaderL
        labPosNum.Location = imgHeaderL.PointToClient(Me.PointToScreen(labPosNum.Location))
        labPosNum.Parent = imgHeaderL
        labInterested.Location = imgHeaderL.PointToClient(Me.PointToScreen(labInterested.Location))
        labInterested.Parent = imgHeaderL
        labVisited.Location = imgHeaderL.PointToClient(Me.PointToScreen(labVisited.Location))
        labVisited.Parent = imgHeaderL
        labOffered.Location = imgHeaderL.PointToClient(Me.PointToScreen(labOffered.Location))
        labOffered.Parent = imgHeaderL

        ' Ratings, pitch images, rankings, schools, parent info and the budget and cost labels
        ' move onto imgBase in the same way.
        labRating0.Location = imgBase.PointToClient(Me.PointToScreen(labRating0.Location))
        labRating0.Parent = imgBase
        labRating1.Location = imgBase.PointToClient(Me.PointToScreen(labRating1.Location))
        labRating1.Parent = imgBase
        labRating2.Location = imgBase.PointToClient(Me.PointToScreen(labRating2.Location))
        labRating2.Parent = imgBase
        labRating3.Location = imgBase.PointToClient(Me.PointToScreen(labRating3.Location))
        labRating3.Parent = imgBase
        labRating4.Location = imgBase.PointToClient(Me.PointToScreen(labRating4.Location))
        labRating4.Parent = imgBase
        labRating5.Location = imgBase.PointToClient(Me.PointToScreen(labRating5.Location))
        labRating5.Parent = imgBase
        labRating6.Location = imgBase.PointToClient(Me.PointToScreen(labRating6.Location))
        labRating6.Parent = imgBase
        labRating7.Location = imgBase.PointToClient(Me.PointToScreen(labRating7.Location))
        labRating7.Parent = imgBase
        labRating8.Location = imgBase.PointToClient(Me.PointToScreen(labRating8.Location))
        labRating8.Parent = imgBase
        labRating9.Location = imgBase.PointToClient(Me.PointToScreen(labRating9.Location))
        labRating9.Parent = imgBase
        labRating10.Location = imgBase.PointToClient(Me.PointToScreen(labRating10.Location))
        labRating10.Parent = imgBase
        labRating11.Location = imgBase.PointToClient(Me.PointToScreen(labRating11.Location))
        labRating11.Parent = imgBase
        imgPitch0.Location = imgBase.PointToClient(Me.PointToScreen(imgPitch0.Location))
        imgPitch0.Parent = imgBase
        imgPitch1.Location = imgBase.PointToClient(Me.PointToScreen(imgPitch1.Location))
        imgPitch1.Parent = imgBase
        imgPitch2.Location = imgBase.PointToClient(Me.PointToScreen(imgPitch2.Location))
        imgPitch2.Parent = imgBase
        imgPitch3.Location = imgBase.PointToClient(Me.PointToScreen(imgPitch3.Location))
        imgPitch3.Parent = imgBase
        imgPitch4.Location = imgBase.PointToClient(Me.PointToScreen(imgPitch4.Location))
        imgPitch4.Parent = imgBase
        imgPitch5.Location = imgBase.PointToClient(Me.PointToScreen(imgPitch5.Location))
        imgPitch5.Parent = imgBase
        imgPitch6.Location = imgBase.PointToClient(Me.PointToScreen(imgPitch6.Location))
        imgPitch6.Parent = imgBase
        imgPitch7.Location = imgBase.PointToClient(Me.PointToScreen(imgPitch7.Location))
        imgPitch7.Parent = imgBase
        imgPitch8.Location = imgBase.PointToClient(Me.PointToScreen(imgPitch8.Location))
        imgPitch8.Parent = imgBase
        imgPitch9.Location = imgBase.PointToClient(Me.PointToScreen(imgPitch9.Location))
        imgPitch9.Parent = imgBase
        imgPitch10.Location = imgBase.PointToClient(Me.PointToScreen(imgPitch10.Location))
        imgPitch10.Parent = imgBase
        imgPitch11.Location = imgBase.PointToClient(Me.PointToScreen(imgPitch11.Location))
        imgPitch11.Parent = imgBase
        labRanking0.Location = imgBase.PointToClient(Me.PointToScreen(labRanking0.Location))
        labRanking0.Parent = imgBase
        labRanking1.Location = imgBase.PointToClient(Me.PointToScreen(labRanking1.Location))
        labRanking1.Parent = imgBase
        labRanking2.Location = imgBase.PointToClient(Me.PointToScreen(labRanking2.Location))
        labRanking2.Parent = imgBase
        labRanking3.Location = imgBase.PointToClient(Me.PointToScreen(labRanking3.Location))
        labRanking3.Parent = imgBase
        labRanking4.Location = imgBase.PointToClient(Me.PointToScreen(labRanking4.Location))
        labRanking4.Parent = imgBase
        labRanking5.Location = imgBase.PointToClient(Me.PointToScreen(labRanking5.Location))
        labRanking5.Parent = imgBase
        labRanking6.Location = imgBase.PointToClient(Me.PointToScreen(labRanking6.Location))
        labRanking6.Parent = imgBase
        labRanking7.Location = imgBase.PointToClient(Me.PointToScreen(labRanking7.Location))
        labRanking7.Parent = imgBase
        labSchool0.Location = imgBase.PointToClient(Me.PointToScreen(labSchool0.Location))
        labSchool0.Parent = imgBase
        labSchool1.Location = imgBase.PointToClient(Me.PointToScreen(labSchool1.Location))
        labSchool1.Parent = imgBase
        labSchool2.Location = imgBase.PointToClient(Me.PointToScreen(labSchool2.Location))
        labSchool2.Parent = imgBase
        labSchool3.Location = imgBase.PointToClient(Me.PointToScreen(labSchool3.Location))
        labSchool3.Parent = imgBase
        labSchool4.Location = imgBase.PointToClient(Me.PointToScreen(labSchool4.Location))
        labSchool4.Parent = imgBase
        labSchool5.Location = imgBase.PointToClient(Me.PointToScreen(labSchool5.Location))
        labSchool5.Parent = imgBase
        labSchool6.Location = imgBase.PointToClient(Me.PointToScreen(labSchool6.Location))
        labSchool6.Parent = imgBase
        labSchool7.Location = imgBase.PointToClient(Me.PointToScreen(labSchool7.Location))
        labSchool7.Parent = imgBase
        labSchool8.Location = imgBase.PointToClient(Me.PointToScreen(labSchool8.Location))
        labSchool8.Parent = imgBase
        labSchool9.Location = imgBase.PointToClient(Me.PointToScreen(labSchool9.Location))
        labSchool9.Parent = imgBase
        imgPARInterest.Location = imgBase.PointToClient(Me.PointToScreen(imgPARInterest.Location))
        imgPARInterest.Parent = imgBase
        labNumParents.Location = imgBase.PointToClient(Me.PointToScreen(labNumParents.Location))
        labNumParents.Parent = imgBase
        labParentsSchools.Location = imgBase.PointToClient(Me.PointToScreen(labParentsSchools.Location))
        labParentsSchools.Parent = imgBase
        imgParentWealth.Location = imgBase.PointToClient(Me.PointToScreen(imgParentWealth.Location))
        imgParentWealth.Parent = imgBase
        labScholarshipsAvail.Location = imgBase.PointToClient(Me.PointToScreen(labScholarshipsAvail.Location))
        labScholarshipsAvail.Parent = imgBase
        labBudget.Location = imgBase.PointToClient(Me.PointToScreen(labBudget.Location))
        labBudget.Parent = imgBase
        labCallCost.Location = imgBase.PointToClient(Me.PointToScreen(labCallCost.Location))
        labCallCost.Parent = imgBase
        labTapeCost.Location = imgBase.PointToClient(Me.PointToScreen(labTapeCost.Location))
        labTapeCost.Parent = imgBase
        labTapeLeft.Location = imgBase.PointToClient(Me.PointToScreen(labTapeLeft.Location))
        labTapeLeft.Parent = imgBase
        labLiveCost.Location = imgBase.PointToClient(Me.PointToScreen(labLiveCost.Location))
        labLiveCost.Parent = imgBase
        labLiveLeft.Location = imgBase.PointToClient(Me.PointToScreen(labLiveLeft.Location))
        labLiveLeft.Parent = imgBase
        labHostCost.Location = imgBase.PointToClient(Me.PointToScreen(labHostCost.Location))
        labHostCost.Parent = imgBase
        labHostLeft.Location = imgBase.PointToClient(Me.PointToScreen(labHostLeft.Location))
        labHostLeft.Parent = imgBase
        labVisitCost.Location = imgBase.PointToClient(Me.PointToScreen(labVisitCost.Location))
        labVisitCost.Parent = imgBase
        labVisitLeft.Location = imgBase.PointToClient(Me.PointToScreen(labVisitLeft.Location))
        labVisitLeft.Parent = imgBase

        ' cmdButtons and LblLabels are Nothing until FormatCard has run, and each needs at least
        ' six entries or this loop fails.
        For intCount As Integer = 0 To 5
            ' Both conversions go through Me, so the Location value comes back numerically
            ' unchanged; those same numbers become offsets inside fraCall once the parent is
            ' switched.
            cmdButtons(intCount).Location = Me.PointToClient(Me.PointToScreen(cmdButtons(intCount).Location))
            cmdButtons(intCount).Parent = fraCall
            LblLabels(intCount).Location = Me.PointToClient(Me.PointToScreen(LblLabels(intCount).Location))
            LblLabels(intCount).Parent = fraCall
        Next

        'set me as an mdi child
        Me.MdiParent = frmBackground
        ' Fill docking makes the form take up the MDI parent's client area. The resize this raises
        ' is ignored while blnLoaded is False.
        Me.Dock = DockStyle.Fill

        ' The one explicit layout pass of the load, run after docking so Me.Height already
        ' reflects the filled size.
        ResizeScreen()

        ' From here on every Resize event re-runs the layout.
        blnLoaded = True
    End Sub

    ''' <summary>
    ''' Forwards only KeyCode, implicitly narrowed from the Keys enum to Short. Public PassedKey
    ''' lets other code feed keys through the same path.
    ''' </summary>
    Private Sub frmRecruitCard_KeyDown(ByVal sender As [Object], ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'pass the keydown to the button push function
        PassedKey(e.KeyCode)
    End Sub

    ''' <summary>
    ''' Has two modes. While fraCall is hidden, keys navigate between cards or close the form. While
    ''' it is shown, letter keys choose an entry in cmbSubject.
    ''' </summary>
    Public Sub PassedKey(ByVal iKey As Short)
        If Not fraCall.Visible Then
            'next
            If iKey = 190 And butNext.Enabled = True Then
                ' The button's visibility is toggled off and back on around PSDoevents before its
                ' Click handler is called directly, so keyboard and mouse end up in the same
                ' handler.
                butNext.Visible = False
                PSDoevents()
                butNext.Visible = True
                butNext_Click(butNext, EventArgs.Empty)
                'prev
            ElseIf iKey = 188 And butPrev.Enabled = True Then
                butPrev.Visible = False
                PSDoevents()
                butPrev.Visible = True
                butPrev_Click(butPrev, EventArgs.Empty)
                'exit
            ElseIf iKey = 88 Then
                sActiveForm = ""
                Me.Close()
            End If
        ElseIf cmbSubject.Enabled = True AndAlso cmbSubject.SelectedIndex >= 0 Then
            If iKey = 71 Then
                cmbSubject.SelectedIndex = 0
            ElseIf iKey = 80 Then
                cmbSubject.SelectedIndex = 1
            ElseIf iKey = 66 Then
                ' B is ignored unless the league allows illegal recruiting, which implies the list
                ' carries an extra entry at index 2 only in that case.
                If League.AllowIllegalRec = True Then cmbSubject.SelectedIndex = 2
            ElseIf iKey = 69 Then
                ' E moves with that optional entry. When it is allowed, the mapping is G=0, P=1,
                ' B=2, E=3; otherwise it is G=0, P=1, E=2. Setting SelectedIndex past the item
                ' count throws, so the list must hold these entries.
                If League.AllowIllegalRec = True Then
                    cmbSubject.SelectedIndex = 3
                Else
                    cmbSubject.SelectedIndex = 2
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Skips layout during load, when the controls are still being moved onto their new parents.
    ''' </summary>
    Private Sub frmRecruitCard_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        'don't redraw the form until it is loaded
        If blnLoaded = True Then Call ResizeScreen()
    End Sub

    ''' <summary>
    ''' DisplayWidgets runs first, and then fraCall is centred vertically in an effective height.
    ''' </summary>
    Private Sub ResizeScreen()
        Dim iHeight As Short

        Call DisplayWidgets()

        ' Above 721 pixels, 130 is taken off before centring, so the result jumps at that
        ' threshold: a height of 721 centres within 721, while 722 centres within 592.
        If Me.Height > 721 Then
            iHeight = Me.Height - 130
        Else
            iHeight = Me.Height
        End If

        'center the response box
        fraCall.Left = 33
        ' The division yields a Double and Int floors it. For example, Height 800 gives iHeight
        ' 670, and a 300-high fraCall gets Top = Int(370/2) + 107 = 292; Height 700 gives
        ' Int(400/2) + 107 = 307. The header is then stretched to the form's full width.
        fraCall.Top = Int((iHeight - fraCall.Height) / 2) + 107

        'stretch the header
        imgHeaderL.Width = Me.Width
    End Sub

    ''' <summary>
    ''' Public and called from outside; it has to run before the form's Load event, which indexes
    ''' entries 0 to 5 of the two arrays filled here.
    ''' </summary>
    Public Sub FormatCard()
        'format all the response buttons and labels (resp #)
        cmdButtons = ControlArrayUtils.getControlArrayPanel(Me, fraCall, "butResponse", "")
        ' Response labels are looked up inside fraCall like the buttons; they are moved onto
        ' fraCall alongside them during load.
        LblLabels = ControlArrayUtils.getControlArrayPanel(Me, fraCall, "labResponse", "")
        ' School labels are gathered from the form as a whole rather than from a panel.
        labSchools = ControlArrayUtils.getControlArray(Me, "labSchool", "")

        ' Handlers are attached only to the first six response buttons. AddHandler stacks, so
        ' calling FormatCard twice on the same form would run cmdNegotiate_Click twice per click.
        For intCount As Integer = 0 To 5
            AddHandler cmdButtons(intCount).Click, AddressOf cmdNegotiate_Click
        Next

    End Sub

End Class
