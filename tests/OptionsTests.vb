Imports SolidWorks.Interop.sldworks
Imports TPicMan

Public Class OptionsTests

    Private Shared ReadOnly Settings As TPicMan.My.MySettings = TPicMan.My.MySettings.Default

    ''' <summary>Opens the options dialog and has Act work on it; further answers go to what it opens.</summary>
    Private Shared Function Options(ByVal r As Rig, ByVal Act As Action(Of frmPictureOptions), ByVal ParamArray Answers() As Action(Of Form)) As List(Of String)
        ' The first answer hands the options form to Act as frmPictureOptions; the later answers
        ' are queued in order for the dialogs and boxes that Act opens, and any form left without
        ' an answer is cancelled.
        Return Boxes.Run(Sub() r.Click("cmdOptions"), {CType(Sub(f) Act(f), Action(Of Form))}.Concat(Answers).ToArray())
    End Function

    ''' <summary>Shows the PhotoWorks tab, since a button clicks only where it shows.</summary>
    Private Shared Function PhotoWorksTab(ByVal o As frmPictureOptions) As frmPictureOptions
        o.tabs.SelectedTab = o.tabPhotoWorksProperties
        Return o
    End Function

    Private Shared Function Grid(ByVal o As frmPictureOptions, ByVal Slot As Integer) As String
        ' Slot is counted from 1, so slot n is grid row n - 1, and column 1 holds the shown value;
        ' for example, slot 15 reads row 14.
        Return CStr(o.DataGridView1(1, Slot - 1).Value)
    End Function

    <Fact>
    Public Sub OkChecksAndSavesTheOptions()
        Dim r = Rig.WithPart()
        Dim sRatio As String = Nothing
        Dim oTexts = Options(r, Sub(o)
                                    o.txtPictureName.Text = "Shot"
                                    o.rbtPictureNameOnly.Checked = True
                                    o.cmbPictureFormat.SelectedItem = ".png"
                                    o.chkOverwritePicture.Checked = True
                                    ' The size lists hold Long items, so each selection must be a
                                    ' Long such as 1024L; a boxed Integer would not equal any item
                                    ' and would select nothing.
                                    o.cmbXPixel.SelectedItem = 1024L
                                    o.cmbYPixel.SelectedItem = 640L
                                    o.cmbPreviewSize.SelectedItem = 480L
                                    ' The ratio is read after both sizes are set: 1024 by 640
                                    ' gives 1.6 : 1.
                                    sRatio = o.lblRatio.Text
                                    o.chkLogForRenderToScreen.Checked = False
                                    o.chkShowProgressBar.Checked = False
                                    o.cmdOk.PerformClick()
                                End Sub)
        ' The second text is the notice about the changed sizes; it gets the default Cancel, and
        ' the options are still saved.
        Assert.Equal({"Options", "The picture or preview size has changed."}, oTexts)
        Assert.Equal("1.6 : 1", sRatio)
        ' Reload shows that the values reached storage rather than only being held in memory.
        Settings.Reload()
        ' PictureNameOption 0 goes with the name-only choice; LogForRender2File was not touched by
        ' the answer and reads True.
        Assert.Equal({"Shot", "0", ".png", "True", "1024", "640", "480", "False", "False", "True"},
                     {Settings.PictureName, Settings.PictureNameOption, Settings.RenderFileFormat, Settings.OverWriteFile, Settings.xPixel, Settings.yPixel, Settings.MaxPreviewSize, Settings.LogForRender2Screen, Settings.ShowProgressBar, Settings.LogForRender2File}.Select(Function(v) CStr(v)))
    End Sub

    <Fact>
    Public Sub AddResolutionAddsItToTheLists()
        Dim r = Rig.WithPart()
        Dim bListed As Boolean
        Dim oType As Action(Of Form) = Sub(f)
                                           Dim d As diaAddResolution = f
                                           d.txtAddResolution.Text = "2048"
                                           d.OK_Button.PerformClick()
                                       End Sub
        Dim oTexts = Options(r, Sub(o)
                                    ' The add dialog is answered by oType, the second queued
                                    ' answer, and the lists are checked while the options form is
                                    ' still open.
                                    o.cmdAddResolution.PerformClick()
                                    bListed = o.cmbXPixel.Items.Contains(2048L) And o.cmbPreviewSize.Items.Contains(2048L)
                                    ' Cancelling the options still leaves 2048 in
                                    ' Settings.Resolution, so adding a resolution is stored at
                                    ' once and not on OK.
                                    o.cmdCancel.PerformClick()
                                End Sub, oType)
        Assert.Equal({"Options", "Add resolution"}, oTexts)
        Assert.True(bListed)
        Assert.Contains(2048L, Settings.Resolution)
    End Sub

    <Fact>
    Public Sub PhotoWorksTabListsSavesAndLoadsTheRendererOptions()
        Dim r = Rig.WithPart()
        Dim oPw = r.Host.PhotoWorks.PwOptions
        Dim sFile = Path.Combine(r.Folder, "look.pwxopt")
        Dim asShown() As String = Nothing
        Dim oTexts = Options(r, Sub(o)
                                    ' The answers go in turn: the save dialog writes sFile, the
                                    ' question about saving first gets No, and the load dialog
                                    ' reads sFile back.
                                    PhotoWorksTab(o).cmdSavePWOptions.PerformClick()
                                    ' These values change after the save, so the load must restore
                                    ' each of them, including the document's tessellation quality.
                                    oPw.GammaCorrection = 1.0
                                    oPw.ContourLineColor = 255
                                    r.Host.ActiveDoc.SetTessellationQuality(10)
                                    o.cmdLoadPWOptions.PerformClick()
                                    asShown = {Grid(o, 1), Grid(o, 2), Grid(o, 15), Grid(o, 54)}
                                    o.cmdCancel.PerformClick()
                                End Sub, Boxes.ChooseFile(sFile), Boxes.Press(DialogResult.No), Boxes.ChooseFile(sFile))
        ' The four texts are the options form, the save dialog, the question and the load dialog.
        Assert.Equal(4, oTexts.Count)
        Assert.Equal("Save the current PhotoWorks options first?", oTexts(2))
        Dim asLines = File.ReadAllLines(sFile)
        Assert.Equal(55, asLines.Length)
        Assert.Equal({"Version:2.0.0.0", "18;2.0.0.0", "9;2008", "18;-------------------", "3;True"}, asLines.Take(5))
        Assert.Equal({"14;2.2", "9;0", "9;50"}, {asLines(15), asLines(31), asLines(54)})
        Assert.Equal({"2.0.0.0", "2008", "2.2", "50"}, asShown)
        Assert.Equal({"2.2", "0", "50"}, {CStr(oPw.GammaCorrection), CStr(oPw.ContourLineColor), CStr(r.Host.ActiveDoc.GetTessellationQuality())})
        ' Applying the loaded options, which include the tessellation quality, leaves the document
        ' marked as changed.
        Assert.True(CType(r.Host.ActiveDoc, ModelDoc2).Dirty)
    End Sub

    <Fact>
    Public Sub OkRefusesAnEmptyNameOrPathAndTakesTheLogFileFromTheModel()
        Dim r = Rig.WithPart()
        Dim bOpen As Boolean
        Assert.Equal({"Options", "Please enter a picture name."}, Options(r, Sub(o)
                                                                                 o.txtPictureName.Text = ""
                                                                                 o.cmdOk.PerformClick()
                                                                                 ' Visible is read right after OK: an empty name
                                                                                 ' shows the message and keeps the form open, so
                                                                                 ' Cancel is still needed to close it.
                                                                                 bOpen = o.Visible
                                                                                 o.cmdCancel.PerformClick()
                                                                             End Sub))
        Assert.True(bOpen)
        ' Cancelling leaves the name that the model gave, Bracket.
        Assert.Equal("Bracket", Settings.PictureName)

        ' The test starts from a user-defined log path, so choosing the model's option must
        ' visibly change it.
        Settings.LogFilePathAndNameFromModel = False
        Settings.LogFilePathAndName = "/elsewhere.csv"
        ' Only the options form itself appears, so choosing the model's log file raises no
        ' message.
        Assert.Single(Options(r, Sub(o)
                                     o.rbtLogFileModelPathAndName.Checked = True
                                     o.cmdOk.PerformClick()
                                 End Sub))
        Assert.Equal(r.WinPath("Bracket.csv"), Settings.LogFilePathAndName)

        ' An unsaved part has no folder to offer, so choosing a user-defined picture path with
        ' nothing set is refused.
        r.Host.Open(New PartDoc("Part1", ""))
        Assert.Equal({"Options", "Please set a picture path."}, Options(r, Sub(o)
                                                                               o.rbtPicturePathUserDefined.Checked = True
                                                                               o.cmdOk.PerformClick()
                                                                               o.cmdCancel.PerformClick()
                                                                           End Sub))
    End Sub

    <Fact>
    Public Sub CancellingTheLogFileDialogKeepsTheLogFile()
        Dim r = Rig.WithPart()
        Dim sShown As String = Nothing
        Options(r, Sub(o)
                       ' The options are saved first so that look.pwxopt exists; the log file
                       ' dialog then has no answer left and is cancelled, so both the label and
                       ' the setting keep the model's log file.
                       PhotoWorksTab(o).cmdSavePWOptions.PerformClick()
                       o.tabs.SelectedTab = o.tabAddinProperties
                       o.rbtLogFileUserDefined.Checked = True
                       o.cmdLogFileUserDefinedOpen.PerformClick()
                       sShown = o.lblLogFileUserDefined.Text
                       o.cmdCancel.PerformClick()
                   End Sub, Boxes.ChooseFile(Path.Combine(r.Folder, "look.pwxopt")))
        Assert.Equal({r.WinPath("Bracket.csv"), r.WinPath("Bracket.csv")}, {sShown, Settings.LogFilePathAndName})
    End Sub

    <Fact>
    Public Sub AddResolutionIgnoresTextAndAListedResolution()
        Dim r = Rig.WithPart()
        Dim iCount As Integer = Settings.Resolution.Count
        ' Both entries must be refused: the word is not a number, and 640 is already listed.
        For Each sText In {"wide", "640"}
            Dim sTyped As String = sText
            Options(r, Sub(o)
                           o.cmdAddResolution.PerformClick()
                           o.cmdCancel.PerformClick()
                       End Sub, Sub(f)
                                    CType(f, diaAddResolution).txtAddResolution.Text = sTyped
                                    CType(f, diaAddResolution).OK_Button.PerformClick()
                                    ' If OK was refused the dialog stays open, so Cancel is
                                    ' pressed to close it.
                                    If f.DialogResult <> DialogResult.OK Then CType(f, diaAddResolution).Cancel_Button.PerformClick()
                                End Sub)
        Next
        ' Neither run changes the number of stored resolutions.
        Assert.Equal(iCount, Settings.Resolution.Count)
    End Sub

    <Fact>
    Public Sub ALoadedFileInTheOldLayoutIsRemapped()
        Dim r = Rig.WithPart()
        Dim oPw = r.Host.PhotoWorks.PwOptions
        Dim sNew = Path.Combine(r.Folder, "new.pwxopt"), sOld = Path.Combine(r.Folder, "old.pwxopt")
        Options(r, Sub(o)
                       ' The current options are saved first, to get a file in the present layout
                       ' that can be rearranged.
                       PhotoWorksTab(o).cmdSavePWOptions.PerformClick()
                       Dim asNew = File.ReadAllLines(sNew), asOld(54) As String
                       For i As Integer = 0 To 54
                           ' ConvertOldPwxoptFileLines gives, for each present line index, the
                           ' index the old layout used, so every present line moves to its old
                           ' place.
                           asOld(o.ConvertOldPwxoptFileLines(i)) = asNew(i)
                       Next
                       ' The old version line makes the loader remap the lines, so the two values
                       ' planted at old positions must arrive at their present ones.
                       asOld(0) = "Version:1.0.0.0"
                       asOld(2) = "3;False"  ' the old place of "clear image before rendering"
                       asOld(10) = "14;1.8"  ' and of the gamma correction
                       File.WriteAllLines(sOld, asOld)
                       o.cmdLoadPWOptions.PerformClick()
                       o.cmdCancel.PerformClick()
                   End Sub, Boxes.ChooseFile(sNew), Boxes.Press(DialogResult.No), Boxes.ChooseFile(sOld))
        Assert.Equal(1.8, oPw.GammaCorrection)
        Assert.False(oPw.ClearImageBeforeRendering)
        ' This option must keep True after the remap, which shows that its neighbouring values did
        ' not shift into it.
        Assert.True(oPw.DisplayProgressAbortDialog)
    End Sub

    <Fact>
    Public Sub ABrokenOrShortFileIsNotFullyApplied()
        Dim r = Rig.WithPart()
        Dim oPw = r.Host.PhotoWorks.PwOptions
        Dim sBroken = Path.Combine(r.Folder, "broken.pwxopt"), sShort = Path.Combine(r.Folder, "short.pwxopt")
        ' The third line has no separator, so the load has to fail there before the options
        ' further down are set.
        File.WriteAllLines(sBroken, {"Version:2.0.0.0", "18;2.0.0.0", "no separator"})
        ' Sixteen lines cover the version line and slots 1 to 15: slot 4 holds False for clearing
        ' the image, and slot 15 holds the gamma value 1.7.
        File.WriteAllLines(sShort, {"Version:2.0.0.0", "18;2.0.0.0", "9;2008", "18;-", "3;False", "3;True", "3;True", "3;True", "3;True", "3;True", "3;True", "3;True", "3;True", "18;x", "18;x", "14;1.7"})
        Dim oLoad As Action(Of frmPictureOptions) = Sub(o)
                                                        PhotoWorksTab(o).cmdLoadPWOptions.PerformClick()
                                                        o.cmdCancel.PerformClick()
                                                    End Sub
        Dim oTexts = Options(r, oLoad, Boxes.Press(DialogResult.No), Boxes.ChooseFile(sBroken))
        ' Besides the options form, the question and the file dialog, the broken file gives rise
        ' to two more texts.
        Assert.Equal(5, oTexts.Count)
        Assert.True(oPw.ClearImageBeforeRendering)

        oTexts = Options(r, oLoad, Boxes.Press(DialogResult.No), Boxes.ChooseFile(sShort))
        Assert.Contains("The options file holds fewer entries than expected; the missing options are left as they are.", oTexts)
        Assert.Equal(1.7, oPw.GammaCorrection)
        Assert.False(oPw.ClearImageBeforeRendering)
        ' Unlike the full load, the document stays unmarked; the short file never reaches slot 54,
        ' where the tessellation quality was saved.
        Assert.False(CType(r.Host.ActiveDoc, ModelDoc2).Dirty)
    End Sub

    <Fact>
    Public Sub TheOptionsListShowsReadableValues()
        Dim r = Rig.WithPart()
        With r.Host.PhotoWorks.PwOptions
            .EnableCaustic = True
            ' The enumerations, flags and colour set here are values the grid has to turn into
            ' words or an RGB triple such as (255, 128, 64).
            .AntiAliasingQuality = PhotoWorks.PW_AntiAlias.PW_ANTIALIAS_OFF
            .ContourRenderingMode = PhotoWorks.PW_ContourMode.PW_CON_INCLUDE
            .ContourBackgroundColor = RGB(255, 128, 64)
            .IndirectIlluminationQuality = 4
        End With
        Dim asShown() As String = Nothing, bGrey As Boolean
        Options(r, Sub(o)
                       asShown = {Grid(o, 43), Grid(o, 6), Grid(o, 17), Grid(o, 27), Grid(o, 32), Grid(o, 38)}
                       ' Row 15 is slot 16 in Grid's counting, and its value cell is expected to
                       ' be shaded light grey.
                       bGrey = o.DataGridView1(1, 15).Style.BackColor = Drawing.Color.LightGray
                       o.cmdCancel.PerformClick()
                   End Sub)
        Assert.Equal({"true", "false", "Medium", "Render model and contours", "(255, 128, 64)", "Photographic"}, asShown)
        Assert.True(bGrey)
    End Sub

End Class
