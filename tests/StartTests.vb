''' <summary>
''' Checks the first start after settings are cleared: the calculations page, the splash and the
''' one-time disclaimer that saves Agree. A second start must show no dialog, and a saved window
''' position must come back on the next start.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartShowsSplashCalcsPageAndDisclaimerOnce()
        ClearSettings()
        Using dialogs As New Dialogs()
            Dim form = Start()
            Assert.True(form.fraCalcs.Visible)
            Assert.True(form.mnuViewCalcs.Checked)
            Assert.False(frmAbout.DefInstance.Visible)
            Assert.Equal("Wheel Maker", frmAbout.DefInstance.lblAppTitle.Text)
            Assert.Equal("Wheel Maker - []", form.Text)
            Assert.Single(dialogs.Texts)
            Assert.StartsWith("Disclaimer:", dialogs.Texts(0))
            Assert.Equal("Agree", GetSetting(AppName, KeySection, "Disclaimer"))
            form.Hide()
            ' With Agree now saved, this start shows no disclaimer, so the count stays at one.
            Start().Hide()
            Assert.Single(dialogs.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub WindowPositionIsKeptBetweenRuns()
        ClearSettings()
        Using dialogs As New Dialogs()
            Dim form = Start()
            form.Location = New Drawing.Point(123, 87)
            Common.PositionSave(form, AppName, KeySection)
            form.Hide()
            form = Start()
            Assert.Equal(New Drawing.Point(123, 87), form.Location)
            form.Hide()
        End Using
    End Sub
End Class
