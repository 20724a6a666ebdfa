' UI tests drive the creator tab of the shared main window through its real buttons, dialogs and
' lists, then check what it writes to disk. Each test opens the creator with OpenCreator, which
' answers the source dialog with either folders or a GIF. CreatorWithLoops builds on it with two
' frame folders and two loops, so the preview, zip and GIF tests all start from the same desc
' lines. File and folder pickers are fed with Ui.Choose and modal dialogs with Ui.Answer, each set
' up before the click that shows them. Results are read back from the list box, the loop
' collection, the temp desc.txt, the saved zip and the saved GIF.
Imports System.Drawing.Imaging

''' <summary>
''' The creator tab: from folders or a GIF to a preview, a .zip and a .gif.
''' </summary>
<Collection("UI")>
Public Class CreatorTests

    ''' <summary>
    ''' Main page "Create a new boot animation", the source dialog answered with the source.
    ''' </summary>
    Private Shared Function OpenCreator(ByVal gif As Boolean) As Factory
        ' Ui.Main is reused by every test, so the main tab is selected first to start from a known
        ' page, whatever the previous test left open.
        Dim main As Factory = Ui.Main
        main.tbcTabs.SelectTab(main.tpgMain)
        ' The answer is set up before the click because the dialog only appears during
        ' btnCreateNew's click. The two radio buttons are set opposite to each other, so exactly
        ' one source kind is picked.
        Ui.Answer(Of CreatorSourceDialog)(
            Sub(dialog)
                dialog.rdbGIF.Checked = gif
                dialog.rdbFolder.Checked = Not gif
                dialog.btnOK.PerformClick()
            End Sub)
        main.btnCreateNew.PerformClick()
        ' Whichever source is picked, the creator must end up on the preview page.
        Assert.Same(main.tpgCreate_Preview, main.tbcTabs.SelectedTab)
        Return main
    End Function

    ''' <summary>
    ''' Adds one loop line through AddLoopForm. The folder must be one of the names offered in
    ''' cboFolder, and the loop count and delay become the second and third fields of the list line,
    ''' e.g. "part1, 1, 0".
    ''' </summary>
    Private Shared Sub AddLoop(ByVal main As Factory, ByVal folder As String, ByVal loops As Integer, ByVal delay As Integer)
        Ui.Answer(Of AddLoopForm)(
            Sub(dialog)
                dialog.cboFolder.SelectedItem = folder
                dialog.numLoops.Value = loops
                dialog.numDelay.Value = delay
                dialog.btnOK.PerformClick()
            End Sub)
        main.btnAddLoop.PerformClick()
    End Sub

    ''' <summary>
    ''' Folders part0 (2 frames) and part1 (3 frames), loaded, with loops part1 x1 then part0 x2.
    ''' </summary>
    Private Shared Function CreatorWithLoops() As Factory
        Dim main As Factory = OpenCreator(False)
        ' Ui.Choose supplies the folder that the next folder picker returns: here a new folder
        ' holding part0 with 2 frames and part1 with 3.
        Ui.Choose(TestData.MakeParts(TestData.NewFolder(), 2, 3))
        main.btnChooseFolder.PerformClick()
        ' Loops are added in this order on purpose. Desc lines follow the list order, not the
        ' folder names, so part1 comes before part0 in every later check.
        AddLoop(main, "part1", 1, 0)
        AddLoop(main, "part0", 2, 5)
        Return main
    End Function

    <Fact>
    Public Sub FoldersGiveTheBaseLineAndLoopsCanBeAddedEditedAndRemoved()
        Ui.Run(
            Sub()
                Dim main As Factory = OpenCreator(False)
                Ui.Choose(TestData.MakeParts(TestData.NewFolder(), 2, 3))
                main.btnChooseFolder.PerformClick()
                ' The base line reads width, height and speed. The speed of 30 is the value the
                ' editor below shows before it is changed to 25.
                Assert.Equal({"40, 30, 30"}, main.lstProperties.Items.Cast(Of String)())
                ' Saving stays disabled until at least one loop follows the base line, while
                ' adding loops is already allowed.
                Assert.True(main.btnAddLoop.Enabled)
                Assert.False(main.btnSave.Enabled)

                ' With index 0 selected, btnEdit opens the base properties editor rather than the
                ' loop dialog.
                main.lstProperties.SelectedIndex = 0
                Ui.Answer(Of BasePropertiesEditor)(
                    Sub(editor)
                        Assert.Equal(30D, editor.numSpeed.Value)
                        editor.numSpeed.Value = 25
                        editor.btnSet.PerformClick()
                    End Sub)
                main.btnEdit.PerformClick()

                AddLoop(main, "part1", 1, 0)
                ' A loop count of 0 is accepted and listed as it is.
                AddLoop(main, "part0", 0, 0)
                Assert.Equal({"40, 30, 25", "part1, 1, 0", "part0, 0, 0"}, main.lstProperties.Items.Cast(Of String)())
                Assert.True(main.btnSave.Enabled)

                ' Index 1 is the first loop line. The edit dialog is expected to open filled with
                ' that loop's count (1) and to write back to lstLoopCollection(0), whose indexes
                ' skip the base line.
                main.lstProperties.SelectedIndex = 1
                Dim shownLoops As Decimal
                Ui.Answer(Of AddLoopForm)(
                    Sub(dialog)
                        shownLoops = dialog.numLoops.Value
                        dialog.numLoops.Value = 4
                        dialog.btnOK.PerformClick()
                    End Sub)
                main.btnEdit.PerformClick()
                Assert.Equal(1D, shownLoops)
                Assert.Equal("part1, 4, 0", main.lstProperties.Items(1))
                Assert.Equal(4, main.lstLoopCollection(0).loopNumber)

                ' Removing the last list line drops the part0 loop from both the list and the loop
                ' collection, leaving one loop.
                main.lstProperties.SelectedIndex = 2
                main.btnRemoveLoop.PerformClick()
                Assert.Equal({"40, 30, 25", "part1, 4, 0"}, main.lstProperties.Items.Cast(Of String)())
                Assert.Equal(1, main.lstLoopCollection.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub PreviewPlaysThePartsInTheLoopsOrderWithTheBootSound()
        Ui.Run(
            Sub()
                Dim main As Factory = CreatorWithLoops()
                Dim sound As String = Path.Combine(TestData.NewFolder(), "boot.mp3")
                File.WriteAllText(sound, "sound")
                ' The boot sound checkbox is ticked before the sound is chosen, and the preview is
                ' then expected to play exactly that file.
                main.chbBootSound_Folder.Checked = True
                Ui.Choose(sound)
                main.btnChooseBootSound_Folder.PerformClick()

                main.btnPreview_Folder.PerformClick()
                ' The newest open UnlimitedPreviewer_Zip is taken to be the one this click opened.
                Dim previewer As UnlimitedPreviewer_Zip = Application.OpenForms.OfType(Of UnlimitedPreviewer_Zip)().Last()
                Try
                    ' The preview writes desc.txt into the app's Temp folder. Line endings are
                    ' changed to CRLF so the check holds whatever Environment.NewLine is. List
                    ' lines map to desc lines, e.g. "part0, 2, 5" becomes "p 2 5 part0".
                    Assert.Equal("40 30 30" & vbCrLf & "p 1 0 part1" & vbCrLf & "p 2 5 part0" & vbCrLf,
                                 File.ReadAllText(Path.Combine(Factory.AppDataPath, "Boot Animation Factory", "Temp", "desc.txt")).Replace(Environment.NewLine, vbCrLf))
                    Assert.Equal(sound, main.Player.URL)
                    Assert.True(main.Player.IsPlaying)
                    ' The current-part label must move from part1 to part0, matching the loop
                    ' order, and replay becomes enabled once playback ends.
                    Assert.True(Ui.WaitFor(Function() previewer.lblCurrentPart.Text = "part1"))
                    Assert.True(Ui.WaitFor(Function() previewer.lblCurrentPart.Text = "part0"))
                    Assert.True(Ui.WaitFor(Function() previewer.btnReplay.Enabled))
                Finally
                    ' The previewer is closed in Finally so that a failed wait does not leave it
                    ' open for later tests.
                    previewer.Close()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveAsZipWritesDescAndTheLoopFoldersStoredAndFlipsTheFrames()
        Ui.Run(
            Sub()
                Dim main As Factory = CreatorWithLoops()
                ' Ticking flip enables the mode combo with "Flip horizontal" as its default, and
                ' unticking disables it again. It is ticked once more so that the save flips the
                ' frames.
                main.chbFlipAnimation.Checked = True
                Assert.True(main.cboFlipMode.Enabled)
                Assert.Equal("Flip horizontal", main.cboFlipMode.SelectedItem)
                main.chbFlipAnimation.Checked = False
                Assert.False(main.cboFlipMode.Enabled)
                main.chbFlipAnimation.Checked = True

                Dim zipPath As String = Path.Combine(TestData.NewFolder(), "new.zip")
                Ui.Choose(zipPath)
                main.btnSave.PerformClick()

                Using zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(zipPath)
                    ' Directory entries are skipped and the names sorted, so the check does not
                    ' depend on the order in which entries were written.
                    Dim names As String() = zip.Entries.Where(Function(entry) Not entry.IsDirectory).Select(Function(entry) entry.FileName).OrderBy(Function(n) n).ToArray()
                    Assert.Equal({"desc.txt", "part0/frame_001.png", "part0/frame_002.png", "part1/frame_001.png", "part1/frame_002.png", "part1/frame_003.png"}, names)
                    ' Every entry, desc.txt included, must be stored without compression.
                    Assert.All(zip.Entries, Sub(entry) Assert.Equal(Ionic.Zip.CompressionMethod.None, entry.CompressionMethod))
                    Using reader As New StreamReader(zip("desc.txt").OpenReader())
                        ' Splitting on both CRLF and LF and dropping empty pieces makes the check
                        ' independent of the line ending and of any trailing newline.
                        Assert.Equal({"40 30 30", "p 1 0 part1", "p 2 5 part0"}, reader.ReadToEnd().Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries))
                    End Using
                    Using frame As New MemoryStream
                        ' The frame is extracted into memory and its left-edge color is sampled.
                        ' Black there is what the test expects after the horizontal flip.
                        zip("part0/frame_001.png").Extract(frame)
                        Using image As Image = Image.FromStream(frame)
                            Assert.True(TestData.SameColor(Color.Black, TestData.LeftColor(image)))
                        End Using
                    End Using
                End Using
                ' After saving, the window keeps the zip path in savedBootAnimation and enables
                ' all three command icons.
                Assert.Equal(zipPath, main.savedBootAnimation)
                Assert.True(main.picCommand_1.Enabled AndAlso main.picCommand_2.Enabled AndAlso main.picCommand_3.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveAsGifWritesTheLoopsFramesInOrderAtTheBaseSpeed()
        Ui.Run(
            Sub()
                Dim main As Factory = CreatorWithLoops()
                Dim gifPath As String = Path.Combine(TestData.NewFolder(), "new.gif")
                ' Messages are cleared so that only this save's messages are compared.
                Ui.Messages.Clear()
                Ui.Choose(gifPath)
                main.btnSave.PerformClick()

                Assert.Equal({"Boot animation exported as GIF animation successfully."}, Ui.Messages)
                ' The status form must be hidden again once the export has finished.
                Assert.False(Global.Boot_Animation_Factory.My.MyProject.Forms.StatusForm.Visible)
                Using gif As Image = Image.FromFile(gifPath)
                    ' FrameDimension.Time counts the animation frames of the GIF.
                    Dim count As Integer = gif.GetFrameCount(FrameDimension.Time)
                    ' part1 (Yellow, White, Magenta... from index 2), then part0 (Red, Lime)
                    Dim expected As Color() = {Color.Blue, Color.Yellow, Color.White, Color.Red, Color.Lime}
                    ' Five frames are expected: part1's three followed by part0's two. So part0's
                    ' loop count of 2 does not repeat its frames in the GIF.
                    Assert.Equal(expected.Length, count)
                    For index As Integer = 0 To count - 1
                        gif.SelectActiveFrame(FrameDimension.Time, index)
                        ' Each frame is made active in turn and copied to a Bitmap before
                        ' sampling, and its index goes into the failure message.
                        Assert.True(TestData.SameColor(expected(index), TestData.LeftColor(New Bitmap(gif))), "frame " & index)
                    Next
                    ' &H5100 is the GDI+ frame-delay property, which holds one 32-bit delay per
                    ' frame in hundredths of a second; only the first delay is read.
                    Dim delays As Byte() = gif.GetPropertyItem(&H5100).Value
                    ' A delay of 3 matches the base speed of 30: 100 / 30 is about 3.3, which
                    ' gives 3.
                    Assert.Equal(3, BitConverter.ToInt32(delays, 0))
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub GifSourceExportsEveryFrameIntoPart0AndGivesTheBaseLine()
        Ui.Run(
            Sub()
                Dim gifPath As String = Path.Combine(TestData.NewFolder(), "source.gif")
                ' ImageSharp builds a 24 by 16 GIF with a red root frame, and a green and a blue
                ' frame are appended, giving three frames in all.
                Using gif As New SixLabors.ImageSharp.Image(Of SixLabors.ImageSharp.PixelFormats.Rgba32)(24, 16, New SixLabors.ImageSharp.PixelFormats.Rgba32(255, 0, 0))
                    For Each frameColor As SixLabors.ImageSharp.PixelFormats.Rgba32 In {New SixLabors.ImageSharp.PixelFormats.Rgba32(0, 255, 0), New SixLabors.ImageSharp.PixelFormats.Rgba32(0, 0, 255)}
                        Using frame As New SixLabors.ImageSharp.Image(Of SixLabors.ImageSharp.PixelFormats.Rgba32)(24, 16, frameColor)
                            gif.Frames.AddFrame(frame.Frames.RootFrame)
                        End Using
                    Next
                    SixLabors.ImageSharp.ImageExtensions.SaveAsGif(gif, gifPath)
                End Using

                Dim main As Factory = OpenCreator(True)
                ' With the GIF source, the choose button carries the GIF label.
                Assert.Equal("Choose GIF animation", main.btnChooseFolder.Text)
                Dim output As String = TestData.NewFolder()
                ' Two picks are set up in order: first the GIF to read, then the output folder the
                ' frames are exported to.
                Ui.Choose(gifPath)
                Ui.Choose(output)
                main.btnChooseFolder.PerformClick()

                Dim frames As String() = Directory.GetFiles(Path.Combine(output, "part0")).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(n) n).ToArray()
                ' Every GIF frame becomes a PNG in part0, numbered from 10001, so three frames
                ' give 10001 to 10003.
                Assert.Equal({"frame_10001.png", "frame_10002.png", "frame_10003.png"}, frames)
                Using third As Image = Image.FromFile(Path.Combine(output, "part0", "frame_10003.png"))
                    ' The third file holds the blue frame, which shows that frame order is kept.
                    Assert.True(TestData.SameColor(Color.Blue, TestData.LeftColor(third)))
                End Using
                ' The base line takes its size from the GIF, 24 by 16, with the default speed of
                ' 30.
                Assert.Equal({"24, 16, 30"}, main.lstProperties.Items.Cast(Of String)())
                Assert.True(main.btnAddLoop.Enabled)
                Assert.False(Global.Boot_Animation_Factory.My.MyProject.Forms.StatusForm.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub AFolderWithoutPartsOrWithIndexedFramesIsRefused()
        Ui.Run(
            Sub()
                Dim main As Factory = OpenCreator(False)
                ' An empty folder has no part folders. The choose button is expected to show an
                ' image, loops stay disabled and the list stays empty.
                Ui.Choose(TestData.NewFolder())
                main.btnChooseFolder.PerformClick()
                Assert.NotNull(main.btnChooseFolder.Image)
                Assert.False(main.btnAddLoop.Enabled)
                Assert.Empty(main.lstProperties.Items)

                Dim root As String = TestData.NewFolder()
                Directory.CreateDirectory(Path.Combine(root, "part0"))
                ' An 8bpp indexed PNG frame in part0 is the case that must trigger the
                ' indexed-colors warning.
                Using indexed As New Bitmap(8, 8, PixelFormat.Format8bppIndexed)
                    indexed.Save(Path.Combine(root, "part0", "frame_001.png"), ImageFormat.Png)
                End Using
                Ui.Messages.Clear()
                ' The warning asks a question and is answered "No". The default "OK" is restored
                ' in Finally so later tests are not affected.
                Ui.MessageAnswer = "No"
                Try
                    Ui.Choose(root)
                    main.btnChooseFolder.PerformClick()
                Finally
                    Ui.MessageAnswer = "OK"
                End Try
                ' Exactly one message mentions indexed colors, and the pick is refused, so loops
                ' stay disabled.
                Assert.Single(Ui.Messages, Function(m) m.Contains("indexed colors"))
                Assert.False(main.btnAddLoop.Enabled)
            End Sub)
    End Sub
End Class
