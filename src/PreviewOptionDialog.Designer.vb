<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PreviewOptionDialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PreviewOptionDialog))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.rdbPhone = New System.Windows.Forms.RadioButton()
        Me.rdbFolder = New System.Windows.Forms.RadioButton()
        Me.rdbZip = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Boot animation source:"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(255, 233)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(85, 45)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(174, 238)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 35)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'rdbPhone
        '
        Me.rdbPhone.Image = Global.Boot_Animation_Factory.My.Resources.Resources.htc_evo_3d_gsm
        Me.rdbPhone.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rdbPhone.Location = New System.Drawing.Point(27, 178)
        Me.rdbPhone.Name = "rdbPhone"
        Me.rdbPhone.Size = New System.Drawing.Size(148, 54)
        Me.rdbPhone.TabIndex = 5
        Me.rdbPhone.TabStop = True
        Me.rdbPhone.Text = "Device"
        Me.rdbPhone.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdbPhone.UseVisualStyleBackColor = True
        '
        'rdbFolder
        '
        Me.rdbFolder.AutoEllipsis = True
        Me.rdbFolder.Image = Global.Boot_Animation_Factory.My.Resources.Resources.folder
        Me.rdbFolder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rdbFolder.Location = New System.Drawing.Point(27, 108)
        Me.rdbFolder.Name = "rdbFolder"
        Me.rdbFolder.Size = New System.Drawing.Size(105, 64)
        Me.rdbFolder.TabIndex = 2
        Me.rdbFolder.Text = "Folders"
        Me.rdbFolder.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdbFolder.UseVisualStyleBackColor = True
        '
        'rdbZip
        '
        Me.rdbZip.AutoEllipsis = True
        Me.rdbZip.Checked = True
        Me.rdbZip.Image = Global.Boot_Animation_Factory.My.Resources.Resources.archive
        Me.rdbZip.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rdbZip.Location = New System.Drawing.Point(27, 38)
        Me.rdbZip.Name = "rdbZip"
        Me.rdbZip.Size = New System.Drawing.Size(312, 64)
        Me.rdbZip.TabIndex = 1
        Me.rdbZip.TabStop = True
        Me.rdbZip.Text = ".zip file (must be an actual boot animation)"
        Me.rdbZip.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdbZip.UseVisualStyleBackColor = True
        '
        'PreviewOptionDialog
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(351, 290)
        Me.Controls.Add(Me.rdbPhone)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.rdbFolder)
        Me.Controls.Add(Me.rdbZip)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "PreviewOptionDialog"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select preview source"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rdbZip As System.Windows.Forms.RadioButton
    Friend WithEvents rdbFolder As System.Windows.Forms.RadioButton
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents rdbPhone As System.Windows.Forms.RadioButton
End Class
