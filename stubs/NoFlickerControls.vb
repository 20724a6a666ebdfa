' Stand-in for the NoFlickerControls library, which can't be had: a Panel and a TabPage that paint
' double-buffered, so their gradient backgrounds do not flicker.
Namespace NoFlickerControls

    Public Class NoFlickerPanel
        Inherits Panel

        Public Sub New()
            DoubleBuffered = True
        End Sub
    End Class

    Public Class NoFlickerTabPage
        Inherits TabPage

        ''' <summary>
        ''' Adds itself to the container, as the designer's components list expects.
        ''' </summary>
        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            DoubleBuffered = True
            container.Add(Me)
        End Sub
    End Class

End Namespace
