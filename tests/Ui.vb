Imports System.Threading
Imports System.Runtime.ExceptionServices

''' <summary>
''' Runs test code on one UI thread with a message loop: the thread on which the program's main
''' form (My.Forms' default Factory) lives. Message boxes shown meanwhile are answered with the
''' button named in MessageAnswer, and their texts are kept in Messages.
''' </summary>
Public Module Ui
    Private invoker As Control
    Private ReadOnly startLock As New Object
    Public ReadOnly Messages As New List(Of String)
    Public MessageAnswer As String = "OK"
    ''' <summary>
    ''' Each other modal form that opens (a dialog) is handed to the next of these, on the UI thread.
    ''' </summary>
    Public ReadOnly Dialogs As New Queue(Of Action(Of Form))
    Private ReadOnly handled As New HashSet(Of Form)
    Private handlerFailure As Exception

    Private Sub Start()
        SyncLock startLock
            If invoker IsNot Nothing Then Return
            Factory.AppDataPath = Path.Combine(Path.GetTempPath(), "baf-tests-" & Guid.NewGuid().ToString("N"))
            Dim ready As New ManualResetEvent(False)
            Dim uiThread As New Thread(
                Sub()
                    invoker = New Control()
                    invoker.CreateControl()
                    Dim handle As IntPtr = invoker.Handle
                    Dim timer As New Windows.Forms.Timer With {.Interval = 50}
                    AddHandler timer.Tick, AddressOf AnswerDialogs
                    timer.Start()
                    ready.Set()
                    Application.Run()
                End Sub)
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.IsBackground = True
            uiThread.Start()
            ready.WaitOne()
        End SyncLock
    End Sub

    ''' <summary>
    ''' Runs the action on the UI thread and rethrows what it throws.
    ''' </summary>
    Public Sub Run(ByVal action As Action)
        Start()
        Dialogs.Clear()
        Dim failure As Exception = Nothing
        invoker.Invoke(New MethodInvoker(
            Sub()
                Try
                    action()
                Catch ex As Exception
                    failure = ex
                End Try
            End Sub))
        If handlerFailure IsNot Nothing Then failure = handlerFailure
        handlerFailure = Nothing
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' The program's main form, created as My.MyApplication creates it, shown and loaded.
    ''' </summary>
    Public ReadOnly Property Main As Factory
        Get
            Dim form As Factory = Global.Boot_Animation_Factory.My.MyProject.Forms.Factory
            If Not form.Visible Then form.Show()
            Return form
        End Get
    End Property

    ''' <summary>
    ''' Lets the UI thread handle what is waiting (invokes from workers, timers) until done says
    ''' so, or the time is up.
    ''' </summary>
    Public Function WaitFor(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 20) As Boolean
        Dim until As Date = Date.Now.AddSeconds(seconds)
        While Not done() AndAlso Date.Now < until
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Return done()
    End Function

    ''' <summary>
    ''' Clicks the control as the user does, through its Click handlers.
    ''' </summary>
    Public Sub Click(ByVal control As Control)
        Assert.True(control.Enabled)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Answers the next file or folder dialog with this path and OK.
    ''' </summary>
    Public Sub Choose(ByVal path As String)
        Dialogs.Enqueue(
            Sub(form)
                Dim dialog As Object = Field(form, "owner")
                If TypeOf dialog Is FolderBrowserDialog Then
                    CType(dialog, FolderBrowserDialog).SelectedPath = path
                    form.DialogResult = DialogResult.OK
                Else
                    CType(Field(dialog, "fileNameComboBox"), ComboBox).Text = path
                    CType(Field(dialog, "openSaveButton"), Button).PerformClick()
                End If
            End Sub)
    End Sub

    ''' <summary>
    ''' Hands the next dialog, which must be a T, to the action.
    ''' </summary>
    Public Sub Answer(Of T As Form)(ByVal action As Action(Of T))
        Dialogs.Enqueue(Sub(form) action(CType(form, T)))
    End Sub

    Private Function Field(ByVal owner As Object, ByVal name As String) As Object
        Dim type As Type = owner.GetType()
        While type.GetField(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) Is Nothing
            type = type.BaseType
        End While
        Return type.GetField(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(owner)
    End Function

    Private Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If form.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(Field(form, "msgbox_text")))
                Dim buttons As Button() = CType(Field(form, "buttons"), Button())
                buttons.First(Function(b) b IsNot Nothing AndAlso b.Text.Replace("&", "") = MessageAnswer).PerformClick()
            ElseIf form.Modal AndAlso Not TypeOf form Is StatusForm AndAlso Dialogs.Count > 0 AndAlso handled.Add(form) Then
                Dim handler As Action(Of Form) = Dialogs.Dequeue()
                Dim dialog As Form = form
                invoker.BeginInvoke(New MethodInvoker(
                    Sub()
                        Try
                            handler(dialog)
                        Catch ex As Exception
                            handlerFailure = ex
                            dialog.Close()
                        End Try
                    End Sub))
            End If
        Next
    End Sub
End Module
