' Plays a boot animation preview frame by frame. On load it reads desc.txt from the application's
' temp folder and keeps the lines that start with "p" as parts. It then sizes the picture box and
' sets the timer from the first image or from the header line. Each ShowImage tick re-parses the
' current part line for its loop count, delay and folder name, then steps CurrentImage through
' that folder's images in Collection, counting loops in intNumberOfLoops and moving CurrentFolder
' on when the count is reached. Load reads Collection and the size, speed and frame-modifier
' fields, so callers set them before the form loads.
Imports System.IO
Public Class UnlimitedPreviewer_Zip
    Public txtBox As New TextBox
    Public Collection As New ImagesCollection
    ''' <summary>
    ''' Starts at -1 so that the first tick increments it to 0 and shows the first frame of a part.
    ''' </summary>
    Public CurrentImage As Integer = -1
    ''' <summary>
    ''' Index into lstParts for the part being played; it passes lstParts.Count only at the end of a
    ''' non-looping run.
    ''' </summary>
    Public CurrentFolder As Integer = 0
    ''' <summary>
    ''' Completed passes through the current part, compared on each tick against the loop count
    ''' parsed from that part's line.
    ''' </summary>
    Public intNumberOfLoops As Integer = 0
    ''' <summary>
    ''' When True, playback wraps from the last part back to the first instead of stopping.
    ''' </summary>
    Public autoPlay As Boolean
    ''' <summary>
    ''' Only the desc.txt lines beginning with "p", kept in file order.
    ''' </summary>
    Private lstParts As New List(Of String)
    Public szSize As New Size
    Public CustomSize As Boolean = False
    ''' <summary>
    ''' Frames per second despite the name; the timer interval is 1000 divided by it.
    ''' </summary>
    Public strSpeed As Integer
    Public CustomSpeed As Boolean = False
    Private IsTimerPaused As Boolean = False

#Region "Frame modifiers"

    ''' <summary>
    ''' Rotation is applied before flipping wherever both are set, both in Load and on each tick.
    ''' </summary>
    Public FlipImages As Boolean = False
    Public RotateImages As Boolean = False
    Public FlipMode As RotateFlipType
    Public RotateMode As RotateFlipType

#End Region


    Private Sub Previewer_Zip_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Factory.Player.Ctlcontrols.stop()
    End Sub
    Private Sub UnlimitedPreviewer_Zip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtBox.Multiline = True
        txtBox.Text = My.Computer.FileSystem.ReadAllText(Factory.AppDataPath & "\Boot Animation Factory\Temp\desc.txt")
        For Each line In txtBox.Lines
            If line.StartsWith("p") Then
                lstParts.Add(line)
            End If
        Next

        If CustomSize = False Then
            ' The preview size comes from the first image of the first group after the same rotate
            ' and flip the frames will get, so a 90-degree rotation swaps width and height.
            Dim curImage As Image = ImageLoader.FromFileNoLock(Collection(0).Image(0))
            If RotateImages = True Then
                curImage.RotateFlip(RotateMode)
            End If
            If FlipImages = True Then
                curImage.RotateFlip(FlipMode)
            End If
            szSize.Width = curImage.Width
            szSize.Height = curImage.Height
        Else
            Dim height_buffer As String = String.Empty
            Dim width_buffer As String = String.Empty
            Dim width_size As Integer
            ' Reads the header's first token up to the first space; for "480 800 30" this gives
            ' "480", which becomes the width, and the next loop gives "800" for the height.
            For k = 0 To txtBox.Lines(0).Length - 1
                If txtBox.Lines(0).Chars(k) = " " Then
                    width_size = k
                    Exit For
                End If
                height_buffer &= txtBox.Lines(0).Chars(k)
            Next
            For b = width_size + 1 To txtBox.Lines(0).Length - 1
                If txtBox.Lines(0).Chars(b) = " " Then
                    Exit For
                End If
                width_buffer &= txtBox.Lines(0).Chars(b)
            Next
            szSize.Width = height_buffer
            szSize.Height = width_buffer
            ' Stretching makes each frame fill the size taken from the header, even when the image
            ' files are a different size.
            PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        End If
        PictureBox1.Size = szSize
        If My.Settings.AutoSize = True Then
            Dim tempSize As New Size
            ' The extra 20 and 142 pixels leave room around the picture box for the form's panels
            ' and controls.
            tempSize.Width = szSize.Width + 20
            tempSize.Height = szSize.Height + 142
            Me.Size = tempSize
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.WindowState = FormWindowState.Normal
        End If
        If CustomSpeed = False Then
            Dim intSpacePos As Integer
            ' Finds the last space in the header, so the speed is the final token: for "480 800
            ' 30" the space at index 7 gives "30".
            For i = 0 To txtBox.Lines.ElementAt(0).Length - 1
                If txtBox.Lines.ElementAt(0).Chars(i) = " " Then
                    intSpacePos = i
                End If
            Next
            strSpeed = txtBox.Lines.ElementAt(0).Substring(intSpacePos + 1)
        End If
        ' The Double result is rounded into the Integer Interval: at 30 fps, 1000 / 30 = 33.33
        ' becomes 33 ms.
        ShowImage.Interval = 1000 / strSpeed
        pnlInfo.Visible = My.Settings.ExtendedInfo
        pnlExtendedCommands.Visible = My.Settings.ExtendedCommands
        lblTotalParts.Text = Collection.lstList.Count
        Dim intTotalFrames As Integer = 0
        For Each ImageGroup In Collection.lstList
            For Each Image In ImageGroup.Image
                intTotalFrames += 1
            Next
        Next
        lblTotalFrames.Text = intTotalFrames
        ' This label shows the raw file size without rotation, so it can differ from the picture
        ' box size.
        Dim CurSize As Size = ImageLoader.FromFileNoLock(Collection(0).Image(0)).Size
        lblFrameSize.Text = CurSize.Width & " x " & CurSize.Height
        lblSpeed.Text = strSpeed

        ' In colour mode the progress bar uses the saved tab colour; otherwise it follows the
        ' named gradient, and an unmatched name leaves the bar's colour unchanged.
        If My.Settings.TabThemeMode = "Color" Then
            pgbPartProgress.ProgressBarColor = My.Settings.CurrentTabColor
        Else
            Select Case My.Settings.CurrentPanelGradient
                Case "Red"
                    pgbPartProgress.ProgressBarColor = Color.Red
                Case "Green"
                    pgbPartProgress.ProgressBarColor = Color.LimeGreen
                Case "Blue"
                    pgbPartProgress.ProgressBarColor = Color.RoyalBlue
                Case "Grey"
                    pgbPartProgress.ProgressBarColor = Color.DarkGray
            End Select
        End If
    End Sub
    Private Sub ShowImage_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowImage.Tick
        Try
            Dim buffer2 As String = String.Empty
            Dim startpos As Integer
            ' The part line is parsed again on every tick. Skipping "p " (index 2 onward), for "p
            ' 2 10 part0" the first token is "2", the loop count, and startpos becomes 4.
            For i = 2 To lstParts.Item(CurrentFolder).Length - 1
                If lstParts.Item(CurrentFolder).Chars(i) = " " Then
                    startpos = i + 1
                    Exit For
                End If
                buffer2 &= lstParts.Item(CurrentFolder).Chars(i)
            Next

            Dim bufferX As String = String.Empty
            Dim SpacePos As Integer = startpos
            ' SpacePos moves past the delay token and its trailing space: with "10" it ends at 7,
            ' so Substring(7) returns the folder name "part0".
            For i = startpos To lstParts.Item(CurrentFolder).Length - 1
                If lstParts.Item(CurrentFolder).Chars(i) = " " Then
                    SpacePos += 1
                    Exit For
                End If
                bufferX &= lstParts.Item(CurrentFolder).Chars(i)
                SpacePos += 1
            Next

            Dim intDelayMS As Integer = bufferX
            Dim intNumberLoops As Integer = buffer2
            Dim strFolderName As String = lstParts.Item(CurrentFolder).Substring(SpacePos)
            lblCurrentPart.Text = strFolderName
            lblNumberOfLoops.Text = intNumberLoops
            lblCurrentLoop.Text = intNumberOfLoops + 1
            lblLoopDelay.Text = intDelayMS
            pgbPartProgress.Maximum = Collection.CountImages(Collection.GetImageCollection(strFolderName))
            ' A loop count of 0 means the part repeats without end, handled in the Else branch.
            If intNumberLoops <> 0 Then
                If intNumberOfLoops <> intNumberLoops Then
                    ' On reaching the last frame it wraps to frame 0, counts one finished loop and
                    ' blocks the UI thread for the delay. Frame 0 is still shown on this tick,
                    ' even when that loop was the last one.
                    If CurrentImage = Collection.CountImages(Collection.GetImageCollection(strFolderName)) - 1 Then
                        CurrentImage = 0
                        intNumberOfLoops += 1
                        System.Threading.Thread.Sleep(intDelayMS)
                        pgbPartProgress.Value = 0
                    Else
                        CurrentImage += 1
                    End If
                    PictureBox1.Image = ImageLoader.FromFileNoLock(Collection.GetImageCollection(strFolderName).Item(CurrentImage))
                    If RotateImages = True Then
                        PictureBox1.Image.RotateFlip(RotateMode)
                    End If
                    If FlipImages = True Then
                        PictureBox1.Image.RotateFlip(FlipMode)
                    End If
                    Dim infoFile As New FileInfo(Collection.GetImageCollection(strFolderName).Item(CurrentImage))
                    lblCurrentFrame.Text = infoFile.Name
                    pgbPartProgress.Value += 1
                ElseIf intNumberOfLoops = intNumberLoops Then
                    ' Once the loops are used up, the next tick moves to the next part. The
                    ' picture is cleared, and the position is reset so that the new part starts at
                    ' frame 0.
                    If autoPlay = False Then
                        intNumberOfLoops = 0
                        CurrentImage = -1
                        PictureBox1.Image = Nothing
                        CurrentFolder += 1
                        ' When no parts remain, the timer stops and only Replay stays enabled;
                        ' Replay resets the position fields.
                        If CurrentFolder <> lstParts.Count Then
                            System.Threading.Thread.Sleep(intDelayMS)
                            pgbPartProgress.Value = 0
                            NextFolder()
                        Else
                            pgbPartProgress.Value = 0
                            btnPause.Enabled = False
                            btnSpeedUp.Enabled = False
                            btnSpeedDown.Enabled = False
                            btnReplay.Enabled = True
                            ShowImage.Stop()
                        End If
                    Else
                        intNumberOfLoops = 0
                        CurrentImage = -1
                        CurrentFolder += 1
                        ' With autoPlay, running past the last part wraps CurrentFolder to 0, so
                        ' playback never stops on its own.
                        If CurrentFolder = lstParts.Count Then
                            CurrentFolder = 0
                        End If
                        System.Threading.Thread.Sleep(intDelayMS)
                        pgbPartProgress.Value = 0
                        NextFolder()
                    End If
                End If
            Else
                If CurrentImage = Collection.CountImages(Collection.GetImageCollection(strFolderName)) - 1 Then
                    CurrentImage = 0
                    pgbPartProgress.Value = 0
                    System.Threading.Thread.Sleep(intDelayMS)
                Else
                    CurrentImage += 1
                End If
                PictureBox1.Image = ImageLoader.FromFileNoLock(Collection.GetImageCollection(strFolderName).Item(CurrentImage))
                If RotateImages = True Then
                    PictureBox1.Image.RotateFlip(RotateMode)
                End If
                If FlipImages = True Then
                    PictureBox1.Image.RotateFlip(FlipMode)
                End If
                Dim infoFile As New FileInfo(Collection.GetImageCollection(strFolderName).Item(CurrentImage))
                lblCurrentFrame.Text = infoFile.Name
                pgbPartProgress.Value += 1
            End If
        Catch ex As Exception
            ' Answering Yes keeps the timer running, so an error that repeats will prompt again on
            ' each tick.
            If MessageBox.Show(ex.Message & "Do you want Boot Animation Factory to ignore the error and continue with the preview?", "Error", MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                Me.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Stopping and restarting the timer makes the next part's first tick come a full interval
    ''' later, not on the old schedule.
    ''' </summary>
    Private Sub NextFolder()
        ShowImage.Stop()
        ShowImage.Start()
    End Sub

#Region "Extended Commands"

    Private Sub btnSpeedUp_Click(sender As Object, e As EventArgs) Handles btnSpeedUp.Click
        Dim int_timer_interval As Integer = ShowImage.Interval
        ' The Double half is rounded to an Integer, for example 33 ms becomes 16 ms (62.5 fps
        ' shown). An interval of 1 rounds to 0, which is treated as the upper limit.
        Dim index As Integer = int_timer_interval / 2
        If index = 0 Then
            MessageBox.Show("Maximum limit reached.", "Boot Animation Factory", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Else
            ShowImage.Interval = index
            lblSpeed.Text = 1000.0 / index
        End If
    End Sub
    Private Sub btnSpeedDown_Click(sender As Object, e As EventArgs) Handles btnSpeedDown.Click
        Dim int_timer_interval As Integer = ShowImage.Interval
        ' Doubling is capped at 1000 ms, or 1 fps. The capped value is still applied after the
        ' message.
        Dim index As Integer = int_timer_interval * 2
        If index > 1000 Then
            MessageBox.Show("Minimum limit reached.", "Boot Animation Factory", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            index = 1000
        End If
        ShowImage.Interval = index
        lblSpeed.Text = 1000.0 / index
    End Sub

    Private Sub btnPause_Click(sender As Object, e As EventArgs) Handles btnPause.Click
        If IsTimerPaused = False Then
            ShowImage.Stop()
            IsTimerPaused = True
            btnPause.Image = My.Resources.play_16_black
            ToolTip1.SetToolTip(btnPause, "Resume the preview")
        Else
            ShowImage.Start()
            IsTimerPaused = False
            btnPause.Image = My.Resources.pause_16
            ToolTip1.SetToolTip(btnPause, "Pause the preview")
        End If
    End Sub

    ''' <summary>
    ''' The progress bar was already reset when playback ended, so only the position, the loop
    ''' counter and the button states need restoring here.
    ''' </summary>
    Private Sub btnReplay_Click(sender As Object, e As EventArgs) Handles btnReplay.Click
        CurrentImage = -1
        CurrentFolder = 0
        intNumberOfLoops = 0
        btnPause.Enabled = True
        btnSpeedUp.Enabled = True
        btnSpeedDown.Enabled = True
        btnReplay.Enabled = False
        ShowImage.Start()
    End Sub

#End Region

End Class
