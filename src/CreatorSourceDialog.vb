Public Class CreatorSourceDialog

    ''' <summary>
    ''' Where the frames of a new boot animation come from: part folders, or a GIF animation whose
    ''' frames are exported into part0.
    ''' </summary>
    Public Enum Source
        Folder
        GIF
    End Enum

    Public ReadOnly Property CreatorSource As Source
        Get
            If rdbGIF.Checked Then Return Source.GIF
            Return Source.Folder
        End Get
    End Property
End Class
