''' <summary>
''' Drives the hub and rim list panels, where an entry is picked from the types and entries read
''' from the data file, then copied onto the editing page with Select. Each test clears settings
''' first, so the disclaimer is the only dialog expected and Skip(1) drops it. The refresh test
''' rewrites the shared data file and always restores it.
''' </summary>
Public Class ListTests
    <Fact>
    Public Sub HubListSelectCopiesTheHubToTheHubPage()
        ClearSettings()
        Using dialogs As New Dialogs()
            Dim form = Start()
            form.mnuViewHub.PerformClick()
            form.cmdHubList.PerformClick()
            Assert.True(form.fraHubList.Visible)
            ' The entry list stays disabled until a type is chosen.
            Assert.Equal({"Road", "Mountain"}, form.cboHubListTypes.Items.Cast(Of Object).Select(Function(i) i.ToString()))
            Assert.False(form.cboHubList.Enabled)
            form.cboHubListTypes.SelectedIndex = 0
            ' Choosing a type fills the entry list, so the entry can only be picked after the
            ' type; index 1 is the rear hub.
            form.cboHubList.SelectedIndex = 1
            Assert.Equal("Road rear hub", form.cboHubList.Text)
            Assert.Equal("45.00", form.lblHubListALeftValue.Text)
            Assert.Equal("38.00", form.lblHubListDLeftValue.Text)
            Assert.Equal("Spoke hole diameter: 2.40 mm", form.lblHubListSpokeHoleDiameter.Text)
            Assert.True(form.lblHubListImage.Visible)
            Assert.True(form.cmdHubListSelect.Enabled)
            ' Select switches to the hub page and fills it, including figures such as 47.00 and
            ' 130.00 that the list panel does not show.
            form.cmdHubListSelect.PerformClick()
            Assert.True(form.fraHub.Visible)
            Assert.Equal("Road rear hub", form.txtHubDescription.Text)
            Assert.Equal("Rear Hub", form.cboHub.Text)
            Assert.Equal("47.00", form.txtHubBRightValue.Text)
            Assert.Equal("130.00", form.txtHubCValue.Text)
            Assert.Equal("18.00", form.lblHubDRightValue.Text)

            ' Cancel returns to the hub page and leaves the copied hub as it was.
            form.cmdHubList.PerformClick()
            form.cmdHubListCancel.PerformClick()
            Assert.True(form.fraHub.Visible)
            Assert.Equal("Road rear hub", form.txtHubDescription.Text)
            Assert.Empty(dialogs.Texts.Skip(1))
            form.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub RimListSelectCopiesTheRimToTheRimPage()
        ClearSettings()
        Using dialogs As New Dialogs()
            Dim form = Start()
            form.mnuViewRim.PerformClick()
            form.cmdRimList.PerformClick()
            Assert.True(form.fraRimList.Visible)
            form.cboRimListTypes.SelectedIndex = 0
            form.cboRimList.SelectedIndex = 1
            Assert.Equal("600.00", form.lblRimListDiameterValue.Text)
            Assert.Equal("Asymmetrical offset: 3.00 mm", form.lblRimListAsymmetricalOffset.Text)
            form.cmdRimListSelect.PerformClick()
            Assert.True(form.fraRim.Visible)
            Assert.Equal("700c offset rear rim", form.txtRimDescription.Text)
            Assert.Equal("600.00", form.txtRimA.Text)
            Assert.Equal("600.00", form.lblRimDiameterValue.Text)
            ' The label's Text carries the sentence, while its Tag keeps the bare figure as text.
            Assert.Equal("3.00", form.lblRimAsymmetricalOffset.Tag)
            Assert.Empty(dialogs.Texts.Skip(1))
            form.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub RefreshReloadsTheListsAndAnEmptyTypeOrMissingDataSaysSo()
        ClearSettings()
        Dim data = IO.Path.Combine(Application.StartupPath, "wmdata.xml")
        Dim shipped = IO.File.ReadAllText(data)
        Using dialogs As New Dialogs()
            Try
                Dim form = Start()
                form.mnuViewHub.PerformClick()
                form.cmdHubList.PerformClick()
                ' An empty type is inserted before Mountain, so after the refresh there are three
                ' types and the empty one is at index 1.
                IO.File.WriteAllText(data, shipped.Replace("<T2 Name=""Mountain"">", "<T3 Name=""Empty"" /><T2 Name=""Mountain"">"))
                form.mnuDatabaseRefresh.PerformClick()
                Assert.Equal(3, form.cboHubListTypes.Items.Count)
                form.cboHubListTypes.SelectedIndex = 1
                ' A type with no entries shows No data and leaves both the list and Select
                ' disabled.
                Assert.Equal("No data", form.cboHubList.Text)
                Assert.False(form.cboHubList.Enabled)
                Assert.False(form.cmdHubListSelect.Enabled)

                ' With the file gone, the refresh puts the error into the types box and disables
                ' it.
                IO.File.Delete(data)
                form.mnuDatabaseRefresh.PerformClick()
                Assert.Equal("File not found: wmdata.xml", form.cboHubListTypes.Text)
                Assert.False(form.cboHubListTypes.Enabled)
                form.Hide()
            Finally
                ' Restored even when an assertion fails, since other tests read the same file.
                IO.File.WriteAllText(data, shipped)
            End Try
        End Using
    End Sub
End Class

''' <summary>
''' Exercises the spokes, hub and rim pages through their private event methods, reached by
''' reflection with Run, and checks both the shown text and the Tag each control keeps.
''' </summary>
Public Class PageTests
    <Fact>
    Public Sub SpokesPageLocksTheLacingAtTwoCrossWithItsMessage()
        ClearSettings()
        Using dialogs As New Dialogs()
            Dim form = Start()
            ' The pattern is changed before the page opens, so the check shows that opening the
            ' page puts both sides back to 2 cross.
            form.cboSpokeLeftLacingPattern.SelectedIndex = 4
            ' The toolbar button is clicked by raising the bar's non-public OnButtonClick, since a
            ' toolbar button has no PerformClick.
            Run(form.ButtonBar, "OnButtonClick", New ToolBarButtonClickEventArgs(form.ButtonSpokes))
            Assert.True(form.fraSpokes.Visible)
            Assert.True(form.ButtonSpokes.Pushed)
            Assert.Equal("Demo version limited to only a 2 cross lacing pattern.", dialogs.Texts.Last())
            Assert.Equal("2 cross", form.cboSpokeLeftLacingPattern.Text)
            Assert.Equal("2 cross", form.cboSpokeRightLacingPattern.Text)
            Assert.False(form.cboSpokeLeftLacingPattern.Enabled)
            ' The Tag holds the cross count as a Double.
            Assert.Equal(2.0, form.cboSpokeRightLacingPattern.Tag)
            form.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub SpokeHoleDiameterIsAskedForAndZeroIsRefused()
        ClearSettings()
        ' Answers in order: the disclaimer, the first input box with 2.6, the second with 0, the
        ' refusal message, and the third input box with text that is not a number.
        Using dialogs As New Dialogs(DialogResult.OK, "2.6", "0", DialogResult.OK, "wide")
            Dim form = Start()
            form.mnuViewHub.PerformClick()
            Run(form.lblHubSpokeHoleDiameter, "OnClick", EventArgs.Empty)
            Assert.Equal("Spoke hole diameter: 2.60 mm", form.lblHubSpokeHoleDiameter.Text)
            Run(form.lblHubSpokeHoleDiameter, "OnClick", EventArgs.Empty)
            Assert.Equal("Spoke hole diameter must be greater than 0.", dialogs.Texts.Last())
            Run(form.lblHubSpokeHoleDiameter, "OnClick", EventArgs.Empty)
            ' The figure that is not a number was not taken, so the Tag keeps the last accepted
            ' value.
            Assert.Equal("2.60", form.lblHubSpokeHoleDiameter.Tag)
            form.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub RimMethodAndAsymmetricalOffsetChangeTheRimPage()
        ClearSettings()
        Using dialogs As New Dialogs(DialogResult.OK, "-1.5", "far")
            Dim form = Start()
            form.mnuViewRim.PerformClick()
            form.txtRimA.Text = "10"
            form.txtRimB.Text = "1950"
            form.cboRim.SelectedIndex = 1
            Assert.Equal("Depth to nipple:", form.lblRimADesc.Text)
            Assert.True(form.lblRimImageCircumference.Visible)
            ' The figures fit the circumference over π less twice the depth: 1950 / π ≈ 620.70,
            ' less 2 × 10, gives 600.70.
            Assert.Equal("600.70", form.lblRimDiameterValue.Text)
            Run(form.lblRimAsymmetricalOffset, "OnClick", EventArgs.Empty)
            Assert.Equal("Asymmetrical offset: -1.50 mm", form.lblRimAsymmetricalOffset.Text)
            Run(form.lblRimAsymmetricalOffset, "OnClick", EventArgs.Empty)
            ' The text that is not a number leaves the offset unchanged.
            Assert.Equal("-1.50", form.lblRimAsymmetricalOffset.Tag)
            form.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub NumericBoxesTakeDigitsAndTheSeparatorAndAreFormattedOnLeaving()
        ClearSettings()
        Using dialogs As New Dialogs()
            Dim form = Start()
            ' ChrW(8) is backspace; the digits, the dot and backspace pass through unhandled.
            For Each key In "5.0" & ChrW(8)
                Dim press As New KeyPressEventArgs(key)
                Run(form.txtHubCValue, "OnKeyPress", press)
                Assert.False(press.Handled)
            Next
            ' A letter, a minus, a comma and a space are each swallowed.
            For Each key In "a-, "
                Dim press As New KeyPressEventArgs(key)
                Run(form.txtHubCValue, "OnKeyPress", press)
                Assert.True(press.Handled)
            Next
            form.txtHubCValue.Text = "1234.5"
            ' Leaving the box formats it with a thousands separator and two decimals, and copies
            ' the result to the matching label.
            Run(form.txtHubCValue, "OnLeave", EventArgs.Empty)
            Assert.Equal("1,234.50", form.txtHubCValue.Text)
            Assert.Equal("1,234.50", form.lblHubCValue.Text)
            form.Hide()
        End Using
    End Sub
End Class
