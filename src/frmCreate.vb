''' <summary>
''' Collects the settings for a new association (play mode, rule options, save abbreviation, logo
''' and roster source) on the first of the creation forms, docked to fill frmBackground. Load fills
''' in defaults and lays out the controls, and each later resize shifts every control by the same
''' offset as imgBase. Pairs of check boxes behave like radio buttons: each handler forces its own
''' box on and its partner off, and the shared BlockEvent flag stops the handlers from re-entering
''' one another. Next validates the fields and checks for an existing save before showing
''' frmCreate2, while Cancel closes this form and the later creation forms.
''' </summary>
Public Class frmCreate
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Set while a handler changes check states in code, so the CheckedChanged events those changes
    ''' raise return without acting. Every handler that sets it must clear it on each exit path, or
    ''' all the paired boxes stop responding.
    ''' </summary>
    Private BlockEvent As Boolean
    ''' <summary>
    ''' Stays False until Load has finished, so the Resize raised by setting Dock does not run
    ''' ResetControls early; Load calls it once itself.
    ''' </summary>
    Private FormLoaded As Boolean
    ''' <summary>
    ''' Holds the result of CheckEntryCriteria: True only when every required field passed, which
    ''' butNext_Click reads to decide whether to go on.
    ''' </summary>
    Private FromImports As Boolean
    Private NewAssn As String
    Private TourneyType As String

    Private Sub frmCreate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        FormLoaded = False
        BlockEvent = False
        TourneyType = "solo"
        ' Defaults are set before layout. If an assignment in SetDefaultOptions changes a box's
        ' state, its CheckedChanged handler runs here as well, because BlockEvent is still False.
        SetDefaultOptions()
        MdiParent = frmBackground
        Dock = DockStyle.Fill
        ResetControls()
        FormLoaded = True

    End Sub

    Private Sub frmCreate_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        If FormLoaded Then ResetControls()
    End Sub
    Private Sub ResetControls()

        Dim intAmount As Short
        Dim OldTop As Short
        Dim NewTop As Short
        Dim ctlItem As Control

        OldTop = CShort(imgBase.Top)
        ' Centres imgBase vertically for a 591-pixel layout. For example, with Height 791 and an
        ' old top of 40, the new top is Int(200 / 2) = 100, so intAmount is 60.
        imgBase.Top = CInt(Int((Height - 591) / 2))
        imgBase.Width = Width - 209
        imgInfo.Top = imgBase.Top
        NewTop = CShort(imgBase.Top)
        intAmount = CShort(NewTop - OldTop)
        ' Every other control moves by the same amount, keeping its place relative to imgBase.
        ' imgBase and imgInfo are skipped because they were already placed above.
        For Each ctlItem In Controls
            If ctlItem.Name = "imgBase" Or ctlItem.Name = "imgInfo" Then
            Else
                ctlItem.Top = ctlItem.Top + intAmount
            End If
        Next

    End Sub
    Private Sub SetDefaultOptions()

        Dim FileDirectory As String

        chkSolo.CheckState = CheckState.Checked
        chkNormal.CheckState = CheckState.Checked
        chkNoDeclare.CheckState = CheckState.Unchecked
        chkNoRatings.CheckState = CheckState.Unchecked
        chkAllowMovement.CheckState = CheckState.Unchecked
        chkIllegalRecruiting.CheckState = CheckState.Checked
        chkTen.CheckState = CheckState.Unchecked
        chkImportedRosters.CheckState = CheckState.Unchecked
        FileDirectory = My.Application.Info.DirectoryPath
        txtRosterSource.Text = FileDirectory & "\default.dat"
        txtPassword.Text = "password"
        txtSaveName.Text = "MNA"
        txtStartYear.Text = "2011"
        txtAssnName.Text = "My New Association"
        txtSaveName.Text = "MNA"
        txtAssnLogo.Text = "EVBEMEX.gif"
        txtMainTourn.Text = "MNA"
        txtSecondTourn.Text = "AIT"
        txtThirdTourn.Text = "CHI"
        ' Loads the default logo from graphics/logos/assn using the name held in txtAssnLogo.
        ' Image.FromFile throws if that file is missing.
        imgAssnLogo.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/logos/assn/" & txtAssnLogo.Text)
        ' In demo mode the multiplayer option and the start year are locked at their defaults.
        If IsDemo = True Then
            chkMP.Enabled = False
            txtStartYear.Enabled = False
        End If

    End Sub
    Private Sub butChangeLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butChangeLogo.Click

        Dim Result As DialogResult
        Dim ofd As OpenFileDialog
        Dim FileName As String
        Dim OldImage As System.Drawing.Image
        ofd = New OpenFileDialog

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ofd.InitialDirectory = My.Application.Info.DirectoryPath & "\graphics\logos"
        ofd.Title = "Available Logos"
        ofd.Filter = "DDS:CB2 Logo Files|*.jpg;*.gif"
        Result = ofd.ShowDialog()
        If Result = DialogResult.Cancel Then
            Exit Sub
        End If
        FileName = ofd.FileName
        txtAssnLogo.Text = ofd.SafeFileName
        ' The old image is kept until the new one has loaded, then disposed to release its file
        ' and resources. If FromFile throws, the previous image stays on screen.
        OldImage = imgAssnLogo.Image
        imgAssnLogo.Image = System.Drawing.Image.FromFile(FileName)
        If OldImage IsNot Nothing Then OldImage.Dispose()

    End Sub
    Private Sub CheckEntryCriteria()

        ' Starts True, and each failed check sets it False and shows its own message, so one call
        ' can show several messages. A password is only required when multiplayer is checked.
        FromImports = True
        If txtAssnName.Text = "" Then
            FromImports = False
            MsgBox("You need to enter a name for the Assn!", MsgBoxStyle.Critical, "Creation Error")
        End If
        If (txtSaveName.Text = "") Then
            FromImports = False
            MsgBox("You need to enter a name to save the league as!", MsgBoxStyle.Critical)
        End If
        If chkMP.CheckState = CheckState.Checked Then
            If txtPassword.Text = "" Then
                FromImports = False
                MsgBox("You need to enter a password for the commissioner!", MsgBoxStyle.Critical, "Creation Error")
            End If
        End If

    End Sub
    Private Sub txtStartYear_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStartYear.TextChanged

        ' Any non-numeric text, including an empty box, is replaced with "2011". That assignment
        ' raises TextChanged again, but the new text is numeric, so the repeat stops there.
        If Not (IsNumeric(txtStartYear.Text)) Then
            txtStartYear.Text = "2011"
        End If

    End Sub
    Private Sub chkSolo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSolo.CheckedChanged

        ' Whether the user ticked or unticked the box, it ends up Checked, so Solo can only be
        ' left by choosing multiplayer. Solo also disables the password box.
        If BlockEvent = False Then
            BlockEvent = True
            chkSolo.CheckState = CheckState.Checked
            chkMP.CheckState = CheckState.Unchecked
            txtPassword.Enabled = False
            BlockEvent = False
        End If

    End Sub
    Private Sub chkMP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMP.CheckedChanged

        If BlockEvent = False Then
            BlockEvent = True
            chkSolo.CheckState = CheckState.Unchecked
            chkMP.CheckState = CheckState.Checked
            txtPassword.Enabled = True
            BlockEvent = False
        End If

    End Sub
    Private Sub chkImportedRosters_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkImportedRosters.CheckedChanged

        Dim OFD As OpenFileDialog
        Dim FileName As String
        Dim Res As DialogResult

        ' The dialog is created even when BlockEvent makes the handler do nothing else.
        OFD = New OpenFileDialog

        ' The box is forced Checked, so clicking it again reopens the file picker instead of
        ' unticking it. On Cancel the box stays checked and txtRosterSource keeps its previous
        ' path. BlockEvent is cleared before the early exit.
        If BlockEvent = False Then
            BlockEvent = True
            chkImportedRosters.CheckState = CheckState.Checked
            OFD.InitialDirectory = My.Application.Info.DirectoryPath & "\imports"
            OFD.Title = "Available Files"
            OFD.Filter = "DDS:CB2 Roster Files|*.mdb"
            Res = OFD.ShowDialog()
            If Res = DialogResult.Cancel Then
                BlockEvent = False
                Exit Sub
            End If
            FileName = OFD.FileName
            txtRosterSource.Text = FileName
            BlockEvent = False
        End If

    End Sub
    Private Sub chkTen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTen.CheckedChanged

        ' Ten and hundred form an exclusive pair using the same pattern as Solo and MP.
        If BlockEvent = False Then
            BlockEvent = True
            chkTen.CheckState = CheckState.Checked
            chkHundred.CheckState = CheckState.Unchecked
            BlockEvent = False
        End If

    End Sub
    Private Sub chkHundred_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHundred.CheckedChanged

        If BlockEvent = False Then
            BlockEvent = True
            chkHundred.CheckState = CheckState.Checked
            chkTen.CheckState = CheckState.Unchecked
            BlockEvent = False
        End If

    End Sub
    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' Clears the shared lists built during creation before the creation forms are closed.
        InjuryList = Nothing
        TeamList = Nothing
        CoachList = Nothing
        ConferenceList = Nothing
        Me.Close()
        frmCreate2.Close()
        frmCreate3.Close()
        frmCreate4.Close()

    End Sub
    Private Sub butNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butNext.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        FromImports = False
        CheckEntryCriteria()
        ' This runs even when validation failed. An existing saves/<abbr>.cbb blocks progress, and
        ' the abbreviation is cleared, so the next click also fails the empty-name check until a
        ' new one is typed.
        If modGlobal.fileExists(My.Application.Info.DirectoryPath & "/saves/" & txtSaveName.Text & ".cbb") Then
            MsgBox("You already have a saved game with that abbreviation. Choose annother abbreviation or remove the folder and the .pfb file with the corresponding abbreviation in your /saves directory")
            txtSaveName.Text = ""
            Exit Sub
        End If
        If FromImports Then
            Call frmCreate2.Show()
        End If
    End Sub
    Private Sub chkNormal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNormal.CheckedChanged

        If BlockEvent = False Then
            BlockEvent = True
            chkNormal.CheckState = CheckState.Checked
            chkRelegation.CheckState = CheckState.Unchecked
            chkAllowMovement.Enabled = True
            BlockEvent = False
        End If

    End Sub
    Private Sub chkRelegation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRelegation.CheckedChanged

        ' Relegation forces movement on and locks it. Choosing Normal re-enables the box but
        ' leaves it checked.
        If BlockEvent = False Then
            BlockEvent = True
            chkNormal.CheckState = CheckState.Unchecked
            chkRelegation.CheckState = CheckState.Checked
            chkAllowMovement.CheckState = CheckState.Checked
            chkAllowMovement.Enabled = False
            BlockEvent = False
        End If

    End Sub
End Class
