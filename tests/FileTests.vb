''' <summary>
''' Tests for the File menu's saving and opening. A wheel filled into every page is saved, cleared
''' and reopened to identical file data. Unsaved changes are offered for saving before New or Open,
''' while cancelled dialogs, failed saves and files without Wheel Maker data leave the pages as they
''' were. Recent files persist across restarts, and an old binary .wmd record opens into the pages.
''' Each test passes Dialogs the answers and file names its steps use, in order, and checks the
''' dialog texts collected.
''' </summary>
Public Class FileTests
    Private Shared Function TempFile(name As String) As String
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "wheels")
        ' CreateDirectory does nothing when the folder already exists, so every call can make it.
        IO.Directory.CreateDirectory(folder)
        Return IO.Path.Combine(folder, name)
    End Function

    Private Shared Sub FillWheel(form As frmWheelMaker)
        ' The © sign checks that a non-ASCII character survives saving and reopening.
        form.txtCalcsDescription.Text = "Front wheel © test"
        form.txtSpokeDescription.Text = "Plain spokes"
        form.cboSpokeDiameter.SelectedIndex = 6
        form.cboSpokeCount.SelectedIndex = 3
        form.cboSpokeLeftLacingPattern.SelectedIndex = 3
        form.cboSpokeRightLacingPattern.SelectedIndex = 3
        form.txtSpokeLeftTension.Text = "100.00"
        form.txtSpokeRightTension.Text = "110.00"
        form.txtHubDescription.Text = "Road hub"
        form.cboHub.SelectedIndex = 1
        form.txtHubALeftValue.Text = "45.00"
        form.txtHubARightValue.Text = "46.00"
        form.txtHubBLeftValue.Text = "27.00"
        form.txtHubBRightValue.Text = "47.00"
        form.txtHubCValue.Text = "130.00"
        form.txtRimDescription.Text = "Road rim"
        form.cboRim.SelectedIndex = 2
        form.txtRimA.Text = "20.00"
        form.txtRimB.Text = "311.00"
        ' These two values are set on label Tags rather than boxes. The offset is read back
        ' through the label's text with two decimals.
        form.lblRimAsymmetricalOffset.Tag = "2.50"
        form.lblHubSpokeHoleDiameter.Tag = "2.60"
    End Sub

    <Fact>
    Public Sub SavedWheelOpensAgainWithEveryField()
        ClearSettings()
        Dim file = TempFile("saved.bwm")
        IO.File.Delete(file)
        Using dialogs As New Dialogs(DialogResult.OK, file)
            Dim form = Start()
            FillWheel(form)
            form.mnuFileSaveAs.PerformClick()
            Assert.True(IO.File.Exists(file))
            Assert.Equal("Wheel Maker - [saved.bwm]", form.Text)
            ' The full file data is captured before New, so the reopened file can be compared as a
            ' whole, not only field by field.
            Dim saved = Run(form, "FileData")
            form.mnuFileNew.PerformClick()
            Assert.Equal("", form.txtHubDescription.Text)
            Run(form, "OpenFile", file)
            Assert.Equal(saved, Run(form, "FileData"))
            Assert.Equal("Front wheel © test", form.txtCalcsDescription.Text)
            ' Index 6 of the diameter list is expected to read 1.80mm 15 gauge, hub index 1 Rear
            ' Hub, and rim index 2 Measuring Rods.
            Assert.Equal("1.80mm 15 gauge", form.cboSpokeDiameter.Text)
            Assert.Equal("Rear Hub", form.cboHub.Text)
            Assert.Equal("Measuring Rods", form.cboRim.Text)
            Assert.Equal("Asymmetrical offset: 2.50 mm", form.lblRimAsymmetricalOffset.Text)
            Assert.Equal(2, dialogs.Texts.Count)
            form.Hide()
        End Using
    End Sub
End Class

Public Class FileCheckTests
    <Fact>
    Public Sub ChangesAreOfferedForSavingBeforeAnotherFileOpens()
        ClearSettings()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "offered.bwm")
        IO.File.Delete(file)
        ' Reopening the saved file brings back Kept hub, which shows the change was not saved once
        ' No was answered to the prompt.
        Using dialogs As New Dialogs(DialogResult.OK, file, DialogResult.No, file)
            Dim form = Start()
            form.txtHubDescription.Text = "Kept hub"
            form.mnuFileSaveAs.PerformClick()
            form.txtHubDescription.Text = "Changed hub"
            form.mnuFileOpen.PerformClick()
            Assert.Equal("Save current file?", dialogs.Texts(2))
            Assert.Equal("Kept hub", form.txtHubDescription.Text)
            form.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub CancelledFileDialogsOpenAndOverwriteNothing()
        ClearSettings()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "cancelled.bwm")
        IO.File.Delete(file)
        ' After the first save, the unchanged Open brings no prompt. After the edit, No declines
        ' saving and both later dialogs are cancelled, so the file still holds Saved hub.
        Using dialogs As New Dialogs(DialogResult.OK, file, file, DialogResult.No, DialogResult.Cancel, DialogResult.Cancel)
            Dim form = Start()
            form.txtHubDescription.Text = "Saved hub"
            form.mnuFileSaveAs.PerformClick()
            form.mnuFileOpen.PerformClick()
            form.txtHubDescription.Text = "Edited hub"
            form.mnuFileOpen.PerformClick()
            Assert.Equal("Edited hub", form.txtHubDescription.Text)
            form.mnuFileSaveAs.PerformClick()
            Assert.Equal(6, dialogs.Texts.Count)
            Assert.Contains("<Description>Saved hub</Description>", IO.File.ReadAllText(file))
            form.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub AFailedSaveIsReportedAndTheChangesStayUnsaved()
        ClearSettings()
        ' The folder does not exist, so the save fails. Yes answers the continue question, the
        ' later prompts get No, and LastFileName stays empty.
        Using dialogs As New Dialogs(DialogResult.OK, "/nonexistent/failed.bwm", DialogResult.Yes, DialogResult.No, DialogResult.No)
            Dim form = Start()
            form.txtHubDescription.Text = "Unsaved hub"
            form.mnuFileSaveAs.PerformClick()
            Assert.Contains("Do you wish to continue?", dialogs.Texts(2))
            Assert.Equal("", GetSetting(AppName, KeySection, "LastFileName", ""))
            ' The failed save left the changes unsaved, so New asks about saving them again.
            form.mnuFileNew.PerformClick()
            Assert.Equal("Save current file?", dialogs.Texts.Last())
            form.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub FilesThatAreNotWheelMakerDataAreRefused()
        ClearSettings()
        Dim other = IO.Path.Combine(IO.Path.GetTempPath(), "other.bwm")
        Dim broken = IO.Path.Combine(IO.Path.GetTempPath(), "broken.bwm")
        Dim shortOld = IO.Path.Combine(IO.Path.GetTempPath(), "short.wmd")
        ' Three refusals are checked: a well-formed file with another root, an unclosed WheelMaker
        ' document, and a .wmd file too short for the old binary record.
        IO.File.WriteAllText(other, "<notes>a shopping list</notes>")
        IO.File.WriteAllText(broken, "<WheelMaker><Version>4.01 © 2003 TalbeNor</Version>")
        IO.File.WriteAllText(shortOld, "Wheel Maker 98.02.010")
        Using dialogs As New Dialogs()
            Dim form = Start()
            form.txtHubDescription.Text = "Unchanged"
            Run(form, "OpenFile", other)
            Assert.Equal("This file does not contain Wheel Maker data.", dialogs.Texts.Last())
            Run(form, "OpenFile", broken)
            Assert.Equal("This file does not contain valid Wheel Maker data.", dialogs.Texts.Last())
            Run(form, "OpenFile", shortOld)
            Assert.Contains("Sorry, this file could not read or the data maybe corrupted.", dialogs.Texts)
            ' None of the refused files may change the pages.
            Assert.Equal("Unchanged", form.txtHubDescription.Text)
            form.Hide()
        End Using
    End Sub
End Class

Public Class RecentFileTests
    <Fact>
    Public Sub RecentFilesAreListedKeptOverARestartAndOpened()
        ClearSettings()
        Dim first = IO.Path.Combine(IO.Path.GetTempPath(), "first.bwm")
        Dim second = IO.Path.Combine(IO.Path.GetTempPath(), "second.bwm")
        IO.File.Delete(first)
        IO.File.Delete(second)
        ' Save As runs twice, with first then second, so second is the most recent file and the
        ' one reopened at the next start.
        Using dialogs As New Dialogs(DialogResult.OK, first, second)
            Dim form = Start()
            form.mnuFileSaveAs.PerformClick()
            form.mnuFileSaveAs.PerformClick()
            form.Hide()

            ' A new start shows the settings persisted: the title names the last file, and the
            ' menu lists the newest first.
            form = Start()
            Assert.Equal("Wheel Maker - [second.bwm]", form.Text)
            Assert.Equal("&1 " & second, form.mnuMRU1.Text)
            Assert.Equal("&2 " & first, form.mnuMRU2.Text)
            Assert.True(form.mnuMRU2.Visible)
            ' Opening from the list moves that file to the top.
            form.mnuMRU2.PerformClick()
            Assert.Equal("Wheel Maker - [first.bwm]", form.Text)
            Assert.Equal("&1 " & first, form.mnuMRU1.Text)
            form.Hide()

            ' A recent file that no longer exists is left out of the menu.
            IO.File.Delete(first)
            ' LastFileName is cleared so the restart opens nothing. The deleted first file is
            ' dropped from the list, and second moves up to item one.
            SaveSetting(AppName, KeySection, "LastFileName", "")
            form = Start()
            Assert.Equal("&1 " & second, form.mnuMRU1.Text)
            Assert.True(form.mnuMRU1.Visible)
            Assert.False(form.mnuMRU2.Visible)
            form.mnuMRU1.PerformClick()
            Assert.Equal("Wheel Maker - [second.bwm]", form.Text)
            ' Over all three starts the disclaimer is expected once, and three texts in all.
            Assert.Single(dialogs.Texts.Where(Function(t) t.StartsWith("Disclaimer")))
            Assert.Equal(3, dialogs.Texts.Count)
            form.Hide()
        End Using
    End Sub
End Class

Public Class OldFileTests
    ''' <summary>
    ''' These structures follow the old record's field order and sizes, so FilePut writes the binary
    ''' layout the .wmd open is expected to read.
    ''' </summary>
    Private Structure OldSpokes
        <VBFixedString(255)> Public Name As String
        Public SpokeDiameter, SpokeCount, LeftLacingPattern, RightLacingPattern As Short
        Public LeftSpokeTension, RightSpokeTension As Single
    End Structure

    Private Structure OldHub
        <VBFixedString(255)> Public Name As String
        Public Front As Boolean
        Public LeftFlangeDiameter, RightFlangeDiameter, LeftLocknutToFlange, RightLocknutToFlange, OverLocknuts As Single
    End Structure

    Private Structure OldRim
        <VBFixedString(255)> Public Name As String
        Public Circumference As Boolean
        Public Measurement1, Measurement2 As Single
    End Structure

    ''' <summary>The binary record of an old .wmd file.</summary>
    Private Structure OldWheel
        <VBFixedString(255)> Public Version As String
        ''' <summary>
        ''' FilePut writes fixed-length strings padded to their declared sizes, so the description
        ''' always takes 16384 characters whatever its text.
        ''' </summary>
        <VBFixedString(16384)> Public Description As String
        Public Spokes As OldSpokes
        Public Hub As OldHub
        Public Rim As OldRim
        Public Checksum As Integer
    End Structure

    <Fact>
    Public Sub OldWmdRecordOpensIntoThePages()
        ClearSettings()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "old.wmd")
        IO.File.Delete(file)
        Dim wheel As New OldWheel
        wheel.Version = "Wheel Maker 98.02.010"
        wheel.Description = "Old wheel"
        wheel.Spokes.Name = "Old spokes"
        ' The old values are list indexes: diameter 3, count 3 and lacing 2 are expected to show
        ' as 1.80mm 15 gauge, 36 and 3 cross.
        wheel.Spokes.SpokeDiameter = 3
        wheel.Spokes.SpokeCount = 3
        wheel.Spokes.LeftLacingPattern = 2
        wheel.Spokes.RightLacingPattern = 2
        wheel.Spokes.LeftSpokeTension = 95
        wheel.Hub.Name = "Old hub"
        wheel.Hub.Front = True
        wheel.Hub.LeftFlangeDiameter = 40
        wheel.Hub.OverLocknuts = 100
        wheel.Rim.Name = "Old rim"
        ' With Circumference true, Measurement2 becomes the rim's B value, shown with a thousands
        ' separator as 1,950.00.
        wheel.Rim.Circumference = True
        wheel.Rim.Measurement1 = 10
        wheel.Rim.Measurement2 = 1950
        Dim number = FreeFile()
        FileOpen(number, file, OpenMode.Binary)
        FilePut(number, wheel)
        FileClose(number)
        Using dialogs As New Dialogs()
            Dim form = Start()
            Run(form, "OpenFile", file)
            Assert.Equal("Old wheel", form.txtCalcsDescription.Text)
            Assert.Equal("Old spokes", form.txtSpokeDescription.Text)
            Assert.Equal("1.80mm 15 gauge", form.cboSpokeDiameter.Text)
            Assert.Equal("36", form.cboSpokeCount.Text)
            Assert.Equal("3 cross", form.cboSpokeLeftLacingPattern.Text)
            Assert.Equal("95.00", form.txtSpokeLeftTension.Text)
            Assert.Equal("Front Hub", form.cboHub.Text)
            Assert.Equal("40.00", form.txtHubALeftValue.Text)
            Assert.Equal("Circumference", form.cboRim.Text)
            Assert.Equal("1,950.00", form.txtRimB.Text)
            ' One dialog text is expected in all, so the old file opens without any warning.
            Assert.Single(dialogs.Texts)
            form.Hide()
        End Using
    End Sub
End Class
