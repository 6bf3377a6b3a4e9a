Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst

Public Class WindowTests

    ''' <summary>
    ''' The values are the FeatureManager width, then the frame state, left, top, width and height,
    ''' in the same order that Layout takes them.
    ''' </summary>
    Private Shared Function Frame(ByVal d As ModelDoc2) As Integer()
        With d.ActiveView
            Return {d.GetFeatureManagerWidth(), .FrameState, .FrameLeft, .FrameTop, .FrameWidth, .FrameHeight}
        End With
    End Function

    ''' <summary>
    ''' Applies an array in Frame's order, so a test can set a whole layout and later compare it.
    ''' </summary>
    Private Shared Function Layout(ByVal d As ModelDoc2, ByVal v() As Integer) As ModelDoc2
        d.SetFeatureManagerWidth(v(0))
        With d.ActiveView
            .FrameState = v(1) : .FrameLeft = v(2) : .FrameTop = v(3) : .FrameWidth = v(4) : .FrameHeight = v(5)
        End With
        Return d
    End Function

    <Fact>
    Public Sub PreviewSizesTheWindowToThePicture()
        Dim r As New Rig()
        r.Connect()
        ' The starting layout differs in every value from what preview produces.
        Dim d = Layout(r.OpenPart(), {250, 2, 5, 6, 1000, 700})
        ' Preview sets the FeatureManager width and frame state to 0 and moves the frame to 10,
        ' 20.
        r.Click("cmdPreview")
        ' 640 x 480 with a preview size of 320 gives 320 x 240, plus the window border.
        Assert.Equal({0, 0, 10, 20, 331, 274}, Frame(d))
    End Sub

    <Fact>
    Public Sub BackToDocumentWindowRestoresTheLayout()
        Dim r As New Rig()
        r.Connect()
        Dim d = Layout(r.OpenPart(), {250, 2, 5, 6, 1000, 700})
        r.Click("cmdPreview")
        r.Click("cmdPreviewToDocWindow")
        ' Every value stored before the preview comes back.
        Assert.Equal({250, 2, 5, 6, 1000, 700}, Frame(d))
    End Sub

    <Fact>
    Public Sub WithNoDocumentRenderToScreenAndBackToTheWindowDoNotFail()
        Dim r As New Rig()
        r.Connect()
        ' With no document, both commands report state 1, and clicking them must not throw.
        Assert.Equal({1, 1}, {r.State("cmdRenderToScreen"), r.State("cmdPreviewToDocWindow")})
        r.Click("cmdRenderToScreen")
        r.Click("cmdPreviewToDocWindow")
    End Sub

    <Fact>
    Public Sub EnableStatesForAPart()
        Dim r As New Rig()
        r.Connect()
        r.OpenPart()
        Assert.Equal({1, 1, 2, 1, 1}, {"cmdRenderToScreen", "cmdPreview", "cmdPreviewToDocWindow", "cmdAbout", "cmdOptions"}.Select(Function(c) r.State(c)))
    End Sub

    <Fact>
    Public Sub PreviewSizeForAWideAndATallPicture()
        Dim r As New Rig()
        r.Connect()
        Dim d = r.OpenPart()
        With TPicMan.My.MySettings.Default
            ' 1600 x 1200 capped at 800 gives 800 x 600, plus an 11 x 34 border, which is 811 x
            ' 634. For the tall 600 x 900 picture the height caps at 800, so the width is 600 x
            ' 800 / 900, which is 533, and the frame is 544 x 834.
            .xPixel = 1600 : .yPixel = 1200 : .MaxPreviewSize = 800
            r.Click("cmdPreview")
            Assert.Equal({811, 634}, Frame(d).Skip(4))
            .xPixel = 600 : .yPixel = 900
            r.Click("cmdPreview")
            Assert.Equal({544, 834}, Frame(d).Skip(4))
        End With
    End Sub

    <Fact>
    Public Sub EnableStatesAfterPreviewAndForADrawing()
        Dim r As New Rig()
        r.Connect()
        r.OpenPart()
        r.Click("cmdPreview")
        ' After preview, Preview reports 2 and back-to-window reports 1; switching back swaps
        ' them.
        Assert.Equal({2, 1}, {r.State("cmdPreview"), r.State("cmdPreviewToDocWindow")})
        r.Click("cmdPreviewToDocWindow")
        Assert.Equal({1, 2}, {r.State("cmdPreview"), r.State("cmdPreviewToDocWindow")})

        ' A drawing sets the render and preview commands to 0 but leaves About at 1.
        r.Host.Open(New ModelDoc2(swDocumentTypes_e.swDocDRAWING, "Sheet.SLDDRW", r.WinPath("Sheet.SLDDRW")))
        Assert.Equal({0, 0, 0, 1}, {"cmdRenderToScreen", "cmdPreview", "cmdPreviewToDocWindow", "cmdAbout"}.Select(Function(c) r.State(c)))
    End Sub

End Class
