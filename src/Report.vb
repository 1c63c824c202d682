' Describes one test report, turns its Test into a one-page PDF and mails that file to a
' recipient. printPDF writes the PDF under Reports, stores the file path in the object and opens
' it with AcroRd32.exe. sendEmail attaches the file at that stored path, so printPDF or setPath
' must run before sendEmail. The PDF draws from the Test's device arrays and its start time, type
' and completion status.
Imports System
Imports System.IO
Imports System.Collections
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports System.BitConverter
Imports System.Net.Mail
Imports System.Net

<Serializable()> Public Class Report

    Private intID As Integer
    Private dDateCreated As DateTime
    Private strTitle As String
    Private intPercentPassed As Integer
    Private tTest As Test
    Private path As String
    Property pID() As Integer
        Get
            Return intID
        End Get
        Set(ByVal value As Integer)
            intID = value
        End Set
    End Property

    Property pDateCreated() As DateTime
        Get
            Return dDateCreated
        End Get
        Set(ByVal value As DateTime)
            dDateCreated = value
        End Set
    End Property

    Property pTitle() As String
        Get
            Return strTitle
        End Get
        Set(ByVal value As String)
            strTitle = value
        End Set
    End Property


    ''' <summary>
    ''' The creation date is taken now; path holds a value that printPDF overwrites.
    ''' </summary>
    Public Sub New(t As Test)
        'default title
        tTest = t
        intID = 0
        dDateCreated = DateTime.Now
        strTitle = "New Test"
        intPercentPassed = 0
        path = "newPath"
    End Sub
    ''' <summary>
    ''' Path starts empty, so calling sendEmail before printPDF or setPath gets an Attachment error,
    ''' which sendEmail logs.
    ''' </summary>
    Public Sub New(ID As Integer, dateCreated As DateTime, title As String, percentPassed As Integer, t As Test)
        intID = ID
        dDateCreated = dateCreated
        strTitle = title
        intPercentPassed = percentPassed
        tTest = t
        path = ""
    End Sub
    Sub setID(ByVal newID As Integer)
        intID = newID
    End Sub
    Sub setDateCreated(ByVal newDate As DateTime)
        dDateCreated = newDate
    End Sub
    Sub setTitle(ByVal newTitle As String)
        strTitle = newTitle
    End Sub
    Sub setPercentPassed(ByVal newPercentPassed As Integer)
        intPercentPassed = newPercentPassed
    End Sub
    Sub setTest(ByVal newTest As Test)
        tTest = newTest
    End Sub
    Function getID() As Integer
        Return intID
    End Function
    Function getDateCreated() As DateTime
        Return dDateCreated
    End Function
    Function getTitle() As String
        Return strTitle
    End Function
    Function getPercentPassed() As Integer
        Return intPercentPassed
    End Function
    Function getTest() As Test
        Return tTest
    End Function
    Sub setPath(ByVal newPath As String)
        path = newPath
    End Sub
    Function getPath() As String
        Return path
    End Function
    Sub printPDF()
        Dim bd As Device
        Dim bDeviceArray As ArrayList = tTest.getDeviceArray()
        Dim document As PdfDocument = New PdfDocument()
        document.Info.Title = tTest.getTestType
        Dim page As PdfPage = document.AddPage()
        Dim gfx As XGraphics = XGraphics.FromPdfPage(page)
        Dim pen As XPen = New XPen(XColor.FromArgb(0, 0, 0))

        ' Border box for the info section, 300 by 70 points from (10,10), enclosing the label rows
        ' at y 20 to 70.
        gfx.DrawRectangle(pen, New System.Drawing.Rectangle(10, 10, 300, 70))


        gfx.DrawImage(My.Resources.Logosml, 400, 15)
        Dim font As XFont = New XFont("Verdana", 9, XFontStyle.Bold)
        ' Labels sit at x 15 and their values at x 100, one row per 10 points.
        gfx.DrawString("Test information", font, XBrushes.Black, 15, 20, XStringFormats.Default)
        gfx.DrawString("Start time", font, XBrushes.Black, 15, 40, XStringFormats.Default)
        gfx.DrawString(tTest.getStartTime().ToString(), font, XBrushes.Black, 100, 40, XStringFormats.Default)

        gfx.DrawString("Test type:", font, XBrushes.Black, 15, 50, XStringFormats.Default)
        gfx.DrawString(tTest.getTestType(), font, XBrushes.Black, 100, 50, XStringFormats.Default)

        gfx.DrawString("Run by user:", font, XBrushes.Black, 15, 60, XStringFormats.Default)

        gfx.DrawString("Test result", font, XBrushes.Black, 15, 70, XStringFormats.Default)
        gfx.DrawString(tTest.getCompletionStatus(), font, XBrushes.Black, 100, 70, XStringFormats.Default)

        'end of info section
        gfx.DrawString("Total number of devices tested :" + bDeviceArray.Count.ToString(), font, XBrushes.Black, 15, 120, XStringFormats.Default)

        Dim arrayGoodDevices As ArrayList = tTest.getGoodDeviceArray()
        gfx.DrawString("Good devices (" + arrayGoodDevices.Count.ToString() + "):", font, XBrushes.Green, 15, 135, XStringFormats.Default)
        ' Each device row is 8 points below the last, at y = 145 + count*8; e.g. two good devices
        ' sit at 145 and 153, count then skips one to leave a gap, the failed heading lands at 169
        ' and the first failed device at 177.
        Dim count As Integer = 0
        For i As Integer = 0 To arrayGoodDevices.Count - 1
            bd = CType(arrayGoodDevices(i), Device)
            gfx.DrawString("Pass: ", font, XBrushes.Green, 15, 145 + (count * 8), XStringFormats.Default)
            gfx.DrawString("Device name: " + bd.getName() + " ID:" & bd.getID, font, XBrushes.Green, 100, 145 + (count * 8), XStringFormats.Default)
            count = count + 1
        Next
        count = count + 1
        Dim arrayBadDevices As ArrayList = tTest.getErrorDeviceArray()
        gfx.DrawString("Failed devices(" + arrayBadDevices.Count.ToString() + "):", font, XBrushes.Red, 15, 145 + (count * 8), XStringFormats.Default)
        count = count + 1
        For i As Integer = 0 To arrayBadDevices.Count - 1
            bd = CType(arrayBadDevices(i), Device)
            gfx.DrawString("Fail: ", font, XBrushes.Red, 15, 145 + (count * 8), XStringFormats.Default)
            gfx.DrawString("Device name: " + bd.getName() + " ID:" & bd.getID, font, XBrushes.Red, 100, 145 + (count * 8), XStringFormats.Default)
            count = count + 1
        Next
        ' The file name is the title, the creation date as MMddyy, an underscore and the current
        ' time as hhmmss; hh is the 12-hour clock, so 1:05:09 in the morning and in the afternoon
        ' both give 010509. The relative Reports folder is resolved against the working directory
        ' and is not created here.
        path = "Reports/" & getTitle() & Format(getDateCreated, "MMddyy") & "_" & Format(DateTime.Now, "hhmmss") & ".pdf"
        ' Save errors are not caught here and reach the caller before the viewer is started.
        document.Save(path)
        Dim program As String = "AcroRd32.exe"
        ' Opens the saved file with AcroRd32.exe, which the shell must be able to find. The path is
        ' quoted, since the title may hold spaces.
        Dim processStartInfo As New ProcessStartInfo(program, """" & getPath() & """")
        Dim process As New Process

        process.StartInfo = processStartInfo
        ' Starts the viewer without waiting for it.
        process.Start()

    End Sub
    Sub sendEmail(ByVal r As Recipient)
        Try
            Dim mail As New MailMessage()
            ' The recipient's own address is both sender and receiver; an empty or malformed
            ' address throws here and is logged by the catch below.
            mail.From = New MailAddress(r.getEmailAddress)
            mail.To.Add(r.getEmailAddress)
            mail.Subject = "New Report from MELVAVEL Monitoring System"
            ' Only codes 0 and 1 set a body; any other value sends an empty plain-text body.
            Select Case r.getEmailFormat()
                Case 0 'html
                    mail.IsBodyHtml = True
                    mail.Body = "<HTML><BODY>Your Report is attached. <br /> <br /> <br /> Have a nice day, <br /> <br /> <B> The MELVAVEL team. </B></BODY></HTML>"
                Case 1 'text
                    mail.Body = "Your Report is attached." + vbNewLine + vbNewLine + vbNewLine + "Have a nice day, " + vbNewLine + vbNewLine + "The MELVAVEL team."
            End Select

            ' Reads the file written by printPDF; a missing file throws here and no mail is sent.
            Dim atc As Net.Mail.Attachment = New Net.Mail.Attachment(getPath())

            mail.Attachments.Add(atc)
            ' The server and its account are the system.net/mailSettings/smtp/network host, port,
            ' userName and password of the app.config.
            Dim smtp As New SmtpClient()

            ' Keeps the configured credentials because setting UseDefaultCredentials to False
            ' clears Credentials; assigning them back restores the configured account.
            Dim basicAuthenticationInfo As System.Net.ICredentialsByHost = smtp.Credentials
            smtp.UseDefaultCredentials = False
            smtp.Credentials = basicAuthenticationInfo
            ' SSL is turned on here whatever the config says.
            smtp.EnableSsl = True
            smtp.Send(mail)
            mail = Nothing
        Catch ex As Exception
            ' Failures are only logged; the caller is not told whether the mail was sent.
            Console.WriteLine("Automated email not sent. " & ex.Message)
        End Try
    End Sub
End Class
