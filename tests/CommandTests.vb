''' <summary>
''' The command bar (picCommand_1..3) of each tab, and favorites.
''' </summary>
<Collection("UI")>
Public Class CommandTests

    ''' <summary>
    ''' Enabled states of the three command pictures, in order, to compare with an expected array.
    ''' </summary>
    Private Shared Function Enabled(ByVal main As Factory) As Boolean()
        Return {main.picCommand_1.Enabled, main.picCommand_2.Enabled, main.picCommand_3.Enabled}
    End Function

    ''' <summary>
    ''' Loads the zip on the preview tab, then switches away and back, so the preview tab is entered
    ''' again with the zip already loaded. Callers read the command bar in that state.
    ''' </summary>
    Private Shared Function ShowPreviewTab(ByVal zipPath As String) As Factory
        Dim main As Factory = Ui.Main
        main.tbcTabs.SelectTab(main.tpgPreview)
        main.LoadZip(zipPath)
        main.tbcTabs.SelectTab(main.tpgMain)
        main.tbcTabs.SelectTab(main.tpgPreview)
        Return main
    End Function

    ''' <summary>
    ''' Each favorite as "name|path", from its first two columns, so a whole list can be checked in
    ''' one assert.
    ''' </summary>
    Private Shared Function Rows(ByVal main As Factory) As String()
        Return main.lvwFavorites.Items.Cast(Of ListViewItem)().Select(Function(item) item.Text & "|" & item.SubItems(1).Text).ToArray()
    End Function

    <Fact>
    Public Sub EachTabSetsItsCommandsAndWhichAreEnabled()
        ' Goes through the tabs in turn and checks which command set each tab installs and which
        ' pictures it enables.
        Ui.Run(
            Sub()
                Dim main As Factory = Ui.Main
                ' Selecting favorites first makes the switch to tpgMain a real change of tab, even
                ' if tpgMain was already selected.
                main.tbcTabs.SelectTab(main.tpgFavorites)
                main.tbcTabs.SelectTab(main.tpgMain)
                ' The main tab has no commands: all three are disabled and they show no picture.
                Assert.Equal({False, False, False}, Enabled(main))
                Assert.Null(main.picCommand_1.Image)

                ' The flash tab installs FlashFunctions, and Stop starts out disabled.
                main.tbcTabs.SelectTab(main.tpgFlashToPhone)
                Assert.IsType(Of CommandFunctions.FlashFunctions)(main.currentCommands.functions)
                Assert.Equal({False, False, False}, Enabled(main))

                ' The flags are set before the tab is entered. A successful pull with no sound
                ' enables only the second picture (save boot animation).
                main.IsGetSuccessful = True
                main.IsSoundGot = False
                main.tbcTabs.SelectTab(main.tpgPreviewFromPhone)
                Assert.Equal({False, True, False}, Enabled(main))
                main.IsGetSuccessful = False

                ' With no saved zip, all three creator commands stay disabled.
                main.savedBootAnimation = String.Empty
                main.tbcTabs.SelectTab(main.tpgCreate_Preview)
                Assert.IsType(Of CommandFunctions.CreatorFunctions)(main.currentCommands.functions)
                Assert.Equal({False, False, False}, Enabled(main))

                ' A favorite that is listed but not selected leaves all three commands disabled.
                ' Selecting it enables preview, rename and remove.
                main.lvwFavorites.Items.Clear()
                main.lvwFavorites.Items.Add(New ListViewItem({"a", "/a.zip", "1.1.2026"}))
                main.tbcTabs.SelectTab(main.tpgFavorites)
                Assert.Equal({False, False, False}, Enabled(main))
                main.lvwFavorites.Items(0).Selected = True
                Assert.Equal({True, True, True}, Enabled(main))
                ' Tests in the UI collection share Ui.Main, so each one leaves the favorites list
                ' empty.
                main.lvwFavorites.Items.Clear()
            End Sub)
    End Sub

    <Fact>
    Public Sub AddToFavoritesFromThePreviewTabAndTheCreatorAndViewThem()
        Ui.Run(
            Sub()
                ' The second argument is the number of frames in part0, as the explorer asserts
                ' below show, and the zip is named bootanimation.zip.
                Dim zipPath As String = TestData.MakeZip(PhoneTests.Desc, 1)
                Dim main As Factory = ShowPreviewTab(zipPath)
                main.lvwFavorites.Items.Clear()
                Assert.Equal({True, True, True}, Enabled(main))
                ' With the name prompt off, the favorite is added under the file's name. The
                ' Finally restores the shared setting even if the click throws.
                My.Settings.PromptFavName = False
                Try
                    Ui.Click(main.picCommand_1)
                Finally
                    My.Settings.PromptFavName = True
                End Try
                Assert.Equal({"bootanimation.zip|" & zipPath}, Rows(main))
                ' The third column is the date stamp from Factory.CurrentDate.
                Assert.Equal(main.CurrentDate, main.lvwFavorites.Items(0).SubItems(2).Text)

                Ui.Messages.Clear()
                ' The first OK with an empty box is refused with a message and the dialog stays
                ' open. The second OK, after typing, is accepted, so the favorite is named Mine.
                Ui.Answer(Of RenameDialog)(
                    Sub(dialog)
                        dialog.OK_Button.PerformClick()
                        dialog.txtValue.Text = "Mine"
                        dialog.OK_Button.PerformClick()
                    End Sub)
                Ui.Click(main.picCommand_1)
                Assert.Equal({"Please enter some text first."}, Ui.Messages)
                ' A cancelled rename adds nothing, so the list keeps just the two favorites.
                Ui.Answer(Of RenameDialog)(Sub(dialog) dialog.Cancel_Button.PerformClick())
                Ui.Click(main.picCommand_1)
                Assert.Equal({"bootanimation.zip|" & zipPath, "Mine|" & zipPath}, Rows(main))

                main.tbcTabs.SelectTab(main.tpgMain)
                ' The creator is given a part folder, gets one loop through AddLoopForm's OK and
                ' is saved to created.zip. The command then adds that saved path, because
                ' CreatorFunctions acts on savedBootAnimation.
                main.creatorSource = CreatorSourceDialog.Source.Folder
                main.tbcTabs.SelectTab(main.tpgCreate_Preview)
                Ui.Choose(TestData.MakeParts(TestData.NewFolder(), 1))
                main.btnChooseFolder.PerformClick()
                Ui.Answer(Of AddLoopForm)(Sub(dialog) dialog.btnOK.PerformClick())
                main.btnAddLoop.PerformClick()
                Dim saved As String = Path.Combine(TestData.NewFolder(), "created.zip")
                Ui.Choose(saved)
                main.btnSave.PerformClick()
                ' PromptFavName is True again, so this favorite takes the typed name.
                Ui.Answer(Of RenameDialog)(
                    Sub(dialog)
                        dialog.txtValue.Text = "Created"
                        dialog.OK_Button.PerformClick()
                    End Sub)
                Ui.Click(main.picCommand_1)

                ' The View favorites menu item switches to the favorites tab.
                main.ViewFavoritesToolStripMenuItem.PerformClick()
                Assert.Same(main.tpgFavorites, main.tbcTabs.SelectedTab)
                Assert.Equal({"bootanimation.zip|" & zipPath, "Mine|" & zipPath, "Created|" & saved}, Rows(main))
            End Sub)
    End Sub

    <Fact>
    Public Sub FavoritesSurviveARestartInThreeParallelFiles()
        Ui.Run(
            Sub()
                Dim main As Factory = Ui.Main
                main.lvwFavorites.Items.Clear()
                main.lvwFavorites.Items.Add(New ListViewItem({"One", "/a/one.zip", "1.2.2026 10:00"}))
                main.lvwFavorites.Items.Add(New ListViewItem({"Two", "/b/two.zip", "3.4.2026 11:30"}))
                ' SaveFavorites is private, so it is called through reflection. It writes names,
                ' paths and dates to three files, one line per favorite, with line i of each file
                ' belonging to favorite i.
                GetType(Factory).GetMethod("SaveFavorites", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(main, Nothing)
                Assert.Equal({"One", "Two"}, File.ReadAllLines(main.favoritesFile1))
                Assert.Equal({"/a/one.zip", "/b/two.zip"}, File.ReadAllLines(main.favoritesFile2))
                Assert.Equal({"1.2.2026 10:00", "3.4.2026 11:30"}, File.ReadAllLines(main.favoritesFile3))

                ' A new Factory whose Load handler is invoked directly acts as a restart. It reads
                ' the three files back into the same rows and dates.
                Dim restarted As New Factory
                GetType(Factory).GetMethod("Factory_Load", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(restarted, {restarted, EventArgs.Empty})
                Assert.Equal(Rows(main), Rows(restarted))
                Assert.Equal("3.4.2026 11:30", restarted.lvwFavorites.Items(1).SubItems(2).Text)
                main.lvwFavorites.Items.Clear()
            End Sub)
    End Sub

    <Fact>
    Public Sub AFavoriteCanBePreviewedRenamedAndRemoved()
        Ui.Run(
            Sub()
                Dim zipPath As String = TestData.MakeZip(PhoneTests.Desc, 1)
                Dim main As Factory = Ui.Main
                main.lvwFavorites.Items.Clear()
                main.lvwFavorites.Items.Add(New ListViewItem({"Keep", zipPath, "x"}))
                main.lvwFavorites.Items.Add(New ListViewItem({"Fav", zipPath, "x"}))
                main.tbcTabs.SelectTab(main.tpgFavorites)
                ' The second favorite is selected so the commands act on Selected, not simply on
                ' the first item.
                main.lvwFavorites.Items(1).Selected = True

                ' Preview loads the favorite's path column into the preview tab and switches to
                ' that tab.
                Ui.Click(main.picCommand_1)
                Assert.Same(main.tpgPreview, main.tbcTabs.SelectedTab)
                Assert.Equal(zipPath, main.strFileName)
                Assert.True(main.btnPreviewZip.Enabled)

                ' Back on favorites with the same item still selected, rename changes only its
                ' Text.
                main.tbcTabs.SelectTab(main.tpgFavorites)
                Ui.Answer(Of RenameDialog)(
                    Sub(dialog)
                        dialog.txtValue.Text = "Renamed"
                        dialog.OK_Button.PerformClick()
                    End Sub)
                Ui.Click(main.picCommand_2)
                Assert.Equal("Renamed", main.lvwFavorites.Items(1).Text)

                ' Answering No to the removal prompt keeps both favorites, and the single message
                ' shows the prompt was asked. The Finally resets the answer to OK.
                Ui.MessageAnswer = "No"
                Ui.Messages.Clear()
                Try
                    Ui.Click(main.picCommand_3)
                Finally
                    Ui.MessageAnswer = "OK"
                End Try
                Assert.Single(Ui.Messages)
                Assert.Equal(2, main.lvwFavorites.Items.Count)
                ' Answering Yes removes the selected favorite, leaving Keep.
                Ui.MessageAnswer = "Yes"
                Try
                    Ui.Click(main.picCommand_3)
                Finally
                    Ui.MessageAnswer = "OK"
                End Try
                Assert.Equal({"Keep|" & zipPath}, Rows(main))

                ' With PromptFavRemoval off, the favorite is removed without any message.
                main.lvwFavorites.Items(0).Selected = True
                Ui.Messages.Clear()
                My.Settings.PromptFavRemoval = False
                Try
                    Ui.Click(main.picCommand_3)
                Finally
                    My.Settings.PromptFavRemoval = True
                End Try
                Assert.Empty(Ui.Messages)
                Assert.Empty(main.lvwFavorites.Items)
            End Sub)
    End Sub

    <Fact>
    Public Sub PushToPhoneAndExploreFromThePreviewAndCreatorCommands()
        Ui.Run(
            Sub()
                Dim zipPath As String = TestData.MakeZip(PhoneTests.Desc, 2)
                Dim main As Factory = ShowPreviewTab(zipPath)
                ' Cleared first, so the assert proves the push command set the file to flash.
                main.bootAnimToBeFlashed = String.Empty
                ' Push selects the flash tab and hands it the preview's zip, which enables
                ' flashing.
                Ui.Click(main.picCommand_2)
                Assert.Same(main.tpgFlashToPhone, main.tbcTabs.SelectedTab)
                Assert.Equal(zipPath, main.bootAnimToBeFlashed)
                Assert.True(main.FlashAnimation AndAlso main.btnFlash.Enabled)

                main.tbcTabs.SelectTab(main.tpgPreview)
                ' Explore opens a BootAnimationExplorer. The newest one open is taken, and part0's
                ' node count matches the zip's two frames.
                Ui.Click(main.picCommand_3)
                Dim explorer As BootAnimationExplorer = Application.OpenForms.OfType(Of BootAnimationExplorer)().Last()
                Assert.Equal(2, explorer.trvRoot.Nodes.Cast(Of TreeNode)().First(Function(node) node.Text = "part0").Nodes.Count)
                explorer.Close()

                ' A three-frame zip tells the creator's commands apart from the preview's
                ' two-frame zip.
                Dim saved As String = TestData.MakeZip(PhoneTests.Desc, 3)
                main.savedBootAnimation = saved
                main.tbcTabs.SelectTab(main.tpgCreate_Preview)
                Ui.Click(main.picCommand_2)
                Assert.Equal(saved, main.bootAnimToBeFlashed)
                ' Push moved to the flash tab, so the creator tab is selected again before
                ' Explore.
                main.tbcTabs.SelectTab(main.tpgCreate_Preview)
                Ui.Click(main.picCommand_3)
                explorer = Application.OpenForms.OfType(Of BootAnimationExplorer)().Last()
                Assert.Equal(3, explorer.trvRoot.Nodes.Cast(Of TreeNode)().First(Function(node) node.Text = "part0").Nodes.Count)
                explorer.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub StopEndsAFlashOrAPullThatWaitsForADevice()
        Ui.Run(
            Sub()
                ' With NewPhones given no serial and Wait for device checked, the flash output
                ' ends at "Waiting for device...".
                PhoneTests.NewPhones()
                Dim main As Factory = Ui.Main
                main.tbcTabs.SelectTab(main.tpgFlashToPhone)
                Ui.Choose(TestData.MakeZip(PhoneTests.Desc, 1))
                main.btnChooseToFlash.PerformClick()
                main.chbWaitForDevice.Checked = True
                main.btnFlash.PerformClick()
                Assert.True(Ui.WaitFor(Function() main.txtOutput.Text.EndsWith("Waiting for device...")))
                ' Stop sets Factory.quitWait. The worker then ends, enables the tabs again and
                ' writes "Ending services...". quitWait is cleared again, so the next transfer is
                ' not stopped at once.
                Ui.Click(main.picCommand_1)
                Assert.True(Ui.WaitFor(Function() Not main.wrkFlashToPhone.IsAlive AndAlso main.tbcTabs.Enabled))
                Assert.EndsWith("Ending services...", main.txtOutput.Text)
                Assert.False(Factory.quitWait)
                main.chbWaitForDevice.Checked = False

                ' The same Stop ends a pull that is waiting on the preview-from-phone tab, and
                ' Stop is disabled afterwards.
                main.tbcTabs.SelectTab(main.tpgPreviewFromPhone)
                main.chbWaitForDevice_P.Checked = True
                main.btnGetAnimation.PerformClick()
                Assert.True(Ui.WaitFor(Function() main.txtGetOutput.Text.EndsWith("Waiting for device...")))
                Ui.Click(main.picCommand_1)
                Assert.True(Ui.WaitFor(Function() Not main.wrkGetAnimation.IsAlive AndAlso main.tbcTabs.Enabled))
                Assert.EndsWith("Ending services...", main.txtGetOutput.Text)
                Assert.False(main.picCommand_1.Enabled)
                main.chbWaitForDevice_P.Checked = False
            End Sub)
    End Sub

    <Fact>
    Public Sub ThePulledAnimationAndSoundCanBeSaved()
        Ui.Run(
            Sub()
                ' One device, emulator-5554, holds the boot animation and a text file standing for
                ' the sound under system/media, the folder that /system/media maps to.
                Dim phones As String = PhoneTests.NewPhones("emulator-5554")
                Dim media As String = Path.Combine(phones, "emulator-5554", "system", "media")
                Directory.CreateDirectory(media)
                Dim zipPath As String = TestData.MakeZip(PhoneTests.Desc, 1)
                File.Copy(zipPath, Path.Combine(media, "bootanimation.zip"))
                File.WriteAllText(Path.Combine(media, "android_audio.mp3"), "phone sound")
                Dim main As Factory = PhoneTests.GetFromPhone("bootanimation.zip")

                Dim animationCopy As String = Path.Combine(TestData.NewFolder(), "phone.zip")
                Ui.Choose(animationCopy)
                ' Save boot animation copies the pulled zip byte for byte to the chosen path. Save
                ' boot sound does the same with the sound file.
                Ui.Click(main.picCommand_2)
                Assert.Equal(File.ReadAllBytes(zipPath), File.ReadAllBytes(animationCopy))
                Dim soundCopy As String = Path.Combine(TestData.NewFolder(), "phone.mp3")
                Ui.Choose(soundCopy)
                Ui.Click(main.picCommand_3)
                Assert.Equal("phone sound", File.ReadAllText(soundCopy))
            End Sub)
    End Sub
End Class
