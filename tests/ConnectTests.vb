Imports System.Reflection
Imports TPicMan

Public Class ConnectTests

    Private Shared Function Field(ByVal r As Rig, ByVal Name As String) As Object
        Return GetType(SwAddin).GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(r.AddIn)
    End Function

    <Fact>
    Public Sub ConnectAddsTheCommandGroupAndHelpEntriesAndReadsTheModel()
        Dim r As New Rig()
        r.OpenPart()
        Assert.Empty(Boxes.Run(Sub() Assert.True(r.Connect())))

        Dim g = r.Host.CommandManager.Groups.Single()
        Assert.True(g.Active And g.HasMenu And g.HasToolbar)
        Assert.Equal(New String() {"cmdPreview", "cmdPreviewToDocWindow", "cmdRenderToScreen", "cmdRendertoFile", Nothing, "cmdShowLastPicture", Nothing, "cmdOptions", "cmdAbout"}, g.Items.Select(Function(i) i.Callback))
        Assert.Equal("Render to file", g.Items(3).Name)
        Assert.False(g.Items.Last().InToolbar)
        Assert.EndsWith("MenuItemLarge_Tranzparenz.bmp", g.LargeIconList)
        Assert.Equal(216, New Drawing.Bitmap(g.LargeIconList).Width)
        Assert.Equal({0, 1, 2, 3}, r.Host.HelpEntries.Select(Function(e) e.DocumentType))
        Assert.True(r.Host.HelpEntries.All(Function(e) e.Name = "TPicMan Help" And e.Menu = "&Help" And e.Callback = "Help"))
        Assert.Equal("Bracket", Field(r, "msModelNameNoExt"))
        Assert.Equal(r.WinPath(), Field(r, "msModelPath"))
    End Sub

End Class
