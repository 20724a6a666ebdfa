Imports System.Drawing.Imaging

''' <summary>
''' The preview tab: preview a boot animation .zip, export it as a GIF, and explore it.
''' </summary>
<Collection("UI")>
Public Class PreviewTests
    ''' <summary>
    ''' Desc lines in the Android boot animation layout: the first line is width, height and frames
    ''' per second (40 x 30 at 20), and each "p" line gives a loop count, a pause and a folder, so
    ''' part0 plays twice and part1 plays once.
    ''' </summary>
    Private Shared ReadOnly TwoParts As String() = {"40 30 20", "p 2 0 part0", "p 1 0 part1"}

    ''' <summary>
    ''' Main page "Preview a boot animation", ".zip file", then "Choose boot animation" on the zip.
    ''' </summary>
    Private Shared Function ChooseZip(ByVal zipPath As String) As Factory
        ' Ui.Main shows the form if it is hidden, so the tab switch below acts on a visible
        ' window.
        Dim main As Factory = Ui.Main
        main.tbcTabs.SelectTab(main.tpgMain)
        ' This is queued before btnPreviewNew is clicked, because that click opens the
        ' PreviewOptionDialog modally and the queued action is what answers it.
        Ui.Answer(Of PreviewOptionDialog)(
            Sub(dialog)
                dialog.rdbZip.Checked = True
                dialog.btnOK.PerformClick()
            End Sub)
        main.btnPreviewNew.PerformClick()
        ' Answering the dialog with the zip option is expected to move the main form to the
        ' preview tab.
        Assert.Same(main.tpgPreview, main.tbcTabs.SelectedTab)
        ' btnChooseZip opens a file dialog, so the zip path is queued first.
        Ui.Choose(zipPath)
        main.btnChooseZip.PerformClick()
        Return main
    End Function

    ''' <summary>
    ''' "Preview boot animation"; the previewer it opens.
    ''' </summary>
    Private Shared Function Preview(ByVal main As Factory) As UnlimitedPreviewer_Zip
        main.btnPreviewZip.PerformClick()
        ' OpenForms lists forms in the order they were opened, so Last is the previewer that this
        ' click just opened.
        Return Application.OpenForms.OfType(Of UnlimitedPreviewer_Zip)().Last()
    End Function

    <Fact>
    Public Sub PreviewPlaysEachPartItsLoopCountThenStopsAndItsCommandsWork()
        Ui.Run(
            Sub()
                ' Part0 gets 2 frames and part1 gets 3, so the total is 5 frames.
                Dim main As Factory = ChooseZip(TestData.MakeZip(TwoParts, 2, 3))
                Assert.True(main.btnPreviewZip.Enabled AndAlso main.chbFlipAnimation_pre.Enabled AndAlso main.btnExportAsGIF.Enabled)
                Dim sound As String = Path.Combine(TestData.NewFolder(), "boot.wav")
                File.WriteAllText(sound, "sound")
                main.chbBootSound.Checked = True
                Ui.Choose(sound)
                main.btnChooseBootSound.PerformClick()

                Dim previewer As UnlimitedPreviewer_Zip = Preview(main)
                Try
                    Assert.Equal(sound, main.Player.URL)
                    Assert.True(main.Player.IsPlaying)
                    ' "5" is 2 + 3 frames, "40 x 30" and "20" come from the desc's first line, and
                    ' "2" counts the p lines.
                    Assert.Equal({"2", "5", "40 x 30", "20"}, {previewer.lblTotalParts.Text, previewer.lblTotalFrames.Text, previewer.lblFrameSize.Text, previewer.lblSpeed.Text})
                    ' 1000 ms divided by 20 fps gives a 50 ms tick.
                    Assert.Equal(50, previewer.ShowImage.Interval)
                    ' Loop "2" with progress 2 means part0 is on its second pass and its last
                    ' frame, because the progress bar counts the part's frames.
                    Assert.True(Ui.WaitFor(Function() previewer.lblCurrentPart.Text = "part0" AndAlso previewer.lblCurrentLoop.Text = "2" AndAlso previewer.pgbPartProgress.Value = 2))
                    Assert.Equal("2", previewer.pgbPartProgress.Maximum.ToString())
                    ' frame_003.png is part1's last frame, which is also the last frame of the
                    ' whole animation.
                    Assert.True(Ui.WaitFor(Function() previewer.lblCurrentPart.Text = "part1" AndAlso previewer.lblCurrentFrame.Text = "frame_003.png"))
                    ' After part1's single loop the animation ends, Replay becomes usable and the
                    ' frame timer stops.
                    Assert.True(Ui.WaitFor(Function() previewer.btnReplay.Enabled))
                    Assert.False(previewer.ShowImage.Enabled)

                    previewer.btnReplay.PerformClick()
                    Assert.True(previewer.ShowImage.Enabled)
                    ' Speeding up halves the interval (50 to 25); each slow-down doubles it (25 to
                    ' 50 to 100), which is 1000 / 100 = 10 fps.
                    previewer.btnSpeedUp.PerformClick()
                    Assert.Equal(25, previewer.ShowImage.Interval)
                    previewer.btnSpeedDown.PerformClick()
                    previewer.btnSpeedDown.PerformClick()
                    Assert.Equal(100, previewer.ShowImage.Interval)
                    Assert.Equal("10", previewer.lblSpeed.Text)
                    ' Pause toggles the frame timer: the first click stops it and the second
                    ' starts it again.
                    previewer.btnPause.PerformClick()
                    Assert.False(previewer.ShowImage.Enabled)
                    previewer.btnPause.PerformClick()
                    Assert.True(previewer.ShowImage.Enabled)
                Finally
                    previewer.Close()
                End Try
                ' Closing the previewer is expected to stop the boot sound started when it opened.
                Assert.False(main.Player.IsPlaying)
            End Sub)
    End Sub

    <Fact>
    Public Sub APartWithZeroLoopsPlaysForeverAndTheOptionsReplaceSpeedAndSize()
        Ui.Run(
            Sub()
                ' Part0 has a loop count of 0 and only 2 frames, and the 80 x 60 size in the desc
                ' differs from the frames' own 40 x 30.
                Dim main As Factory = ChooseZip(TestData.MakeZip({"80 60 20", "p 0 0 part0", "p 1 0 part1"}, 2, 1))
                ' A nonzero speed here overrides the desc's 20 fps: 1000 / 50 gives a 20 ms
                ' interval.
                main.numSpeed.Value = 50
                ' This makes the picture box take the desc's 80 x 60 rather than the frames' size.
                main.chbUseDescSize.Checked = True
                Dim previewer As UnlimitedPreviewer_Zip = Preview(main)
                Try
                    Assert.Equal(20, previewer.ShowImage.Interval)
                    Assert.Equal(New Size(80, 60), previewer.PictureBox1.Size)
                    Dim frames As New HashSet(Of String)
                    ' With only two frame names the set never passes 20 entries, so this wait
                    ' always runs its full two seconds; at 20 ms a tick that is about 100 ticks,
                    ' or some 50 passes over part0.
                    Ui.WaitFor(Function() frames.Add(previewer.lblCurrentFrame.Text) AndAlso frames.Count > 20, 2)
                    ' After those passes playback is still in part0 and Replay is still off, so a
                    ' loop count of 0 never moves on to part1.
                    Assert.Equal("part0", previewer.lblCurrentPart.Text)
                    Assert.Equal("1", previewer.lblCurrentLoop.Text)
                    Assert.False(previewer.btnReplay.Enabled)
                Finally
                    previewer.Close()
                    ' The main form is shared by the later tests, so the speed and size options
                    ' are returned to their defaults.
                    main.numSpeed.Value = 0
                    main.chbUseDescSize.Checked = False
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub FlipAndRotateShowTheFramesTurned()
        Ui.Run(
            Sub()
                Dim main As Factory = ChooseZip(TestData.MakeZip(TwoParts, 1, 1))
                ' Checking flip enables its mode box and selects the first mode by default.
                main.chbFlipAnimation_pre.Checked = True
                Assert.True(main.cboFlipMode_pre.Enabled)
                Assert.Equal("Flip horizontal", main.cboFlipMode_pre.SelectedItem)
                main.chbRotateAnimation_pre.Checked = True
                Assert.Equal("Rotate 90 degrees CW", main.cboRotateMode_pre.SelectedItem)
                ' The following lines check that the rotate choice survives unchecking and
                ' rechecking, and that the box is disabled while unchecked.
                main.cboRotateMode_pre.SelectedItem = "Rotate 180 degrees"
                main.chbRotateAnimation_pre.Checked = False
                Assert.False(main.cboRotateMode_pre.Enabled)
                main.chbRotateAnimation_pre.Checked = True
                Assert.Equal("Rotate 180 degrees", main.cboRotateMode_pre.SelectedItem)
                ' A quarter turn is needed for the size and pixel checks below.
                main.cboRotateMode_pre.SelectedItem = "Rotate 90 degrees CW"

                Dim previewer As UnlimitedPreviewer_Zip = Preview(main)
                Try
                    ' A quarter turn swaps the 40 x 30 frame into 30 x 40.
                    Assert.Equal(New Size(30, 40), previewer.PictureBox1.Size)
                    Assert.True(Ui.WaitFor(Function() previewer.PictureBox1.Image IsNot Nothing))
                    Dim shown As Bitmap = CType(previewer.PictureBox1.Image, Bitmap)
                    Assert.Equal(New Size(30, 40), shown.Size)
                    ' The red left half, turned a quarter clockwise, is on top; the mirror keeps it there.
                    Assert.True(TestData.SameColor(Color.Red, shown.GetPixel(15, 2)))
                    ' The black right half of the frame ends up at the bottom.
                    Assert.True(TestData.SameColor(Color.Black, shown.GetPixel(15, 38)))
                Finally
                    previewer.Close()
                    ' Flip and rotate are cleared so later previews on the shared form show frames
                    ' unturned.
                    main.chbFlipAnimation_pre.Checked = False
                    main.chbRotateAnimation_pre.Checked = False
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub ExportAsGifWritesThePartsDescListsInItsOrderAtItsSpeed()
        Ui.Run(
            Sub()
                ' The desc lists part1 before part0 at 10 fps, while part0 gets 1 Red frame and
                ' part1 gets 2 frames, Lime then Blue, because MakeParts takes colors in folder
                ' order.
                Dim main As Factory = ChooseZip(TestData.MakeZip({"40 30 10", "p 1 0 part1", "p 0 0 part0"}, 1, 2))
                Dim gifPath As String = Path.Combine(TestData.NewFolder(), "export.gif")
                ' Messages is cleared so that only the message from this export is compared.
                Ui.Messages.Clear()
                Ui.Choose(gifPath)
                main.btnExportAsGIF.PerformClick()
                Assert.Equal({"Boot animation exported as GIF animation successfully."}, Ui.Messages)
                Using gif As Image = Image.FromFile(gifPath)
                    ' Desc order gives part1's Lime and Blue frames first, then part0's Red frame,
                    ' each part written once even though part0's loop count is 0.
                    Dim expected As Color() = {Color.Lime, Color.Blue, Color.Red}
                    Assert.Equal(expected.Length, gif.GetFrameCount(FrameDimension.Time))
                    For index As Integer = 0 To expected.Length - 1
                        gif.SelectActiveFrame(FrameDimension.Time, index)
                        Assert.True(TestData.SameColor(expected(index), TestData.LeftColor(New Bitmap(gif))), "frame " & index)
                    Next
                    ' GDI+ property 0x5100 is the frame delay in hundredths of a second, and its
                    ' first four bytes are frame 0's delay: 10 means 100 ms, which matches 10 fps.
                    Assert.Equal(10, BitConverter.ToInt32(gif.GetPropertyItem(&H5100).Value, 0))
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub ExploreListsThePartsFramesAndDescAndSavesThemOut()
        Ui.Run(
            Sub()
                Dim main As Factory = Ui.Main
                ' Explore opens a file dialog, so the zip path is queued before the menu click.
                Ui.Choose(TestData.MakeZip(TwoParts, 2, 1))
                main.ExploreToolStripMenuItem.PerformClick()
                Dim explorer As BootAnimationExplorer = Application.OpenForms.OfType(Of BootAnimationExplorer)().Last()
                Try
                    ' Each root node becomes "name(sorted children)" and the list is sorted, so
                    ' the check depends neither on tree order nor on zip order.
                    Dim tree As String() = explorer.trvRoot.Nodes.Cast(Of TreeNode)().Select(Function(node) node.Text & "(" & String.Join(",", node.Nodes.Cast(Of TreeNode)().Select(Function(child) child.Text).OrderBy(Function(n) n)) & ")").OrderBy(Function(n) n).ToArray()
                    Assert.Equal({"desc.txt()", "part0(frame_001.png,frame_002.png)", "part1(frame_001.png)"}, tree)

                    Dim part1 As TreeNode = explorer.trvRoot.Nodes.Cast(Of TreeNode)().First(Function(node) node.Text = "part1")
                    ' Selecting a frame node loads that frame into picFrame.
                    explorer.trvRoot.SelectedNode = part1.Nodes(0)
                    Assert.Equal(New Size(40, 30), explorer.picFrame.Image.Size)
                    Dim frameCopy As String = Path.Combine(TestData.NewFolder(), "copy.png")
                    Ui.Choose(frameCopy)
                    explorer.SaveFrameAsToolStripMenuItem.PerformClick()
                    Using copy As Image = Image.FromFile(frameCopy)
                        ' Part1's only frame is the third frame made overall, so it gets
                        ' Colors(2), Blue.
                        Assert.True(TestData.SameColor(Color.Blue, TestData.LeftColor(copy)))
                    End Using

                    explorer.trvRoot.SelectedNode = explorer.trvRoot.Nodes.Cast(Of TreeNode)().First(Function(node) node.Text = "desc.txt")
                    ' MakeZip joined the lines with LF and added a final LF, and the box is
                    ' expected to show that text unchanged.
                    Assert.Equal(String.Join(vbLf, TwoParts) & vbLf, explorer.txtDesc.Text)
                    Dim descCopy As String = Path.Combine(TestData.NewFolder(), "desc.txt")
                    Ui.Choose(descCopy)
                    explorer.SaveDesctxtFileAsToolStripMenuItem.PerformClick()
                    Assert.Equal(explorer.txtDesc.Text, File.ReadAllText(descCopy))
                Finally
                    explorer.Close()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub AZipWithoutDescOrWithAnEntryOutsideTheFolderIsRefused()
        Ui.Run(
            Sub()
                ' This zip has one part folder but no desc.txt.
                Dim noDesc As String = TestData.MakeZip(Nothing, 1)
                ' A valid zip is chosen first so that the controls start enabled and the check
                ' below shows them being turned off.
                Dim main As Factory = ChooseZip(TestData.MakeZip(TwoParts, 1, 1))
                Assert.True(main.btnPreviewZip.Enabled)
                Ui.Choose(noDesc)
                main.btnChooseZip.PerformClick()
                Assert.False(main.btnPreviewZip.Enabled OrElse main.chbBootSound.Enabled OrElse main.btnExportAsGIF.Enabled OrElse main.numSpeed.Enabled)

                Ui.Messages.Clear()
                Ui.Choose(noDesc)
                main.ExploreToolStripMenuItem.PerformClick()
                Assert.Equal({"Please select a valid boot animation."}, Ui.Messages)
                Assert.Empty(Application.OpenForms.OfType(Of BootAnimationExplorer)())

                ' This zip's second entry names a path that climbs one level above wherever the
                ' zip is extracted.
                Dim outside As String = Path.Combine(TestData.NewFolder(), "outside.zip")
                Using zip As New Ionic.Zip.ZipFile
                    zip.AddEntry("desc.txt", "40 30 20" & vbLf)
                    zip.AddEntry("../escaped.txt", "x")
                    zip.Save(outside)
                End Using
                Ui.Messages.Clear()
                Ui.Choose(outside)
                main.btnChooseZip.PerformClick()
                ' Exactly one message about the escaping entry is expected.
                Assert.Single(Ui.Messages, Function(m) m.Contains("lies outside the extraction folder"))
                Assert.False(main.btnPreviewZip.Enabled)
                ' The Temp folder must be left empty, and the file must not appear in its parent,
                ' which is where ../escaped.txt would land if extracted into Temp.
                Dim tempDir As String = Path.Combine(Factory.AppDataPath, "Boot Animation Factory", "Temp")
                Assert.Empty(Directory.GetFileSystemEntries(tempDir))
                Assert.False(File.Exists(Path.Combine(Factory.AppDataPath, "Boot Animation Factory", "escaped.txt")))
            End Sub)
    End Sub
End Class
