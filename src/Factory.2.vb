' Builds the Factory window: a context menu, a header strip with command icons and a zero-size
' media player, and six tab pages, suspending layout during setup and resuming it afterwards.
Imports System
Imports System.Windows
Imports System.Threading
Imports System.Drawing
Imports Microsoft.VisualBasic
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.IO
Imports System.Diagnostics
Imports System.Runtime.CompilerServices
Imports WMPLib
Imports System.Media
Imports Ionic.Zip
Imports NoFlickerControls
Imports AndroidLib
Imports AndroidLib.ADB
Imports System.Threading.Thread

Partial Public Class Factory
    Inherits System.Windows.Forms.Form

#Region "Controls"
    ''' <summary>
    ''' WithEvents lets Handles clauses bind this checkbox's events.
    ''' </summary>
    Friend WithEvents chbSelect_Favorites As System.Windows.Forms.CheckBox
#End Region

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Factory))
        Me.cmsMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BootAnimationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FlashToPhoneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExploreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewFavoritesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HowToUseBootAnimationFactoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadTheThreadOnXDADevelopersForumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewChangelogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New NoFlickerControls.NoFlickerPanel()
        Me.picMenu = New System.Windows.Forms.PictureBox()
        Me.Player = New AxWMPLib.AxWindowsMediaPlayer()
        Me.picCommand_1 = New System.Windows.Forms.PictureBox()
        Me.picCommand_2 = New System.Windows.Forms.PictureBox()
        Me.picCommand_3 = New System.Windows.Forms.PictureBox()
        Me.picMain = New System.Windows.Forms.PictureBox()
        Me.tbcTabs = New System.Windows.Forms.TabControl()
        Me.tpgMain = New NoFlickerControls.NoFlickerTabPage(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel2 = New NoFlickerControls.NoFlickerPanel()
        Me.btnCreateNew = New System.Windows.Forms.Button()
        Me.btnPreviewNew = New System.Windows.Forms.Button()
        Me.btnFlashToPhone_Main = New System.Windows.Forms.Button()
        Me.btnViewFavorites = New System.Windows.Forms.Button()
        Me.tpgPreview = New NoFlickerControls.NoFlickerTabPage(Me.components)
        Me.btnExportAsGIF = New System.Windows.Forms.Button()
        Me.cboRotateMode_pre = New System.Windows.Forms.ComboBox()
        Me.cboFlipMode_pre = New System.Windows.Forms.ComboBox()
        Me.chbRotateAnimation_pre = New System.Windows.Forms.CheckBox()
        Me.chbFlipAnimation_pre = New System.Windows.Forms.CheckBox()
        Me.btnChooseZip = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chbBootSound = New System.Windows.Forms.CheckBox()
        Me.btnChooseBootSound = New System.Windows.Forms.Button()
        Me.chbRepeat = New System.Windows.Forms.CheckBox()
        Me.chbNotRepeat = New System.Windows.Forms.CheckBox()
        Me.btnPreviewZip = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.numSpeed = New System.Windows.Forms.NumericUpDown()
        Me.chbUseDescSize = New System.Windows.Forms.CheckBox()
        Me.tpgCreate_Preview = New NoFlickerControls.NoFlickerTabPage(Me.components)
        Me.cboRotateMode = New System.Windows.Forms.ComboBox()
        Me.cboFlipMode = New System.Windows.Forms.ComboBox()
        Me.chbRotateAnimation = New System.Windows.Forms.CheckBox()
        Me.chbFlipAnimation = New System.Windows.Forms.CheckBox()
        Me.btnChooseFolder = New System.Windows.Forms.Button()
        Me.lstProperties = New System.Windows.Forms.ListBox()
        Me.btnAddLoop = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnRemoveLoop = New System.Windows.Forms.Button()
        Me.chbBootSound_Folder = New System.Windows.Forms.CheckBox()
        Me.btnChooseBootSound_Folder = New System.Windows.Forms.Button()
        Me.chbUseCustomSize = New System.Windows.Forms.CheckBox()
        Me.chbRepeat_Folder = New System.Windows.Forms.CheckBox()
        Me.chbNotRepeat_Folder = New System.Windows.Forms.CheckBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnPreview_Folder = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tpgPreviewFromPhone = New NoFlickerControls.NoFlickerTabPage(Me.components)
        Me.cboRotateMode_prePhone = New System.Windows.Forms.ComboBox()
        Me.cboFlipMode_prePhone = New System.Windows.Forms.ComboBox()
        Me.chbRotateAnimation_prePhone = New System.Windows.Forms.CheckBox()
        Me.chbFlipAnimation_prePhone = New System.Windows.Forms.CheckBox()
        Me.chbGetSound = New System.Windows.Forms.CheckBox()
        Me.chbWaitForDevice_P = New System.Windows.Forms.CheckBox()
        Me.btnGetAnimation = New System.Windows.Forms.Button()
        Me.btnPreviewFromPhone = New System.Windows.Forms.Button()
        Me.txtGetOutput = New System.Windows.Forms.TextBox()
        Me.NoFlickerPanel1 = New NoFlickerControls.NoFlickerPanel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboSoundName_P = New System.Windows.Forms.ComboBox()
        Me.cboSoundFolder_P = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cboBootName = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboPhoneDir = New System.Windows.Forms.ComboBox()
        Me.tpgFavorites = New NoFlickerControls.NoFlickerTabPage(Me.components)
        Me.lvwFavorites = New System.Windows.Forms.ListView()
        Me.hdrFileName = New System.Windows.Forms.ColumnHeader()
        Me.hdrFilePath = New System.Windows.Forms.ColumnHeader()
        Me.hdrDateAdded = New System.Windows.Forms.ColumnHeader()
        Me.tpgFlashToPhone = New NoFlickerControls.NoFlickerTabPage(Me.components)
        Me.chbReboot = New System.Windows.Forms.CheckBox()
        Me.chbWaitForDevice = New System.Windows.Forms.CheckBox()
        Me.btnFlash = New System.Windows.Forms.Button()
        Me.Panel3 = New NoFlickerControls.NoFlickerPanel()
        Me.cboSoundName = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cboSoundFolder = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnChooseSoundToFlash = New System.Windows.Forms.Button()
        Me.btnChooseToFlash = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboFolder = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboName = New System.Windows.Forms.ComboBox()
        Me.txtOutput = New System.Windows.Forms.TextBox()
        Me.cmsMenu.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.picMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Player, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCommand_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCommand_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCommand_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbcTabs.SuspendLayout()
        Me.tpgMain.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.tpgPreview.SuspendLayout()
        CType(Me.numSpeed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgCreate_Preview.SuspendLayout()
        Me.tpgPreviewFromPhone.SuspendLayout()
        Me.NoFlickerPanel1.SuspendLayout()
        Me.tpgFavorites.SuspendLayout()
        Me.tpgFlashToPhone.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmsMenu
        '
        Me.cmsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BootAnimationToolStripMenuItem, Me.ToolStripSeparator1, Me.SettingsToolStripMenuItem, Me.ToolStripSeparator3, Me.HelpToolStripMenuItem, Me.ToolStripSeparator2, Me.ExitToolStripMenuItem})
        Me.cmsMenu.Name = "cmsMenu"
        Me.cmsMenu.Size = New System.Drawing.Size(157, 110)
        '
        'BootAnimationToolStripMenuItem
        '
        Me.BootAnimationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.PreviewToolStripMenuItem, Me.FlashToPhoneToolStripMenuItem, Me.ExploreToolStripMenuItem, Me.ViewFavoritesToolStripMenuItem})
        Me.BootAnimationToolStripMenuItem.Image = My.Resources.video_16
        Me.BootAnimationToolStripMenuItem.Name = "BootAnimationToolStripMenuItem"
        Me.BootAnimationToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.BootAnimationToolStripMenuItem.Text = "Boot animation"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Image = My.Resources.plus_small
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.NewToolStripMenuItem.Text = "New..."
        '
        'PreviewToolStripMenuItem
        '
        Me.PreviewToolStripMenuItem.Image = My.Resources.play_16
        Me.PreviewToolStripMenuItem.Name = "PreviewToolStripMenuItem"
        Me.PreviewToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.PreviewToolStripMenuItem.Text = "Preview..."
        '
        'FlashToPhoneToolStripMenuItem
        '
        Me.FlashToPhoneToolStripMenuItem.Image = My.Resources.download_16
        Me.FlashToPhoneToolStripMenuItem.Name = "FlashToPhoneToolStripMenuItem"
        Me.FlashToPhoneToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.FlashToPhoneToolStripMenuItem.Text = "Flash to phone..."
        '
        'ExploreToolStripMenuItem
        '
        Me.ExploreToolStripMenuItem.Image = My.Resources.pictures_folder_16
        Me.ExploreToolStripMenuItem.Name = "ExploreToolStripMenuItem"
        Me.ExploreToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.ExploreToolStripMenuItem.Text = "Explore..."
        '
        'ViewFavoritesToolStripMenuItem
        '
        Me.ViewFavoritesToolStripMenuItem.Image = My.Resources.favories_161
        Me.ViewFavoritesToolStripMenuItem.Name = "ViewFavoritesToolStripMenuItem"
        Me.ViewFavoritesToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.ViewFavoritesToolStripMenuItem.Text = "View favorites"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(153, 6)
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Image = My.Resources.settings_small
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(153, 6)
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HowToUseBootAnimationFactoryToolStripMenuItem, Me.AboutToolStripMenuItem, Me.ViewChangelogToolStripMenuItem})
        Me.HelpToolStripMenuItem.Image = My.Resources.help_small
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'HowToUseBootAnimationFactoryToolStripMenuItem
        '
        Me.HowToUseBootAnimationFactoryToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReadTheThreadOnXDADevelopersForumToolStripMenuItem})
        Me.HowToUseBootAnimationFactoryToolStripMenuItem.Image = My.Resources.help_small
        Me.HowToUseBootAnimationFactoryToolStripMenuItem.Name = "HowToUseBootAnimationFactoryToolStripMenuItem"
        Me.HowToUseBootAnimationFactoryToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.HowToUseBootAnimationFactoryToolStripMenuItem.Text = "How to use Boot Animation Factory"
        '
        'ReadTheThreadOnXDADevelopersForumToolStripMenuItem
        '
        Me.ReadTheThreadOnXDADevelopersForumToolStripMenuItem.Image = My.Resources.xda
        Me.ReadTheThreadOnXDADevelopersForumToolStripMenuItem.Name = "ReadTheThreadOnXDADevelopersForumToolStripMenuItem"
        Me.ReadTheThreadOnXDADevelopersForumToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.ReadTheThreadOnXDADevelopersForumToolStripMenuItem.Text = "Read the thread on XDA-Developers Forum"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = My.Resources.info_small
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ViewChangelogToolStripMenuItem
        '
        Me.ViewChangelogToolStripMenuItem.Image = My.Resources.text_small
        Me.ViewChangelogToolStripMenuItem.Name = "ViewChangelogToolStripMenuItem"
        Me.ViewChangelogToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.ViewChangelogToolStripMenuItem.Text = "View changelog"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(153, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = My.Resources.exit_small
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.picMenu)
        Me.Panel1.Controls.Add(Me.Player)
        Me.Panel1.Controls.Add(Me.picCommand_1)
        Me.Panel1.Controls.Add(Me.picCommand_2)
        Me.Panel1.Controls.Add(Me.picCommand_3)
        Me.Panel1.Controls.Add(Me.picMain)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(548, 48)
        Me.Panel1.TabIndex = 1
        '
        'picMenu
        '
        Me.picMenu.BackColor = System.Drawing.Color.Transparent
        Me.picMenu.Image = My.Resources.arrow_down_32
        Me.picMenu.Location = New System.Drawing.Point(12, 9)
        Me.picMenu.Name = "picMenu"
        Me.picMenu.Size = New System.Drawing.Size(32, 32)
        Me.picMenu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picMenu.TabIndex = 0
        Me.picMenu.TabStop = False
        '
        'Player
        '
        Me.Player.Enabled = True
        Me.Player.Location = New System.Drawing.Point(288, 12)
        Me.Player.Name = "Player"
        Me.Player.OcxState = CType(resources.GetObject("Player.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Player.Size = New System.Drawing.Size(0, 0)
        Me.Player.TabIndex = 1
        '
        'picCommand_1
        '
        Me.picCommand_1.BackColor = System.Drawing.Color.Transparent
        Me.picCommand_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picCommand_1.Location = New System.Drawing.Point(76, 9)
        Me.picCommand_1.Name = "picCommand_1"
        Me.picCommand_1.Size = New System.Drawing.Size(32, 32)
        Me.picCommand_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picCommand_1.TabIndex = 2
        Me.picCommand_1.TabStop = False
        '
        'picCommand_2
        '
        Me.picCommand_2.BackColor = System.Drawing.Color.Transparent
        Me.picCommand_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picCommand_2.Location = New System.Drawing.Point(114, 9)
        Me.picCommand_2.Name = "picCommand_2"
        Me.picCommand_2.Size = New System.Drawing.Size(32, 32)
        Me.picCommand_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picCommand_2.TabIndex = 3
        Me.picCommand_2.TabStop = False
        '
        'picCommand_3
        '
        Me.picCommand_3.BackColor = System.Drawing.Color.Transparent
        Me.picCommand_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picCommand_3.Location = New System.Drawing.Point(152, 9)
        Me.picCommand_3.Name = "picCommand_3"
        Me.picCommand_3.Size = New System.Drawing.Size(32, 32)
        Me.picCommand_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picCommand_3.TabIndex = 4
        Me.picCommand_3.TabStop = False
        '
        'picMain
        '
        Me.picMain.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.picMain.BackColor = System.Drawing.Color.Transparent
        Me.picMain.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMain.Image = My.Resources.home
        Me.picMain.Location = New System.Drawing.Point(504, 9)
        Me.picMain.Name = "picMain"
        Me.picMain.Size = New System.Drawing.Size(32, 32)
        Me.picMain.TabIndex = 5
        Me.picMain.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMain, "Return to main screen.")
        '
        'tbcTabs
        '
        Me.tbcTabs.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbcTabs.Controls.Add(Me.tpgMain)
        Me.tbcTabs.Controls.Add(Me.tpgPreview)
        Me.tbcTabs.Controls.Add(Me.tpgCreate_Preview)
        Me.tbcTabs.Controls.Add(Me.tpgPreviewFromPhone)
        Me.tbcTabs.Controls.Add(Me.tpgFavorites)
        Me.tbcTabs.Controls.Add(Me.tpgFlashToPhone)
        Me.tbcTabs.Location = New System.Drawing.Point(-4, 25)
        Me.tbcTabs.Name = "tbcTabs"
        Me.tbcTabs.SelectedIndex = 0
        Me.tbcTabs.Size = New System.Drawing.Size(556, 387)
        Me.tbcTabs.TabIndex = 0
        '
        'tpgMain
        '
        Me.tpgMain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tpgMain.Controls.Add(Me.Label1)
        Me.tpgMain.Controls.Add(Me.Label2)
        Me.tpgMain.Controls.Add(Me.Label3)
        Me.tpgMain.Controls.Add(Me.Panel2)
        Me.tpgMain.Location = New System.Drawing.Point(4, 22)
        Me.tpgMain.Name = "tpgMain"
        Me.tpgMain.Size = New System.Drawing.Size(548, 361)
        Me.tpgMain.TabIndex = 0
        Me.tpgMain.Text = "Main page"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(317, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Welcome to Boot Animation Factory!"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(148, 114)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(272, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Get started with these functions:"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label3.AutoEllipsis = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(524, 42)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Boot Animation Factory is the best solution for creating and previewing Android boot animations, and you'll find out why as soon as you use it!"
        '
        'Panel2
        '
        Me.Panel2.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.btnCreateNew)
        Me.Panel2.Controls.Add(Me.btnPreviewNew)
        Me.Panel2.Controls.Add(Me.btnFlashToPhone_Main)
        Me.Panel2.Controls.Add(Me.btnViewFavorites)
        Me.Panel2.Location = New System.Drawing.Point(16, 147)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(521, 202)
        Me.Panel2.TabIndex = 5
        '
        'btnCreateNew
        '
        Me.btnCreateNew.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnCreateNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnCreateNew.Image = My.Resources.plus
        Me.btnCreateNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCreateNew.Location = New System.Drawing.Point(3, 70)
        Me.btnCreateNew.Name = "btnCreateNew"
        Me.btnCreateNew.Size = New System.Drawing.Size(248, 129)
        Me.btnCreateNew.TabIndex = 2
        Me.btnCreateNew.Text = "Create a new boot animation"
        Me.btnCreateNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCreateNew.UseVisualStyleBackColor = True
        '
        'btnPreviewNew
        '
        Me.btnPreviewNew.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnPreviewNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPreviewNew.Image = My.Resources.play_modern_64
        Me.btnPreviewNew.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPreviewNew.Location = New System.Drawing.Point(272, 70)
        Me.btnPreviewNew.Name = "btnPreviewNew"
        Me.btnPreviewNew.Size = New System.Drawing.Size(248, 129)
        Me.btnPreviewNew.TabIndex = 3
        Me.btnPreviewNew.Text = "Preview a" & vbCrLf & "boot animation"
        Me.btnPreviewNew.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPreviewNew.UseVisualStyleBackColor = True
        '
        'btnFlashToPhone_Main
        '
        Me.btnFlashToPhone_Main.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnFlashToPhone_Main.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnFlashToPhone_Main.Image = My.Resources.download_64
        Me.btnFlashToPhone_Main.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFlashToPhone_Main.Location = New System.Drawing.Point(3, -88)
        Me.btnFlashToPhone_Main.Name = "btnFlashToPhone_Main"
        Me.btnFlashToPhone_Main.Size = New System.Drawing.Size(248, 129)
        Me.btnFlashToPhone_Main.TabIndex = 4
        Me.btnFlashToPhone_Main.Text = "Flash a boot animation" & vbCrLf & "to your phone"
        Me.btnFlashToPhone_Main.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFlashToPhone_Main.UseVisualStyleBackColor = True
        '
        'btnViewFavorites
        '
        Me.btnViewFavorites.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnViewFavorites.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnViewFavorites.Image = My.Resources.favorites_64
        Me.btnViewFavorites.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnViewFavorites.Location = New System.Drawing.Point(272, -88)
        Me.btnViewFavorites.Name = "btnViewFavorites"
        Me.btnViewFavorites.Size = New System.Drawing.Size(248, 129)
        Me.btnViewFavorites.TabIndex = 5
        Me.btnViewFavorites.Text = "View favorites"
        Me.btnViewFavorites.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnViewFavorites.UseVisualStyleBackColor = True
        '
        'tpgPreview
        '
        Me.tpgPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tpgPreview.Controls.Add(Me.btnExportAsGIF)
        Me.tpgPreview.Controls.Add(Me.cboRotateMode_pre)
        Me.tpgPreview.Controls.Add(Me.cboFlipMode_pre)
        Me.tpgPreview.Controls.Add(Me.chbRotateAnimation_pre)
        Me.tpgPreview.Controls.Add(Me.chbFlipAnimation_pre)
        Me.tpgPreview.Controls.Add(Me.btnChooseZip)
        Me.tpgPreview.Controls.Add(Me.Label4)
        Me.tpgPreview.Controls.Add(Me.chbBootSound)
        Me.tpgPreview.Controls.Add(Me.btnChooseBootSound)
        Me.tpgPreview.Controls.Add(Me.chbRepeat)
        Me.tpgPreview.Controls.Add(Me.chbNotRepeat)
        Me.tpgPreview.Controls.Add(Me.btnPreviewZip)
        Me.tpgPreview.Controls.Add(Me.Label5)
        Me.tpgPreview.Controls.Add(Me.numSpeed)
        Me.tpgPreview.Controls.Add(Me.chbUseDescSize)
        Me.tpgPreview.Location = New System.Drawing.Point(4, 22)
        Me.tpgPreview.Name = "tpgPreview"
        Me.tpgPreview.Size = New System.Drawing.Size(548, 361)
        Me.tpgPreview.TabIndex = 1
        '
        'btnExportAsGIF
        '
        Me.btnExportAsGIF.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnExportAsGIF.Enabled = False
        Me.btnExportAsGIF.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnExportAsGIF.Location = New System.Drawing.Point(281, 242)
        Me.btnExportAsGIF.Name = "btnExportAsGIF"
        Me.btnExportAsGIF.Size = New System.Drawing.Size(255, 107)
        Me.btnExportAsGIF.TabIndex = 13
        Me.btnExportAsGIF.Text = "Export as GIF animation"
        Me.btnExportAsGIF.UseVisualStyleBackColor = True
        '
        'cboRotateMode_pre
        '
        Me.cboRotateMode_pre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRotateMode_pre.Enabled = False
        Me.cboRotateMode_pre.FormattingEnabled = True
        Me.cboRotateMode_pre.Items.AddRange(New Object() {"Rotate 90 degrees CW", "Rotate 90 degrees CCW", "Rotate 180 degrees"})
        Me.cboRotateMode_pre.Location = New System.Drawing.Point(120, 199)
        Me.cboRotateMode_pre.Name = "cboRotateMode_pre"
        Me.cboRotateMode_pre.Size = New System.Drawing.Size(152, 21)
        Me.cboRotateMode_pre.TabIndex = 11
        '
        'cboFlipMode_pre
        '
        Me.cboFlipMode_pre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFlipMode_pre.Enabled = False
        Me.cboFlipMode_pre.FormattingEnabled = True
        Me.cboFlipMode_pre.Items.AddRange(New Object() {"Flip horizontal", "Flip vertical", "Flip horizontal and vertical"})
        Me.cboFlipMode_pre.Location = New System.Drawing.Point(120, 172)
        Me.cboFlipMode_pre.Name = "cboFlipMode_pre"
        Me.cboFlipMode_pre.Size = New System.Drawing.Size(152, 21)
        Me.cboFlipMode_pre.TabIndex = 9
        '
        'chbRotateAnimation_pre
        '
        Me.chbRotateAnimation_pre.AutoSize = True
        Me.chbRotateAnimation_pre.BackColor = System.Drawing.Color.Transparent
        Me.chbRotateAnimation_pre.Enabled = False
        Me.chbRotateAnimation_pre.Location = New System.Drawing.Point(15, 201)
        Me.chbRotateAnimation_pre.Name = "chbRotateAnimation_pre"
        Me.chbRotateAnimation_pre.Size = New System.Drawing.Size(106, 17)
        Me.chbRotateAnimation_pre.TabIndex = 10
        Me.chbRotateAnimation_pre.Text = "Rotate animation"
        Me.chbRotateAnimation_pre.UseVisualStyleBackColor = False
        '
        'chbFlipAnimation_pre
        '
        Me.chbFlipAnimation_pre.AutoSize = True
        Me.chbFlipAnimation_pre.BackColor = System.Drawing.Color.Transparent
        Me.chbFlipAnimation_pre.Enabled = False
        Me.chbFlipAnimation_pre.Location = New System.Drawing.Point(15, 174)
        Me.chbFlipAnimation_pre.Name = "chbFlipAnimation_pre"
        Me.chbFlipAnimation_pre.Size = New System.Drawing.Size(90, 17)
        Me.chbFlipAnimation_pre.TabIndex = 8
        Me.chbFlipAnimation_pre.Text = "Flip animation"
        Me.chbFlipAnimation_pre.UseVisualStyleBackColor = False
        '
        'btnChooseZip
        '
        Me.btnChooseZip.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.btnChooseZip.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnChooseZip.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnChooseZip.Location = New System.Drawing.Point(12, 16)
        Me.btnChooseZip.Name = "btnChooseZip"
        Me.btnChooseZip.Size = New System.Drawing.Size(166, 87)
        Me.btnChooseZip.TabIndex = 1
        Me.btnChooseZip.Text = "Choose boot animation"
        Me.btnChooseZip.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(342, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(155, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "When the boot animation ends:"
        '
        'chbBootSound
        '
        Me.chbBootSound.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.chbBootSound.AutoSize = True
        Me.chbBootSound.BackColor = System.Drawing.Color.Transparent
        Me.chbBootSound.Enabled = False
        Me.chbBootSound.Location = New System.Drawing.Point(184, 32)
        Me.chbBootSound.Name = "chbBootSound"
        Me.chbBootSound.Size = New System.Drawing.Size(80, 17)
        Me.chbBootSound.TabIndex = 2
        Me.chbBootSound.Text = "Boot sound"
        Me.chbBootSound.UseVisualStyleBackColor = False
        '
        'btnChooseBootSound
        '
        Me.btnChooseBootSound.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnChooseBootSound.Enabled = False
        Me.btnChooseBootSound.Location = New System.Drawing.Point(184, 55)
        Me.btnChooseBootSound.Name = "btnChooseBootSound"
        Me.btnChooseBootSound.Size = New System.Drawing.Size(134, 48)
        Me.btnChooseBootSound.TabIndex = 3
        Me.btnChooseBootSound.Text = "Choose boot sound"
        Me.btnChooseBootSound.UseVisualStyleBackColor = True
        '
        'chbRepeat
        '
        Me.chbRepeat.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.chbRepeat.AutoSize = True
        Me.chbRepeat.BackColor = System.Drawing.Color.Transparent
        Me.chbRepeat.Enabled = False
        Me.chbRepeat.Location = New System.Drawing.Point(345, 55)
        Me.chbRepeat.Name = "chbRepeat"
        Me.chbRepeat.Size = New System.Drawing.Size(61, 17)
        Me.chbRepeat.TabIndex = 4
        Me.chbRepeat.Text = "Repeat"
        Me.chbRepeat.UseVisualStyleBackColor = False
        '
        'chbNotRepeat
        '
        Me.chbNotRepeat.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.chbNotRepeat.AutoSize = True
        Me.chbNotRepeat.BackColor = System.Drawing.Color.Transparent
        Me.chbNotRepeat.Checked = True
        Me.chbNotRepeat.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbNotRepeat.Enabled = False
        Me.chbNotRepeat.Location = New System.Drawing.Point(345, 74)
        Me.chbNotRepeat.Name = "chbNotRepeat"
        Me.chbNotRepeat.Size = New System.Drawing.Size(84, 17)
        Me.chbNotRepeat.TabIndex = 5
        Me.chbNotRepeat.Text = "Don't repeat"
        Me.chbNotRepeat.UseVisualStyleBackColor = False
        '
        'btnPreviewZip
        '
        Me.btnPreviewZip.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnPreviewZip.Enabled = False
        Me.btnPreviewZip.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPreviewZip.Location = New System.Drawing.Point(12, 242)
        Me.btnPreviewZip.Name = "btnPreviewZip"
        Me.btnPreviewZip.Size = New System.Drawing.Size(255, 107)
        Me.btnPreviewZip.TabIndex = 12
        Me.btnPreviewZip.Text = "Preview boot animation"
        Me.btnPreviewZip.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(12, 123)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(208, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Set a new speed (leave 0 for no changes):"
        '
        'numSpeed
        '
        Me.numSpeed.Enabled = False
        Me.numSpeed.Location = New System.Drawing.Point(220, 121)
        Me.numSpeed.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.numSpeed.Name = "numSpeed"
        Me.numSpeed.Size = New System.Drawing.Size(44, 20)
        Me.numSpeed.TabIndex = 6
        '
        'chbUseDescSize
        '
        Me.chbUseDescSize.AutoSize = True
        Me.chbUseDescSize.BackColor = System.Drawing.Color.Transparent
        Me.chbUseDescSize.Enabled = False
        Me.chbUseDescSize.Location = New System.Drawing.Point(15, 147)
        Me.chbUseDescSize.Name = "chbUseDescSize"
        Me.chbUseDescSize.Size = New System.Drawing.Size(230, 17)
        Me.chbUseDescSize.TabIndex = 7
        Me.chbUseDescSize.Text = "Use the size properties from the desc.txt file"
        Me.chbUseDescSize.UseVisualStyleBackColor = False
        '
        'tpgCreate_Preview
        '
        Me.tpgCreate_Preview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tpgCreate_Preview.Controls.Add(Me.cboRotateMode)
        Me.tpgCreate_Preview.Controls.Add(Me.cboFlipMode)
        Me.tpgCreate_Preview.Controls.Add(Me.chbRotateAnimation)
        Me.tpgCreate_Preview.Controls.Add(Me.chbFlipAnimation)
        Me.tpgCreate_Preview.Controls.Add(Me.btnChooseFolder)
        Me.tpgCreate_Preview.Controls.Add(Me.lstProperties)
        Me.tpgCreate_Preview.Controls.Add(Me.btnAddLoop)
        Me.tpgCreate_Preview.Controls.Add(Me.btnEdit)
        Me.tpgCreate_Preview.Controls.Add(Me.btnRemoveLoop)
        Me.tpgCreate_Preview.Controls.Add(Me.chbBootSound_Folder)
        Me.tpgCreate_Preview.Controls.Add(Me.btnChooseBootSound_Folder)
        Me.tpgCreate_Preview.Controls.Add(Me.chbUseCustomSize)
        Me.tpgCreate_Preview.Controls.Add(Me.chbRepeat_Folder)
        Me.tpgCreate_Preview.Controls.Add(Me.chbNotRepeat_Folder)
        Me.tpgCreate_Preview.Controls.Add(Me.btnSave)
        Me.tpgCreate_Preview.Controls.Add(Me.btnPreview_Folder)
        Me.tpgCreate_Preview.Controls.Add(Me.Label6)
        Me.tpgCreate_Preview.Location = New System.Drawing.Point(4, 22)
        Me.tpgCreate_Preview.Name = "tpgCreate_Preview"
        Me.tpgCreate_Preview.Size = New System.Drawing.Size(548, 361)
        Me.tpgCreate_Preview.TabIndex = 2
        '
        'cboRotateMode
        '
        Me.cboRotateMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRotateMode.Enabled = False
        Me.cboRotateMode.FormattingEnabled = True
        Me.cboRotateMode.Items.AddRange(New Object() {"Rotate 90 degrees CW", "Rotate 90 degrees CCW", "Rotate 180 degrees"})
        Me.cboRotateMode.Location = New System.Drawing.Point(117, 232)
        Me.cboRotateMode.Name = "cboRotateMode"
        Me.cboRotateMode.Size = New System.Drawing.Size(152, 21)
        Me.cboRotateMode.TabIndex = 13
        '
        'cboFlipMode
        '
        Me.cboFlipMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFlipMode.Enabled = False
        Me.cboFlipMode.FormattingEnabled = True
        Me.cboFlipMode.Items.AddRange(New Object() {"Flip horizontal", "Flip vertical", "Flip horizontal and vertical"})
        Me.cboFlipMode.Location = New System.Drawing.Point(117, 205)
        Me.cboFlipMode.Name = "cboFlipMode"
        Me.cboFlipMode.Size = New System.Drawing.Size(152, 21)
        Me.cboFlipMode.TabIndex = 11
        '
        'chbRotateAnimation
        '
        Me.chbRotateAnimation.AutoSize = True
        Me.chbRotateAnimation.BackColor = System.Drawing.Color.Transparent
        Me.chbRotateAnimation.Enabled = False
        Me.chbRotateAnimation.Location = New System.Drawing.Point(12, 234)
        Me.chbRotateAnimation.Name = "chbRotateAnimation"
        Me.chbRotateAnimation.Size = New System.Drawing.Size(106, 17)
        Me.chbRotateAnimation.TabIndex = 12
        Me.chbRotateAnimation.Text = "Rotate animation"
        Me.chbRotateAnimation.UseVisualStyleBackColor = False
        '
        'chbFlipAnimation
        '
        Me.chbFlipAnimation.AutoSize = True
        Me.chbFlipAnimation.BackColor = System.Drawing.Color.Transparent
        Me.chbFlipAnimation.Enabled = False
        Me.chbFlipAnimation.Location = New System.Drawing.Point(12, 207)
        Me.chbFlipAnimation.Name = "chbFlipAnimation"
        Me.chbFlipAnimation.Size = New System.Drawing.Size(90, 17)
        Me.chbFlipAnimation.TabIndex = 10
        Me.chbFlipAnimation.Text = "Flip animation"
        Me.chbFlipAnimation.UseVisualStyleBackColor = False
        '
        'btnChooseFolder
        '
        Me.btnChooseFolder.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.btnChooseFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnChooseFolder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnChooseFolder.Location = New System.Drawing.Point(12, 10)
        Me.btnChooseFolder.Name = "btnChooseFolder"
        Me.btnChooseFolder.Size = New System.Drawing.Size(257, 78)
        Me.btnChooseFolder.TabIndex = 0
        Me.btnChooseFolder.Text = "Choose folder"
        Me.btnChooseFolder.UseVisualStyleBackColor = True
        '
        'lstProperties
        '
        Me.lstProperties.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.lstProperties.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lstProperties.FormattingEnabled = True
        Me.lstProperties.IntegralHeight = False
        Me.lstProperties.Location = New System.Drawing.Point(279, 10)
        Me.lstProperties.Name = "lstProperties"
        Me.lstProperties.Size = New System.Drawing.Size(257, 192)
        Me.lstProperties.TabIndex = 1
        '
        'btnAddLoop
        '
        Me.btnAddLoop.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnAddLoop.Enabled = False
        Me.btnAddLoop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnAddLoop.Location = New System.Drawing.Point(443, 208)
        Me.btnAddLoop.Name = "btnAddLoop"
        Me.btnAddLoop.Size = New System.Drawing.Size(93, 47)
        Me.btnAddLoop.TabIndex = 4
        Me.btnAddLoop.Text = "Add a loop"
        Me.btnAddLoop.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnEdit.Enabled = False
        Me.btnEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnEdit.Location = New System.Drawing.Point(363, 210)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(74, 42)
        Me.btnEdit.TabIndex = 3
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnRemoveLoop
        '
        Me.btnRemoveLoop.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnRemoveLoop.Enabled = False
        Me.btnRemoveLoop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnRemoveLoop.Location = New System.Drawing.Point(279, 213)
        Me.btnRemoveLoop.Name = "btnRemoveLoop"
        Me.btnRemoveLoop.Size = New System.Drawing.Size(78, 37)
        Me.btnRemoveLoop.TabIndex = 2
        Me.btnRemoveLoop.Text = "Remove loop"
        Me.btnRemoveLoop.UseVisualStyleBackColor = True
        '
        'chbBootSound_Folder
        '
        Me.chbBootSound_Folder.AutoSize = True
        Me.chbBootSound_Folder.BackColor = System.Drawing.Color.Transparent
        Me.chbBootSound_Folder.Enabled = False
        Me.chbBootSound_Folder.Location = New System.Drawing.Point(12, 102)
        Me.chbBootSound_Folder.Name = "chbBootSound_Folder"
        Me.chbBootSound_Folder.Size = New System.Drawing.Size(80, 17)
        Me.chbBootSound_Folder.TabIndex = 5
        Me.chbBootSound_Folder.Text = "Boot sound"
        Me.chbBootSound_Folder.UseVisualStyleBackColor = False
        '
        'btnChooseBootSound_Folder
        '
        Me.btnChooseBootSound_Folder.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.btnChooseBootSound_Folder.Enabled = False
        Me.btnChooseBootSound_Folder.Location = New System.Drawing.Point(12, 125)
        Me.btnChooseBootSound_Folder.Name = "btnChooseBootSound_Folder"
        Me.btnChooseBootSound_Folder.Size = New System.Drawing.Size(96, 48)
        Me.btnChooseBootSound_Folder.TabIndex = 6
        Me.btnChooseBootSound_Folder.Text = "Choose boot sound"
        Me.btnChooseBootSound_Folder.UseVisualStyleBackColor = True
        '
        'chbUseCustomSize
        '
        Me.chbUseCustomSize.AutoSize = True
        Me.chbUseCustomSize.BackColor = System.Drawing.Color.Transparent
        Me.chbUseCustomSize.Enabled = False
        Me.chbUseCustomSize.Location = New System.Drawing.Point(12, 180)
        Me.chbUseCustomSize.Name = "chbUseCustomSize"
        Me.chbUseCustomSize.Size = New System.Drawing.Size(103, 17)
        Me.chbUseCustomSize.TabIndex = 7
        Me.chbUseCustomSize.Text = "Use custom size"
        Me.chbUseCustomSize.UseVisualStyleBackColor = False
        '
        'chbRepeat_Folder
        '
        Me.chbRepeat_Folder.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.chbRepeat_Folder.AutoSize = True
        Me.chbRepeat_Folder.BackColor = System.Drawing.Color.Transparent
        Me.chbRepeat_Folder.Enabled = False
        Me.chbRepeat_Folder.Location = New System.Drawing.Point(132, 128)
        Me.chbRepeat_Folder.Name = "chbRepeat_Folder"
        Me.chbRepeat_Folder.Size = New System.Drawing.Size(61, 17)
        Me.chbRepeat_Folder.TabIndex = 8
        Me.chbRepeat_Folder.Text = "Repeat"
        Me.chbRepeat_Folder.UseVisualStyleBackColor = False
        '
        'chbNotRepeat_Folder
        '
        Me.chbNotRepeat_Folder.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.chbNotRepeat_Folder.AutoSize = True
        Me.chbNotRepeat_Folder.BackColor = System.Drawing.Color.Transparent
        Me.chbNotRepeat_Folder.Checked = True
        Me.chbNotRepeat_Folder.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbNotRepeat_Folder.Enabled = False
        Me.chbNotRepeat_Folder.Location = New System.Drawing.Point(132, 147)
        Me.chbNotRepeat_Folder.Name = "chbNotRepeat_Folder"
        Me.chbNotRepeat_Folder.Size = New System.Drawing.Size(84, 17)
        Me.chbNotRepeat_Folder.TabIndex = 9
        Me.chbNotRepeat_Folder.Text = "Don't repeat"
        Me.chbNotRepeat_Folder.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnSave.Enabled = False
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(279, 261)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(257, 90)
        Me.btnSave.TabIndex = 15
        Me.btnSave.Text = "Save boot animation"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnPreview_Folder
        '
        Me.btnPreview_Folder.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnPreview_Folder.Enabled = False
        Me.btnPreview_Folder.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPreview_Folder.Location = New System.Drawing.Point(12, 261)
        Me.btnPreview_Folder.Name = "btnPreview_Folder"
        Me.btnPreview_Folder.Size = New System.Drawing.Size(257, 90)
        Me.btnPreview_Folder.TabIndex = 14
        Me.btnPreview_Folder.Text = "Preview boot animation"
        Me.btnPreview_Folder.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(114, 106)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(155, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "When the boot animation ends:"
        '
        'tpgPreviewFromPhone
        '
        Me.tpgPreviewFromPhone.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tpgPreviewFromPhone.Controls.Add(Me.cboRotateMode_prePhone)
        Me.tpgPreviewFromPhone.Controls.Add(Me.cboFlipMode_prePhone)
        Me.tpgPreviewFromPhone.Controls.Add(Me.chbRotateAnimation_prePhone)
        Me.tpgPreviewFromPhone.Controls.Add(Me.chbFlipAnimation_prePhone)
        Me.tpgPreviewFromPhone.Controls.Add(Me.chbGetSound)
        Me.tpgPreviewFromPhone.Controls.Add(Me.chbWaitForDevice_P)
        Me.tpgPreviewFromPhone.Controls.Add(Me.btnGetAnimation)
        Me.tpgPreviewFromPhone.Controls.Add(Me.btnPreviewFromPhone)
        Me.tpgPreviewFromPhone.Controls.Add(Me.txtGetOutput)
        Me.tpgPreviewFromPhone.Controls.Add(Me.NoFlickerPanel1)
        Me.tpgPreviewFromPhone.Location = New System.Drawing.Point(4, 22)
        Me.tpgPreviewFromPhone.Name = "tpgPreviewFromPhone"
        Me.tpgPreviewFromPhone.Size = New System.Drawing.Size(548, 361)
        Me.tpgPreviewFromPhone.TabIndex = 3
        '
        'cboRotateMode_prePhone
        '
        Me.cboRotateMode_prePhone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRotateMode_prePhone.Enabled = False
        Me.cboRotateMode_prePhone.FormattingEnabled = True
        Me.cboRotateMode_prePhone.Items.AddRange(New Object() {"Rotate 90 degrees CW", "Rotate 90 degrees CCW", "Rotate 180 degrees"})
        Me.cboRotateMode_prePhone.Location = New System.Drawing.Point(117, 252)
        Me.cboRotateMode_prePhone.Name = "cboRotateMode_prePhone"
        Me.cboRotateMode_prePhone.Size = New System.Drawing.Size(152, 21)
        Me.cboRotateMode_prePhone.TabIndex = 8
        '
        'cboFlipMode_prePhone
        '
        Me.cboFlipMode_prePhone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFlipMode_prePhone.Enabled = False
        Me.cboFlipMode_prePhone.FormattingEnabled = True
        Me.cboFlipMode_prePhone.Items.AddRange(New Object() {"Flip horizontal", "Flip vertical", "Flip horizontal and vertical"})
        Me.cboFlipMode_prePhone.Location = New System.Drawing.Point(117, 225)
        Me.cboFlipMode_prePhone.Name = "cboFlipMode_prePhone"
        Me.cboFlipMode_prePhone.Size = New System.Drawing.Size(152, 21)
        Me.cboFlipMode_prePhone.TabIndex = 6
        '
        'chbRotateAnimation_prePhone
        '
        Me.chbRotateAnimation_prePhone.AutoSize = True
        Me.chbRotateAnimation_prePhone.BackColor = System.Drawing.Color.Transparent
        Me.chbRotateAnimation_prePhone.Enabled = False
        Me.chbRotateAnimation_prePhone.Location = New System.Drawing.Point(12, 254)
        Me.chbRotateAnimation_prePhone.Name = "chbRotateAnimation_prePhone"
        Me.chbRotateAnimation_prePhone.Size = New System.Drawing.Size(106, 17)
        Me.chbRotateAnimation_prePhone.TabIndex = 7
        Me.chbRotateAnimation_prePhone.Text = "Rotate animation"
        Me.chbRotateAnimation_prePhone.UseVisualStyleBackColor = False
        '
        'chbFlipAnimation_prePhone
        '
        Me.chbFlipAnimation_prePhone.AutoSize = True
        Me.chbFlipAnimation_prePhone.BackColor = System.Drawing.Color.Transparent
        Me.chbFlipAnimation_prePhone.Enabled = False
        Me.chbFlipAnimation_prePhone.Location = New System.Drawing.Point(12, 227)
        Me.chbFlipAnimation_prePhone.Name = "chbFlipAnimation_prePhone"
        Me.chbFlipAnimation_prePhone.Size = New System.Drawing.Size(90, 17)
        Me.chbFlipAnimation_prePhone.TabIndex = 5
        Me.chbFlipAnimation_prePhone.Text = "Flip animation"
        Me.chbFlipAnimation_prePhone.UseVisualStyleBackColor = False
        '
        'chbGetSound
        '
        Me.chbGetSound.AutoSize = True
        Me.chbGetSound.BackColor = System.Drawing.Color.Transparent
        Me.chbGetSound.Location = New System.Drawing.Point(12, 178)
        Me.chbGetSound.Name = "chbGetSound"
        Me.chbGetSound.Size = New System.Drawing.Size(99, 17)
        Me.chbGetSound.TabIndex = 3
        Me.chbGetSound.Text = "Get boot sound"
        Me.chbGetSound.UseVisualStyleBackColor = False
        '
        'chbWaitForDevice_P
        '
        Me.chbWaitForDevice_P.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.chbWaitForDevice_P.AutoSize = True
        Me.chbWaitForDevice_P.BackColor = System.Drawing.Color.Transparent
        Me.chbWaitForDevice_P.Location = New System.Drawing.Point(12, 155)
        Me.chbWaitForDevice_P.Name = "chbWaitForDevice_P"
        Me.chbWaitForDevice_P.Size = New System.Drawing.Size(98, 17)
        Me.chbWaitForDevice_P.TabIndex = 2
        Me.chbWaitForDevice_P.Text = "Wait for device"
        Me.chbWaitForDevice_P.UseVisualStyleBackColor = False
        '
        'btnGetAnimation
        '
        Me.btnGetAnimation.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.btnGetAnimation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnGetAnimation.Location = New System.Drawing.Point(138, 150)
        Me.btnGetAnimation.Name = "btnGetAnimation"
        Me.btnGetAnimation.Size = New System.Drawing.Size(129, 61)
        Me.btnGetAnimation.TabIndex = 4
        Me.btnGetAnimation.Text = "Get animation && sound"
        Me.btnGetAnimation.UseVisualStyleBackColor = True
        '
        'btnPreviewFromPhone
        '
        Me.btnPreviewFromPhone.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.btnPreviewFromPhone.Enabled = False
        Me.btnPreviewFromPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPreviewFromPhone.Location = New System.Drawing.Point(12, 279)
        Me.btnPreviewFromPhone.Name = "btnPreviewFromPhone"
        Me.btnPreviewFromPhone.Size = New System.Drawing.Size(257, 70)
        Me.btnPreviewFromPhone.TabIndex = 9
        Me.btnPreviewFromPhone.Text = "Preview boot animation"
        Me.btnPreviewFromPhone.UseVisualStyleBackColor = True
        '
        'txtGetOutput
        '
        Me.txtGetOutput.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.txtGetOutput.Location = New System.Drawing.Point(299, 9)
        Me.txtGetOutput.Multiline = True
        Me.txtGetOutput.Name = "txtGetOutput"
        Me.txtGetOutput.ReadOnly = True
        Me.txtGetOutput.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtGetOutput.Size = New System.Drawing.Size(239, 340)
        Me.txtGetOutput.TabIndex = 0
        Me.txtGetOutput.TabStop = False
        '
        'NoFlickerPanel1
        '
        Me.NoFlickerPanel1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.NoFlickerPanel1.AutoScroll = True
        Me.NoFlickerPanel1.BackColor = System.Drawing.Color.Transparent
        Me.NoFlickerPanel1.Controls.Add(Me.Label14)
        Me.NoFlickerPanel1.Controls.Add(Me.Label13)
        Me.NoFlickerPanel1.Controls.Add(Me.cboSoundName_P)
        Me.NoFlickerPanel1.Controls.Add(Me.cboSoundFolder_P)
        Me.NoFlickerPanel1.Controls.Add(Me.Label10)
        Me.NoFlickerPanel1.Controls.Add(Me.cboBootName)
        Me.NoFlickerPanel1.Controls.Add(Me.Label9)
        Me.NoFlickerPanel1.Controls.Add(Me.cboPhoneDir)
        Me.NoFlickerPanel1.Location = New System.Drawing.Point(3, 9)
        Me.NoFlickerPanel1.Name = "NoFlickerPanel1"
        Me.NoFlickerPanel1.Size = New System.Drawing.Size(264, 135)
        Me.NoFlickerPanel1.TabIndex = 12
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(268, 59)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(255, 28)
        Me.Label14.TabIndex = 16
        Me.Label14.Text = "Select the name of the boot sound (it depends on your ROM):"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(268, 3)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(258, 29)
        Me.Label13.TabIndex = 15
        Me.Label13.Text = "Select where the boot sound is located in your device:"
        '
        'cboSoundName_P
        '
        Me.cboSoundName_P.FormattingEnabled = True
        Me.cboSoundName_P.Items.AddRange(New Object() {"android_audio.mp3", "audio.mp3"})
        Me.cboSoundName_P.Location = New System.Drawing.Point(271, 90)
        Me.cboSoundName_P.Name = "cboSoundName_P"
        Me.cboSoundName_P.Size = New System.Drawing.Size(255, 21)
        Me.cboSoundName_P.TabIndex = 3
        '
        'cboSoundFolder_P
        '
        Me.cboSoundFolder_P.FormattingEnabled = True
        Me.cboSoundFolder_P.Items.AddRange(New Object() {"/system/media/", "/system/customize/resource/"})
        Me.cboSoundFolder_P.Location = New System.Drawing.Point(271, 35)
        Me.cboSoundFolder_P.Name = "cboSoundFolder_P"
        Me.cboSoundFolder_P.Size = New System.Drawing.Size(255, 21)
        Me.cboSoundFolder_P.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(3, 3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(258, 29)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Select where the boot animation is located in your phone:"
        '
        'cboBootName
        '
        Me.cboBootName.FormattingEnabled = True
        Me.cboBootName.Items.AddRange(New Object() {"bootanimation.zip", "sanim.zip"})
        Me.cboBootName.Location = New System.Drawing.Point(6, 90)
        Me.cboBootName.Name = "cboBootName"
        Me.cboBootName.Size = New System.Drawing.Size(255, 21)
        Me.cboBootName.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(3, 59)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(258, 28)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Select the name of the boot animation (it depends on your ROM):"
        '
        'cboPhoneDir
        '
        Me.cboPhoneDir.FormattingEnabled = True
        Me.cboPhoneDir.Items.AddRange(New Object() {"/system/media/", "/data/local/", "/system/customize/resource/"})
        Me.cboPhoneDir.Location = New System.Drawing.Point(6, 35)
        Me.cboPhoneDir.Name = "cboPhoneDir"
        Me.cboPhoneDir.Size = New System.Drawing.Size(255, 21)
        Me.cboPhoneDir.TabIndex = 0
        '
        'tpgFavorites
        '
        Me.tpgFavorites.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tpgFavorites.Controls.Add(Me.lvwFavorites)
        Me.tpgFavorites.Location = New System.Drawing.Point(4, 22)
        Me.tpgFavorites.Name = "tpgFavorites"
        Me.tpgFavorites.Size = New System.Drawing.Size(548, 361)
        Me.tpgFavorites.TabIndex = 4
        '
        'lvwFavorites
        '
        Me.lvwFavorites.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.lvwFavorites.BackColor = System.Drawing.Color.White
        Me.lvwFavorites.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.hdrFileName, Me.hdrFilePath, Me.hdrDateAdded})
        Me.lvwFavorites.ForeColor = System.Drawing.Color.Black
        Me.lvwFavorites.Location = New System.Drawing.Point(0, 0)
        Me.lvwFavorites.MultiSelect = False
        Me.lvwFavorites.Name = "lvwFavorites"
        Me.lvwFavorites.Size = New System.Drawing.Size(896, 498)
        Me.lvwFavorites.TabIndex = 0
        Me.lvwFavorites.UseCompatibleStateImageBehavior = False
        Me.lvwFavorites.View = System.Windows.Forms.View.Details
        '
        'hdrFileName
        '
        Me.hdrFileName.Text = "Name"
        Me.hdrFileName.Width = 136
        '
        'hdrFilePath
        '
        Me.hdrFilePath.Tag = ""
        Me.hdrFilePath.Text = "File Path"
        Me.hdrFilePath.Width = 279
        '
        'hdrDateAdded
        '
        Me.hdrDateAdded.Text = "Date Added"
        Me.hdrDateAdded.Width = 105
        '
        'tpgFlashToPhone
        '
        Me.tpgFlashToPhone.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tpgFlashToPhone.Controls.Add(Me.chbReboot)
        Me.tpgFlashToPhone.Controls.Add(Me.chbWaitForDevice)
        Me.tpgFlashToPhone.Controls.Add(Me.btnFlash)
        Me.tpgFlashToPhone.Controls.Add(Me.Panel3)
        Me.tpgFlashToPhone.Controls.Add(Me.txtOutput)
        Me.tpgFlashToPhone.Location = New System.Drawing.Point(4, 22)
        Me.tpgFlashToPhone.Name = "tpgFlashToPhone"
        Me.tpgFlashToPhone.Size = New System.Drawing.Size(548, 361)
        Me.tpgFlashToPhone.TabIndex = 5
        '
        'chbReboot
        '
        Me.chbReboot.AutoSize = True
        Me.chbReboot.BackColor = System.Drawing.Color.Transparent
        Me.chbReboot.Enabled = False
        Me.chbReboot.Location = New System.Drawing.Point(12, 237)
        Me.chbReboot.Name = "chbReboot"
        Me.chbReboot.Size = New System.Drawing.Size(110, 17)
        Me.chbReboot.TabIndex = 6
        Me.chbReboot.Text = "Reboot after flash"
        Me.chbReboot.UseVisualStyleBackColor = False
        '
        'chbWaitForDevice
        '
        Me.chbWaitForDevice.AutoSize = True
        Me.chbWaitForDevice.BackColor = System.Drawing.Color.Transparent
        Me.chbWaitForDevice.Enabled = False
        Me.chbWaitForDevice.Location = New System.Drawing.Point(12, 218)
        Me.chbWaitForDevice.Name = "chbWaitForDevice"
        Me.chbWaitForDevice.Size = New System.Drawing.Size(98, 17)
        Me.chbWaitForDevice.TabIndex = 5
        Me.chbWaitForDevice.Text = "Wait for device"
        Me.chbWaitForDevice.UseVisualStyleBackColor = False
        '
        'btnFlash
        '
        Me.btnFlash.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.btnFlash.Enabled = False
        Me.btnFlash.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnFlash.Location = New System.Drawing.Point(12, 260)
        Me.btnFlash.Name = "btnFlash"
        Me.btnFlash.Size = New System.Drawing.Size(255, 89)
        Me.btnFlash.TabIndex = 7
        Me.btnFlash.Text = "Flash to phone"
        Me.btnFlash.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Panel3.AutoScroll = True
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.cboSoundName)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.cboSoundFolder)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.btnChooseSoundToFlash)
        Me.Panel3.Controls.Add(Me.btnChooseToFlash)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.cboFolder)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.cboName)
        Me.Panel3.Location = New System.Drawing.Point(12, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(255, 182)
        Me.Panel3.TabIndex = 8
        '
        'cboSoundName
        '
        Me.cboSoundName.Enabled = False
        Me.cboSoundName.FormattingEnabled = True
        Me.cboSoundName.Items.AddRange(New Object() {"android_audio.mp3"})
        Me.cboSoundName.Location = New System.Drawing.Point(259, 140)
        Me.cboSoundName.Name = "cboSoundName"
        Me.cboSoundName.Size = New System.Drawing.Size(250, 21)
        Me.cboSoundName.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(256, 109)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(253, 28)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "Select the name for your boot sound (it depends on your ROM):"
        '
        'cboSoundFolder
        '
        Me.cboSoundFolder.Enabled = False
        Me.cboSoundFolder.FormattingEnabled = True
        Me.cboSoundFolder.Items.AddRange(New Object() {"/system/media/", "/system/customize/resource/"})
        Me.cboSoundFolder.Location = New System.Drawing.Point(259, 85)
        Me.cboSoundFolder.Name = "cboSoundFolder"
        Me.cboSoundFolder.Size = New System.Drawing.Size(250, 21)
        Me.cboSoundFolder.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(256, 69)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(237, 13)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "Select where your boot sound should be flashed:"
        '
        'btnChooseSoundToFlash
        '
        Me.btnChooseSoundToFlash.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnChooseSoundToFlash.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnChooseSoundToFlash.Location = New System.Drawing.Point(259, 3)
        Me.btnChooseSoundToFlash.Name = "btnChooseSoundToFlash"
        Me.btnChooseSoundToFlash.Size = New System.Drawing.Size(250, 62)
        Me.btnChooseSoundToFlash.TabIndex = 6
        Me.btnChooseSoundToFlash.Text = "Choose boot sound"
        Me.btnChooseSoundToFlash.UseVisualStyleBackColor = True
        '
        'btnChooseToFlash
        '
        Me.btnChooseToFlash.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnChooseToFlash.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnChooseToFlash.Location = New System.Drawing.Point(3, 3)
        Me.btnChooseToFlash.Name = "btnChooseToFlash"
        Me.btnChooseToFlash.Size = New System.Drawing.Size(250, 63)
        Me.btnChooseToFlash.TabIndex = 0
        Me.btnChooseToFlash.Text = "Choose boot animation"
        Me.btnChooseToFlash.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(0, 69)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(253, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Select where your boot animation should be flashed:"
        '
        'cboFolder
        '
        Me.cboFolder.Enabled = False
        Me.cboFolder.FormattingEnabled = True
        Me.cboFolder.Items.AddRange(New Object() {"/system/media/", "/data/local/", "/system/customize/resource/"})
        Me.cboFolder.Location = New System.Drawing.Point(3, 85)
        Me.cboFolder.Name = "cboFolder"
        Me.cboFolder.Size = New System.Drawing.Size(250, 21)
        Me.cboFolder.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(3, 109)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(250, 28)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Select the name for your boot animation (it depends on your ROM):"
        '
        'cboName
        '
        Me.cboName.Enabled = False
        Me.cboName.FormattingEnabled = True
        Me.cboName.Items.AddRange(New Object() {"bootanimation.zip", "sanim.zip"})
        Me.cboName.Location = New System.Drawing.Point(3, 140)
        Me.cboName.Name = "cboName"
        Me.cboName.Size = New System.Drawing.Size(250, 21)
        Me.cboName.TabIndex = 2
        '
        'txtOutput
        '
        Me.txtOutput.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.txtOutput.Location = New System.Drawing.Point(297, 7)
        Me.txtOutput.Multiline = True
        Me.txtOutput.Name = "txtOutput"
        Me.txtOutput.ReadOnly = True
        Me.txtOutput.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtOutput.Size = New System.Drawing.Size(239, 342)
        Me.txtOutput.TabIndex = 0
        Me.txtOutput.TabStop = False
        '
        'Factory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(548, 408)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.tbcTabs)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(564, 447)
        Me.Name = "Factory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Boot Animation Factory"
        Me.cmsMenu.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.picMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Player, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCommand_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCommand_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCommand_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbcTabs.ResumeLayout(False)
        Me.tpgMain.ResumeLayout(False)
        Me.tpgMain.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.tpgPreview.ResumeLayout(False)
        Me.tpgPreview.PerformLayout()
        CType(Me.numSpeed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgCreate_Preview.ResumeLayout(False)
        Me.tpgCreate_Preview.PerformLayout()
        Me.tpgPreviewFromPhone.ResumeLayout(False)
        Me.tpgPreviewFromPhone.PerformLayout()
        Me.NoFlickerPanel1.ResumeLayout(False)
        Me.tpgFavorites.ResumeLayout(False)
        Me.tpgFlashToPhone.ResumeLayout(False)
        Me.tpgFlashToPhone.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
