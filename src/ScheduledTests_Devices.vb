''' <summary>
''' Pairs a scheduled test id with a device id under its own id, held in plain fields with get and
''' set methods that do no checking.
''' </summary>
Public Class ScheduledTests_Devices
    Private id, scheduledTestID, deviceID As Integer

    'create ID
    Sub New()
        ' Zero for all three; addScheduledTests_Devices later overwrites id with the current list
        ' count.
        id = 0
        scheduledTestID = 0
        deviceID = 0
    End Sub

    Sub New(ByVal NEWID As Integer, ByVal NEWTESTID As Integer, ByVal NEWDEVID As Integer)
        id = NEWID
        scheduledTestID = NEWTESTID
        deviceID = NEWDEVID
    End Sub

    Sub setID(ByVal newID As Integer)
        id = newID
    End Sub

    Function getID() As Integer
        Return id
    End Function

    Function getScheduledTestID() As Integer
        Return scheduledTestID
    End Function

    Sub setScheduledTestID(ByVal newID As Integer)
        scheduledTestID = newID
    End Sub

    Sub setDeviceID(ByVal newID As Integer)
        deviceID = newID
    End Sub

    Function getDeviceID() As Integer
        Return deviceID
    End Function

End Class
