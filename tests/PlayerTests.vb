''' <summary>
''' Each test drives the playback side of the form on a 2 s, 30 fps clip with the default interval
''' of 1. It covers loading, play and pause, frame steps, the range sliders and the mode buttons.
''' Positions are read in seconds from Ctlcontrols.currentPosition. The range sliders count 50 steps
''' a second, so slider 25 is 0.5 s.
''' </summary>
Public Class PlayerTests

    <Fact>
    Sub StartShowsTheMainWindowWithItsFileMenu()
        Using form As New Form1
            form.Show()
            Application.DoEvents()
            Assert.True(form.Visible)
            ' The first top menu item must be the file menu.
            Assert.Equal("ファイル", form.Menu.MenuItems(0).Text)
        End Using
    End Sub

    <Fact>
    Sub DroppedClipGetsItsFolderAndFillsTheLabels()
        Dim path As String = Clip("load")
        Using form As Form1 = Open(path)
            Assert.True(IO.Directory.Exists(IO.Path.ChangeExtension(path, Nothing)))
            Assert.Equal("2秒間の動画から", form.Label3.Text)
            ' 2 s at 30 frames a second with an interval of 1 gives 60 pictures.
            Assert.Equal("処理する静止画は 60枚", form.Label6.Text)
            ' The player takes the clip's 160 by 120 shape: four wide for every three high.
            Assert.Equal(form.PictureBox1.Height * 4 \ 3, form.AxWindowsMediaPlayer1.Width)
        End Using
    End Sub

    <Fact>
    Sub FileThatIsNoVideoLeavesTheProgramWaiting()
        Dim path As String = IO.Path.ChangeExtension(Clip("notes"), ".txt")
        IO.File.WriteAllText(path, "no video")
        Using form As New Form1
            form.Show()
            Drop(form, path)
            ' Open would wait for Panel2, which never shows here, so a fixed half second is pumped
            ' instead.
            Pump(Function() False, 0.5)
            Assert.True(form.Timer3.Enabled)
            ' With no video, setup stays unfinished: Timer3 keeps running and Panel2 stays hidden.
            Assert.False(form.Panel2.Visible)
        End Using
    End Sub

    <Fact>
    Sub PlayRunsOnAndStopsAtTheEndOfTheRange()
        Using form As Form1 = Open(Clip("play"))
            form.trcBarEnd.Value = 50
            ' Slider value 50 is 1 s, so play from the start must stop by then.
            Raise(form.trcBarEnd, "OnScroll", EventArgs.Empty)
            form.btnStartTime.PerformClick()
            ' Pauses on the tick that moves the slider to 20. Under Mono, DoEvents goes on while the
            ' timers keep it busy, so a pause after Pump could come at the end of the range.
            Dim pauseAt20 As EventHandler = Sub(sender, e)
                                                If form.trcBarCurrent.Value >= 20 Then form.btnPause.PerformClick()
                                            End Sub
            AddHandler form.Timer1.Tick, pauseAt20
            form.btnPlay.PerformClick()
            Pump(Function() Not form.Timer1.Enabled)
            RemoveHandler form.Timer1.Tick, pauseAt20
            Dim position As Double = form.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition
            ' Slider 20 is 0.4 s; the range allows for the timer ticks on either side of the
            ' pause.
            Assert.InRange(position, 0.2, 0.9)
            Pump(Function() False, 0.3)
            ' While paused, the position must not move with the clock.
            Assert.Equal(position, form.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
            form.btnPlay.PerformClick()
            Pump(Function() Not form.Timer1.Enabled)
            Assert.Equal(1 - 1 / 29, form.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition, 3)
        End Using
    End Sub

    <Fact>
    Sub FramesStepInsideTheRange()
        Using form As Form1 = Open(Clip("step"))
            form.btnStartTime.PerformClick()
            form.btnNextFrame.PerformClick()
            ' One step is one frame, 1 / 30 s.
            Assert.Equal(1 / 30, form.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition, 3)
            form.btnLastFrame.PerformClick()
            form.btnLastFrame.PerformClick()
            ' The second backward step would go below the start of the range, so the position
            ' stays at 0.
            Assert.Equal(0, form.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition, 3)
            form.btnEndTime.PerformClick()
            form.btnNextFrame.PerformClick()
            form.btnNextFrame.PerformClick()
            Assert.Equal(2 - 1 / 29 + 1 / 30, form.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition, 3)
        End Using
    End Sub

    <Fact>
    Sub SlidersAndIntervalSetTheRangeAndThePictureCount()
        Using form As Form1 = Open(Clip("range"))
            form.trcBarStart.Value = 25
            Raise(form.trcBarStart, "OnScroll", EventArgs.Empty)
            ' Slider 25 is 0.5 s, and the current slider follows the start slider.
            Assert.Equal(0.5, form.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition, 3)
            Assert.Equal(25, form.trcBarCurrent.Value)
            Assert.Equal("1.5秒間の動画から", form.Label3.Text)
            form.NumericUpDown1.Value = 15
            ' 1.5 s is 45 frames, and an interval of 15 takes 3 of them.
            Assert.Equal("処理する静止画は 3枚", form.Label6.Text)
            form.trcBarStart.Value = 100
            Raise(form.trcBarStart, "OnScroll", EventArgs.Empty)
            Assert.Equal(100, form.trcBarStart.Value)
            ' Moving the start to 100, the 2 s end, leaves the range label at 1.5 s.
            Assert.Equal("1.5秒間の動画から", form.Label3.Text)
        End Using
    End Sub

    <Fact>
    Sub ModeShowsItsDescriptionCutBoxAndCriterion()
        Using form As Form1 = Open(Clip("mode"))
            form.Radio2.PerformClick()
            Assert.True(form.GroupBoxT.Visible)
            Assert.StartsWith("動画を重ね合わせた", form.Label2.Text)
            form.Radio3.PerformClick()
            Assert.False(form.GroupBoxT.Visible)
            Assert.True(form.lblClickV.Visible AndAlso form.PanelUpper.Visible)
            ' An interval longer than twice the range rounds to no frames; the band takes the whole picture.
            form.NumericUpDown1.Value = 150
            Assert.Equal(form.PictureBox1.Height, form.PanelLeft.Height)
            form.Radio4.PerformClick()
            Assert.True(form.lblClickH.Visible AndAlso Not form.lblClickV.Visible)
            form.Radio6.PerformClick()
            ' Radio6 shows neither the cut line nor the upper panel.
            Assert.False(form.lblClickH.Visible OrElse form.PanelUpper.Visible)
            Assert.Equal("画像を半透明にして重ね合わせます。", form.Label2.Text)
        End Using
    End Sub
End Class
