' Keeps a module-wide cache of control-unit/device link records loaded from DataBase, and sends
' each add, update and delete through DataBase before reloading that cache. Lookups by position
' use a copy sorted by record id, and a copy sorted by control unit id is also available. Both
' sorts copy the records into an ArrayList, sort them with a private IComparer and copy them into
' a new BindingList, so the cached list itself is never reordered. A reload assigns a new list
' object instead of editing the old one, so a caller still holding the earlier reference keeps the
' old rows.
Imports System.ComponentModel
Module ControlUnits_DevicesList

    ''' <summary>
    ''' Starts as an empty list so the field is never Nothing before the module constructor puts the
    ''' database rows in its place.
    ''' </summary>
    Public controlUnits_DevicesBindingList As BindingList(Of ControlUnit_Devices) = New BindingList(Of ControlUnit_Devices)()

    Sub New()
        controlUnits_DevicesBindingList = DataBase.getControlUnits_DevicesBindingList()
    End Sub

    Public Sub addControlUnit_Devices(ByVal cud As ControlUnit_Devices)

        ' Set the ID (index) of the Device to be arranged in the list
        Dim IDAsNumID As Integer = getControlUnit_DevicesBindingListCount()
        ' The count is read before the insert, so with three records loaded the new one gets id 3.
        ' That is the index getControlUnit_Devices will find it at after the reload and sort, as
        ' long as the existing ids are exactly 0 through 2.
        cud.setID(IDAsNumID)

        ' Insert into DB and refresh data
        Try
            ' If the insert throws, the reload is skipped and the error is only written to the
            ' console. The caller sees no exception and the cache stays as it was.
            DataBase.addControlUnit_Devices(cud)
            refreshControlUnits_DevicesBindingList()
        Catch ex As Exception
            Console.WriteLine("error adding ControlUnit_Devices: " + ex.Message)
        End Try
    End Sub

    Public Function getControlUnit_Devices(ByVal id As Integer) As ControlUnit_Devices
        Dim cud As ControlUnit_Devices
        Try
            ' create a binding list
            Dim bindingList As New BindingList(Of ControlUnit_Devices)
            ' assign bindingList the list sorted by id
            bindingList = getControlUnit_DevicesBindingListSortedByID()

            ' id is a position in the id-sorted copy and is not matched against getID. An
            ' out-of-range id throws, the error is caught and logged, and Nothing is returned, so
            ' callers have to check for Nothing.
            cud = bindingList(id)
        Catch ex As Exception
            Console.Write("error in getControlUnit_Devices(" & id & "). " & ex.Message)
            Return Nothing
        End Try
        Return cud

    End Function
    Public Sub updateControlUnit_Devices(ByVal cud As ControlUnit_Devices)
        Try
            ' Failures are handled the same way as in add: they are logged, the reload is skipped,
            ' and nothing is raised to the caller.
            DataBase.updateControlUnit_Devices(cud)
            refreshControlUnits_DevicesBindingList()
        Catch ex As Exception
            Console.WriteLine("error updating ControlUnit_Devices: " + ex.Message)
        End Try
    End Sub
    Public Sub deleteControlUnit_Devices(ByVal cud As ControlUnit_Devices)
        ' With an empty cache the database delete is never attempted, even if the row still exists
        ' in the table.
        If controlUnits_DevicesBindingList.Count > 0 Then
            Try
                DataBase.deleteControlUnit_Devices(cud)
                refreshControlUnits_DevicesBindingList()
            Catch ex As Exception
                Console.WriteLine("error deleting ControlUnit_Devices: " + ex.Message)
            End Try
        End If
        ' Nothing to delete if list is zero (no devices)

    End Sub

    Public Function getControlUnit_DevicesBindingListSortedByID() As BindingList(Of ControlUnit_Devices)
        Dim arrayListL As New ArrayList
        For Each cud As ControlUnit_Devices In controlUnits_DevicesBindingList
            arrayListL.Add(cud)
        Next
        ' ArrayList.Sort is not stable, so records that share an id can come out in either order.
        arrayListL.Sort(New sortIDAscendingHelper())

        Dim bindingListL As New BindingList(Of ControlUnit_Devices)
        For Each cud As ControlUnit_Devices In arrayListL
            bindingListL.Add(cud)
        Next
        Return bindingListL
    End Function

    ''' <summary>
    ''' With no As clause the return type is Object. The count is converted back where it is
    ''' assigned to an Integer, as in addControlUnit_Devices.
    ''' </summary>
    Public Function getControlUnit_DevicesBindingListCount()
        Return controlUnits_DevicesBindingList.Count
    End Function

    Private Class sortIDAscendingHelper
        Implements IComparer
        Public Function Compare(ByVal a As Object, ByVal b As Object) As Integer Implements IComparer.Compare

            ' convert the input objects into control_units_devices objects
            Dim cuda As ControlUnit_Devices = CType(a, ControlUnit_Devices)
            Dim cudb As ControlUnit_Devices = CType(b, ControlUnit_Devices)

            ' Returns 1, -1 or 0 from the record ids alone. A list element that is not a
            ' ControlUnit_Devices makes the CType above throw.
            If (cuda.getID() > cudb.getID()) Then
                Return 1
            ElseIf (cuda.getID() < cudb.getID()) Then
                Return -1
            Else ' else cuda.getID() = cudb.getID()
                Return 0
            End If
        End Function
    End Class
    ''' <summary>
    ''' Groups link records by control unit. For example, cuIDs 2, 0, 2 come out as 0, 2, 2, and the
    ''' two cuID-2 records can appear in either order because the sort is unstable.
    ''' </summary>
    Public Function getControlUnit_DevicesBindingListSortedByCuID() As BindingList(Of ControlUnit_Devices)
        Dim arrayListL As New ArrayList
        For Each cud As ControlUnit_Devices In controlUnits_DevicesBindingList
            arrayListL.Add(cud)
        Next
        arrayListL.Sort(New sortCuIDAscendingHelper())

        Dim bindingListL As New BindingList(Of ControlUnit_Devices)
        For Each cud As ControlUnit_Devices In arrayListL
            bindingListL.Add(cud)
        Next
        Return bindingListL
    End Function

    ' should be called after every update to the database that reflects a change to the table control_units_devices
    Public Sub refreshControlUnits_DevicesBindingList()

        ' This empty list is replaced right away by the next assignment; the database reload is
        ' the step that matters.
        controlUnits_DevicesBindingList = New BindingList(Of ControlUnit_Devices)()
        controlUnits_DevicesBindingList = DataBase.getControlUnits_DevicesBindingList()

    End Sub
    Private Class sortCuIDAscendingHelper
        Implements IComparer
        Public Function Compare(ByVal a As Object, ByVal b As Object) As Integer Implements IComparer.Compare

            ' convert the input objects into control_units_devices objects
            Dim cuda As ControlUnit_Devices = CType(a, ControlUnit_Devices)
            Dim cudb As ControlUnit_Devices = CType(b, ControlUnit_Devices)

            ' Compares cuID only, so two records for the same control unit always return 0,
            ' whatever their ids.
            If (cuda.getCuID() > cudb.getCuID()) Then
                Return 1
            ElseIf (cuda.getCuID() < cudb.getCuID()) Then
                Return -1
            Else ' else cuda.getCuID = cudb.getCuID()
                Return 0
            End If
        End Function
    End Class
End Module
