Imports System.IO

Public Class ImageLoader
    ''' <summary>
    ''' Reads the file through a file stream into memory, so the returned image keeps no lock on
    ''' the file and the file can be saved over while the image is in use.
    ''' </summary>
    Public Shared Function FromFileNoLock(ByVal path As String) As Image
        Dim memory As New MemoryStream
        Using file As New FileStream(path, FileMode.Open, FileAccess.Read)
            file.CopyTo(memory)
        End Using
        memory.Position = 0
        Return Image.FromStream(memory)
    End Function
End Class
