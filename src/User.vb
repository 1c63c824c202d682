Imports System.Collections.ArrayList

''' <summary>
''' Serializable so a whole user can be written out as part of a Test. The id also serves as the
''' user's position in the id-sorted list in UsersList.
''' </summary>
<Serializable()> Public Class User
    Dim id As Integer
    Dim fullname As String
    Dim username As String
    Dim password As String

    ' "User Type" or "power"
    ' 0 = Admin
    ' 1 = Inspector
    ' 2 = Observer
    '
    ' 0 = Admin:
    ' Can do 1 and 2
    ' and Manage all settings 
    ' Add/edit/delete Users
    ' See test results
    '
    ' 1 = Inspector:
    ' Can run duration test
    ' And see test results
    '
    ' 2 = Observer:
    ' Can do NOTHING
    ' EXCEPT see test results
    Dim userType As Integer

    ''' <summary>
    ''' A user made with this constructor has id 0, user type 0 and null names and password until
    ''' the setters run.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(ByVal User_ID As Integer, ByVal Full_Name As String, ByVal User_Name As String, ByVal User_Pass As String, ByVal User_type As Integer)
        id = User_ID
        fullname = Full_Name
        username = User_Name
        password = User_Pass
        userType = User_type
    End Sub

    Public Function getID() As Integer
        Return id
    End Function

    Public Function getFullname() As String
        Return fullname
    End Function

    ''' <summary>
    ''' The username sort compares this value's first character, so it must be non-empty.
    ''' </summary>
    Public Function getUsername() As String
        Return username
    End Function

    Public Function getPassword() As String
        Return password
    End Function

    Public Function getusertype() As Integer
        Return userType
    End Function

    Public Sub setID(ByVal newid As Integer)
        id = newid
    End Sub

    Public Sub setFullname(ByVal newFullname As String)
        fullname = newFullname
    End Sub

    Public Sub setUsername(ByVal newusername As String)
        username = newusername
    End Sub

    Public Sub setPassword(ByVal newpassword As String)
        password = newpassword
    End Sub

    Public Sub setUserType(ByVal newtype As Integer)
        userType = newtype
    End Sub

End Class
