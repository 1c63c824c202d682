''' <summary>
''' Holds one link record that pairs a control unit id (cuID) with a device id (devID) under its own
''' record id. Each field starts at zero and changes only through the three-argument constructor or
''' the setters, and ControlUnits_DevicesList sorts these records by id or by cuID.
''' </summary>
Public Class ControlUnit_Devices

    Private id As Integer = 0
    Private cuID As Integer = 0 ' control unit id - corresponds to control_units.cu_id
    Private devID As Integer = 0 ' device id - cresponds to devices.id


    Public Sub New()
    End Sub

    Public Sub New(ByVal newID As Integer, ByVal newCuID As Integer, ByVal newDevID As Integer)
        id = newID
        cuID = newCuID
        devID = newDevID
    End Sub

    Public Sub setID(ByVal newID As Integer)
        id = newID
    End Sub
    Public Function getID() As Integer
        Return id
    End Function
    Public Function getCuID() As Integer
        Return cuID
    End Function
    Public Sub setCuID(ByVal newID As Integer)
        cuID = newID
    End Sub
    Public Sub setDevID(ByVal newID As Integer)
        devID = newID
    End Sub
    Public Function getDevID() As Integer
        Return devID
    End Function
End Class
