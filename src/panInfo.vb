''' <summary>
''' Declares an empty panInfo class with no members of its own.
''' </summary>
Public Class panInfo

End Class
