''' <summary>
''' The first line of desc.txt: the frame size and the speed (frames per second) of the boot
''' animation being created. Shared by the creator and BasePropertiesEditor.
''' </summary>
Public Class BaseProperties
    Public Shared size As Size
    Public Shared speed As Integer
End Class
