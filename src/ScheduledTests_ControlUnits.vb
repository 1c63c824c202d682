''' <summary>
''' Pairs a scheduled test id with a cuID value under its own id, held in plain fields with get and
''' set methods that do no checking.
''' </summary>
Public Class ScheduledTests_ControlUnits
    Private id, scheduledTestID, cuID As Integer

    'create ID
    Sub New()
        ' All three start at 0; addScheduledTests_ControlUnits later replaces id with the current
        ' list count.
        id = 0
        scheduledTestID = 0
        cuID = 0
    End Sub

    Sub New(ByVal NEWID As Integer, ByVal NEWTESTID As Integer, ByVal NEWCUID As Integer)
        id = NEWID
        scheduledTestID = NEWTESTID
        cuID = NEWCUID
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

    Sub setCuID(ByVal newID As Integer)
        cuID = newID
    End Sub

    Function getCuID() As Integer
        Return cuID
    End Function

End Class
