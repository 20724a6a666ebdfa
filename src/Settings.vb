''' <summary>
''' Settings form that loads the saved user settings into its checkboxes, combo boxes, text boxes
''' and color swatches, then writes them back one group at a time when that group's apply button is
''' clicked. Each apply handler copies control state into My.Settings, calls Save, shows a status
''' message and starts Timer1, whose tick clears the message again. Panel and tab backgrounds each
''' have three checkboxes (built-in gradient, custom image, solid color) whose CheckedChanged
''' handlers keep exactly one of the three checked and enable only the matching input. Applying the
''' theme group also calls Factory.ChangeTheme after the values are saved.
''' </summary>
Public Class Settings
    ''' <summary>
    ''' Shows color dialog and sets backcolor of specified control to the selected color.
    ''' </summary>
    Private Sub picCurrentColor_Click(sender As Object, e As EventArgs) Handles picCurrentLabelColor.Click
        ' The swatch's BackColor holds the chosen color until btnApplyThemeSettings copies it into
        ' CurrentLabelColor, and cancelling the dialog leaves the swatch unchanged.
        Dim Dialog As New ColorDialog : Dialog.AnyColor = True
        If Dialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            picCurrentLabelColor.BackColor = Dialog.Color
        End If
    End Sub

    ''' <summary>
    ''' Shows open file dialog and sets the text of the designated textbox to the selected path, when clicked.
    ''' </summary>
    Private Sub btnBrowsePanelBackground_Click(sender As Object, e As EventArgs) Handles btnBrowsePanelBackground.Click
        Dim Dialog As New OpenFileDialog
        With Dialog
            .Title = "Choose panel background"
            ' The filter alternates description and pattern pairs separated by pipes, and the
            ' first pair, which covers all listed image types, is shown by default.
            .Filter = "Some image files (*.png, *.jpg, *.jpeg, *.bmp, *.TIF, *.TIFF)|*.png;*.jpg;*.jpeg;*.bmp;*.TIF;*.TIFF|PNG image files (*.png)|*.png|JPEG image files (*.jpg, *.jpeg)|*.jpg;*.jpeg|TIF image files (*.TIF, *.TIFF)|*.TIF;*.TIFF|BMP image files (*.bmp)|*.bmp"
        End With

        If Dialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' The path is not checked here and is stored exactly as typed or picked, but only if
            ' the custom panel background checkbox is checked when theme settings are applied.
            txtPanelBackgroundFile.Text = Dialog.FileName
        End If
    End Sub

    ''' <summary>
    ''' Shows open file dialog and sets the text of the designated textbox to the selected path, when clicked.
    ''' </summary>
    Private Sub btnBrowseTabBackground_Click(sender As Object, e As EventArgs) Handles btnBrowseTabBackground.Click
        Dim Dialog As New OpenFileDialog
        With Dialog
            .Title = "Choose window background"
            ' Uses the same filter as the panel background browser, so both fields accept the same
            ' image types.
            .Filter = "Some image files (*.png, *.jpg, *.jpeg, *.bmp, *.TIF, *.TIFF)|*.png;*.jpg;*.jpeg;*.bmp;*.TIF;*.TIFF|PNG image files (*.png)|*.png|JPEG image files (*.jpg, *.jpeg)|*.jpg;*.jpeg|TIF image files (*.TIF, *.TIFF)|*.TIF;*.TIFF|BMP image files (*.bmp)|*.bmp"
        End With

        If Dialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            txtTabBackground.Text = Dialog.FileName
        End If
    End Sub

    ''' <summary>
    ''' Applies and saves all theme settings, when clicked.
    ''' </summary>
    Private Sub btnApplyThemeSettings_Click(sender As Object, e As EventArgs) Handles btnApplyThemeSettings.Click
        ' Only the first checked mode is saved, and the checkbox handlers ensure that exactly one
        ' is checked. In the gradient branch, the last nine characters of the selected item's text
        ' are dropped, and the rest becomes the gradient name. Settings_Load and the checkbox
        ' handlers map the names Green, Red, Blue and Grey back to items 0 to 3, so the item text
        ' must be that name plus a nine-character suffix.
        If chbBuiltInPanelBackgrounds.Checked Then
            'New PanelGradient setting
            My.Settings.CurrentPanelGradient = cboPanelBackground.SelectedItem.ToString.Substring(0, cboPanelBackground.SelectedItem.ToString.Length - 9)
            My.Settings.PanelThemeMode = "Gradient"

        ElseIf chbCustomPanelBackground.Checked Then
            'New PanelBackground setting
            My.Settings.CurrentPanelBackground = txtPanelBackgroundFile.Text
            My.Settings.PanelThemeMode = "Background"

        ElseIf chbSolidPanelBackground.Checked Then
            'New PanelColor setting
            My.Settings.CurrentPanelColor = picCurrentPanelColor.BackColor
            My.Settings.PanelThemeMode = "Color"
        End If

        ' Tab background settings follow the same rules as the panel block above, including the
        ' nine-character trim on the gradient item's text.
        If chbBuiltInTabBackground.Checked Then
            'New TabGradient setting
            My.Settings.CurrentTabGradient = cboTabBackground.SelectedItem.ToString.Substring(0, cboTabBackground.SelectedItem.ToString.Length - 9)
            My.Settings.TabThemeMode = "Gradient"

        ElseIf chbCustomTabBackground.Checked Then
            'New TabBackground setting
            My.Settings.CurrentTabBackground = txtTabBackground.Text
            My.Settings.TabThemeMode = "Background"

        ElseIf chbSolidTabBackground.Checked Then
            'New TabColor setting
            My.Settings.CurrentTabColor = picCurrentTabColor.BackColor
            My.Settings.TabThemeMode = "Color"
        End If

        ' The label color is written whatever background modes are selected.
        My.Settings.CurrentLabelColor = picCurrentLabelColor.BackColor
        ' Save persists every value currently held in My.Settings, but the other groups' controls
        ' are copied into it only by their own apply buttons.
        My.Settings.Save()

        lblStatus.Image = My.Resources.tick_16_modern
        lblStatus.Text = "Theme settings saved."
        ' Timer1_Tick clears the status text and image and stops the timer, so the message shows
        ' for one timer interval.
        Timer1.Start()

        ' This runs after Save, so the theme change happens only once the new values have been
        ' stored.
        Factory.ChangeTheme()
    End Sub

    ''' <summary>
    ''' Toggles and checks builtin panel background gradient checkbox, when checked changed.
    ''' </summary>
    Private Sub chbBuiltInPanelBackgrounds_CheckedChanged(sender As Object, e As EventArgs) Handles chbBuiltInPanelBackgrounds.CheckedChanged
        ' Setting the sibling checkboxes to False raises their CheckedChanged handlers, and each
        ' one disables its own input because this box is now checked.
        If chbBuiltInPanelBackgrounds.Checked Then
            chbCustomPanelBackground.Checked = False
            chbSolidPanelBackground.Checked = False
            cboPanelBackground.Enabled = True

            ' If the combo reports no selected text, the item for the saved gradient name is
            ' picked. For example, a saved name of Blue selects Items(2), and an unknown name
            ' leaves the selection unchanged.
            If cboPanelBackground.SelectedText = String.Empty Then
                Select Case My.Settings.CurrentPanelGradient
                    Case "Green"
                        cboPanelBackground.SelectedItem = cboPanelBackground.Items(0)
                    Case "Red"
                        cboPanelBackground.SelectedItem = cboPanelBackground.Items(1)
                    Case "Blue"
                        cboPanelBackground.SelectedItem = cboPanelBackground.Items(2)
                    Case "Grey"
                        cboPanelBackground.SelectedItem = cboPanelBackground.Items(3)
                End Select
            End If
        Else
            ' If the user unchecks this box while neither sibling is checked, it is checked again.
            ' That re-entry runs the Checked branch, so the group can never end up with nothing
            ' checked.
            If chbCustomPanelBackground.Checked Or chbSolidPanelBackground.Checked Then
                cboPanelBackground.Enabled = False
            Else
                chbBuiltInPanelBackgrounds.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles and checks custom panel background checkbox, when checked changed.
    ''' </summary>
    Private Sub chbCustomPanelBackground_CheckedChanged(sender As Object, e As EventArgs) Handles chbCustomPanelBackground.CheckedChanged
        ' Custom panel image mode works like the gradient handler, except that it enables the
        ' browse button instead of the combo box.
        If chbCustomPanelBackground.Checked Then
            chbBuiltInPanelBackgrounds.Checked = False
            chbSolidPanelBackground.Checked = False
            btnBrowsePanelBackground.Enabled = True
        Else
            If chbBuiltInPanelBackgrounds.Checked Or chbSolidPanelBackground.Checked Then
                btnBrowsePanelBackground.Enabled = False
            Else
                chbCustomPanelBackground.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles and checks builtin tab background gradient checkbox, when checked changed.
    ''' </summary>
    Private Sub chbBuiltInTabBackground_CheckedChanged(sender As Object, e As EventArgs) Handles chbBuiltInTabBackground.CheckedChanged
        ' Tab gradient mode is the tab version of chbBuiltInPanelBackgrounds_CheckedChanged. It
        ' enforces the same one-of-three rule and restores the combo selection the same way.
        If chbBuiltInTabBackground.Checked Then
            chbCustomTabBackground.Checked = False
            chbSolidTabBackground.Checked = False
            cboTabBackground.Enabled = True

            If cboTabBackground.SelectedText = String.Empty Then
                Select Case My.Settings.CurrentTabGradient
                    Case "Green"
                        cboTabBackground.SelectedItem = cboTabBackground.Items(0)
                    Case "Red"
                        cboTabBackground.SelectedItem = cboTabBackground.Items(1)
                    Case "Blue"
                        cboTabBackground.SelectedItem = cboTabBackground.Items(2)
                    Case "Grey"
                        cboTabBackground.SelectedItem = cboTabBackground.Items(3)
                End Select
            End If
        Else
            If chbCustomTabBackground.Checked Or chbSolidTabBackground.Checked Then
                cboTabBackground.Enabled = False
            Else
                chbBuiltInTabBackground.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles and checks custom tab background checkbox, when checked changed.
    ''' </summary>
    Private Sub chbCustomTabBackground_CheckedChanged(sender As Object, e As EventArgs) Handles chbCustomTabBackground.CheckedChanged
        ' Custom tab image mode enables the tab browse button when checked, and re-checks itself
        ' if it is the last box checked.
        If chbCustomTabBackground.Checked Then
            chbBuiltInTabBackground.Checked = False
            chbSolidTabBackground.Checked = False
            btnBrowseTabBackground.Enabled = True
        Else
            If chbBuiltInTabBackground.Checked Or chbSolidTabBackground.Checked Then
                btnBrowseTabBackground.Enabled = False
            Else
                chbCustomTabBackground.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads and shows general and latest saved settings.
    ''' </summary>
    Private Sub Settings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'General settings
        chbAutoUpdateCheck.Checked = My.Settings.AutoUpdateCheck
        chbAskForFavName.Checked = My.Settings.PromptFavName
        chbAskForFavRemoval.Checked = My.Settings.PromptFavRemoval
        chbUseFlipSettings.Checked = My.Settings.UseFlipSettings
        chbUseRotateSettings.Checked = My.Settings.UseRotateSettings

        'Previewer settings
        chbAutoSize.Checked = My.Settings.AutoSize
        chbExtendedInfo.Checked = My.Settings.ExtendedInfo
        ' The extended commands box can only be used while extended info is on, which mirrors
        ' chbExtendedInfo_CheckedChanged.
        chbExtendedCommands.Enabled = My.Settings.ExtendedInfo
        chbExtendedCommands.Checked = My.Settings.ExtendedCommands

        'Theme settings
        'Panel background
        Select Case My.Settings.PanelThemeMode
            ' Checking the box here raises its CheckedChanged handler, which unchecks the siblings
            ' and may already select the saved gradient item. The explicit selection below then
            ' sets the same item. If PanelThemeMode matches none of the three cases, no box is
            ' checked, and the inputs keep their designer state.
            Case "Gradient"
                chbBuiltInPanelBackgrounds.Checked = True

                Select Case My.Settings.CurrentPanelGradient
                    Case "Red"
                        cboPanelBackground.SelectedItem = cboPanelBackground.Items(1)
                    Case "Green"
                        cboPanelBackground.SelectedItem = cboPanelBackground.Items(0)
                    Case "Blue"
                        cboPanelBackground.SelectedItem = cboPanelBackground.Items(2)
                    Case "Grey"
                        cboPanelBackground.SelectedItem = cboPanelBackground.Items(3)
                End Select

            Case "Background"
                chbCustomPanelBackground.Checked = True
                ' The stored path is shown as saved, and it is not checked for existence.
                txtPanelBackgroundFile.Text = My.Settings.CurrentPanelBackground

            Case "Color"
                chbSolidPanelBackground.Checked = True
                picCurrentPanelColor.BackColor = My.Settings.CurrentPanelColor
        End Select

        ' The tab theme is restored the same way as the panel theme, and an unknown TabThemeMode
        ' leaves all three tab checkboxes unchanged.
        Select Case My.Settings.TabThemeMode
            Case "Gradient"
                chbBuiltInTabBackground.Checked = True

                Select Case My.Settings.CurrentTabGradient
                    Case "Red"
                        cboTabBackground.SelectedItem = cboTabBackground.Items(1)
                    Case "Green"
                        cboTabBackground.SelectedItem = cboTabBackground.Items(0)
                    Case "Blue"
                        cboTabBackground.SelectedItem = cboTabBackground.Items(2)
                    Case "Grey"
                        cboTabBackground.SelectedItem = cboTabBackground.Items(3)
                End Select

            Case "Background"
                chbCustomTabBackground.Checked = True
                txtTabBackground.Text = My.Settings.CurrentTabBackground

            Case "Color"
                chbSolidTabBackground.Checked = True
                picCurrentTabColor.BackColor = My.Settings.CurrentTabColor
        End Select

        'Label color
        picCurrentLabelColor.BackColor = My.Settings.CurrentLabelColor
    End Sub

    ''' <summary>
    ''' Applies and saves general settings, when clicked.
    ''' </summary>
    Private Sub btnApplyGeneral_Click(sender As Object, e As EventArgs) Handles btnApplyGeneral.Click
        ' Only the general options are copied here, so pending edits on the theme or previewer
        ' controls are not saved by this button.
        My.Settings.AutoUpdateCheck = chbAutoUpdateCheck.Checked
        My.Settings.PromptFavName = chbAskForFavName.Checked
        My.Settings.PromptFavRemoval = chbAskForFavRemoval.Checked
        My.Settings.UseFlipSettings = chbUseFlipSettings.Checked
        My.Settings.UseRotateSettings = chbUseRotateSettings.Checked

        My.Settings.Save()

        lblStatus.Image = My.Resources.tick_16_modern
        lblStatus.Text = "General settings saved."
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Applies and saves previewer settings, when clicked.
    ''' </summary>
    Private Sub btnApplyPreviewer_Click(sender As Object, e As EventArgs) Handles btnApplyPreviewer.Click
        ' The ExtendedCommands value is saved even when its checkbox is disabled because extended
        ' info is off.
        My.Settings.AutoSize = chbAutoSize.Checked
        My.Settings.ExtendedInfo = chbExtendedInfo.Checked
        My.Settings.ExtendedCommands = chbExtendedCommands.Checked

        My.Settings.Save()

        lblStatus.Image = My.Resources.tick_16_modern
        lblStatus.Text = "Previewer settings saved."
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Toggles checkbox for extended boot animation commands, when checked changed.
    ''' </summary>
    Private Sub chbExtendedInfo_CheckedChanged(sender As Object, e As EventArgs) Handles chbExtendedInfo.CheckedChanged
        ' Only the enabled state follows extended info, and the extended commands checkbox keeps
        ' its checked value.
        chbExtendedCommands.Enabled = chbExtendedInfo.Checked
    End Sub

    ''' <summary>
    ''' Shows color dialog and sets backcolor of specified control to the selected color.
    ''' </summary>
    Private Sub picCurrentPanelColor_Click(sender As Object, e As EventArgs) Handles picCurrentPanelColor.Click
        ' Choosing a color only updates the panel swatch, and the color is saved as
        ' CurrentPanelColor only if solid panel mode is checked when theme settings are applied.
        Dim Dialog As New ColorDialog : Dialog.AnyColor = True
        If Dialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            picCurrentPanelColor.BackColor = Dialog.Color
        End If
    End Sub

    ''' <summary>
    ''' Shows color dialog and sets backcolor of specified control to the selected color.
    ''' </summary>
    Private Sub picCurrentTabColor_Click(sender As Object, e As EventArgs) Handles picCurrentTabColor.Click
        ' The tab swatch is saved as CurrentTabColor only when solid tab mode is checked at apply
        ' time.
        Dim Dialog As New ColorDialog : Dialog.AnyColor = True
        If Dialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            picCurrentTabColor.BackColor = Dialog.Color
        End If
    End Sub

    ''' <summary>
    ''' Toggles and checks solid panel background checkbox, when checked changed.
    ''' </summary>
    Private Sub chbSolidPanelBackground_CheckedChanged(sender As Object, e As EventArgs) Handles chbSolidPanelBackground.CheckedChanged
        ' Solid panel mode enables the color swatch. Unchecking it as the last remaining box
        ' checks it again, keeping one panel mode always selected.
        If chbSolidPanelBackground.Checked Then
            chbBuiltInPanelBackgrounds.Checked = False
            chbCustomPanelBackground.Checked = False
            picCurrentPanelColor.Enabled = True
        Else
            If chbBuiltInPanelBackgrounds.Checked Or chbCustomPanelBackground.Checked Then
                picCurrentPanelColor.Enabled = False
            Else
                chbSolidPanelBackground.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles and checks solid tab background checkbox, when checked changed.
    ''' </summary>
    Private Sub chbSolidTabBackground_CheckedChanged(sender As Object, e As EventArgs) Handles chbSolidTabBackground.CheckedChanged
        ' Solid tab mode follows the same one-of-three rule for the tab checkboxes and enables the
        ' tab swatch while checked.
        If chbSolidTabBackground.Checked Then
            chbBuiltInTabBackground.Checked = False
            chbCustomTabBackground.Checked = False
            picCurrentTabColor.Enabled = True
        Else
            If chbBuiltInTabBackground.Checked Or chbCustomTabBackground.Checked Then
                picCurrentTabColor.Enabled = False
            Else
                chbSolidTabBackground.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stops and hides status strip image and text, when timer has ticked.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Clearing the status and stopping the timer means each apply click restarts a single
        ' countdown, rather than the label being cleared on every later tick.
        lblStatus.Image = Nothing
        lblStatus.Text = ""
        Timer1.Stop()
    End Sub
End Class
