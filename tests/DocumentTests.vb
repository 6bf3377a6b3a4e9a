Imports SolidWorks.Interop.sldworks
Imports TPicMan

Public Class DocumentTests

    ''' <summary>
    ''' This is a shared handle to the default settings; each Rig constructor resets them, so the
    ''' values seen here belong to the current test only.
    ''' </summary>
    Private Shared ReadOnly Settings As TPicMan.My.MySettings = TPicMan.My.MySettings.Default

    <Fact>
    Public Sub ChangingOrSavingTheActiveDocumentRefreshesTheSettings()
        Dim r As New Rig()
        r.Connect()
        Dim oPart = r.OpenPart()
        Directory.CreateDirectory(Path.Combine(r.Folder, "sub"))
        ' The assembly lives in a subfolder, so the picture path and log file must follow that
        ' document's own folder, not the rig folder.
        Dim oAssembly As New AssemblyDoc("Gear.SLDASM", r.WinPath("sub/Gear.SLDASM"))
        ' This is set before the assembly opens so that the option values cached on the document
        ' change hold 1.5 at index 15.
        r.Host.PhotoWorks.PwOptions.GammaCorrection = 1.5
        r.Host.Open(oAssembly)
        Assert.Equal({r.WinPath("sub"), r.WinPath("sub/Gear.csv"), "Gear"}, {Settings.PicturePath, Settings.LogFilePathAndName, Settings.PictureName})
        Assert.Equal(1.5, CType(ConnectTests.Field(r, "mavPWOptValues"), Object())(15))

        r.Host.Activate(oPart)
        Assert.Equal(r.WinPath("Bracket.csv"), Settings.LogFilePathAndName)

        ' An unsaved document has an empty path, so the log file setting is cleared until the
        ' first save gives the document a file name.
        Dim oNew As New PartDoc("Part1", "")
        r.Host.Open(oNew)
        Assert.Equal("", Settings.LogFilePathAndName)
        oNew.Save(r.WinPath("sub/Plate.SLDPRT"))
        Assert.Equal({r.WinPath("sub"), r.WinPath("sub/Plate.csv"), "Plate"}, {Settings.PicturePath, Settings.LogFilePathAndName, Settings.PictureName})

        r.Host.Activate(oAssembly)
        ' The name is overwritten by hand, and saving the active assembly must refresh the
        ' settings again and restore the name from the model, Gear.
        Settings.PictureName = "Typed"
        oAssembly.Save("")
        Assert.Equal("Gear", Settings.PictureName)
    End Sub

    <Fact>
    Public Sub AboutBoxShowsProductVersionAndTrialAndEntersTheLicence()
        Dim r As New Rig()
        r.Connect()
        Dim asShown() As String = Nothing
        ' The About box's labels are captured before its licence button is pressed; that button
        ' opens the licence dialog recorded as the second text, which then gets the default
        ' Cancel.
        Dim oRead As Action(Of Form) = Sub(f)
                                           Dim a As frmAboutBox = f
                                           asShown = {a.LabelProductName.Text, a.LabelVersion.Text, a.lblLicensedForName.Text, a.lblURL.Text}
                                           a.cmdEnterLicense.PerformClick()
                                       End Sub
        Assert.Equal({"About TPicMan", "Enter licence"}, Boxes.Run(Sub() r.Click("cmdAbout"), oRead))
        Assert.Equal({"TPicMan", "Version 2.0.0.0", "Trial version", "https://www.example.com/"}, asShown)
    End Sub

    ''' <summary>
    ''' Runs the Help entry with the help files beside the dll replaced by openers, or removed, and
    ''' answers the messages shown and the file opened.
    ''' </summary>
    Private Shared Function Help(ByVal r As Rig, ByVal ParamArray Languages() As String) As List(Of String)
        ' The help files sit beside the add-in assembly; the real ones are parked in the rig
        ' folder for the test and put back in Finally whether the run passes or fails.
        Dim sDir As String = Path.GetDirectoryName(GetType(SwAddin).Assembly.Location)
        For Each l In {"en", "de"}
            File.Move(Path.Combine(sDir, "TPicMan_" & l & ".chm"), Path.Combine(r.Folder, l & ".chm"))
        Next
        Try
            For Each l In Languages
                ' Only the requested languages get an opener, so passing no languages leaves no
                ' help file at all.
                r.WriteOpener(Path.Combine(sDir, "TPicMan_" & l & ".chm"))
            Next
            Dim oTexts = Boxes.Run(Sub() r.Host.RunCommand(r.Host.HelpEntries(0).Callback))
            ' The path the opener wrote is added after the message texts, and Opened polls for it
            ' for up to about five seconds.
            If Languages.Length > 0 Then oTexts.Add(r.Opened())
            Return oTexts
        Finally
            For Each l In {"en", "de"}
                File.Delete(Path.Combine(sDir, "TPicMan_" & l & ".chm"))
                File.Move(Path.Combine(r.Folder, l & ".chm"), Path.Combine(sDir, "TPicMan_" & l & ".chm"))
            Next
        End Try
    End Function

    <Fact>
    Public Sub HelpOpensTheFileOfTheLanguageOrTheGermanOne()
        Dim r As New Rig()
        r.Connect()
        Assert.EndsWith("TPicMan_en.chm", Help(r, "en", "de").Single())
        ' The marker from the first run is deleted so that Opened waits for the second run's own
        ' record; with only the German file present, the English host falls back to it.
        File.Delete(Path.Combine(r.Folder, "opened"))
        Assert.EndsWith("TPicMan_de.chm", Help(r, "de").Single())
    End Sub

    <Fact>
    Public Sub HelpWithoutAHelpFileSaysSo()
        Dim r As New Rig()
        r.Connect()
        ' With no languages passed, both help files are absent and only the message box text comes
        ' back.
        Assert.Equal({"There is no help file."}, Help(r))
    End Sub

End Class
