Imports System.Collections
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Convert

''' <summary>
''' Holds the one shared list of users. Every add, edit or delete writes to the database first and
''' then reloads the whole list from it.
''' </summary>
Module UsersList
    ' bindinglist for keeping track of users
    Public usersBindingList As New BindingList(Of User)

    ''' <summary>
    ''' The load must come before the sort, because the sort copies whatever usersBindingList holds
    ''' at that moment.
    ''' </summary>
    Sub New()
        usersBindingList = DataBase.getUsersBindingList()
        usersBindingList = getUsersBindingListSortedByID()
    End Sub

    Public Function getUsersBindingList() As BindingList(Of User)
        Return usersBindingList
    End Function

    Public Sub refreshUsersBindingList()
        usersBindingList = New BindingList(Of User)
        ' Same order as at start-up: reload, then sort the freshly loaded list.
        usersBindingList = DataBase.getUsersBindingList()
        usersBindingList = getUsersBindingListSortedByID()
    End Sub

    Public Function getUser(ByVal id As Integer) As User
        Try
            Dim tempbindinglist As New BindingList(Of User)
            ' The id is used as a position in the id-sorted list, so it only finds the right user
            ' when ids run 0, 1, 2 and so on with no gaps. A position out of range returns
            ' Nothing.
            tempbindinglist = getUsersBindingListSortedByID()
            getUser = tempbindinglist.Item(id)
        Catch ex As Exception
            Console.Write("error in getUser(" & id & "). Check if there is a user with that id in database. Check that all that users' values in the database are not null. Check that the database Users table id column begins with 0 and has no missing numbers (ie: 1, 2, 3, 4, 5, 6, 7, 8, 9, etc))")
            Return Nothing
        End Try
    End Function

    Public Sub addUser(ByVal u As User)

        ' get id of the last user
        Dim id As Integer
        ' The next id is the current count, e.g. users with ids 0 to 4 give a count of 5 and a new
        ' id of 5. An empty list reports -1, which is turned into 0 below.
        id = getUserBindingListCount()

        ' if id is -1 , then there are no users in db, this is the frist user
        If id = -1 Then
            id = 0
        End If
        ' set the id
        u.setID(id)

        Try
            ' add the update users table to bindinglist
            DataBase.addUser(u)

            ' refresh usersBindingList from database
            refreshUsersBindingList()
        Catch ex As Exception
            ' Failures here, and in updateUser and deleteUser, are only written to the console;
            ' the caller is not told the change did not happen.
            Console.WriteLine("error adding user: " & ex.Message)
        End Try
    End Sub


    Public Sub updateUser(ByVal u As User)

        Try
            ' update the users table
            DataBase.updateUser(u)

            'refresh the bindinglist
            refreshUsersBindingList()
        Catch ex As Exception
            Console.WriteLine("error updating user: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing when the list is empty.
    ''' </summary>
    Public Sub deleteUser(ByVal u As User)

        ' if there are users delete
        If usersBindingList.Count > 0 Then
            Try
                ' delete the user from db
                DataBase.deleteUser(u)

                ' refresh bindinglist
                refreshUsersBindingList()
            Catch ex As Exception
                Console.WriteLine("error deleting user: " & ex.Message)
            End Try
        Else
            ' else no user to delete
        End If
    End Sub

    ''' <summary>
    ''' Returns -1 for an empty list rather than 0, so callers must treat -1 as no users.
    ''' </summary>
    Public Function getUserBindingListCount() As Integer
        If usersBindingList.Count = 0 Then
            Return -1
        Else
            Return usersBindingList.Count
        End If
    End Function

    Private Class sortUserIDAscendingHelper
        Implements IComparer
        Public Function CompareObj(ByVal a As Object, ByVal b As Object) As Integer Implements IComparer.Compare
            Dim d1 As User = CType(a, User)
            Dim d2 As User = CType(b, User)

            If d1.getID() > d2.getID() Then
                Return 1
            ElseIf d1.getID() < d2.getID() Then
                Return -1
            Else
                Return 0
            End If
        End Function
    End Class

    Private Class sortUserTypeAscendingHelper
        Implements IComparer
        Public Function CompareObj(ByVal a As Object, ByVal b As Object) As Integer Implements IComparer.Compare
            Dim d1 As User = CType(a, User)
            Dim d2 As User = CType(b, User)

            If d1.getusertype() > d2.getusertype() Then
                Return 1
            ElseIf d1.getusertype() < d2.getusertype() Then
                Return -1
            Else
                Return 0
            End If
        End Function
    End Class

    Private Class sortUsernameAscendingHelper
        Implements IComparer
        Public Function CompareObj(ByVal a As Object, ByVal b As Object) As Integer Implements IComparer.Compare
            Dim d1 As User = CType(a, User)
            Dim d2 As User = CType(b, User)

            ' Whole names are compared by character code, so the order is case-sensitive with all
            ' capitals before lower case.
            If String.CompareOrdinal(d1.getUsername(), d2.getUsername()) > 0 Then
                Return 1
            ElseIf String.CompareOrdinal(d1.getUsername(), d2.getUsername()) < 0 Then
                Return -1
            Else
                Return 0
            End If
        End Function
    End Class

    ''' <summary>
    ''' Returns a new list holding the same User objects; usersBindingList keeps its own order.
    ''' </summary>
    Public Function getUsersBindingListSortedByID() As BindingList(Of User)
        Dim sortedArrayList As New ArrayList
        Dim returnBindingList As New BindingList(Of User)

        ' copy from bindinglist to arraylist
        For Each u As User In usersBindingList
            sortedArrayList.Add(u)
        Next

        ' sort the users by id
        sortedArrayList.Sort(New sortUserIDAscendingHelper)

        ' copy the users from the collection to the bindinglist
        For Each u As User In sortedArrayList
            returnBindingList.Add(u)
        Next

        Return returnBindingList
    End Function


    ''' <summary>
    ''' Users of the same type may come back in any order, because ArrayList.Sort is not stable.
    ''' </summary>
    Public Function getUsersBindingListSortedByUserType() As BindingList(Of User)
        Dim sortedArrayList As New ArrayList
        Dim returnBindingList As New BindingList(Of User)

        ' copy from bindinglist to arraylist
        For Each u As User In usersBindingList
            sortedArrayList.Add(u)
        Next

        ' sort the users by user type
        sortedArrayList.Sort(New sortUserTypeAscendingHelper)

        ' copy the users from the collection to the bindinglist
        For Each u As User In sortedArrayList
            returnBindingList.Add(u)
        Next

        Return returnBindingList
    End Function

    Public Function getUsersBindingListSortedByUsername() As BindingList(Of User)
        Dim sortedArrayList As New ArrayList
        Dim returnBindingList As New BindingList(Of User)

        ' copy from bindinglist to arraylist
        For Each u As User In usersBindingList
            sortedArrayList.Add(u)
        Next

        ' sort the users by username
        sortedArrayList.Sort(New sortUsernameAscendingHelper)

        ' copy the users from the collection to the bindinglist
        For Each u As User In sortedArrayList
            returnBindingList.Add(u)
        Next

        Return returnBindingList

    End Function
End Module
