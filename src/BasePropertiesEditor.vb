''' <summary>
''' Fills three numeric inputs from the shared BaseProperties size and speed when the form loads,
''' and exposes their current values as read-only Integer properties, converting each Decimal Value
''' implicitly.
''' </summary>
Public Class BasePropertiesEditor

    Private Sub BasePropertiesEditor_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        numWidth.Value = BaseProperties.size.Width
        numHeight.Value = BaseProperties.size.Height
        numSpeed.Value = BaseProperties.speed

    End Sub

    Public ReadOnly Property propWidth As Integer
        Get
            Return numWidth.Value
        End Get
    End Property

    Public ReadOnly Property propHeight As Integer
        Get
            Return numHeight.Value
        End Get
    End Property

    Public ReadOnly Property propSpeed As Integer
        Get
            Return numSpeed.Value
        End Get
    End Property
End Class
