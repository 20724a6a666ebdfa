<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings))
        Me.tbcSettings = New System.Windows.Forms.TabControl()
        Me.tpgGeneralSettings = New System.Windows.Forms.TabPage()
        Me.chbUseRotateSettings = New System.Windows.Forms.CheckBox()
        Me.chbUseFlipSettings = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chbAskForFavRemoval = New System.Windows.Forms.CheckBox()
        Me.chbAskForFavName = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chbAutoUpdateCheck = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tpgPreviewerSettings = New System.Windows.Forms.TabPage()
        Me.chbExtendedCommands = New System.Windows.Forms.CheckBox()
        Me.chbExtendedInfo = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chbAutoSize = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tpgThemeSettings = New System.Windows.Forms.TabPage()
        Me.chbSolidTabBackground = New System.Windows.Forms.CheckBox()
        Me.chbSolidPanelBackground = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnBrowseTabBackground = New System.Windows.Forms.Button()
        Me.txtTabBackground = New System.Windows.Forms.TextBox()
        Me.cboTabBackground = New System.Windows.Forms.ComboBox()
        Me.chbCustomTabBackground = New System.Windows.Forms.CheckBox()
        Me.chbBuiltInTabBackground = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnBrowsePanelBackground = New System.Windows.Forms.Button()
        Me.txtPanelBackgroundFile = New System.Windows.Forms.TextBox()
        Me.cboPanelBackground = New System.Windows.Forms.ComboBox()
        Me.chbCustomPanelBackground = New System.Windows.Forms.CheckBox()
        Me.chbBuiltInPanelBackgrounds = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnApplyGeneral = New System.Windows.Forms.Button()
        Me.btnApplyPreviewer = New System.Windows.Forms.Button()
        Me.picCurrentTabColor = New System.Windows.Forms.PictureBox()
        Me.picCurrentPanelColor = New System.Windows.Forms.PictureBox()
        Me.btnApplyThemeSettings = New System.Windows.Forms.Button()
        Me.picCurrentLabelColor = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tbcSettings.SuspendLayout()
        Me.tpgGeneralSettings.SuspendLayout()
        Me.tpgPreviewerSettings.SuspendLayout()
        Me.tpgThemeSettings.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.picCurrentTabColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCurrentPanelColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCurrentLabelColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbcSettings
        '
        Me.tbcSettings.Controls.Add(Me.tpgGeneralSettings)
        Me.tbcSettings.Controls.Add(Me.tpgPreviewerSettings)
        Me.tbcSettings.Controls.Add(Me.tpgThemeSettings)
        Me.tbcSettings.Location = New System.Drawing.Point(12, 12)
        Me.tbcSettings.Name = "tbcSettings"
        Me.tbcSettings.SelectedIndex = 0
        Me.tbcSettings.Size = New System.Drawing.Size(364, 320)
        Me.tbcSettings.TabIndex = 0
        '
        'tpgGeneralSettings
        '
        Me.tpgGeneralSettings.Controls.Add(Me.chbUseRotateSettings)
        Me.tpgGeneralSettings.Controls.Add(Me.chbUseFlipSettings)
        Me.tpgGeneralSettings.Controls.Add(Me.Label9)
        Me.tpgGeneralSettings.Controls.Add(Me.chbAskForFavRemoval)
        Me.tpgGeneralSettings.Controls.Add(Me.chbAskForFavName)
        Me.tpgGeneralSettings.Controls.Add(Me.Label8)
        Me.tpgGeneralSettings.Controls.Add(Me.btnApplyGeneral)
        Me.tpgGeneralSettings.Controls.Add(Me.chbAutoUpdateCheck)
        Me.tpgGeneralSettings.Controls.Add(Me.Label5)
        Me.tpgGeneralSettings.Location = New System.Drawing.Point(4, 22)
        Me.tpgGeneralSettings.Name = "tpgGeneralSettings"
        Me.tpgGeneralSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgGeneralSettings.Size = New System.Drawing.Size(356, 294)
        Me.tpgGeneralSettings.TabIndex = 2
        Me.tpgGeneralSettings.Text = "General"
        Me.tpgGeneralSettings.UseVisualStyleBackColor = True
        '
        'chbUseRotateSettings
        '
        Me.chbUseRotateSettings.AutoSize = True
        Me.chbUseRotateSettings.Location = New System.Drawing.Point(7, 192)
        Me.chbUseRotateSettings.Name = "chbUseRotateSettings"
        Me.chbUseRotateSettings.Size = New System.Drawing.Size(225, 17)
        Me.chbUseRotateSettings.TabIndex = 20
        Me.chbUseRotateSettings.Text = "Use rotate settings when saving animation"
        Me.chbUseRotateSettings.UseVisualStyleBackColor = True
        '
        'chbUseFlipSettings
        '
        Me.chbUseFlipSettings.AutoSize = True
        Me.chbUseFlipSettings.Location = New System.Drawing.Point(7, 169)
        Me.chbUseFlipSettings.Name = "chbUseFlipSettings"
        Me.chbUseFlipSettings.Size = New System.Drawing.Size(211, 17)
        Me.chbUseFlipSettings.TabIndex = 19
        Me.chbUseFlipSettings.Text = "Use flip settings when saving animation"
        Me.chbUseFlipSettings.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.Location = New System.Drawing.Point(3, 146)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 20)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Creator"
        '
        'chbAskForFavRemoval
        '
        Me.chbAskForFavRemoval.AutoSize = True
        Me.chbAskForFavRemoval.Location = New System.Drawing.Point(7, 115)
        Me.chbAskForFavRemoval.Name = "chbAskForFavRemoval"
        Me.chbAskForFavRemoval.Size = New System.Drawing.Size(236, 17)
        Me.chbAskForFavRemoval.TabIndex = 3
        Me.chbAskForFavRemoval.Text = "Prompt for approval when removing favorites"
        Me.chbAskForFavRemoval.UseVisualStyleBackColor = True
        '
        'chbAskForFavName
        '
        Me.chbAskForFavName.AutoSize = True
        Me.chbAskForFavName.Location = New System.Drawing.Point(7, 92)
        Me.chbAskForFavName.Name = "chbAskForFavName"
        Me.chbAskForFavName.Size = New System.Drawing.Size(195, 17)
        Me.chbAskForFavName.TabIndex = 2
        Me.chbAskForFavName.Text = "Ask for name when adding favorites"
        Me.chbAskForFavName.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 69)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 20)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Favorites"
        '
        'chbAutoUpdateCheck
        '
        Me.chbAutoUpdateCheck.AutoSize = True
        Me.chbAutoUpdateCheck.Location = New System.Drawing.Point(7, 38)
        Me.chbAutoUpdateCheck.Name = "chbAutoUpdateCheck"
        Me.chbAutoUpdateCheck.Size = New System.Drawing.Size(229, 17)
        Me.chbAutoUpdateCheck.TabIndex = 1
        Me.chbAutoUpdateCheck.Text = "Check for updates when the program starts"
        Me.chbAutoUpdateCheck.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(181, 20)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Automatic update check"
        '
        'tpgPreviewerSettings
        '
        Me.tpgPreviewerSettings.Controls.Add(Me.chbExtendedCommands)
        Me.tpgPreviewerSettings.Controls.Add(Me.chbExtendedInfo)
        Me.tpgPreviewerSettings.Controls.Add(Me.Label7)
        Me.tpgPreviewerSettings.Controls.Add(Me.chbAutoSize)
        Me.tpgPreviewerSettings.Controls.Add(Me.Label6)
        Me.tpgPreviewerSettings.Controls.Add(Me.btnApplyPreviewer)
        Me.tpgPreviewerSettings.Location = New System.Drawing.Point(4, 22)
        Me.tpgPreviewerSettings.Name = "tpgPreviewerSettings"
        Me.tpgPreviewerSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgPreviewerSettings.Size = New System.Drawing.Size(356, 294)
        Me.tpgPreviewerSettings.TabIndex = 1
        Me.tpgPreviewerSettings.Text = "Previewer"
        Me.tpgPreviewerSettings.UseVisualStyleBackColor = True
        '
        'chbExtendedCommands
        '
        Me.chbExtendedCommands.AutoSize = True
        Me.chbExtendedCommands.Location = New System.Drawing.Point(21, 120)
        Me.chbExtendedCommands.Name = "chbExtendedCommands"
        Me.chbExtendedCommands.Size = New System.Drawing.Size(314, 17)
        Me.chbExtendedCommands.TabIndex = 4
        Me.chbExtendedCommands.Text = "Show extended commands when previewing boot animations"
        Me.chbExtendedCommands.UseVisualStyleBackColor = True
        '
        'chbExtendedInfo
        '
        Me.chbExtendedInfo.AutoSize = True
        Me.chbExtendedInfo.Location = New System.Drawing.Point(7, 97)
        Me.chbExtendedInfo.Name = "chbExtendedInfo"
        Me.chbExtendedInfo.Size = New System.Drawing.Size(293, 17)
        Me.chbExtendedInfo.TabIndex = 2
        Me.chbExtendedInfo.Text = "Show more information when previewing boot animations"
        Me.chbExtendedInfo.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 74)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(204, 20)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Extended info && commands"
        '
        'chbAutoSize
        '
        Me.chbAutoSize.Location = New System.Drawing.Point(6, 38)
        Me.chbAutoSize.Name = "chbAutoSize"
        Me.chbAutoSize.Size = New System.Drawing.Size(344, 33)
        Me.chbAutoSize.TabIndex = 1
        Me.chbAutoSize.Text = "Enable the Previewer window to set its size automatically based on your boot anima" & _
    "tion"
        Me.chbAutoSize.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(132, 20)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Auto-size window"
        '
        'tpgThemeSettings
        '
        Me.tpgThemeSettings.Controls.Add(Me.picCurrentTabColor)
        Me.tpgThemeSettings.Controls.Add(Me.chbSolidTabBackground)
        Me.tpgThemeSettings.Controls.Add(Me.chbSolidPanelBackground)
        Me.tpgThemeSettings.Controls.Add(Me.Label4)
        Me.tpgThemeSettings.Controls.Add(Me.Label3)
        Me.tpgThemeSettings.Controls.Add(Me.btnBrowseTabBackground)
        Me.tpgThemeSettings.Controls.Add(Me.txtTabBackground)
        Me.tpgThemeSettings.Controls.Add(Me.cboTabBackground)
        Me.tpgThemeSettings.Controls.Add(Me.chbCustomTabBackground)
        Me.tpgThemeSettings.Controls.Add(Me.chbBuiltInTabBackground)
        Me.tpgThemeSettings.Controls.Add(Me.Label2)
        Me.tpgThemeSettings.Controls.Add(Me.btnBrowsePanelBackground)
        Me.tpgThemeSettings.Controls.Add(Me.txtPanelBackgroundFile)
        Me.tpgThemeSettings.Controls.Add(Me.cboPanelBackground)
        Me.tpgThemeSettings.Controls.Add(Me.chbCustomPanelBackground)
        Me.tpgThemeSettings.Controls.Add(Me.chbBuiltInPanelBackgrounds)
        Me.tpgThemeSettings.Controls.Add(Me.Label1)
        Me.tpgThemeSettings.Controls.Add(Me.picCurrentPanelColor)
        Me.tpgThemeSettings.Controls.Add(Me.btnApplyThemeSettings)
        Me.tpgThemeSettings.Controls.Add(Me.picCurrentLabelColor)
        Me.tpgThemeSettings.Location = New System.Drawing.Point(4, 22)
        Me.tpgThemeSettings.Name = "tpgThemeSettings"
        Me.tpgThemeSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgThemeSettings.Size = New System.Drawing.Size(356, 294)
        Me.tpgThemeSettings.TabIndex = 0
        Me.tpgThemeSettings.Text = "Theme"
        Me.tpgThemeSettings.UseVisualStyleBackColor = True
        '
        'chbSolidTabBackground
        '
        Me.chbSolidTabBackground.AutoSize = True
        Me.chbSolidTabBackground.Location = New System.Drawing.Point(7, 174)
        Me.chbSolidTabBackground.Name = "chbSolidTabBackground"
        Me.chbSolidTabBackground.Size = New System.Drawing.Size(78, 17)
        Me.chbSolidTabBackground.TabIndex = 17
        Me.chbSolidTabBackground.Text = "Solid color:"
        Me.chbSolidTabBackground.UseVisualStyleBackColor = True
        '
        'chbSolidPanelBackground
        '
        Me.chbSolidPanelBackground.AutoSize = True
        Me.chbSolidPanelBackground.Location = New System.Drawing.Point(7, 84)
        Me.chbSolidPanelBackground.Name = "chbSolidPanelBackground"
        Me.chbSolidPanelBackground.Size = New System.Drawing.Size(78, 17)
        Me.chbSolidPanelBackground.TabIndex = 15
        Me.chbSolidPanelBackground.Text = "Solid color:"
        Me.chbSolidPanelBackground.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 218)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(152, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Current color (click to change):"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 196)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 20)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Label color"
        '
        'btnBrowseTabBackground
        '
        Me.btnBrowseTabBackground.Enabled = False
        Me.btnBrowseTabBackground.Location = New System.Drawing.Point(282, 147)
        Me.btnBrowseTabBackground.Name = "btnBrowseTabBackground"
        Me.btnBrowseTabBackground.Size = New System.Drawing.Size(68, 23)
        Me.btnBrowseTabBackground.TabIndex = 10
        Me.btnBrowseTabBackground.Text = "Browse..."
        Me.btnBrowseTabBackground.UseVisualStyleBackColor = True
        '
        'txtTabBackground
        '
        Me.txtTabBackground.Location = New System.Drawing.Point(133, 149)
        Me.txtTabBackground.Name = "txtTabBackground"
        Me.txtTabBackground.ReadOnly = True
        Me.txtTabBackground.Size = New System.Drawing.Size(143, 20)
        Me.txtTabBackground.TabIndex = 9
        '
        'cboTabBackground
        '
        Me.cboTabBackground.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTabBackground.Enabled = False
        Me.cboTabBackground.FormattingEnabled = True
        Me.cboTabBackground.Items.AddRange(New Object() {"Green gradient", "Red gradient", "Blue gradient", "Grey gradient"})
        Me.cboTabBackground.Location = New System.Drawing.Point(133, 126)
        Me.cboTabBackground.Name = "cboTabBackground"
        Me.cboTabBackground.Size = New System.Drawing.Size(143, 21)
        Me.cboTabBackground.TabIndex = 7
        '
        'chbCustomTabBackground
        '
        Me.chbCustomTabBackground.AutoSize = True
        Me.chbCustomTabBackground.Location = New System.Drawing.Point(7, 151)
        Me.chbCustomTabBackground.Name = "chbCustomTabBackground"
        Me.chbCustomTabBackground.Size = New System.Drawing.Size(124, 17)
        Me.chbCustomTabBackground.TabIndex = 8
        Me.chbCustomTabBackground.Text = "Custom background:"
        Me.chbCustomTabBackground.UseVisualStyleBackColor = True
        '
        'chbBuiltInTabBackground
        '
        Me.chbBuiltInTabBackground.AutoSize = True
        Me.chbBuiltInTabBackground.Checked = True
        Me.chbBuiltInTabBackground.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbBuiltInTabBackground.Location = New System.Drawing.Point(7, 128)
        Me.chbBuiltInTabBackground.Name = "chbBuiltInTabBackground"
        Me.chbBuiltInTabBackground.Size = New System.Drawing.Size(120, 17)
        Me.chbBuiltInTabBackground.TabIndex = 6
        Me.chbBuiltInTabBackground.Text = "Built-in background:"
        Me.chbBuiltInTabBackground.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(153, 20)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Window background"
        '
        'btnBrowsePanelBackground
        '
        Me.btnBrowsePanelBackground.Enabled = False
        Me.btnBrowsePanelBackground.Location = New System.Drawing.Point(282, 57)
        Me.btnBrowsePanelBackground.Name = "btnBrowsePanelBackground"
        Me.btnBrowsePanelBackground.Size = New System.Drawing.Size(68, 23)
        Me.btnBrowsePanelBackground.TabIndex = 5
        Me.btnBrowsePanelBackground.Text = "Browse..."
        Me.btnBrowsePanelBackground.UseVisualStyleBackColor = True
        '
        'txtPanelBackgroundFile
        '
        Me.txtPanelBackgroundFile.Location = New System.Drawing.Point(133, 59)
        Me.txtPanelBackgroundFile.Name = "txtPanelBackgroundFile"
        Me.txtPanelBackgroundFile.ReadOnly = True
        Me.txtPanelBackgroundFile.Size = New System.Drawing.Size(143, 20)
        Me.txtPanelBackgroundFile.TabIndex = 4
        '
        'cboPanelBackground
        '
        Me.cboPanelBackground.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPanelBackground.Enabled = False
        Me.cboPanelBackground.FormattingEnabled = True
        Me.cboPanelBackground.Items.AddRange(New Object() {"Green gradient", "Red gradient", "Blue gradient", "Grey gradient"})
        Me.cboPanelBackground.Location = New System.Drawing.Point(133, 36)
        Me.cboPanelBackground.Name = "cboPanelBackground"
        Me.cboPanelBackground.Size = New System.Drawing.Size(143, 21)
        Me.cboPanelBackground.TabIndex = 2
        '
        'chbCustomPanelBackground
        '
        Me.chbCustomPanelBackground.AutoSize = True
        Me.chbCustomPanelBackground.Location = New System.Drawing.Point(7, 61)
        Me.chbCustomPanelBackground.Name = "chbCustomPanelBackground"
        Me.chbCustomPanelBackground.Size = New System.Drawing.Size(124, 17)
        Me.chbCustomPanelBackground.TabIndex = 3
        Me.chbCustomPanelBackground.Text = "Custom background:"
        Me.chbCustomPanelBackground.UseVisualStyleBackColor = True
        '
        'chbBuiltInPanelBackgrounds
        '
        Me.chbBuiltInPanelBackgrounds.AutoSize = True
        Me.chbBuiltInPanelBackgrounds.Checked = True
        Me.chbBuiltInPanelBackgrounds.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbBuiltInPanelBackgrounds.Location = New System.Drawing.Point(7, 38)
        Me.chbBuiltInPanelBackgrounds.Name = "chbBuiltInPanelBackgrounds"
        Me.chbBuiltInPanelBackgrounds.Size = New System.Drawing.Size(120, 17)
        Me.chbBuiltInPanelBackgrounds.TabIndex = 1
        Me.chbBuiltInPanelBackgrounds.Text = "Built-in background:"
        Me.chbBuiltInPanelBackgrounds.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(137, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Panel background"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 335)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(388, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(0, 17)
        '
        'btnApplyGeneral
        '
        Me.btnApplyGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnApplyGeneral.Image = Global.Boot_Animation_Factory.My.Resources.Resources.tick
        Me.btnApplyGeneral.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnApplyGeneral.Location = New System.Drawing.Point(250, 201)
        Me.btnApplyGeneral.Name = "btnApplyGeneral"
        Me.btnApplyGeneral.Size = New System.Drawing.Size(100, 52)
        Me.btnApplyGeneral.TabIndex = 4
        Me.btnApplyGeneral.Text = "Apply"
        Me.btnApplyGeneral.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnApplyGeneral.UseVisualStyleBackColor = True
        '
        'btnApplyPreviewer
        '
        Me.btnApplyPreviewer.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnApplyPreviewer.Image = Global.Boot_Animation_Factory.My.Resources.Resources.tick
        Me.btnApplyPreviewer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnApplyPreviewer.Location = New System.Drawing.Point(250, 201)
        Me.btnApplyPreviewer.Name = "btnApplyPreviewer"
        Me.btnApplyPreviewer.Size = New System.Drawing.Size(100, 52)
        Me.btnApplyPreviewer.TabIndex = 3
        Me.btnApplyPreviewer.Text = "Apply"
        Me.btnApplyPreviewer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnApplyPreviewer.UseVisualStyleBackColor = True
        '
        'picCurrentTabColor
        '
        Me.picCurrentTabColor.BackColor = System.Drawing.Color.Gainsboro
        Me.picCurrentTabColor.Enabled = False
        Me.picCurrentTabColor.Location = New System.Drawing.Point(133, 174)
        Me.picCurrentTabColor.Name = "picCurrentTabColor"
        Me.picCurrentTabColor.Size = New System.Drawing.Size(17, 17)
        Me.picCurrentTabColor.TabIndex = 18
        Me.picCurrentTabColor.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picCurrentTabColor, "Click to select color")
        '
        'picCurrentPanelColor
        '
        Me.picCurrentPanelColor.BackColor = System.Drawing.Color.Gainsboro
        Me.picCurrentPanelColor.Enabled = False
        Me.picCurrentPanelColor.Location = New System.Drawing.Point(133, 84)
        Me.picCurrentPanelColor.Name = "picCurrentPanelColor"
        Me.picCurrentPanelColor.Size = New System.Drawing.Size(17, 17)
        Me.picCurrentPanelColor.TabIndex = 16
        Me.picCurrentPanelColor.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picCurrentPanelColor, "Click to select color")
        '
        'btnApplyThemeSettings
        '
        Me.btnApplyThemeSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnApplyThemeSettings.Image = Global.Boot_Animation_Factory.My.Resources.Resources.tick
        Me.btnApplyThemeSettings.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnApplyThemeSettings.Location = New System.Drawing.Point(250, 236)
        Me.btnApplyThemeSettings.Name = "btnApplyThemeSettings"
        Me.btnApplyThemeSettings.Size = New System.Drawing.Size(100, 52)
        Me.btnApplyThemeSettings.TabIndex = 11
        Me.btnApplyThemeSettings.Text = "Apply"
        Me.btnApplyThemeSettings.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnApplyThemeSettings.UseVisualStyleBackColor = True
        '
        'picCurrentLabelColor
        '
        Me.picCurrentLabelColor.BackColor = System.Drawing.Color.Transparent
        Me.picCurrentLabelColor.Location = New System.Drawing.Point(10, 234)
        Me.picCurrentLabelColor.Name = "picCurrentLabelColor"
        Me.picCurrentLabelColor.Size = New System.Drawing.Size(54, 54)
        Me.picCurrentLabelColor.TabIndex = 13
        Me.picCurrentLabelColor.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picCurrentLabelColor, "Click to select color")
        '
        'Timer1
        '
        Me.Timer1.Interval = 2000
        '
        'Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(388, 357)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.tbcSettings)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Settings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.tbcSettings.ResumeLayout(False)
        Me.tpgGeneralSettings.ResumeLayout(False)
        Me.tpgGeneralSettings.PerformLayout()
        Me.tpgPreviewerSettings.ResumeLayout(False)
        Me.tpgPreviewerSettings.PerformLayout()
        Me.tpgThemeSettings.ResumeLayout(False)
        Me.tpgThemeSettings.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.picCurrentTabColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCurrentPanelColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCurrentLabelColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbcSettings As System.Windows.Forms.TabControl
    Friend WithEvents tpgGeneralSettings As System.Windows.Forms.TabPage
    Friend WithEvents tpgPreviewerSettings As System.Windows.Forms.TabPage
    Friend WithEvents tpgThemeSettings As System.Windows.Forms.TabPage
    Friend WithEvents chbCustomPanelBackground As System.Windows.Forms.CheckBox
    Friend WithEvents chbBuiltInPanelBackgrounds As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboPanelBackground As System.Windows.Forms.ComboBox
    Friend WithEvents txtPanelBackgroundFile As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents picCurrentLabelColor As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnBrowseTabBackground As System.Windows.Forms.Button
    Friend WithEvents txtTabBackground As System.Windows.Forms.TextBox
    Friend WithEvents cboTabBackground As System.Windows.Forms.ComboBox
    Friend WithEvents chbCustomTabBackground As System.Windows.Forms.CheckBox
    Friend WithEvents chbBuiltInTabBackground As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnBrowsePanelBackground As System.Windows.Forms.Button
    Friend WithEvents btnApplyThemeSettings As System.Windows.Forms.Button
    Friend WithEvents chbAutoUpdateCheck As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnApplyGeneral As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chbAutoSize As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnApplyPreviewer As System.Windows.Forms.Button
    Friend WithEvents chbExtendedInfo As System.Windows.Forms.CheckBox
    Friend WithEvents chbAskForFavRemoval As System.Windows.Forms.CheckBox
    Friend WithEvents chbAskForFavName As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chbExtendedCommands As System.Windows.Forms.CheckBox
    Friend WithEvents picCurrentTabColor As System.Windows.Forms.PictureBox
    Friend WithEvents chbSolidTabBackground As System.Windows.Forms.CheckBox
    Friend WithEvents picCurrentPanelColor As System.Windows.Forms.PictureBox
    Friend WithEvents chbSolidPanelBackground As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chbUseRotateSettings As System.Windows.Forms.CheckBox
    Friend WithEvents chbUseFlipSettings As System.Windows.Forms.CheckBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
