''' <summary>
''' Collects a non-empty text entry, read live from the box through Value. OK refuses an empty box
''' with a warning and keeps the dialog open, but whitespace-only text passes. Otherwise OK sets
''' DialogResult to OK before closing, and Cancel sets Cancel. Focus moves to the box on Shown.
''' </summary>
Public Class RenameDialog

    Public ReadOnly Property Value() As String
        Get
            Return txtValue.Text
        End Get
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If txtValue.Text = String.Empty Then
            MessageBox.Show("Please enter some text first.", "Boot Animation Factory", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub RenameDialog_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        txtValue.Focus()
    End Sub
End Class
