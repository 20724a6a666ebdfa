<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BootAnimationExplorer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BootAnimationExplorer))
        Me.trvRoot = New System.Windows.Forms.TreeView()
        Me.imlTreeImages = New System.Windows.Forms.ImageList(Me.components)
        Me.txtDesc = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picFrame = New System.Windows.Forms.PictureBox()
        Me.cmsFrame = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SaveFrameAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsDesc = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SaveDesctxtFileAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1.SuspendLayout()
        CType(Me.picFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsFrame.SuspendLayout()
        Me.cmsDesc.SuspendLayout()
        Me.SuspendLayout()
        '
        'trvRoot
        '
        Me.trvRoot.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.trvRoot.Dock = System.Windows.Forms.DockStyle.Left
        Me.trvRoot.ImageIndex = 0
        Me.trvRoot.ImageList = Me.imlTreeImages
        Me.trvRoot.Location = New System.Drawing.Point(0, 0)
        Me.trvRoot.Name = "trvRoot"
        Me.trvRoot.SelectedImageIndex = 0
        Me.trvRoot.Size = New System.Drawing.Size(180, 331)
        Me.trvRoot.TabIndex = 0
        '
        'imlTreeImages
        '
        Me.imlTreeImages.ImageStream = CType(resources.GetObject("imlTreeImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlTreeImages.TransparentColor = System.Drawing.Color.Transparent
        Me.imlTreeImages.Images.SetKeyName(0, "folder_16.png")
        Me.imlTreeImages.Images.SetKeyName(1, "image_16.png")
        Me.imlTreeImages.Images.SetKeyName(2, "text_small.png")
        '
        'txtDesc
        '
        Me.txtDesc.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDesc.Location = New System.Drawing.Point(451, 0)
        Me.txtDesc.Multiline = True
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.ReadOnly = True
        Me.txtDesc.Size = New System.Drawing.Size(115, 331)
        Me.txtDesc.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Controls.Add(Me.picFrame)
        Me.Panel1.Location = New System.Drawing.Point(179, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(272, 331)
        Me.Panel1.TabIndex = 3
        '
        'picFrame
        '
        Me.picFrame.BackColor = System.Drawing.Color.Black
        Me.picFrame.Location = New System.Drawing.Point(0, 0)
        Me.picFrame.Name = "picFrame"
        Me.picFrame.Size = New System.Drawing.Size(210, 257)
        Me.picFrame.TabIndex = 1
        Me.picFrame.TabStop = False
        '
        'cmsFrame
        '
        Me.cmsFrame.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveFrameAsToolStripMenuItem})
        Me.cmsFrame.Name = "ContextMenuStrip1"
        Me.cmsFrame.Size = New System.Drawing.Size(156, 26)
        '
        'SaveFrameAsToolStripMenuItem
        '
        Me.SaveFrameAsToolStripMenuItem.Image = My.Resources.Resources.save
        Me.SaveFrameAsToolStripMenuItem.Name = "SaveFrameAsToolStripMenuItem"
        Me.SaveFrameAsToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.SaveFrameAsToolStripMenuItem.Text = "Save frame as..."
        '
        'cmsDesc
        '
        Me.cmsDesc.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveDesctxtFileAsToolStripMenuItem})
        Me.cmsDesc.Name = "cmsDesc"
        Me.cmsDesc.Size = New System.Drawing.Size(184, 26)
        '
        'SaveDesctxtFileAsToolStripMenuItem
        '
        Me.SaveDesctxtFileAsToolStripMenuItem.Image = My.Resources.Resources.save
        Me.SaveDesctxtFileAsToolStripMenuItem.Name = "SaveDesctxtFileAsToolStripMenuItem"
        Me.SaveDesctxtFileAsToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.SaveDesctxtFileAsToolStripMenuItem.Text = "Save desc.txt file as..."
        '
        'BootAnimationExplorer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(566, 331)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtDesc)
        Me.Controls.Add(Me.trvRoot)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "BootAnimationExplorer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Explore"
        Me.Panel1.ResumeLayout(False)
        CType(Me.picFrame, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsFrame.ResumeLayout(False)
        Me.cmsDesc.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents trvRoot As System.Windows.Forms.TreeView
    Friend WithEvents picFrame As System.Windows.Forms.PictureBox
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents imlTreeImages As System.Windows.Forms.ImageList
    Friend WithEvents cmsFrame As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SaveFrameAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsDesc As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SaveDesctxtFileAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
