''' <summary>
''' Keeps an in-memory copy of the ScheduledTests_ControlUnits rows, loaded from DataBase when the
''' module is first used and ordered by id. Each add, update or delete writes through DataBase first
''' and then reloads and resorts the whole list, so the shared list reflects the last reload.
''' Lookups by id rely on ids running 0, 1, 2 and so on, matching list positions. Failures are
''' written to the console instead of being thrown.
''' </summary>
Module ScheduledTests_ControlUnitsList

    ''' <summary>
    ''' Replaced with a new object on every reload, so code holding an earlier reference keeps
    ''' seeing the old contents.
    ''' </summary>
    Public scheduledTests_ControlUnitsBindingList As New System.ComponentModel.BindingList(Of ScheduledTests_ControlUnits)

    Sub New()
        scheduledTests_ControlUnitsBindingList = DataBase.getScheduledTests_controlUnitsBindingList()
        ' Sorting must follow the load because getScheduledTests_ControlUnitsBindingListSortedByID
        ' reads this module field.
        scheduledTests_ControlUnitsBindingList = getScheduledTests_ControlUnitsBindingListSortedByID()
    End Sub

    Function getScheduledTests_ControlUnitsBindingList() As System.ComponentModel.BindingList(Of ScheduledTests_ControlUnits)
        Return scheduledTests_ControlUnitsBindingList
    End Function

    'Returns a scheduledTests_ControlUnits with matching id
    Function getScheduledTests_ControlUnits(id As Integer) As ScheduledTests_ControlUnits
        Try
            Dim bl As New System.ComponentModel.BindingList(Of ScheduledTests_ControlUnits)
            bl = getScheduledTests_ControlUnitsBindingListSortedByID()
            ' Indexes by position, not by searching ids. With ids 0, 1, 2 a call with 2 returns
            ' the entry whose id is 2, but a gap shifts every later entry. An index outside the
            ' list throws ArgumentOutOfRangeException, which is caught below.
            Return bl(id)
        Catch ex As Exception
            ' Write adds no line break, and the caller gets Nothing rather than an exception.
            Console.Write("error in getScheduledTests_ControlUnits(" & id & ").")
            Return Nothing
        End Try
    End Function

    Function getScheduledTests_ControlUnitsBindingListCount() As Integer
        Return scheduledTests_ControlUnitsBindingList.Count
    End Function

    Sub addScheduledTests_ControlUnits(s As ScheduledTests_ControlUnits)
        ' The new id is the current count, e.g. 3 for a list holding ids 0 to 2, which keeps ids
        ' equal to positions as long as nothing has been deleted.
        Dim newindex As Integer = getScheduledTests_ControlUnitsBindingListCount()

        ' The id is set before the database call, so the caller's object keeps it even if that
        ' call fails.
        s.setID(newindex)

        Try
            DataBase.addScheduledTests_ControlUnits(s)
            refreshScheduledTests_ControlUnitsBindingList()
        Catch ex As Exception
            Console.WriteLine("error adding ScheduledTests_ControlUnits: " & ex.Message)
        End Try
    End Sub

    Sub updateScheduledTests_ControlUnits(s As ScheduledTests_ControlUnits)
        Try
            DataBase.updateScheduledTests_ControlUnits(s)
            refreshScheduledTests_ControlUnitsBindingList()
        Catch ex As Exception
            Console.WriteLine("error updating ScheduledTests_ControlUnits: " & ex.Message)
        End Try
    End Sub

    Sub deleteScheduledTests_ControlUnits(s As ScheduledTests_ControlUnits)
        ' With an empty list nothing is sent to the database.
        If scheduledTests_ControlUnitsBindingList.Count > 0 Then
            Try
                DataBase.deleteScheduledTests_ControlUnits(s)
                refreshScheduledTests_ControlUnitsBindingList()
            Catch ex As Exception
                Console.WriteLine("error deleting ScheduledTests_ControlUnits: " & ex.Message)
            End Try
        End If
    End Sub

    'Uses the database to update the scheduledTests_ControlUnitsBindingList
    Sub refreshScheduledTests_ControlUnitsBindingList()
        ' The empty list made here is discarded at once; the next line's reload replaces it, and
        ' the third line reorders that result by id.
        scheduledTests_ControlUnitsBindingList = New System.ComponentModel.BindingList(Of ScheduledTests_ControlUnits)
        scheduledTests_ControlUnitsBindingList = DataBase.getScheduledTests_controlUnitsBindingList()
        scheduledTests_ControlUnitsBindingList = getScheduledTests_ControlUnitsBindingListSortedByID()
    End Sub

    Function getScheduledTests_ControlUnitsBindingListSortedByID() As System.ComponentModel.BindingList(Of ScheduledTests_ControlUnits)
        Dim al As New ArrayList  'create a temporary arraylist
        Dim blst As New System.ComponentModel.BindingList(Of ScheduledTests_ControlUnits)
        'add each element of the list to the arraylist al
        For Each st As ScheduledTests_ControlUnits In scheduledTests_ControlUnitsBindingList
            al.Add(st)
        Next

        ' ArrayList.Sort is not stable, so entries with equal ids may come out in any order.
        al.Sort(New sortScheduledTests_ControlUnitsIDAscendingHelper())

        'add each element back into blst
        For Each st As ScheduledTests_ControlUnits In al
            blst.Add(st)
        Next

        Return blst

    End Function

    ''' <summary>
    ''' Returns a new list ordered by cuID and leaves the module list as it is.
    ''' </summary>
    Function getScheduledTests_ControlUnitsBindingListSortedByCuID() As System.ComponentModel.BindingList(Of ScheduledTests_ControlUnits)
        Dim al As New ArrayList  'create a temporary arraylist
        Dim blst As New System.ComponentModel.BindingList(Of ScheduledTests_ControlUnits)
        'add each element of the list to the arraylist al
        For Each st As ScheduledTests_ControlUnits In scheduledTests_ControlUnitsBindingList
            al.Add(st)
        Next

        al.Sort(New sortScheduledTests_ControlUnitsCuIDAscendingHelper())

        'add each element back into blst
        For Each st As ScheduledTests_ControlUnits In al
            blst.Add(st)
        Next

        Return blst

    End Function

    'Used to sort al using al.sort(new sortScheduledTests_ControlUnitsIDAscendingHelper)
    'compares the IDs of the entries in the arraylist
    Private Class sortScheduledTests_ControlUnitsIDAscendingHelper
        Implements IComparer
        Function Compare(ByVal a As Object, ByVal b As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim t1 As ScheduledTests_ControlUnits = CType(a, ScheduledTests_ControlUnits)
            Dim t2 As ScheduledTests_ControlUnits = CType(b, ScheduledTests_ControlUnits)
            ' Comparing instead of subtracting cannot overflow; e.g. ids 5 and 2 give 1, putting 5
            ' after 2.
            If t1.getID > t2.getID Then
                Return 1
            ElseIf t1.getID < t2.getID Then
                Return -1
            Else
                Return 0
            End If
        End Function
    End Class

    'Used to sort al using al.sort(new sortScheduledTests_ControlUnitsCuIDAscendingHelper)
    'compares the control unit IDs of the entries in the arraylist
    Private Class sortScheduledTests_ControlUnitsCuIDAscendingHelper
        Implements IComparer
        Function Compare(ByVal a As Object, ByVal b As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim t1 As ScheduledTests_ControlUnits = CType(a, ScheduledTests_ControlUnits)
            Dim t2 As ScheduledTests_ControlUnits = CType(b, ScheduledTests_ControlUnits)
            If t1.getCuID > t2.getCuID Then
                Return 1
            ElseIf t1.getCuID < t2.getCuID Then
                Return -1
            Else
                Return 0
            End If
        End Function
    End Class

End Module
