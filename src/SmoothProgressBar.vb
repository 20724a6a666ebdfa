''' <summary>
''' A flat progress bar drawn in ProgressBarColor for Value between Minimum and Maximum.
''' </summary>
Public Class SmoothProgressBar
    Inherits UserControl

    Private min As Integer = 0
    Private max As Integer = 100
    Private val As Integer = 0
    Private barColor As Color = Color.LimeGreen

    Public Property Minimum As Integer
        Get
            Return min
        End Get
        Set(ByVal value As Integer)
            min = value
            ' Raising Minimum past Maximum pulls Maximum up with it, so min <= max holds. Value is
            ' then set again to clamp it into the new range: min set to 50 with val 20 gives val
            ' 50.
            If max < min Then max = min
            Me.Value = val
        End Set
    End Property

    Public Property Maximum As Integer
        Get
            Return max
        End Get
        Set(ByVal value As Integer)
            max = value
            ' Lowering Maximum below Minimum pulls Minimum down with it, and Value is clamped
            ' again.
            If min > max Then min = max
            Me.Value = val
        End Set
    End Property

    ''' <summary>
    ''' Kept between Minimum and Maximum.
    ''' </summary>
    Public Property Value As Integer
        Get
            Return val
        End Get
        Set(ByVal value As Integer)
            val = Math.Min(Math.Max(value, min), max)
            Invalidate()
        End Set
    End Property

    Public Property ProgressBarColor As Color
        Get
            Return barColor
        End Get
        Set(ByVal value As Color)
            barColor = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim width As Integer = 0
        ' Width is the value's share of the range, multiplied in Long so the Integer product
        ' cannot overflow. With width 200, range 0..100 and val 25 it is 200*25\100 = 50. An empty
        ' range, where max = min, draws no bar.
        If max > min Then width = CInt(ClientSize.Width * CLng(val - min) \ (max - min))
        Using brush As New SolidBrush(barColor)
            e.Graphics.FillRectangle(brush, 0, 0, width, ClientSize.Height)
        End Using
        ControlPaint.DrawBorder(e.Graphics, ClientRectangle, Color.Gray, ButtonBorderStyle.Solid)
        MyBase.OnPaint(e)
    End Sub
End Class
