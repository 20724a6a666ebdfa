Imports System.Drawing.Imaging

''' <summary>
''' Boot animation files made for the tests, in a fresh temporary folder each.
''' </summary>
Public Module TestData
    Public ReadOnly Colors As Color() = {Color.Red, Color.Lime, Color.Blue, Color.Yellow, Color.White, Color.Magenta}

    Public Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "baf-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>
    ''' A frame whose left half has the color and whose right half is black.
    ''' </summary>
    Public Function Frame(ByVal color As Color, Optional ByVal width As Integer = 40, Optional ByVal height As Integer = 30) As Bitmap
        Dim frame1 As New Bitmap(width, height, PixelFormat.Format32bppArgb)
        Using g As Graphics = Graphics.FromImage(frame1)
            g.Clear(Color.Black)
            Using brush As New SolidBrush(color)
                g.FillRectangle(brush, 0, 0, width \ 2, height)
            End Using
        End Using
        Return frame1
    End Function

    ''' <summary>
    ''' Part folders under root, e.g. {2, 3} gives part0 with 2 frames and part1 with 3, colored in
    ''' turn by Colors.
    ''' </summary>
    Public Function MakeParts(ByVal root As String, ByVal ParamArray frameCounts As Integer()) As String
        Dim next1 As Integer = 0
        For part As Integer = 0 To frameCounts.Length - 1
            Dim folder As String = Path.Combine(root, "part" & part)
            Directory.CreateDirectory(folder)
            For index As Integer = 1 To frameCounts(part)
                Using frame1 As Bitmap = Frame(Colors(next1 Mod Colors.Length))
                    frame1.Save(Path.Combine(folder, String.Format("frame_{0:D3}.png", index)), ImageFormat.Png)
                End Using
                next1 += 1
            Next
        Next
        Return root
    End Function

    ''' <summary>
    ''' A boot animation zip: desc.txt with these lines at its root and the part folders.
    ''' </summary>
    Public Function MakeZip(ByVal descLines As String(), ByVal ParamArray frameCounts As Integer()) As String
        Dim parts As String = MakeParts(NewFolder(), frameCounts)
        Dim zipPath As String = Path.Combine(NewFolder(), "bootanimation.zip")
        Using zip As New Ionic.Zip.ZipFile
            For Each folder As String In Directory.GetDirectories(parts)
                zip.AddDirectory(folder, Path.GetFileName(folder))
            Next
            If descLines IsNot Nothing Then zip.AddEntry("desc.txt", String.Join(vbLf, descLines) & vbLf)
            zip.Save(zipPath)
        End Using
        Return zipPath
    End Function

    ''' <summary>
    ''' The color of a frame's left half, as seen in the image.
    ''' </summary>
    Public Function LeftColor(ByVal image As Image) As Color
        Return CType(image, Bitmap).GetPixel(2, image.Height \ 2)
    End Function

    Public Function SameColor(ByVal a As Color, ByVal b As Color) As Boolean
        Return Math.Abs(CInt(a.R) - b.R) < 40 AndAlso Math.Abs(CInt(a.G) - b.G) < 40 AndAlso Math.Abs(CInt(a.B) - b.B) < 40
    End Function
End Module
