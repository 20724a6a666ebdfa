' Stand-in for the Windows Media Player ActiveX control (AxWMPLib / WMPLib), a renderer and sound
' device that can't be had here. It keeps the URL and whether it plays, and writes
' "Playing: <URL>" or "Stopped" to standard output, so a run shows what would sound.
Namespace WMPLib

    Public Class WindowsMediaPlayerControls
        Private ReadOnly owner As AxWMPLib.AxWindowsMediaPlayer

        Friend Sub New(ByVal player As AxWMPLib.AxWindowsMediaPlayer)
            owner = player
        End Sub

        Public Sub play()
            owner.IsPlaying = True
            Console.WriteLine("Playing: " & owner.URL)
        End Sub

        Public Sub [stop]()
            owner.IsPlaying = False
            Console.WriteLine("Stopped")
        End Sub
    End Class

End Namespace

Namespace AxWMPLib

    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public Property URL As String = String.Empty
        Public Property IsPlaying As Boolean
        Public Property OcxState As AxHost.State
        Public ReadOnly Property Ctlcontrols As WMPLib.WindowsMediaPlayerControls

        Public Sub New()
            Ctlcontrols = New WMPLib.WindowsMediaPlayerControls(Me)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
