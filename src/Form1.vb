Public Class Form1

    Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    Dim mFileName As String 'ファイル絶対パス
    Dim mFileDir As String '開いたファイルのディレクトリ名
    ''' <summary>
    ''' Video path with its extension removed, e.g. C:\v\run.mp4 gives C:\v\run. It is created as a
    ''' directory, and all BMP, JPEG, HTML and GIF output is written into it.
    ''' </summary>
    Dim mFileFolder As String 'できる画像を保存するフォルダ
    Dim mFile As String '開いたファイル名
    Dim mPictureName As String
    ''' <summary>
    ''' Working position in seconds. The frame-step buttons, track bars and capture loop set it, and
    ''' each conversion puts it back to mVideoStartTime.
    ''' </summary>
    Dim mVideoCurrentTime As Double '動画の現在時間
    ''' <summary>
    ''' Start and end of the range in seconds. Timer3 sets them to 0 and the full duration, and the
    ''' start and end track bars change them in steps of 1% of the video.
    ''' </summary>
    Dim mVideoStartTime As Double '動画の開始時間
    Dim mVideoEndTime As Double '動画の終了時間
    ''' <summary>
    ''' Whole duration in seconds, taken from currentMedia.duration by Timer3. Every track bar
    ''' percentage divides by it, so it is zero until a video has been set up.
    ''' </summary>
    Dim mVideoTime As Double '動画全体時間
    ''' <summary>
    ''' Seconds per frame, fixed at 1/30 by Timer3. Multiplied by NumericUpDown1.Value it gives the
    ''' spacing between captured frames. For example, a value of 3 gives 0.1 s.
    ''' </summary>
    Dim mFrameTime As Double 'フレーム間の時間
    ''' <summary>
    ''' Index of the saved picture shown by mPictureDisplay. The picture buttons and Timer2 keep it
    ''' between 0 and the frame count, wrapping at both ends.
    ''' </summary>
    Dim mJpegNum As Integer 'ビデオから変換したJPEGの表示する時の番号
    ''' <summary>
    ''' Timer2 interval in milliseconds for picture playback. The speed buttons change it in steps
    ''' of 50 and keep it between 50 and 10000.
    ''' </summary>
    Dim mJpegSpeed As Integer = 500 'JPEGの表示速度
    ''' <summary>
    ''' Width and height in pixels of the image area the pixel loops walk. Timer3 sets them to the
    ''' PictureBox1 size, and mImageConversion5 shrinks them to tile size for its run and then
    ''' restores them.
    ''' </summary>
    Dim mXMax As Integer = 440 '処理する画像サイズの最大値
    Dim mYMax As Integer = 330 '処理する画像サイズの最大値
    ''' <summary>
    ''' Last click position used by mDrawBox to centre the strip band. mDrawBox pulls it back when
    ''' the band would leave the picture.
    ''' </summary>
    Dim mXPosition As Integer = 220 '動画を処理する視野のx位置
    Dim mYPosition As Integer = 165 '動画を処理する視野のy位置
    Dim mMultiX As Integer 'マルチ画面表示の分割数
    Dim mMultiY As Integer
    ''' <summary>
    ''' Brightness threshold on the 0–1 scale of Color.GetBrightness. HScrollBarT holds it times
    ''' 1000, so the default 0.05 is bar value 50.
    ''' </summary>
    Dim BrightDif As Single = 0.05 '明るさの差（初期値として 0.05)
    ''' <summary>
    ''' Per-channel colour threshold on the 0–255 scale. HScrollBarT holds it times 10, so the
    ''' default 5 is also bar value 50.
    ''' </summary>
    Dim RGBDif As Integer = 5 '色の差 （初期値として 5)
    ''' <summary>
    ''' Sizes and positions kept so btnMax can restore the normal layout after the enlarged view.
    ''' Form1_Load records them, and Timer3 updates the PictureBox values after resizing for a
    ''' video.
    ''' </summary>
    Dim myPictureBoxH As Integer
    Dim myPictureBoxW As Integer
    Dim myPictureBox2H As Integer
    Dim myPictureBox2W As Integer
    Dim myPictureBox2L As Integer
    Dim myPictureBox2T As Integer
    ''' <summary>
    ''' btnMax and Panel3 positions from design time. btnMax moves both in the enlarged view and
    ''' puts them back from these values.
    ''' </summary>
    Dim myBtnMaxL As Integer
    Dim myBtnMaxT As Integer
    ''' <summary>
    ''' Pixel height and width of the loaded video as the media reports them. Timer3 uses them to
    ''' size PictureBox1 to the video's aspect ratio.
    ''' </summary>
    Dim myMediaH As Integer
    Dim myMediaW As Integer
    Dim myPanel3L As Integer
    Dim myPanel3T As Integer
#Region "動画の処理"
#Region "動画の再生"
    ''' <summary>
    ''' Hides the player's own controls so only the form's buttons drive playback. It also records
    ''' the design-time layout before Timer3 or btnMax changes it.
    ''' </summary>
    Private Sub Form1_Load( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles MyBase.Load

        AxWindowsMediaPlayer1.uiMode = "none"
        Timer2.Interval = mJpegSpeed
        myBtnMaxL = btnMax.Left
        myBtnMaxT = btnMax.Top
        myPanel3L = Panel3.Left
        myPanel3T = Panel3.Top

        myPictureBoxH = PictureBox1.Height
        myPictureBoxW = PictureBox1.Width

        myPictureBox2H = PictureBox2.Height
        myPictureBox2W = PictureBox2.Width
        myPictureBox2L = PictureBox2.Left
        myPictureBox2T = PictureBox2.Top

    End Sub
    ''' <summary>
    ''' When the position is already at or past the range end, playback restarts from the range
    ''' start, so Play replays the selected part. Timer1 is enabled so the position bar follows
    ''' playback and stops it at the end.
    ''' </summary>
    Private Sub btnPlay_Click( _
     ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles btnPlay.Click


        If AxWindowsMediaPlayer1.Ctlcontrols.currentPosition >= mVideoEndTime Then
            AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = mVideoStartTime
        End If
        AxWindowsMediaPlayer1.Ctlcontrols.play()

        Timer1.Enabled = True


    End Sub

    ''' <summary>
    ''' Stopping Timer1 keeps the position bar from moving while paused. The paused position is kept
    ''' in mVideoCurrentTime.
    ''' </summary>
    Private Sub btnPause_Click( _
     ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles btnPause.Click

        AxWindowsMediaPlayer1.Ctlcontrols.pause()
        Timer1.Enabled = False
        mVideoCurrentTime = AxWindowsMediaPlayer1.Ctlcontrols.currentPosition
    End Sub

#End Region
    '   動画のファイルの読み込み
    Private Sub btnFileLoad_Click( _
     ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles btnFileLoad.Click, MenuItem2.Click

        ' Picture playback and any pending set-up poll are stopped before the current media is
        ' closed. This keeps neither timer from working on the old video while a new one is
        ' chosen.
        Timer2.Enabled = False
        Timer3.Enabled = False


        AxWindowsMediaPlayer1.close()


        ' The first filter entry lists the video extensions. The second lets any file be tried.
        OpenFileDialog1.Filter = _
            "種類(avi mov mp4 mpg mpeg wmv)|*.avi;*.mov;*.mp4;*.mpg;*.mpeg;*.wmv|すべてのファイル(*.*)|*.*"

        OpenFileDialog1.FilterIndex = 1
        ' Cancelling leaves the current state as it was, apart from the closed media and stopped
        ' timers.
        If OpenFileDialog1.ShowDialog() = DialogResult.Cancel Then Exit Sub
        GroupBox2.Enabled = True
        GroupBox3.Enabled = True
        GroupBox4.Enabled = True
        Panel3.Visible = False
        ' The picture counter restarts because any saved pictures belong to the previous video.
        mJpegNum = 0 'ビデオを打った時にカウンターを 0 にする

        mFileName = OpenFileDialog1.FileName
        ' The output folder is the path up to the last dot. A name without a dot uses the whole
        ' path, which then names both the file and the folder.
        If InStrRev(mFileName, ".") > 0 Then
            mFileFolder = Microsoft.VisualBasic.Left(mFileName, InStrRev(mFileName, ".") - 1)
        Else
            mFileFolder = mFileName
        End If
        ' MkDir raises an error when the folder already exists. The empty Catch lets a video be
        ' processed again into the same folder.
        Try
            MkDir(mFileFolder)
        Catch
        End Try
        ' Shows only the text after the last backslash, i.e. the file name.
        lblVideoName.Text = "動画:" & Microsoft.VisualBasic.Right(mFileName, Len(mFileName) - InStrRev(mFileName, "\"))
        lblPictureName.Text = "静止画"


        ' Setting URL loads the media and play starts it. The media's size and duration are not
        ' read here but by Timer3, which polls every 100 ms until the player reports an image
        ' height.
        AxWindowsMediaPlayer1.URL = mFileName

        AxWindowsMediaPlayer1.Ctlcontrols.play()
        Timer3.Interval = 100
        Timer3.Enabled = True

    End Sub
#End Region
#Region "部分再生"
    '  開始時間を設定
    Private Sub btnStartTime_Click( _
     ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles btnStartTime.Click
        ' Moves to the range start. The play-then-pause pair makes the player render that frame as
        ' a still.
        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = mVideoStartTime
        AxWindowsMediaPlayer1.Ctlcontrols.play()
        AxWindowsMediaPlayer1.Ctlcontrols.pause()
        ' Bar value is the start as a percentage of the whole video. For example, 3 s of a 12 s
        ' video gives 25.
        trcBarCurrent.Value = CInt(mVideoStartTime / mVideoTime * 100)
        Timer1.Enabled = False
    End Sub
    ' 終了時間を設定
    Private Sub btnEndTime_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btnEndTime.Click
        ' 1/29 s, about 0.034 s, parks the player just over one 1/30 s frame before the range end.
        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = mVideoEndTime - 1 / 29
        ' Play then pause shows the frame at the new position without continuing playback.
        AxWindowsMediaPlayer1.Ctlcontrols.play()
        AxWindowsMediaPlayer1.Ctlcontrols.pause()
        ' The bar shows the range end itself, not the slightly earlier parked position.
        trcBarCurrent.Value = CInt(mVideoEndTime / mVideoTime * 100)
        Timer1.Enabled = False
    End Sub
    'コマ送り
    Private Sub btnLastFrame_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btnLastFrame.Click
        ' Steps back by one 1/30 s frame, whatever the NumericUpDown1 step is. The player is
        ' paused, so Timer1 is stopped to keep the bar from tracking.
        Timer1.Enabled = False

        mVideoCurrentTime = AxWindowsMediaPlayer1.Ctlcontrols.currentPosition - mFrameTime
        ' The step is taken only if it stays at or after the range start. Otherwise the position
        ' is unchanged and mVideoCurrentTime is resynchronised to it.
        If mVideoCurrentTime >= mVideoStartTime Then
            AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = mVideoCurrentTime
            trcBarCurrent.Value = _
            CInt(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition / mVideoTime * 100)
        Else
            mVideoCurrentTime = AxWindowsMediaPlayer1.Ctlcontrols.currentPosition
        End If
        ' Play then pause makes the player display the frame at the new position.
        AxWindowsMediaPlayer1.Ctlcontrols.play()
        AxWindowsMediaPlayer1.Ctlcontrols.pause()
    End Sub
    ''' <summary>
    ''' Mirror of the previous-frame step. It moves forward by one 1/30 s frame and stays at or
    ''' before the range end.
    ''' </summary>
    Private Sub btnNextFrame_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnNextFrame.Click

        Timer1.Enabled = False
        mVideoCurrentTime = AxWindowsMediaPlayer1.Ctlcontrols.currentPosition + mFrameTime
        If mVideoCurrentTime <= mVideoEndTime Then
            AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = mVideoCurrentTime
            trcBarCurrent.Value = _
            CInt(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition / mVideoTime * 100)
        Else
            mVideoCurrentTime = AxWindowsMediaPlayer1.Ctlcontrols.currentPosition
        End If
        AxWindowsMediaPlayer1.Ctlcontrols.play()
        AxWindowsMediaPlayer1.Ctlcontrols.pause()
    End Sub
    'トラックバーでの時間指定
    Private Sub trcBar_LostFocus( _
     ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles trcBarStart.Leave, trcBarEnd.Leave

        ' Runs when the start or end bar loses focus. It re-seeks the player to the position bar,
        ' whose percentage maps to seconds, e.g. 50 of a 10 s video gives 5 s.
        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = _
        trcBarCurrent.Value / 100 * mVideoTime
        AxWindowsMediaPlayer1.Ctlcontrols.play()
        AxWindowsMediaPlayer1.Ctlcontrols.pause()

    End Sub

    ''' <summary>
    ''' Dragging the start bar pulls the position bar up with it, keeps start at or below end, and
    ''' updates the range start time and the labels.
    ''' </summary>
    Private Sub trcBarStart_Scroll( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles trcBarStart.Scroll

        ' The current position may not lie before the new start, so the position bar and the
        ' player are moved up to it.
        If trcBarCurrent.Value < trcBarStart.Value Then
            trcBarCurrent.Value = trcBarStart.Value
            mVideoCurrentTime = AxWindowsMediaPlayer1.Ctlcontrols.currentPosition
            AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = _
            trcBarCurrent.Value / 100 * mVideoTime
        End If
        ' When start meets or passes end, both start and position bars are set to the end value.
        ' mVideoStartTime then keeps its previous value.
        If trcBarStart.Value >= trcBarEnd.Value Then
            trcBarStart.Value = trcBarEnd.Value
            trcBarCurrent.Value = trcBarEnd.Value

        Else

            ' Range start in seconds from the bar percentage, e.g. 20 of a 15 s video gives 3 s.
            ' The frame at that time is shown and the duration and frame-count labels are
            ' recomputed.
            mVideoStartTime = trcBarStart.Value / 100 * mVideoTime
            AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = mVideoStartTime
            AxWindowsMediaPlayer1.Ctlcontrols.play()
            AxWindowsMediaPlayer1.Ctlcontrols.pause()
            mVideoTimeDisplay()
        End If

    End Sub

    ''' <summary>
    ''' The position bar is kept between the start and end bars before the player seeks to its
    ''' percentage of the video.
    ''' </summary>
    Private Sub trcBarCurrent_Scroll( _
     ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles trcBarCurrent.Scroll

        If trcBarCurrent.Value < trcBarStart.Value Then
            trcBarCurrent.Value = trcBarStart.Value

        End If
        If trcBarCurrent.Value > trcBarEnd.Value Then
            trcBarCurrent.Value = trcBarEnd.Value
        End If

        mVideoCurrentTime = AxWindowsMediaPlayer1.Ctlcontrols.currentPosition
        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = trcBarCurrent.Value / 100 * mVideoTime
        AxWindowsMediaPlayer1.Ctlcontrols.play()
        AxWindowsMediaPlayer1.Ctlcontrols.pause()

    End Sub

    ''' <summary>
    ''' Mirror of the start bar. It pulls the position bar down, keeps end at or above start, and
    ''' updates the range end time.
    ''' </summary>
    Private Sub trcBarEnd_Scroll( _
     ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles trcBarEnd.Scroll

        If trcBarCurrent.Value > trcBarEnd.Value Then
            trcBarCurrent.Value = trcBarEnd.Value
            mVideoCurrentTime = AxWindowsMediaPlayer1.Ctlcontrols.currentPosition
            AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = trcBarCurrent.Value / 100 * mVideoTime
        End If

        ' When end meets or falls below start, both bars are set to the start value and
        ' mVideoEndTime keeps its previous value.
        If trcBarStart.Value >= trcBarEnd.Value Then
            trcBarEnd.Value = trcBarStart.Value
            trcBarCurrent.Value = trcBarStart.Value

        Else

            ' Range end in seconds from the bar percentage. The player shows that frame, and the
            ' labels are refreshed.
            mVideoEndTime = trcBarEnd.Value / 100 * mVideoTime
            AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = mVideoEndTime
            AxWindowsMediaPlayer1.Ctlcontrols.play()
            AxWindowsMediaPlayer1.Ctlcontrols.pause()
            mVideoTimeDisplay()
        End If

    End Sub
    'タイマーを使ってスライドバーをコントロール
    Private Sub Timer1_Tick( _
     ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Every tick, the position bar follows playback as a percentage of the whole video.
        trcBarCurrent.Value = _
            CInt(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition / mVideoTime * 100)
        ' On reaching the range end, playback is parked just before it in the same way as the end
        ' button, and the timer stops. A later Play therefore restarts from the range start.
        If AxWindowsMediaPlayer1.Ctlcontrols.currentPosition >= mVideoEndTime Then
            AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = mVideoEndTime - 1 / 29
            AxWindowsMediaPlayer1.Ctlcontrols.play()
            AxWindowsMediaPlayer1.Ctlcontrols.pause()
            Timer1.Enabled = False
        End If
    End Sub
#End Region
#Region "処理の分類"
    ''' <summary>
    ''' Shows the description for the chosen mode and only the controls that mode uses: the frame
    ''' panels and click labels for the strip modes, and the threshold group for the overlay mode.
    ''' The Handles list names Radio1 to Radio5, and the Radio6 block runs when one of those changes
    ''' while Radio6 is checked.
    ''' </summary>
    Private Sub Radio_CheckedChanged( _
     ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles Radio1.CheckedChanged, Radio2.CheckedChanged, Radio3.CheckedChanged, Radio4.CheckedChanged, Radio5.CheckedChanged
        ' Switching mode stops picture playback and resets the counter, because mPictureDisplay
        ' picks the file prefix by mode.
        mJpegNum = 0
        Timer2.Enabled = False
        If Radio1.Checked = True Then
            Label2.Text = "動画を静止画に変換します。"
            lblClickV.Visible = False
            lblClickH.Visible = False
            PanelUpper.Visible = False
            PanelLower.Visible = False
            PanelLeft.Visible = False
            PanelRight.Visible = False
            GroupBoxT.Visible = False
        End If
        If Radio2.Checked = True Then
            Label2.Text = _
             "動画を重ね合わせた多重露光の静止画に変換します。ストロボ写真のように、運動の軌跡を表示します。"
            lblClickV.Visible = False
            lblClickH.Visible = False
            PanelUpper.Visible = False
            PanelLower.Visible = False
            PanelLeft.Visible = False
            PanelRight.Visible = False
            GroupBoxT.Visible = True
            If RadioRGB.Checked Then
                ' Loads the slider from whichever threshold is active. Both defaults, RGBDif 5 and
                ' BrightDif 0.05, map to 50.
                HScrollBarT.Value = RGBDif * 10
            Else
                HScrollBarT.Value = BrightDif * 1000
            End If
        End If
        If Radio3.Checked = True Then
            Label2.Text = _
             "水平方向の運動を並べて１枚の静止画にします。左の画面をクリックして切り取る位置を指定して下さい。"
            ' The band is placed at the current click position before its frame panels are made
            ' visible.
            Call mDrawBox()
            lblClickV.Visible = True
            lblClickH.Visible = False
            PanelUpper.Visible = True
            PanelLower.Visible = True
            PanelLeft.Visible = True
            PanelRight.Visible = True
            GroupBoxT.Visible = False
        End If
        If Radio4.Checked = True Then
            Label2.Text = _
             "垂直方向の運動を並べて１枚の静止画にします。左の画面をクリックして切り取る位置を指定して下さい。"
            Call mDrawBox()
            lblClickV.Visible = False
            lblClickH.Visible = True
            PanelUpper.Visible = True
            PanelLower.Visible = True
            PanelLeft.Visible = True
            PanelRight.Visible = True
            GroupBoxT.Visible = False
        End If
        If Radio5.Checked = True Then
            Label2.Text = _
            "画像を縮小して全て並べて１枚の静止画にします。動画を静止画像に分解してマルチ画面表示します。"
            lblClickV.Visible = False
            lblClickH.Visible = False
            PanelUpper.Visible = False
            PanelLower.Visible = False
            PanelLeft.Visible = False
            PanelRight.Visible = False
            GroupBoxT.Visible = False
        End If

        If Radio6.Checked = True Then
            Label2.Text = "画像を半透明にして重ね合わせます。"
            lblClickV.Visible = False
            lblClickH.Visible = False
            PanelUpper.Visible = False
            PanelLower.Visible = False
            PanelLeft.Visible = False
            PanelRight.Visible = False
            GroupBoxT.Visible = False
        End If

    End Sub
#End Region

#Region "画像変換"
    ''' <summary>
    ''' End stops the application at once, without the normal form-closing sequence.
    ''' </summary>
    Private Sub MenuItem4_Click( _
     ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles MenuItem4.Click
        End
    End Sub
    ''' <summary>
    ''' A new step multiplier changes the frame count, so the labels and the strip band are
    ''' recomputed.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged( _
     ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        mVideoTimeDisplay()
    End Sub
    Private Sub mVideoTimeDisplay()
        ' Range length is truncated to one decimal, e.g. 3.47 s shows as 3.4.
        Label3.Text = CStr(Int((mVideoEndTime - mVideoStartTime) * 10) / 10) & _
        "秒間の動画から"
        ' Frames are the range divided by the capture spacing, truncated with Int. For example,
        ' 3.4 s at a spacing of 2/30 s gives 51. The capture code rounds the same quotient with
        ' CInt and writes frames 0 through that number.
        Label6.Text = "処理する静止画は " & _
        CStr(Int((mVideoEndTime - mVideoStartTime) / _
        (mFrameTime * NumericUpDown1.Value))) & "枚"
        ' In the strip modes, the band height or width depends on the frame count, so the band is
        ' redrawn.
        If Radio3.Checked = True Or Radio4.Checked = True Then Call mDrawBox()
    End Sub
    ''' <summary>
    ''' Captures the range as pictures. For each step it seeks the player, lets it render the paused
    ''' frame, copies the screen pixels under the player into a bitmap, and saves them as
    ''' mFileFolder/vNNNNN.bmp. The copy is taken from the screen, so whatever is drawn over the
    ''' player's area at that moment is what gets saved. Every conversion method calls this first
    ''' and reads these files back.
    ''' </summary>
    Private Sub mConversion()
        Dim i As Integer 'jpegファイルに変換する時のカウンター
        Dim mFramNum As Integer
        Dim sBmpFile As String
        Dim readStream As System.IO.FileStream
        Dim rect As Rectangle
        Panel2.Visible = False
        ProgressBar1.Visible = True
        PictureBox4.Visible = True
        ' The bitmap matches the player size, which Timer3 sets to the PictureBox1 size, i.e. to
        ' mXMax by mYMax before any conversion changes them.
        Dim bmp As Bitmap = New Bitmap(AxWindowsMediaPlayer1.Width, AxWindowsMediaPlayer1.Height)
        ' CopyFromScreen needs screen coordinates, so the player's client-area bounds are
        ' converted once before the loop.
        rect = Me.RectangleToScreen(AxWindowsMediaPlayer1.Bounds)

        ' Count of steps. For example, a 2 s range at a spacing of 3/30 s gives 20, and the loop
        ' from 0 to 20 writes 21 files, v00000 to v00020.
        mFramNum = CInt((mVideoEndTime - mVideoStartTime) / _
        (mFrameTime * NumericUpDown1.Value))

        ProgressBar1.Maximum = mFramNum
        ProgressBar1.Step = 1
        For i = 0 To mFramNum

            ' The progress bar maximum equals the last index, so the bar is full on the final
            ' frame.
            ProgressBar1.Value = i
            'ファイル名
            sBmpFile = mFileFolder & "/" & "v" & _
            Microsoft.VisualBasic.Right("00000" & Trim(CStr(i)), 5) & ".bmp"
            ' Time of frame i. With start 1 s and spacing 0.1 s, frame 5 is at 1.5 s.
            mVideoCurrentTime = mVideoStartTime + i * mFrameTime * NumericUpDown1.Value

            ' Rounding can place the last frame past the video end. The guard keeps the bar value
            ' at or below its maximum of 100.
            If mVideoCurrentTime / mVideoTime * 100 <= 100 Then
                trcBarCurrent.Value = CInt(mVideoCurrentTime / mVideoTime * 100)
            End If
            ' The play-then-pause pair after the seek makes the player paint the new frame before
            ' the screen is copied.
            AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = mVideoCurrentTime
            AxWindowsMediaPlayer1.Ctlcontrols.play()
            AxWindowsMediaPlayer1.Ctlcontrols.pause()


            ' The same bitmap is reused for every frame. Each copy overwrites it and is saved
            ' before the next iteration.
            Dim g As Graphics = Graphics.FromImage(bmp)

            g.CopyFromScreen(New Point(rect.Left, rect.Top), _
                              New Point(0, 0), _
                              bmp.Size)
            g.Dispose()
            bmp.Save(sBmpFile, System.Drawing.Imaging.ImageFormat.Bmp)
            ' The preview box shows the shared bitmap, so it changes with each capture.
            PictureBox2.Image = bmp


            '読み込み
            readStream = New System.IO.FileStream(sBmpFile, System.IO.FileMode.Open, System.IO.FileAccess.Read)

            ' The file just written is read back into PictureBox4 as a preview of what was saved.
            PictureBox4.Image = Image.FromStream(readStream)


            readStream.Close()


            ' The loop runs on the UI thread without yielding, so Refresh forces the form to
            ' repaint each frame before the next seek.
            Me.Refresh()

        Next i
        ' The player returns to the range start once capture ends.
        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = mVideoStartTime
        mVideoCurrentTime = mVideoStartTime
        AxWindowsMediaPlayer1.Ctlcontrols.play()
        AxWindowsMediaPlayer1.Ctlcontrols.pause()
        trcBarCurrent.Value = CInt(mVideoCurrentTime / mVideoTime * 100)
        Panel2.Visible = True
        ProgressBar1.Visible = False
        PictureBox4.Visible = False
    End Sub

    ''' <summary>
    ''' Handles a click on either edge label and a mouse-down on the form. The event's X and Y are
    ''' stored as the band centre relative to PictureBox1, as mDrawBox uses them.
    ''' </summary>
    Private Sub mPictureBox_Click( _
         ByVal sender As System.Object, _
         ByVal e As System.Windows.Forms.MouseEventArgs) _
          Handles lblClickV.Click, lblClickH.Click, MyBase.MouseDown


        ' Only the horizontal and vertical strip modes use a position.
        If Radio1.Checked = True Or Radio2.Checked = True Or Radio5.Checked = True Then Exit Sub

        mXPosition = e.X
        mYPosition = e.Y
        Call mDrawBox()

    End Sub

    ''' <summary>
    ''' Places the four thin panels as a frame over PictureBox1, marking the band each captured
    ''' frame adds to the strip picture. mImageConversion3 and mImageConversion4 later read the band
    ''' from PanelUpper and PanelLeft.
    ''' </summary>
    Private Sub mDrawBox()

        Dim mXs As Integer
        Dim mYs As Integer
        Dim mX As Integer
        Dim mY As Integer
        Dim mFramNum As Integer

        ' Same frame count as the capture code, so the band size matches how many bands the strip
        ' will hold.
        mFramNum = CInt((mVideoEndTime - mVideoStartTime) / _
        (mFrameTime * NumericUpDown1.Value))
        ' A range shorter than half a step rounds to 0 frames; the box then takes the whole picture.
        If mFramNum = 0 Then mFramNum = 1

        'マウスクリックのポイントから位置を決定
        If Radio3.Checked = True Then
            ' Horizontal mode: the band runs across the full width, and its height is the picture
            ' height shared among the frames.
            mXs = 0
            mX = PictureBox1.Width
            ' The band height is the picture height divided among the frames: 600 px over 20
            ' frames gives 30 px.
            mY = PictureBox1.Height / mFramNum
            ' The band is centred on the click. If it would start above the top or end below the
            ' bottom, the centre is moved so the band touches that edge. For example, with a 300
            ' px picture and a 30 px band, a click at y 5 gives a top of -10, so the centre
            ' becomes 15 and the top 0.
            mYs = mYPosition - CInt(mY / 2)
            If mYs < 0 Then mYPosition = mY / 2
            If mYs + mY > PictureBox1.Height Then mYPosition = _
                PictureBox1.Height - CInt(mY / 2)
            mYs = mYPosition - CInt(mY / 2)
        End If
        ' Vertical mode: the band spans the full height, and its width is the picture width shared
        ' among the frames. It is clamped at the left and right edges in the same way.
        If Radio4.Checked = True Then
            mYs = 0
            mY = PictureBox1.Height
            mX = PictureBox1.Width / mFramNum
            mXs = mXPosition - CInt(mX / 2)
            If mXs < 0 Then mXPosition = mX / 2
            If mXs + mX > PictureBox1.Width Then mXPosition = _
                PictureBox1.Width - CInt(mX / 2)
            mXs = mXPosition - CInt(mX / 2)

        End If

        ' mXs and mYs are relative to PictureBox1, so its own position is added to place the
        ' panels on the form.
        PanelUpper.Left = mXs + PictureBox1.Left
        PanelUpper.Top = mYs + PictureBox1.Top
        PanelUpper.Width = mX
        PanelLower.Left = mXs + PictureBox1.Left
        ' The lower panel sits at the band's bottom edge, 3 px wider than the band.
        PanelLower.Top = mYs + PictureBox1.Top + mY
        PanelLower.Width = mX + 3
        PanelLeft.Left = mXs + PictureBox1.Left
        PanelLeft.Top = mYs + PictureBox1.Top
        PanelLeft.Height = mY
        ' The right panel sits at the band's right edge, with the band's height.
        PanelRight.Left = mXs + PictureBox1.Left + mX
        PanelRight.Top = mYs + PictureBox1.Top
        PanelRight.Height = mY


    End Sub

#End Region
#Region "画像処理"
    ''' <summary>
    ''' Plain conversion. After capture, each vNNNNN.bmp is re-saved as sNNNNN.jpg, the BMPs are
    ''' deleted, and an HTML slideshow over the s files is written.
    ''' </summary>
    Private Sub mImageConversion1()
        Dim i As Integer 'jpegファイルに変換する時のカウンター
        Dim mFramNum As Integer
        Dim sJpegFile As String
        Dim sBmpFile As String
        Dim readStream As System.IO.FileStream

        ' mConversion must run first, because the loop below opens the BMP files it writes.
        Call mConversion()
        ProgressBar2.Visible = True

        ' Same formula and rounding as mConversion, so indices 0 to mFramNum all exist on disk.
        mFramNum = CInt((mVideoEndTime - mVideoStartTime) / _
        (mFrameTime * NumericUpDown1.Value))

        ProgressBar2.Maximum = mFramNum
        ProgressBar2.Step = 1

        ' Removes JPEGs from an earlier run. Kill raises an error when nothing matches, and the
        ' empty Catch ignores it.
        Try
            Kill(mFileFolder & "/" & "s*.jpg")
        Catch
        End Try

        For i = 0 To mFramNum

            ProgressBar2.Value = i
            'ファイル名
            sBmpFile = mFileFolder & "/" & "v" & _
            Microsoft.VisualBasic.Right("00000" & Trim(CStr(i)), 5) & ".bmp"
            sJpegFile = mFileFolder & "/" & "s" & _
            Microsoft.VisualBasic.Right("00000" & Trim(CStr(i)), 5) & ".jpg"
            lblPictureName.Text = "静止画:" & Microsoft.VisualBasic.Right("00000" & Trim(CStr(i)), 5) & ".jpg"
            'BMPファイルをJPGファイルに変換
            '読み込み
            readStream = New System.IO.FileStream(sBmpFile, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            ' The BMP is decoded from the stream and shown, and the displayed image is what gets
            ' saved as JPEG.
            PictureBox2.Image = Image.FromStream(readStream)

            PictureBox2.Image.Save(sJpegFile, System.Drawing.Imaging.ImageFormat.Jpeg)

            ' The stream is closed only after the JPEG has been written.
            readStream.Close()


            Me.Refresh()

        Next i

        ' The player returns to the range start for further work.
        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = mVideoStartTime
        mVideoCurrentTime = mVideoStartTime
        AxWindowsMediaPlayer1.Ctlcontrols.play()
        AxWindowsMediaPlayer1.Ctlcontrols.pause()
        trcBarCurrent.Value = CInt(mVideoCurrentTime / mVideoTime * 100)
        ProgressBar2.Visible = False
        ' The intermediate BMPs are deleted once every JPEG exists.
        Kill(mFileFolder & "/" & "v*.bmp")
        'HTMLファイル
        Write_html_Animation("s")

        ' Shows the picture-playback controls for browsing the new sNNNNN.jpg files.
        Panel3.Visible = True
        Panel3.Enabled = True
        btnMax.Visible = True

    End Sub

    ''' <summary>
    ''' Stroboscopic overlay by brightness. Frame 0 is both the reference and the starting
    ''' composite. For every frame, each pixel whose brightness differs from frame 0 by more than
    ''' BrightDif is copied into the composite, so moving parts build up a trail. The composite is
    ''' saved as mNNNNN.jpg after each frame, so the files show the trail growing.
    ''' </summary>
    Private Sub mImageConversion2()
        Dim i As Integer 'jpegファイルに変換する時のカウンター
        Dim mFramNum As Integer
        Dim sJpegFile As String
        Dim sBmpFile As String
        Dim readStream As System.IO.FileStream
        Dim bmp As Bitmap
        Dim pic1 As Bitmap
        Dim pic2 As Bitmap
        Dim color1 As Color
        Dim color2 As Color
        Dim f1 As Single
        Dim f2 As Single
        Dim mX As Integer
        Dim mY As Integer

        Call mConversion()
        PictureBox4.Visible = True
        ProgressBar2.Visible = True

        'ファイル名
        sBmpFile = mFileFolder & "/" & "v00000" & ".bmp"

        readStream = New System.IO.FileStream(sBmpFile, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        PictureBox2.Image = Image.FromStream(readStream)
        PictureBox3.Image = Image.FromStream(readStream)
        readStream.Close()

        ' Independent bitmap copies: pic2 is the composite that gets changed, and pic1 stays as
        ' the unchanged frame-0 reference.
        pic2 = New Bitmap(PictureBox2.Image)
        pic1 = New Bitmap(PictureBox3.Image)


        mFramNum = CInt((mVideoEndTime - mVideoStartTime) / _
        (mFrameTime * NumericUpDown1.Value))

        ProgressBar2.Maximum = mFramNum
        ProgressBar2.Step = 1

        Try
            ' Removes earlier overlay output. The empty Catch covers the case of no matching
            ' files.
            Kill(mFileFolder & "/" & "m*.jpg")
        Catch
        End Try

        For i = 0 To mFramNum

            ProgressBar2.Value = i

            sBmpFile = mFileFolder & "/" & "v" & _
            Microsoft.VisualBasic.Right("00000" & Trim(CStr(i)), 5) & ".bmp"
            sJpegFile = mFileFolder & "/" & "m" & _
            Microsoft.VisualBasic.Right("00000" & Trim(CStr(i)), 5) & ".jpg"
            lblPictureName.Text = "静止画:" & _
            Microsoft.VisualBasic.Right("00000" & Trim(CStr(i)), 5) & ".jpg"

            readStream = New System.IO.FileStream(sBmpFile, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            PictureBox4.Image = Image.FromStream(readStream)
            Me.Refresh()
            bmp = New Bitmap(PictureBox4.Image)

            ' The loops cover mXMax by mYMax pixels, which Timer3 made equal to the captured
            ' bitmap size.
            For mY = 0 To mYMax - 1
                For mX = 0 To mXMax - 1
                    color1 = pic1.GetPixel(mX, mY)
                    color2 = bmp.GetPixel(mX, mY)
                    f1 = color1.GetBrightness
                    f2 = color2.GetBrightness
                    ' A pixel is copied only when the brightness difference exceeds BrightDif in
                    ' either direction. With BrightDif 0.05 and frame 0 at 0.40, a value of 0.47
                    ' is copied but 0.43 is not. Equal brightness falls to the Else branch and is
                    ' never copied.
                    If f1 < f2 Then
                        If f1 + BrightDif < f2 Then pic2.SetPixel(mX, mY, color2)
                    Else
                        If f1 - BrightDif > f2 Then pic2.SetPixel(mX, mY, color2)
                    End If
                Next
            Next
            ' The composite is shown after each frame, and that displayed image is what is saved
            ' as the JPEG.
            PictureBox2.Image = pic2
            Me.Refresh()
            ' The per-frame copy is freed each step. pic1 lives until the loop ends.
            bmp.Dispose()


            'BMPファイルをJPGファイルに変換
            '読み込み
            PictureBox2.Image.Save(sJpegFile, System.Drawing.Imaging.ImageFormat.Jpeg)

            readStream.Close()
        Next i

        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = mVideoStartTime
        mVideoCurrentTime = mVideoStartTime
        AxWindowsMediaPlayer1.Ctlcontrols.play()
        AxWindowsMediaPlayer1.Ctlcontrols.pause()
        trcBarCurrent.Value = CInt(mVideoCurrentTime / mVideoTime * 100)
        pic1.Dispose()
        PictureBox4.Visible = False
        ProgressBar2.Visible = False
        Kill(mFileFolder & "/" & "v*.bmp")
        'HTMLファイル
        Write_html_Animation("m")

        Panel3.Visible = True
        Panel3.Enabled = True
        btnMax.Visible = True

    End Sub

    ''' <summary>
    ''' Overlay in reverse order, chosen when CheckBox1 is cleared. The last captured frame is both
    ''' the reference and the starting composite. For output j, frames j down to 0 are painted onto
    ''' the composite with the same brightness rule, and the composite is never reset between
    ''' outputs. Output j therefore holds every frame up to j, with frame 0 painted last. The nested
    ''' loops read about (n+1)(n+2)/2 frames for n steps.
    ''' </summary>
    Private Sub mImageConversion2Revers()
        Dim i As Integer 'jpegファイルに変換する時のカウンター
        Dim j As Integer
        Dim mFramNum As Integer
        Dim sJpegFile As String
        Dim sBmpFile As String
        Dim readStream As System.IO.FileStream
        Dim bmp As Bitmap
        Dim pic1 As Bitmap
        Dim pic2 As Bitmap
        Dim color1 As Color
        Dim color2 As Color
        Dim f1 As Single
        Dim f2 As Single
        Dim mX As Integer
        Dim mY As Integer

        Call mConversion()
        PictureBox4.Visible = True
        ProgressBar2.Visible = True

        mFramNum = CInt((mVideoEndTime - mVideoStartTime) / _
        (mFrameTime * NumericUpDown1.Value))

        ProgressBar2.Maximum = mFramNum
        ProgressBar2.Step = 1

        'ファイル名
        sBmpFile = mFileFolder & "/" & "v" & _
        Microsoft.VisualBasic.Right("00000" & Trim(CStr(mFramNum)), 5) & ".bmp"
        ' The starting file is the last one captured, index mFramNum.
        readStream = New System.IO.FileStream(sBmpFile, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        PictureBox2.Image = Image.FromStream(readStream)
        PictureBox3.Image = Image.FromStream(readStream)
        readStream.Close()

        pic2 = New Bitmap(PictureBox2.Image)
        pic1 = New Bitmap(PictureBox3.Image)
        Try
            Kill(mFileFolder & "/" & "m*.jpg")
        Catch
        End Try
        ' One JPEG per j, named by j, so the slideshow still runs from m00000 upward.
        For j = 0 To mFramNum

            ProgressBar2.Value = j
            sJpegFile = mFileFolder & "/" & "m" & _
              Microsoft.VisualBasic.Right("00000" & Trim(CStr(j)), 5) & ".jpg"
            lblPictureName.Text = "静止画:" & _
            Microsoft.VisualBasic.Right("00000" & Trim(CStr(j)), 5) & ".jpg"

            ' Walks from frame j back to frame 0, so lower-numbered frames are painted later and
            ' end on top where trails overlap.
            For i = j To 0 Step -1

                sBmpFile = mFileFolder & "/" & "v" & _
                Microsoft.VisualBasic.Right("00000" & Trim(CStr(i)), 5) & ".bmp"

                readStream = New System.IO.FileStream(sBmpFile, _
                System.IO.FileMode.Open, System.IO.FileAccess.Read)
                PictureBox4.Image = Image.FromStream(readStream)
                Me.Refresh()
                bmp = New Bitmap(PictureBox4.Image)

                ' Differences are measured against the last frame, not frame 0, so what counts as
                ' moved is relative to where the scene ends.
                For mY = 0 To mYMax - 1
                    For mX = 0 To mXMax - 1
                        color1 = pic1.GetPixel(mX, mY)
                        color2 = bmp.GetPixel(mX, mY)
                        f1 = color1.GetBrightness
                        f2 = color2.GetBrightness
                        If f1 < f2 Then
                            If f1 + BrightDif < f2 Then pic2.SetPixel(mX, mY, color2)
                        Else
                            If f1 - BrightDif > f2 Then pic2.SetPixel(mX, mY, color2)
                        End If
                    Next
                Next
                PictureBox2.Image = pic2
                Me.Refresh()
                bmp.Dispose()
                readStream.Close()
            Next i
            'BMPファイルをJPGファイルに変換
            '読み込み
            PictureBox2.Image.Save(sJpegFile, System.Drawing.Imaging.ImageFormat.Jpeg)
            Me.Refresh()


        Next j

        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = mVideoStartTime
        mVideoCurrentTime = mVideoStartTime
        AxWindowsMediaPlayer1.Ctlcontrols.play()
        AxWindowsMediaPlayer1.Ctlcontrols.pause()
        trcBarCurrent.Value = CInt(mVideoCurrentTime / mVideoTime * 100)
        pic1.Dispose()
        PictureBox4.Visible = False
        ProgressBar2.Visible = False
        Kill(mFileFolder & "/" & "v*.bmp")
        'HTMLファイル
        Write_html_Animation("m")

        Panel3.Visible = True
        Panel3.Enabled = True
        btnMax.Visible = True


    End Sub

    ''' <summary>
    ''' Same forward overlay as the brightness version, but a pixel is copied when any of its red,
    ''' green or blue values differs from frame 0 by the colour threshold.
    ''' </summary>
    Private Sub mImageConversion2RGB()
        Dim i As Integer 'jpegファイルに変換する時のカウンター
        Dim mFramNum As Integer
        Dim sJpegFile As String
        Dim sBmpFile As String
        Dim readStream As System.IO.FileStream
        Dim bmp As Bitmap
        Dim pic1 As Bitmap
        Dim pic2 As Bitmap
        Dim color1 As Color
        Dim color2 As Color
        Dim redS As Integer
        Dim greenS As Integer
        Dim blueS As Integer
        Dim redC As Integer
        Dim greenC As Integer
        Dim blueC As Integer
        Dim mX As Integer
        Dim mY As Integer

        Call mConversion()
        PictureBox4.Visible = True
        ProgressBar2.Visible = True


        'ファイル名
        sBmpFile = mFileFolder & "/" & "v00000" & ".bmp"

        readStream = New System.IO.FileStream(sBmpFile, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        PictureBox2.Image = Image.FromStream(readStream)
        PictureBox3.Image = Image.FromStream(readStream)
        readStream.Close()

        pic2 = New Bitmap(PictureBox2.Image)
        pic1 = New Bitmap(PictureBox3.Image)


        mFramNum = CInt((mVideoEndTime - mVideoStartTime) / _
        (mFrameTime * NumericUpDown1.Value))

        ProgressBar2.Maximum = mFramNum
        ProgressBar2.Step = 1
        Try
            Kill(mFileFolder & "/" & "m*.jpg")
        Catch
        End Try
        For i = 0 To mFramNum

            ProgressBar2.Value = i
            sBmpFile = mFileFolder & "/" & "v" & _
            Microsoft.VisualBasic.Right("00000" & Trim(CStr(i)), 5) & ".bmp"
            sJpegFile = mFileFolder & "/" & "m" & _
            Microsoft.VisualBasic.Right("00000" & Trim(CStr(i)), 5) & ".jpg"
            lblPictureName.Text = "静止画:" & _
            Microsoft.VisualBasic.Right("00000" & Trim(CStr(i)), 5) & ".jpg"

            readStream = New System.IO.FileStream(sBmpFile, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            PictureBox4.Image = Image.FromStream(readStream)
            Me.Refresh()
            bmp = New Bitmap(PictureBox4.Image)

            For mY = 0 To mYMax - 1
                For mX = 0 To mXMax - 1
                    color1 = pic1.GetPixel(mX, mY)
                    color2 = bmp.GetPixel(mX, mY)
                    redS = color1.R : greenS = color1.G : blueS = color1.B
                    redC = color2.R : greenC = color2.G : blueC = color2.B
                    ' With RGBDif 5 and a frame-0 red of 100, a red of 95 or less, or above 105,
                    ' copies the pixel. The low side uses <= and the high side uses <, so 95
                    ' counts and 105 does not. Any one channel crossing is enough.
                    If redC <= redS - RGBDif Or redS + RGBDif < redC Or _
                    greenC <= greenS - RGBDif Or greenS + RGBDif < greenC Or _
                    blueC <= blueS - RGBDif Or blueS + RGBDif < blueC Then _
                    pic2.SetPixel(mX, mY, color2)
                Next
            Next
            ' The composite is shown and then saved as mNNNNN.jpg, the same prefix as the
            ' brightness overlay.
            PictureBox2.Image = pic2
            Me.Refresh()
            bmp.Dispose()


            'BMPファイルをJPGファイルに変換
            '読み込み
            PictureBox2.Image.Save(sJpegFile, System.Drawing.Imaging.ImageFormat.Jpeg)

            readStream.Close()
        Next i

        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = mVideoStartTime
        mVideoCurrentTime = mVideoStartTime
        AxWindowsMediaPlayer1.Ctlcontrols.play()
        AxWindowsMediaPlayer1.Ctlcontrols.pause()
        trcBarCurrent.Value = CInt(mVideoCurrentTime / mVideoTime * 100)
        pic1.Dispose()
        PictureBox4.Visible = False
        ProgressBar2.Visible = False
        Kill(mFileFolder & "/" & "v*.bmp")
        'HTMLファイル
        Write_html_Animation("m")

        Panel3.Visible = True
        Panel3.Enabled = True
        btnMax.Visible = True

    End Sub

    ''' <summary>
    ''' Horizontal strip. The band marked by the frame panels is cut from each captured frame and
    ''' stacked downward, band i below band i-1, into one picture saved as Suihei.jpg. The panels
    ''' are hidden during capture and shown again at the end.
    ''' </summary>
    Private Sub mImageConversion3()
        Dim i As Integer 'jpegファイルに変換する時のカウンター
        Dim x1 As Integer
        Dim y1 As Integer
        Dim x2 As Integer
        Dim y2 As Integer
        Dim width As Integer
        Dim height As Integer
        Dim mFramNum As Integer
        Dim sJpegFile As String
        Dim sBmpFile As String
        Dim readStream As System.IO.FileStream
        Dim bmp As Bitmap
        Dim pic2 As Bitmap
        Dim color1 As Color

        PanelUpper.Visible = False
        PanelLower.Visible = False
        PanelLeft.Visible = False
        PanelRight.Visible = False

        Call mConversion()
        PictureBox4.Visible = True
        ProgressBar2.Visible = True

        ' Converts the band's on-screen position and size into image pixels. The factor is mXMax
        ' over the PictureBox1 width, which Timer3 makes 1. For example, a panel 150 px from a
        ' picture box top of 100 gives y1 = 50.
        x1 = CInt((PanelUpper.Left - PictureBox1.Left) / _
        PictureBox1.Width * mXMax)
        y1 = CInt((PanelUpper.Top - PictureBox1.Top) / _
        PictureBox1.Height * mYMax)
        width = CInt(PanelUpper.Width / PictureBox1.Width * mXMax)
        height = CInt(PanelLeft.Height / PictureBox1.Height * mYMax)

        'ファイル名
        sBmpFile = mFileFolder & "/" & "v00000" & ".bmp"

        ' The composite starts as a copy of frame 0, so any area no band covers keeps frame 0's
        ' pixels.
        readStream = New System.IO.FileStream(sBmpFile, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        PictureBox2.Image = Image.FromStream(readStream)
        readStream.Close()
        pic2 = New Bitmap(PictureBox2.Image)

        mFramNum = CInt((mVideoEndTime - mVideoStartTime) / _
        (mFrameTime * NumericUpDown1.Value))

        ProgressBar2.Maximum = mFramNum
        ProgressBar2.Step = 1

        ' Runs to mFramNum - 1, so mFramNum bands are used, matching the band size from mDrawBox.
        ' The last captured file is not read.
        For i = 0 To mFramNum - 1

            ProgressBar2.Value = i

            sBmpFile = mFileFolder & "/" & "v" & _
            Microsoft.VisualBasic.Right("00000" & Trim(CStr(i)), 5) & ".bmp"
            lblPictureName.Text = "静止画:" & _
            Microsoft.VisualBasic.Right("00000" & Trim(CStr(i)), 5) & ".bmp"

            '読み込み
            readStream = New System.IO.FileStream(sBmpFile, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            PictureBox4.Image = Image.FromStream(readStream)
            Me.Refresh()
            bmp = New Bitmap(PictureBox4.Image)

            For y2 = 0 To height - 1
                For x2 = 0 To width - 1
                    color1 = bmp.GetPixel(x2 + x1, y2 + y1)
                    ' Band i starts at row i*(height-1), so neighbouring bands share one row. With
                    ' a band height of 15, band 0 fills rows 0–14 and band 1 fills rows 14–28.
                    pic2.SetPixel(x2, y2 + i * (height - 1), color1)

                Next
            Next
            PictureBox2.Image = pic2

            Me.Refresh()
            bmp.Dispose()

            readStream.Close()

        Next i
        ' A single result file is saved and no slideshow is written. Panel3 therefore stays
        ' hidden, and only the enlarge button appears.
        lblPictureName.Text = "静止画: Suihei.jpg"
        sJpegFile = mFileFolder & "/" & "Suihei.jpg"
        PictureBox2.Image.Save(sJpegFile, System.Drawing.Imaging.ImageFormat.Jpeg)

        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = mVideoStartTime
        mVideoCurrentTime = mVideoStartTime
        AxWindowsMediaPlayer1.Ctlcontrols.play()
        AxWindowsMediaPlayer1.Ctlcontrols.pause()
        trcBarCurrent.Value = CInt(mVideoCurrentTime / mVideoTime * 100)

        PictureBox4.Visible = False
        ProgressBar2.Visible = False
        ' BMPs are deleted once the strip is saved.
        Kill(mFileFolder & "/" & "v*.bmp")

        btnMax.Visible = True

        ' The band frame is shown again so a new position can be chosen.
        PanelUpper.Visible = True
        PanelLower.Visible = True
        PanelLeft.Visible = True
        PanelRight.Visible = True

    End Sub

    ''' <summary>
    ''' Vertical strip. It works like the horizontal one but cuts a column band and places band i to
    ''' the right of band i-1. The result is saved as Suichoku.jpg.
    ''' </summary>
    Private Sub mImageConversion4()
        Dim i As Integer 'jpegファイルに変換する時のカウンター
        Dim x1 As Integer
        Dim y1 As Integer
        Dim x2 As Integer
        Dim y2 As Integer
        Dim width As Integer
        Dim height As Integer
        Dim mFramNum As Integer
        Dim sJpegFile As String
        Dim sBmpFile As String
        Dim readStream As System.IO.FileStream
        Dim bmp As Bitmap
        Dim pic2 As Bitmap
        Dim color1 As Color

        PanelUpper.Visible = False
        PanelLower.Visible = False
        PanelLeft.Visible = False
        PanelRight.Visible = False

        Call mConversion()
        PictureBox4.Visible = True
        ProgressBar2.Visible = True

        x1 = CInt((PanelUpper.Left - PictureBox1.Left) / _
        PictureBox1.Width * mXMax)
        y1 = CInt((PanelUpper.Top - PictureBox1.Top) / _
        PictureBox1.Height * mYMax)
        width = CInt(PanelUpper.Width / PictureBox1.Width * mXMax)
        height = CInt(PanelLeft.Height / PictureBox1.Height * mYMax)

        'ファイル名
        sBmpFile = mFileFolder & "/" & "v00000" & ".bmp"

        readStream = New System.IO.FileStream(sBmpFile, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        PictureBox2.Image = Image.FromStream(readStream)
        readStream.Close()
        pic2 = New Bitmap(PictureBox2.Image)

        mFramNum = CInt((mVideoEndTime - mVideoStartTime) / _
        (mFrameTime * NumericUpDown1.Value))

        ProgressBar2.Maximum = mFramNum
        ProgressBar2.Step = 1

        For i = 0 To mFramNum - 1

            ProgressBar2.Value = i

            sBmpFile = mFileFolder & "/" & "v" & _
            Microsoft.VisualBasic.Right("00000" & Trim(CStr(i)), 5) & ".bmp"
            lblPictureName.Text = "静止画:" & _
            Microsoft.VisualBasic.Right("00000" & Trim(CStr(i)), 5) & ".bmp"

            '読み込み
            readStream = New System.IO.FileStream(sBmpFile, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            PictureBox4.Image = Image.FromStream(readStream)
            Me.Refresh()
            bmp = New Bitmap(PictureBox4.Image)

            For y2 = 0 To height - 1
                For x2 = 0 To width - 1
                    ' The Try inside the loop skips a pixel that either bitmap cannot read or
                    ' write, and continues with the rest of the band.
                    Try
                        color1 = bmp.GetPixel(x2 + x1, y2 + y1)
                        ' Column band i starts at x = i*(width-1), so neighbouring bands share one
                        ' column.
                        pic2.SetPixel(x2 + i * (width - 1), y2, color1)
                    Catch
                    End Try
                Next
            Next
            PictureBox2.Image = pic2

            Me.Refresh()
            bmp.Dispose()

            readStream.Close()

        Next i
        lblPictureName.Text = "静止画: Suichoku.jpg"
        sJpegFile = mFileFolder & "/" & "Suichoku.jpg"
        PictureBox2.Image.Save(sJpegFile, System.Drawing.Imaging.ImageFormat.Jpeg)

        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = mVideoStartTime
        mVideoCurrentTime = mVideoStartTime
        AxWindowsMediaPlayer1.Ctlcontrols.play()
        AxWindowsMediaPlayer1.Ctlcontrols.pause()
        trcBarCurrent.Value = CInt(mVideoCurrentTime / mVideoTime * 100)

        PictureBox4.Visible = False
        ProgressBar2.Visible = False
        Kill(mFileFolder & "/" & "v*.bmp")

        btnMax.Visible = True

        PanelUpper.Visible = True
        PanelLower.Visible = True
        PanelLeft.Visible = True
        PanelRight.Visible = True

    End Sub

    ''' <summary>
    ''' Contact sheet. Each frame is shrunk and laid into an n-by-n grid on a full-size picture,
    ''' which is saved as all.jpg.
    ''' </summary>
    Private Sub mImageConversion5()
        Dim i As Integer 'jpegファイルに変換する時のカウンター
        Dim x2 As Integer
        Dim y2 As Integer
        Dim width As Integer
        Dim height As Integer
        Dim mFramNum As Integer
        Dim sJpegFile As String
        Dim sBmpFile As String
        Dim readStream As System.IO.FileStream
        Dim bmp As Bitmap
        Dim pic2 As Bitmap
        Dim color1 As Color


        Dim myXMax As Integer
        Dim myYMax As Integer
        Dim myMultiXd As Integer
        Dim myMultiYd As Integer

        Dim myPageNum As Integer = 1
        mFramNum = CInt((mVideoEndTime - mVideoStartTime) / _
        (mFrameTime * NumericUpDown1.Value))

        ' n is the smallest whole number whose square reaches the frame count. For 20 frames it is
        ' 5 (16 < 20 ≤ 25). A count of 0 or 1 keeps n at 1.
        Do Until myPageNum * myPageNum >= mFramNum
            myPageNum = myPageNum + 1
        Loop

        ' The full size is kept, and mXMax and mYMax are shrunk to one tile. For example, 440 ×
        ' 330 with n = 5 gives 88 × 66. They are restored at the end, so other methods see the
        ' full size again.
        myXMax = mXMax
        myYMax = mYMax
        mXMax = CInt(mXMax / myPageNum)
        mYMax = CInt(mYMax / myPageNum)

        Call mConversion()
        PictureBox4.Visible = True
        ProgressBar2.Visible = True

        width = mXMax
        height = mYMax

        'ファイル名
        sBmpFile = mFileFolder & "/" & "v00000" & ".bmp"

        ' The first frame is shown at once. The result bitmap is created blank at full size.
        readStream = New System.IO.FileStream(sBmpFile, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        PictureBox2.Image = Image.FromStream(readStream)
        readStream.Close()
        ' The grid is drawn on this blank bitmap, so unused cells stay empty.
        pic2 = New Bitmap(myXMax, myYMax)

        ProgressBar2.Maximum = mFramNum
        ProgressBar2.Step = 1
        myMultiXd = 0
        myMultiYd = 0
        For i = 0 To mFramNum - 1

            ProgressBar2.Value = i

            sBmpFile = mFileFolder & "/" & "v" & _
            Microsoft.VisualBasic.Right("00000" & Trim(CStr(i)), 5) & ".bmp"
            lblPictureName.Text = "静止画:" & _
            Microsoft.VisualBasic.Right("00000" & Trim(CStr(i)), 5) & ".bmp"

            '読み込み
            readStream = New System.IO.FileStream(sBmpFile, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            PictureBox4.Image = Image.FromStream(readStream)
            Me.Refresh()
            bmp = New Bitmap(PictureBox4.Image)

            For y2 = 0 To height - 1
                For x2 = 0 To width - 1
                    ' Shrinking keeps every n-th pixel in each direction, with no averaging.
                    color1 = bmp.GetPixel(x2 * myPageNum, y2 * myPageNum)
                    ' Tile placement at the column and row indices. Neighbouring tiles share one
                    ' pixel row and column, as in the strips.
                    pic2.SetPixel(x2 + myMultiXd * (width - 1), y2 + myMultiYd * (height - 1), color1)

                Next
            Next
            PictureBox2.Image = pic2
            Me.Refresh()
            bmp.Dispose()

            readStream.Close()
            ' Moves one cell to the right and wraps to the next row after n cells. With n = 5,
            ' frame 5 goes to row 1, column 0.
            myMultiXd = myMultiXd + 1
            If myMultiXd >= myPageNum Then
                myMultiXd = 0
                myMultiYd = myMultiYd + 1
            End If
        Next i
        lblPictureName.Text = "静止画: all.jpg"
        sJpegFile = mFileFolder & "/" & "all.jpg"
        PictureBox2.Image.Save(sJpegFile, System.Drawing.Imaging.ImageFormat.Jpeg)

        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = mVideoStartTime
        mVideoCurrentTime = mVideoStartTime
        AxWindowsMediaPlayer1.Ctlcontrols.play()
        AxWindowsMediaPlayer1.Ctlcontrols.pause()
        trcBarCurrent.Value = CInt(mVideoCurrentTime / mVideoTime * 100)

        PictureBox4.Visible = False
        ProgressBar2.Visible = False
        Kill(mFileFolder & "/" & "v*.bmp")
        ' Restores the full processing size kept before the shrink.
        mXMax = myXMax
        mYMax = myYMax

        btnMax.Visible = True

    End Sub
    ''' <summary>
    ''' Translucent overlay. Frame 0 becomes the picture, and each later frame is drawn over it at
    ''' 30% opacity. The picture after each frame is saved as zNNNNN.jpg, so later files show more
    ''' frames blended in. The BMPs are then deleted and a z slideshow is written.
    ''' </summary>
    Private Sub mImageConversion6()
        Dim i As Integer 'jpegファイルに変換する時のカウンター
        Dim mFramNum As Integer
        Dim sJpegFile As String
        Dim sBmpFile As String
        Dim readStream As System.IO.FileStream

        Call mConversion()
        ProgressBar2.Visible = True

        mFramNum = CInt((mVideoEndTime - mVideoStartTime) / _
        (mFrameTime * NumericUpDown1.Value))

        ProgressBar2.Maximum = mFramNum
        ProgressBar2.Step = 1

        Try
            ' Removes earlier z output. The empty Catch covers a folder without such files.
            Kill(mFileFolder & "/" & "z*.jpg")
        Catch
        End Try

        For i = 0 To mFramNum

            ProgressBar2.Value = i
            'ファイル名
            sBmpFile = mFileFolder & "/" & "v" & _
            Microsoft.VisualBasic.Right("00000" & Trim(CStr(i)), 5) & ".bmp"
            sJpegFile = mFileFolder & "/" & "z" & _
            Microsoft.VisualBasic.Right("00000" & Trim(CStr(i)), 5) & ".jpg"
            lblPictureName.Text = "静止画:" & Microsoft.VisualBasic.Right("00000" & Trim(CStr(i)), 5) & ".jpg"
            'BMPファイルをJPGファイルに変換
            '読み込み
            readStream = New System.IO.FileStream(sBmpFile, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            ' The first frame is decoded from the stream as the base picture. Later frames are
            ' blended into it.
            If i = 0 Then
                PictureBox2.Image = Image.FromStream(readStream)
            Else
                ' The frame is opened from its file a second time for drawing, apart from the
                ' stream opened above.
                Dim picImg As Image = Image.FromFile(sBmpFile)
                ' Drawing on PictureBox2.Image changes the composite in place. The following Save
                ' writes the picture accumulated so far.
                'Graphicsオブジェクトを作成
                Dim g As Graphics = Graphics.FromImage(PictureBox2.Image)
                '半透明のImageAttributesをつくる
                Dim ia As New System.Drawing.Imaging.ImageAttributes()
                ' Identity colour matrix with the alpha entry at 0.3, so the drawn frame keeps its
                ' colours at 30% opacity. Each pixel becomes about 0.7 × old + 0.3 × new. For
                ' example, an old red of 200 and a new red of 100 give 170.
                Dim cm As New System.Drawing.Imaging.ColorMatrix()
                cm.Matrix00 = 1.0F
                cm.Matrix11 = 1.0F
                cm.Matrix22 = 1.0F
                cm.Matrix33 = 0.3F
                cm.Matrix44 = 1.0F
                ia.SetColorMatrix(cm)
                'ImageAttributesオブジェクトを指定して描画
                g.DrawImage(picImg, _
                    New Rectangle(New Point(0, 0), picImg.Size), _
                    0, 0, picImg.Width, picImg.Height, _
                    GraphicsUnit.Pixel, ia)
                ' Repaints the box so the blend is visible during the loop.
                PictureBox2.Refresh()
                '後処理
                picImg.Dispose()
                ' The Graphics and attributes objects are released every iteration, because a new
                ' pair is created for each frame.
                g.Dispose()
                ia.Dispose()
            End If

            ' Both branches reach this Save, so z00000 is the plain first frame.
            PictureBox2.Image.Save(sJpegFile, System.Drawing.Imaging.ImageFormat.Jpeg)

            readStream.Close()


            Me.Refresh()

        Next i

        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = mVideoStartTime
        mVideoCurrentTime = mVideoStartTime
        AxWindowsMediaPlayer1.Ctlcontrols.play()
        AxWindowsMediaPlayer1.Ctlcontrols.pause()
        trcBarCurrent.Value = CInt(mVideoCurrentTime / mVideoTime * 100)
        ProgressBar2.Visible = False
        ' BMPs are deleted once every blended JPEG is written.
        Kill(mFileFolder & "/" & "v*.bmp")
        'HTMLファイル
        Write_html_Animation("z")

        Panel3.Visible = True
        Panel3.Enabled = True
        btnMax.Visible = True

    End Sub

    ''' <summary>
    ''' Clears the shown picture and playback state, then runs the conversion for the checked mode.
    ''' Each conversion captures the frames itself.
    ''' </summary>
    Private Sub btnHenkan_Click( _
     ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles btnHenkan.Click

        Timer2.Enabled = False
        Panel3.Visible = False
        btnMax.Visible = False
        mJpegNum = 0
        PictureBox2.Image = Nothing '前の画像をクリアーする

        ' Independent If tests. The radio buttons are mutually exclusive, so one conversion runs.
        If Radio1.Checked = True Then Call mImageConversion1()
        If Radio2.Checked = True Then
            ' With CheckBox1 checked, frames are overlaid in forward order. Otherwise the reverse
            ' order is used, so earlier frames end on top. The colour criterion has only the
            ' forward order.
            If RadioRGB.Checked = True Then
                Call mImageConversion2RGB()
            ElseIf CheckBox1.Checked = True Then
                Call mImageConversion2()
            Else
                Call mImageConversion2Revers()
            End If
        End If
        ' The strip and contact-sheet modes each produce one file, while the other modes produce a
        ' sequence.
        If Radio3.Checked = True Then Call mImageConversion3()
        If Radio4.Checked = True Then Call mImageConversion4()
        If Radio5.Checked = True Then Call mImageConversion5()
        If Radio6.Checked = True Then Call mImageConversion6()
    End Sub
#End Region

#Region "画像表示"
#Region "プログラム終了"
    ''' <summary>
    ''' Exits the application at once, in the same way as the menu item.
    ''' </summary>
    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        End
    End Sub
#End Region
    ''' <summary>
    ''' Shows saved picture mJpegNum from the sequence the current mode produced: s for plain, m for
    ''' both overlays, z for translucent. The strip and grid modes show nothing here.
    ''' </summary>
    Private Sub mPictureDisplay()

        Dim myFileName As String

        ' Any failure, such as a missing file after a mode change, stops automatic playback, so
        ' Timer2 does not keep retrying.
        Try
            If Radio1.Checked = True Then
                myFileName = mFileFolder & "/" & "s" & _
                Microsoft.VisualBasic.Right("00000" & Trim(CStr(mJpegNum)), 5) & ".jpg"
                lblPictureName.Text = "静止画: s" & Microsoft.VisualBasic.Right("00000" & Trim(CStr(mJpegNum)), 5) & ".jpg"
                Dim readStream As System.IO.FileStream = New System.IO.FileStream(myFileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                PictureBox2.Image = Image.FromStream(readStream)
                Me.Refresh()
                readStream.Close()
            End If
            If Radio2.Checked = True Then
                myFileName = mFileFolder & "/" & "m" & _
                Microsoft.VisualBasic.Right("00000" & Trim(CStr(mJpegNum)), 5) & ".jpg"
                lblPictureName.Text = "静止画: m" & Microsoft.VisualBasic.Right("00000" & Trim(CStr(mJpegNum)), 5) & ".jpg"
                Dim readStream As System.IO.FileStream = New System.IO.FileStream(myFileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                PictureBox2.Image = Image.FromStream(readStream)
                Me.Refresh()
                readStream.Close()
            End If
            If Radio6.Checked = True Then
                myFileName = mFileFolder & "/" & "z" & _
                Microsoft.VisualBasic.Right("00000" & Trim(CStr(mJpegNum)), 5) & ".jpg"
                lblPictureName.Text = "静止画: z" & Microsoft.VisualBasic.Right("00000" & Trim(CStr(mJpegNum)), 5) & ".jpg"
                Dim readStream As System.IO.FileStream = New System.IO.FileStream(myFileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                PictureBox2.Image = Image.FromStream(readStream)
                Me.Refresh()
                readStream.Close()
            End If
        Catch
            Timer2.Enabled = False
        End Try
    End Sub
    'スタートの圧縮画像を表示
    Private Sub btnPicStarTime_Click( _
     ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles btnPicStarTime.Click
        ' Stops playback and shows the first saved picture.
        Timer2.Enabled = False
        mJpegNum = 0

        Call mPictureDisplay()

    End Sub
    ' エンドの圧縮画像を表示する
    Private Sub btnPctEndTime_Click( _
       ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles btnPctEndTime.Click
        ' The last index is the frame count, which is the highest file number the sequence
        ' conversions write.
        Timer2.Enabled = False
        mJpegNum = CInt((mVideoEndTime - mVideoStartTime) / _
        (mFrameTime * NumericUpDown1.Value))
        Call mPictureDisplay()
    End Sub

    Private Sub btnPctPlay_Click( _
       ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles btnPctPlay.Click
        ' Timer2 takes the current speed before it starts advancing pictures.
        Timer2.Interval = mJpegSpeed
        Timer2.Enabled = True
    End Sub

    Private Sub btnPctLastFrame_Click( _
       ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles btnPctLastFrame.Click
        Timer2.Enabled = False
        ' Stepping back from 0 wraps to the last picture.
        mJpegNum = mJpegNum - 1
        If mJpegNum < 0 Then
            mJpegNum = CInt((mVideoEndTime - mVideoStartTime) / _
            (mFrameTime * NumericUpDown1.Value))
        End If
        Call mPictureDisplay()
    End Sub
    Private Sub btnPctNextFrame_Click( _
      ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles btnPctNextFrame.Click
        Timer2.Enabled = False
        ' Stepping past the last picture wraps to 0.
        mJpegNum = mJpegNum + 1
        If mJpegNum > CInt((mVideoEndTime - mVideoStartTime) / _
            (mFrameTime * NumericUpDown1.Value)) Then
            mJpegNum = 0
        End If
        Call mPictureDisplay()
    End Sub
    Private Sub btnPctPause_Click( _
     ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles btnPctPause.Click
        ' Stops automatic playback and leaves the current picture shown.
        Timer2.Enabled = False

    End Sub
    '連続写真の再生
    Private Sub Timer2_Tick( _
     ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles Timer2.Tick

        ' Each tick advances one picture and wraps to 0 after the last, so playback loops.
        mJpegNum = mJpegNum + 1
        If mJpegNum > CInt((mVideoEndTime - mVideoStartTime) / _
            (mFrameTime * NumericUpDown1.Value)) Then
            mJpegNum = 0
        End If
        Call mPictureDisplay()
    End Sub
    Private Sub btnSpeedUp_Click( _
     ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles btnSpeedUp.Click
        ' A shorter interval means faster playback, with a floor of 50 ms.
        mJpegSpeed = mJpegSpeed - 50
        If mJpegSpeed < 50 Then mJpegSpeed = 50
        Timer2.Interval = mJpegSpeed
    End Sub
#End Region

    ''' <summary>
    ''' Polls after a file is loaded until the player reports a non-zero image height, i.e. the
    ''' media is open. It then sets up the range, sizes and controls once and stops itself.
    ''' </summary>
    Private Sub Timer3_Tick( _
     ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles Timer3.Tick

        If AxWindowsMediaPlayer1.currentMedia.imageSourceHeight > 0 Then
            ' Duration comes from the media. The frame time is fixed at 1/30 s, whatever the
            ' video's actual rate.
            mVideoTime = AxWindowsMediaPlayer1.currentMedia.duration
            mFrameTime = 1 / 30

            ' A new video starts with the whole duration selected and the bars at 0, 0 and 100.
            mVideoStartTime = 0
            mVideoCurrentTime = 0
            mVideoEndTime = mVideoTime
            Call mVideoTimeDisplay()
            trcBarStart.Value = 0
            trcBarCurrent.Value = 0
            trcBarEnd.Value = 100

            myMediaH = AxWindowsMediaPlayer1.currentMedia.imageSourceHeight
            myMediaW = AxWindowsMediaPlayer1.currentMedia.imageSourceWidth
            ' PictureBox1 keeps its height and takes the video's aspect ratio for its width. For
            ' example, a height of 330 with a 640 × 480 video gives 440. The player and the other
            ' picture boxes get the same size, so captures and previews match.
            PictureBox1.Width = CInt(myPictureBoxH / myMediaH * myMediaW)
            PictureBox1.Height = myPictureBoxH
            AxWindowsMediaPlayer1.Width = PictureBox1.Width
            AxWindowsMediaPlayer1.Height = PictureBox1.Height
            PictureBox2.Width = PictureBox1.Width
            PictureBox2.Height = PictureBox1.Height
            PictureBox3.Width = PictureBox1.Width
            PictureBox3.Height = PictureBox1.Height
            PictureBox4.Width = PictureBox1.Width
            PictureBox4.Height = PictureBox1.Height

            ' The resized sizes and positions are stored as the values btnMax restores.
            myPictureBoxH = PictureBox1.Height
            myPictureBoxW = PictureBox1.Width

            myPictureBox2H = PictureBox2.Height
            myPictureBox2W = PictureBox2.Width
            myPictureBox2L = PictureBox2.Left
            myPictureBox2T = PictureBox2.Top

            ' The processing size equals the displayed size, which is also the captured bitmap
            ' size. The pixel loops therefore stay inside each frame.
            mXMax = PictureBox1.Width
            mYMax = PictureBox1.Height
            ' The click labels are laid along the player's right edge and bottom edge.
            lblClickV.Top = AxWindowsMediaPlayer1.Top
            lblClickV.Left = AxWindowsMediaPlayer1.Left + AxWindowsMediaPlayer1.Width
            lblClickV.Height = AxWindowsMediaPlayer1.Height
            lblClickH.Left = AxWindowsMediaPlayer1.Left
            lblClickH.Top = AxWindowsMediaPlayer1.Top + AxWindowsMediaPlayer1.Height
            lblClickH.Width = AxWindowsMediaPlayer1.Width

            ' Timer1 gets its polling rate but stays off until Play.
            Timer1.Interval = 100
            Timer1.Enabled = False
            ' Shows the frame rate implied by mFrameTime, which is 30.
            Label4.Text = Fix(1 / mFrameTime)
            Panel2.Visible = True
            Panel2.Enabled = True

            ' Stretching makes the video fill the control, so the screen capture holds the whole
            ' frame at the control's size.
            AxWindowsMediaPlayer1.stretchToFit = True
            ' Turning the timer off makes this set-up run once per loaded file.
            Timer3.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' A longer interval means slower playback, with a ceiling of 10000 ms.
    ''' </summary>
    Private Sub btnSpeedDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpeedDown.Click
        mJpegSpeed = mJpegSpeed + 50
        If mJpegSpeed > 10000 Then mJpegSpeed = 10000
        Timer2.Interval = mJpegSpeed
    End Sub

    ''' <summary>
    ''' The bar scale depends on the criterion: value 50 gives RGBDif 5 or BrightDif 0.05.
    ''' </summary>
    Private Sub HScrollBarT_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBarT.Scroll
        If RadioRGB.Checked = True Then
            RGBDif = CInt(HScrollBarT.Value / 10.0F)
        Else
            BrightDif = HScrollBarT.Value / 1000.0F
        End If

    End Sub

    ''' <summary>
    ''' Restores the default threshold. The bar is set from the brightness default of 0.05 (value
    ''' 50), and whichever threshold is active is then read back from the bar, so RGB mode also
    ''' returns to 5.
    ''' </summary>
    Private Sub btnT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnT.Click
        BrightDif = 0.05
        HScrollBarT.Value = BrightDif * 1000
        If RadioRGB.Checked = True Then
            RGBDif = CInt(HScrollBarT.Value / 10.0F)
        Else
            BrightDif = HScrollBarT.Value / 1000.0F
        End If
    End Sub

    ''' <summary>
    ''' Builds an HTML page whose script cycles through prefixNNNNN.jpg in mFileFolder. It writes
    ''' the page as animation_&lt;prefix&gt;.html and saves six form images as logo2.gif to
    ''' logo7.gif, which the page uses as its buttons.
    ''' </summary>
    Private Sub Write_html_Animation(ByVal mPictureFileName As String)
        Dim myFileNum As Integer
        Dim j As Integer
        Dim mPicNum As Integer
        Dim mStr As String

        ' Same frame count as the conversions, so the page covers the files that were written.
        mPicNum = CInt((mVideoEndTime - mVideoStartTime) / _
        (mFrameTime * NumericUpDown1.Value))

        mStr = "<!DOCTYPE HTML PUBLIC " & ControlChars.Quote & "-//W3C//DTD HTML 4.01 Transitional//EN" & ControlChars.Quote & ">" & ControlChars.CrLf
        mStr = mStr & "<HTML>" & ControlChars.CrLf & "<HEAD>" & ControlChars.CrLf
        mStr = mStr & "<META http-equiv=" & ControlChars.Quote & "Content-Type" & ControlChars.Quote & " content=" & ControlChars.Quote & "text/html; charset=Shift_JIS" & ControlChars.Quote & ">" & ControlChars.CrLf
        mStr = mStr & "<META http-equiv=" & ControlChars.Quote & "Content-Style-Type" & ControlChars.Quote & " content=" & ControlChars.Quote & "text/css" & ControlChars.Quote & ">" & ControlChars.CrLf
        mStr = mStr & "<META name=" & ControlChars.Quote & "generator" & ControlChars.Quote & " content=" & ControlChars.Quote & "多重露光　動画→静止画　変換・合成" & ControlChars.Quote & ">" & ControlChars.CrLf
        mStr = mStr & "<TITLE>多重露光　動画→静止画　変換・合成</TITLE>" & ControlChars.CrLf
        mStr = mStr & "<SCRIPT LANGUAGE=" & ControlChars.Quote & "JavaScript" & ControlChars.Quote & ">" & ControlChars.CrLf
        ' Script state: i for the preload loop, j for the next picture index, and t as the delay
        ' in milliseconds between pictures.
        mStr = mStr & "<!--" & ControlChars.CrLf & "var i=1;" & ControlChars.CrLf & "var j=1;" & ControlChars.CrLf & "var t= 300 ;" & ControlChars.CrLf
        mStr = mStr & "  picture1=new Array();" & ControlChars.CrLf
        ' Script array slots 1 to the frame count. The first picture, 00000, is used only as the
        ' image's initial source.
        mStr = mStr & "  for ( i=1; i<=" & mPicNum & "; i++){" & ControlChars.CrLf
        mStr = mStr & "    picture1[i] = new Image();" & ControlChars.CrLf
        mStr = mStr & "  };" & ControlChars.CrLf
        ' One line per picture sets its source, so the browser preloads prefix00001.jpg to the
        ' last file.
        For j = 1 To mPicNum
            mStr = mStr & " picture1[" & CStr(j) & "].src = " & ControlChars.Quote & mPictureFileName
            mStr = mStr & Microsoft.VisualBasic.Right("00000" & Trim(CStr(j)), 5) & ".jpg" & ControlChars.Quote & ";" & ControlChars.CrLf
        Next
        mStr = mStr & ControlChars.CrLf
        mStr = mStr & "  function slideshow(){" & ControlChars.CrLf
        mStr = mStr & "    img1.src = picture1[j].src;" & ControlChars.CrLf
        ' The script shows picture j, then advances j and wraps to 1 after the last picture.
        mStr = mStr & "  j++;" & ControlChars.CrLf & "    if(j>=" & mPicNum + 1 & "){" & ControlChars.CrLf & "      j=1;" & ControlChars.CrLf & "    }" & ControlChars.CrLf
        mStr = mStr & "    setTimeout(" & ControlChars.Quote & "slideshow()" & ControlChars.Quote & ", t );" & ControlChars.CrLf
        mStr = mStr & "  }" & ControlChars.CrLf & ControlChars.CrLf
        mStr = mStr & "function speeddown(){ t=t + 200 }" & ControlChars.CrLf
        mStr = mStr & "function speedup(){ t=t-100;" & ControlChars.CrLf
        mStr = mStr & "  if(t<=100){t=100}" & ControlChars.CrLf & "}" & ControlChars.CrLf
        mStr = mStr & "function beforePicture(){" & ControlChars.CrLf
        ' A delay of 600000 ms, ten minutes, halts the cycle. Going back subtracts 2, because
        ' slideshow has already moved j past the picture on screen. Below 1 it wraps to the last
        ' picture.
        mStr = mStr & "  t=600000;" & ControlChars.CrLf
        mStr = mStr & "  j=j-2;" & ControlChars.CrLf
        mStr = mStr & "  if(j<1){j=" & mPicNum & "};" & ControlChars.CrLf
        mStr = mStr & "  slideshow();" & ControlChars.CrLf & "}" & ControlChars.CrLf
        mStr = mStr & "function nextPicture(){ " & ControlChars.CrLf
        mStr = mStr & "  t=600000;" & ControlChars.CrLf
        mStr = mStr & "  slideshow();" & ControlChars.CrLf & "}" & ControlChars.CrLf
        mStr = mStr & "function stopPicture(){ t=600000}" & ControlChars.CrLf
        mStr = mStr & "function playPicture(){ t= 300" & ControlChars.CrLf
        mStr = mStr & "  slideshow();" & ControlChars.CrLf & "}" & ControlChars.CrLf
        mStr = mStr & "//-->" & ControlChars.CrLf
        mStr = mStr & "</SCRIPT>" & ControlChars.CrLf & "</HEAD>" & ControlChars.CrLf
        ' The page starts the slideshow when it finishes loading.
        mStr = mStr & "<BODY " & " onload=" & ControlChars.Quote & "slideshow()" & ControlChars.Quote & " bgcolor=" & ControlChars.Quote & "#ccffff" & ControlChars.Quote & " text=" & ControlChars.Quote & "#000000" & ControlChars.Quote & " link=" & ControlChars.Quote & "#0000cc" & ControlChars.Quote & " vlink=" & ControlChars.Quote & "#990099" & ControlChars.Quote & " alink=" & ControlChars.Quote & "#ff0000" & ControlChars.Quote & ">" & ControlChars.CrLf
        mStr = mStr & "<DIV style=" & ControlChars.Quote & "top : 1px;left : 150px;" & ControlChars.CrLf & " position : absolute;" & ControlChars.CrLf
        mStr = mStr & "  z-index : 1;" & ControlChars.CrLf
        mStr = mStr & ControlChars.Quote & " id=" & ControlChars.Quote & "img100" & ControlChars.Quote & "><IMG src=" & ControlChars.Quote & mPictureFileName & "00000.jpg" & ControlChars.Quote & ControlChars.CrLf
        ' The image width follows PictureBox2 and the height is fixed at 600.
        mStr = mStr & " id=img1 width=" & ControlChars.Quote & PictureBox2.Width & ControlChars.Quote & " height=" & ControlChars.Quote & "600" & ControlChars.Quote & " border=" & ControlChars.Quote & "1" & ControlChars.Quote & "></DIV>" & ControlChars.CrLf
        mStr = mStr & "<DIV style=" & ControlChars.Quote & "top : 110px;left : 0px;" & ControlChars.CrLf & " position : absolute;" & ControlChars.CrLf
        mStr = mStr & "  z-index : 11;" & ControlChars.CrLf
        ' Speed buttons: logo2 calls speedup and logo3 calls speeddown. The picture-step and play
        ' buttons follow.
        mStr = mStr & ControlChars.Quote & " id=" & ControlChars.Quote & "img11" & ControlChars.Quote & "><IMG src=" & ControlChars.Quote & "logo2.gif" & ControlChars.Quote & " onClick=" & ControlChars.Quote & "speedup()" & ControlChars.Quote & " STYLE=" & ControlChars.Quote & "cursor:hand " & ControlChars.Quote & " width=" & ControlChars.Quote & "130" & ControlChars.Quote & " height=" & ControlChars.Quote & "21" & ControlChars.Quote & " border=" & ControlChars.Quote & "0" & ControlChars.Quote & "></DIV>" & ControlChars.CrLf
        mStr = mStr & "<DIV style=" & ControlChars.Quote & "top : 140px;left : 0px;" & ControlChars.CrLf & " position : absolute;" & ControlChars.CrLf
        mStr = mStr & "  z-index : 12;" & ControlChars.CrLf
        mStr = mStr & ControlChars.Quote & " id=" & ControlChars.Quote & "img12" & ControlChars.Quote & "><IMG src=" & ControlChars.Quote & "logo3.gif" & ControlChars.Quote & " onClick=" & ControlChars.Quote & "speeddown()" & ControlChars.Quote & " STYLE=" & ControlChars.Quote & "cursor:hand " & ControlChars.Quote & " width=" & ControlChars.Quote & "130" & ControlChars.Quote & " height=" & ControlChars.Quote & "21" & ControlChars.Quote & " border=" & ControlChars.Quote & "0" & ControlChars.Quote & "></DIV>" & ControlChars.CrLf
        mStr = mStr & "<DIV style=" & ControlChars.Quote & "top : 55px;left : 0px;" & ControlChars.CrLf & " position : absolute;" & ControlChars.CrLf
        mStr = mStr & "  z-index : 28;" & ControlChars.CrLf
        mStr = mStr & ControlChars.Quote & " id=" & ControlChars.Quote & "img28" & ControlChars.Quote & "><IMG src=" & ControlChars.Quote & "logo4.gif" & ControlChars.Quote & " onClick=" & ControlChars.Quote & "beforePicture()" & ControlChars.Quote & " STYLE=" & ControlChars.Quote & "cursor:hand " & ControlChars.Quote & " width=" & ControlChars.Quote & "40" & ControlChars.Quote & " height=" & ControlChars.Quote & "50" & ControlChars.Quote & " border=" & ControlChars.Quote & "0" & ControlChars.Quote & "></DIV>" & ControlChars.CrLf
        mStr = mStr & "<DIV style=" & ControlChars.Quote & "top : 55px;left : 35px;" & ControlChars.CrLf & " position : absolute;" & ControlChars.CrLf
        mStr = mStr & "  z-index : 29;" & ControlChars.CrLf
        mStr = mStr & ControlChars.Quote & " id=" & ControlChars.Quote & "img29" & ControlChars.Quote & "><IMG src=" & ControlChars.Quote & "logo5.gif" & ControlChars.Quote & " onClick=" & ControlChars.Quote & "nextPicture()" & ControlChars.Quote & " STYLE=" & ControlChars.Quote & "cursor:hand " & ControlChars.Quote & " width=" & ControlChars.Quote & "40" & ControlChars.Quote & " height=" & ControlChars.Quote & "50" & ControlChars.Quote & " border=" & ControlChars.Quote & "0" & ControlChars.Quote & "></DIV>" & ControlChars.CrLf
        mStr = mStr & "<DIV style=" & ControlChars.Quote & "top : 55px;left : 70px;" & ControlChars.CrLf & " position : absolute;" & ControlChars.CrLf
        mStr = mStr & "  z-index : 30;" & ControlChars.CrLf
        mStr = mStr & ControlChars.Quote & " id=" & ControlChars.Quote & "img30" & ControlChars.Quote & "><IMG src=" & ControlChars.Quote & "logo6.gif" & ControlChars.Quote & " onClick=" & ControlChars.Quote & "stopPicture()" & ControlChars.Quote & " STYLE=" & ControlChars.Quote & "cursor:hand " & ControlChars.Quote & " width=" & ControlChars.Quote & "40" & ControlChars.Quote & " height=" & ControlChars.Quote & "50" & ControlChars.Quote & " border=" & ControlChars.Quote & "0" & ControlChars.Quote & "></DIV>" & ControlChars.CrLf
        mStr = mStr & "<DIV style=" & ControlChars.Quote & "top : 55px;left : 105px;" & ControlChars.CrLf & " position : absolute;" & ControlChars.CrLf
        mStr = mStr & "  z-index : 31;" & ControlChars.CrLf
        mStr = mStr & ControlChars.Quote & " id=" & ControlChars.Quote & "img31" & ControlChars.Quote & "><IMG src=" & ControlChars.Quote & "logo7.gif" & ControlChars.Quote & " onClick=" & ControlChars.Quote & "playPicture()" & ControlChars.Quote & " STYLE=" & ControlChars.Quote & "cursor:hand " & ControlChars.Quote & " width=" & ControlChars.Quote & "40" & ControlChars.Quote & " height=" & ControlChars.Quote & "50" & ControlChars.Quote & " border=" & ControlChars.Quote & "0" & ControlChars.Quote & "></DIV>" & ControlChars.CrLf

        ' The legacy file-number API writes the page. FileClose with no arguments closes every
        ' file opened this way.
        myFileNum = FreeFile()
        FileOpen(myFileNum, mFileFolder & "/animation_" & mPictureFileName & ".html", OpenMode.Output)
        Print(myFileNum, mStr)
        FileClose()
        ' The button images are saved next to the page under the names the IMG tags use.
        PictureBoxLogo2.Image.Save(mFileFolder & "/logo2.gif", _
        System.Drawing.Imaging.ImageFormat.Gif)
        PictureBoxLogo3.Image.Save(mFileFolder & "/logo3.gif", _
        System.Drawing.Imaging.ImageFormat.Gif)
        btnLastFrame.Image.Save(mFileFolder & "/logo4.gif", _
        System.Drawing.Imaging.ImageFormat.Gif)
        btnNextFrame.Image.Save(mFileFolder & "/logo5.gif", _
        System.Drawing.Imaging.ImageFormat.Gif)
        btnPause.Image.Save(mFileFolder & "/logo6.gif", _
        System.Drawing.Imaging.ImageFormat.Gif)
        btnPlay.Image.Save(mFileFolder & "/logo7.gif", _
        System.Drawing.Imaging.ImageFormat.Gif)
    End Sub
    ''' <summary>
    ''' Toggles between the normal layout and a view that shows only the result picture, enlarged.
    ''' The button's own text records which view is active.
    ''' </summary>
    Private Sub btnMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMax.Click
        If btnMax.Text = "拡大表示" Then
            btnMax.Text = "表示を戻す"
            PictureBox1.Visible = False
            PictureBox4.Visible = False
            GroupBox1.Visible = False
            GroupBox2.Visible = False
            GroupBox3.Visible = False
            GroupBox4.Visible = False
            Panel2.Visible = False
            lblVideoName.Visible = False
            AxWindowsMediaPlayer1.Visible = False
            lblPictureName.Left = 550
            btnMax.Left = 5
            btnMax.Top = 8
            ' Panel3 moves next to the button only in the sequence modes, which are the modes that
            ' show it.
            If Radio1.Checked = True OrElse Radio2.Checked = True OrElse Radio6.Checked = True Then
                Panel3.Left = btnMax.Left + btnMax.Width + 10
                Panel3.Top = btnMax.Top
            End If
            ' In the strip modes, the band frame is hidden so it does not sit over the enlarged
            ' picture.
            If Radio3.Checked = True OrElse Radio4.Checked = True Then
                PanelUpper.Visible = False
                PanelLower.Visible = False
                PanelLeft.Visible = False
                PanelRight.Visible = False
            End If
            PictureBox2.Left = 50
            PictureBox2.Top = btnMax.Top + btnMax.Height + 20
            ' Height 900 with the width at the same aspect as PictureBox1. For example, 440 × 330
            ' gives 1200 × 900.
            PictureBox2.Width = CInt(PictureBox1.Width / PictureBox1.Height * 900)
            PictureBox2.Height = 900
        Else ' すでに拡大表示中
            PictureBox1.Visible = True
            GroupBox1.Visible = True
            GroupBox2.Visible = True
            GroupBox3.Visible = True
            GroupBox4.Visible = True
            Panel2.Visible = True
            lblVideoName.Visible = True
            AxWindowsMediaPlayer1.Visible = True
            lblPictureName.Left = 500
            ' Restores the positions and sizes recorded at load and after Timer3.
            btnMax.Left = myBtnMaxL
            btnMax.Top = myBtnMaxT
            If Radio1.Checked = True OrElse Radio2.Checked = True OrElse Radio6.Checked = True Then
                Panel3.Left = myPanel3L
                Panel3.Top = myPanel3T
            End If
            PictureBox2.Left = myPictureBox2L
            PictureBox2.Top = myPictureBox2T
            PictureBox2.Width = myPictureBox2W
            PictureBox2.Height = myPictureBox2H
            btnMax.Text = "拡大表示"
            If Radio3.Checked = True OrElse Radio4.Checked = True Then
                PanelUpper.Visible = True
                PanelLower.Visible = True
                PanelLeft.Visible = True
                PanelRight.Visible = True
            End If
        End If


    End Sub

    ''' <summary>
    ''' CheckBox1 and CheckBox2 act as a pair, with exactly one checked. Each handler sets the other
    ''' box. The second handler then finds the first box already in the state it would set, so the
    ''' chain stops.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            CheckBox2.Checked = False
        Else
            CheckBox2.Checked = True
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            CheckBox1.Checked = False
        Else
            CheckBox1.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Only file drags are accepted, and they are shown as a copy.
    ''' </summary>
    Private Sub Form1_DragEnter(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub Form1_DragDrop(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragDrop
        ' Only the first of the dropped files is used.
        mFileName = e.Data.GetData(DataFormats.FileDrop)(0)
        Call subDragDropFileLoad()
    End Sub

    ''' <summary>
    ''' Prepares a dropped file the same way the dialog path does once it has a file name. It
    ''' enables the groups, makes the output folder, sets the labels and starts the Timer3 poll.
    ''' </summary>
    Private Sub subDragDropFileLoad()

        GroupBox2.Enabled = True
        GroupBox3.Enabled = True
        GroupBox4.Enabled = True
        Panel3.Visible = False
        mJpegNum = 0 'ビデオを打った時にカウンターを 0 にする


        ' The output folder is the path without its extension, as in the dialog path.
        If InStrRev(mFileName, ".") > 0 Then
            mFileFolder = Microsoft.VisualBasic.Left(mFileName, InStrRev(mFileName, ".") - 1)
        Else
            mFileFolder = mFileName
        End If
        ' The error when the folder already exists is ignored, so the video can be processed
        ' again.
        Try
            MkDir(mFileFolder)
        Catch
        End Try
        lblVideoName.Text = "動画:" & Microsoft.VisualBasic.Right(mFileName, Len(mFileName) - InStrRev(mFileName, "\"))
        lblPictureName.Text = "静止画"


        AxWindowsMediaPlayer1.URL = mFileName

        AxWindowsMediaPlayer1.Ctlcontrols.play()
        Timer3.Interval = 100
        Timer3.Enabled = True
    End Sub


End Class
