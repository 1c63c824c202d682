Imports System
Imports System.Collections
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.String


''' <summary>
''' Shared cache of maps, loaded once when the module is first used. It is kept in database order,
''' not sorted.
''' </summary>
Module MapList
    Public mapsBindingList As New BindingList(Of Map)
    'this bindinglist is used for the ui datagridviews and comboboxes, etc.

    'constructor
    Sub New()
        mapsBindingList = DataBase.getMapsBindingList
    End Sub

    ''' <summary>
    ''' The new ID is the map count. For example, three maps give ID 3. This yields a free ID only
    ''' while IDs run from 0 with no gaps.
    ''' </summary>
    Sub addMap(ByVal m As Map)
        'add to dblayer
        'get its new id
        Dim newid As Integer = getMapsBindingListCount()
        'set map's id
        m.setId(newid)
        ' try to add map
        Try
            ' If the add throws, the map keeps its new ID but the list is not reloaded. The error
            ' is only logged.
            DataBase.addMap(m)
            ' refresh bindinglist so maps ui shows updated list
            refreshMapsBindingList()
        Catch ex As Exception
            Console.WriteLine("error adding map: " + ex.Message)
        End Try


    End Sub
    Sub updateMap(ByVal m As Map)
        ' try to update map
        Try
            DataBase.updateMap(m)
            ' refresh bindinglist so maps ui shows updated list
            refreshMapsBindingList()
        Catch ex As Exception
            Console.WriteLine("error updating map: " + ex.Message)
        End Try
    End Sub
    Sub deleteMap(ByVal m As Map)
        ' An empty list skips the database delete.
        If mapsBindingList.Count > 0 Then
            ' delete map
            Try
                DataBase.deleteMap(m)
                ' refresh bindinglist so maps ui shows updated list
                refreshMapsBindingList()
            Catch ex As Exception
                Console.WriteLine("error deleting map: " + ex.Message)
            End Try
        End If
    End Sub
    Function getMapsBindingListCount() As Integer
        Return mapsBindingList.Count
    End Function
    Sub refreshMapsBindingList()

        ' A new instance replaces the old one. References taken from getMapsBindingList before
        ' this keep the old contents.
        mapsBindingList = New BindingList(Of Map)
        mapsBindingList = DataBase.getMapsBindingList
    End Sub
    Function getMapsBindingList() As BindingList(Of Map)
        Return mapsBindingList
    End Function

    ''' <summary>
    ''' Returns a sorted copy. mapsBindingList keeps database order.
    ''' </summary>
    Function getMapsBindingListSortedByID() As BindingList(Of Map)
        Dim m As Map
        Dim tmpArrayList As New ArrayList
        Dim tmpBindingList As New BindingList(Of Map)

        For Each m In mapsBindingList
            tmpArrayList.Add(m)
        Next

        tmpArrayList.Sort(New sortMapIDAscendingHelper)
        For Each m In tmpArrayList
            tmpBindingList.Add(m)
        Next
        Return tmpBindingList
    End Function


    Private Class sortMapIDAscendingHelper
        Implements IComparer
        Public Function Compare(ByVal a As Object, ByVal b As Object) As Integer Implements IComparer.Compare
            Dim m1 As Map = CType(a, Map)
            Dim m2 As Map = CType(b, Map)
            If m1.getId > m2.getId Then
                Return 1
            ElseIf m1.getId < m2.getId Then
                Return -1
            Else
                Return 0
            End If
        End Function
    End Class


End Module
