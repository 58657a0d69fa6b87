''' <summary>
''' Checks the Help menu by clicking its items on a freshly started main form and reading what came
''' out of the program: the text an Opener script was handed, the texts the Dialogs helper collected
''' and the files written next to the program. Each test clears the saved settings first, so the
''' start shows the disclaimer and it is always Texts(0). The Opener is created before Start, so its
''' folder is already at the front of PATH when the program runs.
''' </summary>
Public Class HelpTests
    <Fact>
    Public Sub WebLinksHandTheirAddressToTheOpener()
        ClearSettings()
        Dim opener As New Opener("xdg-open")
        Using dialogs As New Dialogs()
            Dim form = Start()
            form.mnuHelpTalbeNor.PerformClick()
            Assert.Equal("http://www.vendor.example", opener.Opened())
            form.mnuHelpOrderNow.PerformClick()
            Assert.Equal("http://www.vendor.example/en/wheelmak/ordernow.htm", opener.Opened())
            form.mnuHelpCheckForUpdates.PerformClick()
            Assert.StartsWith("http://www.vendor.example/apps/update.asp?Product=Wheel+Maker&Platform=Windows%2ENET&Version=4%2E1%2E0+DEMO", opener.Opened())
            ' Only the disclaimer was collected, so none of the three links opened a dialog of its
            ' own.
            Assert.Single(dialogs.Texts)
            form.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub HelpContentsOpensTheHelpPageInTheViewerAndAboutShowsTheVersion()
        ClearSettings()
        Dim viewer As New Opener("viewer")
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer.Script)
        ' The first answer, OK, goes to the disclaimer; this action then answers the About form by
        ' clicking its comments label, and the Dialogs helper runs it on the dialog through
        ' BeginInvoke.
        Dim clickAbout As Action(Of Form) = Sub(about) Run(frmAbout.DefInstance.lblComments, "OnClick", EventArgs.Empty)
        Using dialogs As New Dialogs(DialogResult.OK, clickAbout)
            Dim form = Start()
            form.mnuHelpContents.PerformClick()
            Assert.Equal("WheelMaker_Help.htm", viewer.Opened())
            Assert.True(IO.File.Exists(IO.Path.Combine(Application.StartupPath, "WheelMaker_Help.htm")))
            form.mnuHelpAbout.PerformClick()
            Assert.Equal(2, dialogs.Texts.Count)
            Assert.False(frmAbout.DefInstance.Visible)
            Assert.Equal("version 4.1.0 DEMO" & vbNewLine & "© 2003 TalbeNor", frmAbout.DefInstance.lblVersion.Text)
            form.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub AnErrorIsLoggedWithTheSystemFiguresAndReportedOnline()
        ClearSettings()
        Dim opener As New Opener("xdg-open")
        Dim log = IO.Path.Combine(Application.StartupPath, "error.log")
        IO.File.Delete(log)
        ' Answers are used one per dialog in the order shown: the disclaimer, the continue
        ' question, a second question, and the input box whose address ends the report; the
        ' file-not-found message at Texts(4) finds the queue empty and is cancelled.
        Using dialogs As New Dialogs(DialogResult.Cancel, DialogResult.Yes, DialogResult.Yes, "me@example.org")
            Dim form = Start()
            Run(form, "OpenFile", "/nonexistent/wheel.bwm")
            Assert.Contains("Do you wish to continue?", dialogs.Texts(1))
            Dim text = IO.File.ReadAllText(log)
            ' The figures of this machine, as kernel32's stand-in reports them in Windows' layout.
            Dim memoryTotal = CLng(IO.File.ReadAllLines("/proc/meminfo")(0).Split({" "c}, StringSplitOptions.RemoveEmptyEntries)(1)) \ 1024
            ' Expected figures come from this machine: the family is the text after the colon of
            ' the first cpu family line.
            Dim family = IO.File.ReadAllLines("/proc/cpuinfo").First(Function(line) line.StartsWith("cpu family")).Split(":"c)(1).Trim()
            ' Memory is the first meminfo value in kB divided by 1024, for example 16384000 kB
            ' gives 16000 MB.
            Assert.Contains("Physical Memory Total : " & memoryTotal & "MB", text)
            Assert.Contains("Computer System : x86 Family " & family & " Model ", text)
            Assert.Contains("Error Message : Could not find", text)
            Assert.Contains("Response : Yes", text)
            Dim report = opener.Opened()
            ' The operating-system part varies by machine, so only the start and the end of the
            ' address are checked.
            Assert.StartsWith("http://www.talbenor.example/apps/errorex.asp?app=Wheel+Maker+version+4%2E1%2E0+DEMO&os=", report)
            Assert.EndsWith("&ea=me%40example%2Eorg", report)
            Assert.Equal("File not found: /nonexistent/wheel.bwm", dialogs.Texts(4))
            form.Hide()
        End Using
    End Sub
End Class
