''' <summary>
''' Records which of three radio buttons is selected as an integer code exposed through the
''' read-only Mode property. Each CheckedChanged handler recomputes the code with the same
''' precedence: rdbPhone checked gives 2, else rdbZip checked gives 0, else 1. Until any handler
''' fires, intMode keeps the Integer default of 0, the same as the zip code.
''' </summary>
Public Class PreviewOptionDialog

    Private intMode As Integer

    Public ReadOnly Property Mode As Integer
        Get
            Return intMode
        End Get
    End Property

 
    Private Sub rdbZip_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbZip.CheckedChanged
        If rdbPhone.Checked Then
            intMode = 2
            Exit Sub
        End If

        If rdbZip.Checked Then
            intMode = 0
        Else
            intMode = 1
        End If
    End Sub

    Private Sub rdbFolder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbFolder.CheckedChanged
        If rdbPhone.Checked Then
            intMode = 2
            Exit Sub
        End If

        If rdbZip.Checked Then
            intMode = 0
        Else
            intMode = 1
        End If
    End Sub


    Private Sub rdbPhone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbPhone.CheckedChanged
        If rdbPhone.Checked Then
            intMode = 2
            Exit Sub
        End If

        If rdbZip.Checked Then
            intMode = 0
        Else
            intMode = 1
        End If
    End Sub
End Class
