' Handles the form's start and shutdown. On load it makes sure the program's folder under
' application data exists, restores the favorites list when all three favorites files are present,
' and may start an update check on its own thread. On closing, a running flash or pull worker
' makes the user choose between ending it and keeping the form open. quitWait is set only when the
' user chooses to end it. Favorites and settings are then saved before the process ends.
Option Explicit On
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Threading
Imports System.ComponentModel
Imports Ionic.Zip
Imports Gif.Components
Imports System.Drawing.Imaging
Imports System.Drawing
Partial Public Class Factory
    Inherits System.Windows.Forms.Form

#Region "Declarations"
    Public Shared AppDataPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
    ''' <summary>
    ''' Set to True only in FormClosing, when the user agrees to end a running worker.
    ''' </summary>
    Public Shared quitWait As Boolean = False

#End Region
#Region "Events"
    Public ReadOnly Property CurrentDate() As String
        Get
            ' Gives day.month.year and then the short time, with no zero padding on the day or
            ' month.
            Return Today.Day & "." & Today.Month & "." & Today.Year & " " & TimeOfDay.ToShortTimeString
        End Get
    End Property
#End Region
#Region "Form"
    Private Sub Factory_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only one prompt is shown: the flash worker is checked first, and the pull worker only if
        ' flashing is not running.
        If wrkFlashToPhone.IsAlive = True Then
            Dim dr As DialogResult = MessageBox.Show("The flashing process is still running. You must end it before exiting Boot Animation Factory. Do you want to end it now?", "Boot Animation Factory", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If dr = DialogResult.OK Then
                quitWait = True
            Else
                ' Cancelling keeps the form open, and Exit Sub skips the saving below.
                e.Cancel = True
                Exit Sub
            End If
        ElseIf wrkGetAnimation.IsAlive = True Then
            Dim dr As DialogResult = MessageBox.Show("The pulling process is still running. You must end it before exiting Boot Animation Factory. Do you want to end it now?", "Boot Animation Factory", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If dr = DialogResult.OK Then
                quitWait = True
            Else
                e.Cancel = True
                Exit Sub
            End If
        End If
        ' Saving has to come before End, which stops the process at once.
        SaveFavorites()
        My.Settings.Save()
        End
    End Sub
    Private Sub Factory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If FileIO.FileSystem.DirectoryExists(AppDataPath & "\Boot Animation Factory") = False Then FileIO.FileSystem.CreateDirectory(AppDataPath & "\Boot Animation Factory")
        ' The list loads only when all three files exist. And evaluates all three checks, with no
        ' short-circuit.
        If FileIO.FileSystem.FileExists(favoritesFile1) = True And FileIO.FileSystem.FileExists(favoritesFile2) = True And FileIO.FileSystem.FileExists(favoritesFile3) = True Then LoadFavorites()
        If My.Settings.AutoUpdateCheck = True Then
            ' The web request runs off the UI thread, so a slow server does not delay the form's
            ' load.
            Dim checker As New System.Threading.Thread(AddressOf CheckForUpdates)
            checker.Start()
        End If
    End Sub
    ''' <summary>
    ''' Reads the version file at My.Settings.UpdateUrl: its first line is the newest version, its
    ''' second the download address. It runs on its own thread, so a failed read ends quietly.
    ''' </summary>
    Public Sub CheckForUpdates()
        If My.Settings.UpdateUrl = String.Empty Then Exit Sub
        Try
            ' Splitting on both CRLF and LF accepts either line ending. A version line that cannot
            ' be parsed, or a missing second line, throws into the empty Catch.
            Dim lines As String() = New Net.WebClient().DownloadString(My.Settings.UpdateUrl).Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None)
            If New Version(lines(0).Trim) > My.Application.Info.Version Then
                If MessageBox.Show("Version " & lines(0).Trim & " of Boot Animation Factory is available. Do you want to open its download address?", "Boot Animation Factory", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                    Process.Start(lines(1).Trim)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub LoadFavorites()
        ' These text boxes are never shown. Their Lines property splits each file's text into
        ' lines.
        Dim anim As New TextBox
        Dim sound As New TextBox
        Dim phone As New TextBox

        anim.Multiline = True
        sound.Multiline = True
        phone.Multiline = True

        anim.Text = FileIO.FileSystem.ReadAllText(favoritesFile1)
        sound.Text = FileIO.FileSystem.ReadAllText(favoritesFile2)
        phone.Text = FileIO.FileSystem.ReadAllText(favoritesFile3)

        ' The animation file sets the row count, and line i of each file forms one row. If the
        ' sound or phone file has fewer lines, ElementAt throws.
        For i As Integer = 0 To anim.Lines.Count - 1
            Dim fav As New ListViewItem
            fav.Text = anim.Lines.ElementAt(i)
            fav.SubItems.Add(sound.Lines.ElementAt(i))
            fav.SubItems.Add(phone.Lines.ElementAt(i))
            lvwFavorites.Items.Add(fav)
        Next
    End Sub
#End Region
End Class
