Imports EVBEMEX
Imports EVBEMEX.My

<Collection("Program")>
Public Class StartTests

    <Fact>
    Public Sub DemoFromTheSplashReachesTheMainMenu()
        MyProject.Forms.frmBackground.Show()
        Dim splash = MyProject.Forms.frmSplash
        Assert.True(splash.Visible)

        splash.butDemo.PerformClick()

        Assert.True(modGlobal.IsDemo)
        Assert.True(MyProject.Forms.frmMainMenu.Visible)
        Assert.True(MyProject.Forms.frmTopBar.Visible)
        Assert.True(MyProject.Forms.frmPowerBar.Visible)
        Assert.Equal("DEMO VERSION", MyProject.Forms.frmMainMenu.labLicense.Text)
        Assert.False(splash.Visible)
    End Sub

    <Fact>
    Public Sub AWrongSerialGivesItsMessageAndThePanelStays()
        MyProject.Forms.frmBackground.Show()
        Dim splash = MyProject.Forms.frmSplash
        splash.Show()
        splash.fraLicense.Visible = True
        splash.txtSerialNumber.Text = "XX1-2345"

        Using boxes As New Dialogs()
            splash.butLicense.PerformClick()
            Assert.Contains("This is not a valid serial number", boxes.Texts(0))
            Assert.Equal("Invalid Serial Number Entered", boxes.Texts(1))
        End Using

        Assert.True(splash.fraLicense.Visible)
        Assert.True(splash.butLicense.Enabled)
        Assert.True(splash.butDemo.Enabled)
    End Sub

End Class
