''' <summary>
''' Holds one device's record: id, name, numeric type and status, battery level with last-changed
''' and due dates, image path, location text and commission date. The nine-argument constructor
''' copies its arguments and replaces an empty name or location with fixed default text. The
''' parameterless one fills every field with defaults and stamps both dates with the current time.
''' Neither constructor sets the due date, which stays at the Date default until a setter runs.
''' pDType and pBatteryLevel are String over Integer fields, so writing non-numeric text to them
''' throws a conversion error.
''' </summary>
<Serializable()> _
Public Class Device
    ' var
    Private id As Integer
    Private name As String
    Private devType As Integer
    Private batteryLevel As Integer
    Private batteryChanged As Date
    Private batteryChangeDue As Date
    Private imgPath As String
    Private status As Integer
    Private locationDescription As String
    Private commissionDate As Date

    ' name property / variable for main stream window form for updating device information
    Public Property pDName() As String
        Get
            Return name
        End Get
        Set(ByVal Value As String)
            name = Value
        End Set
    End Property

    ' devtype property / variable for main stream window form for updating device information
    Public Property pDType() As String
        Get
            Return devType
        End Get
        Set(ByVal Value As String)
            devType = Value
        End Set
    End Property

    ' battery level property / variable for main stream window form for updating device information
    Public Property pBatteryLevel() As String
        Get
            Return batteryLevel
        End Get
        Set(ByVal Value As String)
            batteryLevel = Value
        End Set
    End Property

    ' last replaced property / variable for main stream window form for updating device information
    Public Property pBatteryLastReplaced() As Date
        Get
            Return batteryChanged
        End Get
        Set(ByVal Value As Date)
            batteryChanged = Value
        End Set
    End Property

    ' location description  property / variable for main stream window form for updating device information
    Public Property pLocDesc() As String
        Get
            Return locationDescription
        End Get
        Set(ByVal Value As String)
            locationDescription = Value
        End Set
    End Property

    ' commission date  property / variable for main stream window form for updating device information
    Public Property pCommissionDate() As Date
        Get
            Return commissionDate
        End Get
        Set(ByVal Value As Date)
            commissionDate = Value
        End Set
    End Property




    ' constructor
    Public Sub New(ByVal DEV_ID As Integer, ByVal DEV_NAME As String, ByVal DEV_TYPE As Integer, ByVal DEV_STATUS As Integer, ByVal DEV_BATT_LEV As Integer, ByVal DEV_BATT_CHANGED As Date, ByVal DEV_LOC_DESC As String, ByVal DEV_IMG_PATH As String, ByVal COMM_DATE As Date)
        id = DEV_ID
        name = DEV_NAME
        devType = DEV_TYPE
        batteryLevel = DEV_BATT_LEV
        batteryChanged = DEV_BATT_CHANGED
        imgPath = DEV_IMG_PATH
        status = DEV_STATUS
        locationDescription = DEV_LOC_DESC
        commissionDate = COMM_DATE


        If name = "" Then
            name = "Default Device Name"
        End If

        If locationDescription = "" Then
            locationDescription = "Default Device Location Description"
        End If
    End Sub
    Public Sub New()
        id = 0
        name = "Default Device Name"
        devType = 0
        batteryLevel = 100
        batteryChanged = DateTime.Now
        imgPath = "none"
        status = 0
        locationDescription = "Default Device Location Description"
        commissionDate = DateTime.Now
    End Sub

    ' getters and setters
    Public Function getID() As Integer
        Return id
    End Function
    Public Function getDevType() As Integer
        Return devType
    End Function
    Public Function getName() As String
        Return name
    End Function
    Public Function getBatteryLevel() As Integer
        Return batteryLevel
    End Function
    Public Function getBatteryChanged() As Date
        Return batteryChanged
    End Function
    Public Function getBatteryChangeDueDate() As Date
        Return batteryChangeDue
    End Function
    Public Sub setBatteryChangeDueDate(ByVal newd As Date)
        batteryChangeDue = newd
    End Sub
    Public Function getImgPath() As String
        Return imgPath
    End Function
    Public Function getStatus() As Integer
        Return status
    End Function
    Public Function getLocationDescription() As String
        Return locationDescription
    End Function
    Public Sub setLocationDescription(ByVal newlc As String)
        locationDescription = newlc
    End Sub
    Public Sub setCommissionDate(ByVal newcd As Date)
        commissionDate = newcd
    End Sub
    Public Function getCommissionDate() As Date
        Return commissionDate
    End Function
    Public Sub setID(ByVal newid As Integer)
        id = newid
    End Sub
    Public Sub setName(ByVal newname As String)
        name = newname
    End Sub
    Public Sub setType(ByVal newtype As Integer)
        devType = newtype
    End Sub
    Public Sub setStatus(ByVal newstatus As Integer)
        status = newstatus
    End Sub
    Public Sub setBattreryLevel(ByVal newbatterylevel As Integer)
        batteryLevel = newbatterylevel
    End Sub
    Public Sub setbatteryChanged(ByVal newbatterychanged As Date)
        batteryChanged = newbatterychanged
    End Sub
    Public Sub setbatteryChangeddue(ByVal newbatterychanged As Date)
        batteryChangeDue = newbatterychanged
    End Sub
    Public Sub setImagePath(ByVal newimage As String)
        imgPath = newimage
    End Sub
End Class
