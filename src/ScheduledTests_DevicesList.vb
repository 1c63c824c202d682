''' <summary>
''' Mirrors the ScheduledTests_Devices rows from DataBase in a shared list ordered by id, filled
''' once by the module's constructor. Adds, updates and deletes go to DataBase first, and then the
''' list is reloaded and resorted in full. The two sort functions copy the list into an ArrayList,
''' sort it with a private comparer and copy it back. Errors are written to the console and not
''' passed on.
''' </summary>
Module ScheduledTests_DevicesList

    Public scheduledTests_DevicesBindingList As New System.ComponentModel.BindingList(Of ScheduledTests_Devices)

    Sub New()
        scheduledTests_DevicesBindingList = DataBase.getScheduledTests_DevicesBindingList()
        ' This reorder reads the field just loaded, so the two lines must stay in this order.
        scheduledTests_DevicesBindingList = getScheduledTests_DevicesBindingListSortedByID()
    End Sub

    Function getScheduledTests_DevicesBindingList() As System.ComponentModel.BindingList(Of ScheduledTests_Devices)
        Return scheduledTests_DevicesBindingList
    End Function

    'Returns a scheduledTests_Devices with matching id
    Function getScheduledTests_Devices(id As Integer) As ScheduledTests_Devices
        Try
            Dim bl As New System.ComponentModel.BindingList(Of ScheduledTests_Devices)
            bl = getScheduledTests_DevicesBindingListSortedByID()
            ' The id is used as a list position. It finds the right entry only while ids run 0 to
            ' n-1 without gaps, and an out-of-range id ends in the Catch.
            Return bl(id)
        Catch ex As Exception
            Console.Write("error in getScheduledTests_Devices(" & id & ").")
            ' Callers must check for Nothing, since the error is only printed.
            Return Nothing
        End Try
    End Function

    Function getScheduledTests_DevicesBindingListCount() As Integer
        Return scheduledTests_DevicesBindingList.Count
    End Function

    Sub addScheduledTests_Devices(s As ScheduledTests_Devices)
        ' The count is used as the next id, e.g. a list of 4 entries gives id 4.
        Dim newindex As Integer = getScheduledTests_DevicesBindingListCount()

        s.setID(newindex)

        Try
            DataBase.addScheduledTests_Devices(s)
            ' If the database call throws, this reload is skipped and the list stays as before.
            refreshScheduledTests_DevicesBindingList()
        Catch ex As Exception
            Console.WriteLine("error adding ScheduledTests_Devices: " & ex.Message)
        End Try
    End Sub

    Sub updateScheduledTests_Devices(s As ScheduledTests_Devices)
        Try
            DataBase.updateScheduledTests_Devices(s)
            refreshScheduledTests_DevicesBindingList()
        Catch ex As Exception
            Console.WriteLine("error updating ScheduledTests_Devices: " & ex.Message)
        End Try
    End Sub

    Sub deleteScheduledTests_Devices(s As ScheduledTests_Devices)
        ' An empty list skips the delete entirely.
        If scheduledTests_DevicesBindingList.Count > 0 Then
            Try
                DataBase.deleteScheduledTests_Devices(s)
                refreshScheduledTests_DevicesBindingList()
            Catch ex As Exception
                Console.WriteLine("error deleting ScheduledTests_Devices: " & ex.Message)
            End Try
        End If
    End Sub

    'Uses the database to update the scheduledTests_DevicesBindingList
    Sub refreshScheduledTests_DevicesBindingList()
        ' The fresh empty list is overwritten by the reload, and the field is then resorted so
        ' lookups by id keep working.
        scheduledTests_DevicesBindingList = New System.ComponentModel.BindingList(Of ScheduledTests_Devices)
        scheduledTests_DevicesBindingList = DataBase.getScheduledTests_DevicesBindingList()
        scheduledTests_DevicesBindingList = getScheduledTests_DevicesBindingListSortedByID()
    End Sub

    Function getScheduledTests_DevicesBindingListSortedByID() As System.ComponentModel.BindingList(Of ScheduledTests_Devices)
        Dim al As New ArrayList  'create a temporary arraylist
        Dim blst As New System.ComponentModel.BindingList(Of ScheduledTests_Devices)
        'add each element of the list to the arraylist al
        For Each st As ScheduledTests_Devices In scheduledTests_DevicesBindingList
            al.Add(st)
        Next

        ' Sorting happens on a copy, so the field's own order is untouched until the caller
        ' assigns the result.
        al.Sort(New sortScheduledTests_DevicesIDAscendingHelper())

        'add each element back into blst
        For Each st As ScheduledTests_Devices In al
            blst.Add(st)
        Next

        Return blst

    End Function

    ''' <summary>
    ''' Gives a separate copy sorted by device id. ArrayList.Sort is unstable, so entries sharing a
    ''' device id keep no fixed order.
    ''' </summary>
    Function getScheduledTests_DevicesBindingListSortedByDeviceID() As System.ComponentModel.BindingList(Of ScheduledTests_Devices)
        Dim al As New ArrayList  'create a temporary arraylist
        Dim blst As New System.ComponentModel.BindingList(Of ScheduledTests_Devices)
        'add each element of the list to the arraylist al
        For Each st As ScheduledTests_Devices In scheduledTests_DevicesBindingList
            al.Add(st)
        Next

        al.Sort(New sortScheduledTests_DevicesDeviceIDAscendingHelper())

        'add each element back into blst
        For Each st As ScheduledTests_Devices In al
            blst.Add(st)
        Next

        Return blst

    End Function

    'Used to sort al using al.sort(new sortScheduledTests_DevicesIDAscendingHelper)
    'compares the IDs of the entries in the arraylist
    Private Class sortScheduledTests_DevicesIDAscendingHelper
        Implements IComparer
        Function Compare(ByVal a As Object, ByVal b As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim t1 As ScheduledTests_Devices = CType(a, ScheduledTests_Devices)
            Dim t2 As ScheduledTests_Devices = CType(b, ScheduledTests_Devices)
            ' Explicit comparisons give 1, -1 or 0 without subtraction, so extreme ids cannot
            ' overflow; ids 1 and 4 give -1.
            If t1.getID > t2.getID Then
                Return 1
            ElseIf t1.getID < t2.getID Then
                Return -1
            Else
                Return 0
            End If
        End Function
    End Class

    'Used to sort al using al.sort(new sortScheduledTests_DevicesDeviceIDAscendingHelper)
    'compares the device IDs of the entries in the arraylist
    Private Class sortScheduledTests_DevicesDeviceIDAscendingHelper
        Implements IComparer
        Function Compare(ByVal a As Object, ByVal b As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim t1 As ScheduledTests_Devices = CType(a, ScheduledTests_Devices)
            Dim t2 As ScheduledTests_Devices = CType(b, ScheduledTests_Devices)
            ' This compares device ids the same way; an item that is not a ScheduledTests_Devices
            ' would make CType throw InvalidCastException.
            If t1.getDeviceID > t2.getDeviceID Then
                Return 1
            ElseIf t1.getDeviceID < t2.getDeviceID Then
                Return -1
            Else
                Return 0
            End If
        End Function
    End Class
End Module
