''' <summary>
''' Each test converts a clip with Radio2's mode and an interval of 15. Trail then checks which of
''' the five square positions are red in the last picture. The options decide which frames add their
''' square to it: behind or in front, colour or brightness, and the tolerance.
''' </summary>
Public Class ExposureTests
    ''' <summary>
    ''' Which of the five squares m00004.jpg shows.
    ''' </summary>
    Function Trail(ByVal clip As String) As Boolean()
        Return Array.ConvertAll(SquareX, Function(x) IsRed(Pixel(Output(clip, "m00004.jpg"), x, 60)))
    End Function

    <Fact>
    Sub BrightnessInFrontShowsTheTrailOfTheLaterFrames()
        Dim path As String = Clip("front")
        Using form As Form1 = Open(path, 15)
            form.Radio2.PerformClick()
            Convert(form)
            Assert.Equal({False, True, True, True, True}, Trail(path))
            Assert.True(IO.File.Exists(Output(path, "animation_m.html")))
        End Using
    End Sub

    <Fact>
    Sub BrightnessBehindPutsTheEarlierFramesOnTop()
        Dim path As String = Clip("behind")
        Using form As Form1 = Open(path, 15)
            form.Radio2.PerformClick()
            form.CheckBox2.Checked = True
            Convert(form)
            ' With CheckBox2 set, frame 4's square at x 138 is the one that must not show.
            Assert.Equal({True, True, True, True, False}, Trail(path))
        End Using
    End Sub

    ''' <summary>
    ''' On grey the red square has the same brightness, so only its colour shows it.
    ''' </summary>
    <Fact>
    Sub ColourFindsTheTrailThatBrightnessCannotSee()
        Dim path As String = Clip("colour", "gray")
        Using form As Form1 = Open(path, 15)
            form.Radio2.PerformClick()
            form.RadioRGB.PerformClick()
            Convert(form)
            ' Colour still tells the red square apart from a grey background.
            Assert.Equal({False, True, True, True, True}, Trail(path))
        End Using
    End Sub

    <Fact>
    Sub ChangeSmallerThanTheToleranceIsNotCopied()
        Dim path As String = Clip("tolerance", "gray")
        Using form As Form1 = Open(path, 15)
            form.Radio2.PerformClick()
            form.HScrollBarT.Value = 0
            ' Setting Value does not raise Scroll, so OnScroll is called directly to pass the
            ' tolerance of 0 to the form.
            Raise(form.HScrollBarT, "OnScroll", New ScrollEventArgs(ScrollEventType.ThumbPosition, 0))
            Convert(form)
            Assert.Equal({False, True, True, True, True}, Trail(path))
            form.btnT.PerformClick()
            Assert.Equal(50, form.HScrollBarT.Value)
            Convert(form)
            ' Once btnT restores 50, the later squares on grey no longer count as a change. Only
            ' frame 0's square stays.
            Assert.Equal({True, False, False, False, False}, Trail(path))
        End Using
    End Sub
End Class
