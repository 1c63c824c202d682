''' <summary>
''' Holds a test that is set to start at a given time and then repeat, adding an id, name, start
''' time and repeat interval to what it inherits from Test. getBaseTest hands out a copy of the
''' object typed as Test.
''' </summary>
<Serializable()> _
Public Class ScheduledTest
    Inherits Test

    Private id As Integer
    Private stname As String
    Private scheduledStartTime As DateTime
    Private repeatInterval As Integer

    ''' <summary>
    ''' Own fields are assigned directly, while the type, user id and procedure go through setters
    ''' inherited from Test.
    ''' </summary>
    Public Sub New(ByVal NEW_ID As Integer, ByVal ST_NAME As String, ByVal SCH_START_TIME As DateTime, ByVal REPEAT_INTERVAL As Integer, ByVal TEST_TYPE As String, ByVal USER_ID As Integer, ByVal TEST_PROCEDURE As String)
        id = NEW_ID
        stname = ST_NAME
        scheduledStartTime = SCH_START_TIME
        repeatInterval = REPEAT_INTERVAL
        setTestType(TEST_TYPE)
        setTestUser(USER_ID)
        setTestProcedureUsed(TEST_PROCEDURE)
    End Sub

    Property pSTName() As String
        Set(ByVal value As String)
            stname = value
        End Set
        Get
            Return stname
        End Get
    End Property

    ''' <summary>
    ''' Exposes the start time as text. Get formats it with the current culture, and Set reparses it
    ''' with Date.Parse, which throws FormatException on text it cannot read.
    ''' </summary>
    Property pNextScheduledRun() As String
        Set(ByVal value As String)
            scheduledStartTime = Date.Parse(value)
        End Set
        Get
            Return scheduledStartTime.ToString()
        End Get
    End Property

    Sub setRepeatInterval(ByVal ri As Integer)
        repeatInterval = ri
    End Sub

    Function getRepeatInterval() As Integer
        Return repeatInterval
    End Function


    Sub setScheduledStartTime(ByVal sst As DateTime)
        scheduledStartTime = sst
    End Sub

    Function getScheduledStartTime() As DateTime
        Return scheduledStartTime
    End Function

    Sub setSTName(ByVal n As String)
        stname = n
    End Sub

    Function getSTName() As String
        Return stname
    End Function

    'Gets the base class
    Function getBaseTest() As Test
        ' MemberwiseClone makes a shallow copy whose runtime type is still ScheduledTest; only the
        ' declared type is Test, and reference fields such as stname are shared with this object.
        Dim b As Test = Me.MemberwiseClone
        Return b
    End Function

    Sub setID(ByVal newid As Integer)
        id = newid
    End Sub

    Function getID() As Integer
        Return id
    End Function

End Class
