''' <summary>
''' Module state is loaded once, on first use of any member.
''' </summary>
Module ScheduledTestList

    'the linked list of scheduled tests
    Public scheduledTestsBindingList As New System.ComponentModel.BindingList(Of ScheduledTest)

    'Read scheduled tests from db
    Sub New()
        ' The sort reads scheduledTestsBindingList, so the database load must come first.
        scheduledTestsBindingList = DataBase.getScheduledTestsBindingList()
        scheduledTestsBindingList = getScheduledTestsBindingListSortedByID()
    End Sub

    'Returns the list of scheduled tests sorted by ID
    Function getScheduledTestsBindingListSortedByID() As System.ComponentModel.BindingList(Of ScheduledTest)
        ' Copies into an ArrayList to sort, because BindingList has no Sort. The field itself is
        ' not reordered.
        Dim al As New ArrayList  'create a temporary arraylist
        Dim blsts As New System.ComponentModel.BindingList(Of ScheduledTest)
        'add each element of scheduledTestsBindingList to the arraylist al
        For Each devData As ScheduledTest In scheduledTestsBindingList
            al.Add(devData)
        Next

        al.Sort(New sortScheduledTestIDAscendingHelper())

        'add each element back into blsts
        For Each devData As ScheduledTest In al
            blsts.Add(devData)
        Next
        Return blsts
    End Function

    'Used to sort al using al.sort(new sortScheduledTestIDAscendingHelper)
    'compares the IDs of the scheduled tests in the arraylist
    Private Class sortScheduledTestIDAscendingHelper
        Implements IComparer
        Function Compare(ByVal a As Object, ByVal b As Object) As Integer Implements System.Collections.IComparer.Compare
            ' CType throws if either argument is not a ScheduledTest.
            Dim t1 As ScheduledTest = CType(a, ScheduledTest)
            Dim t2 As ScheduledTest = CType(b, ScheduledTest)
            If t1.getID > t2.getID Then
                Return 1
            ElseIf t1.getID < t2.getID Then
                Return -1
            Else
                Return 0
            End If
        End Function
    End Class

    'Returns the number of scheduledTests
    Function getScheduledTestsBindingListCount() As Integer
        Return scheduledTestsBindingList.Count
    End Function

    'Adds a scheduled test to the database
    Sub addScheduledTest(s As ScheduledTest)
        ' The new ID is the current count. For example, 3 scheduled tests give ID 3. It matches
        ' getScheduledTest's positional lookup only while IDs have no gaps.
        Dim newindex As Integer = getScheduledTestsBindingListCount()

        s.setID(newindex)

        ' Failures are only logged. The list is left unchanged and the caller is not told.
        Try
            DataBase.addScheduledTest(s)
            refreshScheduledTestsBindingList()
        Catch ex As Exception
            Console.WriteLine("error adding scheduled test: " & ex.Message)
        End Try
    End Sub

    'Updates the scheduled test in the database
    Sub updateScheduledTest(s As ScheduledTest)
        Try
            DataBase.updateScheduledTest(s)
            refreshScheduledTestsBindingList()
        Catch ex As Exception
            Console.WriteLine("error updating scheduled test: " & ex.Message)
        End Try
    End Sub

    'Deletes a ScheduledTest from the database
    Sub deleteScheduledTest(s As ScheduledTest)
        ' With an empty list no database call is made.
        If scheduledTestsBindingList.Count > 0 Then
            Try
                DataBase.deleteScheduledTest(s)
                refreshScheduledTestsBindingList()
            Catch ex As Exception
                Console.WriteLine("error deleting scheduled test: " & ex.Message)
            End Try
        End If
    End Sub

    'Uses the database scheduledTests to update the scheduledTestsBindingList
    Sub refreshScheduledTestsBindingList()
        ' The field is given a new object, in database order and not re-sorted. Code holding the
        ' old list sees old rows.
        scheduledTestsBindingList = New System.ComponentModel.BindingList(Of ScheduledTest)
        scheduledTestsBindingList = DataBase.getScheduledTestsBindingList()
    End Sub

    'Returns the scheduled test with the specified id
    Function getScheduledTest(id As Integer)
        Dim blst As System.ComponentModel.BindingList(Of ScheduledTest) = getScheduledTestsBindingListSortedByID()
        ' The id is used as a position in the ID-sorted list. With no Try here, an id outside 0 to
        ' Count-1 throws to the caller.
        Return blst(id)
    End Function

End Module
