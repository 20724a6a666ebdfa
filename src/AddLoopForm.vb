' Dialog that fills a LoopItem with a part folder, a play count and a delay. On load it lists the
' folder names from Factory.lstFolders and, in edit mode, fills the controls with the selected
' loop's values. OK builds loopItem for the caller to read once DialogResult is OK.
Imports System.IO

Public Class AddLoopForm

    ''' <summary>
    ''' 0 adds a loop; 1 edits the loop selected in Factory.lstProperties, whose line is one below
    ''' its place in lstLoopCollection.
    ''' </summary>
    Public propMode As Integer = 0
    Public loopItem As LoopItem

    Private Sub AddLoopForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each folder As String In Factory.lstFolders
            cboFolder.Items.Add(New DirectoryInfo(folder).Name)
        Next
        If cboFolder.Items.Count > 0 Then cboFolder.SelectedIndex = 0

        If propMode = 1 Then
            ' Line N of lstProperties is loop N-1 in lstLoopCollection.
            Dim current As LoopItem = Factory.lstLoopCollection(Factory.lstProperties.SelectedIndex - 1)
            cboFolder.SelectedItem = current.folderName
            numLoops.Value = current.loopNumber
            numDelay.Value = current.loopDelay
            Text = "Edit loop"
        End If
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' With no folders listed nothing is selected, so OK leaves the dialog open and loopItem
        ' unset.
        If cboFolder.SelectedItem Is Nothing Then Exit Sub
        loopItem = New LoopItem
        loopItem.folderName = cboFolder.SelectedItem.ToString
        loopItem.loopNumber = CInt(numLoops.Value)
        loopItem.loopDelay = CInt(numDelay.Value)
        DialogResult = DialogResult.OK
        Close()
    End Sub
End Class
