' UI tests cover the shared main window: navigation from the main page, the picture buttons and
' the menu, the settings dialog and whether its values persist, theme colors on a fresh window,
' the about and changelog messages, and the update check. Settings changes are undone with
' My.Settings.Reset in Finally blocks, and the shared window's theme is applied again, because
' later tests reuse Ui.Main and the same settings store. The update check is pointed at a
' one-request local HTTP server from ServeVersionFile, whose body is a version line followed by a
' download link.
Imports System.Net

''' <summary>
''' The main window: navigation, settings, theme, about, changelog and the update check.
''' </summary>
<Collection("UI")>
Public Class MainTests

    <Fact>
    Public Sub TheMenuAndTheMainPageButtonsReachEveryTab()
        Ui.Run(
            Sub()
                Dim main As Factory = Ui.Main
                ' Starting on the main tab makes the favorites button reachable from a known page.
                main.tbcTabs.SelectTab(main.tpgMain)
                main.btnViewFavorites.PerformClick()
                Assert.Same(main.tpgFavorites, main.tbcTabs.SelectedTab)
                ' PictureBox has no PerformClick, so picMain and picMenu are clicked through
                ' Ui.Click.
                Ui.Click(main.picMain)
                Assert.Same(main.tpgMain, main.tbcTabs.SelectedTab)

                Ui.Click(main.picMenu)
                Assert.True(main.cmsMenu.Visible)
                ' The menu is closed so it does not stay open over the following steps.
                main.cmsMenu.Close()

                main.FlashToPhoneToolStripMenuItem.PerformClick()
                Assert.Same(main.tpgFlashToPhone, main.tbcTabs.SelectedTab)
                main.ViewFavoritesToolStripMenuItem.PerformClick()
                Assert.Same(main.tpgFavorites, main.tbcTabs.SelectedTab)
                ' Only OK is clicked, so the source dialog keeps its default choice.
                Ui.Answer(Of CreatorSourceDialog)(Sub(dialog) dialog.btnOK.PerformClick())
                main.NewToolStripMenuItem.PerformClick()
                Assert.Same(main.tpgCreate_Preview, main.tbcTabs.SelectedTab)
                Ui.Answer(Of PreviewOptionDialog)(
                    Sub(dialog)
                        dialog.rdbZip.Checked = True
                        dialog.btnOK.PerformClick()
                    End Sub)
                main.PreviewToolStripMenuItem.PerformClick()
                Assert.Same(main.tpgPreview, main.tbcTabs.SelectedTab)

                Ui.Messages.Clear()
                main.AboutToolStripMenuItem.PerformClick()
                main.ViewChangelogToolStripMenuItem.PerformClick()
                ' About is expected to give the product name with the assembly version. The
                ' changelog message starts with that same line followed by LF.
                Assert.Equal("Boot Animation Factory " & GetType(Factory).Assembly.GetName().Version.ToString(), Ui.Messages(0))
                Assert.StartsWith("Boot Animation Factory " & GetType(Factory).Assembly.GetName().Version.ToString() & vbLf, Ui.Messages(1))
            End Sub)
    End Sub

    <Fact>
    Public Sub SettingsAreSavedReadBackAndFollowed()
        Ui.Run(
            Sub()
                Dim main As Factory = Ui.Main
                Try
                    ' All three tabs of the dialog are changed and each Apply button is pressed
                    ' before closing, so the checks below cover the general, previewer and theme
                    ' settings together.
                    Ui.Answer(Of Settings)(
                        Sub(dialog)
                            ' The dialog must be owned by the main window.
                            Assert.Same(main, dialog.Owner)
                            dialog.chbAskForFavName.Checked = False
                            dialog.btnApplyGeneral.PerformClick()
                            dialog.tbcSettings.SelectedTab = dialog.tpgPreviewerSettings
                            dialog.chbAutoSize.Checked = False
                            dialog.chbExtendedInfo.Checked = False
                            dialog.btnApplyPreviewer.PerformClick()
                            dialog.tbcSettings.SelectedTab = dialog.tpgThemeSettings
                            dialog.chbSolidPanelBackground.Checked = True
                            dialog.picCurrentPanelColor.BackColor = Color.Navy
                            dialog.chbBuiltInTabBackground.Checked = True
                            dialog.cboTabBackground.SelectedItem = "Red gradient"
                            dialog.btnApplyThemeSettings.PerformClick()
                            dialog.Close()
                        End Sub)
                    main.SettingsToolStripMenuItem.PerformClick()
                    ' A solid panel color removes the panel background image, while the built-in
                    ' tab background puts an image on the tabs.
                    Assert.Equal(Color.Navy, main.Panel1.BackColor)
                    Assert.Null(main.Panel1.BackgroundImage)
                    Assert.NotNull(main.tpgMain.BackgroundImage)

                    ' Reload reads the stored values back, so these checks show that the Apply
                    ' buttons saved the values rather than only changing the window. "Red
                    ' gradient" in the combo is stored as "Red".
                    My.Settings.Reload()
                    Assert.False(My.Settings.PromptFavName)
                    Assert.False(My.Settings.AutoSize)
                    Assert.False(My.Settings.ExtendedInfo)
                    Assert.Equal("Color", My.Settings.PanelThemeMode)
                    Assert.Equal(Color.Navy.ToArgb(), My.Settings.CurrentPanelColor.ToArgb())
                    Assert.Equal("Red", My.Settings.CurrentTabGradient)

                    ' A zip with desc "40 30 20" is loaded, and the preview button is enabled
                    ' directly, which reaches the previewer without the file picker.
                    main.LoadZip(TestData.MakeZip({"40 30 20", "p 1 0 part0"}, 1))
                    main.btnPreviewZip.Enabled = True
                    main.tbcTabs.SelectTab(main.tpgPreview)
                    main.btnPreviewZip.PerformClick()
                    Dim previewer As UnlimitedPreviewer_Zip = Application.OpenForms.OfType(Of UnlimitedPreviewer_Zip)().Last()
                    ' With ExtendedInfo off the info panel is hidden, and with AutoSize off the
                    ' window must not take the 40 + 20 by 30 + 142 size.
                    Assert.False(previewer.pnlInfo.Visible)
                    Assert.NotEqual(New Size(40 + 20, 30 + 142), previewer.Size)
                    previewer.Close()
                Finally
                    ' Reset and ChangeTheme restore the default settings and repaint the shared
                    ' window even when an assertion failed.
                    My.Settings.Reset()
                    main.ChangeTheme()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub TheSavedThemeIsAppliedWhenTheWindowIsShown()
        Ui.Run(
            Sub()
                Try
                    ' The theme is written to settings before a new Factory is created, so the
                    ' window has to read it when it is shown.
                    My.Settings.PanelThemeMode = "Color"
                    My.Settings.CurrentPanelColor = Color.Teal
                    My.Settings.TabThemeMode = "Color"
                    My.Settings.CurrentTabColor = Color.Olive
                    My.Settings.CurrentLabelColor = Color.Yellow
                    Dim restarted As New Factory
                    restarted.Show()
                    ' The panel color is waited for, since it may be applied after Show returns;
                    ' the tab and label colors are then checked at once.
                    Assert.True(Ui.WaitFor(Function() restarted.Panel1.BackColor = Color.Teal))
                    Assert.Equal(Color.Olive, restarted.tpgFavorites.BackColor)
                    Assert.Equal(Color.Yellow, restarted.Label1.ForeColor)
                    restarted.Hide()
                Finally
                    My.Settings.Reset()
                End Try
            End Sub)
    End Sub

    ''' <summary>
    ''' Serves the version file on this machine for one request.
    ''' </summary>
    Private Shared Function ServeVersionFile(ByVal text As String) As String
        Dim listener As New HttpListener
        Dim port As Integer = New Random().Next(20000, 40000)
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        ' Only one context is accepted. The callback answers the first request with the UTF-8 text
        ' and its length, closes the response and stops the listener, so any later request to this
        ' address gets no answer.
        listener.BeginGetContext(
            Sub(result)
                Dim context As HttpListenerContext = listener.EndGetContext(result)
                Dim body As Byte() = System.Text.Encoding.UTF8.GetBytes(text)
                context.Response.ContentLength64 = body.Length
                context.Response.OutputStream.Write(body, 0, body.Length)
                context.Response.Close()
                listener.Stop()
            End Sub, Nothing)
        ' The prefix covers the whole root, so the version.txt path is served like any other path.
        Return "http://127.0.0.1:" & port & "/version.txt"
    End Function

    <Fact>
    Public Sub TheUpdateCheckAsksOnlyForANewerVersion()
        Ui.Run(
            Sub()
                Dim main As Factory = Ui.Main
                Dim current As Version = GetType(Factory).Assembly.GetName().Version
                Try
                    Ui.Messages.Clear()
                    Ui.MessageAnswer = "No"
                    My.Settings.UpdateUrl = ServeVersionFile(New Version(current.Major, current.Minor + 1, 0, 0).ToString() & vbLf & "http://127.0.0.1/download" & vbLf)
                    main.CheckForUpdates()
                    ' Exactly one message appears, and it names the newer version.
                    Assert.Single(Ui.Messages)
                    Assert.Contains((current.Major & "." & (current.Minor + 1) & ".0.0"), Ui.Messages(0))

                    Ui.Messages.Clear()
                    ' An equal version (here with CRLF endings), an address this test never
                    ' serves, and an empty URL must each pass without any message.
                    My.Settings.UpdateUrl = ServeVersionFile(current.ToString() & vbCrLf & "http://127.0.0.1/download")
                    main.CheckForUpdates()
                    My.Settings.UpdateUrl = "http://127.0.0.1:9/version.txt"
                    main.CheckForUpdates()
                    My.Settings.UpdateUrl = String.Empty
                    main.CheckForUpdates()
                    Assert.Empty(Ui.Messages)
                Finally
                    Ui.MessageAnswer = "OK"
                    My.Settings.UpdateUrl = String.Empty
                End Try
            End Sub)
    End Sub
End Class
