' Stand-in for the CAD host program, which cannot be had here. It opens the documents named on
' its command line, loads TPicMan from beside itself, turns the add-in's command group into a
' menu and a toolbar and its Help entries into Help menu items, and calls the commands back.
'
'   StandInHost.exe [--language english|german] [--revision 16.0.0] [--no-photoworks] [model files]
Imports System.IO
Imports System.Reflection
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.swpublished

Public Module Program

    <STAThread>
    Public Sub Main(ByVal Args() As String)
        ' The host runs in an application domain of its own, as an add-in's host that is not a .NET
        ' program would: there the add-in's My.Application.Info describes the add-in.
        Dim oDomain As AppDomain = AppDomain.CreateDomain("StandInHost", Nothing, AppDomain.CurrentDomain.SetupInformation)
        oDomain.SetData("args", Args)
        oDomain.DoCallBack(AddressOf Run)
    End Sub

    Private Sub Run()
        Application.EnableVisualStyles()
        Application.Run(New MainForm(CType(AppDomain.CurrentDomain.GetData("args"), String())))
    End Sub

End Module

Public Class MainForm
    Inherits Form

    Private ReadOnly moHost As New SldWorks
    Private ReadOnly moMenu As New MenuStrip
    Private ReadOnly moToolbar As New ToolStrip
    Private ReadOnly moStatus As New StatusStrip
    Private ReadOnly moStatusText As New ToolStripStatusLabel
    Private ReadOnly moWorkspace As New Panel With {.Dock = DockStyle.Fill, .BackColor = Color.DimGray}
    Private ReadOnly moDocWindow As New Panel With {.BorderStyle = BorderStyle.FixedSingle, .BackColor = Color.White}
    Private ReadOnly moFeatureManager As New Label With {.Dock = DockStyle.Left, .BackColor = Color.Gainsboro}
    Private ReadOnly moGraphics As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
    Private ReadOnly moFileMenu As New ToolStripMenuItem("&File")
    Private ReadOnly moAddinsMenu As New ToolStripMenuItem("&Add-ins")
    Private ReadOnly moWindowMenu As New ToolStripMenuItem("&Window")
    Private ReadOnly moHelpMenu As New ToolStripMenuItem
    Private moAddinType As Type
    Private moAddinItem As ToolStripMenuItem
    Private ReadOnly moGroupMenus As New Dictionary(Of ToolStripMenuItem, CommandGroup)
    Private moAddin As SwAddin
    Private mbLoadAtStartup As Boolean
    Private msTitle As String

    Public Sub New(ByVal Args() As String)
        Text = "Stand-in host"
        Size = New Size(1100, 800)
        Dim bPhotoWorks As Boolean = True
        Dim i As Integer = 0
        While i < Args.Length
            Select Case Args(i)
                Case "--language" : i += 1 : moHost.Language = Args(i)
                Case "--revision" : i += 1 : moHost.RevisionNumber = Args(i)
                Case "--no-photoworks" : bPhotoWorks = False
                Case Else : OpenFile(Args(i))
            End Select
            i += 1
        End While
        If bPhotoWorks Then moHost.PhotoWorks = New PhotoWorks.PhotoWorks(moHost)
        If moHost.Documents.Count = 0 Then Open(New PartDoc("Part1", ""))

        moHelpMenu.Text = moHost.GetLocalizedMenuName(6)
        moFileMenu.DropDownItems.Add("&Save", Nothing, AddressOf SaveActive)
        moFileMenu.DropDownItems.Add("E&xit", Nothing, Sub() Close())
        AddHandler moWindowMenu.DropDownOpening, AddressOf FillWindowMenu
        AddHandler moHelpMenu.DropDownOpening, AddressOf FillHelpMenu
        AddHandler moToolbar.MouseEnter, Sub() UpdateStates(moToolbar.Items)
        moMenu.Items.AddRange(New ToolStripItem() {moFileMenu, moAddinsMenu, moWindowMenu, moHelpMenu})
        moStatus.Items.Add(moStatusText)
        moDocWindow.Controls.Add(moGraphics)
        moDocWindow.Controls.Add(moFeatureManager)
        moWorkspace.Controls.Add(moDocWindow)
        Controls.Add(moWorkspace)
        Controls.Add(moToolbar)
        Controls.Add(moMenu)
        Controls.Add(moStatus)
        MainMenuStrip = moMenu

        FindAddin()
        ShowDocument()
    End Sub

    Private Sub OpenFile(ByVal sFile As String)
        Dim sPath As String = Path.GetFullPath(sFile).Replace("/", "\")
        Dim sTitle As String = Path.GetFileName(sFile)
        Select Case Path.GetExtension(sFile).ToLower()
            Case ".sldprt" : Open(New PartDoc(sTitle, sPath))
            Case ".sldasm" : Open(New AssemblyDoc(sTitle, sPath))
            ' A drawing opens as a plain ModelDoc2, so saving it raises no FileSavePostNotify,
            ' unlike the host, whose drawing documents raise that event too.
            Case ".slddrw" : Open(New ModelDoc2(swDocumentTypes_e.swDocDRAWING, sTitle, sPath))
            Case Else : Console.Error.WriteLine("Not a model file: " & sFile)
        End Select
    End Sub

    Private Sub Open(ByVal oDoc As ModelDoc2)
        AddHandler oDoc.LayoutChanged, AddressOf ShowDocument
        moHost.Open(oDoc)
    End Sub

    ''' <summary>Finds the class in TPicMan.dll that implements SwAddin and reads its SwAddinAttribute.</summary>
    Private Sub FindAddin()
        Dim oAssembly As [Assembly] = [Assembly].LoadFrom(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TPicMan.dll"))
        moAddinType = oAssembly.GetTypes().First(Function(t) t.IsClass AndAlso GetType(SwAddin).IsAssignableFrom(t))
        Dim oAttribute As Object = moAddinType.GetCustomAttributes(False).First(Function(a) a.GetType().Name = "SwAddinAttribute")
        msTitle = oAttribute.Title
        moAddinItem = New ToolStripMenuItem(msTitle & " - " & oAttribute.Description, Nothing, Sub() LoadAddin())
        mbLoadAtStartup = oAttribute.LoadAtStartup
        moAddinsMenu.DropDownItems.Add(moAddinItem)
        moStatusText.Text = msTitle & ": not loaded"
    End Sub

    Protected Overrides Sub OnShown(ByVal e As EventArgs)
        MyBase.OnShown(e)
        ' LoadAtStartup is read straight from the add-in's attribute here, whereas the host
        ' decides from the add-in's registration.
        If mbLoadAtStartup Then LoadAddin()
    End Sub

    ''' <summary>Creates the add-in and calls ConnectToSW; where it answers False, the add-in stays unloaded.</summary>
    Private Sub LoadAddin()
        If moAddin IsNot Nothing Then Return
        Dim oAddin As SwAddin = Activator.CreateInstance(moAddinType)
        ' Every load passes cookie 1, whereas the host hands each add-in its own cookie when it
        ' connects.
        If Not oAddin.ConnectToSW(moHost, 1) Then
            moStatusText.Text = msTitle & ": not loaded"
            MsgBox(msTitle & " could not be loaded.", MsgBoxStyle.Exclamation)
            Return
        End If
        moAddin = oAddin
        moAddinItem.Checked = True
        moStatusText.Text = msTitle & ": loaded"
        For Each oGroup As CommandGroup In moHost.CommandManager.Groups.Where(Function(g) g.Active)
            Dim oGroupMenu As New ToolStripMenuItem(oGroup.Title) With {.ToolTipText = oGroup.ToolTip}
            AddHandler oGroupMenu.DropDownOpening, Sub() UpdateStates(oGroupMenu.DropDownItems)
            For Each oItem As CommandItem In oGroup.Items
                If oGroup.HasMenu And oItem.InMenu Then oGroupMenu.DropDownItems.Add(CommandEntry(oItem, New ToolStripMenuItem(oItem.Name)))
                If oGroup.HasToolbar And oItem.InToolbar Then moToolbar.Items.Add(CommandEntry(oItem, New ToolStripButton(oItem.Name)))
            Next
            If oGroup.HasMenu Then moMenu.Items.Insert(moMenu.Items.IndexOf(moWindowMenu), oGroupMenu)
            moGroupMenus(oGroupMenu) = oGroup
        Next
        ShowDocument()
        UpdateStates(moToolbar.Items)
    End Sub

    ''' <summary>A menu or toolbar entry for an item; a spacer becomes a separator.</summary>
    Private Function CommandEntry(ByVal oItem As CommandItem, ByVal oEntry As ToolStripItem) As ToolStripItem
        If oItem.IsSpacer Then Return New ToolStripSeparator
        oEntry.ToolTipText = oItem.ToolTip
        oEntry.Tag = oItem.EnableMethod
        AddHandler oEntry.Click, Sub() RunCommand(oItem.Callback)
        Return oEntry
    End Function

    Private Sub RunCommand(ByVal sCallback As String)
        Try
            moHost.RunCommand(sCallback)
        Catch ex As TargetInvocationException
            MsgBox(ex.InnerException.Message, MsgBoxStyle.Critical)
        End Try
        ShowDocument()
        UpdateStates(moToolbar.Items)
    End Sub

    ''' <summary>Sets each entry's state from its enable method.</summary>
    Private Sub UpdateStates(ByVal oItems As ToolStripItemCollection)
        For Each oEntry As ToolStripItem In oItems
            If oEntry.Tag Is Nothing Then Continue For
            Dim iState As Integer = moHost.EnableState(CStr(oEntry.Tag))
            oEntry.Visible = iState <> 4
            oEntry.Enabled = iState = 1 Or iState = 3
            If TypeOf oEntry Is ToolStripMenuItem Then CType(oEntry, ToolStripMenuItem).Checked = iState = 2 Or iState = 3
            If TypeOf oEntry Is ToolStripButton Then CType(oEntry, ToolStripButton).Checked = iState = 2 Or iState = 3
        Next
    End Sub

    Private Sub FillWindowMenu(ByVal sender As Object, ByVal e As EventArgs)
        moWindowMenu.DropDownItems.Clear()
        For Each oDoc As ModelDoc2 In moHost.Documents
            Dim oTarget As ModelDoc2 = oDoc
            Dim oEntry As New ToolStripMenuItem(oDoc.GetTitle(), Nothing, Sub() Activate(oTarget))
            oEntry.Checked = oDoc Is moHost.ActiveDoc
            moWindowMenu.DropDownItems.Add(oEntry)
        Next
    End Sub

    Private Overloads Sub Activate(ByVal oDoc As ModelDoc2)
        moHost.Activate(oDoc)
        ShowDocument()
    End Sub

    ''' <summary>The Help entries the add-ins put into this menu for the active document's type.</summary>
    Private Sub FillHelpMenu(ByVal sender As Object, ByVal e As EventArgs)
        moHelpMenu.DropDownItems.Clear()
        Dim iType As Integer = If(moHost.ActiveDoc Is Nothing, 0, CType(moHost.ActiveDoc, ModelDoc2).GetType())
        For Each oHelp As MenuEntry In moHost.HelpEntries.Where(Function(h) h.DocumentType = iType And h.Menu = moHelpMenu.Text)
            Dim sCallback As String = oHelp.Callback
            Dim oEntry As New ToolStripMenuItem(oHelp.Name, Nothing, Sub() RunCommand(sCallback)) With {.Tag = oHelp.EnableMethod}
            moHelpMenu.DropDownItems.Add(oEntry)
        Next
        UpdateStates(moHelpMenu.DropDownItems)
    End Sub

    ''' <summary>Saves the active document, asking for a path where it has none, and so raises FileSavePostNotify.</summary>
    Private Sub SaveActive(ByVal sender As Object, ByVal e As EventArgs)
        Dim oDoc As ModelDoc2 = moHost.ActiveDoc
        Dim sPath As String = ""
        If oDoc.GetPathName() = "" Then
            Using oDialog As New SaveFileDialog With {.FileName = oDoc.GetTitle() & If(TypeOf oDoc Is AssemblyDoc, ".SLDASM", ".SLDPRT")}
                If oDialog.ShowDialog(Me) <> DialogResult.OK Then Return
                sPath = oDialog.FileName.Replace("/", "\")
            End Using
        End If
        oDoc.Save(sPath)
        ShowDocument()
    End Sub

    ''' <summary>
    ''' The active document's window takes its place and size from its frame values; the command
    ''' groups' menus, and the toolbar that holds their buttons, show for its type as the groups ask.
    ''' </summary>
    Private Sub ShowDocument()
        Dim oDoc As ModelDoc2 = moHost.ActiveDoc
        For Each oGroup In moGroupMenus
            oGroup.Key.Visible = oGroup.Value.ShowsIn(oDoc.GetType())
        Next
        ' One toolbar holds every group's buttons and shows only when all groups show in the
        ' active document's type, unlike the host, which gives each command group a toolbar of its
        ' own.
        moToolbar.Visible = moGroupMenus.Values.All(Function(g) g.ShowsIn(oDoc.GetType()))
        With oDoc.ActiveView
            moDocWindow.SetBounds(.FrameLeft, .FrameTop, .FrameWidth, .FrameHeight)
            moFeatureManager.Width = oDoc.GetFeatureManagerWidth()
            moFeatureManager.Text = oDoc.GetTitle()
            moGraphics.Text = String.Format("{0} x {1} at ({2}, {3}), state {4}" & vbLf & "FeatureManager width {5}", .FrameWidth, .FrameHeight, .FrameLeft, .FrameTop, .FrameState, oDoc.GetFeatureManagerWidth())
        End With
        Text = "Stand-in host - " & oDoc.GetTitle() & If(oDoc.GetPathName() = "", "", " (" & oDoc.GetPathName() & ")")
    End Sub

    Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
        If moAddin IsNot Nothing Then moAddin.DisconnectFromSW()
        MyBase.OnFormClosing(e)
    End Sub

End Class
