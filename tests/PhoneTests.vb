''' <summary>
''' Flashing to a phone and getting the phone's own boot animation; phones are folders (stubs/).
''' </summary>
<Collection("UI")>
Public Class PhoneTests
    ''' <summary>
    ''' These desc lines describe a 40 by 30 animation at speed 20 with one loop of part0, and
    ''' Friend shares them with other test classes.
    ''' </summary>
    Friend Shared ReadOnly Desc As String() = {"40 30 20", "p 1 0 part0"}

    ''' <summary>
    ''' A fresh ANDROID_DEVICES folder, holding one online phone when a serial is given.
    ''' </summary>
    Friend Shared Function NewPhones(Optional ByVal serial As String = Nothing) As String
        ' Each call points the process-wide ANDROID_DEVICES variable at a new empty folder, so
        ' phones from earlier tests are gone. Each subfolder is one connected phone, named by its
        ' serial.
        Dim phones As String = TestData.NewFolder()
        Environment.SetEnvironmentVariable("ANDROID_DEVICES", phones)
        ' Without a serial the folder stays empty, which is how the no-phone and wait-for-device
        ' cases are set up.
        If serial IsNot Nothing Then Directory.CreateDirectory(Path.Combine(phones, serial))
        Return phones
    End Function

    Private Shared Function NewSound() As String
        Dim sound As String = Path.Combine(TestData.NewFolder(), "my sound.mp3")
        File.WriteAllText(sound, "boot sound")
        Return sound
    End Function

    ''' <summary>
    ''' Main page "Flash a boot animation to your phone", then the animation and sound chosen.
    ''' </summary>
    Private Shared Function ChooseToFlash(ByVal zipPath As String, ByVal sound As String) As Factory
        ' The flash tab is reached through the main page button. Either picker is skipped when its
        ' argument is Nothing, so a test can flash just one of the two.
        Dim main As Factory = Ui.Main
        main.tbcTabs.SelectTab(main.tpgMain)
        main.btnFlashToPhone_Main.PerformClick()
        Assert.Same(main.tpgFlashToPhone, main.tbcTabs.SelectedTab)
        If zipPath IsNot Nothing Then
            Ui.Choose(zipPath)
            main.btnChooseToFlash.PerformClick()
        End If
        If sound IsNot Nothing Then
            Ui.Choose(sound)
            main.btnChooseSoundToFlash.PerformClick()
        End If
        Return main
    End Function

    Private Shared Function Flash(ByVal main As Factory) As String
        main.btnFlash.PerformClick()
        ' The flash runs on wrkFlashToPhone. Waiting until that thread has ended and the tabs are
        ' enabled again makes txtOutput final before it is read.
        Assert.True(Ui.WaitFor(Function() Not main.wrkFlashToPhone.IsAlive AndAlso main.tbcTabs.Enabled))
        Return main.txtOutput.Text
    End Function

    <Fact>
    Public Sub FlashPushesTheAnimationAndSoundToTheirPlacesAndReboots()
        Ui.Run(
            Sub()
                ' Serial "emulator-5554" names the phone folder, and pushed files land under it at
                ' their phone paths.
                Dim phones As String = NewPhones("emulator-5554")
                Dim zipPath As String = TestData.MakeZip(Desc, 1)
                Dim sound As String = NewSound()
                Dim main As Factory = ChooseToFlash(zipPath, sound)
                Assert.True(main.FlashAnimation AndAlso main.FlashSound)
                ' Choosing both files fills in the default targets: the zip and the sound both go
                ' to /system/media/.
                Assert.Equal({"/system/media/", "bootanimation.zip", "/system/media/", "android_audio.mp3"}, {main.cboFolder.Text, main.cboName.Text, main.cboSoundFolder.Text, main.cboSoundName.Text})
                Assert.True(main.cboSoundFolder.Enabled AndAlso main.btnFlash.Enabled)
                main.chbReboot.Checked = True

                ' Output is split into lines on Environment.NewLine. The first and last lines are
                ' fixed; the other lines are only checked for presence.
                Dim output As String() = Flash(main).Split({Environment.NewLine}, StringSplitOptions.None)
                Assert.Equal("Starting services...", output(0))
                ' Remount is expected twice, once for each push into /system.
                Assert.Equal(2, output.Count(Function(line) line = "Remounting system..."))
                Assert.Contains("Pushing boot animation to /system/media/", output)
                Assert.Contains("Pushing boot sound to /system/media/", output)
                Assert.Contains("Rebooting device...", output)
                Assert.Equal("All done!", output.Last())
                ' The pushed zip must match byte for byte, and the sound arrives renamed to
                ' android_audio.mp3 under the phone's system/media folder.
                Assert.Equal(File.ReadAllBytes(zipPath), File.ReadAllBytes(Path.Combine(phones, "emulator-5554", "system", "media", "bootanimation.zip")))
                Assert.Equal("boot sound", File.ReadAllText(Path.Combine(phones, "emulator-5554", "system", "media", "android_audio.mp3")))
                ' picCommand_1 is expected to be disabled after the flash.
                Assert.False(main.picCommand_1.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub FlashOutsideSystemNeedsNoRemountAndWaitForDeviceWaitsForThePhone()
        Ui.Run(
            Sub()
                Dim phones As String = NewPhones()
                Dim main As Factory = ChooseToFlash(TestData.MakeZip(Desc, 1), Nothing)
                ' With the sound off and a target under /data, neither a remount nor a reboot step
                ' should appear.
                main.FlashSound = False
                main.cboFolder.SelectedItem = "/data/local/"
                main.chbReboot.Checked = False
                main.chbWaitForDevice.Checked = True
                main.btnFlash.PerformClick()
                ' With no phone present and wait-for-device on, the worker stops at "Waiting for
                ' device...", and picCommand_1 stays enabled in the meantime.
                Assert.True(Ui.WaitFor(Function() main.txtOutput.Text.EndsWith("Waiting for device...")))
                Assert.True(main.picCommand_1.Enabled)
                ' Creating the phone folder, with the target path already inside it, lets the
                ' waiting flash go on to the push.
                Directory.CreateDirectory(Path.Combine(phones, "phone-2", "data", "local"))
                Assert.True(Ui.WaitFor(Function() Not main.wrkFlashToPhone.IsAlive AndAlso main.tbcTabs.Enabled))
                ' The checkbox is cleared so later tests on the shared window start without
                ' waiting.
                main.chbWaitForDevice.Checked = False

                Assert.DoesNotContain("Remounting system...", main.txtOutput.Text)
                Assert.DoesNotContain("Rebooting device...", main.txtOutput.Text)
                Assert.EndsWith("All done!", main.txtOutput.Text)
                Assert.True(File.Exists(Path.Combine(phones, "phone-2", "data", "local", "bootanimation.zip")))
            End Sub)
    End Sub

    <Fact>
    Public Sub FlashRefusesWithNothingChosenNoPhoneOrAPhoneNotBooted()
        Ui.Run(
            Sub()
                Dim phones As String = NewPhones()
                Dim main As Factory = Ui.Main
                Ui.Messages.Clear()
                ' Calling FlashToPhone directly with both flags off gives the first refusal,
                ' before any worker or phone check.
                main.FlashAnimation = False
                main.FlashSound = False
                main.FlashToPhone()
                Assert.Equal({"Please choose a boot animation or a boot sound to flash first."}, Ui.Messages)

                ' Only a sound is chosen, with wait-for-device off and no phone folder, so the
                ' worker ends with the no-device message.
                main = ChooseToFlash(Nothing, NewSound())
                main.FlashAnimation = False
                main.chbWaitForDevice.Checked = False
                Ui.Messages.Clear()
                main.btnFlash.PerformClick()
                Assert.True(Ui.WaitFor(Function() Not main.wrkFlashToPhone.IsAlive AndAlso main.tbcTabs.Enabled))
                Assert.Equal({"Please connect a device first."}, Ui.Messages)
                Assert.EndsWith("No device connected.", main.txtOutput.Text)

                Directory.CreateDirectory(Path.Combine(phones, "recovery-phone"))
                ' A phone whose state file reads "recovery" counts as not booted. FlashToPhone
                ' refuses and pushes nothing, so no system folder is created.
                File.WriteAllText(Path.Combine(phones, "recovery-phone", "state"), "recovery")
                Ui.Messages.Clear()
                main.FlashToPhone()
                Assert.Single(Ui.Messages, Function(m) m.StartsWith("Your device must be booted into Android OS"))
                Assert.EndsWith("Device not booted into Android OS.", main.txtOutput.Text)
                Assert.False(Directory.Exists(Path.Combine(phones, "recovery-phone", "system")))
            End Sub)
    End Sub

    ''' <summary>
    ''' Main page "Preview a boot animation", "Device", then where the animation and sound are.
    ''' </summary>
    Friend Shared Function GetFromPhone(ByVal bootName As String) As Factory
        ' The "Device" preview option leads to the get-from-phone page. The animation path comes
        ' from bootName, and the sound path is fixed at /system/media/android_audio.mp3.
        Dim main As Factory = Ui.Main
        main.tbcTabs.SelectTab(main.tpgMain)
        Ui.Answer(Of PreviewOptionDialog)(
            Sub(dialog)
                dialog.rdbPhone.Checked = True
                dialog.btnOK.PerformClick()
            End Sub)
        main.btnPreviewNew.PerformClick()
        Assert.Same(main.tpgPreviewFromPhone, main.tbcTabs.SelectedTab)
        main.cboPhoneDir.Text = "/system/media/"
        main.cboBootName.Text = bootName
        main.chbGetSound.Checked = True
        ' Ticking chbGetSound must enable the sound folder and name boxes before they are filled
        ' in.
        Assert.True(main.cboSoundFolder_P.Enabled AndAlso main.cboSoundName_P.Enabled)
        main.cboSoundFolder_P.Text = "/system/media/"
        main.cboSoundName_P.Text = "android_audio.mp3"
        main.btnGetAnimation.PerformClick()
        ' Pulling runs on wrkGetAnimation, which is waited out in the same way as the flash
        ' worker.
        Assert.True(Ui.WaitFor(Function() Not main.wrkGetAnimation.IsAlive AndAlso main.tbcTabs.Enabled))
        Return main
    End Function

    <Fact>
    Public Sub GetPullsTheAnimationAndSoundAndPreviewShowsThemTurnedWithTheSound()
        Ui.Run(
            Sub()
                Dim phones As String = NewPhones("emulator-5554")
                Dim media As String = Path.Combine(phones, "emulator-5554", "system", "media")
                Directory.CreateDirectory(media)
                ' The phone gets a zip from MakeZip with 2 as its second argument, plus a sound
                ' with known text, both under /system/media/.
                File.Copy(TestData.MakeZip(Desc, 2), Path.Combine(media, "bootanimation.zip"))
                File.WriteAllText(Path.Combine(media, "android_audio.mp3"), "phone sound")

                Dim main As Factory = GetFromPhone("bootanimation.zip")
                Assert.Contains("Boot sound was copied successfully!", main.txtGetOutput.Text)
                Assert.Contains("All done! Now you can preview your boot animation.", main.txtGetOutput.Text)
                ' Pulled files go to the app's own folder under AppDataPath, and desc.txt also
                ' appears in its Temp folder.
                Dim ownFolder As String = Path.Combine(Factory.AppDataPath, "Boot Animation Factory")
                Assert.Equal("phone sound", File.ReadAllText(Path.Combine(ownFolder, "android_audio.mp3")))
                Assert.True(File.Exists(Path.Combine(ownFolder, "bootanimation.zip")))
                Assert.True(File.Exists(Path.Combine(ownFolder, "Temp", "desc.txt")))
                Assert.True(main.IsGetSuccessful AndAlso main.IsSoundGot)
                Assert.True(main.btnPreviewFromPhone.Enabled AndAlso main.picCommand_2.Enabled AndAlso main.picCommand_3.Enabled)
                ' Unlike a creator save, a pull leaves picCommand_1 disabled.
                Assert.False(main.picCommand_1.Enabled)

                ' Rotate and flip each enable a mode combo with a default value, and both options
                ' are passed on to the previewer.
                main.chbRotateAnimation_prePhone.Checked = True
                Assert.True(main.cboRotateMode_prePhone.Enabled)
                Assert.Equal("Rotate 90 degrees CW", main.cboRotateMode_prePhone.SelectedItem)
                main.chbFlipAnimation_prePhone.Checked = True
                Assert.Equal("Flip horizontal", main.cboFlipMode_prePhone.SelectedItem)
                main.btnPreviewFromPhone.PerformClick()
                Dim previewer As UnlimitedPreviewer_Zip = Application.OpenForms.OfType(Of UnlimitedPreviewer_Zip)().Last()
                Try
                    Assert.True(previewer.RotateImages AndAlso previewer.FlipImages)
                    ' Rotating by 90 degrees swaps the 40 by 30 desc size, so the picture box is
                    ' 30 by 40.
                    Assert.Equal(New Size(30, 40), previewer.PictureBox1.Size)
                    Assert.Equal(Path.Combine(ownFolder, "android_audio.mp3"), main.Player.URL.Replace("\", "/"))
                    Assert.True(main.Player.IsPlaying)
                    ' Seeing frame_002.png shows that playback moves past the first frame.
                    Assert.True(Ui.WaitFor(Function() previewer.lblCurrentFrame.Text = "frame_002.png"))
                Finally
                    ' Closing the previewer and unticking both options in Finally keeps rotate and
                    ' flip from leaking into later tests.
                    previewer.Close()
                    main.chbRotateAnimation_prePhone.Checked = False
                    main.chbFlipAnimation_prePhone.Checked = False
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub GetOfANameNotOnThePhoneFailsAndLeavesThePreviewOff()
        Ui.Run(
            Sub()
                NewPhones("emulator-5554")
                ' The phone folder has no /system/media contents, so neither the sound nor
                ' "sanim.zip" can be pulled. Both failures are reported before the services end.
                Dim main As Factory = GetFromPhone("sanim.zip")
                Assert.Contains("Boot sound was not copied successfully!", main.txtGetOutput.Text)
                Assert.Contains("Error: could not load boot animation.", main.txtGetOutput.Text)
                Assert.EndsWith("Ending services...", main.txtGetOutput.Text)
                Assert.False(main.IsGetSuccessful OrElse main.IsSoundGot)
                ' Without a successful pull, the preview button and the command icons stay
                ' disabled.
                Assert.False(main.btnPreviewFromPhone.Enabled OrElse main.picCommand_2.Enabled)

                ' A new empty phones folder removes the phone. With waiting off, calling
                ' GetAnimation directly refuses with the connect message.
                NewPhones()
                main.chbWaitForDevice_P.Checked = False
                Ui.Messages.Clear()
                main.GetAnimation()
                Assert.Equal({"Please connect a device first."}, Ui.Messages)
                Assert.EndsWith("Ending services...", main.txtGetOutput.Text)
            End Sub)
    End Sub
End Class
