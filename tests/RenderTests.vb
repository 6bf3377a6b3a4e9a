Imports System.Text.RegularExpressions
Imports SolidWorks.Interop.sldworks

Public Class RenderTests

    ''' <summary>
    ''' Tests set options on this one shared instance before clicking, and read back values such as
    ''' LastPicturePath that a render writes.
    ''' </summary>
    Private Shared ReadOnly Settings As TPicMan.My.MySettings = TPicMan.My.MySettings.Default
    ''' <summary>
    ''' The expected text fixes the duration at 00:00:00, so any assertion using it fails if a
    ''' render reports a longer time.
    ''' </summary>
    Private Const Finished As String = "The render has finished. Duration: 00:00:00"
    Private Const Failed As String = "The render did not finish."

    ''' <summary>
    ''' Only names are returned, the .csv log is left out, and they are sorted so that indexing into
    ''' the result gives the same order on every run.
    ''' </summary>
    Private Shared Function Pictures(ByVal r As Rig) As String()
        Return Directory.GetFiles(r.Folder, "*.*").Select(Function(f) Path.GetFileName(f)).Where(Function(f) Not f.EndsWith(".csv")).OrderBy(Function(f) f).ToArray()
    End Function

    <Fact>
    Public Sub RenderToScreenLogsARowAndReportsTheDuration()
        Dim r = Rig.WithPart()
        ' The click must return exactly one message, and that message must be the finished text.
        Assert.Equal({Finished}, Boxes.Run(Sub() r.Click("cmdRenderToScreen")))
        Dim asLog = r.LogLines()
        ' One header line plus one row for the single render.
        Assert.Equal(2, asLog.Length)
        Assert.StartsWith("Model" & vbTab & "Model path" & vbTab & "Picture" & vbTab & "Render time", asLog(0))
        Assert.Contains(vbTab & "SolidWorks version" & vbTab, asLog(0))
        Dim asRow = asLog(1).Split(vbTab)
        ' The drawing area: an 800 x 600 frame less the 200 pixel FeatureManager and the border.
        Assert.Equal({"Bracket", r.WinPath(), "Render2Screen", "00:00:00"}, asRow.Take(4))
        Assert.Equal("589x566", asRow(5))
        ' The row must have as many tab-separated fields as the header.
        Assert.Equal(asLog(0).Split(vbTab).Length, asRow.Length)
    End Sub

    <Fact>
    Public Sub RenderToFileWritesThePictureAndLogsIt()
        Dim r = Rig.WithPart()
        Assert.Equal({Finished}, Boxes.Run(Sub() r.Click("cmdRendertoFile")))
        Dim sName = Pictures(r).Single()
        ' With the settings as this test finds them, the name is the model name, then an 8-digit
        ' date and a 6-digit time, and the format is jpg.
        Assert.Matches("^Bracket_\d{8}_\d{6}\.jpg$", sName)
        ' The stream must stay open while the image is read; both are disposed at the end of the
        ' block, so the file is not left open.
        Using oFile As New FileStream(Path.Combine(r.Folder, sName), FileMode.Open), oImage = Drawing.Image.FromStream(oFile)
            Assert.Equal(New Drawing.Size(640, 480), oImage.Size)
            Assert.Equal(Drawing.Imaging.ImageFormat.Jpeg.Guid, oImage.RawFormat.Guid)
        End Using
        Assert.Equal(r.WinPath(sName), Settings.LastPicturePath)
        Dim asRow = r.LogLines()(1).Split(vbTab)
        ' For a file render, the Picture column holds a file URI and the size column holds the
        ' picture resolution rather than the window size.
        Assert.Equal({"file:///" & r.WinPath(sName), "640x480"}, {asRow(2), asRow(5)})
    End Sub

    <Fact>
    Public Sub ShowLastPictureOpensIt()
        Dim r = Rig.WithPart()
        r.WriteOpener(Path.Combine(r.Folder, "Last.png"))
        Settings.LastPicturePath = r.WinPath("Last.png")
        ' Showing an existing picture returns no message.
        Assert.Empty(Boxes.Run(Sub() r.Click("cmdShowLastPicture")))
        Assert.Equal(Path.Combine(r.Folder, "Last.png"), r.Opened())

        ' Gone.png is never created, so the missing file is reported by a message instead.
        Settings.LastPicturePath = r.WinPath("Gone.png")
        Assert.Equal({"There is no last picture to show."}, Boxes.Run(Sub() r.Click("cmdShowLastPicture")))
    End Sub

    <Fact>
    Public Sub PictureNameOptions()
        Dim r = Rig.WithPart()
        ' The upper-case extension checks that the format string is used in the file name as
        ' given.
        Settings.RenderFileFormat = ".PNG"
        ' Each option renders once, and each sorted name is then checked against one naming
        ' pattern.
        For i As Integer = 0 To 2
            Settings.PictureNameOption = i
            Boxes.Run(Sub() r.Click("cmdRendertoFile"))
        Next
        Dim asNames = Pictures(r)
        Assert.Equal(3, asNames.Length)
        Assert.Matches("^\d{8}_\d{6}_Bracket\.PNG$", asNames(0))
        Assert.Equal("Bracket.PNG", asNames(1))
        Assert.Matches("^Bracket_\d{8}_\d{6}\.PNG$", asNames(2))
    End Sub

    <Fact>
    Public Sub RenderToFileStopsOnAMissingSetting()
        Dim r = Rig.WithPart()
        Settings.RenderFileFormat = ".gif"
        Assert.Equal({"This picture format is not supported."}, Boxes.Run(Sub() r.Click("cmdRendertoFile")))
        ' Resetting between cases means each message comes from a single wrong setting.
        Settings.Reset()
        Settings.xPixel = 0
        Assert.Equal({"Please set the picture resolution."}, Boxes.Run(Sub() r.Click("cmdRendertoFile")))
        Settings.Reset()
        Settings.PicturePathFromModel = False
        Settings.PicturePath = ""
        Assert.Equal({"Please set a picture path."}, Boxes.Run(Sub() r.Click("cmdRendertoFile")))
        ' None of the stopped renders wrote a picture or a log.
        Assert.Empty(Pictures(r))
        Assert.False(File.Exists(Path.Combine(r.Folder, "Bracket.csv")))
    End Sub

    <Fact>
    Public Sub AnExistingPictureIsKeptWithOverwriteOff()
        Dim r = Rig.WithPart()
        ' With this option the name is the bare model name, so it collides with the file written
        ' next.
        Settings.PictureNameOption = 0
        File.WriteAllText(Path.Combine(r.Folder, "Bracket.jpg"), "old")

        ' Without the progress bar only the failure text comes back; with it, the reason comes
        ' first.
        Settings.ShowProgressBar = False
        Assert.Equal({Failed}, Boxes.Run(Sub() r.Click("cmdRendertoFile")))
        Settings.ShowProgressBar = True
        ' Line breaks are normalised to vbCrLf before comparing, so the test does not depend on
        ' Environment.NewLine.
        Assert.Equal({"The picture exists already and is not overwritten:" & vbCrLf & vbCrLf & r.WinPath("Bracket.jpg"), Failed}, Boxes.Run(Sub() r.Click("cmdRendertoFile")).Select(Function(t) t.Replace(Environment.NewLine, vbCrLf)))
        Assert.Equal("old", File.ReadAllText(Path.Combine(r.Folder, "Bracket.jpg")))

        ' The old content is replaced only when overwriting is on.
        Settings.OverWriteFile = True
        Assert.Equal({Finished}, Boxes.Run(Sub() r.Click("cmdRendertoFile")))
        Assert.NotEqual("old", File.ReadAllText(Path.Combine(r.Folder, "Bracket.jpg")))
    End Sub

    <Fact>
    Public Sub AnUnsavedModelClearsTheLogFileAndLoggingThenStopsTheRender()
        Dim r As New Rig()
        r.Connect()
        ' The part has an empty path, as an unsaved model has.
        r.Host.Open(New PartDoc("Part1", ""))
        Assert.Equal("", Settings.LogFilePathAndName)
        Settings.PicturePathFromModel = False
        ' The picture path is set explicitly, so the stop can only come from the log check.
        Settings.PicturePath = r.WinPath()
        Assert.Equal({"Logging is on, but no log file is set."}, Boxes.Run(Sub() r.Click("cmdRendertoFile")))
        Assert.Empty(Pictures(r))
    End Sub

    <Fact>
    Public Sub AnExistingLogGetsARowOnlyAndAForeignOneANewHeader()
        Dim r = Rig.WithPart()
        ' The first render writes the header and a row; the second only appends a row, giving 3
        ' lines.
        Boxes.Run(Sub() r.Click("cmdRenderToScreen"))
        Settings.ShowProgressBar = False
        Assert.Equal({Finished}, Boxes.Run(Sub() r.Click("cmdRenderToScreen")))
        Assert.Equal(3, r.LogLines().Length)

        ' The log is replaced with foreign text, written in Unicode encoding.
        File.WriteAllText(Path.Combine(r.Folder, "Bracket.csv"), "not a render log" & vbCrLf, Text.Encoding.Unicode)
        Boxes.Run(Sub() r.Click("cmdRenderToScreen"))
        Dim asLog = r.LogLines()
        ' The foreign line is kept, followed by two empty lines, a new header and a row: 1 + 2 + 2
        ' = 5 lines.
        Assert.Equal({"not a render log", "", ""}, asLog.Take(3))
        Assert.StartsWith("Model" & vbTab, asLog(3))
        Assert.Equal(5, asLog.Length)
    End Sub

    <Fact>
    Public Sub ALogBegunInTheOtherLanguageIsRecognised()
        Dim r As New Rig("german")
        r.Connect()
        r.OpenPart()
        Boxes.Run(Sub() r.Click("cmdRenderToScreen"))
        Assert.StartsWith("Modell" & vbTab, r.LogLines()(0))

        ' The host switches to English after the log was begun in German; the German header is
        ' still recognised, so only a row is added.
        r.Host.Language = "english"
        r.AddIn.setLanguage()
        Boxes.Run(Sub() r.Click("cmdRenderToScreen"))
        Dim asLog = r.LogLines()
        Assert.Equal(3, asLog.Length)
        Assert.StartsWith("Bracket" & vbTab, asLog(2))

        ' And one begun in English by a German host, whose messages stay German.
        File.Delete(Path.Combine(r.Folder, "Bracket.csv"))
        Boxes.Run(Sub() r.Click("cmdRenderToScreen"))
        r.Host.Language = "german"
        r.AddIn.setLanguage()
        Assert.Equal({"Das Rendern ist fertig. Dauer: 00:00:00"}, Boxes.Run(Sub() r.Click("cmdRenderToScreen")))
        ' The English header is recognised, so again only a row is added, giving 3 lines.
        Assert.Equal(3, r.LogLines().Length)
    End Sub

End Class
