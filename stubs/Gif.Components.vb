' Stand-in for the Gif.Components library (a GIF encoder and decoder, not on NuGet): the members the
' program calls. GIFs are read and written with SixLabors.ImageSharp; frames are handed over as
' System.Drawing bitmaps.
Imports System.Drawing.Imaging
Imports SixLabors.ImageSharp.PixelFormats
Imports SixLabors.ImageSharp.Formats.Gif

Namespace Gif.Components

    Public Class GifDecoder
        Private ReadOnly frames As New List(Of System.Drawing.Image)

        ''' <summary>
        ''' Reads every frame of the GIF file, each as the whole picture at that moment; returns 0
        ''' when it was read.
        ''' </summary>
        Public Function Read(ByVal name As String) As Integer
            frames.Clear()
            Using gif As SixLabors.ImageSharp.Image(Of Rgba32) = SixLabors.ImageSharp.Image.Load(Of Rgba32)(name)
                For index As Integer = 0 To gif.Frames.Count - 1
                    Using frame As SixLabors.ImageSharp.Image(Of Rgba32) = gif.Frames.CloneFrame(index), png As New MemoryStream
                        SixLabors.ImageSharp.ImageExtensions.SaveAsPng(frame, png)
                        png.Position = 0
                        frames.Add(New Bitmap(png))
                    End Using
                Next
            End Using
            Return 0
        End Function

        Public Function GetFrameCount() As Integer
            Return frames.Count
        End Function

        Public Function GetFrame(ByVal index As Integer) As System.Drawing.Image
            Return frames(index)
        End Function
    End Class

    Public Class AnimatedGifEncoder
        Private fileName As String
        Private delayMs As Integer
        Private repeat As Integer = -1
        Private ReadOnly frames As New List(Of Bitmap)

        Public Function Start(ByVal file As String) As Boolean
            fileName = file
            frames.Clear()
            Return True
        End Function

        ''' <summary>
        ''' Time between frames in milliseconds.
        ''' </summary>
        Public Sub SetDelay(ByVal ms As Integer)
            delayMs = ms
        End Sub

        ''' <summary>
        ''' Frames per second; sets the delay to 1000 / fps milliseconds.
        ''' </summary>
        Public Sub SetFrameRate(ByVal fps As Single)
            If fps <> 0 Then delayMs = CInt(Math.Round(1000 / fps))
        End Sub

        ''' <summary>
        ''' Number of times to play the GIF; 0 loops forever, -1 plays it once.
        ''' </summary>
        Public Sub SetRepeat(ByVal iter As Integer)
            repeat = iter
        End Sub

        ''' <summary>
        ''' Adds a frame, drawn at the size of the first frame.
        ''' </summary>
        Public Function AddFrame(ByVal frame As System.Drawing.Image) As Boolean
            If frame Is Nothing OrElse fileName Is Nothing Then Return False
            Dim size As Size = If(frames.Count = 0, frame.Size, frames(0).Size)
            frames.Add(New Bitmap(frame, size))
            Return True
        End Function

        ''' <summary>
        ''' Writes the GIF; says whether the file was written.
        ''' </summary>
        Public Function Finish() As Boolean
            If fileName Is Nothing OrElse frames.Count = 0 Then Return False
            Try
                Using gif As SixLabors.ImageSharp.Image(Of Rgba32) = ToImageSharp(frames(0))
                    For index As Integer = 1 To frames.Count - 1
                        Using frame As SixLabors.ImageSharp.Image(Of Rgba32) = ToImageSharp(frames(index))
                            gif.Frames.AddFrame(frame.Frames.RootFrame)
                        End Using
                    Next
                    For Each frame As SixLabors.ImageSharp.ImageFrame In gif.Frames
                        SixLabors.ImageSharp.MetadataExtensions.GetGifMetadata(frame.Metadata).FrameDelay = CInt(Math.Round(delayMs / 10))
                    Next
                    If repeat >= 0 Then SixLabors.ImageSharp.MetadataExtensions.GetGifMetadata(gif.Metadata).RepeatCount = CUShort(repeat)
                    Using output As FileStream = File.Create(fileName)
                        gif.Save(output, New GifEncoder())
                    End Using
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        Private Shared Function ToImageSharp(ByVal frame As Bitmap) As SixLabors.ImageSharp.Image(Of Rgba32)
            Using png As New MemoryStream
                frame.Save(png, ImageFormat.Png)
                png.Position = 0
                Return SixLabors.ImageSharp.Image.Load(Of Rgba32)(png)
            End Using
        End Function
    End Class

End Namespace
