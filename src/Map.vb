' Holds a map's id, name, image and image path, with the id and name also exposed as properties
' for binding.
Imports System
Imports System.IO
Imports System.Configuration
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Data.OleDb
<Serializable()> Public Class Map
    Private id As Integer
    Private img As Image
    Private name As String
    ''' <summary>
    ''' Only the four-argument constructor replaces this default; neither setImg overload updates
    ''' it.
    ''' </summary>
    Private imagePath As String = "none"

    Property pID() As Integer
        Get
            Return id
        End Get
        Set(ByVal value As Integer)
            id = value
        End Set
    End Property

    Property pMName() As String
        Get
            Return name
        End Get
        Set(ByVal value As String)
            name = value
        End Set
    End Property

    Sub New()
        id = 0
        name = "default map"
        ' The default map uses an image embedded in the project resources, with id 0.
        img = My.Resources.emptyMapImage
    End Sub

    ''' <summary>
    ''' Stores the given image as is; it is not loaded from newImagePath.
    ''' </summary>
    Sub New(ByVal newid As Integer, ByVal newName As String, ByVal newImagePath As String, ByVal newImg As Image)

        id = newid
        name = newName
        imagePath = newImagePath
        img = newImg

    End Sub

    Function getImg() As Image
        Return img
    End Function

    Function getName() As String
        Return name
    End Function

    Function getId() As Integer
        Return id
    End Function
    Function getImagePath() As String
        Return imagePath
    End Function
    Sub setImg(ByVal i As Image)
        img = i
    End Sub
    ''' <summary>
    ''' Loads the image from disk; if loading fails the error is logged and the previous image is
    ''' kept.
    ''' </summary>
    Sub setImg(ByVal path As String)
        Try
            img = Image.FromFile(path)
        Catch ex As Exception
            Console.WriteLine("error setting image. no changes made. " & ex.Message)
        End Try

    End Sub
    Sub setName(ByVal n As String)
        name = n
    End Sub
    Sub setId(ByVal newid As Integer)
        id = newid
    End Sub


End Class
