''' <summary>
''' The frames of one part folder: f holds the frame paths and Folder the folder's name.
''' </summary>
Public Class Images
    Public f As String()
    Public Folder As String

    Public ReadOnly Property Image As String()
        Get
            Return f
        End Get
    End Property
End Class

''' <summary>
''' The parts of a boot animation, in the order they were added.
''' </summary>
Public Class ImagesCollection
    Public lstList As New List(Of Images)

    Public Sub Add(ByVal item As Images)
        lstList.Add(item)
    End Sub

    Default Public ReadOnly Property Item(ByVal index As Integer) As Images
        Get
            Return lstList(index)
        End Get
    End Property

    ''' <summary>
    ''' The frame paths of the part whose folder has this name; empty when there is none.
    ''' </summary>
    Public Function GetImageCollection(ByVal folderName As String) As List(Of String)
        For Each part As Images In lstList
            If part.Folder = folderName Then Return New List(Of String)(part.f)
        Next
        Return New List(Of String)
    End Function

    Public Function CountImages(ByVal frames As List(Of String)) As Integer
        Return frames.Count
    End Function
End Class
