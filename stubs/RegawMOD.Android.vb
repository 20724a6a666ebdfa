' Stand-in for the Android debug bridge library (RegawMOD.Android, Windows-only, not on NuGet) and
' for the phone itself. A phone is a folder: every subfolder of the folder named by the environment
' variable ANDROID_DEVICES is a connected device whose serial is the subfolder's name, and a phone
' path such as /system/media/bootanimation.zip lives at <device folder>/system/media/bootanimation.zip.
' A file "state" in a device folder holding e.g. "recovery" marks a device not booted into Android.
Namespace RegawMOD.Android

    Public Enum DeviceState
        Online
        Recovery
        Fastboot
        Sideload
        Unauthorized
        Unknown
    End Enum

    Public Class Device
        Public ReadOnly Property SerialNumber As String
        Friend ReadOnly Property Folder As String

        Friend Sub New(ByVal folder As String)
            Me.Folder = folder
            SerialNumber = Path.GetFileName(folder)
        End Sub

        Public ReadOnly Property State As DeviceState
            Get
                Dim stateFile As String = Path.Combine(Folder, "state")
                If Not File.Exists(stateFile) Then Return DeviceState.Online
                Dim result As DeviceState
                If [Enum].TryParse(File.ReadAllText(stateFile).Trim(), True, result) Then Return result
                Return DeviceState.Unknown
            End Get
        End Property

        ''' <summary>
        ''' The local file that stands for a path on the phone.
        ''' </summary>
        Friend Function LocalPath(ByVal phonePath As String) As String
            Return Path.Combine(Folder, phonePath.TrimStart("/"c))
        End Function
    End Class

    Public Class AndroidController
        Implements IDisposable

        Private Shared current As AndroidController

        Public Shared ReadOnly Property Instance As AndroidController
            Get
                If current Is Nothing Then current = New AndroidController
                Return current
            End Get
        End Property

        ''' <summary>
        ''' The device folders as they are now: read afresh on every access.
        ''' </summary>
        Friend Shared Function DeviceFolders() As List(Of String)
            Dim root As String = Environment.GetEnvironmentVariable("ANDROID_DEVICES")
            Dim folders As New List(Of String)
            If Not String.IsNullOrEmpty(root) AndAlso Directory.Exists(root) Then folders.AddRange(Directory.GetDirectories(root))
            folders.Sort(StringComparer.Ordinal)
            Return folders
        End Function

        Public ReadOnly Property ConnectedDevices As List(Of String)
            Get
                Return DeviceFolders().ConvertAll(Function(folder) Path.GetFileName(folder))
            End Get
        End Property

        Public Function GetConnectedDevice(ByVal serial As String) As Device
            Dim folder As String = DeviceFolders().Find(Function(f) Path.GetFileName(f) = serial)
            If folder Is Nothing Then Return Nothing
            Return New Device(folder)
        End Function

        Public Sub UpdateDeviceList()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            current = Nothing
        End Sub
    End Class

    Public Class AdbCommand
        Friend ReadOnly Arguments As List(Of String)

        Friend Sub New(ByVal arguments As List(Of String))
            Me.Arguments = arguments
        End Sub
    End Class

    Public NotInheritable Class Adb

        ''' <summary>
        ''' Splits a command line into its arguments; double quotes keep spaces inside one argument.
        ''' </summary>
        Public Shared Function FormAdbCommand(ByVal command As String) As AdbCommand
            Dim arguments As New List(Of String)
            Dim current As New Text.StringBuilder
            Dim quoted, started As Boolean
            For Each c As Char In command
                If c = """"c Then
                    quoted = Not quoted
                    started = True
                ElseIf c = " "c AndAlso Not quoted Then
                    If started Then arguments.Add(current.ToString())
                    current.Clear()
                    started = False
                Else
                    current.Append(c)
                    started = True
                End If
            Next
            If started Then arguments.Add(current.ToString())
            Return New AdbCommand(arguments)
        End Function

        ''' <summary>
        ''' Carries out push, pull, remount and reboot on the first device, and returns what adb
        ''' would print.
        ''' </summary>
        Public Shared Function ExecuteAdbCommand(ByVal command As AdbCommand) As String
            Dim folders As List(Of String) = AndroidController.DeviceFolders()
            If folders.Count = 0 Then Return "error: no devices/emulators found"
            Dim phone As New Device(folders(0))
            Dim args As List(Of String) = command.Arguments
            Select Case If(args.Count > 0, args(0), String.Empty)
                Case "push"
                    If Not File.Exists(args(1)) Then Return "adb: error: cannot stat '" & args(1) & "': No such file or directory"
                    Dim target As String = phone.LocalPath(args(2))
                    Directory.CreateDirectory(Path.GetDirectoryName(target))
                    File.Copy(args(1), target, True)
                    Return args(1) & ": 1 file pushed. (" & New FileInfo(target).Length & " bytes)"
                Case "pull"
                    Dim source As String = phone.LocalPath(args(1))
                    If Not File.Exists(source) Then Return "adb: error: failed to stat remote object '" & args(1) & "': No such file or directory"
                    File.Copy(source, args(2), True)
                    Return args(1) & ": 1 file pulled. (" & New FileInfo(source).Length & " bytes)"
                Case "remount"
                    Return "remount succeeded"
                Case "reboot"
                    Return String.Empty
                Case Else
                    Return "adb: unknown command " & String.Join(" ", args)
            End Select
        End Function
    End Class

End Namespace
