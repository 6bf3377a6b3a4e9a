' Stand-in for the CAD host's API (SolidWorks.Interop.sldworks), which cannot be had here: the
' application, its documents and views, its command manager and its Help menu, with only the
' members that TPicMan calls, plus what the stand-in host program needs to play the host's part.
Imports System.Reflection
Imports SolidWorks.Interop.swconst

Namespace SolidWorks.Interop.sldworks

    ''' <summary>The host application.</summary>
    Public Class SldWorks
        Public Property RevisionNumber As String = "16.0.0"
        Public Property Language As String = "english"
        Public ReadOnly Documents As New List(Of ModelDoc2)
        Public ReadOnly HelpEntries As New List(Of MenuEntry)
        Public ReadOnly CommandManager As New CommandManager
        Public Property CallbackObject As Object
        Public Property PhotoWorks As Global.PhotoWorks.PhotoWorks
        Private moActiveDoc As ModelDoc2

        Public Event ActiveModelDocChangeNotify()

        Public Function GetCurrentLanguage() As String
            Return Language
        End Function

        Public Sub SendMsgToUser(ByVal Message As String)
            MsgBox(Message)
        End Sub

        ''' <summary>
        ''' Icon and Buttons are ignored here: the box shows only OK, and the answer is a
        ''' MsgBoxResult value, unlike the host, which shows the icon and buttons asked for and
        ''' answers with its own result codes.
        ''' </summary>
        Public Function SendMsgToUser2(ByVal Message As String, ByVal Icon As Integer, ByVal Buttons As Integer) As Integer
            Return MsgBox(Message)
        End Function

        ''' <summary>The loaded add-in of that name, or Nothing where it is not loaded.</summary>
        Public Function GetAddInObject(ByVal ProgId As String) As Object
            ' Only the renderer's ProgID is known to this stub; any other add-in gives Nothing
            ' even while loaded, unlike the host, which answers any loaded add-in by its ProgID.
            If ProgId = "PhotoWorks.PhotoWorks" Then Return PhotoWorks
            Return Nothing
        End Function

        Public ReadOnly Property ActiveDoc As Object
            Get
                Return moActiveDoc
            End Get
        End Property

        Public Function SetAddinCallbackInfo(ByVal ModuleHandle As Long, ByVal AddinCallbacks As Object, ByVal Cookie As Integer) As Boolean
            CallbackObject = AddinCallbacks
            Return True
        End Function

        ''' <summary>
        ''' The cookie is ignored, so every caller shares one manager and its groups, unlike the
        ''' host, which gives each add-in a command manager of its own.
        ''' </summary>
        Public Function GetCommandManager(ByVal Cookie As Integer) As CommandManager
            Return CommandManager
        End Function

        Public Function GetLocalizedMenuName(ByVal MenuId As Integer) As String
            ' Any other id gives an empty string, and every language but german gets the English
            ' name, unlike the host, which names each of its menus in its current language.
            If MenuId = 6 Then Return If(Language = "german", "&Hilfe", "&Help")
            Return ""
        End Function

        ''' <summary>MenuItem is "entry@menu"; the entry shows for documents of DocumentType.</summary>
        Public Function AddMenuItem3(ByVal DocumentType As Integer, ByVal Cookie As Integer, ByVal MenuItem As String, ByVal Position As Integer, ByVal MenuCallback As String, ByVal MenuEnableMethod As String, ByVal HintString As String, ByVal BitmapFileName As String) As Boolean
            ' Cookie, HintString and BitmapFileName are ignored, and every item goes into
            ' HelpEntries whatever menu it names, unlike the host, which puts it into the named
            ' menu with its hint and bitmap.
            Dim asParts() As String = MenuItem.Split("@"c)
            HelpEntries.Add(New MenuEntry With {.DocumentType = DocumentType, .Name = asParts(0), .Menu = asParts(asParts.Length - 1), .Position = Position, .Callback = MenuCallback, .EnableMethod = MenuEnableMethod})
            Return True
        End Function

        Public Function RemoveMenu(ByVal DocType As Integer, ByVal MenuItemString As String, ByVal CallbackFcnAndModule As String) As Boolean
            Dim asParts() As String = MenuItemString.Split("@"c)
            Return HelpEntries.RemoveAll(Function(e) e.DocumentType = DocType And e.Name = asParts(0) And e.Menu = asParts(asParts.Length - 1)) > 0
        End Function

        ''' <summary>
        ''' "pworks@MiEval" renders through the loaded renderer: "Render" to the screen, "RenderToFile
        ''' Render" to its RenderFileName, overwriting. 0 on success, DefaultRetVal otherwise.
        ''' </summary>
        Public Function CallBack(ByVal CallbackFcnAndModule As String, ByVal DefaultRetVal As Integer, ByVal CallBackArgs As String) As Integer
            ' Only this one callback is served; any other function and module, or any other
            ' argument text, answers DefaultRetVal, unlike the host, which calls the named
            ' function in the named module.
            If CallbackFcnAndModule <> "pworks@MiEval" Or PhotoWorks Is Nothing Then Return DefaultRetVal
            Dim bDone As Boolean
            Select Case CallBackArgs
                Case "Render"
                    bDone = PhotoWorks.RenderToScreen()
                Case "RenderToFile Render"
                    bDone = PhotoWorks.RenderToFile(True)
            End Select
            Return If(bDone, 0, DefaultRetVal)
        End Function

        ' ---- the host's own part ----

        Public Sub Open(ByVal Doc As ModelDoc2)
            Documents.Add(Doc)
            Activate(Doc)
        End Sub

        Public Sub Activate(ByVal Doc As ModelDoc2)
            moActiveDoc = Doc
            RaiseEvent ActiveModelDocChangeNotify()
        End Sub

        ''' <summary>Calls the named method on the object handed to SetAddinCallbackInfo.</summary>
        Public Function RunCommand(ByVal Name As String) As Object
            Dim oMethod As MethodInfo = CallbackObject.GetType().GetMethod(Name, BindingFlags.Public Or BindingFlags.Instance)
            Return oMethod.Invoke(CallbackObject, Nothing)
        End Function

        ''' <summary>
        ''' The state an enable method answers: 0 disabled, 1 enabled, 2 checked and disabled, 3
        ''' checked and enabled, 4 hidden. A method the callback object lacks leaves the item enabled.
        ''' </summary>
        Public Function EnableState(ByVal EnableMethod As String) As Integer
            If CallbackObject Is Nothing OrElse CallbackObject.GetType().GetMethod(EnableMethod, BindingFlags.Public Or BindingFlags.Instance) Is Nothing Then Return 1
            Return CInt(RunCommand(EnableMethod))
        End Function
    End Class

    Public Class MenuEntry
        Public DocumentType As Integer
        Public Name As String
        Public Menu As String
        Public Position As Integer
        Public Callback As String
        Public EnableMethod As String
    End Class

    ''' <summary>A document. GetType answers its swDocumentTypes_e value.</summary>
    Public Class ModelDoc2
        Private miType As Integer
        Private msTitle As String
        Private msPathName As String
        Private miFeatureManagerWidth As Integer = 200
        Private miTessellationQuality As Integer = 50
        Public ReadOnly ActiveView As ModelView
        Public Property Dirty As Boolean

        ''' <summary>Raised when the FeatureManager width or a frame value changes.</summary>
        Public Event LayoutChanged()

        Public Sub New(ByVal DocType As swDocumentTypes_e, ByVal Title As String, ByVal PathName As String)
            miType = DocType
            msTitle = Title
            msPathName = PathName
            ActiveView = New ModelView(Me)
        End Sub

        Public Shadows Function [GetType]() As Integer
            Return miType
        End Function

        Public Function GetTitle() As String
            Return msTitle
        End Function

        Public Function GetPathName() As String
            Return msPathName
        End Function

        Public Function GetFeatureManagerWidth() As Integer
            Return miFeatureManagerWidth
        End Function

        ''' <summary>Sets the width and answers the one before.</summary>
        Public Function SetFeatureManagerWidth(ByVal Width As Integer) As Integer
            SetFeatureManagerWidth = miFeatureManagerWidth
            miFeatureManagerWidth = Width
            OnLayoutChanged()
        End Function

        Public Function GetTessellationQuality() As Integer
            Return miTessellationQuality
        End Function

        Public Function SetTessellationQuality(ByVal Quality As Integer) As Boolean
            miTessellationQuality = Quality
            Return True
        End Function

        Public Sub SetSaveFlag()
            Dirty = True
        End Sub

        Friend Sub OnLayoutChanged()
            RaiseEvent LayoutChanged()
        End Sub

        ''' <summary>Saves under the path given (the current one where it is empty).</summary>
        Public Overridable Sub Save(ByVal PathName As String)
            If PathName <> "" Then
                msPathName = PathName
                msTitle = PathName.Substring(PathName.LastIndexOf("\"c) + 1)
            End If
            Dirty = False
        End Sub
    End Class

    ''' <summary>A part or assembly: its save raises FileSavePostNotify.</summary>
    Public MustInherit Class ModelDocWithSaveNotify
        Inherits ModelDoc2
        Public Event FileSavePostNotify(ByVal saveType As Integer, ByVal FileName As String)

        Protected Sub New(ByVal DocType As swDocumentTypes_e, ByVal Title As String, ByVal PathName As String)
            MyBase.New(DocType, Title, PathName)
        End Sub

        Public Overrides Sub Save(ByVal PathName As String)
            MyBase.Save(PathName)
            RaiseEvent FileSavePostNotify(0, GetPathName())
        End Sub
    End Class

    Public Class PartDoc
        Inherits ModelDocWithSaveNotify

        Public Sub New(ByVal Title As String, ByVal PathName As String)
            MyBase.New(swDocumentTypes_e.swDocPART, Title, PathName)
        End Sub
    End Class

    Public Class AssemblyDoc
        Inherits ModelDocWithSaveNotify

        Public Sub New(ByVal Title As String, ByVal PathName As String)
            MyBase.New(swDocumentTypes_e.swDocASSEMBLY, Title, PathName)
        End Sub
    End Class

    ''' <summary>The document window: its state, place and size.</summary>
    Public Class ModelView
        Private ReadOnly moDoc As ModelDoc2
        Private maiFrame() As Integer = {0, 0, 0, 800, 600}

        Friend Sub New(ByVal Doc As ModelDoc2)
            moDoc = Doc
        End Sub

        Private Property Frame(ByVal i As Integer) As Integer
            Get
                Return maiFrame(i)
            End Get
            Set(ByVal value As Integer)
                maiFrame(i) = value
                moDoc.OnLayoutChanged()
            End Set
        End Property

        Public Property FrameState As Integer
            Get
                Return Frame(0)
            End Get
            Set(ByVal value As Integer)
                Frame(0) = value
            End Set
        End Property

        Public Property FrameLeft As Integer
            Get
                Return Frame(1)
            End Get
            Set(ByVal value As Integer)
                Frame(1) = value
            End Set
        End Property

        Public Property FrameTop As Integer
            Get
                Return Frame(2)
            End Get
            Set(ByVal value As Integer)
                Frame(2) = value
            End Set
        End Property

        Public Property FrameWidth As Integer
            Get
                Return Frame(3)
            End Get
            Set(ByVal value As Integer)
                Frame(3) = value
            End Set
        End Property

        Public Property FrameHeight As Integer
            Get
                Return Frame(4)
            End Get
            Set(ByVal value As Integer)
                Frame(4) = value
            End Set
        End Property
    End Class

    Public Class CommandManager
        Public ReadOnly Groups As New List(Of CommandGroup)

        Public Function CreateCommandGroup(ByVal UserID As Integer, ByVal Title As String, ByVal ToolTip As String, ByVal Hint As String, ByVal Position As Integer) As CommandGroup
            Dim oGroup As New CommandGroup With {.UserID = UserID, .Title = Title, .ToolTip = ToolTip, .Hint = Hint}
            Groups.Add(oGroup)
            Return oGroup
        End Function

        Public Function RemoveCommandGroup(ByVal UserID As Integer) As Boolean
            Return Groups.RemoveAll(Function(g) g.UserID = UserID) > 0
        End Function
    End Class

    ''' <summary>A menu and toolbar of commands; its items are kept in the order of their position.</summary>
    Public Class CommandGroup
        Public UserID As Integer
        Public Title As String
        Public ToolTip As String
        Public Hint As String
        Public Property LargeIconList As String
        Public Property SmallIconList As String
        Public Property ShowInDocumentType As Integer
        Public Property HasMenu As Boolean
        Public Property HasToolbar As Boolean
        Public Property Active As Boolean
        Public ReadOnly Items As New List(Of CommandItem)

        Public Function AddCommandItem2(ByVal Name As String, ByVal Position As Integer, ByVal HintString As String, ByVal ToolTip As String, ByVal ImageListIndex As Integer, ByVal CallbackFunction As String, ByVal EnableMethod As String, ByVal UserID As Integer, ByVal MenuTBOption As Integer) As Integer
            Return Add(New CommandItem With {.Name = Name, .Position = Position, .Hint = HintString, .ToolTip = ToolTip, .ImageListIndex = ImageListIndex, .Callback = CallbackFunction, .EnableMethod = EnableMethod, .MenuTBOption = MenuTBOption})
        End Function

        Public Function AddSpacer2(ByVal Position As Integer, ByVal MenuTBOption As Integer) As Integer
            Return Add(New CommandItem With {.Position = Position, .MenuTBOption = MenuTBOption, .IsSpacer = True})
        End Function

        Private Function Add(ByVal Item As CommandItem) As Integer
            Dim i As Integer = Items.FindIndex(Function(x) x.Position > Item.Position)
            If i < 0 Then i = Items.Count
            Items.Insert(i, Item)
            Return i
        End Function

        ''' <summary>
        ''' Only the Active flag is set, where the host would create the group's menu and toolbar;
        ''' MainForm builds them from this flag once ConnectToSW answers True.
        ''' </summary>
        Public Function Activate() As Boolean
            Active = True
            Return True
        End Function

        ''' <summary>
        ''' The host's own part: whether the group shows while a document of that swDocumentTypes_e
        ''' value is active, by its swDocTemplateTypes_e flag in ShowInDocumentType (always with none).
        ''' </summary>
        Public Function ShowsIn(ByVal DocType As Integer) As Boolean
            If DocType = swDocumentTypes_e.swDocNONE Then Return True
            Return (ShowInDocumentType And (1 << (DocType - 1))) <> 0
        End Function
    End Class

    Public Class CommandItem
        Public Name As String
        Public Position As Integer
        Public Hint As String
        Public ToolTip As String
        Public ImageListIndex As Integer
        Public Callback As String
        Public EnableMethod As String
        Public MenuTBOption As Integer
        Public IsSpacer As Boolean

        Public ReadOnly Property InMenu As Boolean
            Get
                Return (MenuTBOption And swCommandItemType_e.swMenuItem) <> 0
            End Get
        End Property

        Public ReadOnly Property InToolbar As Boolean
            Get
                Return (MenuTBOption And swCommandItemType_e.swToolbarItem) <> 0
            End Get
        End Property
    End Class

End Namespace
