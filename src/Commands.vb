''' <summary>
''' The command set of the three command pictures in the main window's top panel: what each does,
''' its picture and its tool tip.
''' </summary>
Public Class Commands
    Public functions As New CommandFunctions
    Public Command_1_Image As Image
    Public Command_2_Image As Image
    Public Command_3_Image As Image
    Public Command_1_ToolTip As String
    Public Command_2_ToolTip As String
    Public Command_3_ToolTip As String
End Class

''' <summary>
''' What the three commands do; the base set does nothing.
''' </summary>
Public Class CommandFunctions

    Public Overridable Sub Command1()
    End Sub

    Public Overridable Sub Command2()
    End Sub

    Public Overridable Sub Command3()
    End Sub

    ''' <summary>
    ''' The preview tab's commands, on the boot animation chosen there.
    ''' </summary>
    Public Class PreviewFunctions
        Inherits CommandFunctions

        Protected Overridable ReadOnly Property FileName As String
            Get
                Return Factory.strFileName
            End Get
        End Property

        ''' <summary>
        ''' Add the boot animation to favorites, under the file's name or, when
        ''' My.Settings.PromptFavName, under the name typed in RenameDialog.
        ''' </summary>
        Public Overrides Sub Command1()
            Dim name As String = IO.Path.GetFileName(FileName)
            If My.Settings.PromptFavName Then
                Dim dialog As New RenameDialog
                If dialog.ShowDialog(Factory) <> DialogResult.OK Then Exit Sub
                name = dialog.Value
            End If
            Dim fav As New ListViewItem(name)
            fav.SubItems.Add(FileName)
            fav.SubItems.Add(Factory.CurrentDate)
            Factory.lvwFavorites.Items.Add(fav)
        End Sub

        ''' <summary>
        ''' Push the boot animation to your phone.
        ''' </summary>
        Public Overrides Sub Command2()
            Factory.ChooseAnimationToFlash(FileName)
            Factory.tbcTabs.SelectTab(Factory.tpgFlashToPhone)
        End Sub

        ''' <summary>
        ''' Explore the boot animation.
        ''' </summary>
        Public Overrides Sub Command3()
            Factory.ExploreAnimation(FileName)
        End Sub
    End Class

    ''' <summary>
    ''' The creator tab's commands: the preview tab's, on the boot animation saved as .zip.
    ''' </summary>
    Public Class CreatorFunctions
        Inherits PreviewFunctions

        Protected Overrides ReadOnly Property FileName As String
            Get
                Return Factory.savedBootAnimation
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The flash tab's command: Stop, which ends the running transfer at its next checkpoint.
    ''' </summary>
    Public Class FlashFunctions
        Inherits CommandFunctions

        Public Overrides Sub Command1()
            Factory.quitWait = True
        End Sub
    End Class

    ''' <summary>
    ''' The phone tab's commands: Stop, then save the boot animation and the boot sound pulled
    ''' from the phone.
    ''' </summary>
    Public Class PhoneFunctions
        Inherits FlashFunctions

        Public Overrides Sub Command2()
            SaveCopy(Factory.AppDataPath & "\Boot Animation Factory\bootanimation.zip", "Save boot animation", "Android boot animations (*.zip)|*.zip")
        End Sub

        Public Overrides Sub Command3()
            SaveCopy(Factory.AppDataPath & "\Boot Animation Factory\android_audio.mp3", "Save boot sound", "MP3 files (*.mp3)|*.mp3")
        End Sub

        Private Sub SaveCopy(ByVal source As String, ByVal title As String, ByVal filter As String)
            Dim sfd As New SaveFileDialog
            sfd.Title = title
            sfd.Filter = filter
            If sfd.ShowDialog(Factory) = DialogResult.OK Then
                FileIO.FileSystem.CopyFile(source, sfd.FileName, True)
            End If
        End Sub
    End Class

    ''' <summary>
    ''' The favorites tab's commands, on the selected favorite.
    ''' </summary>
    Public Class FavoritesFunctions
        Inherits CommandFunctions

        Private ReadOnly Property Selected As ListViewItem
            Get
                Return Factory.lvwFavorites.SelectedItems(0)
            End Get
        End Property

        ''' <summary>
        ''' Preview the favorite: load it into the preview tab and show that tab.
        ''' </summary>
        Public Overrides Sub Command1()
            Factory.LoadZip(Selected.SubItems(1).Text)
            Factory.tbcTabs.SelectTab(Factory.tpgPreview)
        End Sub

        ''' <summary>
        ''' Rename the favorite with the name typed in RenameDialog.
        ''' </summary>
        Public Overrides Sub Command2()
            Dim dialog As New RenameDialog
            If dialog.ShowDialog(Factory) = DialogResult.OK Then Selected.Text = dialog.Value
        End Sub

        ''' <summary>
        ''' Remove the favorite, asking first when My.Settings.PromptFavRemoval.
        ''' </summary>
        Public Overrides Sub Command3()
            If My.Settings.PromptFavRemoval AndAlso MessageBox.Show("Do you want to remove '" & Selected.Text & "' from your favorites?", "Boot Animation Factory", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
            Factory.lvwFavorites.Items.Remove(Selected)
            Factory.SetEnabled(False, Factory.picCommand_1, Factory.picCommand_2, Factory.picCommand_3)
        End Sub
    End Class

End Class
