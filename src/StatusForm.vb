Public Class StatusForm

    ''' <summary>
    ''' The step that is being carried out.
    ''' </summary>
    Public Property Status As String
        Get
            Return lblStatus.Text
        End Get
        Set(ByVal value As String)
            lblStatus.Text = value
        End Set
    End Property
End Class
