''' <summary>
''' Holds a device id, an error type text and an error id, fixed by the constructor.
''' </summary>
Public Class Err
    Private ErrDeviceID As Integer
    Private ErrType As String
    Private ErrID As Integer

    Public Sub New(Err_Device_ID As Integer, Err_Type As String, Err_ID As Integer)
        ErrDeviceID = Err_Device_ID
        ErrType = Err_Type
        ErrID = Err_ID
    End Sub
End Class
