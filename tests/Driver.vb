<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Makes the test clips with ffmpeg and drives Form1 as a user does, pumping its message loop.
''' </summary>
Module Driver

    ''' <summary>
    ''' The square's centre x in the five pictures that an interval of 15 takes; its centre y is 60.
    ''' </summary>
    Friend ReadOnly SquareX() As Integer = {20, 50, 80, 110, 138}

    ''' <summary>
    ''' A 160×120 clip, 2 s at 30 fps: a red 20×20 square moves right 60 px a second from x 10, y 50.
    ''' </summary>
    Function Clip(ByVal name As String, Optional ByVal background As String = "white") As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "part.Tests")
        IO.Directory.CreateDirectory(folder)
        Dim path As String = IO.Path.Combine(folder, name & ".mp4")
        ' A folder left by an earlier run would hide pictures that this run fails to write.
        If IO.Directory.Exists(Output(path, "")) Then IO.Directory.Delete(Output(path, ""), True)
        Dim ffmpeg As Process = Process.Start("ffmpeg", "-v error -y -f lavfi -i ""color=" & background & _
            ":s=160x120:r=30:d=2[bg];color=red:s=20x20:r=30:d=2[sq];[bg][sq]overlay=x=10+60*t:y=50"" -pix_fmt yuv444p -qp 0 """ & path & """")
        ffmpeg.WaitForExit()
        Assert.Equal(0, ffmpeg.ExitCode)
        Return path
    End Function

    ''' <summary>
    ''' Shows Form1 and drops the clip on it, then waits for Timer3 to finish the setup. An interval
    ''' of 15 gives five pictures over the clip's 2 s.
    ''' </summary>
    Function Open(ByVal path As String, Optional ByVal interval As Integer = 1) As Form1
        Dim form As New Form1
        form.Show()
        Drop(form, path)
        Pump(Function() form.Panel2.Visible)
        form.NumericUpDown1.Value = interval
        Return form
    End Function

    Sub Drop(ByVal form As Form1, ByVal path As String)
        Raise(form, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {path}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
    End Sub

    ''' <summary>
    ''' Presses 画像変換 開始 and lets the window repaint.
    ''' </summary>
    Sub Convert(ByVal form As Form1)
        form.btnHenkan.PerformClick()
        Pump(Function() False, 0.2)
    End Sub

    ''' <summary>
    ''' A file in the folder named after the clip.
    ''' </summary>
    Function Output(ByVal clip As String, ByVal file As String) As String
        Return IO.Path.Combine(IO.Path.ChangeExtension(clip, Nothing), file)
    End Function

    Sub Pump(ByVal done As Func(Of Boolean), Optional ByVal seconds As Double = 20)
        Dim clock As Stopwatch = Stopwatch.StartNew()
        Do Until done() OrElse clock.Elapsed.TotalSeconds > seconds
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' Raises a control's event the way the control itself does, through its protected On… method.
    ''' </summary>
    Sub Raise(ByVal control As Control, ByVal method As String, ByVal e As EventArgs)
        control.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, New Object() {e})
    End Sub

    ''' <summary>
    ''' The colour of a written picture at a point of the 160×120 clip.
    ''' </summary>
    Function Pixel(ByVal file As String, ByVal x As Integer, ByVal y As Integer) As Color
        Using picture As New Bitmap(file)
            Return picture.GetPixel(x * picture.Width \ 160, y * picture.Height \ 120)
        End Using
    End Function

    Function IsRed(ByVal colour As Color) As Boolean
        Return colour.R > 200 AndAlso colour.G < 80 AndAlso colour.B < 80
    End Function
End Module
