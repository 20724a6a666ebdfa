' Declares the state for the main Windows Forms window of a boot animation tool that talks to an
' Android device through AndroidLib. It holds designer controls as WithEvents fields, the events
' it announces finished work with, and shared strings, flags and lists for the chosen animation,
' sound and device. Two Thread objects are built when the form is constructed, bound to
' FlashToPhone and GetAnimation, so that work can run off the UI thread once Start is called. The
' constructor builds the designer layout, and Dispose releases the component container before the
' base form.
Imports System
Imports System.IO
Imports System.Threading
Imports Ionic.Zip
Imports Microsoft.VisualBasic
Imports RegawMOD.Android
Imports System.Drawing.Imaging

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Factory
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets handlers in this class attach to these controls with a Handles
    ''' clause, and VB rebinds those handlers automatically whenever a field is assigned a new
    ''' control.
    ''' </summary>
    Friend WithEvents btnViewFavorites As System.Windows.Forms.Button
    Friend WithEvents btnFlashToPhone_Main As System.Windows.Forms.Button
    Friend WithEvents picMain As System.Windows.Forms.PictureBox
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HowToUseBootAnimationFactoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadTheThreadOnXDADevelopersForumToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tpgMain As NoFlickerControls.NoFlickerTabPage
    Friend WithEvents tpgPreview As NoFlickerControls.NoFlickerTabPage
    Friend WithEvents Panel1 As NoFlickerControls.NoFlickerPanel
    Friend WithEvents Panel2 As NoFlickerControls.NoFlickerPanel
    Friend WithEvents tpgCreate_Preview As NoFlickerControls.NoFlickerTabPage
    Friend WithEvents tpgFlashToPhone As NoFlickerControls.NoFlickerTabPage
    Friend WithEvents tpgFavorites As NoFlickerControls.NoFlickerTabPage
    Friend WithEvents tpgPreviewFromPhone As NoFlickerControls.NoFlickerTabPage
    Friend WithEvents ViewChangelogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel3 As NoFlickerControls.NoFlickerPanel
    Friend WithEvents cboSoundName As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboSoundFolder As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnChooseSoundToFlash As System.Windows.Forms.Button
    Friend WithEvents chbReboot As System.Windows.Forms.CheckBox
    Friend WithEvents chbWaitForDevice As System.Windows.Forms.CheckBox
    Friend WithEvents chbGetSound As System.Windows.Forms.CheckBox
    Friend WithEvents NoFlickerPanel1 As NoFlickerControls.NoFlickerPanel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboSoundName_P As System.Windows.Forms.ComboBox
    Friend WithEvents cboSoundFolder_P As System.Windows.Forms.ComboBox
    Friend WithEvents chbRotateAnimation As System.Windows.Forms.CheckBox
    Friend WithEvents chbFlipAnimation As System.Windows.Forms.CheckBox
    Friend WithEvents cboFlipMode As System.Windows.Forms.ComboBox
    Friend WithEvents cboRotateMode As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The _pre and _prePhone groups are separate controls from the unsuffixed rotate and flip
    ''' fields, so each group's values must be read from its own fields.
    ''' </summary>
    Friend WithEvents cboRotateMode_pre As System.Windows.Forms.ComboBox
    Friend WithEvents cboFlipMode_pre As System.Windows.Forms.ComboBox
    Friend WithEvents chbRotateAnimation_pre As System.Windows.Forms.CheckBox
    Friend WithEvents chbFlipAnimation_pre As System.Windows.Forms.CheckBox
    Friend WithEvents btnExportAsGIF As System.Windows.Forms.Button
    Friend WithEvents cboRotateMode_prePhone As System.Windows.Forms.ComboBox
    Friend WithEvents cboFlipMode_prePhone As System.Windows.Forms.ComboBox
    Friend WithEvents chbRotateAnimation_prePhone As System.Windows.Forms.CheckBox
    Friend WithEvents chbFlipAnimation_prePhone As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Listeners attach through AddHandler or Handles; it fires only where RaiseEvent
    ''' CommandsChanged is executed.
    ''' </summary>
    Public Event CommandsChanged As CommandsChangedEventHandler

    'gets/sets fully-qualified path of file containing each list of FavoritesItems
    Public favoritesFile1 As String = AppDataPath & "\Boot Animation Factory\FavoritesFile1.bff"
    ''' <summary>
    ''' These paths are computed by field initializers before the body of New runs, so later changes
    ''' to AppDataPath do not change them.
    ''' </summary>
    Public favoritesFile2 As String = AppDataPath & "\Boot Animation Factory\FavoritesFile2.bff"
    Public favoritesFile3 As String = AppDataPath & "\Boot Animation Factory\FavoritesFile3.bff"

    '--threads----------------------------------------------------------------------------------------
    Public wrkFlashToPhone As New Thread(AddressOf FlashToPhone)
    ''' <summary>
    ''' Both threads are created but not started here; a Thread instance can be started only once,
    ''' so calling Start again on the same object after a run throws ThreadStateException.
    ''' </summary>
    Public wrkGetAnimation As New Thread(AddressOf GetAnimation)
    '--------------------------------------------------------------------------------------------------------

    '---------------AndroidLib declarations----------------------------------

    'we create a variable that will link to the android controller
    Public android As AndroidController
    'we create a variable that will be used to contain the selected device
    Public device As RegawMOD.Android.Device
    'we create a string that will contain the serial of the Android device
    'this will be used instead of the device id if not empty
    'this allows the user to load information from a non connected device
    Public strAndroidSerial As String
    '----------------------------------------------------------------------------

    Public bootAnimToBeFlashed As String = String.Empty
    ''' <summary>
    ''' Both start as String.Empty rather than Nothing, so comparisons against String.Empty work
    ''' before anything has been chosen.
    ''' </summary>
    Public bootSoundToBeFlashed As String = String.Empty
    Public FlashSound As Boolean = False
    Public FlashAnimation As Boolean = False
    Private phoneDir As String
    Private bootName As String
    Private soundDir_P As String
    Private soundName_P As String


    ''' <summary>
    ''' One As clause gives both names the String type; unlike the fields above, they start as
    ''' Nothing.
    ''' </summary>
    Public bootSound, strFileName As String
    ''' <summary>
    ''' The lists are created with the form, so callers can Add without checking for Nothing first.
    ''' </summary>
    Public lstFolders As New List(Of String)
    Public bootAnimationDir As String = String.Empty
    Public lstLoopCollection As New List(Of LoopItem)
    Public savedBootAnimation As String = String.Empty
    Public creatorSource As CreatorSourceDialog.Source
    ''' <summary>
    ''' Starts as a fresh Commands instance, so it is never Nothing until something assigns it.
    ''' </summary>
    Public currentCommands As New Commands

    Public Event FramesExported As FramesExportedEventHandler
    Public Event GifExported As GifExportedEventHandler

    Public soundDir As String
    Public soundName As String
    Public Event FlashingFinished As FlashingFinishedEventHandler

    ''' <summary>
    ''' Both flags default to False and sit beside the GetFinished event.
    ''' </summary>
    Public IsSoundGot As Boolean = False
    Public IsGetSuccessful As Boolean = False
    Public Event GetFinished As GetFinishedEventHandler

    ''' <summary>
    ''' InitializeComponent must run here so that the control fields are assigned before any other
    ''' code touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures the base Form's Dispose still runs if disposing the container
        ' throws.
        Try
            ' The container is released only on an explicit Dispose call, where disposing is True,
            ' and only if it was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
