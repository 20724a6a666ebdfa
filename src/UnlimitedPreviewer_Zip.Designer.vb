<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UnlimitedPreviewer_Zip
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UnlimitedPreviewer_Zip))
        Me.ShowImage = New System.Windows.Forms.Timer(Me.components)
        Me.pnlInfo = New System.Windows.Forms.Panel
        Me.lblSpeed = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblFrameSize = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblLoopDelay = New System.Windows.Forms.Label
        Me.lblCurrentLoop = New System.Windows.Forms.Label
        Me.lblNumberOfLoops = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.pgbPartProgress = New Boot_Animation_Factory.SmoothProgressBar
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblCurrentFrame = New System.Windows.Forms.Label
        Me.lblCurrentPart = New System.Windows.Forms.Label
        Me.lblTotalFrames = New System.Windows.Forms.Label
        Me.lblTotalParts = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.pnlExtendedCommands = New System.Windows.Forms.Panel
        Me.btnReplay = New System.Windows.Forms.Button
        Me.btnPause = New System.Windows.Forms.Button
        Me.btnSpeedUp = New System.Windows.Forms.Button
        Me.btnSpeedDown = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlInfo.SuspendLayout()
        Me.pnlExtendedCommands.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ShowImage
        '
        '
        'pnlInfo
        '
        Me.pnlInfo.BackColor = System.Drawing.SystemColors.Control
        Me.pnlInfo.Controls.Add(Me.lblSpeed)
        Me.pnlInfo.Controls.Add(Me.Label10)
        Me.pnlInfo.Controls.Add(Me.lblFrameSize)
        Me.pnlInfo.Controls.Add(Me.Label9)
        Me.pnlInfo.Controls.Add(Me.lblLoopDelay)
        Me.pnlInfo.Controls.Add(Me.lblCurrentLoop)
        Me.pnlInfo.Controls.Add(Me.lblNumberOfLoops)
        Me.pnlInfo.Controls.Add(Me.Label8)
        Me.pnlInfo.Controls.Add(Me.Label7)
        Me.pnlInfo.Controls.Add(Me.Label6)
        Me.pnlInfo.Controls.Add(Me.pgbPartProgress)
        Me.pnlInfo.Controls.Add(Me.Label5)
        Me.pnlInfo.Controls.Add(Me.lblCurrentFrame)
        Me.pnlInfo.Controls.Add(Me.lblCurrentPart)
        Me.pnlInfo.Controls.Add(Me.lblTotalFrames)
        Me.pnlInfo.Controls.Add(Me.lblTotalParts)
        Me.pnlInfo.Controls.Add(Me.Label4)
        Me.pnlInfo.Controls.Add(Me.Label3)
        Me.pnlInfo.Controls.Add(Me.Label2)
        Me.pnlInfo.Controls.Add(Me.Label1)
        Me.pnlInfo.Controls.Add(Me.pnlExtendedCommands)
        Me.pnlInfo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlInfo.Location = New System.Drawing.Point(0, 259)
        Me.pnlInfo.Name = "pnlInfo"
        Me.pnlInfo.Size = New System.Drawing.Size(673, 100)
        Me.pnlInfo.TabIndex = 1
        '
        'lblSpeed
        '
        Me.lblSpeed.AutoSize = True
        Me.lblSpeed.Location = New System.Drawing.Point(418, 18)
        Me.lblSpeed.Name = "lblSpeed"
        Me.lblSpeed.Size = New System.Drawing.Size(0, 13)
        Me.lblSpeed.TabIndex = 20
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(325, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 13)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Speed:"
        '
        'lblFrameSize
        '
        Me.lblFrameSize.AutoSize = True
        Me.lblFrameSize.Location = New System.Drawing.Point(418, 5)
        Me.lblFrameSize.Name = "lblFrameSize"
        Me.lblFrameSize.Size = New System.Drawing.Size(0, 13)
        Me.lblFrameSize.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(325, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Frame size:"
        '
        'lblLoopDelay
        '
        Me.lblLoopDelay.AutoSize = True
        Me.lblLoopDelay.Location = New System.Drawing.Point(252, 31)
        Me.lblLoopDelay.Name = "lblLoopDelay"
        Me.lblLoopDelay.Size = New System.Drawing.Size(0, 13)
        Me.lblLoopDelay.TabIndex = 16
        '
        'lblCurrentLoop
        '
        Me.lblCurrentLoop.AutoSize = True
        Me.lblCurrentLoop.Location = New System.Drawing.Point(252, 18)
        Me.lblCurrentLoop.Name = "lblCurrentLoop"
        Me.lblCurrentLoop.Size = New System.Drawing.Size(0, 13)
        Me.lblCurrentLoop.TabIndex = 15
        '
        'lblNumberOfLoops
        '
        Me.lblNumberOfLoops.AutoSize = True
        Me.lblNumberOfLoops.Location = New System.Drawing.Point(252, 5)
        Me.lblNumberOfLoops.Name = "lblNumberOfLoops"
        Me.lblNumberOfLoops.Size = New System.Drawing.Size(0, 13)
        Me.lblNumberOfLoops.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(159, 31)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 13)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Loop delay:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(159, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Current loop:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(159, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Number of loops:"
        '
        'pgbPartProgress
        '
        Me.pgbPartProgress.BackColor = System.Drawing.SystemColors.Control
        Me.pgbPartProgress.Location = New System.Drawing.Point(90, 65)
        Me.pgbPartProgress.Maximum = 100
        Me.pgbPartProgress.Minimum = 0
        Me.pgbPartProgress.Name = "pgbPartProgress"
        Me.pgbPartProgress.ProgressBarColor = System.Drawing.Color.LimeGreen
        Me.pgbPartProgress.Size = New System.Drawing.Size(251, 23)
        Me.pgbPartProgress.TabIndex = 10
        Me.pgbPartProgress.Value = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 70)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Part progress:"
        '
        'lblCurrentFrame
        '
        Me.lblCurrentFrame.AutoSize = True
        Me.lblCurrentFrame.Location = New System.Drawing.Point(86, 44)
        Me.lblCurrentFrame.Name = "lblCurrentFrame"
        Me.lblCurrentFrame.Size = New System.Drawing.Size(0, 13)
        Me.lblCurrentFrame.TabIndex = 7
        '
        'lblCurrentPart
        '
        Me.lblCurrentPart.AutoSize = True
        Me.lblCurrentPart.Location = New System.Drawing.Point(86, 31)
        Me.lblCurrentPart.Name = "lblCurrentPart"
        Me.lblCurrentPart.Size = New System.Drawing.Size(0, 13)
        Me.lblCurrentPart.TabIndex = 6
        '
        'lblTotalFrames
        '
        Me.lblTotalFrames.AutoSize = True
        Me.lblTotalFrames.Location = New System.Drawing.Point(86, 18)
        Me.lblTotalFrames.Name = "lblTotalFrames"
        Me.lblTotalFrames.Size = New System.Drawing.Size(0, 13)
        Me.lblTotalFrames.TabIndex = 5
        '
        'lblTotalParts
        '
        Me.lblTotalParts.AutoSize = True
        Me.lblTotalParts.Location = New System.Drawing.Point(86, 5)
        Me.lblTotalParts.Name = "lblTotalParts"
        Me.lblTotalParts.Size = New System.Drawing.Size(0, 13)
        Me.lblTotalParts.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Total frames:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Total parts:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Current frame:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Current part:"
        '
        'pnlExtendedCommands
        '
        Me.pnlExtendedCommands.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlExtendedCommands.Controls.Add(Me.btnReplay)
        Me.pnlExtendedCommands.Controls.Add(Me.btnPause)
        Me.pnlExtendedCommands.Controls.Add(Me.btnSpeedUp)
        Me.pnlExtendedCommands.Controls.Add(Me.btnSpeedDown)
        Me.pnlExtendedCommands.Location = New System.Drawing.Point(497, 39)
        Me.pnlExtendedCommands.Name = "pnlExtendedCommands"
        Me.pnlExtendedCommands.Size = New System.Drawing.Size(164, 49)
        Me.pnlExtendedCommands.TabIndex = 25
        '
        'btnReplay
        '
        Me.btnReplay.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReplay.Enabled = False
        Me.btnReplay.Image = My.Resources.Resources.replay_16
        Me.btnReplay.Location = New System.Drawing.Point(85, 0)
        Me.btnReplay.Name = "btnReplay"
        Me.btnReplay.Size = New System.Drawing.Size(79, 23)
        Me.btnReplay.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.btnReplay, "Play the boot animation again")
        Me.btnReplay.UseVisualStyleBackColor = True
        '
        'btnPause
        '
        Me.btnPause.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPause.Image = My.Resources.Resources.pause_16
        Me.btnPause.Location = New System.Drawing.Point(0, 0)
        Me.btnPause.Name = "btnPause"
        Me.btnPause.Size = New System.Drawing.Size(79, 23)
        Me.btnPause.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.btnPause, "Pause the preview")
        Me.btnPause.UseVisualStyleBackColor = True
        '
        'btnSpeedUp
        '
        Me.btnSpeedUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSpeedUp.Location = New System.Drawing.Point(85, 26)
        Me.btnSpeedUp.Name = "btnSpeedUp"
        Me.btnSpeedUp.Size = New System.Drawing.Size(79, 23)
        Me.btnSpeedUp.TabIndex = 24
        Me.btnSpeedUp.Text = ">> 2x"
        Me.ToolTip1.SetToolTip(Me.btnSpeedUp, "Speed up animation by 2x")
        Me.btnSpeedUp.UseVisualStyleBackColor = True
        '
        'btnSpeedDown
        '
        Me.btnSpeedDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSpeedDown.Location = New System.Drawing.Point(0, 26)
        Me.btnSpeedDown.Name = "btnSpeedDown"
        Me.btnSpeedDown.Size = New System.Drawing.Size(79, 23)
        Me.btnSpeedDown.TabIndex = 23
        Me.btnSpeedDown.Text = "<< 2x"
        Me.ToolTip1.SetToolTip(Me.btnSpeedDown, "Slow down animation by 2x")
        Me.btnSpeedDown.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(673, 259)
        Me.Panel2.TabIndex = 2
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(673, 259)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'UnlimitedPreviewer_Zip
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(673, 359)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnlInfo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "UnlimitedPreviewer_Zip"
        Me.ShowInTaskbar = False
        Me.Text = "Previewer"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlInfo.ResumeLayout(False)
        Me.pnlInfo.PerformLayout()
        Me.pnlExtendedCommands.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ShowImage As System.Windows.Forms.Timer
    Friend WithEvents pnlInfo As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblCurrentPart As System.Windows.Forms.Label
    Friend WithEvents lblTotalFrames As System.Windows.Forms.Label
    Friend WithEvents lblTotalParts As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCurrentFrame As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents pgbPartProgress As Boot_Animation_Factory.SmoothProgressBar
    Friend WithEvents lblLoopDelay As System.Windows.Forms.Label
    Friend WithEvents lblCurrentLoop As System.Windows.Forms.Label
    Friend WithEvents lblNumberOfLoops As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblFrameSize As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblSpeed As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnSpeedDown As System.Windows.Forms.Button
    Friend WithEvents btnSpeedUp As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnPause As System.Windows.Forms.Button
    Friend WithEvents btnReplay As System.Windows.Forms.Button
    Friend WithEvents pnlExtendedCommands As System.Windows.Forms.Panel
End Class
