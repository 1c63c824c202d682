Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Serialization


''' <summary>
''' Data access for the Access file. Every write opens its own connection. Every get call reloads
''' its table from the file and replaces the module copy. Write failures are only written to the
''' console, so callers get no signal that a row was not saved; adding a device, which
''' Configuration Tools reports, also passes the failure on.
''' </summary>
Module DataBase
    'Get tables from database
    Dim dtDeviceListTable, dtUserListTable, dtReportListTable, dtRecipientListTable, dtScheduledTestListTable, dtControlUnitListTable, dtMapListTable As System.Data.DataTable
    ''' <summary>
    ''' These three hold link tables, where each row pairs two ids under its own id column. Like the
    ''' tables above, each is only a snapshot of the last read. A get method discards the old
    ''' DataTable and fills a new one. No write method here reads these fields or writes them back
    ''' to the file.
    ''' </summary>
    Dim dtControlUnits_DevicesListTable, dtScheduledTests_DevicesListTable, dtScheduledTests_ControlUnitsListTable As System.Data.DataTable
    ''' <summary>
    ''' BaseDirectory ends with a path separator, so the file name is appended directly. The
    ''' database file has to sit in the application's base directory.
    ''' </summary>
    Dim path As String = System.AppDomain.CurrentDomain.BaseDirectory.ToString()
    ''' <summary>
    ''' The Jet 4.0 OLE DB provider exists only as 32-bit, so the process must run as 32-bit to open
    ''' this file.
    ''' </summary>
    Dim connStr As String = "Provider = Microsoft.Jet.OLEDB.4.0;Data Source = '" & path & "MELVAVEL1.mdb'"


    ''' <summary>
    ''' A module's Sub New runs once, before the first use of any member. If a Fill here throws, the
    ''' module fails type initialization and stays unusable for the rest of the run. The
    ''' ScheduledTests, Maps and ScheduledTests_ControlUnits tables are filled only by their get
    ''' methods.
    ''' </summary>
    Sub New()

        ' Each adapter below is built from a query and the connection string, so it makes its own
        ' connection, which Fill opens and closes around the read. The module keeps no connection
        ' in a field.
        Dim sqlQueryDevices As String = "SELECT * FROM Devices"
        Dim daDevices As New OleDbDataAdapter(sqlQueryDevices, connStr)
        dtDeviceListTable = New DataTable
        ' Fill takes its columns from SELECT *, so each table carries whatever columns the file
        ' has. The get methods below look values up by column name, not by position.
        daDevices.Fill(dtDeviceListTable)

        Dim sqlQueryUsers As String = "SELECT * FROM Users"
        Dim daUsers As New OleDbDataAdapter(sqlQueryUsers, connStr)
        dtUserListTable = New DataTable
        daUsers.Fill(dtUserListTable)

        Dim sqlQueryReports As String = "SELECT * FROM Reports"
        Dim daReports As New OleDbDataAdapter(sqlQueryReports, connStr)
        dtReportListTable = New DataTable
        daReports.Fill(dtReportListTable)

        Dim sqlQueryRecipients As String = "SELECT * FROM Recipients"
        Dim daRecipients As New OleDbDataAdapter(sqlQueryRecipients, connStr)
        dtRecipientListTable = New DataTable
        daRecipients.Fill(dtRecipientListTable)

        Dim sqlQueryControlUnits As String = "SELECT * FROM ControlUnits"
        Dim daControlUnits As New OleDbDataAdapter(sqlQueryControlUnits, connStr)
        dtControlUnitListTable = New DataTable
        daControlUnits.Fill(dtControlUnitListTable)

        ' The two link tables are read here as well, so seven tables are loaded before any member
        ' of the module runs.
        Dim sqlQueryControlUnits_Devices As String = "SELECT * FROM ControlUnits_Devices"
        Dim daControlUnits_Devices As New OleDbDataAdapter(sqlQueryControlUnits_Devices, connStr)
        dtControlUnits_DevicesListTable = New DataTable
        daControlUnits_Devices.Fill(dtControlUnits_DevicesListTable)

        Dim sqlQueryScheduledTests_Devices As String = "SELECT * FROM ScheduledTests_Devices"
        Dim daScheduledTests_Devices As New OleDbDataAdapter(sqlQueryScheduledTests_Devices, connStr)
        dtScheduledTests_DevicesListTable = New DataTable
        daScheduledTests_Devices.Fill(dtScheduledTests_DevicesListTable)

    End Sub

    ''' <summary>
    ''' There is no handler here. A null in any column makes the CStr, CInt or CDate conversion
    ''' throw, and the exception reaches the caller. Rows with status -1 are included.
    ''' </summary>
    Public Function getDevicesBindingList() As System.ComponentModel.BindingList(Of Device)
        ' This reads the file again instead of reusing the table loaded at startup. The module's
        ' device table is replaced by the new read before any row is converted.
        Dim sqlQueryDevices As String = "SELECT * FROM Devices"
        Dim daDevices As New OleDbDataAdapter(sqlQueryDevices, connStr)
        dtDeviceListTable = New DataTable
        daDevices.Fill(dtDeviceListTable)
        ' A new BindingList is made on every call. A control bound to an earlier list keeps
        ' showing the old rows until it is given this one.
        Dim devicesBindingList As New BindingList(Of Device)
        Dim d As Device
        For i As Integer = 0 To dtDeviceListTable.Rows.Count - 1
            ' Arguments go to the Device constructor in this order: id, devName, type, status,
            ' batteryLevel, batteryChanged, locationDesc, imgPath, commDate.
            ' getAttachedDevicesForControlUnit and getDevicesForScheduledTest repeat the same
            ' column list and order, so a change to the Device constructor has to be made in all
            ' three places.
            d = New Device(CInt(dtDeviceListTable.Rows(i).Item("id")), CStr(dtDeviceListTable.Rows(i).Item("devName")), CInt(dtDeviceListTable.Rows(i).Item("type")), CInt(dtDeviceListTable.Rows(i).Item("status")), _
                 CInt(dtDeviceListTable.Rows(i).Item("batteryLevel")), _
                  CDate(dtDeviceListTable.Rows(i).Item("batteryChanged")), _
                  CStr(dtDeviceListTable.Rows(i).Item("locationDesc")), CStr(dtDeviceListTable.Rows(i).Item("imgPath")), _
                  CDate(dtDeviceListTable.Rows(i).Item("commDate")))
            devicesBindingList.Add(d)
        Next
        ' Rows are added in the order Fill returned them. With no ORDER BY, list positions follow
        ' whatever order Jet returns rows, not the id column.
        Return devicesBindingList
    End Function

    Public Function getUsersBindingList() As System.ComponentModel.BindingList(Of User)
        Dim sqlQueryUsers As String = "SELECT * FROM Users"
        Dim daUsers As New OleDbDataAdapter(sqlQueryUsers, connStr)
        dtUserListTable = New DataTable
        ' The Users table is reloaded on each call, and the module copy is replaced just as the
        ' device table is in getDevicesBindingList.
        daUsers.Fill(dtUserListTable)
        Dim userBindingList As New BindingList(Of User)
        ' An empty table gives an empty list on either branch.
        If dtUserListTable.Rows.Count > 0 Then
            Dim u As User
            For i As Integer = 0 To dtUserListTable.Rows.Count - 1

                ' Constructor order is id, fullname, username, password, userType. The password
                ' value is passed exactly as it is stored, with no transformation here.
                u = New User(CInt(dtUserListTable.Rows(i).Item("id")), CStr(dtUserListTable.Rows(i).Item("fullname")), CStr(dtUserListTable.Rows(i).Item("username")), CStr(dtUserListTable.Rows(i).Item("password")), CInt(dtUserListTable.Rows(i).Item("userType")))
                userBindingList.Add(u)
            Next
            ' With no ORDER BY, list position i is the i-th row Jet returned. The delete methods
            ' below treat position d as id d, which holds only while that order matches ascending
            ' ids with no gaps.
            Return userBindingList
        Else
            Return New BindingList(Of User)
        End If
    End Function

    Public Function getReportsBindingList() As System.ComponentModel.BindingList(Of Report)
        Dim sqlQueryReports As String = "SELECT * FROM Reports"
        Dim daReports As New OleDbDataAdapter(sqlQueryReports, connStr)
        dtReportListTable = New DataTable
        ' Reports are reloaded from the file. The test bytes are decoded row by row below, so the
        ' cost of a call grows with the stored test data.
        daReports.Fill(dtReportListTable)
        Dim reportBindingList As New BindingList(Of Report)
        Dim r As Report
        Dim t As Test
        For i As Integer = 0 To dtReportListTable.Rows.Count - 1
            ' Bytes that fail to decode give an empty Test, so the report still loads. A null
            ' testAsBytes fails this cast instead, and with no handler the exception reaches the
            ' caller.
            t = convertTestFromBytes(CType(dtReportListTable.Rows(i).Item("testAsBytes"), Byte()))
            ' The Test is decoded first so it can be handed to the Report constructor as the last
            ' argument. id, dateCreated, title and percentPassed come straight from their columns.
            r = New Report(CInt(dtReportListTable.Rows(i).Item("id")), CDate(dtReportListTable.Rows(i).Item("dateCreated")), CStr(dtReportListTable.Rows(i).Item("title")), _
                CInt(dtReportListTable.Rows(i).Item("percentPassed")), t)
            reportBindingList.Add(r)
        Next
        Return reportBindingList
    End Function

    Public Function getRecipientsBindingList() As System.ComponentModel.BindingList(Of Recipient)
        Dim sqlQueryRecipients As String = "SELECT * FROM Recipients"
        Dim daRecipients As New OleDbDataAdapter(sqlQueryRecipients, connStr)
        dtRecipientListTable = New DataTable
        daRecipients.Fill(dtRecipientListTable)
        Dim recipientBindingList As New BindingList(Of Recipient)
        Dim r As Recipient
        ' The six flags are read with CBool, so Access Yes/No values convert directly. A null flag
        ' throws, and with no handler here the exception reaches the caller.
        For i As Integer = 0 To dtRecipientListTable.Rows.Count - 1
            ' The arguments follow the Recipient constructor's order, including reportFormat and
            ' emailFormat last. Changing it silently swaps flags.
            r = New Recipient(CInt(dtRecipientListTable.Rows(i).Item("id")), CStr(dtRecipientListTable.Rows(i).Item("name")), _
                CStr(dtRecipientListTable.Rows(i).Item("emailAddress")), CBool(dtRecipientListTable.Rows(i).Item("sendOnFuncTest")), _
                CBool(dtRecipientListTable.Rows(i).Item("sendOnDurTest")), CBool(dtRecipientListTable.Rows(i).Item("sendOnInhibTest")), _
                CBool(dtRecipientListTable.Rows(i).Item("sendOnLoginSuc")), CBool(dtRecipientListTable.Rows(i).Item("sendOnLoginFail")), _
                CBool(dtRecipientListTable.Rows(i).Item("sendOnSysErr")), CInt(dtRecipientListTable.Rows(i).Item("reportFormat")), CInt(dtRecipientListTable.Rows(i).Item("emailFormat")))
            recipientBindingList.Add(r)
        Next
        Return recipientBindingList
    End Function

    ''' <summary>
    ''' Any failure, including one null field in one row, returns an empty list rather than the rows
    ''' read so far. The same holds for the other guarded get methods below.
    ''' </summary>
    Public Function getScheduledTestsBindingList() As System.ComponentModel.BindingList(Of ScheduledTest)
        Try

            Dim sqlQueryTests As String = "SELECT * FROM ScheduledTests"
            Dim daTests As New OleDbDataAdapter(sqlQueryTests, connStr)
            dtScheduledTestListTable = New DataTable
            daTests.Fill(dtScheduledTestListTable)
            Dim scheduledTestsBindingList As New BindingList(Of ScheduledTest)
            Dim t As ScheduledTest
            For i As Integer = 0 To dtScheduledTestListTable.Rows.Count - 1
                ' uID comes back only as an Integer, while addScheduledTest and
                ' updateScheduledTest write it from getTestUser().getID(). Turning the number back
                ' into a user is not done in this method.
                t = New ScheduledTest(CInt(dtScheduledTestListTable.Rows(i).Item("id")), CStr(dtScheduledTestListTable.Rows(i).Item("stname")), _
                    CDate(dtScheduledTestListTable.Rows(i).Item("schStartTime")), CInt(dtScheduledTestListTable.Rows(i).Item("repeatInterval")), _
                    CStr(dtScheduledTestListTable.Rows(i).Item("testType")), CInt(dtScheduledTestListTable.Rows(i).Item("uID")), CStr(dtScheduledTestListTable.Rows(i).Item("testProcedure")))
                scheduledTestsBindingList.Add(t)
            Next
            Return scheduledTestsBindingList
        Catch ex As Exception
            ' Only the message is logged, not the stack or inner exception. The caller gets an
            ' empty list that looks the same as a table with no rows.
            Console.WriteLine("Error getting scheduledTestBindingList. " & ex.Message)
            Return (New BindingList(Of ScheduledTest))
        End Try
    End Function

    Public Function getMapsBindingList() As System.ComponentModel.BindingList(Of Map)
        Try
            Dim sqlQueryMap As String = "SELECT * FROM Maps"
            Dim daMap As New OleDbDataAdapter(sqlQueryMap, connStr)
            dtMapListTable = New DataTable
            daMap.Fill(dtMapListTable)
            Dim mapBindingList As New BindingList(Of Map)
            ' img is reused across iterations and reassigned for every row, so each Map gets the
            ' image decoded from its own row, or Nothing.
            Dim img As System.Drawing.Image
            Dim m As Map
            For i As Integer = 0 To dtMapListTable.Rows.Count - 1
                ' An image that fails to decode comes back as Nothing, and the map is still added.
                ' A null imageAsBytes fails the cast and empties the whole list.
                img = convertImageFromBytes(CType(dtMapListTable.Rows(i).Item("imageAsBytes"), Byte()))

                ' The Map receives both the stored path and the decoded image, so the picture
                ' comes from the stored bytes and is not reloaded from imagePath here.
                m = New Map(CInt(dtMapListTable.Rows(i).Item("id")), CStr(dtMapListTable.Rows(i).Item("name")), _
                    CStr(dtMapListTable.Rows(i).Item("imagePath")), img)
                mapBindingList.Add(m)
            Next
            Return mapBindingList
        Catch ex As Exception
            Console.WriteLine("Error getting mapsbindingList. " & ex.Message)
            Return (New BindingList(Of Map))
        End Try
    End Function

    Public Function getControlUnitsBindingList() As System.ComponentModel.BindingList(Of ControlUnit)
        Try
            Dim sqlQueryControlUnits As String = "SELECT * FROM ControlUnits"
            Dim daControlUnits As New OleDbDataAdapter(sqlQueryControlUnits, connStr)
            dtControlUnitListTable = New DataTable
            daControlUnits.Fill(dtControlUnitListTable)
            ' The list is built from the freshly filled table. A failure on any row drops the rows
            ' already added, because the handler returns a new list.
            Dim controlUnitsBindingList As New BindingList(Of ControlUnit)

            For i As Integer = 0 To dtControlUnitListTable.Rows.Count - 1

                ' attachedDevicesCount is read as stored, not counted from ControlUnits_Devices.
                controlUnitsBindingList.Add(New ControlUnit(CInt(dtControlUnitListTable.Rows(i).Item("id")), CStr(dtControlUnitListTable.Rows(i).Item("name")), _
                    CInt(dtControlUnitListTable.Rows(i).Item("status")), CInt(dtControlUnitListTable.Rows(i).Item("attachedDevicesCount"))))

            Next
            Return controlUnitsBindingList
        Catch ex As Exception
            Console.WriteLine("Error getting control units bindingList. " & ex.Message)
            Return (New BindingList(Of ControlUnit))
        End Try
    End Function

    Public Function getControlUnits_DevicesBindingList() As System.ComponentModel.BindingList(Of ControlUnit_Devices)
        Try
            Dim sqlQueryControlUnit_Devices As String = "SELECT * FROM ControlUnits_Devices"
            Dim daControlUnit_Devices As New OleDbDataAdapter(sqlQueryControlUnit_Devices, connStr)
            dtControlUnits_DevicesListTable = New DataTable
            daControlUnit_Devices.Fill(dtControlUnits_DevicesListTable)
            Dim controlUnit_DevicesBindingList As New BindingList(Of ControlUnit_Devices)

            For i As Integer = 0 To dtControlUnits_DevicesListTable.Rows.Count - 1

                ' Each link row carries its own id, the unit id cuID and the device id devID,
                ' passed to the constructor in that order.
                controlUnit_DevicesBindingList.Add(New ControlUnit_Devices(CInt(dtControlUnits_DevicesListTable.Rows(i).Item("id")), CInt(dtControlUnits_DevicesListTable.Rows(i).Item("cuID")), _
                    CInt(dtControlUnits_DevicesListTable.Rows(i).Item("devID"))))

            Next
            Return controlUnit_DevicesBindingList
        Catch ex As Exception
            Console.WriteLine("Error getting controlunit_devices bindingList. " & ex.Message)
            Return (New BindingList(Of ControlUnit_Devices))
        End Try
    End Function

    Public Function getScheduledTests_DevicesBindingList() As System.ComponentModel.BindingList(Of ScheduledTests_Devices)
        Try
            Dim sqlQueryScheduledTests_Devices As String = "SELECT * FROM ScheduledTests_Devices"
            Dim daScheduledTests_Devices As New OleDbDataAdapter(sqlQueryScheduledTests_Devices, connStr)
            dtScheduledTests_DevicesListTable = New DataTable
            daScheduledTests_Devices.Fill(dtScheduledTests_DevicesListTable)
            Dim scheduledTests_DevicesBindingList As New BindingList(Of ScheduledTests_Devices)

            For i As Integer = 0 To dtScheduledTests_DevicesListTable.Rows.Count - 1

                ' The constructor gets the row's id, then scheduledTestID, then deviceID.
                scheduledTests_DevicesBindingList.Add(New ScheduledTests_Devices(CInt(dtScheduledTests_DevicesListTable.Rows(i).Item("id")), CInt(dtScheduledTests_DevicesListTable.Rows(i).Item("scheduledTestID")), _
                    CInt(dtScheduledTests_DevicesListTable.Rows(i).Item("deviceID"))))

            Next
            Return scheduledTests_DevicesBindingList
        Catch ex As Exception
            Console.WriteLine("Error getting scheduledTest_devices bindingList. " & ex.Message)
            Return (New BindingList(Of ScheduledTests_Devices))
        End Try
    End Function

    Public Function getScheduledTests_controlUnitsBindingList() As System.ComponentModel.BindingList(Of ScheduledTests_ControlUnits)
        Try
            Dim sqlQueryScheduledTests_controlUnits As String = "SELECT * FROM ScheduledTests_ControlUnits"
            Dim daScheduledTests_controlUnits As New OleDbDataAdapter(sqlQueryScheduledTests_controlUnits, connStr)
            dtScheduledTests_ControlUnitsListTable = New DataTable
            daScheduledTests_controlUnits.Fill(dtScheduledTests_ControlUnitsListTable)
            Dim scheduledTests_controlUnitsBindingList As New BindingList(Of ScheduledTests_ControlUnits)

            For i As Integer = 0 To dtScheduledTests_ControlUnitsListTable.Rows.Count - 1

                ' The constructor gets the row's id, then scheduledTestID, then cuID.
                scheduledTests_controlUnitsBindingList.Add(New ScheduledTests_ControlUnits(CInt(dtScheduledTests_ControlUnitsListTable.Rows(i).Item("id")), CInt(dtScheduledTests_ControlUnitsListTable.Rows(i).Item("scheduledTestID")), _
                    CInt(dtScheduledTests_ControlUnitsListTable.Rows(i).Item("cuID"))))

            Next
            Return scheduledTests_controlUnitsBindingList
        Catch ex As Exception
            Console.WriteLine("Error getting scheduledTest_ControlUnits bindingList. " & ex.Message)
            Return (New BindingList(Of ScheduledTests_ControlUnits))
        End Try
    End Function

#Region "Devices"
    Public Sub addDevice(ByVal d As Device)
        Try
            Dim sqlInsertDevice As OleDbCommand
            ' A fresh connection is made on every call. It is closed right after the insert on the
            ' path where no exception occurs.
            Dim o As OleDbConnection = New OleDbConnection(connStr)
            ' OleDb does not match @ parameters by name; it binds them by position. The
            ' AddWithValue calls below must stay in the order the markers appear in this SQL. The
            ' # delimiters make Jet date literals, written year first whatever the culture, as Jet
            ' reads them.
            Dim sqlString As String = "INSERT INTO Devices (id,devName,type,status,batteryLevel,batteryChanged,locationDesc,imgPath,commDate) VALUES  ('" & d.getID & "', @devName,'" & d.getDevType() & "','" & d.getStatus() & "', '" & d.getBatteryLevel & "', #" & d.getBatteryChanged().ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "#, @locationDesc, @imgPath, #" & d.getCommissionDate.ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "#)"
            o.Open()
            ' ExecuteNonQuery needs an open connection, which is why Open comes before the command
            ' is created and run.
            sqlInsertDevice = New OleDbCommand(sqlString, o)
            ' If(..., "") stores Nothing as an empty string rather than passing a null value.
            sqlInsertDevice.Parameters.AddWithValue("@devName", If(d.getName(), ""))
            sqlInsertDevice.Parameters.AddWithValue("@locationDesc", If(d.getLocationDescription(), ""))
            sqlInsertDevice.Parameters.AddWithValue("@imgPath", If(d.getImgPath(), ""))
            ' The returned row count is ignored. A rejected insert, such as one that breaks a key
            ' defined in the file, surfaces as an exception instead.
            sqlInsertDevice.ExecuteNonQuery()
            o.Close()
        Catch ex As Exception
            Console.WriteLine("An error occurred while adding a device. " & ex.Message)
            ' Throw with no operand rethrows the same exception with its original stack trace,
            ' after the message has been logged.
            Throw
        End Try

    End Sub

    Public Sub updateDevice(ByVal d As Device)
        Try
            Dim sqlInsertDevice As OleDbCommand
            Dim o As OleDbConnection = New OleDbConnection(connStr)
            ' The WHERE clause uses the same id that SET writes, so the id column keeps its value.
            ' Parameter order must follow @devName, @locationDesc, @imgPath.
            Dim sqlString As String = "UPDATE Devices SET id = " & d.getID & ", devName = @devName, type = " & d.getDevType() & ", status = " & d.getStatus() & ", batteryLevel = " & d.getBatteryLevel & ", batteryChanged = #" & d.getBatteryChanged().ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "#, locationDesc = @locationDesc, imgPath = @imgPath, commDate = #" & d.getCommissionDate.ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "# WHERE id=" & d.getID() & ";"
            ' Open comes after the SQL text is built, so an exception from a getter fails before
            ' any connection is made.
            o.Open()
            sqlInsertDevice = New OleDbCommand(sqlString, o)
            sqlInsertDevice.Parameters.AddWithValue("@devName", If(d.getName(), ""))
            sqlInsertDevice.Parameters.AddWithValue("@locationDesc", If(d.getLocationDescription(), ""))
            sqlInsertDevice.Parameters.AddWithValue("@imgPath", If(d.getImgPath(), ""))
            ' If no row has this id, the update changes nothing and raises no error, so a missing
            ' device goes unnoticed.
            sqlInsertDevice.ExecuteNonQuery()
            o.Close()
        Catch ex As Exception
            Console.WriteLine("An error occurred while updating a device. " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Devices are not removed. The row stays with status -1, and getDevicesBindingList still
    ''' returns it, so callers wanting only live devices have to filter on status.
    ''' </summary>
    Public Sub deleteDevice(ByVal d As Device)
        Try
            Dim sqlDeleteDevice As OleDbCommand
            Dim o As OleDbConnection = New OleDbConnection(connStr)
            ' Only status changes. The name, battery data and links in ControlUnits_Devices and
            ' ScheduledTests_Devices stay, so the device still shows up in the joins such as
            ' getAttachedDevicesForControlUnit and getControlUnitForDevice.
            Dim sqlString As String = "UPDATE Devices SET status= -1 WHERE id=" & d.getID() & ";"

            o.Open()
            sqlDeleteDevice = New OleDbCommand(sqlString, o)
            sqlDeleteDevice.ExecuteNonQuery()

            o.Close()
        Catch ex As Exception
            Console.WriteLine("An error occurred while deleting a device. " & ex.Message)
        End Try
    End Sub
#End Region

#Region "ControlUnit_Devices"

    Public Sub addControlUnit_Devices(ByVal cud As ControlUnit_Devices)


        Try
            Dim sqlInsertControlUnit_Devices As OleDbCommand
            Dim o As OleDbConnection = New OleDbConnection(connStr)
            ' All three values are integers inlined without quotes, so no parameters are used. The
            ' id comes from the caller and is not generated by the database.
            Dim sqlString As String = "INSERT INTO ControlUnits_Devices (id,cuID,devID) VALUES  (" & cud.getID & ", " & cud.getCuID() & ", " & cud.getDevID & ")"
            o.Open()
            sqlInsertControlUnit_Devices = New OleDbCommand(sqlString, o)
            sqlInsertControlUnit_Devices.ExecuteNonQuery()
            o.Close()
        Catch ex As Exception
            Console.WriteLine("An error occurred while adding a ControlUnit_Devices. " & ex.Message)
        End Try

    End Sub

    Public Sub updateControlUnit_Devices(ByVal cud As ControlUnit_Devices)
        Try
            Dim sqlUpdateControlUnit_Devices As OleDbCommand
            Dim o As OleDbConnection = New OleDbConnection(connStr)
            ' id is set to the same value the WHERE clause matches, so only cuID and devID can
            ' actually change.
            Dim sqlString As String = "UPDATE ControlUnits_Devices SET id = " & cud.getID & ", cuID = " & cud.getCuID() & ", devID = " & cud.getDevID & " WHERE id=" & cud.getID() & ";"
            o.Open()
            sqlUpdateControlUnit_Devices = New OleDbCommand(sqlString, o)
            sqlUpdateControlUnit_Devices.ExecuteNonQuery()
            o.Close()
        Catch ex As Exception
            Console.WriteLine("An error occurred while updating a ControlUnit_Devices. " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a control unit to device link with the same renumbering as deleteUser, using a
    ''' two-second pause. Ids must match positions in
    ''' ControlUnits_DevicesList.controlUnits_DevicesBindingList.
    ''' </summary>
    Public Sub deleteControlUnit_Devices(ByVal cud As ControlUnit_Devices)
        Try
            Dim sqlDeleteControlUnit_Devices As OleDbCommand
            Dim o As OleDbConnection = New OleDbConnection(connStr)
            Dim sqlString As String
            Dim sqlStringAfterLast As String
            Dim d As Integer
            ' One connection is opened here and used by every delete in this call.
            o.Open()

            ' This holds the objects removed from above the target, highest id first, so they can
            ' be re-added after the reload.
            Dim listForResettingSecondTime As ArrayList = New ArrayList()

            ' Example: with a count of 6 (positions 0 to 5) and target id 2, 5 > 2, so rows 5, 4
            ' and 3 are saved and deleted. For target id 5, 5 > 5 is false and only row 5 is
            ' deleted.
            If (ControlUnits_DevicesList.getControlUnit_DevicesBindingListCount() - 1 > cud.getID()) Then

                d = ControlUnits_DevicesList.getControlUnit_DevicesBindingListCount() - 1
                Dim numOfDeletes As Integer = 0


                While (d > cud.getID())

                    ' The object is copied out of the bound list before its row goes, because
                    ' after the reload it will not be there to re-add.
                    listForResettingSecondTime.Add(ControlUnits_DevicesList.controlUnits_DevicesBindingList.Item(d))

                    ' The row is chosen by the number d, not by the saved object's getID. The two
                    ' must agree for the saved object and the deleted row to be the same link.
                    sqlString = "DELETE FROM ControlUnits_Devices WHERE id=" & d & ";"
                    Dim sqlDeleteControlUnit_DevicesAfterLast As OleDbCommand
                    sqlDeleteControlUnit_DevicesAfterLast = New OleDbCommand(sqlString, o)
                    sqlDeleteControlUnit_DevicesAfterLast.ExecuteNonQuery()
                    d -= 1
                    numOfDeletes += 1
                End While
                sqlStringAfterLast = "DELETE FROM ControlUnits_Devices WHERE id=" & cud.getID() & ";"

                sqlDeleteControlUnit_Devices = New OleDbCommand(sqlStringAfterLast, o)
                sqlDeleteControlUnit_Devices.ExecuteNonQuery()

                ' Two seconds here, against one second in deleteUser and deleteReport.
                System.Threading.Thread.Sleep(2000)
                ' Reloading first leaves the bound list holding only the rows below the target, so
                ' the re-adds that follow start from that shorter list.
                ControlUnits_DevicesList.refreshControlUnits_DevicesBindingList()
                While (numOfDeletes >= 1)
                    ' numOfDeletes - 1 indexes the last saved object, which has the lowest
                    ' original id, so links return in ascending order.
                    Dim cd As ControlUnit_Devices = CType(listForResettingSecondTime.Item(numOfDeletes - 1), ControlUnit_Devices)
                    ' The saved object is passed unchanged. Which id it is stored under is decided
                    ' by ControlUnits_DevicesList.addControlUnit_Devices.
                    ControlUnits_DevicesList.addControlUnit_Devices(cd)
                    numOfDeletes -= 1
                End While

            Else
                ' The target is the last row or lies past the count, so nothing needs saving. An
                ' id with no row deletes nothing, and the list is still reloaded.
                sqlStringAfterLast = "DELETE FROM ControlUnits_Devices WHERE id=" & cud.getID() & ";"

                sqlDeleteControlUnit_Devices = New OleDbCommand(sqlStringAfterLast, o)
                sqlDeleteControlUnit_Devices.ExecuteNonQuery()

                System.Threading.Thread.Sleep(2000)
                ControlUnits_DevicesList.refreshControlUnits_DevicesBindingList()
            End If
            ' Close is reached only when every step above succeeded.
            o.Close()

        Catch ex As Exception
            Console.WriteLine("An error occurred while deleting a ControlUnit_Devices. " & ex.Message)
        End Try

    End Sub

#End Region

#Region "user"
    Public Sub addUser(ByVal u As User)
        Try
            Dim sqlInsertUser As OleDbCommand
            Dim o As OleDbConnection = New OleDbConnection(connStr)
            ' PASSWORD is a reserved word in Jet SQL, which is why the column names are bracketed.
            ' Parameter order must follow @fullname, @username, @password.
            Dim sqlString As String = "INSERT INTO Users (id,fullname,[username],[password],userType) VALUES  (" & u.getID() & ", @fullname, @username, @password, " & u.getusertype() & ")"

            ' The SQL text is built before Open, so a failing getter stops the method before a
            ' connection is opened.
            o.Open()
            sqlInsertUser = New OleDbCommand(sqlString, o)
            sqlInsertUser.Parameters.AddWithValue("@fullname", If(u.getFullname(), ""))
            sqlInsertUser.Parameters.AddWithValue("@username", If(u.getUsername(), ""))
            sqlInsertUser.Parameters.AddWithValue("@password", If(u.getPassword(), ""))
            sqlInsertUser.ExecuteNonQuery()

            o.Close()
        Catch ex As Exception
            Console.WriteLine("An error occurred while adding a User. " & ex.Message)
        End Try
    End Sub

    Public Sub updateUser(ByVal u As User)
        Try
            Dim sqlUpdateuser As OleDbCommand
            Dim o As OleDbConnection = New OleDbConnection(connStr)
            ' Parameter order must match the SQL: @fullname, @username, @password.
            Dim sqlString As String = "UPDATE Users SET id = " & u.getID() & ", fullname = @fullname, [username] = @username, [password] = @password, userType = " & u.getusertype() & " WHERE id = " & u.getID() & ";"

            o.Open()
            sqlUpdateuser = New OleDbCommand(sqlString, o)
            sqlUpdateuser.Parameters.AddWithValue("@fullname", If(u.getFullname(), ""))
            sqlUpdateuser.Parameters.AddWithValue("@username", If(u.getUsername(), ""))
            sqlUpdateuser.Parameters.AddWithValue("@password", If(u.getPassword(), ""))
            ' An id with no row updates nothing and raises no error.
            sqlUpdateuser.ExecuteNonQuery()

            o.Close()
        Catch ex As Exception
            Console.WriteLine("An error occurred while updating a user. " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a user while keeping ids equal to list positions 0 to count-1. Rows above the target
    ''' are copied from the bound list and deleted, then the target is deleted, then the copies are
    ''' handed back to UsersList.addUser in their original order. Example: five users with ids 0 to
    ''' 4, deleting id 2: ids 4 and 3 are saved and deleted, id 2 is deleted, and the saved rows are
    ''' re-added, original id 3 first and then id 4.
    ''' </summary>
    Public Sub deleteUser(ByVal u As User)
        Try
            Dim sqlDeleteuser As OleDbCommand
            ' All deletes in this method run on this one connection, which is opened once below.
            Dim o As OleDbConnection = New OleDbConnection(connStr)
            Dim sqlString As String
            Dim d As Integer


            o.Open()

            Dim listForResettingSecondTime As ArrayList = New ArrayList()

            ' This is true only when rows follow the target. For the last row, or an id at or past
            ' the count, only the target row is deleted.
            If (UsersList.getUserBindingListCount() - 1 > u.getID()) Then

                ' d starts at the highest list position and walks down to one above the target id.
                d = UsersList.getUserBindingListCount() - 1
                Dim numOfDeletes As Integer = 0


                While (d > u.getID())

                    ' The item at position d is taken to be the row whose id is d. If ids and list
                    ' positions drift apart, other rows are saved and deleted than the ones meant.
                    listForResettingSecondTime.Add(UsersList.usersBindingList.Item(d))

                    ' The id deleted is d itself, which equals the saved user's id only while ids
                    ' match list positions.
                    sqlString = "DELETE FROM Users WHERE id=" & d & ";"
                    Dim sqlDeleteUserAfterLast As OleDbCommand
                    sqlDeleteUserAfterLast = New OleDbCommand(sqlString, o)
                    sqlDeleteUserAfterLast.ExecuteNonQuery()
                    d -= 1
                    ' numOfDeletes counts the saved rows, so the re-add loop knows how many to put
                    ' back.
                    numOfDeletes += 1
                End While
                ' The target row is deleted last, after every row above it is gone.
                sqlString = "DELETE FROM Users WHERE id=" & u.getID() & ";"

                sqlDeleteuser = New OleDbCommand(sqlString, o)
                sqlDeleteuser.ExecuteNonQuery()

                ' The pause comes before the list is reloaded. Jet may not show writes made on one
                ' connection to another at once, so a shorter pause can let the reload still see
                ' deleted rows.
                System.Threading.Thread.Sleep(1000)
                ' This must run before the re-adds below, so the reloaded list no longer holds the
                ' rows being put back.
                UsersList.refreshUsersBindingList()
                d = 0
                ' The saved list was filled highest id first. Reading it from the end re-adds rows
                ' lowest original id first.
                While (numOfDeletes >= 1)
                    Dim usr As User = CType(listForResettingSecondTime.Item(numOfDeletes - 1), User)
                    ' UsersList.addUser decides which id each saved user ends up with. In the
                    ' five-user example, original id 3 is handed back first, to a list that by
                    ' then holds ids 0 and 1.
                    UsersList.addUser(usr)
                    numOfDeletes -= 1
                End While

            Else
                ' For a target that is the last row, such as id 4 of 0 to 4, only this delete and
                ' the reload run.
                sqlString = "DELETE FROM Users WHERE id=" & u.getID() & ";"

                sqlDeleteuser = New OleDbCommand(sqlString, o)
                sqlDeleteuser.ExecuteNonQuery()

                System.Threading.Thread.Sleep(1000)
                UsersList.refreshUsersBindingList()
            End If
            ' This is reached only if no step threw. The re-adds through UsersList.addUser happen
            ' while this connection is still open.
            o.Close()

        Catch ex As Exception
            Console.WriteLine("An error occurred while deleting a user. " & ex.Message)
        End Try
    End Sub

#End Region

#Region "report"
    Public Sub addReport(ByVal r As Report)
        Try
            Dim sqlInsertReport As OleDbCommand
            Dim o As OleDbConnection = New OleDbConnection(connStr)
            ' The test object is stored as BinaryFormatter bytes and read back by
            ' convertTestFromBytes. Parameter order is @title, then @testAsBytes.
            Dim sqlString As String = "INSERT INTO Reports (id,dateCreated,[title],percentPassed,testAsBytes) VALUES (" & r.getID() & ", #" & r.getDateCreated().ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "#, @title, " & r.getPercentPassed() & ", @testAsBytes)"
            ' dateCreated uses the same year-first Jet date literal as the device methods, so the
            ' stored value does not depend on the machine's culture settings.
            o.Open()
            sqlInsertReport = New OleDbCommand(sqlString, o)

            ' use the parameters. Parameters : 
            sqlInsertReport.Parameters.AddWithValue("@title", If(r.getTitle(), ""))
            ' If convertTestToBytes throws, the exception is caught below and no row is written.
            sqlInsertReport.Parameters.Add("@testAsBytes", OleDbType.Binary).Value = convertTestToBytes(r.getTest())

            ' The whole row, including the serialized Test, is written by this single statement.
            sqlInsertReport.ExecuteNonQuery()
            o.Close()
        Catch ex As Exception
            Console.WriteLine("An error occurred while adding a report. " & ex.Message)
        End Try
    End Sub

    Public Sub updateReport(ByVal r As Report)
        Try
            Dim sqlupdateReport As OleDbCommand
            Dim o As OleDbConnection = New OleDbConnection(connStr)
            ' The whole Test is serialized again and replaces the stored bytes even when only the
            ' title or score changed. id is set to the value the WHERE clause matches.
            Dim sqlString As String = "UPDATE Reports SET id = " & r.getID & ", dateCreated = #" & r.getDateCreated().ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "#, [title] = @title, percentPassed = " & r.getPercentPassed() & ", testAsBytes = @testAsBytes " & " WHERE id = " & r.getID() & ";"

            o.Open()
            sqlupdateReport = New OleDbCommand(sqlString, o)
            ' use the parameters. Parameters : 
            sqlupdateReport.Parameters.AddWithValue("@title", If(r.getTitle(), ""))
            ' The Binary type is set explicitly, so the array is sent as binary data instead of
            ' leaving AddWithValue to infer the type.
            sqlupdateReport.Parameters.Add("@testAsBytes", OleDbType.Binary).Value = convertTestToBytes(r.getTest())
            sqlupdateReport.ExecuteNonQuery()
            o.Close()
        Catch ex As Exception
            Console.WriteLine("An error occurred while updating a report. " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a report with the same renumbering as deleteUser, using a one-second pause. Ids must
    ''' match positions in ReportList.reportsBindingList.
    ''' </summary>
    Public Sub deleteReport(ByVal r As Report)
        Try
            Dim sqlDeleteReport As OleDbCommand
            Dim o As OleDbConnection = New OleDbConnection(connStr)
            Dim sqlString As String
            Dim d As Integer
            o.Open()


            Dim listForResettingSecondTime As ArrayList = New ArrayList()

            ' The count comes from ReportList's cached list. If that list is out of date and the
            ' file holds an id above count-1, that row is neither saved nor deleted.
            If (ReportList.getReportsBindingListCount - 1 > r.getID()) Then

                d = ReportList.getReportsBindingListCount - 1
                Dim numOfDeletes As Integer = 0


                While (d > r.getID())

                    ' Each saved Report still holds its decoded Test, so re-adding it serializes
                    ' that object again instead of copying the stored bytes.
                    listForResettingSecondTime.Add(ReportList.reportsBindingList.Item(d))

                    sqlString = "DELETE FROM Reports WHERE id=" & d & ";"
                    Dim sqlDeleteReportsAfterLast As OleDbCommand
                    sqlDeleteReportsAfterLast = New OleDbCommand(sqlString, o)
                    sqlDeleteReportsAfterLast.ExecuteNonQuery()
                    d -= 1
                    numOfDeletes += 1
                End While
                sqlString = "DELETE FROM Reports WHERE id=" & r.getID() & ";"

                sqlDeleteReport = New OleDbCommand(sqlString, o)
                sqlDeleteReport.ExecuteNonQuery()

                ' A one-second pause, the same as in deleteUser.
                System.Threading.Thread.Sleep(1000)
                ReportList.refreshReportsBindingList()
                While (numOfDeletes >= 1)
                    Dim rp As Report = CType(listForResettingSecondTime.Item(numOfDeletes - 1), Report)
                    ' ReportList.addReport receives the saved Report as it is. How its id is set
                    ' is decided there.
                    ReportList.addReport(rp)
                    numOfDeletes -= 1
                End While

            Else
                sqlString = "DELETE FROM Reports WHERE id=" & r.getID() & ";"

                sqlDeleteReport = New OleDbCommand(sqlString, o)
                sqlDeleteReport.ExecuteNonQuery()

                System.Threading.Thread.Sleep(1000)
                ReportList.refreshReportsBindingList()
            End If
            o.Close()
        Catch ex As Exception
            Console.WriteLine("An error occurred while deleting a report. " & ex.Message)
        End Try
    End Sub
#End Region

#Region "recipients"
    Public Sub addRecipient(ByVal r As Recipient)
        Try
            Dim sqlInsertRecipient As OleDbCommand
            Dim o As OleDbConnection = New OleDbConnection(connStr)
            'id, name, emailAddress, sendOnFuncTest, sendOnDurTest, sendOnInhibTest, sendOnLoginSuc, sendOnLoginFail, sendOnSysErr
            Dim sqlString As String = "INSERT INTO Recipients (id, name, emailAddress, sendOnFuncTest, sendOnDurTest, sendOnInhibTest, sendOnLoginSuc, sendOnLoginFail, sendOnSysErr, reportFormat, emailFormat) VALUES  (" & r.getID() & ", @recipientName, @emailAddress, " & r.getSendFunctionalTestReport & ", " & r.getSendDurationTestReport & ", " & r.getSendOnInhbitmodeReport & ", " & r.getSendOnloginsuccess & ", " & r.getSendOnLoginFailure & ", " & r.getSendOnSystemError & ", " & r.getReportFormat & ", " & r.getEmailFormat & ")"
            o.Open()
            sqlInsertRecipient = New OleDbCommand(sqlString, o)
            sqlInsertRecipient.Parameters.AddWithValue("@recipientName", If(r.getName(), ""))
            sqlInsertRecipient.Parameters.AddWithValue("@emailAddress", If(r.getEmailAddress(), ""))
            ' The two text values are the only parameters. @recipientName is added first because
            ' it comes first in the SQL.
            sqlInsertRecipient.ExecuteNonQuery()
            o.Close()
        Catch ex As Exception
            Console.WriteLine("An error occurred while adding a recipient. " & ex.Message)
        End Try
    End Sub

    Public Sub updateRecipient(ByVal r As Recipient)
        Try
            Dim sqlUpdateRecipient As OleDbCommand
            Dim o As OleDbConnection = New OleDbConnection(connStr)
            ' Parameter order must follow @recipientName, then @emailAddress.
            Dim sqlString As String = "UPDATE Recipients SET id = " & r.getID() & ", [name] = @recipientName, emailAddress = @emailAddress, sendOnFuncTest = " & r.getSendFunctionalTestReport & ", sendOnDurTest = " & r.getSendDurationTestReport & ", sendOnInhibTest = " & r.getSendOnInhbitmodeReport & ", sendOnLoginSuc = " & r.getSendOnloginsuccess & ", sendOnLoginFail = " & r.getSendOnLoginFailure & ", sendOnSysErr = " & r.getSendOnSystemError & ", reportFormat = " & r.getReportFormat & ", emailFormat = " & r.getEmailFormat & " WHERE id = " & r.getID() & ";"
            o.Open()
            sqlUpdateRecipient = New OleDbCommand(sqlString, o)
            sqlUpdateRecipient.Parameters.AddWithValue("@recipientName", If(r.getName(), ""))
            sqlUpdateRecipient.Parameters.AddWithValue("@emailAddress", If(r.getEmailAddress(), ""))
            sqlUpdateRecipient.ExecuteNonQuery()
            o.Close()
        Catch ex As Exception
            Console.WriteLine("An error occurred while updating a recipient. " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a recipient with the same renumbering as deleteUser, using a two-second pause. Ids
    ''' must match positions in RecipientList.recipientsBindingList.
    ''' </summary>
    Public Sub deleteRecipient(ByVal r As Recipient)
        Try
            Dim sqlDeleteRecipient As OleDbCommand
            Dim o As OleDbConnection = New OleDbConnection(connStr)
            Dim sqlString As String
            Dim d As Integer
            o.Open()

            Dim listForResettingSecondTime As ArrayList = New ArrayList()

            ' This uses the cached count from RecipientList, so the list must match the file for
            ' count-1 to name the highest id.
            If (RecipientList.getRecipientsBindingListCount - 1 > r.getID()) Then

                d = RecipientList.getRecipientsBindingListCount - 1
                Dim numOfDeletes As Integer = 0


                While (d > r.getID())

                    ' The Recipient at position d is saved with all its flags, so the re-add
                    ' restores them without reading the deleted row.
                    listForResettingSecondTime.Add(RecipientList.recipientsBindingList.Item(d))

                    sqlString = "DELETE FROM Recipients WHERE id=" & d & ";"
                    Dim sqlDeleteRecipientAfterLast As OleDbCommand
                    sqlDeleteRecipientAfterLast = New OleDbCommand(sqlString, o)
                    sqlDeleteRecipientAfterLast.ExecuteNonQuery()
                    d -= 1
                    numOfDeletes += 1
                End While
                sqlString = "DELETE FROM Recipients WHERE id=" & r.getID() & ";"

                sqlDeleteRecipient = New OleDbCommand(sqlString, o)
                sqlDeleteRecipient.ExecuteNonQuery()

                System.Threading.Thread.Sleep(2000)
                RecipientList.refreshRecipientsBindingList()
                While (numOfDeletes >= 1)
                    Dim rec As Recipient = CType(listForResettingSecondTime.Item(numOfDeletes - 1), Recipient)
                    ' RecipientList.addRecipient decides which id the saved recipient gets.
                    RecipientList.addRecipient(rec)
                    numOfDeletes -= 1
                End While
            Else
                sqlString = "DELETE FROM Recipients WHERE id=" & r.getID() & ";"

                sqlDeleteRecipient = New OleDbCommand(sqlString, o)
                sqlDeleteRecipient.ExecuteNonQuery()

                System.Threading.Thread.Sleep(2000)
                RecipientList.refreshRecipientsBindingList()
            End If
            o.Close()

        Catch ex As Exception
            Console.WriteLine("An error occurred while deleting a recipient. " & ex.Message)
        End Try
    End Sub
#End Region

#Region "ScheduledTests"
    Public Sub addScheduledTest(ByVal s As ScheduledTest)
        Try
            Dim sqlInsert As OleDbCommand
            Dim o As OleDbConnection = New OleDbConnection(connStr)

            ' uID holds the id of the test's user. If getTestUser() returns Nothing, the
            ' NullReferenceException is only logged and nothing is inserted. Parameter order is
            ' @stname, @testType, @testProcedure.
            Dim sqlString As String = "INSERT INTO ScheduledTests (id, stname, schStartTime, repeatInterval, testType, uID, testProcedure) VALUES (" & s.getID() & ", @stname, #" & s.getScheduledStartTime.ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "#, " & s.getRepeatInterval() & ", @testType, " & s.getTestUser().getID() & ", @testProcedure)"
            o.Open()
            sqlInsert = New OleDbCommand(sqlString, o)
            sqlInsert.Parameters.AddWithValue("@stname", If(s.getSTName(), ""))
            sqlInsert.Parameters.AddWithValue("@testType", If(s.getTestType(), ""))
            sqlInsert.Parameters.AddWithValue("@testProcedure", If(s.getTestProcedureUsed(), ""))
            ' A scheduled test is inserted with no link rows. Devices and control units are
            ' attached through the ScheduledTests_Devices and ScheduledTests_ControlUnits methods.
            sqlInsert.ExecuteNonQuery()
            o.Close()
        Catch ex As Exception
            Console.WriteLine("An error occurred while adding a scheduled test. " & ex.Message)
        End Try
    End Sub

    Public Sub updateScheduledTest(ByVal s As ScheduledTest)
        Try
            Dim sqlUpdate As OleDbCommand
            Dim o As OleDbConnection = New OleDbConnection(connStr)
            ' Unlike the other updates, id is not in the SET list. The same parameter order rule
            ' applies: @stname, @testType, @testProcedure.
            Dim sqlString As String = "UPDATE ScheduledTests SET stname = @stname, schStartTime = #" & s.getScheduledStartTime.ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "#, repeatInterval = " & s.getRepeatInterval() & ", testType = @testType, uID = " & s.getTestUser().getID() & ", testProcedure = @testProcedure WHERE id = " & s.getID() & ";"
            o.Open()
            sqlUpdate = New OleDbCommand(sqlString, o)
            sqlUpdate.Parameters.AddWithValue("@stname", If(s.getSTName(), ""))
            sqlUpdate.Parameters.AddWithValue("@testType", If(s.getTestType(), ""))
            sqlUpdate.Parameters.AddWithValue("@testProcedure", If(s.getTestProcedureUsed(), ""))
            ' An id with no row changes nothing and raises no error.
            sqlUpdate.ExecuteNonQuery()
            o.Close()
        Catch ex As Exception
            Console.WriteLine("An error occurred while updating a scheduled test. " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a scheduled test with the same renumbering as deleteUser, using a two-second pause.
    ''' Only ScheduledTests rows are removed here. Rows in ScheduledTests_Devices and
    ''' ScheduledTests_ControlUnits follow their renumbered test.
    ''' </summary>
    Public Sub deleteScheduledTest(ByVal s As ScheduledTest)
        Try
            Dim sqlDeleteScheduledTest As OleDbCommand
            Dim o As OleDbConnection = New OleDbConnection(connStr)
            Dim sqlString As String
            Dim d As Integer
            o.Open()


            Dim listForResettingSecondTime As ArrayList = New ArrayList()

            ' The count comes from ScheduledTestList's cached list. An out-of-date list shifts
            ' which rows are saved and deleted.
            If (ScheduledTestList.getScheduledTestsBindingListCount - 1 > s.getID()) Then

                d = ScheduledTestList.getScheduledTestsBindingListCount - 1
                Dim numOfDeletes As Integer = 0


                While (d > s.getID())

                    ' Each saved ScheduledTest keeps its user object, so the re-add can write uID
                    ' from getTestUser() again.
                    listForResettingSecondTime.Add(ScheduledTestList.scheduledTestsBindingList.Item(d))

                    sqlString = "DELETE FROM ScheduledTests WHERE id=" & d & ";"
                    Dim sqlDeleteScheduledAfterLast As OleDbCommand
                    sqlDeleteScheduledAfterLast = New OleDbCommand(sqlString, o)
                    sqlDeleteScheduledAfterLast.ExecuteNonQuery()
                    d -= 1
                    numOfDeletes += 1
                End While
                sqlString = "DELETE FROM ScheduledTests WHERE id=" & s.getID() & ";"

                sqlDeleteScheduledTest = New OleDbCommand(sqlString, o)
                sqlDeleteScheduledTest.ExecuteNonQuery()

                System.Threading.Thread.Sleep(2000)
                ScheduledTestList.refreshScheduledTestsBindingList()
                While (numOfDeletes >= 1)
                    Dim st As ScheduledTest = CType(listForResettingSecondTime.Item(numOfDeletes - 1), ScheduledTest)
                    ' The old id is read before the add, so the link rows can still be found under
                    ' it afterwards.
                    Dim oldID As Integer = st.getID()
                    ' Whether st.getID() changes here depends on
                    ' ScheduledTestList.addScheduledTest. If the id stays the same, the link
                    ' update below rewrites the rows to their current value.
                    ScheduledTestList.addScheduledTest(st)
                    ' Both link tables name the test in a scheduledTestID column, so one UPDATE
                    ' text serves both.
                    For Each linkTable As String In {"ScheduledTests_Devices", "ScheduledTests_ControlUnits"}
                        ' @newID comes first in the text and is added first, matching OleDb's
                        ' binding by position. The order of the re-adds matters here. With tests 0
                        ' to 4 and test 2 deleted, if the re-added tests take ids 2 and 3, links
                        ' move from 3 to 2 before 4 to 3. In the other order, the links of old
                        ' test 4 would become 3 and then be swept to 2 along with old test 3's
                        ' links.
                        Dim sqlMoveLinks As New OleDbCommand("UPDATE " & linkTable & " SET scheduledTestID = @newID WHERE scheduledTestID = @oldID;", o)
                        sqlMoveLinks.Parameters.AddWithValue("@newID", st.getID())
                        sqlMoveLinks.Parameters.AddWithValue("@oldID", oldID)
                        sqlMoveLinks.ExecuteNonQuery()
                    Next
                    ' Both link lists are reloaded after every move, not once at the end.
                    ScheduledTests_DevicesList.refreshScheduledTests_DevicesBindingList()
                    ScheduledTests_ControlUnitsList.refreshScheduledTests_ControlUnitsBindingList()
                    numOfDeletes -= 1
                End While
            Else
                sqlString = "DELETE FROM ScheduledTests WHERE id=" & s.getID() & ";"

                sqlDeleteScheduledTest = New OleDbCommand(sqlString, o)
                sqlDeleteScheduledTest.ExecuteNonQuery()

                System.Threading.Thread.Sleep(2000)
                ' Removing the last test leaves its link rows in place, and no link list is
                ' reloaded on this branch.
                ScheduledTestList.refreshScheduledTestsBindingList()
            End If
            o.Close()

        Catch ex As Exception
            Console.WriteLine("An error occurred while deleting a scheduled test. " & ex.Message)
        End Try
    End Sub
#End Region

#Region "maps"
    Public Sub addMap(ByVal m As Map)
        Try
            Dim sqlInsert As OleDbCommand
            Dim o As OleDbConnection = New OleDbConnection(connStr)
            ' Parameter order must follow @mapName, @imagePath, @imageAsBytes.
            Dim sqlString As String = "INSERT INTO Maps (id, [name], imagePath, imageAsBytes) VALUES  (" & m.getId() & ", @mapName, @imagePath, " & " @imageAsBytes)"
            o.Open()
            sqlInsert = New OleDbCommand(sqlString, o)

            'use parameters to add image
            sqlInsert.Parameters.AddWithValue("@mapName", If(m.getName(), ""))
            sqlInsert.Parameters.AddWithValue("@imagePath", If(m.getImagePath(), ""))
            ' The Image object itself is serialized into the row, not the file at imagePath.
            sqlInsert.Parameters.Add("@imageAsBytes", OleDbType.Binary).Value = convertImageToBytes(m.getImg())

            sqlInsert.ExecuteNonQuery()
            o.Close()
        Catch ex As Exception
            Console.WriteLine("An error occurred while adding a map. " & ex.Message)
        End Try
    End Sub

    Public Sub updateMap(ByVal m As Map)
        Try
            Dim sqlUpdate As OleDbCommand
            Dim o As OleDbConnection = New OleDbConnection(connStr)
            ' Parameter order must follow @mapName, @imagePath, @imageAsBytes.
            Dim sqlString As String = "UPDATE Maps SET id = " & m.getId() & ", [name] = @mapName, imagePath = @imagePath, imageAsBytes = @imageAsBytes WHERE id = " & m.getId() & ";"
            o.Open()
            sqlUpdate = New OleDbCommand(sqlString, o)

            'use parameters to add image
            sqlUpdate.Parameters.AddWithValue("@mapName", If(m.getName(), ""))
            sqlUpdate.Parameters.AddWithValue("@imagePath", If(m.getImagePath(), ""))
            sqlUpdate.Parameters.Add("@imageAsBytes", OleDbType.Binary).Value = convertImageToBytes(m.getImg())
            sqlUpdate.ExecuteNonQuery()
            o.Close()
        Catch ex As Exception
            Console.WriteLine("An error occurred while updating a map. " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a map with the same renumbering as deleteUser, using a two-second pause. Ids must
    ''' match positions in MapList.mapsBindingList.
    ''' </summary>
    Public Sub deleteMap(ByVal m As Map)
        Try
            Dim sqlDelete As OleDbCommand
            Dim o As OleDbConnection = New OleDbConnection(connStr)
            Dim sqlString As String
            Dim d As Integer
            o.Open()

            Dim listForResettingSecondTime As ArrayList = New ArrayList()

            ' The count comes from MapList's cached list, and list position is treated as map id.
            If (MapList.getMapsBindingListCount - 1 > m.getId()) Then

                d = MapList.getMapsBindingListCount - 1
                Dim numOfDeletes As Integer = 0


                While (d > m.getId())

                    ' The saved Map still holds its decoded image, so re-adding it serializes the
                    ' image again.
                    listForResettingSecondTime.Add(MapList.mapsBindingList.Item(d))

                    sqlString = "DELETE FROM Maps WHERE id=" & d & ";"
                    Dim sqlDeleteMapAfterLast As OleDbCommand
                    sqlDeleteMapAfterLast = New OleDbCommand(sqlString, o)
                    sqlDeleteMapAfterLast.ExecuteNonQuery()
                    d -= 1
                    numOfDeletes += 1
                End While
                sqlString = "DELETE FROM Maps WHERE id=" & m.getId() & ";"

                sqlDelete = New OleDbCommand(sqlString, o)
                sqlDelete.ExecuteNonQuery()

                System.Threading.Thread.Sleep(2000)
                MapList.refreshMapsBindingList()
                While (numOfDeletes >= 1)
                    Dim mp As Map = CType(listForResettingSecondTime.Item(numOfDeletes - 1), Map)
                    ' MapList.addMap decides which id the saved map gets.
                    MapList.addMap(mp)
                    numOfDeletes -= 1
                End While
            Else
                ' This branch uses its own variable, but the text is the same single-row delete as
                ' in the other branch.
                Dim sqlString_ As String = "DELETE FROM Maps WHERE id=" & m.getId() & ";"

                sqlDelete = New OleDbCommand(sqlString_, o)
                sqlDelete.ExecuteNonQuery()

                System.Threading.Thread.Sleep(2000)
                MapList.refreshMapsBindingList()
            End If
            o.Close()

        Catch ex As Exception
            Console.WriteLine("An error occurred while deleting a map. " & ex.Message)
        End Try
    End Sub
#End Region

#Region "controlUnits"
    Public Sub addControlUnit(ByVal c As ControlUnit)
        Try
            Dim sqlInsert As OleDbCommand
            Dim o As OleDbConnection = New OleDbConnection(connStr)
            ' attachedDevicesCount is not written on insert. Only updateControlUnit sets it.
            Dim sqlString As String = "INSERT INTO ControlUnits (id, [name], status) VALUES  (" & c.getID() & ", @cuName, " & c.getStatus() & ")"
            o.Open()
            sqlInsert = New OleDbCommand(sqlString, o)
            ' @cuName is the only parameter. Id and status are inlined as numbers.
            sqlInsert.Parameters.AddWithValue("@cuName", If(c.getName(), ""))
            sqlInsert.ExecuteNonQuery()
            o.Close()
        Catch ex As Exception
            Console.WriteLine("An error occurred while adding a control unit. " & ex.Message)
        End Try
    End Sub

    Public Sub updateControlUnit(ByVal c As ControlUnit)
        Try
            Dim sqlUpdate As OleDbCommand
            Dim o As OleDbConnection = New OleDbConnection(connStr)
            ' attachedDevicesCount is written as the object holds it and is not recounted from
            ' ControlUnits_Devices.
            Dim sqlString As String = "UPDATE ControlUnits SET id = " & c.getID() & ", [name] = @cuName, status = '" & c.getStatus() & "', attachedDevicesCount = " & c.getAttachedDeviceCount() & " WHERE id = " & c.getID() & ";"
            o.Open()
            sqlUpdate = New OleDbCommand(sqlString, o)
            sqlUpdate.Parameters.AddWithValue("@cuName", If(c.getName(), ""))
            ' An id with no row changes nothing and raises no error.
            sqlUpdate.ExecuteNonQuery()
            o.Close()
        Catch ex As Exception
            Console.WriteLine("An error occurred while updating a control unit. " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a control unit with the same renumbering as deleteUser, using a two-second pause.
    ''' ControlUnits_Devices rows follow their renumbered unit; ScheduledTests_ControlUnits rows
    ''' that refer to unit ids are not changed here.
    ''' </summary>
    Public Sub deleteControlUnit(ByVal c As ControlUnit)
        Try
            Dim sqlDelete As OleDbCommand
            Dim o As OleDbConnection = New OleDbConnection(connStr)
            Dim sqlString As String
            Dim d As Integer
            o.Open()

            Dim listForResettingSecondTime As ArrayList = New ArrayList()

            ' The count comes from ControlUnitList's cached list, with list position treated as
            ' unit id.
            If (ControlUnitList.getControlUnitsBindingListCount - 1 > c.getID()) Then

                d = ControlUnitList.getControlUnitsBindingListCount - 1
                Dim numOfDeletes As Integer = 0


                While (d > c.getID())

                    ' The saved ControlUnit keeps its attachedDevicesCount, but addControlUnit
                    ' does not write that column.
                    listForResettingSecondTime.Add(ControlUnitList.controlUnitsBindingList.Item(d))

                    sqlString = "DELETE FROM ControlUnits WHERE id=" & d & ";"
                    Dim sqlDeleteControlUnitAfterLast As OleDbCommand
                    sqlDeleteControlUnitAfterLast = New OleDbCommand(sqlString, o)
                    sqlDeleteControlUnitAfterLast.ExecuteNonQuery()
                    d -= 1
                    numOfDeletes += 1
                End While
                sqlString = "DELETE FROM ControlUnits WHERE id=" & c.getID() & ";"

                sqlDelete = New OleDbCommand(sqlString, o)
                sqlDelete.ExecuteNonQuery()

                System.Threading.Thread.Sleep(2000)
                ControlUnitList.refreshControlUnitsBindingList()
                While (numOfDeletes >= 1)
                    Dim cu As ControlUnit = CType(listForResettingSecondTime.Item(numOfDeletes - 1), ControlUnit)
                    ' The old id is read before the add, so the unit's device links can be found
                    ' under it afterwards.
                    Dim oldID As Integer = cu.getID()
                    ControlUnitList.addControlUnit(cu)
                    ' The @newID and @oldID parameters are added in their order in the text.
                    ' Ascending re-adds keep the links apart. With units 0 to 4 and unit 2
                    ' deleted, if the re-added units take ids 2 and 3, devices move from cuID 3 to
                    ' 2 before 4 to 3. The reverse order would sweep unit 4's devices into unit 2.
                    Dim sqlMoveDevices As New OleDbCommand("UPDATE ControlUnits_Devices SET cuID = @newID WHERE cuID = @oldID;", o)
                    sqlMoveDevices.Parameters.AddWithValue("@newID", cu.getID())
                    sqlMoveDevices.Parameters.AddWithValue("@oldID", oldID)
                    sqlMoveDevices.ExecuteNonQuery()
                    ' The link list is reloaded after each unit's links move.
                    ControlUnits_DevicesList.refreshControlUnits_DevicesBindingList()
                    numOfDeletes -= 1
                End While
            Else
                Dim sqlString_ As String = "DELETE FROM ControlUnits WHERE id=" & c.getID() & ";"

                sqlDelete = New OleDbCommand(sqlString_, o)
                sqlDelete.ExecuteNonQuery()

                System.Threading.Thread.Sleep(2000)
                ControlUnitList.refreshControlUnitsBindingList()
            End If
            o.Close()

        Catch ex As Exception
            Console.WriteLine("An error occurred while deleting a control unit. " & ex.Message)
        End Try
    End Sub
#End Region


    ''houses the convert functions to and from bytes to image
    Public Function convertImageToBytes(i As Image) As Byte()
        ' The Persistence context tells ISerializable types the data is going to storage. The
        ' bytes are BinaryFormatter output and are meant to be read back by convertImageFromBytes.
        Dim ms As MemoryStream = New MemoryStream()
        Dim context As StreamingContext = New StreamingContext(StreamingContextStates.Persistence)
        ' No surrogate selector is given, so each object is written by its own ISerializable or
        ' field-based rules.
        Dim bf As BinaryFormatter = New BinaryFormatter(Nothing, context)
        ' Serialize writes the whole object graph reachable from i. If any object in it cannot be
        ' serialized, the exception leaves this function, and the calling add or update logs it.
        bf.Serialize(ms, i)
        ms.Seek(0, SeekOrigin.Begin)
        ' ToArray copies every written byte into a new array of exactly the stream's length.
        Dim bytes As Byte() = ms.ToArray()
        Return bytes
    End Function
    ''' <summary>
    ''' Returns Nothing on any failure, unlike convertTestFromBytes, which returns an empty Test.
    ''' </summary>
    Public Function convertImageFromBytes(imageAsBytes As Byte()) As Image
        Try
            Dim i As Image = Nothing
            ' A Nothing array makes the MemoryStream constructor throw, and the handler turns that
            ' into Nothing too.
            Dim ms As MemoryStream = New MemoryStream(imageAsBytes)
            Dim bf As BinaryFormatter = New BinaryFormatter()
            ' Deserialize rebuilds whatever type was stored. CType then fails if that type is not
            ' an Image, and the handler returns Nothing.
            i = CType(bf.Deserialize(ms), Image)

            Return i

        Catch ex As Exception
            Console.WriteLine("error converting image from bytes. " & ex.Message)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Test and everything it references must be serializable or Serialize throws. addReport and
    ''' updateReport then log the error and write nothing.
    ''' </summary>
    Public Function convertTestToBytes(t As Test) As Byte()

        Dim ms As MemoryStream = New MemoryStream()
        Dim context As StreamingContext = New StreamingContext(StreamingContextStates.Persistence)
        Dim bf As BinaryFormatter = New BinaryFormatter(Nothing, context)
        ' The context given to the formatter is the same one used by convertImageToBytes.
        bf.Serialize(ms, t)
        ms.Seek(0, SeekOrigin.Begin)
        Dim bytes As Byte() = ms.ToArray()
        Return bytes
    End Function
    ''' <summary>
    ''' Returns a new empty Test on any failure, so a report with damaged bytes still loads with no
    ''' test data.
    ''' </summary>
    Public Function convertTestFromBytes(testAsBytes As Byte()) As Test

        Try
            Dim t As Test = New Test
            Dim ms As MemoryStream = New MemoryStream(testAsBytes)
            Dim bf As BinaryFormatter = New BinaryFormatter()
            ' The stored object must be a Test or derive from it. Any other type fails the cast,
            ' and the handler returns a new Test.
            t = CType(bf.Deserialize(ms), Test)
            Return t
        Catch ex As Exception
            Console.WriteLine("error converting test from bytes. " & ex.Message)
            Return New Test
        End Try
    End Function


    ''' <summary>
    ''' The local table shadows the module field, so the module copy is left as it was. The join
    ''' through ControlUnits drops links whose unit row is gone. Returns Nothing on failure, not an
    ''' empty list.
    ''' </summary>
    Public Function getAttachedDevicesForControlUnit(cuid As Integer) As BindingList(Of Device)
        Try
            ' cuid is an Integer, so the concatenation puts only its digits into the text. The
            ' three-table join keeps a device only when both its link row and its unit row exist.
            ' A device with status -1 still matches.
            Dim sqlQueryDevices = "SELECT Devices.id, Devices.devName, Devices.type, Devices.status, Devices.batteryLevel, Devices.batteryChanged, Devices.locationDesc, Devices.imgPath, Devices.commDate FROM Devices, ControlUnits, ControlUnits_Devices where Devices.id = ControlUnits_Devices.devID and ControlUnits_Devices.cuid = ControlUnits.id  and ControlUnits_Devices.cuid = " & cuid
            Dim daDevices As New OleDbDataAdapter(sqlQueryDevices, connStr)
            Dim dtDeviceListTable = New DataTable
            daDevices.Fill(dtDeviceListTable)
            Dim devicesBindingList As New BindingList(Of Device)
            Dim d As Device
            For i As Integer = 0 To dtDeviceListTable.Rows.Count - 1
                d = New Device(CInt(dtDeviceListTable.Rows(i).Item("id")), CStr(dtDeviceListTable.Rows(i).Item("devName")), CInt(dtDeviceListTable.Rows(i).Item("type")), CInt(dtDeviceListTable.Rows(i).Item("status")), _
                     CInt(dtDeviceListTable.Rows(i).Item("batteryLevel")), _
                      CDate(dtDeviceListTable.Rows(i).Item("batteryChanged")), _
                      CStr(dtDeviceListTable.Rows(i).Item("locationDesc")), CStr(dtDeviceListTable.Rows(i).Item("imgPath")), _
                      CDate(dtDeviceListTable.Rows(i).Item("commDate")))
                devicesBindingList.Add(d)
            Next
            ' An existing unit with no linked devices gives an empty list. Only a failure gives
            ' Nothing.
            Return devicesBindingList
        Catch ex As Exception
            Console.WriteLine("Error getting attached devices for control unit. " & ex.Message)
            Return Nothing
        End Try

    End Function

#Region "ScheduledTests_Devices"
    Public Sub addScheduledTests_Devices(ByVal s As ScheduledTests_Devices)

        Try
            'id,scheduledTestID,deviceID
            Dim sqlInsert As OleDbCommand
            Dim o As OleDbConnection = New OleDbConnection(connStr)
            ' All three values are numeric and inlined, in the column order given by the comment
            ' above.
            Dim sqlString As String = "INSERT INTO ScheduledTests_Devices (id,scheduledTestID,deviceID) VALUES  (" & s.getID & ", " & s.getScheduledTestID() & ", " & s.getDeviceID & ")"
            o.Open()
            sqlInsert = New OleDbCommand(sqlString, o)
            sqlInsert.ExecuteNonQuery()
            o.Close()
        Catch ex As Exception
            Console.WriteLine("An error occurred while adding a ScheduledTests_Devices. " & ex.Message)
        End Try

    End Sub

    Public Sub updateScheduledTests_Devices(ByVal s As ScheduledTests_Devices)
        Try
            'scheduledTestID,deviceID
            Dim sqlInsert As OleDbCommand
            Dim o As OleDbConnection = New OleDbConnection(connStr)
            ' Only the link columns change. The id stays as it is.
            Dim sqlString As String = "UPDATE ScheduledTests_Devices SET scheduledTestID = " & s.getScheduledTestID & ", deviceID = " & s.getDeviceID() & " WHERE id=" & s.getID() & ";"
            o.Open()
            sqlInsert = New OleDbCommand(sqlString, o)
            ' An id with no row changes nothing and raises no error.
            sqlInsert.ExecuteNonQuery()
            o.Close()
        Catch ex As Exception
            Console.WriteLine("An error occurred while updating a ScheduledTests_Devices. " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a scheduled test to device link with the same renumbering as deleteUser. Ids must
    ''' match positions in ScheduledTests_DevicesList.scheduledTests_DevicesBindingList.
    ''' </summary>
    Public Sub deleteScheduledTests_Devices(ByVal s As ScheduledTests_Devices)

        Try
            Dim sqlDeleteScheduledTests As OleDbCommand
            Dim o As OleDbConnection = New OleDbConnection(connStr)
            Dim sqlString As String
            Dim sqlStringAfterLast As String
            Dim d As Integer
            o.Open()

            Dim listForResettingSecondTime As ArrayList = New ArrayList()

            ' The count comes from ScheduledTests_DevicesList's cached list, with list position
            ' treated as link id.
            If (ScheduledTests_DevicesList.getScheduledTests_DevicesBindingListCount() - 1 > s.getID()) Then

                d = ScheduledTests_DevicesList.getScheduledTests_DevicesBindingListCount() - 1
                Dim numOfDeletes As Integer = 0


                While (d > s.getID())

                    listForResettingSecondTime.Add(ScheduledTests_DevicesList.scheduledTests_DevicesBindingList.Item(d))

                    sqlString = "DELETE FROM ScheduledTests_Devices WHERE id=" & d & ";"
                    Dim sqlDeleteScheduledTests_DevicesAfterLast As OleDbCommand
                    sqlDeleteScheduledTests_DevicesAfterLast = New OleDbCommand(sqlString, o)
                    sqlDeleteScheduledTests_DevicesAfterLast.ExecuteNonQuery()
                    d -= 1
                    numOfDeletes += 1
                End While
                sqlStringAfterLast = "DELETE FROM ScheduledTests_Devices WHERE id=" & s.getID() & ";"

                sqlDeleteScheduledTests = New OleDbCommand(sqlStringAfterLast, o)
                sqlDeleteScheduledTests.ExecuteNonQuery()

                ' Two seconds, the same as the other link table's delete.
                System.Threading.Thread.Sleep(2000)
                ScheduledTests_DevicesList.refreshScheduledTests_DevicesBindingList()


                While (numOfDeletes >= 1)
                    Dim st_d As ScheduledTests_Devices = CType(listForResettingSecondTime.Item(numOfDeletes - 1), ScheduledTests_Devices)
                    ' ScheduledTests_DevicesList.addScheduledTests_Devices decides the id each
                    ' saved link gets.
                    ScheduledTests_DevicesList.addScheduledTests_Devices(st_d)
                    numOfDeletes -= 1
                End While


            Else
                sqlStringAfterLast = "DELETE FROM ScheduledTests_Devices WHERE id=" & s.getID() & ";"

                sqlDeleteScheduledTests = New OleDbCommand(sqlStringAfterLast, o)
                sqlDeleteScheduledTests.ExecuteNonQuery()

                System.Threading.Thread.Sleep(2000)
                ScheduledTests_DevicesList.refreshScheduledTests_DevicesBindingList()
            End If

            o.Close()

        Catch ex As Exception
            Console.WriteLine("An error occurred while deleting a ScheduledTests_Devices. " & ex.Message)
        End Try
    End Sub
#End Region


#Region "ScheduledTests_ControlUnits"
    Public Sub addScheduledTests_ControlUnits(ByVal s As ScheduledTests_ControlUnits)

        Try
            'id,scheduledTestID,cuID
            Dim sqlInsert As OleDbCommand
            Dim o As OleDbConnection = New OleDbConnection(connStr)
            ' All values are numeric and inlined, in the order id, scheduledTestID, cuID.
            Dim sqlString As String = "INSERT INTO ScheduledTests_ControlUnits (id,scheduledTestID,cuID) VALUES  (" & s.getID & ", " & s.getScheduledTestID() & ", " & s.getCuID & ")"
            o.Open()
            sqlInsert = New OleDbCommand(sqlString, o)
            sqlInsert.ExecuteNonQuery()
            o.Close()
        Catch ex As Exception
            Console.WriteLine("An error occurred while adding a ScheduledTests_ControlUnits. " & ex.Message)
        End Try

    End Sub

    Public Sub updateScheduledTests_ControlUnits(ByVal s As ScheduledTests_ControlUnits)
        Try
            'scheduledTestID,cuID
            Dim sqlInsert As OleDbCommand
            Dim o As OleDbConnection = New OleDbConnection(connStr)
            ' Jet column names are not case-sensitive, so CuID here writes the cuID column.
            Dim sqlString As String = "UPDATE ScheduledTests_ControlUnits SET scheduledTestID = " & s.getScheduledTestID & ", CuID = " & s.getCuID() & " WHERE id=" & s.getID() & ";"
            o.Open()
            sqlInsert = New OleDbCommand(sqlString, o)
            sqlInsert.ExecuteNonQuery()
            o.Close()
        Catch ex As Exception
            Console.WriteLine("An error occurred while updating a ScheduledTests_ControlUnits. " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a scheduled test to control unit link with the same renumbering as deleteUser. Ids
    ''' must match positions in
    ''' ScheduledTests_ControlUnitsList.scheduledTests_ControlUnitsBindingList.
    ''' </summary>
    Public Sub deleteScheduledTests_ControlUnits(ByVal s As ScheduledTests_ControlUnits)
        Try
            Dim sqlDeleteScheduledTests As OleDbCommand
            Dim o As OleDbConnection = New OleDbConnection(connStr)
            Dim sqlString As String
            Dim sqlStringAfterLast As String
            Dim d As Integer
            o.Open()

            Dim listForResettingSecondTime As ArrayList = New ArrayList()

            ' The count comes from ScheduledTests_ControlUnitsList's cached list, with list
            ' position treated as link id.
            If (ScheduledTests_ControlUnitsList.getScheduledTests_ControlUnitsBindingListCount() - 1 > s.getID()) Then

                d = ScheduledTests_ControlUnitsList.getScheduledTests_ControlUnitsBindingListCount() - 1
                Dim numOfDeletes As Integer = 0


                While (d > s.getID())

                    ' The saved link keeps its scheduledTestID and cuID, so the re-add restores
                    ' both.
                    listForResettingSecondTime.Add(ScheduledTests_ControlUnitsList.scheduledTests_ControlUnitsBindingList.Item(d))

                    sqlString = "DELETE FROM ScheduledTests_ControlUnits WHERE id=" & d & ";"
                    Dim sqlDeleteScheduledTests_ControlUnitsAfterLast As OleDbCommand
                    sqlDeleteScheduledTests_ControlUnitsAfterLast = New OleDbCommand(sqlString, o)
                    sqlDeleteScheduledTests_ControlUnitsAfterLast.ExecuteNonQuery()
                    d -= 1
                    numOfDeletes += 1
                End While
                sqlStringAfterLast = "DELETE FROM ScheduledTests_ControlUnits WHERE id=" & s.getID() & ";"

                sqlDeleteScheduledTests = New OleDbCommand(sqlStringAfterLast, o)
                sqlDeleteScheduledTests.ExecuteNonQuery()

                System.Threading.Thread.Sleep(2000)
                ScheduledTests_ControlUnitsList.refreshScheduledTests_ControlUnitsBindingList()


                While (numOfDeletes >= 1)
                    Dim st_cu As ScheduledTests_ControlUnits = CType(listForResettingSecondTime.Item(numOfDeletes - 1), ScheduledTests_ControlUnits)
                    ' ScheduledTests_ControlUnitsList.addScheduledTests_ControlUnits decides the
                    ' id each saved link gets.
                    ScheduledTests_ControlUnitsList.addScheduledTests_ControlUnits(st_cu)
                    numOfDeletes -= 1
                End While


            Else
                sqlStringAfterLast = "DELETE FROM ScheduledTests_ControlUnits WHERE id=" & s.getID() & ";"

                sqlDeleteScheduledTests = New OleDbCommand(sqlStringAfterLast, o)
                sqlDeleteScheduledTests.ExecuteNonQuery()

                System.Threading.Thread.Sleep(2000)
                ScheduledTests_ControlUnitsList.refreshScheduledTests_ControlUnitsBindingList()
            End If

            o.Close()

        Catch ex As Exception
            Console.WriteLine("An error occurred while deleting a ScheduledTests_ControlUnits. " & ex.Message)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Returns Nothing on failure, while getControlUnitsForScheduledTest returns an empty list.
    ''' Callers have to handle both.
    ''' </summary>
    Public Function getDevicesForScheduledTest(scheduledTestID As Integer) As BindingList(Of Device)
        Try
            ' The join through ScheduledTests means links whose test row has been deleted return
            ' no devices. Devices with status -1 are still included.
            Dim sqlQueryDevices = "SELECT Devices.id, Devices.devName, Devices.type, Devices.status, Devices.batteryLevel, Devices.batteryChanged, Devices.locationDesc, Devices.imgPath, Devices.commDate " & _
                "from Devices, ScheduledTests_Devices, ScheduledTests where Devices.id = ScheduledTests_Devices.deviceID and ScheduledTests_Devices.scheduledTestID = ScheduledTests.id " & _
                " and  ScheduledTests.id = " & scheduledTestID
            Dim daDevices As New OleDbDataAdapter(sqlQueryDevices, connStr)
            Dim dtDeviceListTable = New DataTable
            daDevices.Fill(dtDeviceListTable)
            Dim devicesBindingList As New BindingList(Of Device)
            Dim d As Device
            For i As Integer = 0 To dtDeviceListTable.Rows.Count - 1
                d = New Device(CInt(dtDeviceListTable.Rows(i).Item("id")), CStr(dtDeviceListTable.Rows(i).Item("devName")), CInt(dtDeviceListTable.Rows(i).Item("type")), CInt(dtDeviceListTable.Rows(i).Item("status")), _
                     CInt(dtDeviceListTable.Rows(i).Item("batteryLevel")), _
                      CDate(dtDeviceListTable.Rows(i).Item("batteryChanged")), _
                      CStr(dtDeviceListTable.Rows(i).Item("locationDesc")), CStr(dtDeviceListTable.Rows(i).Item("imgPath")), _
                      CDate(dtDeviceListTable.Rows(i).Item("commDate")))
                devicesBindingList.Add(d)
            Next
            ' A test with no linked devices gives an empty list, which is different from the
            ' Nothing returned on failure.
            Return devicesBindingList
        Catch ex As Exception
            Console.WriteLine("Error getting devices for scheduled test. " & ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' A failure and a test with no units both give an empty list.
    ''' </summary>
    Public Function getControlUnitsForScheduledTest(scheduledTestID As Integer) As BindingList(Of ControlUnit)
        Try
            ' The columns are listed in ControlUnit constructor order: id, name, status,
            ' attachedDevicesCount.
            Dim sqlQueryControlUnits = "SELECT ControlUnits.id, ControlUnits.name, ControlUnits.status, ControlUnits.attachedDevicesCount " & _
                "from  ControlUnits, ScheduledTests_ControlUnits, ScheduledTests where ControlUnits.id = ScheduledTests_ControlUnits.cuID and ScheduledTests_ControlUnits.scheduledTestID = ScheduledTests.id " & _
                " and  ScheduledTests.id = " & scheduledTestID
            Dim daControlUnits As New OleDbDataAdapter(sqlQueryControlUnits, connStr)
            Dim dtControlUnitsListTable = New DataTable
            daControlUnits.Fill(dtControlUnitsListTable)
            Dim controlUnitsBindingList As New BindingList(Of ControlUnit)
            Dim c As ControlUnit
            For i As Integer = 0 To dtControlUnitsListTable.Rows.Count - 1
                c = New ControlUnit(CInt(dtControlUnitsListTable.Rows(i).Item("id")), CStr(dtControlUnitsListTable.Rows(i).Item("name")), CInt(dtControlUnitsListTable.Rows(i).Item("status")), CInt(dtControlUnitsListTable.Rows(i).Item("attachedDevicesCount")))

                controlUnitsBindingList.Add(c)
            Next
            Return controlUnitsBindingList
        Catch ex As Exception
            Console.WriteLine("Error getting control unit devices for st. " & ex.Message)
            Return (New BindingList(Of ControlUnit))
        End Try
    End Function


    Public Function getScheduledTests_ControlUnitsForScheduledTest(scheduledTestID As Integer) As BindingList(Of ScheduledTests_ControlUnits)
        Try


            ' There is no join here, so link rows come back even when the unit or test they name
            ' no longer exists.
            Dim sqlQueryScheduledTests_ControlUnits = "SELECT * from ScheduledTests_ControlUnits where scheduledTestID = " & scheduledTestID
            Dim daS_CU As New OleDbDataAdapter(sqlQueryScheduledTests_ControlUnits, connStr)
            Dim dtS_CU = New DataTable
            daS_CU.Fill(dtS_CU)
            Dim s_CU_BindingList As New BindingList(Of ScheduledTests_ControlUnits)
            Dim d As ScheduledTests_ControlUnits
            For i As Integer = 0 To dtS_CU.Rows.Count - 1
                ' DataRow lookup falls back to a case-insensitive match, so "cuid" finds the cuID
                ' column.
                d = New ScheduledTests_ControlUnits(CInt(dtS_CU.Rows(i).Item("id")), CInt(dtS_CU.Rows(i).Item("scheduledTestID")), CInt(dtS_CU.Rows(i).Item("cuid")))
                s_CU_BindingList.Add(d)
            Next
            Return s_CU_BindingList
        Catch ex As Exception
            Console.WriteLine("Error getting ScheduledTests_ControlUnits for scheduledTest. " & ex.Message)
            Return (New BindingList(Of ScheduledTests_ControlUnits))
        End Try
    End Function

    Public Function getScheduledTests_DevicesForScheduledTest(scheduledTestID As Integer) As BindingList(Of ScheduledTests_Devices)
        Try

            ' As with the control unit links, link rows are returned without checking that the
            ' device or test still exists.
            Dim sqlQueryScheduledTests_Devices = "SELECT * from ScheduledTests_Devices where scheduledTestID = " & scheduledTestID
            Dim daS_Dev As New OleDbDataAdapter(sqlQueryScheduledTests_Devices, connStr)
            Dim dtS_Dev = New DataTable
            daS_Dev.Fill(dtS_Dev)
            Dim s_Dev_BindingList As New BindingList(Of ScheduledTests_Devices)
            Dim d As ScheduledTests_Devices
            For i As Integer = 0 To dtS_Dev.Rows.Count - 1
                d = New ScheduledTests_Devices(CInt(dtS_Dev.Rows(i).Item("id")), CInt(dtS_Dev.Rows(i).Item("scheduledTestID")), CInt(dtS_Dev.Rows(i).Item("deviceID")))
                s_Dev_BindingList.Add(d)
            Next
            Return s_Dev_BindingList
        Catch ex As Exception
            Console.WriteLine("Error getting ScheduledTests_Devices for scheduledTest. " & ex.Message)
            Return (New BindingList(Of ScheduledTests_Devices))
        End Try

    End Function

    ''' <summary>
    ''' The link is checked in the database, but the Device is taken from DevicesList at index
    ''' deviceID, which assumes each device's id equals its list position. With no link, a new
    ''' Device is returned, not Nothing.
    ''' </summary>
    Public Function getSingleDeviceForScheduledTestByDevID(deviceID As Integer, scheduledTestID As Integer) As Device
        Try
            ' Any matching row counts as a link. Only the row count is checked, so duplicate links
            ' make no difference.
            Dim sqlQueryScheduledTests_Devices = "SELECT * from ScheduledTests_Devices where scheduledTestID = " & scheduledTestID & " And  deviceID = " & deviceID
            Dim daS_Dev As New OleDbDataAdapter(sqlQueryScheduledTests_Devices, connStr)
            Dim dtS_Dev = New DataTable
            daS_Dev.Fill(dtS_Dev)
            If (dtS_Dev.Rows.Count > 0) Then
                ' An index past the end of DevicesList.deviceBindingList throws, and the handler
                ' turns that into a new Device as well.
                Dim d As Device = DevicesList.deviceBindingList.Item(deviceID)
                Return d
            Else
                ' Throwing here routes the not-linked case into the same handler, so it is logged
                ' and a new Device is returned.
                Throw New Exception("no device in this test")
            End If

        Catch ex As Exception
            Console.WriteLine("Error getting Device for scheduledTest. " & ex.Message)
            Return (New Device)
        End Try

    End Function

    ''' <summary>
    ''' No return type is declared, so the result is an Object holding a Boolean. There is no
    ''' handler, so a database error reaches the caller.
    ''' </summary>
    Public Function isControlUnitInThisTest(CuID As Integer, scheduledTestID As Integer)
        Dim sqlQueryScheduledTests_ControlUnits = "SELECT * from ScheduledTests_ControlUnits where scheduledTestID = " & scheduledTestID & " And  cuID = " & CuID
        Dim daS_CU As New OleDbDataAdapter(sqlQueryScheduledTests_ControlUnits, connStr)
        Dim dtS_CU = New DataTable
        ' A failed Fill throws straight out of this function, since it has no handler.
        daS_CU.Fill(dtS_CU)
        ' One or more matching rows mean the unit is in the test.
        If (dtS_CU.Rows.Count > 0) Then
            Return True
        Else : Return False
        End If
    End Function

    ''' <summary>
    ''' A database error returns False, the same as a device not linked to the test.
    ''' </summary>
    Public Function isDeviceInThisTest(DeviceID As Integer, scheduledTestID As Integer)
        Try
            Dim sqlQueryScheduledTests_Devices = "SELECT * from ScheduledTests_Devices where scheduledTestID = " & scheduledTestID & " And  deviceID = " & DeviceID
            Dim daS_Dev As New OleDbDataAdapter(sqlQueryScheduledTests_Devices, connStr)
            Dim dtS_Dev = New DataTable
            daS_Dev.Fill(dtS_Dev)
            ' One or more matching rows mean the device is in the test.
            If (dtS_Dev.Rows.Count > 0) Then
                Return True
            Else : Return False
            End If

        Catch ex As Exception
            Console.WriteLine("Error getting Device for scheduledTest. " & ex.Message)
            Return (False)
        End Try

    End Function

    ''' <summary>
    ''' Runs the text exactly as given. Failures are only logged.
    ''' </summary>
    Public Sub executeSqlNonQuery(str As String)
        Try
            Dim sqlComm As OleDbCommand
            Dim o As OleDbConnection = New OleDbConnection(connStr)

            o.Open()
            ' The text goes to the provider unchanged, so any values in it must already be written
            ' the way Jet SQL expects.
            sqlComm = New OleDbCommand(str, o)
            sqlComm.ExecuteNonQuery()
            o.Close()
        Catch ex As Exception
            Console.WriteLine("An error occurred while executing non-query sql. " & ex.Message)
        End Try
    End Sub

    Public Sub executeOleDBCommand(o As OleDbCommand)
        Try

            Dim conn As OleDbConnection = New OleDbConnection(connStr)
            conn.Open()
            ' Any connection the command had is replaced by a fresh one. Parameters already added
            ' stay on the command and bind by position. After Close, the command still refers to
            ' this closed connection.
            o.Connection = conn
            o.ExecuteNonQuery()
            conn.Close()
        Catch ex As Exception
            Console.WriteLine("An error occurred while executing oleDBCommand. " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The loop keeps only the last row. A device linked to several units gives whichever unit was
    ''' read last. With no link, c is never set and Nothing is returned.
    ''' </summary>
    Public Function getControlUnitForDevice(devid As Integer) As ControlUnit
        Try

            ' The join through Devices means a link to a device row that no longer exists returns
            ' no unit. A device with status -1 still matches.
            Dim sqlQueryControlUnits = "SELECT ControlUnits.id, ControlUnits.name, ControlUnits.status, ControlUnits.attachedDevicesCount " & _
                        "from ControlUnits, ControlUnits_Devices, Devices where ControlUnits.id = ControlUnits_Devices.cuID and ControlUnits_Devices.devid = Devices.id " & _
                        " and  Devices.id = " & devid
            Dim daControlUnits As New OleDbDataAdapter(sqlQueryControlUnits, connStr)
            Dim dtControlUnitsListTable = New DataTable
            daControlUnits.Fill(dtControlUnitsListTable)

            Dim c As ControlUnit
            For i As Integer = 0 To dtControlUnitsListTable.Rows.Count - 1
                c = New ControlUnit(CInt(dtControlUnitsListTable.Rows(i).Item("id")), CStr(dtControlUnitsListTable.Rows(i).Item("name")), CInt(dtControlUnitsListTable.Rows(i).Item("status")), CInt(dtControlUnitsListTable.Rows(i).Item("attachedDevicesCount")))

            Next
            Return c

        Catch ex As Exception
            Console.WriteLine("Error getting control unit for device. " & ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' As in getControlUnitForDevice, only the last matching link is kept, and Nothing is returned
    ''' when the device has no link.
    ''' </summary>
    Public Function getControlUnits_DevicesForDevice(devid As Integer) As ControlUnit_Devices
        Try

            ' The join to ControlUnits drops links whose unit row has been deleted, and the join
            ' to Devices drops links to missing device rows.
            Dim sqlQueryControlUnits_Devices = "SELECT ControlUnits_Devices.id, ControlUnits_Devices.cuid, ControlUnits_Devices.devid " & _
                        "from ControlUnits_Devices, ControlUnits, Devices where ControlUnits.id = ControlUnits_Devices.cuID and ControlUnits_Devices.devid = Devices.id " & _
                        " and  Devices.id = " & devid
            Dim daControlUnits_Devices As New OleDbDataAdapter(sqlQueryControlUnits_Devices, connStr)
            Dim dtControlUnits_DevicesListTable = New DataTable
            daControlUnits_Devices.Fill(dtControlUnits_DevicesListTable)

            Dim cud As ControlUnit_Devices
            For i As Integer = 0 To dtControlUnits_DevicesListTable.Rows.Count - 1
                ' The query returns cuid and devid. DataRow lookup ignores case, so "cuID" and
                ' "devID" still resolve.
                cud = New ControlUnit_Devices(CInt(dtControlUnits_DevicesListTable.Rows(i).Item("id")), CInt(dtControlUnits_DevicesListTable.Rows(i).Item("cuID")), CInt(dtControlUnits_DevicesListTable.Rows(i).Item("devID")))

            Next
            Return cud

        Catch ex As Exception
            Console.WriteLine("Error getting control unit devices for device. " & ex.Message)
            Return Nothing
        End Try
    End Function

End Module
