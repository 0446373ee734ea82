' Builds the main menu shown inside the background MDI window, with image buttons to create a
' league, load a saved league or load one for an exhibition game, plus a license panel. Form_Load
' records the box's horizontal position as a fraction of a 1018-wide layout, and View reapplies it
' on every resize once bShowing is set. Both load paths clear the working save, pick a .cbb file,
' reset the shared structures, read the file and open the next form. Deactivation asks a licensing
' COM object to release the stored serial and exits on success.
Imports System.Security.Permissions
Imports System.Drawing

Public Class frmMainMenu

    ''' <summary>
    ''' Only index 1 is used: the box's left edge as a fraction of the form width.
    ''' </summary>
    Dim laPer(1) As Double
    Dim latPer(1) As Double
    ''' <summary>
    ''' Stays False during Form_Load so that resizes raised there do not run View before laPer(1) is
    ''' set.
    ''' </summary>
    Dim bShowing As Boolean
    Dim bLoading As Boolean

    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hWnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        bShowing = False
        ' Docking to fill the parent raises Resize; bShowing is still False, so View is not called
        ' yet.
        Me.MdiParent = frmBackground
        Me.Dock = DockStyle.Fill
        Me.BackgroundImageLayout = ImageLayout.Stretch

        ' Uses the stretched background image only when the file exists, otherwise none.
        If fileExists(My.Application.Info.DirectoryPath & "/graphics/resource/bg.png") Then
            BackgroundImage = Bitmap.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/bg.png")
        Else
            BackgroundImage = Nothing
        End If

        fraLicense.Left = CInt((frmBackground.Width / 2) - (fraLicense.Width / 2))
        fraLicense.Top = CInt((Me.Height / 2) - (fraLicense.Height / 2))

        ' For example, a box at left 203 gives 203 / 1018 ≈ 0.1994, so a 1500-wide form later
        ' places it at CInt(299.1) = 299.
        laPer(1) = fraBox.Left / 1018
        latPer(1) = fraBox.Top / 601

        View()

        bShowing = True

    End Sub

    Private Sub Form_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        If bShowing Then View()

    End Sub
    ''' <summary>
    ''' Scales the box horizontally and centres it vertically, then centres the logo in the gap
    ''' between the box and the right edge. For example, width 1500, box at 299 and 400 wide, and
    ''' logo 300 wide give 699 + (1500 − 699 − 300) / 2 = 949.5, which CInt rounds to 950.
    ''' </summary>
    Private Sub View()

        fraBox.Left = CInt(laPer(1) * Me.Width)
        fraBox.Top = CInt((Me.Height - fraBox.Height) / 2)

        imgLogo.Left = CInt(fraBox.Left + fraBox.Width + ((Me.Width - fraBox.Left - fraBox.Width - imgLogo.Width) / 2))
        imgLogo.Top = CInt((Me.Height - imgLogo.Height) / 2)

    End Sub
    ''' <summary>
    ''' Buttons are disabled while the dialog is open so that a second action cannot start, and they
    ''' are re-enabled whatever the outcome.
    ''' </summary>
    Private Sub LoadGame()

        Dim miResult As Integer
        Dim oLoadGame As New OpenFileDialog


        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        butLoad.Enabled = False
        butCreateNew.Enabled = False
        butExhibition.Enabled = False

        ' Any leftover working save is deleted before a new file is chosen.
        If fileExists(My.Application.Info.DirectoryPath & "\saves\working.cbb") Then Kill(My.Application.Info.DirectoryPath & "\saves\working.cbb")

        bLoading = False
        oLoadGame.InitialDirectory = My.Application.Info.DirectoryPath & "\saves"
        oLoadGame.Title = "Available Saved Games"
        oLoadGame.Filter = "DDS:CB2 Saves|*.cbb"

        miResult = oLoadGame.ShowDialog()

        ' ShowDialog returns a DialogResult, compared here as an integer; any result other than
        ' Cancel loads the chosen file.
        If Not miResult = DialogResult.Cancel Then

            Dim sFileName As String = oLoadGame.FileName
            ' Shared structures are cleared first so data from a previous league does not mix with
            ' the file being read.
            CleanStructures()
            LoadGameBinary(sFileName)
            ' The popup state is reset before the league form opens.
            g_iPopUpState = 0
            frmLoadLeague.Show()

        End If

        butLoad.Enabled = True
        butCreateNew.Enabled = True
        butExhibition.Enabled = True

    End Sub
    Private Sub CreateNewGame()

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        frmCreate.Show()

    End Sub

    ''' <summary>
    ''' Same flow as LoadGame, but sets bLoading and opens the exhibition form instead of the league
    ''' form.
    ''' </summary>
    Private Sub LoadExhibition()

        Dim miResult As Integer
        Dim oLoadGame As New OpenFileDialog

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        butLoad.Enabled = False
        butCreateNew.Enabled = False
        butExhibition.Enabled = False

        If fileExists(My.Application.Info.DirectoryPath & "\saves\working.cbb") Then Kill(My.Application.Info.DirectoryPath & "\saves\working.cbb")

        bLoading = True
        oLoadGame.InitialDirectory = My.Application.Info.DirectoryPath & "\saves"
        oLoadGame.Title = "Available Saved Games"
        oLoadGame.Filter = "DDS:CB2 Saves|*.cbb"

        miResult = oLoadGame.ShowDialog()

        ' bLoading is reset only on cancel; after a successful load it stays True.
        If miResult = DialogResult.Cancel Then

            bLoading = False

        Else

            Dim sFileName As String = oLoadGame.FileName
            CleanStructures()
            LoadGameBinary(sFileName)
            frmExhibitionGame.Show()

        End If

        butLoad.Enabled = True
        butCreateNew.Enabled = True
        butExhibition.Enabled = True

    End Sub
    ''' <summary>
    ''' Moving over the form or the box, outside the buttons, restores all three buttons to their
    ''' normal images.
    ''' </summary>
    Private Sub Form_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

        butCreateNew.Image = imgC1.Image
        butLoad.Image = imgL1.Image
        butExhibition.Image = imgP1.Image

    End Sub
    Private Sub fraBox_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fraBox.MouseMove

        butCreateNew.Image = imgC1.Image
        butLoad.Image = imgL1.Image
        butExhibition.Image = imgP1.Image

    End Sub

    ' create buttons
    Private Sub butCreateNew_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles butCreateNew.MouseDown

        butCreateNew.Image = imgC3.Image

    End Sub
    Private Sub butCreateNew_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCreateNew.MouseHover

        butCreateNew.Image = imgC2.Image

    End Sub
    Private Sub butCreateNew_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles butCreateNew.MouseUp

        butCreateNew.Image = imgC1.Image
        CreateNewGame()

    End Sub

    ' load buttons
    Private Sub butLoad_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles butLoad.MouseDown

        butLoad.Image = imgL3.Image

    End Sub
    Private Sub butLoad_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles butLoad.MouseHover

        butLoad.Image = imgL2.Image

    End Sub
    Private Sub butLoad_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles butLoad.MouseUp

        butLoad.Image = imgL1.Image
        LoadGame()

    End Sub

    ' exhibition buttons
    Private Sub butExhibition_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles butExhibition.MouseDown

        butExhibition.Image = imgP3.Image

    End Sub
    Private Sub butExhibition_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles butExhibition.MouseHover

        butExhibition.Image = imgP2.Image

    End Sub
    Private Sub butExhibition_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles butExhibition.MouseUp

        butExhibition.Image = imgP1.Image
        LoadExhibition()

    End Sub

    ' license
    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        fraLicense.Visible = False

    End Sub
    Private Sub labLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labLicense.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        labGameLicense.Text = labLicense.Text
        ' Deactivation is offered only when the shown license text is not exactly "DEMO VERSION".
        If labGameLicense.Text = "DEMO VERSION" Then
            butDeactivateGame.Enabled = False
        Else
            butDeactivateGame.Enabled = True
        End If
        fraLicense.Visible = True

    End Sub
    Private Sub butDeactivateGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDeactivateGame.Click

        Dim syn As String
        Dim sny As String
        Dim bResult As Boolean
        Dim snydeact As ESELLERATECONTROL365Lib.eSeller
        Dim lRes As Object
        Dim lRes2 As Object

        syn = "PUBLISHER_ID_PLACEHOLDER"
        sny = "ACTIVATION_ID_PLACEHOLDER"
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' Disabled during the call so that the request cannot be sent twice.
        butDeactivateGame.Enabled = False
        bResult = False

        snydeact = CreateObject("eSellerateControl.365")
        ' The serial comes from the saved application settings, with "nonreg" when none is stored.
        lRes2 = snydeact.DeactivateSerialNumber(syn, sny, GetSetting("Draft Day Sports College Basketball 2", 1, "SerialNumber", "nonreg"), lRes)

        Select Case lRes2

            ' A return of 0 is treated as success; the stored serial is reset to "nonreg" so that
            ' the program reads as unregistered.
            Case 0
                bResult = True
                MsgBox("Serial Number Deactivated", , "Deactivate Serial Number")
                SaveSetting("Draft Day Sports College Basketball 2", 1, "SerialNumber", "nonreg")

            Case Else
                MsgBox("Deactivation Failed", , "Deactivate Serial Number")

        End Select
        snydeact = Nothing

        ' On success the application exits; on failure the button is enabled again so the user can
        ' retry.
        If bResult Then
            ExitApp()
        Else
            butDeactivateGame.Enabled = True
        End If

    End Sub
End Class
