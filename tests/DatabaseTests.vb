Imports System.Net.Sockets

Public Class DatabaseTests
    Private Const Port As Integer = 8643

    ''' <summary>Starts the wheel database server's stand-in where http_proxy points.</summary>
    Private Shared Function StartServer(data As String) As Diagnostics.Process
        ' The server is started on a fixed port, so a process already holding it would answer the
        ' probe below instead.
        Dim server = Diagnostics.Process.Start("mono", "WheelDb.exe " & Port & " " & data)
        ' Polls up to 100 times, 100 ms apart, about 10 seconds in all. If no connection ever
        ' opens, the loop just ends and the process is returned anyway.
        For i = 1 To 100
            Try
                ' The probe connection closes without sending a request, so the server reads a
                ' null request line and goes on to its next client.
                Using client As New TcpClient("127.0.0.1", Port)
                End Using
                Exit For
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        Return server
    End Function

    <Fact>
    Public Sub AddHubAddRimAndDownloadGoThroughTheWheelDatabase()
        ClearSettings()
        ' The add and download steps rewrite the program's own component file, so its shipped text
        ' is kept here and written back in the Finally.
        Dim local = IO.Path.Combine(Application.StartupPath, "wmdata.xml")
        Dim shipped = IO.File.ReadAllText(local)
        Dim data = IO.Path.Combine(IO.Path.GetTempPath(), "wheeldb.xml")
        ' With the data file deleted, the server copies a fresh wmdata.xml into it. It then finds
        ' no User Defined type and numbers both the first hub and the first rim 10000.
        IO.File.Delete(data)
        Dim server = StartServer(data)
        Using dialogs As New Dialogs()
            Try
                Dim form = Start()
                form.mnuViewHub.PerformClick()
                form.txtHubDescription.Text = "Track hub"
                form.txtHubALeftValue.Text = "50.00"
                form.txtHubCValue.Text = "120.00"
                ' Adding a hub first shows the connect page. The e-mail entered there is expected
                ' in the saved settings at the end.
                form.mnuDatabaseAddHub.PerformClick()
                Assert.True(form.fraConnect.Visible)
                form.txtConnectEmail.Text = "me@example.org"
                form.cmdConnect.PerformClick()
                ' The label holds the server's Response text followed by a line break.
                Assert.Equal("Hub Track hub added to the wheel database as H10000." & vbCrLf, form.lblConnectImage.Text)
                form.cmdConnectCancel.PerformClick()
                Assert.True(form.fraHub.Visible)
                form.cmdHubList.PerformClick()
                ' Index 2 is expected to be the User Defined type, now present locally as well,
                ' holding the new hub.
                form.cboHubListTypes.SelectedIndex = 2
                Assert.Equal("User Defined", form.cboHubListTypes.Text)
                form.cboHubList.SelectedIndex = 0
                Assert.Equal("Track hub", form.cboHubList.Text)
                Assert.Equal("50.00", form.lblHubListALeftValue.Text)
                form.cmdHubListCancel.PerformClick()

                form.mnuViewRim.PerformClick()
                form.txtRimDescription.Text = "Track rim"
                form.txtRimA.Text = "590"
                form.txtRimB.Text = "590"
                ' Calculate runs before the rim is added, and the server file then holds 590.00,
                ' so the value sent is the formatted one.
                Run(form, "Calculate")
                form.mnuDatabaseAddRim.PerformClick()
                form.cmdConnect.PerformClick()
                Assert.Equal("Rim Track rim added to the wheel database as R10000." & vbCrLf, form.lblConnectImage.Text)
                Assert.Contains("<R10000 Name=""Track rim"">", IO.File.ReadAllText(local))

                Dim onServer = IO.File.ReadAllText(data)
                Assert.Contains("<H10000 Name=""Track hub"">", onServer)
                Assert.Contains("<Diameter>590.00</Diameter>", onServer)
                ' The local file is reset to the shipped text before downloading, so finding
                ' H10000 afterwards shows the download brought in the server's data.
                IO.File.WriteAllText(local, shipped)
                form.cmdConnectCancel.PerformClick()
                form.mnuDatabaseDownload.PerformClick()
                form.cmdConnect.PerformClick()
                Assert.Equal("Download completed" & vbCrLf & vbCrLf, form.lblConnectImage.Text)
                Assert.Contains("<H10000 Name=""Track hub"">", IO.File.ReadAllText(local))
                Assert.Equal("me@example.org", GetSetting(AppName, KeySection, "Email"))
                ' Only one dialog text is expected over the whole run, so none of the network
                ' steps may raise a message box.
                Assert.Single(dialogs.Texts)
                form.Hide()
            Finally
                ' Killing the server and restoring the shipped file run even when an assert fails,
                ' so later tests see the original component data.
                server.Kill()
                IO.File.WriteAllText(local, shipped)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub WithoutTheServerTheConnectPageSaysItCouldNotConnect()
        ClearSettings()
        Using dialogs As New Dialogs()
            Dim form = Start()
            form.mnuDatabaseDownload.PerformClick()
            form.cmdConnect.PerformClick()
            ' No server is started here, so the connection fails and the connect button is left
            ' disabled.
            Assert.Equal("Could not connect" & vbCrLf & vbCrLf, form.lblConnectImage.Text)
            Assert.True(form.cmdConnect.Enabled = False)
            form.Hide()
        End Using
    End Sub
End Class
