Imports System.IO

Public Class ReportTests

    ''' <summary>
    ''' Builds a Device from the given id, name and battery value, with every other constructor
    ''' argument fixed, so tests differ only in these three.
    ''' </summary>
    Private Shared Function device(ByVal id As Integer, ByVal name As String, ByVal battery As Integer) As Device
        Return New Device(id, name, 1, 1, battery, Date.Now, "Hall", "none", Date.Now)
    End Function

    ''' <summary>
    ''' Returns the text of each file in the mail folder that contains a "To: " line for the
    ''' address. A missing folder gives an empty array, so Assert.Single fails instead of an
    ''' exception being thrown here.
    ''' </summary>
    Private Shared Function mailsTo(ByVal address As String) As String()
        Dim folder As String = "/tmp/weltezo-mail/new"
        If Not Directory.Exists(folder) Then Return New String() {}
        Return Directory.GetFiles(folder).Select(Function(f) File.ReadAllText(f)).Where(Function(m) m.Contains("To: " & address)).ToArray()
    End Function

    Private Shared Function pdfText(ByVal path As String) As String
        ' The "-" argument sends the extracted text to standard output, and the path is quoted so
        ' spaces survive. Redirecting output requires UseShellExecute to be False.
        Dim p As Process = Process.Start(New ProcessStartInfo("pdftotext", """" & path & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Reading to the end before WaitForExit keeps the child process from blocking on a full
        ' output pipe.
        Dim text As String = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return text
    End Function

    <Fact>
    Public Sub DurationTestFilesReportWritesPdfAndMailsIt()
        Ui.Run(Sub()
                   ' Ticks make the address unique per run, so mails left in the folder by earlier
                   ' runs are not counted.
                   Dim address As String = "inspector" & Date.Now.Ticks & "@localhost"
                   RecipientList.addRecipient(New Recipient(0, "Inspector", address, False, True, False, False, False, False, 0, 0))
                   RecipientList.addRecipient(New Recipient(0, "No address", "", False, True, False, False, False, False, 0, 0))
                   ' The count is taken before the run, so the new report is expected at index
                   ' reports.
                   Dim reports As Integer = ReportList.getReportsBindingListCount()

                   Dim t As New Test("Manual Duration Test", New ArrayList From {device(90, "Hall detector", 80), device(91, "Stair detector", 5)})
                   t.run()

                   Assert.Equal(reports + 1, ReportList.getReportsBindingListCount())
                   ' Two devices with one pass gives 50%; the test expects battery 80 to pass and
                   ' battery 5 to fail.
                   Assert.Equal("50% Pass", ReportList.getReport(reports).getTest().getCompletionStatus())

                   Dim viewed As String = "AcroRd32 stand-in: open " & t.getReport().getPath()
                   ' Polls up to 50 times at 100 ms, about five seconds, because the viewer log
                   ' may be written after run returns.
                   For i As Integer = 1 To 50
                       If File.Exists("/tmp/weltezo-viewer.log") AndAlso File.ReadAllText("/tmp/weltezo-viewer.log").Contains(viewed) Then Exit For
                       Threading.Thread.Sleep(100)
                   Next
                   ' Reads the log again so a timeout fails with its contents shown. If the file
                   ' never appeared, ReadAllText throws, which also fails the test.
                   Assert.Contains(viewed, File.ReadAllText("/tmp/weltezo-viewer.log"))

                   Dim text As String = pdfText(t.getReport().getPath())
                   Assert.Contains("Manual Duration Test", text)
                   Assert.Contains("Good devices (1)", text)
                   Assert.Contains("Device name: Hall detector", text)
                   Assert.Contains("Failed devices(1)", text)
                   Assert.Contains("Device name: Stair detector", text)

                   Dim mails As String() = mailsTo(address)
                   Assert.Single(mails)
                   Assert.Contains("text/html", mails(0))
                   ' The single mail must carry an HTML part, a PDF part and the report's file
                   ' name.
                   Assert.Contains(Path.GetFileName(t.getReport().getPath()), mails(0))
                   Assert.Contains("application/pdf", mails(0))
               End Sub)
    End Sub
End Class
