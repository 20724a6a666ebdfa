<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CreatorSourceDialog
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rdbFolder = New System.Windows.Forms.RadioButton()
        Me.rdbGIF = New System.Windows.Forms.RadioButton()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Boot animation source:"
        '
        'rdbFolder
        '
        Me.rdbFolder.Checked = True
        Me.rdbFolder.Image = Global.Boot_Animation_Factory.My.Resources.Resources.folder
        Me.rdbFolder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rdbFolder.Location = New System.Drawing.Point(15, 32)
        Me.rdbFolder.Name = "rdbFolder"
        Me.rdbFolder.Size = New System.Drawing.Size(320, 48)
        Me.rdbFolder.TabIndex = 0
        Me.rdbFolder.TabStop = True
        Me.rdbFolder.Text = "Folders (part0, part1, ... with the frames)"
        Me.rdbFolder.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rdbGIF
        '
        Me.rdbGIF.Image = Global.Boot_Animation_Factory.My.Resources.Resources.video_16
        Me.rdbGIF.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rdbGIF.Location = New System.Drawing.Point(15, 86)
        Me.rdbGIF.Name = "rdbGIF"
        Me.rdbGIF.Size = New System.Drawing.Size(320, 48)
        Me.rdbGIF.TabIndex = 1
        Me.rdbGIF.Text = "GIF animation"
        Me.rdbGIF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(179, 148)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 28)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(260, 148)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 28)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'CreatorSourceDialog
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(351, 188)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.rdbFolder)
        Me.Controls.Add(Me.rdbGIF)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "CreatorSourceDialog"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select creator source"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rdbFolder As System.Windows.Forms.RadioButton
    Friend WithEvents rdbGIF As System.Windows.Forms.RadioButton
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
