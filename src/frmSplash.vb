''' <summary>
''' Holds startup behind a license check. On load the form fills the MDI background, centres the
''' license panel and starts a timer. When the ninth tick arrives, or on the next tick after a
''' click, ValidateLicense checks the stored serial through the eSeller COM object. If that
''' succeeds, it opens the top bar, power bar and main menu and hides this form; if not, it shows
''' the license panel. From the panel the user can type a serial to activate and save, open the
''' store page, or start demo mode, and the shared IsDemo flag and frmMainMenu.labLicense text
''' record which path was taken.
''' </summary>
Public Class frmSplash

#Region "Declarations"

    ''' <summary>
    ''' Counts Timer1 ticks since load; ValidateLicense runs once this reaches 9.
    ''' </summary>
    Private timerCount As Short

    'Registration Parameters
    'Paste the contents of the PAC file between the quotations for each.
    Const strPID As String = "PUBLISHER_ID_PLACEHOLDER"
    Const strPAC As String = "ACTIVATION_CODE_PLACEHOLDER"

    ''' <summary>
    ''' strCVR is passed only to ValidateSerialNumber, while strPID and strPAC go to every
    ''' activation call, in both the startup check and the typed-serial check.
    ''' </summary>
    Const strCVR As String = "SERIAL_VALIDATION_KEY_PLACEHOLDER"


#End Region

    Private Sub frmSplash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        ' Setting 8 rather than 9 leaves the last increment to Timer1_Tick, so validation still
        ' starts from the tick handler, which disables the timer before running it.
        timerCount = 8
    End Sub

    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Uses the default instance of frmBackground as MDI parent, so this form must be shown
        ' after that form exists.
        MdiParent = frmBackground
        Dock = DockStyle.Fill

        timerCount = 0
        ' Horizontal centring uses the background's width and vertical centring uses this form's
        ' height; for example, a width of 1024 and a panel 400 wide give Left = 512 - 200 = 312.
        fraLicense.Left = frmBackground.Width / 2 - fraLicense.Width / 2
        fraLicense.Top = Me.Height / 2 - fraLicense.Height / 2

        ' ValidateLicense is reached only through the tick handler, never directly from Load.
        Timer1.Enabled = True

    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        timerCount += 1
        If timerCount >= 9 Then
            ' Disabling first keeps later ticks from starting a second validation while message
            ' boxes are open.
            Timer1.Enabled = False
            ValidateLicense()
        End If

    End Sub

    Private Sub ValidateLicense()

        Dim sVal As Short
        Dim blnFound As Boolean
        Dim blnDemoTime As Date
        Dim blnDemoExpired As Boolean = False
        Dim sSerial As Object
        Dim sCheckSerial As Object

        blnFound = False
        'Validate Serial Number
        Dim eSeller As ESELLERATECONTROL365Lib.eSeller
        ' Created late-bound by ProgID and assigned to the typed interface variable; this fails at
        ' run time if the COM control is not registered.
        eSeller = CreateObject("eSellerateControl.365")

        ' Reads the serial saved by butLicense_Click; a missing setting yields "nonreg".
        sSerial = GetSetting("Draft Day Sports College Basketball 2", 1, "SerialNumber", "nonreg")
        ' Any value not starting with "CB2", including the "nonreg" default, shows this error and
        ' is turned into "nonreg".
        If Mid(sSerial, 1, 3) = "CB2" Then

        Else
            sSerial = "nonreg"
            MsgBox("This is not a valid serial number for Draft Day Sports: College Basketball 2", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End If

        If sSerial = "nonreg" Then
            ' Zero fails the positive test below, so activation is skipped and blnFound stays
            ' False.
            sCheckSerial = 0
        Else
            sCheckSerial = eSeller.ValidateSerialNumber(sSerial, "", "", strCVR)
        End If

        ' Only a positive result from ValidateSerialNumber goes on; sVal is a Short, so comparing
        ' it with False tests it against 0.
        If sCheckSerial > 0 Then
            sVal = eSeller.ValidateActivation(strPID, strPAC, sSerial)
            If sVal <> False Then
                blnDemoTime = eSeller.DateActivation(strPID, strPAC, sSerial)
                If DateAdd(DateInterval.Day, 30, blnDemoTime) < eSeller.Today Then
                    blnDemoExpired = False
                End If
            End If
            If Not sVal = False And blnDemoExpired = False Then
                ' When this call runs, its return replaces sVal, and that is the value the Select
                ' Case reads.
                sVal = eSeller.ActivateSerialNumber(strPID, strPAC, sSerial, 1)
            End If

            ' Only 0 counts as success; the listed negative codes each show a message, and any
            ' other value falls through silently with blnFound still False.
            Select Case sVal

                Case -25000
                    sCheckSerial = MsgBox("Product activation for Draft Day Sports: College Basketball 2 failed. Please contact the makers of Draft Day Sports: College Basketball 2 for further information.\n\n(Error = -25000)", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")

                Case -25001
                    sCheckSerial = MsgBox("Product activation for Draft Day Sports: College Basketball 2 failed. Our server may not have finished processing your order yet. Please recheck your serial number and try again in a few minutes.\n\n(Error = -25001", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")

                Case -25002
                    sCheckSerial = MsgBox("Product activation for Draft Day Sports: College Basketball 2 failed. Please contact the makers of Draft Day Sports: College Basketball 2 for further information.\n\n(Error = -25002)", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")

                Case -25003
                    sCheckSerial = MsgBox("Product activation for Draft Day Sports: College Basketball 2 failed. Please contact the makers of Draft Day Sports: College Basketball 2 for further information.\n\n(Error = -25003)", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")

                Case -25004
                    sCheckSerial = MsgBox("Product activation for Draft Day Sports: College Basketball 2 failed. Please contact the makers of Draft Day Sports: College Basketball 2 for further information.\n\n(Error = -25004)", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")

                Case -25005
                    sCheckSerial = MsgBox("Product activation for Draft Day Sports: College Basketball 2 failed. Draft Day Sports: College Basketball 2 has already been registered on another computer. Please contact the makers of Draft Day Sports: College Basketball 2 for further information.\n\n(Error = -25005", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")

                Case -25009
                    sCheckSerial = MsgBox("Product activation for Draft Day Sports: College Basketball 2 failed. Draft Day Sports: College Basketball 2 has already been registered on another computer. Please contact the makers of Draft Day Sports: College Basketball 2 for further information.\n\n(Error = -25009", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")

                Case 0
                    blnFound = True

            End Select
        End If

        ' Drops the COM reference before the forms are switched.
        eSeller = Nothing

        If blnFound Then
            ' The validated serial is shown on the main menu, and this form is hidden rather than
            ' closed.
            frmMainMenu.labLicense.Text = sSerial
            frmTopBar.Show()
            frmPowerBar.Show()
            frmMainMenu.Show()
            Visible = False
        Else
            'Wasn't able to validate serial number and activate.
            fraLicense.Visible = True
        End If

    End Sub

    Private Sub butStore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butStore.Click


        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' Opens the store page in the default handler; the last argument 1 asks for a normal
        ' window.
        ShellExecute(0, vbNullString, "http://store.eSellerate.net/s.aspx?s=STORE_ID_PLACEHOLDER", vbNullString, vbNullString, 1)

    End Sub

    Private Sub butLicense_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butLicense.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' Disabled for the whole check so a second click cannot start another activation; it is
        ' re-enabled only on failure.
        butLicense.Enabled = False

        Dim sSerial As Object
        Dim sVal As Short
        Dim blnFound As Boolean
        Dim blnDemoTime As Date
        Dim blnDemoExpired As Boolean = False

        blnFound = False

        Dim eSeller As ESELLERATECONTROL365Lib.eSeller

        eSeller = CreateObject("eSellerateControl.365")
        sSerial = txtSerialNumber.Text

        Dim sCheckSerial As Object
        Dim sStandard As Object
        'Make sure it's a legit Draft Day Sports serial number
        sStandard = eSeller.StandardizeSerialNumber(sSerial)
        If Mid(sStandard, 1, 3) = "CB2" Then
            sCheckSerial = eSeller.ValidateSerialNumber(sStandard, "", "", strCVR)
        Else
            ' -1 fails the positive test, so a wrong prefix shows this message and then also the
            ' "Invalid Serial Number Entered" box below.
            sCheckSerial = -1
            MsgBox("This is not a valid serial number for Draft Day Sports: College Basketball 2", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End If

        If sCheckSerial > 0 Then
            sVal = eSeller.ValidateActivation(strPID, strPAC, sStandard)
            ' A nonzero ValidateActivation reads the activation date; a zero one reads it too and
            ' calls ActivateSerialNumber when 30 days past that date is still after eSeller.Today.
            If sVal <> False Then
                blnDemoTime = eSeller.DateActivation(strPID, strPAC, sStandard)
                If DateAdd(DateInterval.Day, 30, blnDemoTime) < eSeller.Today Then
                    blnDemoExpired = False

                End If
            Else
                blnDemoTime = eSeller.DateActivation(strPID, strPAC, sStandard)
                If DateAdd(DateInterval.Day, 30, blnDemoTime) > eSeller.Today Then
                    sVal = eSeller.ActivateSerialNumber(strPID, strPAC, sStandard, 1)
                End If
            End If

            If Not sVal = False Or blnDemoExpired = False Then
                ' When made, this call's return is what the Select Case below reads.
                sVal = eSeller.ActivateSerialNumber(strPID, strPAC, sStandard, 1)
            End If

            Select Case sVal

                Case -25000
                    sCheckSerial = MsgBox("Product activation for Draft Day Sports: College Basketball 2 failed. Please contact the makers of Draft Day Sports: College Basketball 2 for further information.\n\n(Error = -25000)", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")

                Case -25001
                    sCheckSerial = MsgBox("Product activation for Draft Day Sports: College Basketball 2 failed. Our server may not have finished processing your order yet. Please recheck your serial number and try again in a few minutes.\n\n(Error = -25001", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")

                Case -25002
                    sCheckSerial = MsgBox("Product activation for Draft Day Sports: College Basketball 2 failed. Please contact the makers of Draft Day Sports: College Basketball 2 for further information.\n\n(Error = -25002)", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")

                Case -25003
                    sCheckSerial = MsgBox("Product activation for Draft Day Sports: College Basketball 2 failed. Please contact the makers of Draft Day Sports: College Basketball 2 for further information.\n\n(Error = -25003)", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")

                Case -25004
                    sCheckSerial = MsgBox("Product activation for Draft Day Sports: College Basketball 2 failed. Please contact the makers of Draft Day Sports: College Basketball 2 for further information.\n\n(Error = -25004)", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")

                Case -25005
                    sCheckSerial = MsgBox("Product activation for Draft Day Sports: College Basketball 2 failed. Draft Day Sports: College Basketball 2 has already been registered on another computer. Please contact the makers of Draft Day Sports: College Basketball 2 for further information.\n\n(Error = -25005", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")

                Case -25009
                    sCheckSerial = MsgBox("Product activation for Draft Day Sports: College Basketball 2 failed. Draft Day Sports: College Basketball 2 has already been registered on another computer. Please contact the makers of Draft Day Sports: College Basketball 2 for further information.\n\n(Error = -25009", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")

                Case 0
                    blnFound = True
                    ' Only success saves the serial, under the same key ValidateLicense reads at
                    ' the next startup.
                    SaveSetting("Draft Day Sports College Basketball 2", 1, "SerialNumber", sStandard)

            End Select
        Else
            MsgBox("Invalid Serial Number Entered", MsgBoxStyle.OkOnly, "Error")
        End If

        eSeller = Nothing

        If blnFound Then
            ' Clearing IsDemo and disabling the demo button mark the session as licensed before
            ' the main forms open.
            IsDemo = False
            butDemo.Enabled = False
            frmMainMenu.labLicense.Text = sStandard
            frmTopBar.Show()
            frmPowerBar.Show()
            frmMainMenu.Show()
            Visible = False
        Else
            butDemo.Enabled = True
            ' The box is reset to a single space, not emptied, and both buttons are enabled so the
            ' user can retry or choose demo.
            txtSerialNumber.Text = " "
            butLicense.Enabled = True
        End If

    End Sub


    Private Sub butDemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDemo.Click


        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' Demo mode makes no eSeller calls and opens the same three forms as a licensed start,
        ' with IsDemo set and the label reading "DEMO VERSION".
        IsDemo = True
        frmMainMenu.labLicense.Text = "DEMO VERSION"
        frmTopBar.Show()
        frmPowerBar.Show()
        frmMainMenu.Show()
        Visible = False

    End Sub

End Class
