' Keeps the module-wide BindingList of recipients loaded from DataBase for UI binding. Add, update
' and delete write through DataBase and then reload the whole list, so the module never edits the
' list itself. Failures are logged to the console and not passed on. The list keeps database
' order; getRecipientsBindingListSortedByID returns an id-ordered copy.
Imports System
Imports System.Collections
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.String

Module RecipientList
    Public recipientsBindingList As New BindingList(Of Recipient)
    'this bindinglist is used for the ui datagridviews and comboboxes, etc.
    'constructor
    Sub New()
        recipientsBindingList = DataBase.getRecipientsBindingList
    End Sub
    ''' <summary>
    ''' The new id is the current count, e.g. two recipients give id 2, which matches the next free
    ''' id only while stored ids run from 0 without gaps.
    ''' </summary>
    Sub addRecipient(ByVal r As Recipient)
        'add to dblayer
        'get its new id
        Dim newid As Integer = getRecipientsBindingListCount()
        'set rec's id
        r.setID(newid)
        ' try to add rec
        Try
            DataBase.addRecipient(r)
            ' refresh bindinglist so recs ui shows updated list
            refreshRecipientsBindingList()
        Catch ex As Exception
            Console.WriteLine("error adding recipient: " + ex.Message)
        End Try


    End Sub
    Sub updateRecipient(ByVal r As Recipient)
        ' try to update rec
        Try
            DataBase.updateRecipient(r)
            ' refresh bindinglist so recs ui shows updated list
            refreshRecipientsBindingList()
        Catch ex As Exception
            Console.WriteLine("error updating recipient: " + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' With an empty list the database is not touched.
    ''' </summary>
    Sub deleteRecipient(ByVal r As Recipient)
        If recipientsBindingList.Count > 0 Then
            ' delete rec
            Try
                DataBase.deleteRecipient(r)
                ' refresh bindinglist so recs ui shows updated list
                refreshRecipientsBindingList()
            Catch ex As Exception
                Console.WriteLine("error deleting recipient: " + ex.Message)
            End Try
        End If
    End Sub
    Function getRecipientsBindingListCount() As Integer
        Return recipientsBindingList.Count
    End Function
    Sub refreshRecipientsBindingList()

        ' Assigns a new list object, so controls bound to the old one need getRecipientsListArray
        ' again to see changes.
        recipientsBindingList = New BindingList(Of Recipient)
        recipientsBindingList = DataBase.getRecipientsBindingList
    End Sub

    Function getRecipientsListArray() As BindingList(Of Recipient)
        Return recipientsBindingList
    End Function

    ''' <summary>
    ''' Copies into an ArrayList to sort with the IComparer, then into a new BindingList;
    ''' recipientsBindingList keeps its order.
    ''' </summary>
    Function getRecipientsBindingListSortedByID() As BindingList(Of Recipient)
        Dim r As Recipient
        Dim tmpArrayList As New ArrayList
        Dim tmpBindingList As New BindingList(Of Recipient)

        For Each r In recipientsBindingList
            tmpArrayList.Add(r)
        Next

        tmpArrayList.Sort(New sortRecipientIDAscendingHelper)
        For Each r In tmpArrayList
            tmpBindingList.Add(r)
        Next
        Return tmpBindingList
    End Function
    ''' <summary>
    ''' Ascending by getID; ArrayList.Sort is not stable, though ids compare equal only for
    ''' duplicates.
    ''' </summary>
    Private Class sortRecipientIDAscendingHelper
        Implements IComparer
        Public Function Compare(ByVal a As Object, ByVal b As Object) As Integer Implements IComparer.Compare
            Dim r1 As Recipient = CType(a, Recipient)
            Dim r2 As Recipient = CType(b, Recipient)
            If r1.getID > r2.getID Then
                Return 1
            ElseIf r1.getID < r2.getID Then
                Return -1
            Else
                Return 0
            End If
        End Function
    End Class

End Module
