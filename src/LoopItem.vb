''' <summary>
''' One part line of desc.txt: the part folder, how many times it plays (0 = until boot ends) and
''' the pause after it.
''' </summary>
Public Class LoopItem
    Public folderName As String
    Public loopNumber As Integer
    Public loopDelay As Integer
End Class
