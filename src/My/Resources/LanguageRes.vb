' Gives the add-in one place to read its localized texts. Each property forwards to the member of
' the same name in the project's Resources class. Culture reads and writes that class's Culture,
' so the language chosen there applies to every text read afterwards through either type. SwAddin
' sets Culture once in setLanguage when it connects and switches it briefly inside WriteLog. It
' reads menu names, hints, tooltips, message texts and log column headers from here at the moment
' each is needed, so a text always comes out in the culture in force at that moment.
Namespace My.Resources

    ''' <summary>
    ''' HideModuleName lets members be named without the module name, EditorBrowsable Advanced keeps
    ''' them out of the default IntelliSense list, and DebuggerNonUserCode makes the debugger step
    ''' over these one-line getters.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Friend Module LanguageRes

        ''' <summary>
        ''' Shared by the whole add-in: assigning it changes the culture for every later lookup here
        ''' and in the Resources class, not just for one caller. setLanguage stores de for a German
        ''' SolidWorks and the invariant culture otherwise, and WriteLog swaps between those two and
        ''' back while it searches the log.
        ''' </summary>
        Friend Property Culture() As System.Globalization.CultureInfo
            Get
                Return Global.TPicMan.My.Resources.Resources.Culture
            End Get
            Set
                Global.TPicMan.My.Resources.Resources.Culture = value
            End Set
        End Property

        ''' <summary>
        ''' Name, hint and tooltip triples like this one are read by CustomUI when it adds the
        ''' command items. Because they are read only then, a Culture change after connecting does
        ''' not rename the menu or toolbar.
        ''' </summary>
        Friend ReadOnly Property cmdAbout_Hint() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.cmdAbout_Hint
            End Get
        End Property

        Friend ReadOnly Property cmdAbout_Name() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.cmdAbout_Name
            End Get
        End Property

        Friend ReadOnly Property cmdAbout_ToolTip() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.cmdAbout_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' CustomUI and RemoveMenus both build the help menu entry as product name, a space and
        ''' this text. The two results must be equal for the removal to find the entry, so this text
        ''' must resolve the same at connect and at disconnect.
        ''' </summary>
        Friend ReadOnly Property cmdHelpAdd_Text() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.cmdHelpAdd_Text
            End Get
        End Property

        Friend ReadOnly Property cmdRendertoFile_Hint() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.cmdRendertoFile_Hint
            End Get
        End Property

        Friend ReadOnly Property cmdRendertoFile_Name() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.cmdRendertoFile_Name
            End Get
        End Property

        Friend ReadOnly Property cmdRendertoFile_ToolTip() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.cmdRendertoFile_ToolTip
            End Get
        End Property

        Friend ReadOnly Property cmdRenderToScreen_Hint() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.cmdRenderToScreen_Hint
            End Get
        End Property

        Friend ReadOnly Property cmdRenderToScreen_Name() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.cmdRenderToScreen_Name
            End Get
        End Property

        Friend ReadOnly Property cmdRenderToScreen_ToolTip() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.cmdRenderToScreen_ToolTip
            End Get
        End Property

        Friend ReadOnly Property cmdPreview_Hint() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.cmdPreview_Hint
            End Get
        End Property

        Friend ReadOnly Property cmdPreview_Name() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.cmdPreview_Name
            End Get
        End Property

        Friend ReadOnly Property cmdPreview_ToolTip() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.cmdPreview_ToolTip
            End Get
        End Property

        Friend ReadOnly Property cmdPreviewToDocWindow_Hint() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.cmdPreviewToDocWindow_Hint
            End Get
        End Property

        Friend ReadOnly Property cmdPreviewToDocWindow_Name() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.cmdPreviewToDocWindow_Name
            End Get
        End Property

        Friend ReadOnly Property cmdPreviewToDocWindow_ToolTip() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.cmdPreviewToDocWindow_ToolTip
            End Get
        End Property

        Friend ReadOnly Property cmdPictureProperties_Hint() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.cmdPictureProperties_Hint
            End Get
        End Property

        Friend ReadOnly Property cmdPictureProperties_Name() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.cmdPictureProperties_Name
            End Get
        End Property

        Friend ReadOnly Property cmdPictureProperties_ToolTip() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.cmdPictureProperties_ToolTip
            End Get
        End Property

        Friend ReadOnly Property cmdShowLastPicture_Hint() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.cmdShowLastPicture_Hint
            End Get
        End Property

        Friend ReadOnly Property cmdShowLastPicture_Name() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.cmdShowLastPicture_Name
            End Get
        End Property

        Friend ReadOnly Property cmdShowLastPicture_ToolTip() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.cmdShowLastPicture_ToolTip
            End Get
        End Property

        Friend ReadOnly Property DuplicateEntry() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.DuplicateEntry
            End Get
        End Property

        Friend ReadOnly Property Failure() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.Failure
            End Get
        End Property

        Friend ReadOnly Property Failure_2D3D() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.Failure_2D3D
            End Get
        End Property

        Friend ReadOnly Property Failure_ActiveView() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.Failure_ActiveView
            End Get
        End Property

        ''' <summary>
        ''' cmdRendertoFile shows this when either pixel setting fails CommonFunctions.CheckValue,
        ''' before any PhotoWorks setting is changed.
        ''' </summary>
        Friend ReadOnly Property Failure_EmptyResolution() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.Failure_EmptyResolution
            End Get
        End Property

        ''' <summary>
        ''' Shown by checkLogPath when a logging flag is on but the log file setting is empty; both
        ''' render commands stop before rendering in that case.
        ''' </summary>
        Friend ReadOnly Property Failure_LogFilePathEmpty() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.Failure_LogFilePathEmpty
            End Get
        End Property

        ''' <summary>
        ''' Shown by cmdShowLastPicture whenever the saved path names no existing file, whether the
        ''' path is empty or points to a file that is gone.
        ''' </summary>
        Friend ReadOnly Property Failure_LastPicturePathEmpty() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.Failure_LastPicturePathEmpty
            End Get
        End Property

        Friend ReadOnly Property Failure_LastPictureNotExists() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.Failure_LastPictureNotExists
            End Get
        End Property

        Friend ReadOnly Property Failure_MultiView() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.Failure_MultiView
            End Get
        End Property

        ''' <summary>
        ''' Shown by GetPhotoWorksState, after which ConnectToSW returns False without building
        ''' menus.
        ''' </summary>
        Friend ReadOnly Property Failure_PwNotLoaded() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.Failure_PwNotLoaded
            End Get
        End Property

        ''' <summary>
        ''' Shown when the format setting, lowercased, is none of .jpg, .tif, .png, .bmp or .tga.
        ''' </summary>
        Friend ReadOnly Property Failure_PictureFormat() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.Failure_PictureFormat
            End Get
        End Property

        ''' <summary>
        ''' Shown when the picture folder setting is empty; no file name can be built then.
        ''' </summary>
        Friend ReadOnly Property Failure_PicturePathEmpty() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.Failure_PicturePathEmpty
            End Get
        End Property

        ''' <summary>
        ''' Used only on the progress bar path with overwriting off; the full target path is
        ''' appended after two line breaks.
        ''' </summary>
        Friend ReadOnly Property Failure_PictureExists() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.Failure_PictureExists
            End Get
        End Property

        ''' <summary>
        ''' Asked with Retry and Cancel after an IO error while writing the log; Retry calls
        ''' WriteLog again with the same arguments.
        ''' </summary>
        Friend ReadOnly Property Failure_WriteLogRetry() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.Failure_WriteLogRetry
            End Get
        End Property

        Friend ReadOnly Property Success_Activation() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.Success_Activation
            End Get
        End Property

        Friend ReadOnly Property ColumnHeaderPwOptName() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.ColumnHeaderPwOptName
            End Get
        End Property

        Friend ReadOnly Property ColumnHeaderPwOptValue() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.ColumnHeaderPwOptValue
            End Get
        End Property

        Friend ReadOnly Property DocumentsSaved() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.DocumentsSaved
            End Get
        End Property

        Friend ReadOnly Property DocumentsSaved_Body1() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.DocumentsSaved_Body1
            End Get
        End Property

        ''' <summary>
        ''' Shown at connect when neither the licence check nor the trial period check passes,
        ''' before the licence code dialog opens.
        ''' </summary>
        Friend ReadOnly Property Failure_TrialVersionExpired() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.Failure_TrialVersionExpired
            End Get
        End Property

        ''' <summary>
        ''' These six texts form the first six tab-separated header columns of the render log, in
        ''' the order model name, model path, picture, render time, start date and time, resolution.
        ''' Their wording depends on Culture when the header is written, so logs written under
        ''' German and English SolidWorks get headers in different languages.
        ''' </summary>
        Friend ReadOnly Property LogModelName() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.LogModelName
            End Get
        End Property

        Friend ReadOnly Property LogModelPath() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.LogModelPath
            End Get
        End Property

        Friend ReadOnly Property LogPicture() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.LogPicture
            End Get
        End Property

        Friend ReadOnly Property LogRenderTime() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.LogRenderTime
            End Get
        End Property

        Friend ReadOnly Property LogRenderStartDateTime() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.LogRenderStartDateTime
            End Get
        End Property

        Friend ReadOnly Property LogResolution() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.LogResolution
            End Get
        End Property

        Friend ReadOnly Property RootMenu_Hint() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.RootMenu_Hint
            End Get
        End Property

        Friend ReadOnly Property RootMenu_Name() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.RootMenu_Name
            End Get
        End Property

        Friend ReadOnly Property RootMenu_ToolTip() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.RootMenu_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' Shown followed by a space and the duration as hh:mm:ss, only when the
        ''' ShowRenderFinishMSG setting is on.
        ''' </summary>
        Friend ReadOnly Property RenderFinishGood() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.RenderFinishGood
            End Get
        End Property

        ''' <summary>
        ''' Shown alone after a failed render, regardless of ShowRenderFinishMSG.
        ''' </summary>
        Friend ReadOnly Property RenderFinishBad() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.RenderFinishBad
            End Get
        End Property

        ''' <summary>
        ''' WriteLog searches an existing log for this text under both the de and the invariant
        ''' culture. If neither form occurs, it writes two empty lines and a fresh header before the
        ''' new row.
        ''' </summary>
        Friend ReadOnly Property VersionSWX() As String
            Get
                Return Global.TPicMan.My.Resources.Resources.VersionSWX
            End Get
        End Property
    End Module
End Namespace
