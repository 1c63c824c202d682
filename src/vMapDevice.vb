''' <summary>
''' A device as placed on a map; panLiveMon makes one for each drag from its device tree.
''' </summary>
Public Class vMapDevice

End Class
