''' <summary>
''' Each test makes a clip and opens it with an interval of 15, which takes five pictures with the
''' red square centred at SquareX. It then picks a mode by its radio button, presses convert, and
''' reads the pictures and pages back from the clip's folder. A mode is checked by which points come
''' out red. The last two tests drive the picture viewer and the enlarge button after a
''' still-picture conversion.
''' </summary>
Public Class ConversionTests
    <Fact>
    Sub StillPicturesGetTheirSlideshowPage()
        Dim path As String = Clip("still")
        Using form As Form1 = Open(path, 15)
            form.Radio1.PerformClick()
            Convert(form)
            Assert.Equal(form.PictureBox1.Width, form.PictureBox2.Image.Width)
            For n As Integer = 0 To 4
                ' Squares are 30 px apart and 20 px wide, so picture n is red only at its own
                ' centre. The Mod 5 makes picture 4 check against picture 0's centre, x 20.
                Assert.True(IsRed(Pixel(Output(path, "s0000" & n & ".jpg"), SquareX(n), 60)))
                Assert.False(IsRed(Pixel(Output(path, "s0000" & n & ".jpg"), SquareX((n + 1) Mod 5), 60)))
            Next
            ' No file matching v*.bmp may be left in the folder once conversion ends.
            Assert.Empty(IO.Directory.GetFiles(Output(path, ""), "v*.bmp"))
            For n As Integer = 2 To 7
                Assert.True(IO.File.Exists(Output(path, "logo" & n & ".gif")))
            Next
            Dim page As String = IO.File.ReadAllText(Output(path, "animation_s.html"))
            Dim pictures As Text.RegularExpressions.MatchCollection = Text.RegularExpressions.Regex.Matches(page, "picture1\[\d\]\.src = ""(\w+\.jpg)""")
            ' The page must name four pictures in its picture1[...] lines, although five were
            ' written, and every name must be a file that exists.
            Assert.Equal(4, pictures.Count)
            For Each picture As Text.RegularExpressions.Match In pictures
                Assert.True(IO.File.Exists(Output(path, picture.Groups(1).Value)))
            Next
        End Using
    End Sub

    <Fact>
    Sub HorizontalMotionStacksTheBandOfEachFrame()
        Dim path As String = Clip("suihei")
        Using form As Form1 = Open(path, 15)
            form.Radio3.PerformClick()
            Raise(form.lblClickV, "OnClick", New MouseEventArgs(MouseButtons.Left, 1, 10, form.PictureBox1.Height \ 2, 0))
            Convert(form)
            ' The band covers y 45 to 75, so the square's centre lies 15 below the top of each band.
            For band As Integer = 0 To 3
                For frame As Integer = 0 To 3
                    ' Four bands of 30 fill the 120 rows that Pixel maps onto. Band 2 is read at y
                    ' 75 and must be red only for frame 2, at x 80.
                    Assert.Equal(band = frame, IsRed(Pixel(Output(path, "Suihei.jpg"), SquareX(frame), band * 30 + 15)))
                Next
            Next
        End Using
    End Sub

    <Fact>
    Sub VerticalMotionPlacesTheColumnOfEachFrameSideBySide()
        Dim path As String = Clip("suichoku")
        Using form As Form1 = Open(path, 15)
            form.Radio4.PerformClick()
            Raise(form.lblClickH, "OnClick", New MouseEventArgs(MouseButtons.Left, 1, form.PictureBox1.Width * 3 \ 8, 10, 0))
            Convert(form)
            ' The column covers x 40 to 80, which only frame 1's square fills.
            For column As Integer = 0 To 3
                ' Four columns of 40 fill the 160 columns. Column 1 is read at x 50, the centre of
                ' frame 1's square.
                Assert.Equal(column = 1, IsRed(Pixel(Output(path, "Suichoku.jpg"), column * 40 + 10, 60)))
            Next
        End Using
    End Sub

    <Fact>
    Sub AllFramesShrinkIntoASquareGrid()
        Dim path As String = Clip("all")
        Using form As Form1 = Open(path, 15)
            form.Radio5.PerformClick()
            Convert(form)
            For tile As Integer = 0 To 3
                For frame As Integer = 0 To 3
                    ' The grid is 2 by 2 tiles of 80 by 60, each holding a half-size frame. Tile 3
                    ' is read at x 80 + 110 \ 2 = 135, y 60 + 30 = 90, where only frame 3's square
                    ' is red.
                    Assert.Equal(tile = frame, IsRed(Pixel(Output(path, "all.jpg"), (tile Mod 2) * 80 + SquareX(frame) \ 2, (tile \ 2) * 60 + 30)))
                Next
            Next
        End Using
    End Sub

    <Fact>
    Sub TranslucentOverlayLaysEachFrameOverTheRest()
        Dim path As String = Clip("overlay")
        Using form As Form1 = Open(path, 15)
            form.Radio6.PerformClick()
            Convert(form)
            For n As Integer = 0 To 4
                Assert.True(IO.File.Exists(Output(path, "z0000" & n & ".jpg")))
            Next
            Assert.True(IO.File.Exists(Output(path, "animation_z.html")))
            Dim overlaid As Color = Pixel(Output(path, "z00001.jpg"), SquareX(1), 60)
            ' Green between 150 and 210 with red near full means the square is mixed with the
            ' white of the other frames, not pasted over it.
            Assert.InRange(overlaid.G, 150, 210)
            Assert.InRange(overlaid.R, 235, 255)
        End Using
    End Sub

    <Fact>
    Sub ViewerStepsWrapsAndPlaysThePictures()
        Dim path As String = Clip("viewer")
        Using form As Form1 = Open(path, 15)
            form.Radio1.PerformClick()
            Convert(form)
            form.btnPctNextFrame.PerformClick()
            Assert.Equal("静止画: s00001.jpg", form.lblPictureName.Text)
            ' The picture on show is not held open, so the next run can delete and rewrite it.
            IO.File.Open(Output(path, "s00001.jpg"), IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None).Close()
            form.btnPicStarTime.PerformClick()
            ' From the first picture, a backward step wraps round to the last.
            form.btnPctLastFrame.PerformClick()
            Assert.Equal("静止画: s00004.jpg", form.lblPictureName.Text)
            ' From the last picture, a forward step wraps round to the first.
            form.btnPctNextFrame.PerformClick()
            Assert.Equal("静止画: s00000.jpg", form.lblPictureName.Text)
            form.btnPctEndTime.PerformClick()
            Assert.Equal("静止画: s00004.jpg", form.lblPictureName.Text)
            form.btnPctPlay.PerformClick()
            ' Play starts from s00004, so reaching s00001 means it wrapped and moved on.
            Pump(Function() form.lblPictureName.Text = "静止画: s00001.jpg")
            form.btnPctPause.PerformClick()
            Assert.Equal("静止画: s00001.jpg", form.lblPictureName.Text)
            Assert.False(form.Timer2.Enabled)
            For n As Integer = 1 To 10
                form.btnSpeedUp.PerformClick()
            Next
            ' Ten faster presses must end at 50 ms, and one slower press gives 100 ms.
            Assert.Equal(50, form.Timer2.Interval)
            form.btnSpeedDown.PerformClick()
            Assert.Equal(100, form.Timer2.Interval)
        End Using
    End Sub

    <Fact>
    Sub EnlargedViewHidesTheLeftSideAndComesBack()
        Using form As Form1 = Open(Clip("enlarge"), 15)
            form.Radio1.PerformClick()
            Convert(form)
            Dim height As Integer = form.PictureBox2.Height
            form.btnMax.PerformClick()
            Assert.False(form.GroupBox1.Visible OrElse form.AxWindowsMediaPlayer1.Visible)
            ' Enlarging hides the left side and sets the picture height to 900; the second press
            ' restores the height it had before.
            Assert.Equal(900, form.PictureBox2.Height)
            form.btnMax.PerformClick()
            Assert.True(form.GroupBox1.Visible AndAlso form.AxWindowsMediaPlayer1.Visible)
            Assert.Equal(height, form.PictureBox2.Height)
        End Using
    End Sub
End Class
