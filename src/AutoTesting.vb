''' <summary>
''' The scheduled test selected in panAutoTesting's grid, as a position in ScheduledTestList.
''' </summary>
Module AutoTesting
    Dim selectedScheduleIndex As Integer

    Public Function getSelectedScheduleIndex() As Integer
        Return selectedScheduleIndex
    End Function

    Public Sub setSelectedScheduleIndex(ByVal newIndex As Integer)
        selectedScheduleIndex = newIndex
    End Sub
End Module
