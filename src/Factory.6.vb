' Runs the main form's previewing, flashing and phone-pull work, along with its menus and the
' three command icons. A folder preview builds one image list per folder and writes a desc.txt to
' the Temp folder, then hands the lists to a separate previewer window. Flashing a chosen zip or
' sound, and pulling a boot animation and sound off a phone, each run on their own thread through
' adb. Both check the shared quitWait flag between stages and end by raising FlashingFinished or
' GetFinished, whose handlers switch back to the UI thread, re-enable the form and clear quitWait.
' The chooser methods set FlashAnimation, FlashSound and the paths the flash thread reads, and
' selecting a tab swaps currentCommands so the command icons act for that tab.
Imports System.Threading.Thread
Imports RegawMOD.Android
Imports System.IO
Imports NoFlickerControls

Partial Public Class Factory
    Inherits System.Windows.Forms.Form

#Region "UNLIMITED PREVIEWER"

    ''' <summary>
    ''' Builds one Images entry per folder in lstFolders, holding only that folder's top-level image
    ''' files, and configures an UnlimitedPreviewer_Zip from the form's check boxes. It writes a
    ''' matching desc.txt and shows the previewer, then starts the boot sound if one is wanted.
    ''' </summary>
    Private Sub btnPreview_Folder_Click(sender As System.Object, e As System.EventArgs) _
        Handles btnPreview_Folder.Click

        Dim txtFile As String
        Dim Unlimited As New UnlimitedPreviewer_Zip

        For Each folder In lstFolders
            Dim dirInfo As New DirectoryInfo(folder)
            Dim thisFolder As New Images
            Dim total As New List(Of String)

            With thisFolder
                ' Only the top level of each folder is searched, so images in subfolders are not
                ' part of that folder's entry.
                For Each Str As String In FileIO.FileSystem.GetFiles(folder, FileIO.SearchOption.SearchTopLevelOnly, New String() {"*.png", "*.jpg", "*.PNG", "*.JPG", "*.jpeg", "*.JPEG"})
                    If Not (Str.EndsWith("db")) Then
                        total.Add(Str)
                    End If
                Next
                .f = total.ToArray
                .Folder = dirInfo.Name
            End With

            ' Entries are added in the same order as lstFolders, so the previewer receives the
            ' folders in that order.
            Unlimited.Collection.Add(thisFolder)
        Next

        ' CustomSize is only ever switched on here; when the box is unchecked the previewer keeps
        ' its own default.
        If chbUseCustomSize.Checked = True Then
            Unlimited.CustomSize = True
        End If

        Unlimited.ShowImage.Enabled = True

        If Me.chbRepeat_Folder.Checked = True Then
            Unlimited.autoPlay = True
        Else
            Unlimited.autoPlay = False
        End If

        ' The text follows the Android desc.txt layout: a first line of width, height and speed,
        ' then one "p" line per loop of count, delay and folder. For example, size 480x800, speed
        ' 30 and one loop item (0, 0, "part0") give "480 800 30" and then "p 0 0 part0".
        Dim textfile As New TextBox
        textfile.Multiline = True
        textfile.Text = BaseProperties.size.Width & " " & BaseProperties.size.Height & " " & BaseProperties.speed & Environment.NewLine
        For Each item In lstLoopCollection
            Dim line As String = "p" & " " & item.loopNumber & " " & item.loopDelay & " " & item.folderName
            textfile.Text = textfile.Text & line & Environment.NewLine
        Next

        ' The Temp folder is created first so the write below has a directory to land in.
        If Not FileIO.FileSystem.DirectoryExists(AppDataPath & "\Boot Animation Factory\Temp") Then FileIO.FileSystem.CreateDirectory(AppDataPath & "\Boot Animation Factory\Temp")
        txtFile = AppDataPath & "\Boot Animation Factory\Temp\desc.txt"
        If FileIO.FileSystem.FileExists(txtFile) Then FileIO.FileSystem.DeleteFile(txtFile)
        FileIO.FileSystem.WriteAllText(txtFile, textfile.Text, False)

        ' If the selected item matches none of the three strings, FlipImages is still set but
        ' FlipMode keeps whatever value the previewer already had.
        If chbFlipAnimation.Checked Then
            Unlimited.FlipImages = True
            Select Case cboFlipMode.SelectedItem
                Case "Flip horizontal"
                    Unlimited.FlipMode = Drawing.RotateFlipType.RotateNoneFlipX
                Case "Flip vertical"
                    Unlimited.FlipMode = Drawing.RotateFlipType.RotateNoneFlipY
                Case "Flip horizontal and vertical"
                    Unlimited.FlipMode = Drawing.RotateFlipType.RotateNoneFlipXY
            End Select
        End If

        If chbRotateAnimation.Checked = True Then
            Unlimited.RotateImages = True
            Select Case cboRotateMode.SelectedItem
                ' RotateFlipType only rotates clockwise, so a 90 degree counter-clockwise turn is
                ' expressed as Rotate270FlipNone.
                Case "Rotate 90 degrees CW"
                    Unlimited.RotateMode = Drawing.RotateFlipType.Rotate90FlipNone
                Case "Rotate 90 degrees CCW"
                    Unlimited.RotateMode = Drawing.RotateFlipType.Rotate270FlipNone
                Case "Rotate 180 degrees"
                    Unlimited.RotateMode = Drawing.RotateFlipType.Rotate180FlipNone
            End Select
        End If

        ' Show is not modal, so this returns at once and the sound below starts while the preview
        ' is already running.
        Unlimited.Show(Me)

        ' The player is stopped before its URL changes, so a sound that is already playing
        ' restarts with the new file.
        If chbBootSound_Folder.Checked = True And Not bootSound = String.Empty Then
            Me.Player.Ctlcontrols.stop()
            Me.Player.URL = bootSound
            Me.Player.Ctlcontrols.play()
        End If
    End Sub

#End Region

    Private Sub NewToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) _
        Handles NewToolStripMenuItem.Click

        ' The menu item reuses the button handler, passing on its own sender and event arguments.
        btnCreateNew_Click(sender, e)
    End Sub

    Private Sub picMain_Click(sender As System.Object, e As System.EventArgs) Handles picMain.Click
        Me.tbcTabs.SelectTab(Me.tpgMain)
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) _
        Handles SettingsToolStripMenuItem.Click

        Dim settingsDialog As New Settings
        settingsDialog.ShowDialog(Me)
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) _
        Handles AboutToolStripMenuItem.Click

        ' Name and version come from the application's assembly info, so the box always matches
        ' the running build.
        MessageBox.Show(My.Application.Info.ProductName & " " & My.Application.Info.Version.ToString, "About", _
                        MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
    End Sub

    ''' <summary>
    ''' Opens the forum's search for the program's name in the default browser.
    ''' </summary>
    Private Sub ReadTheThreadOnXDADevelopersForumToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) _
        Handles ReadTheThreadOnXDADevelopersForumToolStripMenuItem.Click

        ' EscapeDataString percent-encodes the name, so a name such as "A B" goes into the query
        ' as "A%20B".
        Process.Start("https://xdaforums.com/search/?q=" & Uri.EscapeDataString(My.Application.Info.ProductName))
    End Sub

    ''' <summary>
    ''' Shows changelog.txt, which ships beside the program.
    ''' </summary>
    Private Sub ViewChangelogToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) _
        Handles ViewChangelogToolStripMenuItem.Click

        ' The file is read from the program's own directory, not the working directory. If the
        ' file is absent, ReadAllText throws and nothing here catches it.
        MessageBox.Show(FileIO.FileSystem.ReadAllText(Path.Combine(My.Application.Info.DirectoryPath, "changelog.txt")), "Changelog", _
                        MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
    End Sub

    ''' <summary>
    ''' The theme saved in Settings is applied once the window is shown.
    ''' </summary>
    Private Sub Factory_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ChangeTheme()
    End Sub

#Region "PIC MENU"

    ''' <summary>
    ''' The arrow shows up while the menu is open, and cmsMenu_Closed turns it back down. Together
    ''' the two handlers keep the icon in step with the menu; the menu opens at the cursor's screen
    ''' position.
    ''' </summary>
    Private Sub picMenu_Click(sender As System.Object, e As System.EventArgs) Handles picMenu.Click
        Me.picMenu.Image = My.Resources.arrow_up_32
        Me.cmsMenu.Show(MousePosition)
    End Sub

    Private Sub cmsMenu_Closed(sender As System.Object, e As System.Windows.Forms.ToolStripDropDownClosedEventArgs) _
        Handles cmsMenu.Closed

        Me.picMenu.Image = My.Resources.arrow_down_32
    End Sub

#End Region

    Private Sub PreviewToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) _
        Handles PreviewToolStripMenuItem.Click

        ' The menu item forwards to btnPreviewNew_Click with the same arguments.
        Me.btnPreviewNew_Click(sender, e)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) _
        Handles ExitToolStripMenuItem.Click

        Me.Close()
    End Sub

#Region "FLASH TO PHONE"

    ''' <summary>
    ''' Copies the combo box text into shared fields before the thread starts, so FlashToPhone reads
    ''' fields, not controls. Only the part that was chosen (animation or sound) is refreshed; the
    ''' other keeps its previous values.
    ''' </summary>
    Private Sub btnFlash_Click(sender As System.Object, e As System.EventArgs) Handles btnFlash.Click

        If FlashAnimation = True Then
            phoneDir = cboFolder.Text
            bootName = cboName.Text
        End If

        If FlashSound = True Then
            soundDir = cboSoundFolder.Text
            soundName = cboSoundName.Text
        End If

        ' Tabs and menus are locked for the run so the user cannot start other work. picCommand_1
        ' stays enabled because on this tab it carries the "Stop flashing." command.
        SetEnabled(False, tbcTabs, picMenu, picMain)
        picCommand_1.Enabled = True

        ' A new thread is made for every run; FlashToPhone therefore reaches the UI only through
        ' UpdateTextBox and the FlashingFinished event.
        wrkFlashToPhone = New Threading.Thread(AddressOf Me.FlashToPhone)
        wrkFlashToPhone.Start()
    End Sub

    ''' <summary>
    ''' FlashingFinished is raised on the worker thread, so the handler re-enters itself on the UI
    ''' thread through Invoke before touching controls. It re-enables the form, disables the stop
    ''' command and clears quitWait, so the next run is not cancelled the moment it starts.
    ''' </summary>
    Public Sub FlashToPhone_FlashingFinished() Handles Me.FlashingFinished
        If Me.InvokeRequired = True Then
            Me.Invoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.FlashToPhone_FlashingFinished))
        Else
            SetEnabled(True, tbcTabs, picMenu, Me.picCommand_2, Me.picCommand_3, picMain)
            SetEnabled(False, Me.picCommand_1)
            quitWait = False
        End If
    End Sub

    ''' <summary>
    ''' Works in stages: start the controller, find a device, require it to be online, push the
    ''' animation, push the sound, optionally reboot. quitWait is checked between stages, so a stop
    ''' takes effect at the next checkpoint, not in the middle of a push. Every return path raises
    ''' FlashingFinished, which is what unlocks the form again.
    ''' </summary>
    Public Sub FlashToPhone()
        If FlashAnimation = False And FlashSound = False Then
            MessageBox.Show("Please choose a boot animation or a boot sound to flash first.", _
                            "Boot Animation Factory", MessageBoxButtons.OK, MessageBoxIcon.Warning, _
                            MessageBoxDefaultButton.Button1)

            RaiseEvent FlashingFinished()
        Else

            Try
                ' The second call replaces the empty text, so each run's log starts fresh. Each
                ' later call appends by reading txtOutput.Text and writing back the longer string.
                UpdateTextBox(String.Empty, Me.txtOutput)
                UpdateTextBox("Starting services...", Me.txtOutput)
                android = AndroidController.Instance
                If chbWaitForDevice.Checked = True Then
                    UpdateTextBox(Me.txtOutput.Text & Environment.NewLine & "Waiting for device...", Me.txtOutput)
                    ' This loop ends only when a device appears in ConnectedDevices or quitWait
                    ' becomes true.
                    While android.ConnectedDevices.Count <= 0
                        If quitWait = True Then
                            UpdateTextBox(Me.txtOutput.Text & Environment.NewLine & "Ending services...", Me.txtOutput)
                            android.Dispose()
                            RaiseEvent FlashingFinished()
                            Exit Sub
                        End If
                    End While
                Else
                    ' Without waiting, an empty device list ends the run at once.
                    If android.ConnectedDevices.Count = 0 Then
                        MessageBox.Show("Please connect a device first.", Me.Text, MessageBoxButtons.OK, _
                                        MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)

                        UpdateTextBox(Me.txtOutput.Text & Environment.NewLine & "Ending services...", Me.txtOutput)
                        android.Dispose()
                        UpdateTextBox(Me.txtOutput.Text & Environment.NewLine & "No device connected.", Me.txtOutput)
                        RaiseEvent FlashingFinished()
                        Exit Sub
                    End If
                End If

                If quitWait = True Then
                    UpdateTextBox(Me.txtOutput.Text & Environment.NewLine & "Ending services...", Me.txtOutput)
                    android.Dispose()
                    RaiseEvent FlashingFinished()
                    Exit Sub
                End If

                ' Only the first listed serial is used; with several devices connected, the rest
                ' are ignored.
                strAndroidSerial = android.ConnectedDevices(0)
                device = android.GetConnectedDevice(strAndroidSerial)
                ' Any state other than Online, such as a device that is not booted into Android,
                ' stops the run before anything is pushed.
                If device.State <> DeviceState.Online Then
                    MessageBox.Show("Your device must be booted into Android OS before flashing a" & _
                                    " boot animation or a boot sound.", Me.Text, MessageBoxButtons.OK, _
                                    MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    RaiseEvent FlashingFinished()
                    UpdateTextBox(Me.txtOutput.Text & Environment.NewLine & "Device not booted into Android OS.", Me.txtOutput)
                    Exit Sub
                End If

                If quitWait = True Then
                    UpdateTextBox(Me.txtOutput.Text & Environment.NewLine & "Ending services...", Me.txtOutput)
                    android.Dispose()
                    RaiseEvent FlashingFinished()
                    Exit Sub
                End If

                If FlashAnimation = True Then
                    ' Remount runs only for targets under /system/. For example, "/system/media/"
                    ' is remounted before the push, while "/data/local/" is pushed directly.
                    If phoneDir.StartsWith("/system/") = True Then
                        Dim cmdRemount As AdbCommand = Adb.FormAdbCommand("remount")
                        UpdateTextBox(Me.txtOutput.Text & Environment.NewLine & "Remounting system...", Me.txtOutput)
                        UpdateTextBox(Me.txtOutput.Text & Environment.NewLine & Adb.ExecuteAdbCommand(cmdRemount), Me.txtOutput)
                    End If

                    UpdateTextBox(Me.txtOutput.Text & Environment.NewLine & "Pushing boot animation to " & phoneDir, Me.txtOutput)
                    ' The local path is quoted because Windows paths may contain spaces. The phone
                    ' path is phoneDir and bootName joined with nothing between them, so phoneDir
                    ' needs its trailing "/": "/system/media/" plus "bootanimation.zip" gives
                    ' "/system/media/bootanimation.zip".
                    Dim userInputCommand As AdbCommand = Adb.FormAdbCommand("push " & Chr(34) & _
                                                     bootAnimToBeFlashed & Chr(34) & " " & phoneDir & bootName)
                    UpdateTextBox(Me.txtOutput.Text & Environment.NewLine & Adb.ExecuteAdbCommand(userInputCommand), Me.txtOutput)
                End If

                If quitWait = True Then
                    UpdateTextBox(Me.txtOutput.Text & Environment.NewLine & "Ending services...", Me.txtOutput)
                    android.Dispose()
                    RaiseEvent FlashingFinished()
                    Exit Sub
                End If

                ' The sound has its own remount check because soundDir may lie outside /system/
                ' even when phoneDir does not, or the other way round.
                If FlashSound = True Then
                    If soundDir.StartsWith("/system/") = True Then
                        Dim cmdRemount As AdbCommand = Adb.FormAdbCommand("remount")
                        UpdateTextBox(Me.txtOutput.Text & Environment.NewLine & "Remounting system...", Me.txtOutput)
                        UpdateTextBox(Me.txtOutput.Text & Environment.NewLine & Adb.ExecuteAdbCommand(cmdRemount), Me.txtOutput)
                    End If

                    UpdateTextBox(Me.txtOutput.Text & Environment.NewLine & "Pushing boot sound to " & soundDir, Me.txtOutput)
                    ' Built like the animation push: the quoted local file, then soundDir and
                    ' soundName joined directly.
                    Dim userInputCommand2 As AdbCommand = Adb.FormAdbCommand("push " & Chr(34) & _
                                                     bootSoundToBeFlashed & Chr(34) & " " & soundDir & soundName)
                    UpdateTextBox(Me.txtOutput.Text & Environment.NewLine & Adb.ExecuteAdbCommand(userInputCommand2), Me.txtOutput)
                End If

                If quitWait = True Then
                    UpdateTextBox(Me.txtOutput.Text & Environment.NewLine & "Ending services...", Me.txtOutput)
                    android.Dispose()
                    RaiseEvent FlashingFinished()
                    Exit Sub
                End If

                ' The reboot command's output is not added to the log; only the "Rebooting
                ' device..." line appears.
                If chbReboot.Checked = True Then
                    Dim cmdReboot As AdbCommand = Adb.FormAdbCommand("reboot")
                    UpdateTextBox(Me.txtOutput.Text & Environment.NewLine & "Rebooting device...", Me.txtOutput)
                    Adb.ExecuteAdbCommand(cmdReboot)
                End If
                UpdateTextBox(Me.txtOutput.Text & Environment.NewLine & "Ending services...", Me.txtOutput)
                android.Dispose()
                UpdateTextBox(Me.txtOutput.Text & Environment.NewLine & "All done!", Me.txtOutput)
            Catch ex As Exception
                ' Any exception ends the stages early; its message is added to the log, and the
                ' FlashingFinished below still runs.
                UpdateTextBox(Me.txtOutput.Text & Environment.NewLine & ex.Message, Me.txtOutput)
            End Try

            RaiseEvent FlashingFinished()
        End If
    End Sub

    ''' <summary>
    ''' Sets the whole text, not an append; callers build the appended string themselves. From a
    ''' worker thread, Invoke waits until the UI thread has set the text. The next call, which reads
    ''' Text to append, therefore sees this line.
    ''' </summary>
    Private Sub UpdateTextBox(ByVal text As String, ByVal txtBox As TextBox)
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of String, TextBox)(AddressOf UpdateTextBox), text, txtBox)
        Else
            txtBox.Text = text
        End If
    End Sub

    Private Sub FlashToPhoneToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) _
        Handles FlashToPhoneToolStripMenuItem.Click, btnFlashToPhone_Main.Click

        ' Shared by the menu item and the main page's button, which both just switch to the flash
        ' tab.
        Me.tbcTabs.SelectTab(Me.tpgFlashToPhone)
    End Sub

    Private Sub btnChooseToFlash_Click(sender As System.Object, e As System.EventArgs) _
        Handles btnChooseToFlash.Click

        Dim ofd As New OpenFileDialog
        With ofd
            .Filter = "Android boot animations (*.zip)|*.zip"
            .Title = "Choose boot animation"
        End With

        ' Only OK passes the file on; a cancelled dialog leaves the current choice as it is.
        Select Case ofd.ShowDialog(Me)
            Case Windows.Forms.DialogResult.OK
                ChooseAnimationToFlash(ofd.FileName)
        End Select


    End Sub

    ''' <summary>
    ''' Chooses the boot animation to flash, when it passes the desc.txt check.
    ''' </summary>
    Public Sub ChooseAnimationToFlash(ByVal fileName As String)
                btnChooseToFlash.TextAlign = ContentAlignment.MiddleRight
                ' The archive is opened in a Using block, so it is closed on both the reject and
                ' accept paths, including the Exit Sub inside it.
                Using z As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(fileName)
                    Dim hasDesc As Boolean = False
                    For Each e1 As Ionic.Zip.ZipEntry In z.Entries
                        ' The entry name must equal "desc.txt" exactly. DotNetZip entry names
                        ' include their folder, so a "part0/desc.txt" does not count; only a
                        ' desc.txt at the archive root qualifies.
                        If e1.FileName = "desc.txt" Then hasDesc = True
                    Next

                    ' On rejection, the animation half is cleared and its target boxes disabled.
                    ' The flash controls are disabled only when no sound is chosen, so a
                    ' sound-only flash stays possible.
                    If Not hasDesc = True Then
                        FlashAnimation = False
                        btnChooseToFlash.Image = My.Resources.cross_32
                        SetEnabled(False, Me.cboFolder, Me.cboName)
                        If FlashSound = False Then SetEnabled(False, Me.btnFlash, Me.chbWaitForDevice, Me.chbReboot)
                        Exit Sub
                    Else
                        btnChooseToFlash.Image = My.Resources.tick
                    End If
                End Using

                ' Reached only when desc.txt was found. The path is stored for the flash thread,
                ' and both target boxes are reset to their first entries.
                FlashAnimation = True
                SetEnabled(True, Me.cboFolder, Me.cboName, Me.chbWaitForDevice, Me.chbReboot, Me.btnFlash)
                bootAnimToBeFlashed = fileName

                cboFolder.SelectedItem = cboFolder.Items(0)
                cboName.SelectedItem = cboName.Items(0)
    End Sub

    ''' <summary>
    ''' Chooses the boot sound to flash, as btnChooseToFlash chooses the boot animation.
    ''' </summary>
    Private Sub btnChooseSoundToFlash_Click(sender As System.Object, e As System.EventArgs) _
        Handles btnChooseSoundToFlash.Click

        Dim ofd As New OpenFileDialog
        With ofd
            .Filter = "MP3 files (*.mp3)|*.mp3|Windows Media Audio files (*.wma)|*.wma|Waveform Audio files (*.wav)|*.wav"
            .Title = "Choose boot sound"
        End With

        ' Nothing checks the sound file's content; any file picked through the dialog is accepted
        ' and marks FlashSound.
        If ofd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            btnChooseSoundToFlash.TextAlign = ContentAlignment.MiddleRight
            btnChooseSoundToFlash.Image = My.Resources.tick
            FlashSound = True
            bootSoundToBeFlashed = ofd.FileName
            SetEnabled(True, Me.cboSoundFolder, Me.cboSoundName, Me.chbWaitForDevice, Me.chbReboot, Me.btnFlash)
            ' Target boxes are reset to their first entries each time a sound is chosen, just as
            ' for the animation.
            cboSoundFolder.SelectedItem = cboSoundFolder.Items(0)
            cboSoundName.SelectedItem = cboSoundName.Items(0)
        End If
    End Sub

#End Region

#Region "PREVIEW COMMANDS"

    ''' <summary>
    ''' The three icons call whatever CommandFunctions currentCommands holds, so their meaning
    ''' changes with the tab chosen in tbcTabs_Selected.
    ''' </summary>
    Private Sub picCommand_1_Click(sender As System.Object, e As System.EventArgs) _
        Handles picCommand_1.Click

        currentCommands.functions.Command1()
    End Sub

    Private Sub picCommand_2_Click(sender As System.Object, e As System.EventArgs) _
        Handles picCommand_2.Click

        currentCommands.functions.Command2()
    End Sub

    Private Sub picCommand_3_Click(sender As System.Object, e As System.EventArgs) _
        Handles picCommand_3.Click

        currentCommands.functions.Command3()
    End Sub

    Private Sub ExploreToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) _
        Handles ExploreToolStripMenuItem.Click

        Dim ofd As New OpenFileDialog
        With ofd
            .Title = "Choose boot animation"
            .Filter = "Android boot animations (*.zip)|*.zip"
        End With

        If ofd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ExploreAnimation(ofd.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Unpacks the boot animation and shows it in a BootAnimationExplorer.
    ''' </summary>
    Public Sub ExploreAnimation(ByVal fileName As String)
        ' The explorer is opened only after UnzipAnimation reports success, and it is given no
        ' file name.
        If UnzipAnimation(fileName) = False Then Exit Sub
        Dim explorer As New BootAnimationExplorer
        explorer.Show()
    End Sub

    ''' <summary>
    ''' Builds the preview tab's command set (favorite, push, explore), publishes it through
    ''' CommandsChanged, and enables the icons only when strFileName is not empty.
    ''' </summary>
    Private Sub tpgPreview_Enter()
        Dim pFunctions As New Commands
        pFunctions.functions = New CommandFunctions.PreviewFunctions

        pFunctions.Command_1_Image = My.Resources.favorites
        pFunctions.Command_2_Image = My.Resources.download_modern_32
        pFunctions.Command_3_Image = My.Resources.pictures_folder

        pFunctions.Command_1_ToolTip = "Add the boot animation to favorites."
        pFunctions.Command_2_ToolTip = "Push the boot animation to your phone."
        pFunctions.Command_3_ToolTip = "Explore the boot animation."

        currentCommands = pFunctions
        RaiseEvent CommandsChanged()

        If strFileName = String.Empty Then
            SetEnabled(False, picCommand_1, picCommand_2, picCommand_3)
        Else
            SetEnabled(True, picCommand_1, picCommand_2, picCommand_3)
        End If
    End Sub

    ''' <summary>
    ''' Sets the command set of the tab shown, and which of its commands are enabled.
    ''' </summary>
    Private Sub tbcTabs_Selected(sender As Object, e As TabControlEventArgs) Handles tbcTabs.Selected
        If e.TabPage Is tpgPreview Then
            tpgPreview_Enter()
        ElseIf e.TabPage Is tpgCreate_Preview Then
            ' The create-preview tab reuses the preview tab's icons and tool tips but swaps in
            ' CreatorFunctions on the same object. Its icons are enabled only once
            ' savedBootAnimation is set.
            tpgPreview_Enter()
            currentCommands.functions = New CommandFunctions.CreatorFunctions
            SetEnabled(savedBootAnimation <> String.Empty, picCommand_1, picCommand_2, picCommand_3)
        ElseIf e.TabPage Is tpgFlashToPhone Then
            ' On the flash tab only the stop command exists, and it is enabled while the flash
            ' thread is still alive.
            ChangeCommands(New CommandFunctions.FlashFunctions, My.Resources.cross_32, "Stop flashing.", Nothing, Nothing, Nothing, Nothing)
            picCommand_1.Enabled = wrkFlashToPhone.IsAlive
        ElseIf e.TabPage Is tpgPreviewFromPhone Then
            ChangeCommands(New CommandFunctions.PhoneFunctions, My.Resources.cross_32, "Stop getting the boot animation.", _
                           My.Resources.save, "Save the boot animation from your phone.", My.Resources.save, "Save the boot sound from your phone.")
            ' Command 1 (stop) follows the pull thread. Command 2 (save animation) needs a
            ' successful pull, and command 3 (save sound) also needs the sound to have been
            ' pulled.
            picCommand_1.Enabled = wrkGetAnimation.IsAlive
            picCommand_2.Enabled = IsGetSuccessful
            picCommand_3.Enabled = IsGetSuccessful And IsSoundGot
        ElseIf e.TabPage Is tpgFavorites Then
            ChangeCommands(New CommandFunctions.FavoritesFunctions, My.Resources.play_16, "Preview the favorite.", _
                           My.Resources.text_small, "Rename the favorite.", My.Resources.cross_32, "Remove the favorite.")
            ' Enabling on the favorites tab follows the list selection, so the selection handler
            ' is called directly.
            lvwFavorites_SelectedIndexChanged(sender, e)
        Else
            ' Any other tab gets a base CommandFunctions with no icons or tool tips.
            ChangeCommands(New CommandFunctions, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Replaces currentCommands, raises CommandsChanged, then disables all three icons. Callers
    ''' that set Enabled after this call therefore have the final word.
    ''' </summary>
    Private Sub ChangeCommands(ByVal functions As CommandFunctions, ByVal image1 As Image, ByVal toolTip1 As String, _
                               ByVal image2 As Image, ByVal toolTip2 As String, ByVal image3 As Image, ByVal toolTip3 As String)
        Dim commands As New Commands
        commands.functions = functions
        commands.Command_1_Image = image1
        commands.Command_1_ToolTip = toolTip1
        commands.Command_2_Image = image2
        commands.Command_2_ToolTip = toolTip2
        commands.Command_3_Image = image3
        commands.Command_3_ToolTip = toolTip3
        currentCommands = commands
        RaiseEvent CommandsChanged()
        SetEnabled(False, picCommand_1, picCommand_2, picCommand_3)
    End Sub

    ''' <summary>
    ''' The favorites commands act on the selected row.
    ''' </summary>
    Private Sub lvwFavorites_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvwFavorites.SelectedIndexChanged
        ' The guard keeps selection changes made while another tab is showing from changing that
        ' tab's icons.
        If tbcTabs.SelectedTab Is tpgFavorites Then
            SetEnabled(lvwFavorites.SelectedItems.Count > 0, picCommand_1, picCommand_2, picCommand_3)
        End If
    End Sub

#End Region

    Private Sub ViewFavoritesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) _
        Handles ViewFavoritesToolStripMenuItem.Click, btnViewFavorites.Click

        Me.tbcTabs.SelectTab(Me.tpgFavorites)
    End Sub

#Region "GET BOOT ANIMATION FROM PHONE"

    ''' <summary>
    ''' Copies the combo box text into shared fields for GetAnimation. As with flashing, the form is
    ''' locked and only the stop command stays enabled.
    ''' </summary>
    Private Sub btnGetAnimation_Click(sender As System.Object, e As System.EventArgs) _
        Handles btnGetAnimation.Click

        phoneDir = cboPhoneDir.Text
        bootName = cboBootName.Text
        soundDir_P = cboSoundFolder_P.Text
        soundName_P = cboSoundName_P.Text

        SetEnabled(False, tbcTabs, picMenu, Me.picCommand_2, Me.picCommand_3, picMain)
        picCommand_1.Enabled = True

        wrkGetAnimation = New Threading.Thread(AddressOf Me.GetAnimation)
        wrkGetAnimation.Start()
    End Sub

    ''' <summary>
    ''' Pulls the optional boot sound, then the boot animation, into the app data folder through
    ''' adb, and unpacks the animation. It reports through the txtGetOutput log and
    ''' GetFinished(successful); every return path raises that event with False, except the one
    ''' where the zip arrived.
    ''' </summary>
    Public Sub GetAnimation()
        Try
            UpdateTextBox(String.Empty, Me.txtGetOutput)
            UpdateTextBox("Starting services...", Me.txtGetOutput)
            android = AndroidController.Instance
            If chbWaitForDevice_P.Checked = True Then
                UpdateTextBox(Me.txtGetOutput.Text & Environment.NewLine & "Waiting for device...", Me.txtGetOutput)
                ' This loop ends only when a device appears or quitWait becomes true.
                While android.ConnectedDevices.Count <= 0
                    If quitWait = True Then
                        UpdateTextBox(Me.txtGetOutput.Text & Environment.NewLine & "Ending services...", Me.txtGetOutput)
                        android.Dispose()
                        RaiseEvent GetFinished(False)
                        Exit Sub
                    End If
                End While
            Else
                If android.ConnectedDevices.Count = 0 Then
                    MessageBox.Show("Please connect a device first.", Me.Text, MessageBoxButtons.OK, _
                                    MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)

                    UpdateTextBox(Me.txtGetOutput.Text & Environment.NewLine & "Ending services...", Me.txtGetOutput)
                    android.Dispose()
                    UpdateTextBox(Me.txtGetOutput.Text & Environment.NewLine & "No device connected.", Me.txtGetOutput)
                    UpdateTextBox(Me.txtGetOutput.Text & Environment.NewLine & "Ending services...", Me.txtGetOutput)
                    android.Dispose()
                    RaiseEvent GetFinished(False)
                    Exit Sub
                End If
            End If

            ' The device list is refreshed before the first serial is read.
            android.UpdateDeviceList()
            strAndroidSerial = android.ConnectedDevices(0)
            device = android.GetConnectedDevice(strAndroidSerial)
            If device.State <> DeviceState.Online Then
                MessageBox.Show("Your device must be booted into Android OS before previewing the boot" & _
                                " animation from your phone.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning, _
                                MessageBoxDefaultButton.Button1)
                UpdateTextBox(Me.txtGetOutput.Text & Environment.NewLine & "Ending services...", Me.txtGetOutput)
                android.Dispose()
                RaiseEvent GetFinished(False)
                Exit Sub
            End If

            If chbGetSound.Checked = True Then
                Dim bootsoundpath As String = AppDataPath & "\Boot Animation Factory\android_audio.mp3"
                ' Any earlier copy is deleted first, so FileExists after the pull shows whether
                ' this pull produced the file, not a leftover. The file is always saved as
                ' android_audio.mp3, whatever its name on the phone.
                If FileIO.FileSystem.FileExists(bootsoundpath) Then FileIO.FileSystem.DeleteFile(bootsoundpath)

                UpdateTextBox(Me.txtGetOutput.Text & Environment.NewLine & "Copying boot sound from " & soundDir_P, Me.txtGetOutput)
                Dim cmdGetBootSound As AdbCommand = Adb.FormAdbCommand("pull " & soundDir_P & soundName_P & _
                                                                   " " & Chr(34) & bootsoundpath & Chr(34))
                UpdateTextBox(Me.txtGetOutput.Text & Environment.NewLine & Adb.ExecuteAdbCommand(cmdGetBootSound), Me.txtGetOutput)

                If FileIO.FileSystem.FileExists(bootsoundpath) Then
                    IsSoundGot = True
                    UpdateTextBox(Me.txtGetOutput.Text & Environment.NewLine & "Boot sound was copied successfully!", Me.txtGetOutput)
                    ' bootSound now points at the pulled file, which is what the folder preview
                    ' plays when its sound box is checked.
                    bootSound = bootsoundpath
                Else
                    IsSoundGot = False
                    UpdateTextBox(Me.txtGetOutput.Text & Environment.NewLine & "Boot sound was not copied successfully!", Me.txtGetOutput)
                End If
            End If

            ' Checkpoint after the sound: a stop here skips the animation pull and reports
            ' failure.
            If quitWait = True Then
                UpdateTextBox(Me.txtGetOutput.Text & Environment.NewLine & "Ending services...", Me.txtGetOutput)
                android.Dispose()
                RaiseEvent GetFinished(False)
                Exit Sub
            End If

            Dim bootAnimPath As String = AppDataPath & "\Boot Animation Factory\bootanimation.zip"
            ' Deleted first for the same reason as the sound: the existence check below then
            ' refers only to this pull.
            If FileIO.FileSystem.FileExists(bootAnimPath) Then FileIO.FileSystem.DeleteFile(bootAnimPath)
            UpdateTextBox(Me.txtGetOutput.Text & Environment.NewLine & "Copying boot animation from " & phoneDir, Me.txtGetOutput)
            Dim cmdGetFromPhone As AdbCommand = Adb.FormAdbCommand("pull " & phoneDir & bootName & _
                                                               " " & Chr(34) & bootAnimPath & Chr(34))
            UpdateTextBox(Me.txtGetOutput.Text & Environment.NewLine & Adb.ExecuteAdbCommand(cmdGetFromPhone), Me.txtGetOutput)

            If quitWait = True Then
                UpdateTextBox(Me.txtGetOutput.Text & Environment.NewLine & "Ending services...", Me.txtGetOutput)
                android.Dispose()
                RaiseEvent GetFinished(False)
                Exit Sub
            End If

            If FileIO.FileSystem.FileExists(bootAnimPath) Then
                UpdateTextBox(Me.txtGetOutput.Text & Environment.NewLine & "Unpacking boot animation...", Me.txtGetOutput)
                UnzipAnimation(bootAnimPath)
                ' Appended without a newline, so the log line reads "Unpacking boot
                ' animation...OK".
                UpdateTextBox(Me.txtGetOutput.Text & "OK", Me.txtGetOutput)
                UpdateTextBox(Me.txtGetOutput.Text & Environment.NewLine & "All done! Now you" & _
                                                            " can preview your boot animation.", Me.txtGetOutput)
                UpdateTextBox(Me.txtGetOutput.Text & Environment.NewLine & "Ending services...", Me.txtGetOutput)
                android.Dispose()
                RaiseEvent GetFinished(True)
            Else
                UpdateTextBox(Me.txtGetOutput.Text & Environment.NewLine & "Error: could not" & _
                                                            " load boot animation.", Me.txtGetOutput)
                UpdateTextBox(Me.txtGetOutput.Text & Environment.NewLine & "Ending services...", Me.txtGetOutput)
                android.Dispose()
                RaiseEvent GetFinished(False)
            End If
        Catch ex As Exception
            ' Any exception is logged, the controller is disposed and the run is reported as
            ' failed.
            UpdateTextBox(Me.txtGetOutput.Text & Environment.NewLine & ex.Message, Me.txtGetOutput)
            UpdateTextBox(Me.txtGetOutput.Text & Environment.NewLine & "Ending services...", Me.txtGetOutput)
            android.Dispose()
            RaiseEvent GetFinished(False)
        End Try
    End Sub

    Private Sub chbGetSound_CheckedChanged(sender As Object, e As EventArgs) Handles chbGetSound.CheckedChanged
        ' The sound folder and name boxes are usable only while pulling the sound is requested.
        SetEnabled(chbGetSound.Checked, cboSoundFolder_P, cboSoundName_P)
    End Sub

    Private Sub chbFlipAnimation_prePhone_CheckedChanged(sender As Object, e As EventArgs) Handles chbFlipAnimation_prePhone.CheckedChanged
        ' Each flip or rotate check box enables its own mode box through EnableModeBox.
        EnableModeBox(chbFlipAnimation_prePhone, cboFlipMode_prePhone)
    End Sub

    Private Sub chbRotateAnimation_prePhone_CheckedChanged(sender As Object, e As EventArgs) Handles chbRotateAnimation_prePhone.CheckedChanged
        EnableModeBox(chbRotateAnimation_prePhone, cboRotateMode_prePhone)
    End Sub

    ''' <summary>
    ''' Previews the boot animation pulled from the phone, with this tab's flip and rotate options
    ''' and the pulled boot sound.
    ''' </summary>
    Private Sub btnPreviewFromPhone_Click(sender As Object, e As EventArgs) Handles btnPreviewFromPhone.Click
        PreviewTemp(False, 0, False, chbFlipAnimation_prePhone, cboFlipMode_prePhone, chbRotateAnimation_prePhone, _
                    cboRotateMode_prePhone, IsSoundGot)
    End Sub

    ''' <summary>
    ''' Raised on the worker thread, so the handler re-enters itself through Invoke. Preview, save
    ''' and transform controls follow the result, and command 3 is further limited to a pulled
    ''' sound. IsGetSuccessful is kept so tbcTabs_Selected can restore the same state later, and
    ''' quitWait is cleared for the next run.
    ''' </summary>
    Public Sub GetAnimation_GetFinished(ByVal successful As Boolean) Handles Me.GetFinished
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of Boolean)(AddressOf GetAnimation_GetFinished), successful)
        Else
            SetEnabled(successful, btnPreviewFromPhone, picCommand_2, Me.picCommand_3, Me.chbFlipAnimation_prePhone, Me.chbRotateAnimation_prePhone)
            If successful Then picCommand_3.Enabled = IsSoundGot
            SetEnabled(True, tbcTabs, picMenu, picMain)
            picCommand_1.Enabled = False
            IsGetSuccessful = successful
            quitWait = False
        End If
    End Sub

#End Region

End Class
