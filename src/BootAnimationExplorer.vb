' Shows the temp folder as a tree and lets the user preview or export its contents. Each subfolder
' becomes a node with its files as children, and a fixed desc.txt node is added at the root.
' Selecting a node shows the desc text or previews the frame image. Right-clicking opens a context
' menu whose item copies the selected file to a path chosen in a save dialog. Node paths are
' joined to tempDir, so the tree must mirror the folder layout.
Imports System.IO

Public Class BootAnimationExplorer

    ''' <summary>
    ''' Built once when the form is created, and used as the root for every file lookup below.
    ''' </summary>
    Dim tempDir As String = Factory.AppDataPath & "\Boot Animation Factory\Temp"

    Private Sub BootAnimationExplorer_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Only one level of subfolders is listed. Loose files in tempDir are not shown, apart from
        ' the desc.txt node added after the loop.
        For Each directory As String In FileIO.FileSystem.GetDirectories(tempDir)

            Dim dirInfo As New IO.DirectoryInfo(directory)
            Dim dirNode As New TreeNode

            dirNode.Text = dirInfo.Name
            ' Image indexes into the tree's image list: 0 for folders, 1 for frame files and 2 for
            ' the desc text.
            dirNode.ImageIndex = 0
            dirNode.SelectedImageIndex = 0

            For Each imgFile As String In FileIO.FileSystem.GetFiles(directory)

                Dim fileNfo As New IO.FileInfo(imgFile)
                Dim imgNode As New TreeNode

                imgNode.Text = fileNfo.Name
                imgNode.ImageIndex = 1
                imgNode.SelectedImageIndex = 1

                dirNode.Nodes.Add(imgNode)
            Next
            trvRoot.Nodes.Add(dirNode)
        Next

        ' Added whether or not the file exists. A missing file then fails silently when the node
        ' is selected.
        Dim descNode As New TreeNode
        descNode.Text = "desc.txt"
        descNode.ImageIndex = 2
        descNode.SelectedImageIndex = 2

        trvRoot.Nodes.Add(descNode)

    End Sub

    Private Sub trvRoot_AfterSelect(sender As Object, e As EventArgs) Handles trvRoot.AfterSelect
        Try
            If trvRoot.SelectedNode.Text = "desc.txt" Then
                txtDesc.Text = FileIO.FileSystem.ReadAllText(tempDir & "\" & trvRoot.SelectedNode.Text)
            Else
                ' With the default "\" separator, a frame node's FullPath is "folder\file", so it
                ' resolves under tempDir. If the image load throws, the empty catch leaves the
                ' preview unchanged.
                Dim previewImage As Image = ImageLoader.FromFileNoLock(tempDir & "\" & trvRoot.SelectedNode.FullPath)
                picFrame.Image = previewImage
                ' Resizes the picture box to the image's own pixel size.
                picFrame.Size = previewImage.Size
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub trvRoot_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles trvRoot.NodeMouseClick
        ' Selecting the node on any click, before the menu opens, makes the menu items act on the
        ' clicked node.
        trvRoot.SelectedNode = e.Node

        If e.Button = Windows.Forms.MouseButtons.Right Then
            If trvRoot.SelectedNode.Text = "desc.txt" Then
                cmsDesc.Show(Control.MousePosition)
            Else
                cmsFrame.Show(Control.MousePosition)
            End If
        End If
    End Sub

    Private Sub SaveDesctxtFileAsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveDesctxtFileAsToolStripMenuItem.Click
        Try
            Dim sfdSaver As New SaveFileDialog

            sfdSaver.Filter = "Text files (*.txt)|*.txt"
            sfdSaver.Title = "Save desc.txt file as..."

            If sfdSaver.ShowDialog(Me) = DialogResult.OK Then
                ' The True argument overwrites any existing file at the destination.
                FileIO.FileSystem.CopyFile(tempDir & "\" & trvRoot.SelectedNode.Text, sfdSaver.FileName, True)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub SaveFrameAsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveFrameAsToolStripMenuItem.Click
        Try
            Dim sfdSaver As New SaveFileDialog
            Dim fileNfo As New FileInfo(tempDir & "\" & trvRoot.SelectedNode.FullPath)

            ' Builds the filter from the frame's extension. For ".png" this gives ".png files
            ' (*.png)|*.png".
            sfdSaver.Filter = fileNfo.Extension & " files (*" & fileNfo.Extension & ")|*" & fileNfo.Extension
            sfdSaver.Title = "Save frame as..."

            If sfdSaver.ShowDialog(Me) = DialogResult.OK Then
                FileIO.FileSystem.CopyFile(fileNfo.FullName, sfdSaver.FileName, True)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
End Class
