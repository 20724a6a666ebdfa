' Holds part of the main form's logic: saving favorites to disk, applying the panel and tab theme
' from settings, and the preview and creator entry points. A chosen boot animation zip is unpacked
' into the shared Temp folder under AppDataPath by LoadZip or UnzipAnimation. PreviewTemp and the
' GIF export then read that folder, so each new unpack replaces whatever the last one left there.
' SetEnabled is the common switch that turns groups of preview or creator controls on or off after
' each step succeeds or fails.
Imports System.Drawing.Drawing2D
Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Imports Ionic.Zip
Imports NoFlickerControls

Partial Public Class Factory
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the favorites list as three parallel files: line i of favoritesFile1, favoritesFile2
    ''' and favoritesFile3 holds the text, speed (sub-item 1) and size (sub-item 2) of the same row.
    ''' Two rows "A" and "B" give "A" &amp; NewLine &amp; "B" in the first file.
    ''' </summary>
    Private Sub SaveFavorites()

        ' The joins below start from index 0, which would throw on an empty list, so an empty list
        ' takes the Else branch and only removes the files.
        If lvwFavorites.Items.Count <> 0 Then

            Dim lstText As New List(Of String)
            Dim lstSpeed As New List(Of String)
            Dim lstSize As New List(Of String)

            For Each item As ListViewItem In lvwFavorites.Items
                lstText.Add(item.Text)
                lstSpeed.Add(item.SubItems(1).Text)
                lstSize.Add(item.SubItems(2).Text)
            Next

            ' Multiline text boxes serve only as string buffers for joining each list with
            ' Environment.NewLine; they are never shown.
            Dim txtText As New TextBox
            Dim txtSpeed As New TextBox
            Dim txtSize As New TextBox

            txtText.Multiline = True
            txtSpeed.Multiline = True
            txtSize.Multiline = True

            txtText.Text = lstText(0)
            For i = 1 To lstText.Count - 1
                txtText.Text += Environment.NewLine & lstText.Item(i)
            Next
            txtSpeed.Text = lstSpeed(0)
            For i = 1 To lstSpeed.Count - 1
                txtSpeed.Text += Environment.NewLine & lstSpeed.Item(i)
            Next
            txtSize.Text = lstSize(0)
            For i = 1 To lstSize.Count - 1
                txtSize.Text += Environment.NewLine & lstSize.Item(i)
            Next

            ' Old files are deleted first, so each file holds only this save's rows.
            If FileIO.FileSystem.FileExists(favoritesFile1) Then FileIO.FileSystem.DeleteFile(favoritesFile1)
            If FileIO.FileSystem.FileExists(favoritesFile2) Then FileIO.FileSystem.DeleteFile(favoritesFile2)
            If FileIO.FileSystem.FileExists(favoritesFile3) Then FileIO.FileSystem.DeleteFile(favoritesFile3)

            Dim strWriter As New StreamWriter(favoritesFile1)
            Dim strWriter2 As New StreamWriter(favoritesFile2)
            Dim strWriter3 As New StreamWriter(favoritesFile3)
            strWriter.Write(txtText.Text)
            strWriter.Dispose()
            strWriter.Close()
            strWriter2.Write(txtSpeed.Text)
            strWriter2.Dispose()
            strWriter2.Close()
            strWriter3.Write(txtSize.Text)
            strWriter3.Dispose()
            strWriter3.Close()
        Else
            ' With no favorites left, deleting the files means no stale rows remain on disk.
            If FileIO.FileSystem.FileExists(favoritesFile1) Then FileIO.FileSystem.DeleteFile(favoritesFile1)
            If FileIO.FileSystem.FileExists(favoritesFile2) Then FileIO.FileSystem.DeleteFile(favoritesFile2)
            If FileIO.FileSystem.FileExists(favoritesFile3) Then FileIO.FileSystem.DeleteFile(favoritesFile3)
        End If

    End Sub

    ''' <summary>
    ''' Applies the theme settings to Panel1 and to every tab page. Modes "Gradient" and
    ''' "Background" set a background image, while "Color" sets BackColor and clears the image. The
    ''' label color then goes to every Label and CheckBox placed directly on a tab or inside a
    ''' NoFlickerPanel on that tab; controls nested deeper keep their color.
    ''' </summary>
    Public Sub ChangeTheme()

        Dim panelBackground As Image

        ' "Gradient" picks one of four built-in images by color name, and "Background" loads the
        ' user's image file through ImageLoader.FromFileNoLock.
        Select Case My.Settings.PanelThemeMode
            Case "Gradient"
                Select Case My.Settings.CurrentPanelGradient

                    Case "Red"
                        panelBackground = My.Resources.red_panel_gradient
                    Case "Green"
                        panelBackground = My.Resources.panel_gradient
                    Case "Blue"
                        panelBackground = My.Resources.blue_panel_gradient
                    Case "Grey"
                        panelBackground = My.Resources.grey_panel_gradient

                End Select
            Case "Background"
                panelBackground = ImageLoader.FromFileNoLock(My.Settings.CurrentPanelBackground)
            Case "Color"
                panelBackground = Nothing
        End Select

        Dim tabBackground As Image

        Select Case My.Settings.TabThemeMode
            Case "Gradient"
                Select Case My.Settings.CurrentTabGradient

                    Case "Red"
                        tabBackground = My.Resources.red_tab_gradient
                    Case "Green"
                        tabBackground = My.Resources.tab_gradient
                    Case "Blue"
                        tabBackground = My.Resources.blue_tab_gradient
                    Case "Grey"
                        tabBackground = My.Resources.grey_tab_gradient

                End Select
            Case "Background"
                tabBackground = ImageLoader.FromFileNoLock(My.Settings.CurrentTabBackground)
            Case "Color"

        End Select

        'Set the tabs' backgroundimages
        If My.Settings.PanelThemeMode <> "Color" Then
            ' In "Color" mode the image must be cleared as well, because a background image is
            ' drawn over BackColor.
            Panel1.BackgroundImage = panelBackground
        Else
            Panel1.BackColor = My.Settings.CurrentPanelColor
            Panel1.BackgroundImage = Nothing
        End If

        For Each tabP As TabPage In tbcTabs.TabPages
            If My.Settings.TabThemeMode <> "Color" Then
                tabP.BackgroundImage = tabBackground
            Else
                tabP.BackColor = My.Settings.CurrentTabColor
                tabP.BackgroundImage = Nothing
            End If
            For Each label As Label In tabP.Controls.OfType(Of Label)()
                label.ForeColor = My.Settings.CurrentLabelColor
            Next
            For Each checkbox As CheckBox In tabP.Controls.OfType(Of CheckBox)()
                checkbox.ForeColor = My.Settings.CurrentLabelColor
            Next
            For Each panel As NoFlickerPanel In tabP.Controls.OfType(Of NoFlickerPanel)()
                For Each label As Label In panel.Controls.OfType(Of Label)
                    label.ForeColor = My.Settings.CurrentLabelColor
                Next
                For Each checkbox As CheckBox In panel.Controls.OfType(Of CheckBox)
                    checkbox.ForeColor = My.Settings.CurrentLabelColor
                Next
            Next
        Next

    End Sub

    ''' <summary>
    ''' Runs on CommandsChanged and copies the three command images and their tooltips from
    ''' currentCommands onto the three picture boxes.
    ''' </summary>
    Private Sub SetCommands() Handles Me.CommandsChanged
        picCommand_1.Image = currentCommands.Command_1_Image
        picCommand_2.Image = currentCommands.Command_2_Image
        picCommand_3.Image = currentCommands.Command_3_Image
        ToolTip1.SetToolTip(picCommand_1, currentCommands.Command_1_ToolTip)
        ToolTip1.SetToolTip(picCommand_2, currentCommands.Command_2_ToolTip)
        ToolTip1.SetToolTip(picCommand_3, currentCommands.Command_3_ToolTip)
    End Sub

    Private Sub btnPreviewNew_Click(sender As Object, e As EventArgs) Handles btnPreviewNew.Click
        Dim mDialog As New PreviewOptionDialog

        If mDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' Mode 0 opens the zip preview tab and mode 2 the phone preview tab, whose output box
            ' is cleared first. Any other mode starts the creator with a folder source, reset by
            ' SetToNormal.
            If mDialog.Mode = 0 Then
                tbcTabs.SelectTab(tpgPreview)
            ElseIf mDialog.Mode = 2 Then
                tbcTabs.SelectTab(tpgPreviewFromPhone)
                txtGetOutput.Text = String.Empty
            Else
                creatorSource = CreatorSourceDialog.Source.Folder
                SetToNormal()
                tbcTabs.SelectTab(tpgCreate_Preview)
            End If
        End If

    End Sub

    ''' <summary>
    ''' chbNotRepeat and chbRepeat always hold opposite values. Checking chbRepeat sets chbNotRepeat
    ''' to False; its handler then sets chbRepeat to True, which it already is, so no further event
    ''' fires and the pair settles.
    ''' </summary>
    Private Sub chbNotRepeat_CheckedChanged(sender As Object, e As EventArgs) Handles chbNotRepeat.CheckedChanged

        If chbNotRepeat.Checked <> True Then
            chbRepeat.Checked = True
        Else
            chbRepeat.Checked = False
        End If

    End Sub

    Private Sub chbRepeat_CheckedChanged(sender As Object, e As EventArgs) Handles chbRepeat.CheckedChanged

        If chbRepeat.Checked <> True Then
            chbNotRepeat.Checked = True
        Else
            chbNotRepeat.Checked = False
        End If

    End Sub

    Private Sub chbBootSound_CheckedChanged(sender As Object, e As EventArgs) Handles chbBootSound.CheckedChanged

        ' The sound button is only usable while boot sound is checked.
        If chbBootSound.Checked = True Then
            btnChooseBootSound.Enabled = True
        Else
            btnChooseBootSound.Enabled = False
        End If

    End Sub

    Private Sub btnChooseZip_Click(sender As Object, e As EventArgs) Handles btnChooseZip.Click

        Dim browse As New OpenFileDialog
        With browse
            .Title = "Choose boot animation"
            .Filter = "Android boot animations (*.zip)|*.zip"
        End With

        If browse.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' LoadZip does the unpacking and sets the controls according to the result.
            LoadZip(browse.FileName)
        End If

    End Sub

    ''' <summary>
    ''' Loads the boot animation into the preview tab: unpacks it to Temp and, when it has a
    ''' desc.txt, enables the preview options.
    ''' </summary>
    Public Sub LoadZip(ByVal fileName As String)
        Dim strPath As String

            ' Temp is emptied and recreated, so no files from a previous animation mix with this
            ' one.
            strPath = AppDataPath + "\Boot Animation Factory\Temp"
            If FileIO.FileSystem.DirectoryExists(strPath) = True Then
                FileIO.FileSystem.DeleteDirectory(strPath, DeleteDirectoryOption.DeleteAllContents)
            End If
            FileIO.FileSystem.CreateDirectory(strPath)

            Try
                Using zip1 As ZipFile = ZipFile.Read(fileName)
                    ' Any error while reading or extracting, including an entry that resolves
                    ' outside Temp, is shown to the user and leaves every preview control
                    ' disabled.
                    ExtractAllWithinFolder(zip1, strPath)
                End Using
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                SetEnabled(False, chbBootSound, _
                        chbNotRepeat, chbRepeat, chbUseDescSize, btnChooseBootSound, _
                        btnPreviewZip, numSpeed, picCommand_1, picCommand_2, picCommand_3, _
                        chbFlipAnimation_pre, chbRotateAnimation_pre, cboFlipMode_pre, _
                        cboRotateMode_pre, btnExportAsGIF)
                Exit Sub
            End Try

            ' desc.txt is what marks the archive as a boot animation; without it the button shows
            ' a cross and the preview stays disabled.
            If FileIO.FileSystem.FileExists(strPath + "\desc.txt") Then
                btnChooseZip.TextAlign = ContentAlignment.MiddleRight
                btnChooseZip.Image = My.Resources.tick
                ' strFileName keeps the zip path, which the GIF export uses later to unpack it
                ' again.
                strFileName = fileName
                ' The flip and rotate mode boxes are left out of this list, so they stay as they
                ' were, and the sound button follows its checkbox on the next line.
                SetEnabled(True, chbBootSound, _
                    chbNotRepeat, chbRepeat, chbUseDescSize, btnPreviewZip, _
                    numSpeed, picCommand_1, picCommand_2, picCommand_3, chbFlipAnimation_pre, _
                    chbRotateAnimation_pre, btnExportAsGIF)
                ToolTip1.SetToolTip(btnChooseZip, strFileName)
                btnChooseBootSound.Enabled = chbBootSound.Checked
            Else
                btnChooseZip.TextAlign = ContentAlignment.MiddleRight
                btnChooseZip.Image = My.Resources.cross_32
                SetEnabled(False, chbBootSound, _
                        chbNotRepeat, chbRepeat, chbUseDescSize, btnPreviewZip, btnChooseBootSound, _
                        numSpeed, picCommand_1, picCommand_2, picCommand_3, _
                        chbFlipAnimation_pre, chbRotateAnimation_pre, cboFlipMode_pre, _
                        cboRotateMode_pre, btnExportAsGIF)
            End If

    End Sub

    ''' <summary>
    ''' Checks every entry before extracting anything, so nothing is written if a single entry
    ''' fails. With outPath "C:\x\Temp", basePath is "C:\x\Temp\". An entry "..\a.txt" resolves to
    ''' "C:\x\a.txt", which lacks that prefix, so an IOException is thrown.
    ''' </summary>
    Private Shared Sub ExtractAllWithinFolder(zip As ZipFile, outPath As String)
        Dim basePath As String = Path.GetFullPath(outPath).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
        For Each entry As ZipEntry In zip
            ' Leading slashes are trimmed so Path.Combine does not treat the entry name as rooted
            ' and discard basePath.
            Dim entryName As String = entry.FileName.TrimStart("/"c, "\"c)
            Dim target As String = Path.GetFullPath(Path.Combine(basePath, entryName))
            ' The second test accepts an entry that resolves to the folder itself, such as ".",
            ' whose full path lacks only the trailing separator.
            If Not target.StartsWith(basePath, StringComparison.OrdinalIgnoreCase) AndAlso _
               Not String.Equals(target & Path.DirectorySeparatorChar, basePath, StringComparison.OrdinalIgnoreCase) Then
                Throw New IOException("The archive entry """ & entry.FileName & """ lies outside the extraction folder.")
            End If
        Next
        zip.ExtractAll(outPath)
    End Sub

    ''' <summary>
    ''' Sets Enabled to the same value on every control passed.
    ''' </summary>
    Public Sub SetEnabled(enabled As Boolean, ByVal ParamArray Controls() As Control)
        For Each ctl As Control In Controls
            ctl.Enabled = enabled
        Next
    End Sub

    ''' <summary>
    ''' Handles both the preview tab's and the creator's sound button; both store the chosen file in
    ''' the shared bootSound field.
    ''' </summary>
    Private Sub btnChooseBootSound_Click(sender As Object, e As EventArgs) Handles btnChooseBootSound.Click, btnChooseBootSound_Folder.Click

        Dim dialog As New OpenFileDialog
        With dialog
            .Title = "Choose boot sound"
            .Filter = "MP3 files (*.mp3)|*.mp3|Windows Media Audio files (*.wma)|*.wma|Waveform Audio files (*.wav)|*.wav"
            .FilterIndex = 0
        End With

        If dialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            bootSound = dialog.FileName
        End If

    End Sub

    ''' <summary>
    ''' Unpacks bootAnim into the same Temp folder as LoadZip and returns True only if a desc.txt is
    ''' there afterwards. An extraction error is shown, but the method still reaches the desc.txt
    ''' check, which then usually fails and returns False.
    ''' </summary>
    Public Function UnzipAnimation(bootAnim As String) As Boolean

        Dim outpath As String = AppDataPath + "\Boot Animation Factory\Temp"
        If My.Computer.FileSystem.DirectoryExists(outpath) Then
            IO.Directory.Delete(outpath, True)
            FileIO.FileSystem.CreateDirectory(outpath)
        Else
            FileIO.FileSystem.CreateDirectory(outpath)
        End If

        Try
            Using zip1 As Ionic.Zip.ZipFile = ZipFile.Read(bootAnim)
                ExtractAllWithinFolder(zip1, outpath)
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        If Not My.Computer.FileSystem.FileExists(outpath + "\desc.txt") Then
            MessageBox.Show("Please select a valid boot animation.", "Boot Animation Factory", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Passes the zip preview tab's own controls; the phone tab calls PreviewTemp with its own set.
    ''' </summary>
    Public Sub btnPreviewZip_Click(sender As Object, e As EventArgs) Handles btnPreviewZip.Click
        PreviewTemp(chbRepeat.Checked, numSpeed.Value, chbUseDescSize.Checked, chbFlipAnimation_pre, cboFlipMode_pre, _
                    chbRotateAnimation_pre, cboRotateMode_pre, chbBootSound.Checked)
    End Sub

    ''' <summary>
    ''' Previews the boot animation unpacked in Temp with these options; the preview tab and the
    ''' phone tab each give their own.
    ''' </summary>
    Private Sub PreviewTemp(ByVal repeat As Boolean, ByVal speed As Decimal, ByVal useDescSize As Boolean, _
                            ByVal flip As CheckBox, ByVal flipMode As ComboBox, ByVal rotate As CheckBox, _
                            ByVal rotateMode As ComboBox, ByVal playSound As Boolean)

        ' The Temp folder must already hold an unpacked animation with a desc.txt.
        If Not FileIO.FileSystem.FileExists(Factory.AppDataPath + "\Boot Animation Factory\Temp\desc.txt") Then
            MessageBox.Show("Please choose a valid boot animation!", "Boot Animation Factory", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim previewer As New UnlimitedPreviewer_Zip

        ' Each top-level subfolder of Temp becomes one Images entry, holding its PNG and JPEG
        ' files and its folder name. Files placed directly in Temp are not included.
        For Each folder As String In FileIO.FileSystem.GetDirectories(Factory.AppDataPath & "\Boot Animation Factory\Temp")

            Dim dirInfo As New DirectoryInfo(folder)

            Dim _Image As New Images

            Dim lstFiles As New List(Of String)
            ' Both letter cases are listed so the file patterns match "*.PNG" as well as "*.png".
            For Each _File As String In FileIO.FileSystem.GetFiles(folder, FileIO.SearchOption.SearchTopLevelOnly, _
                                                               "*.png", "*.jpg", "*.PNG", "*.JPG", "*.jpeg", "*.JPEG")
                lstFiles.Add(_File)
            Next
            _Image.f = lstFiles.ToArray

            _Image.Folder = dirInfo.Name

            previewer.Collection.Add(_Image)

        Next

        previewer.ShowImage.Enabled = True

        If repeat Then
            previewer.autoPlay = True
        Else
            previewer.autoPlay = False
        End If

        ' A speed of 0 leaves CustomSpeed unset. Any other value is rounded by Convert.ToInt32, so
        ' 12.5 becomes 12.
        If speed <> 0 Then
            previewer.CustomSpeed = True
            previewer.strSpeed = Convert.ToInt32(speed)
        End If

        If useDescSize Then
            previewer.CustomSize = True
        End If

        If flip.Checked Then
            previewer.FlipImages = True
            ' The flip and rotate choices match the combo box text exactly; unmatched text leaves
            ' the mode at the previewer's default. A counter-clockwise 90° turn is
            ' Rotate270FlipNone, because that enum rotates clockwise.
            Select Case flipMode.SelectedItem
                Case "Flip horizontal"
                    previewer.FlipMode = RotateFlipType.RotateNoneFlipX
                Case "Flip vertical"
                    previewer.FlipMode = RotateFlipType.RotateNoneFlipY
                Case "Flip horizontal and vertical"
                    previewer.FlipMode = RotateFlipType.RotateNoneFlipXY
            End Select
        End If

        If rotate.Checked Then
            previewer.RotateImages = True
            Select Case rotateMode.SelectedItem
                Case "Rotate 90 degrees CW"
                    previewer.RotateMode = RotateFlipType.Rotate90FlipNone
                Case "Rotate 90 degrees CCW"
                    previewer.RotateMode = RotateFlipType.Rotate270FlipNone
                Case "Rotate 180 degrees"
                    previewer.RotateMode = RotateFlipType.Rotate180FlipNone
            End Select
        End If

        previewer.Show(Me)

        ' Sound plays only if it is enabled and a file was chosen; any sound already playing is
        ' stopped first.
        If playSound = True And bootSound <> String.Empty Then
            Player.Ctlcontrols.stop()
            Player.URL = bootSound
            Player.Ctlcontrols.play()
        End If

    End Sub

    ''' <summary>
    ''' Exports the chosen boot animation as an animated GIF: the parts that its desc.txt lists, in
    ''' that order, at its speed.
    ''' </summary>
    Private Sub btnExportAsGIF_Click(sender As Object, e As EventArgs) Handles btnExportAsGIF.Click
        Dim sfd As New SaveFileDialog
        With sfd
            .Filter = "GIF animation(*.gif)|*.gif"
            .Title = "Export as GIF animation"
        End With
        If sfd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' The zip is unpacked again from strFileName so the export reads a fresh copy, even if
            ' Temp was changed since loading.
            If UnzipAnimation(strFileName) = False Then Exit Sub
            Dim tempDir As String = AppDataPath & "\Boot Animation Factory\Temp"
            ' Lines are split on CRLF or LF with blank lines dropped, so desc(0) is the first
            ' non-empty line.
            Dim desc As String() = FileIO.FileSystem.ReadAllText(tempDir & "\desc.txt").Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            ' The last field of the first line is the speed; "480 800 30" gives 30.
            Dim speed As Integer = CInt(desc(0).Split(New Char() {" "c, vbTab}, StringSplitOptions.RemoveEmptyEntries).Last)
            Dim partFolders As New List(Of String)
            ' Every line starting with "p" is a part line, and its fourth field names the folder.
            ' "p 1 0 part0" adds Temp\part0, and parts keep their order in desc.txt.
            For Each line As String In desc.Where(Function(l) l.StartsWith("p"))
                partFolders.Add(tempDir & "\" & line.Split(New Char() {" "c, vbTab}, StringSplitOptions.RemoveEmptyEntries)(3))
            Next
            ' ExportGif runs on its own thread, and the modal status form blocks this handler and
            ' the form until it closes.
            Dim th As New Threading.Thread(Sub() ExportGif(sfd.FileName, speed, partFolders))
            th.Start()
            StatusForm.Text = "Exporting boot animation as GIF animation"
            StatusForm.ShowDialog(Me)
        End If
    End Sub

    ''' <summary>
    ''' The flip and rotate checkboxes each hand their mode box to EnableModeBox whenever they
    ''' change.
    ''' </summary>
    Private Sub chbFlipAnimation_pre_CheckedChanged(sender As Object, e As EventArgs) Handles chbFlipAnimation_pre.CheckedChanged
        EnableModeBox(chbFlipAnimation_pre, cboFlipMode_pre)
    End Sub

    Private Sub chbRotateAnimation_pre_CheckedChanged(sender As Object, e As EventArgs) Handles chbRotateAnimation_pre.CheckedChanged
        EnableModeBox(chbRotateAnimation_pre, cboRotateMode_pre)
    End Sub

    Private Sub btnCreateNew_Click(sender As Object, e As EventArgs) Handles btnCreateNew.Click

        Dim mDialog As New CreatorSourceDialog

        If mDialog.ShowDialog(Me) = DialogResult.OK Then
            ' The chosen source decides the text of the folder button in SetToNormal.
            creatorSource = mDialog.CreatorSource
            SetToNormal()
            tbcTabs.SelectTab(tpgCreate_Preview)
        End If

    End Sub

    ''' <summary>
    ''' Resets the creator tab for a new animation. It clears the properties list, loop collection
    ''' and folder list, removes the tick or cross from the save and folder buttons, and disables
    ''' everything except choosing a source folder or GIF.
    ''' </summary>
    Private Sub SetToNormal()

        lstProperties.Items.Clear()
        lstLoopCollection.Clear()
        lstFolders.Clear()

        btnSave.Image = Nothing
        btnSave.TextAlign = ContentAlignment.MiddleCenter

        btnChooseFolder.Image = Nothing
        btnChooseFolder.TextAlign = ContentAlignment.MiddleCenter

        SetEnabled(False, btnAddLoop, btnChooseBootSound_Folder, btnEdit, btnRemoveLoop, _
                   btnPreview_Folder, btnSave, chbBootSound_Folder, chbRepeat_Folder, _
                    chbNotRepeat_Folder, chbUseCustomSize, chbFlipAnimation, chbRotateAnimation, _
                    cboFlipMode, cboRotateMode)

        ' Only the Folder and GIF sources change the button text; any other value keeps the
        ' current text.
        Select Case creatorSource

            Case CreatorSourceDialog.Source.Folder
                btnChooseFolder.Text = "Choose folder"

            Case CreatorSourceDialog.Source.GIF
                btnChooseFolder.Text = "Choose GIF animation"

        End Select

    End Sub

End Class
