''' <summary>
''' Drives the main form's spoke calculation through its input boxes and result labels. One wheel
''' with known hub, rim and spoke values must give exact lengths and a green error line. A wheel
''' with no spoke count must be reported in red with zeroed results.
''' </summary>
Public Class CalculationsTests
    ''' <summary>
    ''' A front hub (flanges 44, locknut to flange 15, 100 over locknuts), a 602 rim, 32 spokes of
    ''' 2.00 mm at 2 cross and 100 tension: length sqrt(301² + 22² + 35² - 602·22·cos 45°) - 1.2,
    ''' less the stretch 100 / (π·1²·21000 / length).
    ''' </summary>
    <Fact>
    Public Sub SpokeLengthsFromHubRimAndSpokeValues()
        ClearSettings()
        Using dialogs As New Dialogs()
            Dim form = Start()
            form.txtHubALeftValue.Text = "44"
            form.txtHubARightValue.Text = "44"
            form.txtHubBLeftValue.Text = "15"
            form.txtHubBRightValue.Text = "15"
            form.txtHubCValue.Text = "100"
            form.txtRimA.Text = "602"
            form.txtRimB.Text = "602"
            form.txtSpokeLeftTension.Text = "100"
            form.txtSpokeRightTension.Text = "100"
            form.mnuViewSpokes.PerformClick()
            ' The test never sets a lacing pattern, so the assert after this expects 2 cross to be
            ' the pattern already selected for a 32-spoke wheel.
            form.cboSpokeCount.SelectedIndex = 2
            Assert.Equal("32", form.cboSpokeCount.Text)
            Assert.Equal("2 cross", form.cboSpokeLeftLacingPattern.Text)
            ' Traced: 90601 + 484 + 1225 - 9365.0 = 82945, whose root is 288.00. Less 1.2 that is
            ' 286.80, and less the 0.43 stretch it is 286.37. Both sides match because the flanges
            ' are equal.
            Assert.Equal("286.37", form.lblSpokeLeftLength.Text)
            Assert.Equal("286.37", form.lblSpokeRightLength.Text)
            Assert.Equal("0.43", form.lblSpokeLeftStretch.Text)
            Assert.Equal("230.03", form.lblSpokeLeftTorsionalElasticity.Text)
            Assert.Equal(" No errors in calculations", form.lblError.Text)
            Assert.Equal(Drawing.Color.DarkGreen, form.lblError.BackColor)
            form.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub NoSpokeCountIsReportedAndZeroesTheResults()
        ClearSettings()
        Using dialogs As New Dialogs()
            Dim form = Start()
            form.txtRimA.Text = "602"
            form.txtRimB.Text = "602"
            ' With only the rim filled in, the missing spoke count is the expected error, and the
            ' length label reads 0.00.
            Run(form, "Calculate")
            Assert.Equal(" Spoke count is zero", form.lblError.Text)
            Assert.Equal(Drawing.Color.Red, form.lblError.BackColor)
            Assert.Equal("0.00", form.lblSpokeLeftLength.Text)
            form.Hide()
        End Using
    End Sub
End Class
