''' <summary>
''' Module state is loaded once, on first use of any member, so every lookup sees the database
''' contents from that moment on.
''' </summary>
Module ReportList

    'Holds the Reports
    Public reportsBindingList As New System.ComponentModel.BindingList(Of Report)

    'Loads the Reports from the database at startup
    Sub New()
        ' The sort reads reportsBindingList, so the database load must come first. The field ends
        ' up holding the sorted copy.
        reportsBindingList = DataBase.getReportsBindingList()
        reportsBindingList = getReportsBindingListSortedByID()
    End Sub

    'Returns a Report (with matching id) from the database
    Function getReport(id As Integer) As Report
        Try
            Dim blReports As New System.ComponentModel.BindingList(Of Report)
            blReports = getReportsBindingListSortedByID()
            ' The id is used as a position in the ID-sorted list. It finds the matching report
            ' only when IDs run 0, 1, 2... with no gaps. An id outside 0 to Count-1 throws and
            ' returns Nothing.
            Return blReports(id)
        Catch ex As Exception
            Console.Write("error in getUser(" & id & "). Check if there is a user with that id in database. Check that all that users' values in the database are not null. Check that the database Users table id column begins with 0 and has no missing numbers (ie: 1, 2, 3, 4, 5, 6, 7, 8, 9, etc))")
            Return Nothing
        End Try
    End Function

    'Returns the complete list of reports
    Function getReportsBindingList()
        Return reportsBindingList
    End Function

    'Returns the number of reports
    Function getReportsBindingListCount() As Integer
        Return reportsBindingList.Count
    End Function

    'Adds a report to the database and main list
    Sub addReport(r As Report)
        ' The new ID is the current count. For example, 5 reports with IDs 0-4 give ID 5. The ID
        ' is set on r even if the database call below fails.
        Dim newindex As Integer = getReportsBindingListCount()

        r.setID(newindex)

        ' Database errors are only written to the console. The list keeps its old contents and the
        ' caller is not told.
        Try
            DataBase.addReport(r)
            refreshReportsBindingList()
        Catch ex As Exception
            Console.WriteLine("error adding report: " & ex.Message)
        End Try
    End Sub

    'Updates the report in the database
    Sub updateReport(r As Report)
        Try
            DataBase.updateReport(r)
            refreshReportsBindingList()
        Catch ex As Exception
            Console.WriteLine("error updating report: " & ex.Message)
        End Try
    End Sub

    'Deletes a Report from the database
    Sub deleteReport(r As Report)
        ' With an empty list no database call is made.
        If reportsBindingList.Count > 0 Then
            Try
                DataBase.deleteReport(r)
                refreshReportsBindingList()
            Catch ex As Exception
                Console.WriteLine("error deleting report: " & ex.Message)
            End Try
        End If
    End Sub

    'Uses the database reports to update the reportsBindingList
    Sub refreshReportsBindingList()
        ' The field is given a new object. Code holding the previous list keeps the old rows. The
        ' reloaded list is in database order, not sorted by ID.
        reportsBindingList = New System.ComponentModel.BindingList(Of Report)
        reportsBindingList = DataBase.getReportsBindingList()
    End Sub

    ''' <summary>
    ''' Returns a new sorted copy and leaves reportsBindingList in its current order. The copy goes
    ''' through an ArrayList because BindingList has no Sort.
    ''' </summary>
    Function getReportsBindingListSortedByID() As System.ComponentModel.BindingList(Of Report)
        Dim al As New ArrayList  'create a temporary arraylist
        Dim blrs As New System.ComponentModel.BindingList(Of Report)

        'add each element of reportsBindingList to the arraylist al
        For Each r As Report In reportsBindingList
            al.Add(r)
        Next

        al.Sort(New sortReportsIDAscendingHelper())

        'add each element back into blrs
        For Each rpt As Report In al
            blrs.Add(rpt)
        Next

        Return blrs
    End Function

    'Used to sort al using al.sort(new sortReportsIDAscendingHelper)
    'compares the IDs of the reports in the arraylist
    Private Class sortReportsIDAscendingHelper
        Implements IComparer
        Function Compare(ByVal a As Object, ByVal b As Object) As Integer Implements System.Collections.IComparer.Compare
            ' CType throws if either argument is not a Report.
            Dim t1 As Report = CType(a, Report)
            Dim t2 As Report = CType(b, Report)
            If t1.getID > t2.getID Then
                Return 1
            ElseIf t1.getID < t2.getID Then
                Return -1
            Else
                Return 0
            End If
        End Function
    End Class

End Module
