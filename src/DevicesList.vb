' Keeps one module-wide BindingList of devices, loaded from DataBase and held in ascending id
' order, for the UI to bind to. Add, update and delete go through DataBase first and then reload
' this list together with the control-unit and link lists, so all three stay in step with the
' store. Adding a device also writes a control-unit link row and raises that unit's
' attached-device count. New ids are the current list count, so lookups by id rely on ids running
' from 0 without gaps.
Imports System
Imports System.Collections
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.String

Module DevicesList
    ''' <summary>
    ''' Every refresh replaces this with a new instance, so a control bound to an earlier instance
    ''' keeps showing the old contents until it is bound again through getdeviceBindingList.
    ''' </summary>
    Public deviceBindingList As New BindingList(Of Device)
    'this bindinglist is used for the ui datagridviews and comboboxes, etc.

    'constructor
    Sub New()
        deviceBindingList = DataBase.getDevicesBindingList
        deviceBindingList = getdeviceBindingListSortedByDeviceID()
    End Sub

    Function getdeviceBindingList()
        Return deviceBindingList
    End Function
    ''' <summary>
    ''' The new id is the current count, e.g. devices 0, 1 and 2 give id 3. A DataBase failure is
    ''' logged and rethrown, so no link row is written and the unit's count is not raised; the count
    ''' goes up by one and is saved through ControlUnitList.updateControlUnit only after the link is
    ''' added.
    ''' </summary>
    Sub addDevice(ByVal d As Device, ByVal cu As ControlUnit)
        'add to database layer
        'get its new id

        Dim newid As Integer = getDeviceBindingListCount()
        'set devices id
        d.setID(newid)
        'add to database
        Try
            DataBase.addDevice(d)
            ' refresh bindinglist so devices ui shows updated list
            refreshDevicesBindingList()
            ControlUnitList.refreshControlUnitsBindingList()
            ControlUnits_DevicesList.refreshControlUnits_DevicesBindingList()


        Catch ex As Exception
            Console.WriteLine("error adding device: " + ex.Message)
            Throw
        End Try

        'add to linking table so we know what controlunit an device belongs to
        'add controlunit_device to table
        Dim newcontrolunit_device As ControlUnit_Devices = New ControlUnit_Devices(0, cu.getID, d.getID)
        ControlUnits_DevicesList.addControlUnit_Devices(newcontrolunit_device)

        'update control unit helper data of its devices
        Dim chnumdevs As Integer = cu.getAttachedDeviceCount()
        chnumdevs = chnumdevs + 1
        cu.setAttachedDeviceCount(chnumdevs)
        ControlUnitList.updateControlUnit(cu)

    End Sub
    ''' <summary>
    ''' Takes the item at position deviceid of a freshly id-sorted copy, which is the device with
    ''' that id only when ids start at 0 with no gaps; an out-of-range index is caught, logged and
    ''' turned into Nothing.
    ''' </summary>
    Function getDevice(ByVal deviceid As Integer) As Device
        Dim tmpDevice As Device
        Try
            Dim bDList As BindingList(Of Device) = New BindingList(Of Device)
            bDList = getdeviceBindingListSortedByDeviceID()
            tmpDevice = bDList.Item(deviceid)
        Catch ex As Exception
            Console.Write("error in getDevice(" & deviceid & "). Check if there is a device with that id in database. Check that the devices' values in the database are not null. Check that the database 'Devices' table 'id' column begins with 0 and has no missing numbers (ie: 1, 2, 3, 4, 5, 6, 7, 8, 9, etc))")
            Return Nothing
        End Try
        Return tmpDevice
    End Function
    ''' <summary>
    ''' Unlike addDevice, a failure here is only logged and not passed to the caller, and the lists
    ''' are then not reloaded.
    ''' </summary>
    Sub updateDevice(ByVal d As Device)
        ' try to update device
        Try
            DataBase.updateDevice(d)
            ' refresh bindinglist so devices ui shows updated list
            refreshDevicesBindingList()
            ControlUnitList.refreshControlUnitsBindingList()
            ControlUnits_DevicesList.refreshControlUnits_DevicesBindingList()

        Catch ex As Exception
            Console.WriteLine("error updating device: " + ex.Message)
        End Try
    End Sub

    Sub deleteDevice(ByVal d As Device)
        ' With an empty list nothing is deleted and nothing is logged; failures are logged and
        ' swallowed.
        If deviceBindingList.Count > 0 Then
            ' delete device from database layer 
            Try
                DataBase.deleteDevice(d)
                ' refresh bindinglist so devices ui shows updated list
                refreshDevicesBindingList()
                ControlUnitList.refreshControlUnitsBindingList()
                ControlUnits_DevicesList.refreshControlUnits_DevicesBindingList()

            Catch ex As Exception
                Console.WriteLine("error deleting device: " + ex.Message)
            End Try
        End If
    End Sub
    Sub refreshDevicesBindingList()

        deviceBindingList = New BindingList(Of Device)
        deviceBindingList = DataBase.getDevicesBindingList
        deviceBindingList = getdeviceBindingListSortedByDeviceID()

    End Sub
    ''' <summary>
    ''' Orders devices by ascending getDevType; ArrayList.Sort is not stable, so devices of equal
    ''' type can come out in any order.
    ''' </summary>
    Private Class sortDevTypeAscendingHelper
        Implements IComparer
        Public Function Compare(ByVal a As Object, ByVal b As Object) As Integer Implements IComparer.Compare
            Dim d1 As Device = CType(a, Device)
            Dim d2 As Device = CType(b, Device)
            If d1.getDevType > d2.getDevType Then
                Return 1
            ElseIf d1.getDevType < d2.getDevType Then
                Return -1
            Else
                Return 0
            End If
        End Function
    End Class
    Private Class sortDevIDAscendingHelper
        Implements IComparer
        Public Function Compare(ByVal a As Object, ByVal b As Object) As Integer Implements IComparer.Compare
            Dim d1 As Device = CType(a, Device)
            Dim d2 As Device = CType(b, Device)
            If d1.getID > d2.getID Then
                Return 1
            ElseIf d1.getID < d2.getID Then
                Return -1
            Else
                Return 0
            End If
        End Function
    End Class


    ''' <summary>
    ''' Copies into an ArrayList so the IComparer can be used, sorts by type and copies into a new
    ''' BindingList; deviceBindingList keeps its own order.
    ''' </summary>
    Function getdeviceArrayListListSortedByDeviceType() As BindingList(Of Device)
        Dim d As Device
        Dim tmpArrayList As New ArrayList
        Dim tmpBindingList As New BindingList(Of Device)

        For Each d In deviceBindingList
            tmpArrayList.Add(d)
        Next

        tmpArrayList.Sort(New sortDevTypeAscendingHelper)
        For Each d In tmpArrayList
            tmpBindingList.Add(d)
        Next
        Return tmpBindingList
    End Function
    ''' <summary>
    ''' Same copy, sort and copy steps ordered by id; refreshDevicesBindingList assigns its result
    ''' back to deviceBindingList, and getDevice indexes into it.
    ''' </summary>
    Function getdeviceBindingListSortedByDeviceID() As BindingList(Of Device)
        Dim d As Device
        Dim tmpArrayList As New ArrayList
        Dim tmpBindingList As New BindingList(Of Device)

        For Each d In deviceBindingList
            tmpArrayList.Add(d)
        Next

        tmpArrayList.Sort(New sortDevIDAscendingHelper)
        For Each d In tmpArrayList
            tmpBindingList.Add(d)
        Next
        Return tmpBindingList
    End Function

    Function getDeviceBindingListCount()
        Return deviceBindingList.Count
    End Function
End Module
