''' <summary>
''' The frames of one part folder: f holds the frame paths and Folder the folder's name.
''' </summary>
Public Class Images
    Private frames As String()
    Public Folder As String

    ''' <summary>
    ''' The frame paths, each once and in name order, the order in which the phone plays them.
    ''' </summary>
    Public Property f As String()
        Get
            Return frames
        End Get
        Set(ByVal value As String())
            frames = InOrder(value)
        End Set
    End Property

    ''' <summary>
    ''' Frame paths each once, sorted by name: a listing by several patterns may give a file twice
    ''' (under Mono's case-insensitive matching "*.png" and "*.PNG" both find it) and in any order.
    ''' </summary>
    Public Shared Function InOrder(ByVal paths As IEnumerable(Of String)) As String()
        Return paths.Distinct().OrderBy(Function(name) name, StringComparer.Ordinal).ToArray()
    End Function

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
