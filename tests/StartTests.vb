''' <summary>
''' Creates the main form the way the program's start does.
''' </summary>
Friend Class StartProbe
    Inherits Global.Boot_Animation_Factory.My.MyApplication

    ''' <summary>
    ''' OnCreateMainForm is the application framework's protected hook that sets MainForm; calling
    ''' it directly yields the form without starting a message loop.
    ''' </summary>
    Public Function CreateMainForm() As Form
        OnCreateMainForm()
        Return MainForm
    End Function
End Class

<Collection("UI")>
Public Class StartTests
    <Fact>
    Public Sub TheStartCreatesShowsAndLoadsFactory()
        Ui.Run(
            Sub()
                Dim form As Form = New StartProbe().CreateMainForm()
                Assert.IsType(Of Factory)(form)
                ' The start reuses the My.Forms default Factory instance, the same form that
                ' Ui.Main returns.
                Assert.Same(Ui.Main, form)
                Assert.True(form.Visible)
                ' Ui points AppDataPath at a temporary folder, which loading the form populates.
                Assert.True(Directory.Exists(Path.Combine(Factory.AppDataPath, "Boot Animation Factory")))
            End Sub)
    End Sub
End Class
