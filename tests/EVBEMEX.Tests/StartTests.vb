Imports EVBEMEX
Imports EVBEMEX.My

''' <summary>
''' Tests in one xUnit collection never run alongside each other, so these tests take turns with the
''' program's shared default forms.
''' </summary>
<Collection("Program")>
Public Class StartTests

    ''' <summary>
    ''' The program's start: the background window shows the splash, whose timer checks the
    ''' licence; with none, its message is answered and the licence panel shows.
    ''' </summary>
    Private Shared Function ShowLicencePanel() As frmSplash
        MyProject.Forms.frmBackground.Show()
        Dim splash = MyProject.Forms.frmSplash
        splash.Show()
        ' The Dialogs scope answers the licence message that the splash's timer raises while
        ' WaitFor polls for the licence panel, and the assert fails if the panel is not showing
        ' within the wait.
        Using boxes As New Dialogs()
            Assert.True(Dialogs.WaitFor(Function() splash.fraLicense.Visible, 15))
        End Using
        Return splash
    End Function

    <Fact>
    Public Sub DemoFromTheSplashReachesTheMainMenu()
        Dim splash = ShowLicencePanel()

        splash.butDemo.PerformClick()

        ' Demo mode sets the global flag and brings up the main menu with both bars and the demo
        ' label.
        Assert.True(modGlobal.IsDemo)
        Assert.True(MyProject.Forms.frmMainMenu.Visible)
        Assert.True(MyProject.Forms.frmTopBar.Visible)
        Assert.True(MyProject.Forms.frmPowerBar.Visible)
        Assert.Equal("DEMO VERSION", MyProject.Forms.frmMainMenu.labLicense.Text)
        Assert.False(splash.Visible)
    End Sub

    <Fact>
    Public Sub AWrongSerialGivesItsMessageAndThePanelStays()
        Dim splash = ShowLicencePanel()
        ' This serial is one the licence check rejects.
        splash.txtSerialNumber.Text = "XX1-2345"

        Using boxes As New Dialogs()
            splash.butLicense.PerformClick()
            ' The rejection is one box, and its two recorded texts are checked in order.
            Assert.Contains("This is not a valid serial number", boxes.Texts(0))
            Assert.Equal("Invalid Serial Number Entered", boxes.Texts(1))
        End Using

        ' After the rejection the panel stays up with both buttons enabled, so another serial or
        ' the demo can still be chosen.
        Assert.True(splash.fraLicense.Visible)
        Assert.True(splash.butLicense.Enabled)
        Assert.True(splash.butDemo.Enabled)
    End Sub

End Class

''' <summary>Quitting clears the league's globals, so it runs apart from the league's tests.</summary>
<Collection("Quit")>
Public Class QuitTests

    <Fact>
    Public Sub ClosingTheMainWindowAsksAndQuitsOnYes()
        Dim background = MyProject.Forms.frmBackground
        background.Show()

        ' Answering No cancels the close, so the window is not disposed and the second Close asks
        ' again.
        Using boxes As New Dialogs("No")
            background.Close()
            Assert.Contains("Are you sure want to exit", boxes.Texts(0))
        End Using
        Assert.False(background.IsDisposed)

        Using boxes As New Dialogs("Yes")
            background.Close()
            Assert.Single(boxes.Texts)
        End Using
        Assert.True(background.IsDisposed)
    End Sub

End Class
