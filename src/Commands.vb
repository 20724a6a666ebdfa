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
            If Factory.UnzipAnimation(FileName) = False Then Exit Sub
            Dim explorer As New BootAnimationExplorer
            explorer.Show()
        End Sub
    End Class

End Class
