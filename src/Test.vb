Imports System.Collections.ArrayList
Imports System.ComponentModel

''' <summary>
''' One test run. run() splits the devices into good and error lists by battery level, stores a
''' pass-rate status, files a Report and e-mails it.
''' </summary>
<Serializable()> Public Class Test
    ' array of Devices
    Dim deviceArray As ArrayList

    Dim r As Report

    Dim errorDeviceArray As ArrayList
    Dim goodDeviceArray As ArrayList

    ' type of Test, Means the smoke alarm battery timer is set to...
    ' New Duration Test = all new equipment.
    ' duration test date = string equivalent of one smoke alarm's date
    Dim testType As String

    ' time test was started
    Dim startTime As Date

    ' time test ended 
    Dim endTime As Date

    ' User object used for authenication of this test(s)
    Dim testUser As User

    ' total test time in milliseconds
    Dim totalTimeMilliSeconds As Integer

    ' Failed, Completed, Completed with Errors
    Dim completionStatus As String

    ' array of all the times of each test
    Dim timeMilliSecondsPerDevice As ArrayList

    Dim testProcedureUsed As String

    ''' <summary>
    ''' With this constructor the device list is empty, so run gives "0% Pass" unless setDeviceArray
    ''' is called first.
    ''' </summary>
    Public Sub New()
        testType = "New Duration Test"
        deviceArray = New ArrayList
        errorDeviceArray = New ArrayList
        goodDeviceArray = New ArrayList
    End Sub

    ' creates new Test
    Public Sub New(ByVal TEST_TYPE As String, ByVal DEVICE_ARRAY As ArrayList)
        testType = TEST_TYPE
        ' The caller's ArrayList is kept, not copied, so later changes to it change this test.
        deviceArray = DEVICE_ARRAY
        errorDeviceArray = New ArrayList
        goodDeviceArray = New ArrayList
    End Sub

    ''' <summary>
    ''' Nothing until run has reached the point where the report is created.
    ''' </summary>
    Public Function getReport() As Report
        Return r
    End Function

    ' runs the Test
    Public Sub run()
        Try
            ' record start time
            setStartTime(Date.Now)

            ' check for error output
            For i = 0 To deviceArray.Count - 1
                ' cast
                Dim d As Device = CType(deviceArray(i), Device)

                ' if battery voltage level is below 10 the device is in error
                If d.getBatteryLevel < 10 Then
                    ' Strictly below 10 fails; a level of exactly 10 counts as good.
                    errorDeviceArray.Add(d)
                Else
                    goodDeviceArray.Add(d)
                End If
            Next

            ' get percentage of successful tests 
            Dim completionPercentage As Integer = 0
            ' With no good devices, or no devices at all, the rate stays 0 and no division
            ' happens.
            If goodDeviceArray.Count > 0 And deviceArray.Count > 0 Then
                ' CInt rounds half to even: 7 of 9 gives 77.8 and so 78, while 1 of 8 gives 12.5
                ' and so 12.
                completionPercentage = CInt(goodDeviceArray.Count / deviceArray.Count * 100)

                'this works for getting around rounding error when
                ' good devices are more than errors but test returns 0%
                If goodDeviceArray.Count > errorDeviceArray.Count And completionPercentage = 0 Then
                    completionPercentage = 100
                End If
            End If


            ' Return whether test was completed, completed with errors, or failed
            setCompletionStatus(completionPercentage & "% Pass")
            setEndTime(Date.Now)

            ' after test is ran we need to create a report for this test
            ' Only after it has completed running not before not after.

            ' addReport to ReportList
            r = New Report(Me)
            ' The report is filed and its PDF saved before any e-mail is sent, since sendEmail
            ' attaches that file. A recipient gets it when any one of its three report flags is
            ' set, not only the duration flag. An exception from a send ends run there, so later
            ' recipients and the list refresh are skipped.
            ReportList.addReport(r)
            r.printPDF()

            ' send reports to email recipients
            For Each rp As Recipient In RecipientList.recipientsBindingList
                ' if send TestReport is true the send the report
                If rp.getSendDurationTestReport() = True Or rp.getSendFunctionalTestReport() = True Or rp.getSendOnInhbitmodeReport() = True Then

                    ' send email for that one testreport to that recipient
                    r.sendEmail(rp)
                Else
                    ' else dont send email
                End If
            Next

            ReportList.refreshReportsBindingList()

        Catch ex As Exception
            ' Errors end up only on the console, and run gives the caller no sign of failure.
            Console.WriteLine("Error while running test. " & ex.Message)
        End Try
    End Sub

    Public Sub setDeviceArray(ByVal DEV_ARRAY As ArrayList)
        deviceArray = DEV_ARRAY
    End Sub

    ''' <summary>
    ''' Unlike the ArrayList overload, this copies the items into a new list, so later changes to
    ''' the binding list do not reach the test.
    ''' </summary>
    Public Sub setDeviceArray(ByVal DEV_BLIST As BindingList(Of Device))
        Dim returnArrayList As New ArrayList
        For Each d As Device In DEV_BLIST
            returnArrayList.Add(d)
        Next
        deviceArray = returnArrayList
    End Sub

    Public Function getDeviceArray() As ArrayList
        Return deviceArray
    End Function

    Public Sub setErrorDeviceArray(ByVal ERR_DEV_ARRAY As ArrayList)
        errorDeviceArray = ERR_DEV_ARRAY
    End Sub

    ''' <summary>
    ''' Declared without a type, so it returns Object and callers need a cast.
    ''' </summary>
    Function getErrorDeviceArray()
        Return errorDeviceArray
    End Function

    Public Sub setGoodDeviceArray(ByVal GOOD_DEV_ARRAY As ArrayList)
        goodDeviceArray = GOOD_DEV_ARRAY
    End Sub

    Function getGoodDeviceArray()
        Return goodDeviceArray
    End Function


    ' set the type of test  New Test, Duration Test 07-24-2001, Functional Inspection, Walk Test, etc..
    Public Sub setTestType(ByVal N As String)
        testType = N
    End Sub

    ' return type of test
    Public Function getTestType() As String
        Return testType
    End Function

    ' record the time the test was started
    Public Sub setStartTime(ByVal START_DATE As Date)
        startTime = START_DATE
    End Sub

    ' return time test was started
    Public Function getStartTime() As Date
        Return startTime
    End Function

    ' record the time the test ended
    Public Sub setEndTime(ByVal END_TIME As Date)
        endTime = END_TIME
    End Sub

    ' return end time of test
    Public Function getEndTime() As Date
        Return endTime
    End Function

    ' set the user of this test
    Public Sub setTestUser(ByVal u As User)
        testUser = u
    End Sub

    ' set user using array index.
    ' set the user using the current array index
    Public Sub setTestUser(ByVal uID As Integer)
        ' uID is a position in the id-sorted user list, not a search by id. An unknown position
        ' leaves testUser as Nothing.
        testUser = UsersList.getUser(uID)
    End Sub

    ' return testUser
    Public Function getTestUser() As User
        Return testUser
    End Function

    Public Sub setTotalTimeMilliSeconds(ByVal TTMS As Integer)
        totalTimeMilliSeconds = TTMS
    End Sub

    Public Function getTotalTimeMilliSeconds() As Integer
        Return totalTimeMilliSeconds
    End Function

    ''' <summary>
    ''' run stores the status as the pass rate followed by "% Pass", e.g. "78% Pass".
    ''' </summary>
    Public Sub setCompletionStatus(ByVal CSTATUS As String)
        completionStatus = CSTATUS
    End Sub

    Public Function getCompletionStatus() As String
        Return completionStatus
    End Function

    Public Sub setTimeMilliSecondsPerDevice(ByVal TTMSPD As ArrayList)
        timeMilliSecondsPerDevice = TTMSPD
    End Sub

    Public Function getTimeMilliSecondsPerDevice() As ArrayList
        Return timeMilliSecondsPerDevice
    End Function

    Public Sub setTestProcedureUsed(ByVal TPU As String)
        testProcedureUsed = TPU
    End Sub

    Public Function getTestProcedureUsed() As String
        Return testProcedureUsed
    End Function

End Class
