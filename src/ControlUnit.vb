Imports System.ComponentModel
''' <summary>
''' The attached device count is stored apart from the device list and never recomputed from it, so
''' the two can differ.
''' </summary>
Public Class ControlUnit
    'Variables
    Private intID As Integer = 0  ' ControlUnit ID
    Private strName As String = "default control unit"   ' name
    Private intStatus As Integer = 0   ' 0 ("Info")- 1("warning") - 2("critical")
    Private attachedDeviceCount As Integer   ' expects the # of devices configured w/ the cu 
    ' to be allocated an ID automatically;
    ' these ID numbers will be used as a respective index for the array objects
    Public attachedDeviceBindingList As BindingList(Of Device) = New BindingList(Of Device)()

    ' Default constructor
    Public Sub New()
    End Sub
    Public Sub New(ByVal ID As Integer, ByVal Name As String, ByVal Status As Integer, ByVal newAttachedDeviceCount As Integer)
        intID = ID
        strName = Name
        intStatus = Status
        attachedDeviceCount = newAttachedDeviceCount

        ' The sort reads attachedDeviceBindingList, so the database load must come before it; the
        ' sorted result then replaces the loaded list.
        attachedDeviceBindingList = DataBase.getAttachedDevicesForControlUnit(intID)
        'note: the binding list sorted to be returned by sort algorithm is different from the
        ' original in the sense that it has been sorted by order of device id, ascending. 
        attachedDeviceBindingList = Me.getAttachedDevicesForControlUnitSortedByID()
    End Sub
    Public Sub refreshAttachedDeviceBindingList()
        attachedDeviceBindingList = New BindingList(Of Device)()

        ' This assigns a new list object, so anything still bound to the previous list keeps
        ' showing the old devices.
        attachedDeviceBindingList = DataBase.getAttachedDevicesForControlUnit(intID)
        'note: the binding list sorted to be returned by sort algorithm is different from the
        ' original in the sense that it has been sorted by order of device id, ascending. 
        attachedDeviceBindingList = Me.getAttachedDevicesForControlUnitSortedByID()
    End Sub

    ' Getters
    Public Function getID() As Integer
        Return intID
    End Function
    Public Function getName() As String
        Return strName
    End Function
    Public Function getStatus() As Integer
        Return intStatus
    End Function

    ' Setters
    Public Sub setID(ByVal newID As Integer)
        intID = newID
    End Sub
    Public Sub setName(ByVal newName As String)
        strName = newName
    End Sub
    Public Sub setStatus(ByVal newStatus As Integer)
        intStatus = newStatus
    End Sub

    ''' <summary>
    ''' Changes only the stored count; no device is added to the list.
    ''' </summary>
    Public Sub setAttachedDeviceCountPlusOne()
        attachedDeviceCount += 1
    End Sub
    Public Sub setAttachedDeviceCount(ByVal newAttachedDeviceCount As Integer)
        attachedDeviceCount = newAttachedDeviceCount
    End Sub
    Public Function getAttachedDeviceCount() As Integer
        Return attachedDeviceCount
    End Function

    ''' <summary>
    ''' Sorts a copy through ArrayList and returns a new list of the same Device objects, so IDs 3,
    ''' 1, 2 come back as 1, 2, 3; the current list is left as is.
    ''' </summary>
    Public Function getAttachedDevicesForControlUnitSortedByID() As BindingList(Of Device)
        Dim arrayListL As New ArrayList
        For Each Device As Device In attachedDeviceBindingList
            arrayListL.Add(Device)
        Next
        arrayListL.Sort(New sortDevIDAscendingHelper())

        Dim bindingListL As New BindingList(Of Device)
        For Each Device As Device In arrayListL
            bindingListL.Add(Device)
        Next
        Return bindingListL
    End Function

    Private Class sortDevIDAscendingHelper
        Implements IComparer
        Public Function Compare(ByVal a As Object, ByVal b As Object) As Integer Implements IComparer.Compare

            ' convert the input objects into devices
            Dim deva As Device = CType(a, Device)
            Dim devb As Device = CType(b, Device)

            If (deva.getID() > devb.getID()) Then
                Return 1
            ElseIf (deva.getID() < devb.getID()) Then
                Return -1
            Else ' else dev.id = devb.id
                Return 0
            End If
        End Function
    End Class

End Class
