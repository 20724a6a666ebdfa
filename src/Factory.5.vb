' Builds an Android boot animation from frame folders. The user either picks a folder of part
' subfolders or picks a GIF, whose frames are exported into a part0 subfolder. The user then edits
' a list whose first row holds the base width, height and speed, and whose further rows match
' lstLoopCollection one to one. Saving as zip writes desc.txt from those rows and packs it with
' each folder a loop names; saving as GIF encodes the loops' frames into one animation. GIF import
' and export run on worker threads while StatusForm is shown modally, and each worker finishes by
' raising an event whose UI-thread handler closes StatusForm.
#Region "Imports"

Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports System.Threading
Imports WMPLib
Imports RegawMOD.Android
Imports Gif.Components
Imports System.Drawing.Drawing2D

#End Region

Partial Public Class Factory
    Inherits System.Windows.Forms.Form

#Region "Declarations"


#End Region


#Region "Folder"

    Private Sub btnChooseFolder_Click(sender As System.Object, e As System.EventArgs) Handles btnChooseFolder.Click

        ' creatorSource decides whether the user picks an existing folder of part subfolders or a
        ' GIF to split into frames.
        Select Case creatorSource
            Case CreatorSourceDialog.Source.Folder
                Dim fbd As New FolderBrowserDialog
                With fbd
                    .ShowNewFolderButton = False
                    .Description = "Select the folder in which your 'part' folders are."
                End With
                If fbd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    btnChooseFolder.TextAlign = ContentAlignment.MiddleRight
                    bootAnimationDir = fbd.SelectedPath


                    Dim firstFrame As FileInfo
                    Dim frameSize As Size
                    Dim success As Boolean
                    Try
                        ' Probes the first file of the first subfolder; a folder with no
                        ' subfolders, an empty first subfolder or a file that is not an image
                        ' throws here and is treated as an invalid choice.
                        firstFrame = New FileInfo(FileIO.FileSystem.GetFiles(FileIO.FileSystem.GetDirectories(bootAnimationDir)(0))(0))
                        frameSize = New Size
                        frameSize.Width = ImageLoader.FromFileNoLock(firstFrame.FullName).Width
                        frameSize.Height = ImageLoader.FromFileNoLock(firstFrame.FullName).Height
                        success = True
                    Catch ex As Exception
                        success = False
                    End Try


                    ' On a failed probe, the state from any earlier choice is cleared and the
                    ' dependent controls are disabled, so nothing can be saved from a half-loaded
                    ' folder.
                    If Not success Then
                        btnChooseFolder.Image = My.Resources.cross_32
                        SetEnabled(False, chbBootSound_Folder, chbRepeat_Folder, chbNotRepeat_Folder, _
                                   btnChooseBootSound_Folder, chbUseCustomSize, btnAddLoop, _
                                   btnEdit, btnRemoveLoop, btnSave, btnPreview_Folder)
                        lstFolders.Clear()
                        lstProperties.Items.Clear()
                        lstLoopCollection.Clear()
                        SetEnabled(False, picCommand_1, picCommand_2, picCommand_3)
                        Exit Sub
                    End If



                    ' lstFolders holds full paths of every subfolder; the zip save later matches
                    ' their last path segment against loop folder names.
                    lstFolders.Clear()
                    For Each i As String In FileIO.FileSystem.GetDirectories(fbd.SelectedPath)
                        lstFolders.Add(i)
                    Next


                    Dim checker As Image = Image.FromFile(FileIO.FileSystem.GetFiles(lstFolders.Item(0)).Item(0))
                    ' Only the first frame of the first folder is checked for an indexed pixel
                    ' format; other frames are not inspected.
                    If checker.PixelFormat = Drawing.Imaging.PixelFormat.Indexed Or checker.PixelFormat = Drawing.Imaging.PixelFormat.Format1bppIndexed Or _
                        checker.PixelFormat = Drawing.Imaging.PixelFormat.Format4bppIndexed Or checker.PixelFormat = Drawing.Imaging.PixelFormat.Format8bppIndexed Then
                        btnChooseFolder.Image = My.Resources.exclamation_32
                        ' The default button is No, so pressing Enter stops the load. Answering
                        ' Yes keeps the exclamation icon and carries on with the normal setup
                        ' below.
                        If MessageBox.Show("Your boot animation contains frames that have indexed colors. Your boot animation won't work on your Android device. Do you want to continue anyway?", "Boot Animation Factory", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                            SetEnabled(False, chbBootSound_Folder, chbRepeat_Folder, chbNotRepeat_Folder, _
                                       btnChooseBootSound_Folder, chbUseCustomSize, btnAddLoop, _
                                       btnEdit, btnRemoveLoop, btnSave, btnPreview_Folder, chbFlipAnimation, chbRotateAnimation, cboFlipMode, cboRotateMode)
                            SetEnabled(False, picCommand_1, picCommand_2, picCommand_3)
                            Exit Sub
                        End If
                    Else
                        btnChooseFolder.Image = My.Resources.tick
                    End If


                    ' The list always starts with a single row for the base properties; loop rows
                    ' are added after it, so loop i sits at list row i + 1.
                    lstProperties.Items.Clear()
                    lstLoopCollection.Clear()


                    Dim firstFile As New FileInfo(FileIO.FileSystem.GetFiles(FileIO.FileSystem.GetDirectories(bootAnimationDir)(0))(0))
                    ' The base size defaults to the pixel size of the first frame, and the speed
                    ' defaults to 30; both can be changed later through btnEdit on row 0.
                    BaseProperties.size = ImageLoader.FromFileNoLock(firstFile.FullName).Size
                    BaseProperties.speed = 30

                    ' Row 0 text is "width, height, speed", for example "480, 800, 30".
                    lstProperties.Items.Add(BaseProperties.size.Width & ", " & BaseProperties.size.Height & ", " & BaseProperties.speed)

                    SetEnabled(True, chbBootSound_Folder, chbRepeat_Folder, chbNotRepeat_Folder, _
                               chbUseCustomSize, btnAddLoop, chbFlipAnimation, chbRotateAnimation)

                    ToolTip1.SetToolTip(btnChooseFolder, fbd.SelectedPath)

                    SetEnabled(False, picCommand_1, picCommand_2, picCommand_3)
                    ' The sound button follows the check box state rather than being enabled
                    ' unconditionally.
                    btnChooseBootSound_Folder.Enabled = chbBootSound_Folder.Checked
                End If
            Case CreatorSourceDialog.Source.GIF
                Dim ofd As New OpenFileDialog
                With ofd
                    .Title = "Choose GIF animation"
                    .Filter = "GIF animations (*.gif)|*.gif"
                End With
                If ofd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    Dim fbd As New FolderBrowserDialog
                    With fbd
                        .Description = "Select where the frames from the GIF animation should be exported"
                        .ShowNewFolderButton = True
                    End With
                    If fbd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                        bootAnimationDir = fbd.SelectedPath
                        ' Any existing part0 folder is deleted with all its contents first, so
                        ' frames from an earlier export cannot mix with the new ones.
                        If FileIO.FileSystem.DirectoryExists(fbd.SelectedPath + "\part0") Then
                            FileIO.FileSystem.DeleteDirectory(fbd.SelectedPath + "\part0", FileIO.DeleteDirectoryOption.DeleteAllContents)
                        End If
                        FileIO.FileSystem.CreateDirectory(fbd.SelectedPath + "\part0")
                        ' Frames are exported on a worker thread. ShowDialog then blocks the form
                        ' until ExportFrames_FramesExported closes StatusForm.
                        Dim th As New Thread(AddressOf ExportFrames)
                        th.Start(ofd.FileName)
                        StatusForm.Text = "Exporting frames from GIF animation"
                        StatusForm.ShowDialog(Me)
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Export the frames from a GIF animation.
    ''' </summary>
    ''' <param name="gif">The location of the GIF animation.</param>
    Public Sub ExportFrames(ByVal gif As String)
        Dim gifDecoder As New GifDecoder
        UpdateStatus("Reading GIF animation...")
        gifDecoder.Read(gif)
        ' Reads the whole GIF first, then saves each decoded frame as a PNG into part0 under
        ' bootAnimationDir.
        Dim frameCount As Integer = gifDecoder.GetFrameCount

        For arrayNumber = 0 To frameCount - 1
            Dim frame As Image = gifDecoder.GetFrame(arrayNumber)
            Dim frameNumber As Integer = arrayNumber + 1

            ' Pads the 1-based frame number to four digits. Frame 7 gives "0007" and the file
            ' "frame_10007.png"; from 10000 on, no zeros are added.
            Dim numbers As Integer = 4 - frameNumber.ToString.Length
            Dim numbersAsString As String = ""
            For times = 1 To numbers Step 1
                numbersAsString += "0"
            Next
            numbersAsString &= frameNumber
            UpdateStatus("Exporting frame " & frameNumber & "...")
            frame.Save(IO.Path.Combine(bootAnimationDir, "part0", "frame_1" & numbersAsString & ".png"), Imaging.ImageFormat.Png)

        Next

        ' Runs on the worker thread, so the handler must marshal back to the UI thread before
        ' touching controls.
        RaiseEvent FramesExported(gif)
    End Sub


    ''' <summary>
    ''' Handles the FramesExported event.
    ''' </summary>
    ''' <param name="gif">The GIF animation.</param>
    Public Sub ExportFrames_FramesExported(ByVal gif As String) Handles Me.FramesExported

        If Me.InvokeRequired Then
            ' Re-enters this handler on the UI thread with the same argument; only that call does
            ' the work in the Else branch.
            Me.Invoke(New Action(Of String)(AddressOf ExportFrames_FramesExported), gif)
        Else


            ' Closing StatusForm ends the modal ShowDialog started in btnChooseFolder_Click.
            StatusForm.Close()


            lstFolders.Clear()
            ' After a GIF import, the only frame folder offered is part0.
            lstFolders.Add(bootAnimationDir + "\part0")
            btnChooseFolder.Image = My.Resources.tick
            lstProperties.Items.Clear()
            lstLoopCollection.Clear()


            ' The base size comes from the first file of the first subfolder, and the speed is
            ' reset to 30, the same as in the folder path.
            Dim firstFile As New FileInfo(FileIO.FileSystem.GetFiles(FileIO.FileSystem.GetDirectories(bootAnimationDir)(0))(0))
            BaseProperties.size = ImageLoader.FromFileNoLock(firstFile.FullName).Size
            BaseProperties.speed = 30

            lstProperties.Items.Add(BaseProperties.size.Width & ", " & BaseProperties.size.Height & ", " & BaseProperties.speed)

            SetEnabled(True, chbBootSound_Folder, chbRepeat_Folder, chbNotRepeat_Folder, _
                       chbUseCustomSize, btnAddLoop)

            ' The tooltip shows the source GIF path, while bootAnimationDir holds the export
            ' folder.
            ToolTip1.SetToolTip(btnChooseFolder, gif)

            SetEnabled(False, picCommand_1, picCommand_2, picCommand_3)
            btnChooseBootSound_Folder.Enabled = chbBootSound_Folder.Checked

        End If

    End Sub


#End Region


#Region "Loop Management"

    Private Sub btnRemoveLoop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveLoop.Click
        ' The loop index is one less than the list row because row 0 holds the base properties;
        ' removing row 2 removes loop 1. The loop is removed before the row so that SelectedIndex
        ' still refers to the chosen row.
        lstLoopCollection.RemoveAt(lstProperties.SelectedIndex - 1)
        lstProperties.Items.RemoveAt(lstProperties.SelectedIndex)
        ' With no loops left there is nothing to write as "p" lines, so saving and previewing are
        ' disabled.
        If lstLoopCollection.Count = 0 Then
            btnSave.Enabled = False
            btnPreview_Folder.Enabled = False
        End If
    End Sub

    Private Sub btnAddLoop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddLoop.Click
        Dim addLoop As New AddLoopForm
        Dim result As New DialogResult
        result = addLoop.ShowDialog(Me)

        If result = Windows.Forms.DialogResult.OK Then
            ' The loop is appended to both lstLoopCollection and the list, keeping the row = index
            ' + 1 pairing.
            lstLoopCollection.Add(addLoop.loopItem)

            ' Loop rows read "folderName, loopNumber, loopDelay".
            lstProperties.Items.Add(addLoop.loopItem.folderName & ", " & addLoop.loopItem.loopNumber & ", " & addLoop.loopItem.loopDelay)

            If lstLoopCollection.Count > 0 Then
                btnSave.Enabled = True
                btnPreview_Folder.Enabled = True
            End If
        End If
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If lstProperties.SelectedIndex = -1 Then Exit Sub

        ' Row 0 edits the base properties instead of a loop and cannot be removed.
        If lstProperties.SelectedIndex = 0 Then
            btnRemoveLoop.Enabled = False
            Dim baseProp_Edit As New BasePropertiesEditor
            Dim result As DialogResult = baseProp_Edit.ShowDialog(Me)
            If result = Windows.Forms.DialogResult.OK Then
                ' The editor's width, height and speed replace BaseProperties only on OK, and row
                ' 0 text is rebuilt from them.
                Dim newSize As New Size
                newSize.Width = baseProp_Edit.propWidth
                newSize.Height = baseProp_Edit.propHeight
                BaseProperties.size = newSize
                BaseProperties.speed = baseProp_Edit.propSpeed
                lstProperties.Items(0) = BaseProperties.size.Width & ", " & BaseProperties.size.Height & ", " & BaseProperties.speed
            End If
        ElseIf lstProperties.SelectedIndex > 0 Then
            Dim loopEditor As New AddLoopForm
            ' propMode 1 opens AddLoopForm for editing; its result replaces the loop at
            ' SelectedIndex - 1 and the matching row.
            loopEditor.propMode = 1
            Dim result As DialogResult = loopEditor.ShowDialog(Me)
            If result = Windows.Forms.DialogResult.OK Then
                lstLoopCollection.Item(lstProperties.SelectedIndex - 1) = loopEditor.loopItem
                lstProperties.Items.Item(lstProperties.SelectedIndex) = loopEditor.loopItem.folderName & ", " & loopEditor.loopItem.loopNumber & ", " & loopEditor.loopItem.loopDelay
            End If
        End If
    End Sub

    Private Sub lstProperties_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lstProperties.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, 0 for the base row and above 0 for a loop
        ' row; only loop rows can be removed.
        If lstProperties.SelectedIndex = 0 Then
            btnEdit.Enabled = True
            btnRemoveLoop.Enabled = False
        ElseIf lstProperties.SelectedIndex > 0 Then
            btnEdit.Enabled = True
            btnRemoveLoop.Enabled = True
        Else
            btnEdit.Enabled = False
            btnRemoveLoop.Enabled = False
        End If
    End Sub

#End Region


#Region "Save"


    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click

        Dim sfd As New SaveFileDialog
        With sfd
            .Filter = "Android boot animation(*.zip)|*.zip|GIF animation(*.gif)|*.gif"
            .FilterIndex = 0
            .Title = "Save boot animation"
        End With
        If sfd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' The format is chosen from the last three characters of the file name, so "anim.zip"
            ' gives "zip" and "anim.gif" gives "gif".
            Dim extension As String = sfd.FileName.Substring(sfd.FileName.Length - 3, 3)
            Select Case extension
                Case "zip"
                    Dim desc As New TextBox
                    desc.Multiline = True

                    ' Any existing desc.txt is removed so the file is rebuilt from the current
                    ' rows.
                    If FileIO.FileSystem.FileExists(bootAnimationDir + "\desc.txt") Then
                        FileIO.FileSystem.DeleteFile(bootAnimationDir + "\desc.txt")
                    End If

                    ' First line: "width height speed", for example "480 800 30". Each loop then
                    ' adds "p count pause folder", for example "p 1 0 part0", in list order.
                    desc.Text = BaseProperties.size.Width & " " & BaseProperties.size.Height & " " & BaseProperties.speed & Environment.NewLine
                    For Each loopObject As LoopItem In lstLoopCollection
                        Dim loop_s As String = "p " & loopObject.loopNumber & " " & loopObject.loopDelay & " " & loopObject.folderName
                        desc.Text += loop_s & Environment.NewLine
                    Next

                    Dim wr As New IO.StreamWriter(bootAnimationDir + "\desc.txt")
                    wr.Write(desc.Text)
                    wr.Dispose()
                    wr.Close()

                    ' Remove all DB files that are stored in containing folders.
                    For Each dbfile In FileIO.FileSystem.GetFiles(bootAnimationDir, FileIO.SearchOption.SearchAllSubDirectories, "*.db")
                        FileIO.FileSystem.DeleteFile(dbfile)
                    Next


                    Using zip1 As New Ionic.Zip.ZipFile
                        ' Entries are stored uncompressed, as Android's boot animation loader
                        ' expects.
                        zip1.CompressionLevel = Ionic.Zlib.CompressionLevel.None

                        'Find out to be added directories from lstFolders:
                        For Each folder As String In lstFolders
                            Dim thisFolder As New DirectoryInfo(folder)
                            Dim addFolder As Boolean
                            ' addFolder is set from the loops in turn and stops at the first
                            ' match, so it ends True only when a matching loop name is found.
                            For Each loopObject As LoopItem In lstLoopCollection
                                If loopObject.folderName = thisFolder.Name Then
                                    addFolder = True
                                    Exit For
                                Else
                                    addFolder = False
                                End If
                            Next

                            If addFolder Then

                                ' Some of the folders contains image frames that needs to be flipped..
                                If chbFlipAnimation.Checked Then
                                    ' The flip runs only when both the check box and the
                                    ' UseFlipSettings setting are on.
                                    If My.Settings.UseFlipSettings Then
                                        For Each file In FileIO.FileSystem.GetFiles(folder)
                                            Dim img As Image = ImageLoader.FromFileNoLock(file)

                                            Select Case cboFlipMode.SelectedItem
                                                Case "Flip horizontal"
                                                    img.RotateFlip(RotateFlipType.RotateNoneFlipX)
                                                Case "Flip vertical"
                                                    img.RotateFlip(RotateFlipType.RotateNoneFlipY)
                                                Case "Flip horizontal and vertical"
                                                    img.RotateFlip(RotateFlipType.RotateNoneFlipXY)
                                            End Select
                                            ' The frame file is overwritten in place, so the
                                            ' change stays on disk and a later save flips the
                                            ' already flipped frames again.
                                            img.Save(file)

                                        Next
                                    End If
                                End If

                                ' Some of the folders also contains image frames that needs to be rotated...
                                If chbRotateAnimation.Checked Then
                                    ' Rotation follows the same rules as the flip: both the check
                                    ' box and UseRotateSettings must be on, and frames are
                                    ' rewritten in place. When both are on, the flip is applied
                                    ' before the rotation.
                                    If My.Settings.UseRotateSettings Then
                                        For Each file In FileIO.FileSystem.GetFiles(folder)
                                            Dim img As Image = ImageLoader.FromFileNoLock(file)

                                            Select Case cboRotateMode.SelectedItem
                                                Case "Rotate 90 degrees CW"
                                                    ' Rotate270FlipNone turns the image 270 degrees
                                                    ' clockwise, which equals the 90 degrees
                                                    ' counter-clockwise the mode asks for.
                                                    img.RotateFlip(RotateFlipType.Rotate90FlipNone)

                                                Case "Rotate 90 degrees CCW"
                                                    img.RotateFlip(RotateFlipType.Rotate270FlipNone)

                                                Case "Rotate 180 degrees"
                                                    img.RotateFlip(RotateFlipType.Rotate180FlipNone)
                                            End Select
                                            img.Save(file)
                                        Next
                                    End If
                                End If

                                ' Each folder goes into the archive under its own name at the
                                ' root, matching the folder names written to desc.txt.
                                zip1.AddDirectory(folder, thisFolder.Name)
                            End If
                        Next
                        ' An empty directory path places desc.txt at the root of the archive.
                        zip1.AddFile(bootAnimationDir + "\desc.txt", "")
                        zip1.Save(sfd.FileName)
                    End Using
                    btnSave.TextAlign = ContentAlignment.MiddleRight
                    btnSave.Image = My.Resources.tick
                    ' savedBootAnimation keeps the zip path, and the command pictures that were
                    ' disabled on every new folder or GIF choice are enabled again.
                    savedBootAnimation = sfd.FileName

                    SetEnabled(True, picCommand_1, picCommand_2, picCommand_3)
                Case "gif"
                    ' GIF export runs on a worker thread while StatusForm blocks the form;
                    ' ExportGif_GifExported closes it when done.
                    Dim th As New Thread(AddressOf ExportGif)
                    th.Start(sfd.FileName)
                    StatusForm.Text = "Exporting boot animation as GIF animation"
                    StatusForm.ShowDialog(Me)
            End Select
        End If
    End Sub

    Public Sub UpdateStatus(ByVal status As String)
        ' Lets the worker threads report progress; the call is re-entered on the UI thread before
        ' StatusForm is touched.
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of String)(AddressOf UpdateStatus), status)
        Else
            StatusForm.Status = status
        End If
    End Sub

    Public Sub ExportGif(ByVal gifFileName As String)
        Dim partFolders As New List(Of String)
        For Each loopObject In lstLoopCollection
            ' Each loop's folder is resolved under the parent of the first listed folder; a loop
            ' contributes its folder once, whatever its repeat count.
            Dim parentDir As String = New DirectoryInfo(lstFolders(0)).Parent.FullName & "\" & loopObject.folderName
            partFolders.Add(parentDir)
        Next
        ExportGif(gifFileName, BaseProperties.speed, partFolders)
    End Sub

    ''' <summary>
    ''' Writes the frames of the part folders, in the order given, as an animated GIF at this
    ''' speed, then raises GifExported.
    ''' </summary>
    Public Sub ExportGif(ByVal gifFileName As String, ByVal speed As Integer, ByVal partFolders As List(Of String))
        Dim encoder As New AnimatedGifEncoder
        encoder.Start(gifFileName)
        ' SetRepeat(0) makes the GIF loop forever. SetFrameRate derives the per-frame delay from
        ' speed (30 gives three hundredths of a second), replacing the zero delay set just before.
        encoder.SetDelay(0)
        encoder.SetRepeat(0)
        encoder.SetFrameRate(speed)

        For Each parentDir In partFolders
            ' Only PNG and JPEG files at the top level of each folder are used, in the order given
            ' by Images.InOrder. Folders are taken in loop order.
            For Each image In Images.InOrder(FileIO.FileSystem.GetFiles(parentDir, FileIO.SearchOption.SearchTopLevelOnly, "*.png", "*.jpg", "*.PNG", _
                                                         "*.JPG", "*.jpeg", "*.JPEG"))
                UpdateStatus("Adding '" & New FileInfo(image).Name & "' to animation...")
                encoder.AddFrame(ImageLoader.FromFileNoLock(image))
            Next
        Next
        ' The value returned by Finish becomes the success flag passed to the handler.
        Dim result As Boolean = encoder.Finish


        RaiseEvent GifExported(result)
    End Sub

    Public Sub ExportGif_GifExported(successful As Boolean) Handles Me.GifExported
        ' Raised on the worker thread, so the call is marshalled to the UI thread before showing a
        ' message box.
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of Boolean)(AddressOf ExportGif_GifExported), successful)
        Else
            If successful Then
                MessageBox.Show("Boot animation exported as GIF animation successfully.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Else
                MessageBox.Show("Boot animation was not exported as GIF animation successfully!", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End If
            ' Closing StatusForm ends the modal wait started in btnSave_Click.
            StatusForm.Close()
        End If
    End Sub

    ''' <summary>
    ''' A flip or rotate check box enables its mode box while it is checked; the mode box then
    ''' shows its first mode when none is selected.
    ''' </summary>
    Private Sub EnableModeBox(ByVal check As CheckBox, ByVal modeBox As ComboBox)
        modeBox.Enabled = check.Checked
        If check.Checked AndAlso modeBox.SelectedIndex = -1 Then modeBox.SelectedIndex = 0
    End Sub

    Private Sub chbFlipAnimation_CheckedChanged(sender As Object, e As EventArgs) Handles chbFlipAnimation.CheckedChanged
        EnableModeBox(chbFlipAnimation, cboFlipMode)
    End Sub

    Private Sub chbRotateAnimation_CheckedChanged(sender As Object, e As EventArgs) Handles chbRotateAnimation.CheckedChanged
        EnableModeBox(chbRotateAnimation, cboRotateMode)
    End Sub

    Private Sub chbBootSound_Folder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbBootSound_Folder.CheckedChanged
        ' The sound file button is enabled only while the boot sound box is checked.
        btnChooseBootSound_Folder.Enabled = chbBootSound_Folder.Checked
    End Sub

    Private Sub chbRepeat_Folder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbRepeat_Folder.CheckedChanged
        ' The two repeat boxes act as a pair that always holds opposite values. Setting the other
        ' box fires its handler, which assigns a value this box already has, so no further change
        ' event follows and the calls stop.
        If chbRepeat_Folder.Checked = False Then
            chbNotRepeat_Folder.Checked = True
        Else
            chbNotRepeat_Folder.Checked = False
        End If
    End Sub

    Private Sub chbNotRepeat_Folder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbNotRepeat_Folder.CheckedChanged
        ' This is the mirror of chbRepeat_Folder_CheckedChanged, keeping the two boxes opposite.
        If chbNotRepeat_Folder.Checked = False Then
            chbRepeat_Folder.Checked = True
        Else
            chbRepeat_Folder.Checked = False
        End If
    End Sub


#End Region

End Class
