''' <summary>
''' Holds one email recipient: name, address, an id and flags choosing which events should send them
''' mail, plus report and email format codes. The id is 0 until RecipientList.addRecipient sets it
''' to the list count. Report.sendEmail uses the address as both sender and receiver and the email
''' format to pick an HTML or plain body. Properties expose only the name, address and three test
''' flags to data binding; the id, login and system-error flags and the formats are reached only
''' through the get and set methods.
''' </summary>
Public Class Recipient
    Private intID As Integer
    Private strName As String
    Private strEmailAddress As String
    Private boolSendOnInhbitTest As Boolean
    Private boolSendOnDurationTest As Boolean
    Private boolSendOnFunctionalTest As Boolean
    Private boolSendOnloginsuccess As Boolean
    Private boolSendOnLoginFailure As Boolean
    Private boolSendOnSystemError As Boolean

    Private intReportFormat As Integer
    ''' <summary>
    ''' Email format code read by Report.sendEmail: 0 gives an HTML body, 1 plain text, and any
    ''' other value leaves the body empty.
    ''' </summary>
    Private intEmailFormat As Integer


    ''' <summary>
    ''' The p-prefixed properties and the get and set methods share the same fields, so a grid edit
    ''' is seen at once by getName and the other getters.
    ''' </summary>
    Property pRName() As String
        Get
            Return strName
        End Get
        Set(ByVal value As String)
            strName = value
        End Set
    End Property

    Property pEmailAddress() As String
        Get
            Return strEmailAddress
        End Get
        Set(ByVal value As String)
            strEmailAddress = value
        End Set
    End Property

    Property pSendOnFunctionalTest() As Boolean
        Get
            Return boolSendOnFunctionalTest
        End Get
        Set(ByVal value As Boolean)
            boolSendOnFunctionalTest = value
        End Set
    End Property


    Property pSendOnDurationTest() As Boolean
        Get
            Return boolSendOnDurationTest
        End Get
        Set(ByVal value As Boolean)
            boolSendOnDurationTest = value
        End Set
    End Property
    Property pSendOnInhbitTest() As Boolean
        Get
            Return boolSendOnInhbitTest
        End Get
        Set(ByVal value As Boolean)
            boolSendOnInhbitTest = value
        End Set
    End Property

    'constructor
    Public Sub New()

        'set defualt rec
        strName = "New Recipient"
        ' Empty address by default; Report.sendEmail builds a MailAddress from it, which throws
        ' for an empty string and is caught and logged there.
        strEmailAddress = ""
        intID = 0
        'by default set send boolOs to false
        boolSendOnInhbitTest = False
        boolSendOnDurationTest = False
        boolSendOnFunctionalTest = False
        boolSendOnloginsuccess = False
        boolSendOnLoginFailure = False
        boolSendOnSystemError = False
        ' Both formats default to 0, which Report.sendEmail treats as HTML for the email format.
        intReportFormat = 0
        intEmailFormat = 0


    End Sub

    ''' <summary>
    ''' The test flags come in the order functional, duration, inhibit, the reverse of the field
    ''' declarations, so callers must pass them in this order.
    ''' </summary>
    Public Sub New(ByVal id As Integer, ByVal name As String, ByVal emailAddress As String, ByVal sendOnFuncTest As Boolean, ByVal sendOnDurTest As Boolean, ByVal sendOnInhibTest As Boolean, ByVal sendOnLoginSuccess As Boolean, ByVal sendOnLoginFail As Boolean, ByVal sendOnSystemError As Boolean, ByVal reportFormat As Integer, ByVal emailFormat As Integer)
        strName = name
        strEmailAddress = emailAddress
        intID = id
        boolSendOnInhbitTest = sendOnInhibTest
        boolSendOnDurationTest = sendOnDurTest
        boolSendOnFunctionalTest = sendOnFuncTest
        boolSendOnloginsuccess = sendOnLoginSuccess
        boolSendOnLoginFailure = sendOnLoginFail
        boolSendOnSystemError = sendOnSystemError
        intReportFormat = reportFormat
        intEmailFormat = emailFormat

    End Sub
    Public Function getName() As String
        Return strName
    End Function
    Public Function getEmailAddress() As String
        Return strEmailAddress
    End Function
    Public Function getID() As Integer
        Return intID
    End Function
    ''' <summary>
    ''' Returns the inhibit-test flag despite the different name; setSendOnInhbitmodeReport is its
    ''' setter.
    ''' </summary>
    Public Function getSendOnInhbitmodeReport() As Boolean
        Return boolSendOnInhbitTest
    End Function
    Public Function getSendDurationTestReport() As Boolean
        Return boolSendOnDurationTest
    End Function
    Public Function getSendFunctionalTestReport() As Boolean
        Return boolSendOnFunctionalTest
    End Function
    Public Function getSendOnloginsuccess() As Boolean
        Return boolSendOnloginsuccess
    End Function
    Public Function getSendOnLoginFailure() As Boolean
        Return boolSendOnLoginFailure
    End Function
    Public Function getSendOnSystemError() As Boolean
        Return boolSendOnSystemError
    End Function
    Public Function getReportFormat() As Integer
        Return intReportFormat
    End Function
    Public Function getEmailFormat() As Integer
        Return intEmailFormat
    End Function
    ''' <summary>
    ''' Called by RecipientList.addRecipient with the list count before the database insert.
    ''' </summary>
    Public Sub setID(ByVal newid As Integer)
        intID = newid
    End Sub
    Public Sub setEmailAddress(ByVal newemailadddress As String)
        strEmailAddress = newemailadddress
    End Sub
    Public Sub setName(ByVal newname As String)
        strName = newname
    End Sub
    Public Sub setSendOnFunctionalTestReport(ByVal newsendonfunctionaltest As Boolean)
        boolSendOnFunctionalTest = newsendonfunctionaltest
    End Sub
    Public Sub setSendDurationTestReport(ByVal newdurationtest As Boolean)
        boolSendOnDurationTest = newdurationtest
    End Sub
    Public Sub setSendOnloginsuccess(ByVal newlogin As Boolean)
        boolSendOnloginsuccess = newlogin
    End Sub
    Public Sub setSendOnLoginFailure(ByVal newloginfailure As Boolean)
        boolSendOnLoginFailure = newloginfailure
    End Sub
    Public Sub setSendOnSystemError(ByVal newsystemerror As Boolean)
        boolSendOnSystemError = newsystemerror
    End Sub
    Public Sub setReportFormat(ByVal newreportformat As Integer)
        intReportFormat = newreportformat
    End Sub
    Public Sub setEmailFormat(ByVal newemailformat As Integer)
        intEmailFormat = newemailformat
    End Sub
    Public Sub setSendOnInhbitmodeReport(ByVal newinhibit As Boolean)
        boolSendOnInhbitTest = newinhibit
    End Sub

End Class
