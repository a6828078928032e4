''' <summary>
''' Stand-in for the Windows Media Player ActiveX control, which cannot be had here. It is not the
''' player: ffprobe reads the clip's size and length, and ffmpeg decodes the frame at the current
''' position, which the control paints scaled over its bounds. It has only the members Form1 uses.
''' </summary>
Public Class AxWindowsMediaPlayer
    Inherits Control
    Implements System.ComponentModel.ISupportInitialize

    Dim mURL As String = ""
    Dim mFrame As Bitmap

    Public Property OcxState As AxHost.State
    Public Property uiMode As String
    Public Property stretchToFit As Boolean
    Public Property currentMedia As New PlayerMedia
    Public ReadOnly Property Ctlcontrols As PlayerControls

    Sub New()
        BackColor = Color.Black
        ResizeRedraw = True
        Ctlcontrols = New PlayerControls(Me)
    End Sub

    ''' <summary>
    ''' Opening a clip asks ffprobe for its size and length and shows its first frame. A file that
    ''' ffprobe can't read leaves the size at 0.
    ''' </summary>
    Public Property URL As String
        Get
            Return mURL
        End Get
        Set(ByVal value As String)
            close()
            mURL = value
            currentMedia = PlayerMedia.Probe(value)
            Ctlcontrols.currentPosition = 0
        End Set
    End Property

    Public Sub close()
        Ctlcontrols.pause()
        mURL = ""
        currentMedia = New PlayerMedia
        ShowFrame(0)
    End Sub

    ''' <summary>
    ''' Decodes the frame at the given time and paints it at once, so a screen grab that follows
    ''' takes that very frame. ffmpeg gives no frame at or just before the end, so there the last
    ''' frame is taken from the clip's final second played in reverse.
    ''' </summary>
    Friend Sub ShowFrame(ByVal position As Double)
        Dim frame As Bitmap = Nothing
        If currentMedia.imageSourceHeight > 0 Then
            frame = Decode("-ss " & position.ToString(Globalization.CultureInfo.InvariantCulture) & " -i """ & mURL & """")
            If frame Is Nothing Then frame = Decode("-sseof -1 -i """ & mURL & """ -vf reverse")
        End If
        If mFrame IsNot Nothing Then mFrame.Dispose()
        mFrame = frame
        Refresh()
    End Sub

    Private Shared Function Decode(ByVal input As String) As Bitmap
        Dim info As New ProcessStartInfo("ffmpeg", "-v error " & input & " -frames:v 1 -f image2pipe -vcodec bmp -")
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        Dim buffer As New IO.MemoryStream
        Using ffmpeg As Process = Process.Start(info)
            ffmpeg.StandardOutput.BaseStream.CopyTo(buffer)
            ffmpeg.WaitForExit()
        End Using
        If buffer.Length = 0 Then Return Nothing
        Return New Bitmap(buffer)
    End Function

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        If mFrame IsNot Nothing Then e.Graphics.DrawImage(mFrame, ClientRectangle)
        MyBase.OnPaint(e)
    End Sub

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
    End Sub
End Class

''' <summary>
''' Play, pause and the position in seconds. While playing, the position runs on with the clock and
''' the frame is repainted every 100 ms; it stays between 0 and the clip's length.
''' </summary>
Public Class PlayerControls
    Dim mPlayer As AxWindowsMediaPlayer
    Dim mPosition As Double
    Dim mClock As New Stopwatch
    Dim WithEvents mTimer As New Timer With {.Interval = 100}

    Friend Sub New(ByVal player As AxWindowsMediaPlayer)
        mPlayer = player
    End Sub

    Public Property currentPosition As Double
        Get
            Return Math.Min(mPosition + mClock.Elapsed.TotalSeconds, mPlayer.currentMedia.duration)
        End Get
        Set(ByVal value As Double)
            mPosition = Math.Max(0, Math.Min(value, mPlayer.currentMedia.duration))
            mPlayer.ShowFrame(mPosition)
            If mClock.IsRunning Then mClock.Restart()
        End Set
    End Property

    Public Sub play()
        mClock.Start()
        mTimer.Enabled = True
    End Sub

    Public Sub pause()
        mPosition = currentPosition
        mClock.Reset()
        mTimer.Enabled = False
    End Sub

    Private Sub mTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mTimer.Tick
        If currentPosition >= mPlayer.currentMedia.duration Then pause()
        mPlayer.ShowFrame(currentPosition)
    End Sub
End Class

''' <summary>
''' The clip's video size in pixels and its length in seconds, all 0 when nothing is open.
''' </summary>
Public Class PlayerMedia
    Public imageSourceWidth As Integer
    Public imageSourceHeight As Integer
    Public duration As Double

    Friend Shared Function Probe(ByVal path As String) As PlayerMedia
        Dim media As New PlayerMedia
        Dim info As New ProcessStartInfo("ffprobe", "-v error -select_streams v:0 -show_entries stream=width,height:format=duration -of default=nw=1 """ & path & """")
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        Using ffprobe As Process = Process.Start(info)
            For Each line As String In ffprobe.StandardOutput.ReadToEnd().Split(ControlChars.Lf)
                Dim pair() As String = line.Split("="c)
                If pair(0) = "width" Then media.imageSourceWidth = Val(pair(1))
                If pair(0) = "height" Then media.imageSourceHeight = Val(pair(1))
                If pair(0) = "duration" Then media.duration = Val(pair(1))
            Next
            ffprobe.WaitForExit()
        End Using
        Return media
    End Function
End Class
