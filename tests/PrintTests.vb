''' <summary>
''' Fills the main form, previews and prints it, then finds the page the printer wrote as a new file
''' in the PDF folder of the user's home directory, which is read from the passwd entry. It compares
''' the file list with one taken before printing, converts the new file to text and checks the
''' descriptions and figures the form shows.
''' </summary>
Public Class PrintTests
    ''' <summary>The folder where the stand-in printer (cups-pdf) writes the pages it is sent.</summary>
    Private Shared Function PdfFolder() As String
        Dim user = IO.File.ReadAllLines("/etc/passwd").First(Function(line) line.StartsWith(Environment.UserName & ":"))
        Return IO.Path.Combine(user.Split(":"c)(5), "PDF")
    End Function

    <Fact>
    Public Sub PreviewThenPrintWritesTheWheelsPageToThePrinter()
        ClearSettings()
        IO.Directory.CreateDirectory(PdfFolder())
        Dim before = IO.Directory.GetFiles(PdfFolder())
        ' The answers go to the disclaimer, the preview (closed with Cancel) and the print dialog.
        Using dialogs As New Dialogs(DialogResult.OK, DialogResult.Cancel, DialogResult.OK)
            Dim form = Start()
            form.txtCalcsDescription.Text = "Printed wheel"
            form.txtHubDescription.Text = "Printed hub"
            form.txtHubALeftValue.Text = "44"
            form.txtHubCValue.Text = "100"
            form.txtRimA.Text = "602"
            form.txtRimB.Text = "602"
            form.cboSpokeCount.SelectedIndex = 3
            form.mnuFilePrintPreview.PerformClick()
            form.mnuFilePrint.PerformClick()
            Assert.Equal({"Wheel Maker Print Preview", "Print"}, dialogs.Texts.Skip(1))
            Dim printed As String = Nothing
            ' Polls for up to 200 × 100 ms, that is 20 seconds, for a new file that is not empty.
            For i = 1 To 200
                printed = IO.Directory.GetFiles(PdfFolder()).Except(before).FirstOrDefault()
                If printed IsNot Nothing AndAlso New IO.FileInfo(printed).Length > 0 Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.NotNull(printed)
            ' A short wait more lets the file finish being written before it is read.
            Threading.Thread.Sleep(500)
            Dim text = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("pdftotext", "-layout """ & printed & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd()
            Assert.Contains("Printed wheel", text)
            Assert.Contains("Printed hub", text)
            Assert.Matches("Spoke length:\s+" & form.lblSpokeLeftLength.Text & "\s+" & form.lblSpokeRightLength.Text, text)
            Assert.Matches("Rim diameter:\s+602\.00", text)
            form.Hide()
        End Using
    End Sub
End Class
