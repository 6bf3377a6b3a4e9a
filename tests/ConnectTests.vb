Imports System.Reflection
Imports TPicMan

Public Class ConnectTests

    ''' <summary>
    ''' Reads a private instance field of the rig's add-in by reflection, so tests can check state
    ''' the add-in keeps to itself; an unknown name makes GetField return Nothing and the call then
    ''' throws.
    ''' </summary>
    Friend Shared Function Field(ByVal r As Rig, ByVal Name As String) As Object
        Return GetType(SwAddin).GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(r.AddIn)
    End Function

    <Fact>
    Public Sub ConnectAddsTheCommandGroupAndHelpEntriesAndReadsTheModel()
        Dim r As New Rig()
        r.OpenPart()
        ' An empty text list means Connect ran without showing any message box or dialog, and its
        ' True result means the add-in finished setting up.
        Assert.Empty(Boxes.Run(Sub() Assert.True(r.Connect())))

        Dim g = r.Host.CommandManager.Groups.Single()
        Assert.True(g.Active And g.HasMenu And g.HasToolbar)
        Assert.True(g.ShowsIn(1) And g.ShowsIn(2) And g.ShowsIn(3))
        ' The Nothing entries are items with no callback, and positions count them, so index 3 is
        ' the fourth entry, cmdRendertoFile.
        Assert.Equal(New String() {"cmdPreview", "cmdPreviewToDocWindow", "cmdRenderToScreen", "cmdRendertoFile", Nothing, "cmdShowLastPicture", Nothing, "cmdOptions", "cmdAbout"}, g.Items.Select(Function(i) i.Callback))
        Assert.Equal("Render to file", g.Items(3).Name)
        ' The last item, cmdAbout, is expected in the menu but not on the toolbar.
        Assert.False(g.Items.Last().InToolbar)
        Assert.EndsWith("MenuItemLarge_Tranzparenz.bmp", g.LargeIconList)
        Assert.Equal(216, New Drawing.Bitmap(g.LargeIconList).Width)
        Assert.Equal({0, 1, 2, 3}, r.Host.HelpEntries.Select(Function(e) e.DocumentType))
        Assert.True(r.Host.HelpEntries.All(Function(e) e.Name = "TPicMan Help" And e.Menu = "&Help" And e.Callback = "Help"))
        ' Both fields come from the open Bracket.SLDPRT: the name without its extension, and the
        ' folder written with backslashes as WinPath gives it.
        Assert.Equal("Bracket", Field(r, "msModelNameNoExt"))
        Assert.Equal(r.WinPath(), Field(r, "msModelPath"))
    End Sub

    <Fact>
    Public Sub GermanHostGetsGermanTexts()
        ' The rig sets the host language before Connect, so setLanguage picks the German texts for
        ' both the command items and the help entries.
        Dim r As New Rig("german")
        r.Connect()
        Assert.Equal("In Datei rendern", r.Host.CommandManager.Groups(0).Items(3).Name)
        Assert.Equal("TPicMan Hilfe", r.Host.HelpEntries(0).Name)
        Assert.Equal("&Hilfe", r.Host.HelpEntries(0).Menu)
    End Sub

    <Fact>
    Public Sub DisconnectRemovesTheMenusAndSavesTheSettings()
        Dim r As New Rig("german")
        r.Connect()
        ' This value is changed after Connect, so it can only survive if DisconnectFromSW saves
        ' the settings; Reload then reads them back from storage and drops anything unsaved.
        TPicMan.My.MySettings.Default.PictureName = "Kept"
        Assert.True(r.AddIn.DisconnectFromSW())
        Assert.Empty(r.Host.CommandManager.Groups)
        Assert.Empty(r.Host.HelpEntries)
        TPicMan.My.MySettings.Default.Reload()
        Assert.Equal("Kept", TPicMan.My.MySettings.Default.PictureName)
    End Sub

    <Fact>
    Public Sub HostVersionComesFromTheRevisionNumber()
        ' SWXVersion turns the revision string into a release year: major 15 gives 2007, and a
        ' missing revision gives 0 instead of an error.
        Assert.Equal(2007, CommonFunctions.SWXVersion(New SolidWorks.Interop.sldworks.SldWorks With {.RevisionNumber = "15.0.0"}))
        Assert.Equal(0, CommonFunctions.SWXVersion(New SolidWorks.Interop.sldworks.SldWorks With {.RevisionNumber = Nothing}))

        ' A host older than 2007 is warned and, like any before revision 16, gets the plain icons.
        Dim r As New Rig(Revision:="14.0.0")
        Assert.Equal({"TPicMan: this version needs SolidWorks 2007 or later."}, Boxes.Run(Sub() r.Connect()))
        Assert.EndsWith("MenuItemLarge.bmp", r.Host.CommandManager.Groups(0).LargeIconList)
    End Sub

    <Fact>
    Public Sub WithoutPhotoWorksTheConnectionIsRefused()
        ' This host has no PhotoWorks object, so GetPhotoWorksState fails inside Connect before
        ' any command group is added.
        Dim r As New Rig(PhotoWorks:=False)
        Dim bResult As Boolean = True
        Assert.Equal({"PhotoWorks is not loaded. Please load PhotoWorks and then TPicMan again."}, Boxes.Run(Sub() bResult = r.Connect()))
        Assert.False(bResult)
        Assert.Empty(r.Host.CommandManager.Groups)
    End Sub

End Class
