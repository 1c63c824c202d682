''' <summary>
''' Shown by panCentralisedTesting while a test runs.
''' </summary>
Public Class Loading

End Class
