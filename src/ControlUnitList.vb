Imports System.ComponentModel
Module ControlUnitList
    Public controlUnitsBindingList As BindingList(Of ControlUnit) = New BindingList(Of ControlUnit)()

    ''' <summary>
    ''' Runs once, before the first use of this module, loading from the database and sorting by ID;
    ''' later refreshes do not sort.
    ''' </summary>
    Sub New()
        controlUnitsBindingList = DataBase.getControlUnitsBindingList()
        controlUnitsBindingList = getControlUnitsBindingListSortedByID()
    End Sub

    Public Function getControlUnitsBindingList() As BindingList(Of ControlUnit)
        Return controlUnitsBindingList
    End Function

    Public Function getControlUnit(ByVal id As Integer) As ControlUnit
        Dim ctu As ControlUnit
        Try
            ' create a binding list
            Dim bindingList As New BindingList(Of ControlUnit)
            ' assign bindingList the list sorted by id
            bindingList = getControlUnitsBindingListSortedByID()

            ' id is a position in the ID-sorted list, not a looked-up ID; they match only when IDs
            ' run 0 to n-1 without gaps. An out-of-range index is caught and returns Nothing.
            ctu = bindingList(id)
        Catch ex As Exception
            Console.Write("error in getControlUnit(" & id & ").")
            Return Nothing
        End Try
        Return ctu
    End Function

    Public Function getControlUnitsBindingListCount() As Integer
        Return controlUnitsBindingList.Count
    End Function

    Public Sub addControlUnit(ByVal c As ControlUnit)
        ' Set the ID (index) of the Control Unit to be arranged in the list
        Dim cuIDAsNumID As Integer = getControlUnitsBindingListCount()
        c.setID(cuIDAsNumID)
        ' Insert into DB and refresh data
        Try
            ' The ID is already set on c, and stays set even if the insert fails.
            DataBase.addControlUnit(c)
            refreshControlUnitsBindingList()
        Catch ex As Exception
            Console.WriteLine("error adding control units: " + ex.Message)
        End Try
    End Sub

    Public Sub updateControlUnit(ByVal c As ControlUnit)
        Try
            DataBase.updateControlUnit(c)
            refreshControlUnitsBindingList()
        Catch ex As Exception
            Console.WriteLine("error updating control unit: " + ex.Message)
        End Try
    End Sub
    Public Sub deleteControlUnit(ByVal c As ControlUnit)
        If controlUnitsBindingList.Count > 0 Then
            Try
                DataBase.deleteControlUnit(c)
                refreshControlUnitsBindingList()
            Catch ex As Exception
                Console.WriteLine("error deleting control unit: " + ex.Message)
            End Try
        End If
        ' Nothing to delete if list is zero (no devices)

    End Sub

    ' should be called after every update to the database that reflects a change to the table control_units
    Public Sub refreshControlUnitsBindingList()

        ' The list object is replaced and not sorted, so bound controls keep the old list and the
        ' order is whatever the database returns.
        controlUnitsBindingList = New BindingList(Of ControlUnit)()
        controlUnitsBindingList = DataBase.getControlUnitsBindingList()

        For Each cu As ControlUnit In controlUnitsBindingList
            ' to refresh the list of devices for each CU...
            cu.refreshAttachedDeviceBindingList()
        Next
    End Sub

    Public Function getControlUnitsBindingListSortedByID() As BindingList(Of ControlUnit)
        Dim arrayListL As New ArrayList
        For Each ControlUnit As ControlUnit In controlUnitsBindingList
            arrayListL.Add(ControlUnit)
        Next
        arrayListL.Sort(New sortControlUnitIDAscendingHelper())

        Dim bindingListL As New BindingList(Of ControlUnit)
        For Each ControlUnit As ControlUnit In arrayListL
            bindingListL.Add(ControlUnit)
        Next
        Return bindingListL
    End Function


    Private Class sortControlUnitIDAscendingHelper
        Implements IComparer
        Public Function Compare(ByVal a As Object, ByVal b As Object) As Integer Implements IComparer.Compare

            ' convert the input objects into control units
            Dim cua As ControlUnit = CType(a, ControlUnit)
            Dim cub As ControlUnit = CType(b, ControlUnit)

            If (cua.getID() > cub.getID()) Then
                Return 1
            ElseIf (cua.getID() < cub.getID()) Then
                Return -1
            Else ' else cu.id = cub.id
                Return 0
            End If
        End Function
    End Class
End Module
