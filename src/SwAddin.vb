' Adds rendering commands to SolidWorks by driving the PhotoWorks add-in. ConnectToSW checks the
' licence or trial period, requires PhotoWorks, registers this object for callbacks and builds a
' command group whose items call methods of this class by name. ActiveModelDocChangeNotify and the
' save notifications of the held part or assembly refresh the shared model title, name without
' extension and folder, update path settings and reload the PhotoWorks option arrays. cmdPreview
' stores the window layout in mavWindowSizes before shrinking the window to the render aspect
' ratio, and cmdPreviewToDocWindow restores it. The render commands call PhotoWorks directly or
' through a SolidWorks callback and append a tab-separated row to a log through WriteLog, reading
' options from My.Settings, which is saved on disconnect.
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.swpublished
Imports System.Runtime.InteropServices
Imports SolidWorksTools.File
Imports System.Reflection
Imports System.IO

''' <summary>
''' SolidWorks lists the add-in under this title and loads it at startup. The fixed GUID is the COM
''' class identity it is registered under, and ComVisible lets SolidWorks create the class and call
''' its callback methods through COM.
''' </summary>
<SwAddinAttribute(
    Title:="TPicMan",
    Description:="PhotoWorks Extension", LoadAtStartup:=True)> _
<GuidAttribute("6bd24b21-acab-440b-a192-c53e0377c90c"), _
ComVisibleAttribute(True)> _
Public Class SwAddin
    Implements SolidWorks.Interop.swpublished.SwAddin

    ''' <summary>
    ''' Declared WithEvents so ActiveModelDocChangeNotify runs whenever SolidWorks changes the
    ''' active document.
    ''' </summary>
    Private WithEvents moSWApp As SldWorks
    ''' <summary>
    ''' Identifier SolidWorks passes to ConnectToSW; it is handed back in SetAddinCallbackInfo,
    ''' GetCommandManager and AddMenuItem3.
    ''' </summary>
    Private miSWCookie As Integer
    ''' <summary>
    ''' Assigning a new part to this WithEvents field unhooks the handler of the previously held
    ''' part, so only saves of the current part trigger a refresh; a part and an assembly can be
    ''' held at the same time.
    ''' </summary>
    Private WithEvents moSWPartDoc As PartDoc
    Private WithEvents moSWAssemblyDoc As AssemblyDoc
    ''' <summary>
    ''' Set by GetPhotoWorksState; ConnectToSW returns before building any command when it is
    ''' Nothing, so the render commands can use it.
    ''' </summary>
    Private moPhotoWorks As PhotoWorks.PhotoWorks
    Private moBmp As New BitmapHandler
    Private moAssembly As [Assembly]
    Private moPwOpt As PhotoWorks.PwOptions
    ''' <summary>
    ''' Active document as last read by GetModelDoc, Nothing when no document is open. The commands
    ''' work on this object rather than reading ActiveDoc again.
    ''' </summary>
    Private moSwModel As ModelDoc2
    Private moCmdMan As SolidWorks.Interop.sldworks.CommandManager
    Private moCmdGroup As CommandGroup
    ''' <summary>
    ''' Saved window layouts. The first index is one of 26 slots, the second the document type value
    ''' from GetType (at most 3), and the third the field: 0 title, 1 FeatureManager width, 2 frame
    ''' state, 3 left, 4 top, 5 width, 6 height. A slot whose title is Nothing or empty compares
    ''' equal to an empty string and counts as free.
    ''' </summary>
    Private mavWindowSizes(25, 3, 6) As [Object]
    ''' <summary>
    ''' Title from GetTitle, used as the slot key in mavWindowSizes.
    ''' </summary>
    Private msModelName As String
    ''' <summary>
    ''' Option names and values at matching indexes 0 to 54. They are handed to PwOptions on each
    ''' active document change, edited through frmPictureOptions, and appended as extra log columns
    ''' by WriteLog.
    ''' </summary>
    Private masPWOptNames(54) As String
    Private mavPWOptValues(54) As Object
    Private msTargetDirectory As String
    ''' <summary>
    ''' File name of the last render to file, without folder or extension, built by cmdRendertoFile.
    ''' </summary>
    Private msBaseName As String
    ''' <summary>
    ''' Extension in the case the user typed it, set only once the format is accepted.
    ''' </summary>
    Private msTargetFileExtension As String
    Private msModelNameNoExt As String
    Private msModelPath As String

    ''' <summary>
    ''' Pixels the document window frame takes beyond the graphics area. DocWindowToPreview adds
    ''' them and cmdRenderToScreen subtracts them, so after a preview the logged screen size equals
    ''' the preview size.
    ''' </summary>
    Const ConstDocWindowFrameSizeX As Integer = 11
    Const ConstDocWindowFrameSizeY As Integer = 34
    ''' <summary>
    ''' Length of .sldprt and .sldasm, dot included.
    ''' </summary>
    Const ConstModelExtLength As Integer = 7


    ''' <summary>
    ''' Runs once when SolidWorks loads the add-in. The False returns, for a refused licence or
    ''' missing PhotoWorks, happen before any callback info, command group or menu is registered.
    ''' </summary>
    Public Function ConnectToSW( _
        ByVal ThisSW As Object, _
        ByVal Cookie As Integer) _
        As Boolean Implements SolidWorks.Interop.swpublished.SwAddin.ConnectToSW

        ' Stored first because setLanguage, GetPhotoWorksState and CustomUI all go through moSWApp
        ' and the cookie.
        moSWApp = ThisSW
        miSWCookie = Cookie

        ' Runs before the first message box, so even licence and PhotoWorks messages follow the
        ' SolidWorks language.
        setLanguage()

        Dim bLicenseSuccess As Boolean
        Dim bPeriodControl As Boolean
        bLicenseSuccess = CommonFunctions.LicenseControl()

        ' The trial period is checked only when the licence check fails. Otherwise bPeriodControl
        ' keeps its default False and the licence alone lets loading continue.
        If bLicenseSuccess = False Then
            bPeriodControl = CommonFunctions.TestPeriodControl()
        End If

        ' The empty Then branch means loading goes on. Otherwise the user gets one chance to enter
        ' a code, and only the licence check is repeated, not the trial check.
        If bPeriodControl = True Or bLicenseSuccess = True Then
        Else
            MsgBox(My.Resources.LanguageRes.Failure_TrialVersionExpired)
            Dim diaGetLicense As New diaLicenseCode
            diaGetLicense.ShowDialog()
            ' Test Password
            bLicenseSuccess = CommonFunctions.LicenseControl()
            If bLicenseSuccess = True Then
            Else
                Return False
            End If
        End If

        'Get and check PhotoWorks status
        Dim bDoPictureWorks As Boolean
        bDoPictureWorks = GetPhotoWorksState()
        ' Without PhotoWorks the add-in stops here with False.
        If Not bDoPictureWorks Then
            Return bDoPictureWorks
        End If

        Dim oSplash As New frmSplashScreen
        oSplash.Show()
        ' Processes pending window messages so the splash screen paints before the blocking setup
        ' below.
        Application.DoEvents()

        'register Addin in SolidWorks
        moSWApp.SetAddinCallbackInfo(0, Me, miSWCookie)

        'check the SolidWorks revision is the minimum necessary
        CommonFunctions.SWXVersionCheck(moSWApp)
        ' Replaces the instance from the field initializer. CustomUI uses it together with
        ' moAssembly, so both are set before CustomUI runs.
        moBmp = New BitmapHandler()

        'get the code assembly
        moAssembly = Assembly.GetAssembly(Me.GetType())

        'register UI Callbacks
        CustomUI()

        'get SwModel
        GetModelDoc()

        'get values for selected model
        If Not moSwModel Is Nothing Then
            ' A document already open at load time raises no change notification, so its title,
            ' name and folder are read here. Unlike ActiveModelDocChangeNotify, this path does not
            ' update the path settings or the PhotoWorks option arrays.
            RefreshPathAndModelName()
            ' A save of the document that is active now also refreshes them.
            If moSwModel.GetType = swDocumentTypes_e.swDocPART Then moSWPartDoc = moSwModel
            If moSwModel.GetType = swDocumentTypes_e.swDocASSEMBLY Then moSWAssemblyDoc = moSwModel
        End If

        ' Carries over user settings saved by an earlier build of the add-in before any
        ' command reads them, once: later starts keep the settings of this build.
        If My.Settings.UpgradeRequired Then
            My.Settings.Upgrade()
            My.Settings.UpgradeRequired = False
        End If

        ' Keeps the splash screen visible for 2.5 seconds, holding up the SolidWorks start for
        ' that time.
        System.Threading.Thread.Sleep(2500)

        oSplash.Close()
        oSplash = Nothing

        ' Always True here, since the False case returned earlier.
        Return bDoPictureWorks

    End Function


    ''' <summary>
    ''' Called when SolidWorks unloads the add-in: removes the command group and help entries and
    ''' writes My.Settings to disk so options persist. If anything throws, the message is shown and
    ''' the function ends without a Return, giving False.
    ''' </summary>
    Public Function DisconnectFromSW() As Boolean Implements SolidWorks.Interop.swpublished.SwAddin.DisconnectFromSW

        'remove menus from UI
        Try
            RemoveMenus()
            My.Settings.Save()
            GC.Collect()

            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function


    ''' <summary>
    ''' Asks SolidWorks for the add-in object registered under the PhotoWorks ProgID; Nothing means
    ''' PhotoWorks is not loaded. On success its options object is kept in moPwOpt for PwOptions and
    ''' frmPictureOptions.
    ''' </summary>
    Public Function GetPhotoWorksState() As Boolean

        'Check if PhotoWorks is loaded in SolidWorks.
        moPhotoWorks = moSWApp.GetAddInObject("PhotoWorks.PhotoWorks")

        If moPhotoWorks Is Nothing Then
            MsgBox(My.Resources.LanguageRes.Failure_PwNotLoaded)
            Return False
        Else
            moPwOpt = moPhotoWorks.PwOptions
        End If

        Return True

    End Function


    ''' <summary>
    ''' ActiveDoc is Nothing when no document is open; cmdPreviewToDocWindow and cmdRenderToScreen
    ''' exit early in that case.
    ''' </summary>
    Public Sub GetModelDoc()
        moSwModel = moSWApp.ActiveDoc
    End Sub

    Public Sub RemoveMenus()

        ' Group ID 1 matches the ID passed to CreateCommandGroup in CustomUI.
        moCmdMan.RemoveCommandGroup(1)

        '   Remove help menu
        Dim iCount As Integer
        Dim sMenuName As String
        ' Rebuilt exactly as in CustomUI (product name, space, localized text), so RemoveMenu
        ' names the same entry.
        sMenuName = My.Application.Info.ProductName + " " + My.Resources.LanguageRes.cmdHelpAdd_Text
        ' Removes the entry once for each document type value 0 to 3, matching the four
        ' AddMenuItem3 calls in CustomUI.
        For iCount = 0 To 3
            Dim sParentMenuName As String = moSWApp.GetLocalizedMenuName(6)
            moSWApp.RemoveMenu(iCount, sMenuName + "@" + sParentMenuName, "")
        Next

    End Sub

    ''' <summary>
    ''' Creates command group 1 with its icons, seven items and two spacers, then adds a help entry
    ''' under the same parent menu for each document type. Callback and enable-method names are
    ''' strings that SolidWorks calls on this object, registered through SetAddinCallbackInfo.
    ''' Renaming a target method without updating its string here leaves the item without action.
    ''' </summary>
    Sub CustomUI()

        Dim sAddinName As String = My.Application.Info.AssemblyName
        Dim sLargeIconList As String

        '********************************************************************************************
        '   Create Add-in Menu

        Dim sCmdGroupName As String = My.Resources.LanguageRes.RootMenu_Name
        Dim sCmdGroupToolTip As String = My.Resources.LanguageRes.RootMenu_ToolTip
        Dim sCmdGroupHint As String = My.Resources.LanguageRes.RootMenu_Hint
        Dim iCmdGroupPosition As Integer = 6

        moCmdMan = moSWApp.GetCommandManager(miSWCookie)
        moCmdGroup = moCmdMan.CreateCommandGroup(1, sCmdGroupName, sCmdGroupToolTip, sCmdGroupHint, iCmdGroupPosition)

        'Menu Icons
        Dim iLastPlainIconsRevision As Integer = 15
        Dim sSmallIconList As String

        'get the revision number to check if
        '20 X 20 bmp are neccessary
        Dim sRevisionNumber As String = moSWApp.RevisionNumber
        Dim iMajorRevision As Integer
        If Not sRevisionNumber Is Nothing Then
            iMajorRevision = CInt(Val(Left(sRevisionNumber, 2)))
        End If

        ' Revisions above 15 get the bitmaps meant for transparent display, older ones the plain
        ' bitmaps. The bitmaps are embedded in this assembly with its name as prefix, and
        ' BitmapHandler writes them out to files whose paths become the icon lists.
        If iMajorRevision > iLastPlainIconsRevision Then
            sLargeIconList = moBmp.CreateFileFromResourceBitmap(sAddinName + ".MenuItemLarge_Tranzparenz.bmp", moAssembly)
            sSmallIconList = moBmp.CreateFileFromResourceBitmap(sAddinName + ".MenuItemSmall_Transparenz.bmp", moAssembly)
        Else
            sLargeIconList = moBmp.CreateFileFromResourceBitmap(sAddinName + ".MenuItemLarge.bmp", moAssembly)
            sSmallIconList = moBmp.CreateFileFromResourceBitmap(sAddinName + ".MenuItemSmall.bmp", moAssembly)
        End If

        moCmdGroup.LargeIconList = sLargeIconList
        moCmdGroup.SmallIconList = sSmallIconList
        ' Adding the template flags shows the group for parts, assemblies and drawings; the enable
        ' methods then disable most items for drawings.
        moCmdGroup.ShowInDocumentType = swDocTemplateTypes_e.swDocTemplateTypeASSEMBLY + swDocTemplateTypes_e.swDocTemplateTypeDRAWING + swDocTemplateTypes_e.swDocTemplateTypePART

        Dim sCmdName As String
        Dim sCmdTooltip As String
        Dim sCmdHint As String
        Dim sCmdEnableMethod As String

        Dim iCmdPosition As Integer
        Dim iCmdUserID As Integer
        Dim sCmdCallback As String

        Dim iCmdImageIndex As Integer
        Dim iCmdMenuTBOption As Integer

        ' The flag sum puts each item in both the menu and the toolbar.
        iCmdMenuTBOption = swCommandItemType_e.swMenuItem + swCommandItemType_e.swToolbarItem

        sCmdCallback = "cmdPreview"
        'Toolbar change name and hint in the LanguageRes databaase
        sCmdEnableMethod = "ButtonStatePreview"
        'Menu change name and hint in the LanguageRes databaase, tooltip is same
        sCmdName = My.Resources.LanguageRes.cmdPreview_Name
        sCmdHint = My.Resources.LanguageRes.cmdPreview_Hint
        sCmdTooltip = My.Resources.LanguageRes.cmdPreview_ToolTip

        ' Positions order the items in the menu and toolbar. The spacers take positions 4 and
        ' 6, so the positions run 0 to 8 while the image indexes in the bitmap strip run 0 to 6.
        iCmdPosition = 0
        iCmdImageIndex = 0
        iCmdUserID = 101

        moCmdGroup.AddCommandItem2(sCmdName, iCmdPosition, sCmdHint, sCmdTooltip, iCmdImageIndex, sCmdCallback, sCmdEnableMethod, iCmdUserID, iCmdMenuTBOption)

        '-------------------------------
        ' Preview back to document window
        '------------------------------------
        sCmdCallback = "cmdPreviewToDocWindow"
        'Toolbar change name and hint in the LanguageRes databaase
        sCmdEnableMethod = "ButtonStatePreviewToDocWindow"
        'Menu change name and hint in the LanguageRes databaase, tooltip is same
        sCmdName = My.Resources.LanguageRes.cmdPreviewToDocWindow_Name
        sCmdHint = My.Resources.LanguageRes.cmdPreviewToDocWindow_Hint
        sCmdTooltip = My.Resources.LanguageRes.cmdPreviewToDocWindow_ToolTip

        iCmdPosition = 1
        iCmdImageIndex = 1
        iCmdUserID = 102

        moCmdGroup.AddCommandItem2(sCmdName, iCmdPosition, sCmdHint, sCmdTooltip, iCmdImageIndex, sCmdCallback, sCmdEnableMethod, iCmdUserID, iCmdMenuTBOption)

        ' Render To Screen
        sCmdCallback = "cmdRenderToScreen"
        ' ButtonState enables the item for parts, assemblies and when no document is open.
        sCmdEnableMethod = "ButtonState"
        'Toolbar change name and hint in the LanguageRes databaase
        'Menu change name and hint in the LanguageRes databaase, tooltip is same
        sCmdName = My.Resources.LanguageRes.cmdRenderToScreen_Name
        sCmdHint = My.Resources.LanguageRes.cmdRenderToScreen_Hint
        sCmdTooltip = My.Resources.LanguageRes.cmdRenderToScreen_ToolTip

        iCmdPosition = 2
        iCmdImageIndex = 2
        iCmdUserID = 103
        moCmdGroup.AddCommandItem2(sCmdName, iCmdPosition, sCmdHint, sCmdTooltip, iCmdImageIndex, sCmdCallback, sCmdEnableMethod, iCmdUserID, iCmdMenuTBOption)

        'RenderToFile
        sCmdCallback = "cmdRendertoFile"
        sCmdEnableMethod = "ButtonState"
        'Toolbar change name and hint in the LanguageRes databaase
        'Menu change name and hint in the LanguageRes databaase, tooltip is same
        sCmdName = My.Resources.LanguageRes.cmdRendertoFile_Name
        sCmdHint = My.Resources.LanguageRes.cmdRendertoFile_Hint
        sCmdTooltip = My.Resources.LanguageRes.cmdRendertoFile_ToolTip

        iCmdPosition = 3
        iCmdImageIndex = 3
        iCmdUserID = 104

        moCmdGroup.AddCommandItem2(sCmdName, iCmdPosition, sCmdHint, sCmdTooltip, iCmdImageIndex, sCmdCallback, sCmdEnableMethod, iCmdUserID, iCmdMenuTBOption)

        ' Spacer
        iCmdPosition = 4
        moCmdGroup.AddSpacer2(iCmdPosition, iCmdMenuTBOption)

        'ShowlastPicture
        sCmdCallback = "cmdShowLastPicture"
        sCmdEnableMethod = "ButtonState"
        'Toolbar change name and hint in the LanguageRes databaase
        'Menu change name and hint in the LanguageRes databaase, tooltip is same
        sCmdName = My.Resources.LanguageRes.cmdShowLastPicture_Name
        sCmdHint = My.Resources.LanguageRes.cmdShowLastPicture_Hint
        sCmdTooltip = My.Resources.LanguageRes.cmdShowLastPicture_ToolTip

        iCmdPosition = 5
        iCmdImageIndex = 4
        iCmdUserID = 105

        moCmdGroup.AddCommandItem2(sCmdName, iCmdPosition, sCmdHint, sCmdTooltip, iCmdImageIndex, sCmdCallback, sCmdEnableMethod, iCmdUserID, iCmdMenuTBOption)


        ' Spacer
        iCmdPosition = 6
        moCmdGroup.AddSpacer2(iCmdPosition, iCmdMenuTBOption)


        sCmdCallback = "cmdOptions"
        sCmdEnableMethod = "ButtonState"
        'Toolbar change name and hint in the LanguageRes databaase
        'Menu change name and hint in the LanguageRes databaase, tooltip is same
        sCmdName = My.Resources.LanguageRes.cmdPictureProperties_Name
        sCmdHint = My.Resources.LanguageRes.cmdPictureProperties_Hint
        sCmdTooltip = My.Resources.LanguageRes.cmdPictureProperties_ToolTip

        iCmdPosition = 7
        iCmdImageIndex = 5
        iCmdUserID = 106

        moCmdGroup.AddCommandItem2(sCmdName, iCmdPosition, sCmdHint, sCmdTooltip, iCmdImageIndex, sCmdCallback, sCmdEnableMethod, iCmdUserID, iCmdMenuTBOption)


        ' about
        sCmdCallback = "cmdAbout"
        sCmdEnableMethod = "ButtonStateAbout"
        'Toolbar change name and hint in the LanguageRes databaase
        'Menu change name and hint in the LanguageRes databaase, tooltip is same
        sCmdName = My.Resources.LanguageRes.cmdAbout_Name
        sCmdHint = My.Resources.LanguageRes.cmdAbout_Hint
        sCmdTooltip = My.Resources.LanguageRes.cmdAbout_ToolTip

        iCmdPosition = 8
        iCmdImageIndex = 6
        iCmdUserID = 106

        ' About gets swMenuItem alone, so it appears only in the menu, while its position and
        ' image index still follow the numbering of the other items.
        moCmdGroup.AddCommandItem2(sCmdName, iCmdPosition, sCmdHint, sCmdTooltip, iCmdImageIndex, sCmdCallback, sCmdEnableMethod, iCmdUserID, swCommandItemType_e.swMenuItem)

        moCmdGroup.HasMenu = True
        moCmdGroup.HasToolbar = True

        ' Called after every item, icon list and the HasMenu and HasToolbar flags are set.
        moCmdGroup.Activate()

        ''''''''''''''''''''''''''''
        ' Add help menu entry
        ''''''''''''''''''''''''''''
        sCmdName = My.Application.Info.ProductName + " " + My.Resources.LanguageRes.cmdHelpAdd_Text

        Dim iMenuPosition As Integer = 4
        Dim sMenuCallback As String = "Help"
        Dim sMenuEnableMethod As String = "1"

        Dim iCount As Integer
        Dim sMenuName As String
        ' AddMenuItem3 takes the document type as its first argument, so the entry is added for
        ' each value 0 to 3; RemoveMenus undoes the same four calls.
        For iCount = 0 To 3
            sMenuName = moSWApp.GetLocalizedMenuName(6)
            moSWApp.AddMenuItem3(iCount, miSWCookie, sCmdName + "@" + sMenuName, iMenuPosition, sMenuCallback, sMenuEnableMethod, "", "")

        Next iCount

    End Sub

    ''' <summary>
    ''' Callback of the help menu entry, named by the string Help in CustomUI.
    ''' </summary>
    Sub Help()

        CommonFunctions.ShowHelp(moSWApp)

    End Sub

    ''' <summary>
    ''' Enable method for most items. In the SolidWorks convention 1 enables the item and 0 disables
    ''' it: enabled for parts, assemblies and with no document open, disabled for drawings and any
    ''' other type.
    ''' </summary>
    Function ButtonState() As Integer
        Dim ModelDoc As ModelDoc2 = moSWApp.ActiveDoc
        If (ModelDoc Is Nothing) Then
            ButtonState = 1
        Else
            Select Case ModelDoc.GetType
                Case swDocumentTypes_e.swDocPART
                    ButtonState = 1
                Case swDocumentTypes_e.swDocASSEMBLY
                    ButtonState = 1
                Case swDocumentTypes_e.swDocDRAWING
                    ButtonState = 0
                Case Else
                    ButtonState = 0
            End Select
        End If
    End Function

    ''' <summary>
    ''' Enable method of the preview item. It returns 2 while mavWindowSizes holds a saved layout
    ''' for msModelName under the active document's type; in the SolidWorks convention that shows
    ''' the item selected but disabled, so a second preview cannot overwrite the saved size. After
    ''' all 26 slots without a match, the last pass leaves 1 for parts and assemblies and 0
    ''' otherwise. The key is the title last read by RefreshPathAndModelName, not the title of
    ''' ActiveDoc.
    ''' </summary>
    Function ButtonStatePreview() As Integer
        'Enable button when model is part or assembly, not used when new model is loaded (model name has to be set in macro cashe)
        Dim ModelDoc As ModelDoc2 = moSWApp.ActiveDoc
        If (ModelDoc Is Nothing) Then
            ButtonStatePreview = 1
        Else
            Dim l As Integer
            Dim ldoctype As Integer = ModelDoc.GetType
            For l = 0 To UBound(mavWindowSizes)
                ' Example: after cmdPreview on a part, slot 0 under type 1 holds its title, so the
                ' first pass returns 2.
                If mavWindowSizes(l, ldoctype, 0) = msModelName Then
                    Select Case ldoctype
                        Case swDocumentTypes_e.swDocPART
                            ButtonStatePreview = 2
                            Exit Function
                        Case swDocumentTypes_e.swDocASSEMBLY
                            ButtonStatePreview = 2
                            Exit Function
                        Case swDocumentTypes_e.swDocDRAWING
                            ButtonStatePreview = 0
                            Exit Function
                        Case Else
                            ButtonStatePreview = 0
                            Exit Function
                    End Select
                End If

                Select Case ldoctype
                    Case swDocumentTypes_e.swDocPART
                        ButtonStatePreview = 1
                    Case swDocumentTypes_e.swDocASSEMBLY
                        ButtonStatePreview = 1
                    Case swDocumentTypes_e.swDocDRAWING
                        ButtonStatePreview = 0
                    Case Else
                        ButtonStatePreview = 0
                End Select
            Next l
        End If

    End Function

    ''' <summary>
    ''' Mirror of ButtonStatePreview for parts and assemblies: 1 (enabled) while a layout is saved
    ''' for the model, so the window can be restored, and 2 (selected, disabled) when none is saved.
    ''' Drawings and other types get 0, and no open document gives 1.
    ''' </summary>
    Function ButtonStatePreviewToDocWindow() As Integer
        'Enable button when model is part or assembly, not used when new model is loaded (model name has to be set in macro cashe)
        Dim ModelDoc As ModelDoc2 = moSWApp.ActiveDoc
        If ModelDoc Is Nothing Then
            ButtonStatePreviewToDocWindow = 1
        Else
            Dim l As Integer
            Dim ldoctype As Integer = ModelDoc.GetType
            For l = 0 To UBound(mavWindowSizes)
                If mavWindowSizes(l, ldoctype, 0) = msModelName Then
                    Select Case ldoctype
                        Case swDocumentTypes_e.swDocPART
                            ButtonStatePreviewToDocWindow = 1
                            Exit Function
                        Case swDocumentTypes_e.swDocASSEMBLY
                            ButtonStatePreviewToDocWindow = 1
                            Exit Function
                        Case swDocumentTypes_e.swDocDRAWING
                            ButtonStatePreviewToDocWindow = 0
                            Exit Function
                        Case Else
                            ButtonStatePreviewToDocWindow = 0
                            Exit Function
                    End Select
                End If

                Select Case ldoctype
                    Case swDocumentTypes_e.swDocPART
                        ButtonStatePreviewToDocWindow = 2
                    Case swDocumentTypes_e.swDocASSEMBLY
                        ButtonStatePreviewToDocWindow = 2
                    Case swDocumentTypes_e.swDocDRAWING
                        ButtonStatePreviewToDocWindow = 0
                    Case Else
                        ButtonStatePreviewToDocWindow = 0
                End Select
            Next l
        End If

    End Function

    ''' <summary>
    ''' The About item is always enabled.
    ''' </summary>
    Function ButtonStateAbout() As Integer

        ButtonStateAbout = 1

    End Function

    ''' <summary>
    ''' Maps the SolidWorks UI language to the resource culture. Only the exact string german
    ''' selects de, and every other language gets the invariant culture, which uses the neutral
    ''' resources. WriteLog relies on the culture being one of these two when it restores it.
    ''' </summary>
    Public Sub setLanguage()

        ' Get Current Language
        Dim Language As String = moSWApp.GetCurrentLanguage()

        Select Case Language

            Case "german"

                My.Resources.LanguageRes.Culture = New Globalization.CultureInfo("de")

            Case Else
                My.Resources.LanguageRes.Culture = New Globalization.CultureInfo("")

        End Select

    End Sub

    Sub ButtonOnClick()

        MsgBox("Vorlage / Template")

    End Sub

    ''' <summary>
    ''' Stores the current layout before resizing; in the other order the preview size would be
    ''' stored, and cmdPreviewToDocWindow would restore that instead of the user's window. Errors,
    ''' including having no document, are shown as a message.
    ''' </summary>
    Sub cmdPreview()

        Try
            Dim ldoctype As Integer = moSwModel.GetType
            SaveWindowSizes(ldoctype)
            DocWindowToPreview()

        Catch oException As Exception
            MsgBox(oException.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Restores the layout saved for msModelName under the current document type, then clears the
    ''' slot to empty strings. ButtonStatePreview then enables preview again and SaveWindowSizes can
    ''' reuse the slot. With no saved slot nothing changes.
    ''' </summary>
    Sub cmdPreviewToDocWindow()
        Dim l As Integer
        If moSwModel Is Nothing Then Exit Sub
        Dim ldoctype As Long = moSwModel.GetType
        For l = 0 To UBound(mavWindowSizes)
            If mavWindowSizes(l, ldoctype, 0) = msModelName Then
                moSwModel.SetFeatureManagerWidth(CLng(mavWindowSizes(l, ldoctype, 1)))
                moSwModel.ActiveView.FrameState = CLng(mavWindowSizes(l, ldoctype, 2))
                moSwModel.ActiveView.FrameLeft = CLng(mavWindowSizes(l, ldoctype, 3))
                moSwModel.ActiveView.FrameTop = CLng(mavWindowSizes(l, ldoctype, 4))
                moSwModel.ActiveView.FrameWidth = CLng(mavWindowSizes(l, ldoctype, 5))
                moSwModel.ActiveView.FrameHeight = CLng(mavWindowSizes(l, ldoctype, 6))
                'Delete windowsize in array
                mavWindowSizes(l, ldoctype, 0) = ""
                mavWindowSizes(l, ldoctype, 1) = ""
                mavWindowSizes(l, ldoctype, 2) = ""
                mavWindowSizes(l, ldoctype, 3) = ""
                mavWindowSizes(l, ldoctype, 4) = ""
                mavWindowSizes(l, ldoctype, 5) = ""
                mavWindowSizes(l, ldoctype, 6) = ""
                Exit For
            End If
        Next l
    End Sub


    ''' <summary>
    ''' Renders the active model into the document window, then optionally logs the render and
    ''' reports its duration.
    ''' </summary>
    Sub cmdRenderToScreen()

        Dim bReturnValue As Boolean
        If moSwModel Is Nothing Then Exit Sub
        Dim iFeatureManagerWidth As Long = moSwModel.GetFeatureManagerWidth
        Dim iFrameWidth As Long = moSwModel.ActiveView.FrameWidth
        Dim iFrameHeight As Long = moSwModel.ActiveView.FrameHeight

        ' Size of the graphics area: frame width minus FeatureManager width minus the frame
        ' padding. Example: a 1200 x 800 frame with a 250 pixel FeatureManager gives 1200 - 250 -
        ' 11 = 939 by 800 - 34 = 766, the resolution written to the log.
        Dim idrawingwidth As Long = (iFrameWidth - iFeatureManagerWidth - ConstDocWindowFrameSizeX)
        Dim idrawingheight As Long = (iFrameHeight - ConstDocWindowFrameSizeY)
        ' Checked before rendering, so a missing log path stops the command before a long render
        ' rather than after it.
        If Not checkLogPath() Then
            Exit Sub
        End If

        Dim sRenderDauer As String
        Dim vStartZeit As Object = Now()
        Dim vRenderDauer As Object
        Dim iCallBackResult As Long
        ' With the progress bar setting on, the render starts through a SolidWorks CallBack into
        ' PhotoWorks instead of the direct call, and a callback result of 0 counts as success.
        If My.Settings.ShowProgressBar = False Then
            bReturnValue = moPhotoWorks.RenderToScreen()
        Else
            iCallBackResult = moSWApp.CallBack("pworks@MiEval", 1, "Render")
            If iCallBackResult = 0 Then
                bReturnValue = True
            Else
                bReturnValue = False
            End If
        End If

        ' vStartZeit is a late-bound Object holding a DateTime, so Subtract yields a TimeSpan.
        vRenderDauer = Now().Subtract(vStartZeit)
        If bReturnValue = True Then

            ' Hours include whole days and each part is padded to two digits: 1 day, 2 h, 3 min
            ' and 4 s give 26:03:04.
            sRenderDauer = ConvertNumbers(vRenderDauer.Days * 24 + vRenderDauer.Hours) + ":" + ConvertNumbers(vRenderDauer.Minutes) + ":" + ConvertNumbers(vRenderDauer.Seconds)

            If My.Settings.LogForRender2Screen = True Then
                bReturnValue = WriteLog(My.Settings.LogFilePathAndName, sRenderDauer, idrawingwidth, idrawingheight, False, vStartZeit)
            End If
            If My.Settings.ShowRenderFinishMSG = True Then
                MsgBox(My.Resources.LanguageRes.RenderFinishGood + " " + sRenderDauer)
            End If
        Else
            ' The failure message is shown regardless of ShowRenderFinishMSG.
            MsgBox(My.Resources.LanguageRes.RenderFinishBad)

        End If

    End Sub

    ''' <summary>
    ''' Renders the active model to an image file. Settings are checked in the order resolution,
    ''' format, folder, log path, and each failure shows its message and exits before rendering.
    ''' When a later check fails, the PhotoWorks size and units are already set.
    ''' </summary>
    Sub cmdRendertoFile()

        Dim dPixelX, dPixelY As Double
        Dim sPictureName As String
        Dim sRenderDauer As String
        Dim vStartZeit As New DateTime
        Dim vRenderDauer As TimeSpan
        Dim bRenderToFileSuccess As Boolean
        Dim bOverWrite As Boolean
        Dim iCallBackResult As Integer
        Dim bRenderFile As Boolean
        Dim bFileExists As Boolean
        Dim sPicturePath As String


        ' Both pixel sizes must pass CheckValue before anything is sent to PhotoWorks.
        If Not CommonFunctions.CheckValue(My.Settings.xPixel) Or Not CommonFunctions.CheckValue(My.Settings.yPixel) Then
            MsgBox(My.Resources.LanguageRes.Failure_EmptyResolution)
            Exit Sub
        End If

        dPixelX = My.Settings.xPixel
        dPixelY = My.Settings.yPixel

        moPhotoWorks.RenderFileUnits = PhotoWorks.PW_RenderFileUnits.PW_FileUnits_Pixels
        moPhotoWorks.RenderFileWidth = dPixelX
        moPhotoWorks.RenderFileHeight = dPixelY

        Dim sRenderFormate As String
        ' The setting is compared lowercased, so .JPG is accepted too. msTargetFileExtension keeps
        ' the case as typed, and that case goes into the file name.
        sRenderFormate = LCase(My.Settings.RenderFileFormat)
        Select Case sRenderFormate
            Case ".jpg"
                moPhotoWorks.RenderFileFormat = PhotoWorks.PW_RenderFileFormat.PW_RenderFileFormat_JPG
                msTargetFileExtension = My.Settings.RenderFileFormat
            Case ".tif"
                moPhotoWorks.RenderFileFormat = PhotoWorks.PW_RenderFileFormat.PW_RenderFileFormat_TIF
                msTargetFileExtension = My.Settings.RenderFileFormat
            Case ".png"
                moPhotoWorks.RenderFileFormat = PhotoWorks.PW_RenderFileFormat.PW_RenderFileFormat_PNG
                msTargetFileExtension = My.Settings.RenderFileFormat
            Case ".bmp"
                moPhotoWorks.RenderFileFormat = PhotoWorks.PW_RenderFileFormat.PW_RenderFileFormat_BMP
                msTargetFileExtension = My.Settings.RenderFileFormat
            Case ".tga"
                moPhotoWorks.RenderFileFormat = PhotoWorks.PW_RenderFileFormat.PW_RenderFileFormat_TGA
                msTargetFileExtension = My.Settings.RenderFileFormat
            Case Else
                MsgBox(My.Resources.LanguageRes.Failure_PictureFormat)
                Exit Sub
        End Select

        sPictureName = My.Settings.PictureName
        ' An empty picture name falls back to the model name without extension.
        If sPictureName = "" Then
            sPictureName = msModelNameNoExt
        End If
        sPicturePath = My.Settings.PicturePath
        If sPicturePath = "" Then
            MsgBox(My.Resources.LanguageRes.Failure_PicturePathEmpty)
            Exit Sub
        End If

        If Not checkLogPath() Then
            Exit Sub
        End If

        vStartZeit = Now()
        Dim sAktDatum As String
        ' Timestamp built from padded parts: four-digit year, two-digit month and day, an
        ' underscore, then two-digit hour, minute and second. For example, month 3 and hour 9
        ' become 03 and 09.
        sAktDatum = ConvertNumbers(vStartZeit.Year) + ConvertNumbers(vStartZeit.Month) + ConvertNumbers(vStartZeit.Day) + "_" + ConvertNumbers(vStartZeit.Hour) + ConvertNumbers(vStartZeit.Minute) + ConvertNumbers(vStartZeit.Second)
        ' 0 uses the name alone, 1 appends the timestamp and 2 puts it in front; any other value
        ' leaves msBaseName as the previous render set it.
        Select Case My.Settings.PictureNameOption
            Case 0
                msBaseName = sPictureName
            Case 1
                msBaseName = sPictureName + "_" + sAktDatum
            Case 2
                msBaseName = sAktDatum + "_" + sPictureName
        End Select

        ' The target is folder, backslash, base name and extension; the same string is rebuilt
        ' below for the existence check and for LastPicturePath.
        moPhotoWorks.RenderFileName = sPicturePath + "\" + msBaseName + msTargetFileExtension

        bOverWrite = My.Settings.OverWriteFile

        ' Restarted so the measured duration covers only the render, not the checks above.
        vStartZeit = Now()
        If My.Settings.ShowProgressBar = False Then
            ' The direct PhotoWorks call gets the overwrite flag itself. The callback path has no
            ' such argument, so there an existing file is checked here and rendering is skipped
            ' when overwriting is off.
            bRenderToFileSuccess = moPhotoWorks.RenderToFile(bOverWrite)
        Else
            If bOverWrite = True Then
                bRenderFile = True
            Else

                bFileExists = File.Exists(sPicturePath + "\" + msBaseName + msTargetFileExtension)
                If bFileExists = True Then
                    MsgBox(My.Resources.LanguageRes.Failure_PictureExists + Environment.NewLine + Environment.NewLine + sPicturePath + "\" + msBaseName + msTargetFileExtension)
                    bRenderFile = False
                    bRenderToFileSuccess = False
                Else
                    bRenderFile = True
                End If
            End If
            If bRenderFile = True Then
                iCallBackResult = moSWApp.CallBack("pworks@MiEval", 1, "RenderToFile Render")
                If iCallBackResult = 0 Then
                    bRenderToFileSuccess = True
                Else
                    bRenderToFileSuccess = False
                End If
            End If

        End If

        vRenderDauer = Now().Subtract(vStartZeit)
        sRenderDauer = ConvertNumbers(vRenderDauer.Days * 24 + vRenderDauer.Hours) + ":" + ConvertNumbers(vRenderDauer.Minutes) + ":" + ConvertNumbers(vRenderDauer.Seconds)
        If bRenderToFileSuccess = True Then
            ' Stored only after success and before WriteLog, because WriteLog reads it for the
            ' picture column and cmdShowLastPicture opens it.
            My.Settings.LastPicturePath = sPicturePath + "\" + msBaseName + msTargetFileExtension
            If My.Settings.LogForRender2File = True Then
                ' Pixel sizes are logged from the settings rather than measured, and the Doubles
                ' are passed to Long parameters.
                bRenderToFileSuccess = WriteLog(My.Settings.LogFilePathAndName, sRenderDauer, dPixelX, dPixelY, True, vStartZeit)
            End If
            If My.Settings.ShowRenderFinishMSG = True Then
                MsgBox(My.Resources.LanguageRes.RenderFinishGood + " " + sRenderDauer)
            End If
        Else
            MsgBox(My.Resources.LanguageRes.RenderFinishBad)
        End If
    End Sub

    ''' <summary>
    ''' Opens the last rendered file with the program the system associates with its type. An empty
    ''' or stale path fails File.Exists and shows the message instead. Dispose in Finally releases
    ''' only the Process object; the opened viewer keeps running.
    ''' </summary>
    Sub cmdShowLastPicture()

        Dim sLastPicPath As String
        Dim processLastPicture As Process
        processLastPicture = New Process()
        Try
            sLastPicPath = My.Settings.LastPicturePath
            If File.Exists(sLastPicPath) Then
                processLastPicture.StartInfo.FileName = sLastPicPath
                processLastPicture.Start()
            Else
                MsgBox(My.Resources.LanguageRes.Failure_LastPicturePathEmpty)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            processLastPicture.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the options dialog modally for the current model, handing it the model name, folder,
    ''' PhotoWorks options object and both option arrays.
    ''' </summary>
    Sub cmdOptions()

        Dim dlg As New frmPictureOptions
        dlg.init(moSWApp, moSwModel, msModelNameNoExt, msModelPath, masPWOptNames, mavPWOptValues, moPwOpt)
        dlg.ShowDialog()
        dlg = Nothing

    End Sub


    Sub cmdAbout()

        Dim oFormAbout As New frmAboutBox
        oFormAbout.ShowDialog()
        oFormAbout = Nothing

    End Sub

    ''' <summary>
    ''' Pads to two digits for timestamps and durations: 7 gives 07, 12 stays 12, and larger numbers
    ''' such as a four-digit year pass through unchanged.
    ''' </summary>
    Function ConvertNumbers(ByVal iNumber As Integer) As String


        If iNumber < 10 Then
            Return "0" + CStr(iNumber)
        Else
            Return CStr(iNumber)
        End If

    End Function

    ''' <summary>
    ''' Stores the current window layout for msModelName under the given document type. The scan
    ''' refreshes a slot that already holds this title; otherwise the first empty slot ends the scan
    ''' and takes the entry. When all 26 slots hold other titles, iIndex keeps 0 and slot 0 is
    ''' overwritten.
    ''' </summary>
    Sub SaveWindowSizes(ByVal iDocType As Integer)
        'used to save window size before preview and back
        Dim l As Integer
        Dim iIndex As Integer

        For l = 0 To UBound(mavWindowSizes)
            If mavWindowSizes(l, iDocType, 0) = msModelName Then
                mavWindowSizes(l, iDocType, 0) = msModelName
                mavWindowSizes(l, iDocType, 1) = moSwModel.GetFeatureManagerWidth
                mavWindowSizes(l, iDocType, 2) = moSwModel.ActiveView.FrameState
                mavWindowSizes(l, iDocType, 3) = moSwModel.ActiveView.FrameLeft
                mavWindowSizes(l, iDocType, 4) = moSwModel.ActiveView.FrameTop
                mavWindowSizes(l, iDocType, 5) = moSwModel.ActiveView.FrameWidth
                mavWindowSizes(l, iDocType, 6) = moSwModel.ActiveView.FrameHeight
                Exit Sub
            ElseIf mavWindowSizes(l, iDocType, 0) = "" Then
                iIndex = l
                Exit For
            End If
        Next l

        mavWindowSizes(iIndex, iDocType, 0) = msModelName
        mavWindowSizes(iIndex, iDocType, 1) = moSwModel.GetFeatureManagerWidth
        mavWindowSizes(iIndex, iDocType, 2) = moSwModel.ActiveView.FrameState
        mavWindowSizes(iIndex, iDocType, 3) = moSwModel.ActiveView.FrameLeft
        mavWindowSizes(iIndex, iDocType, 4) = moSwModel.ActiveView.FrameTop
        mavWindowSizes(iIndex, iDocType, 5) = moSwModel.ActiveView.FrameWidth
        mavWindowSizes(iIndex, iDocType, 6) = moSwModel.ActiveView.FrameHeight

    End Sub

    ''' <summary>
    ''' Shrinks the document window so its graphics area has the aspect ratio of the render
    ''' resolution, with the longer side equal to MaxPreviewSize. Example: 1600 x 1200 with a
    ''' maximum of 500 gives aspect 1.333, width 500, height 375; 600 x 800 gives aspect 0.75, width
    ''' 375, height 500. Hiding the FeatureManager and adding the frame padding makes the graphics
    ''' area exactly that size.
    ''' </summary>
    Function DocWindowToPreview() As Boolean
        Dim dPixelX As Double
        Dim dPixelY As Double
        Dim iMaxSize As Integer
        Dim dAspect As Double
        Dim iPreviewWidth As Integer
        Dim iPreviewHeight As Integer

        dPixelX = My.Settings.xPixel
        dPixelY = My.Settings.yPixel
        iMaxSize = My.Settings.MaxPreviewSize

        dAspect = dPixelX / dPixelY
        If dAspect < 1 Then
            iPreviewWidth = CInt(iMaxSize * dAspect)
            iPreviewHeight = iMaxSize
        Else
            iPreviewWidth = iMaxSize
            iPreviewHeight = CInt(iMaxSize / dAspect)
        End If
        ' The window moves to 10, 20; its previous state, position and FeatureManager width
        ' survive only in mavWindowSizes.
        moSwModel.SetFeatureManagerWidth(0)
        moSwModel.ActiveView.FrameState = 0
        moSwModel.ActiveView.FrameLeft = 10
        moSwModel.ActiveView.FrameTop = 20
        moSwModel.ActiveView.FrameWidth = iPreviewWidth + ConstDocWindowFrameSizeX
        moSwModel.ActiveView.FrameHeight = iPreviewHeight + ConstDocWindowFrameSizeY
        DocWindowToPreview = True

    End Function

    ''' <summary>
    ''' Returns False with a message when either logging flag is set but no log file is configured,
    ''' and True when logging is off or a path is set.
    ''' </summary>
    Function checkLogPath() As Boolean
        'Check if logfile flag is set without having a logfile
        If My.Settings.LogForRender2File Or My.Settings.LogForRender2Screen Then
            If My.Settings.LogFilePathAndName = "" Then
                MsgBox(My.Resources.LanguageRes.Failure_LogFilePathEmpty)
                checkLogPath = False
                Exit Function
            End If
        End If
        checkLogPath = True

    End Function

    ''' <summary>
    ''' Runs on every active-document change and after each save of the held part or assembly. It
    ''' re-reads the document, rebinds the save events, and refreshes title, name and folder. It
    ''' then updates the settings derived from the model and reloads the PhotoWorks option arrays
    ''' used by the options dialog and the log.
    ''' </summary>
    Private Function ActiveModelDocChangeNotify() As Integer Handles moSWApp.ActiveModelDocChangeNotify

        Try

            GetModelDoc()

            Dim doctype As Long = moSwModel.GetType

            ' Only parts and assemblies are rebound; for other types the previously held part and
            ' assembly stay bound.
            If doctype = swDocumentTypes_e.swDocPART Then
                moSWPartDoc = moSwModel
            ElseIf doctype = swDocumentTypes_e.swDocASSEMBLY Then
                moSWAssemblyDoc = moSwModel
            End If

            ' get model and path
            RefreshPathAndModelName()

            With My.Settings
                ' With PicturePathFromModel set, pictures go into the model's folder, which is
                ' empty for a model that was never saved.
                If .PicturePathFromModel = True Then
                    .PicturePath = msModelPath
                End If
                If .LogFilePathAndNameFromModel = True Then
                    If msModelPath = "" Then
                        .LogFilePathAndName = ""
                    Else
                        ' The log file becomes the model's folder plus the model name and .csv, so
                        ' Bracket.SLDPRT logs to Bracket.csv beside it.
                        .LogFilePathAndName = msModelPath + "\" + msModelNameNoExt + ".csv"
                    End If

                End If
                ' PictureName is replaced with the model name on every change, so a name typed for
                ' one model does not carry over to the next.
                .PictureName = msModelNameNoExt

            End With

            'Get Photoworks options
            Dim oPwOptions As New PwOptions
            ' Called in the order init, FillOptionNames, ReadPWOptionsFromPW; init receives both
            ' option arrays, which WriteLog and cmdOptions read afterwards.
            oPwOptions.init(moSWApp, moSwModel, moPwOpt, masPWOptNames, mavPWOptValues)
            oPwOptions.FillOptionNames()
            oPwOptions.ReadPWOptionsFromPW()


        Catch oException As Exception
            MsgBox(oException.Message)
        End Try

    End Function

    ''' <summary>
    ''' Example: title Bracket.SLDPRT lowercases to .sldprt, so msModelNameNoExt becomes Bracket,
    ''' while a title without one of the two extensions is kept whole. The folder is everything
    ''' before the last backslash of the full path, and an unsaved document with an empty path gives
    ''' an empty folder.
    ''' </summary>
    Sub RefreshPathAndModelName()

        msModelName = moSwModel.GetTitle
        Dim sModelPath As String = moSwModel.GetPathName
        Dim sModelExt As String
        '**********************************************************************
        'remove the extension when modelname has either sldprt or sldasm extension
        '**********************************************************************
        sModelExt = LCase(Right(msModelName, ConstModelExtLength))
        If sModelExt = ".sldprt" Or sModelExt = ".sldasm" Then
            msModelNameNoExt = Left(msModelName, Len(msModelName) - ConstModelExtLength)
        Else
            msModelNameNoExt = msModelName
        End If
        If sModelPath <> "" Then
            msModelPath = Left(sModelPath, InStrRev(sModelPath, "\") - 1)
        Else
            msModelPath = ""
        End If

    End Sub

    ''' <summary>
    ''' Appends one tab-separated row for a finished render to the log file. It writes a header
    ''' first when the file is new or lacks the marker text. Columns are the six fixed ones followed
    ''' by one per PhotoWorks option name.
    ''' </summary>
    Function WriteLog(ByVal sLogPathAndFile As String, ByVal sRenderTime As String, ByVal xPixel As Long, ByVal yPixel As Long, ByVal bToFile As Boolean, ByVal oRenderDateTime As DateTime) As Boolean

        Dim vRetry As Object
        Try
            Dim iSWXPositionEnglish As Integer
            Dim iSWXPositionGerman As Integer
            Dim bMarkerMissing As Boolean
            Dim lInStrReturnValue As Long
            Dim sLogContent As String
            Dim bLogExists As Boolean
            Dim oLogReader As StreamReader
            Dim saHeaderColumns As String()
            Dim saRowColumns As String()
            Dim lHeadersFilled As Integer


            If My.Computer.FileSystem.FileExists(sLogPathAndFile) Then
                'File exists
                oLogReader = New StreamReader(sLogPathAndFile)
                bLogExists = True
                sLogContent = oLogReader.ReadToEnd
                oLogReader.Close()
                'Version with "SolidWorksX" required because version without is always able to be searched in version with
                If My.Resources.LanguageRes.Culture.TwoLetterISOLanguageName = "de" Then
                    iSWXPositionGerman = InStr(sLogContent, My.Resources.LanguageRes.VersionSWX)
                    My.Resources.LanguageRes.Culture = New Globalization.CultureInfo("")
                    iSWXPositionEnglish = InStr(sLogContent, My.Resources.LanguageRes.VersionSWX)
                    My.Resources.LanguageRes.Culture = New Globalization.CultureInfo("de")
                Else
                    iSWXPositionEnglish = InStr(sLogContent, My.Resources.LanguageRes.VersionSWX)
                    My.Resources.LanguageRes.Culture = New Globalization.CultureInfo("de")
                    iSWXPositionGerman = InStr(sLogContent, My.Resources.LanguageRes.VersionSWX)
                    My.Resources.LanguageRes.Culture = New Globalization.CultureInfo("")
                End If
                ' The sum of both InStr positions is 0 only when neither marker text occurs
                ' anywhere in the file.
                lInStrReturnValue = iSWXPositionEnglish + iSWXPositionGerman
                If lInStrReturnValue = 0 Then
                    bMarkerMissing = True
                End If
            Else
                ' file does not exists
                bLogExists = False
            End If

            ReDim saHeaderColumns(5)
            ReDim saRowColumns(5)

            saHeaderColumns(0) = My.Resources.LanguageRes.LogModelName
            saHeaderColumns(1) = My.Resources.LanguageRes.LogModelPath
            saHeaderColumns(2) = My.Resources.LanguageRes.LogPicture
            saHeaderColumns(3) = My.Resources.LanguageRes.LogRenderTime
            saHeaderColumns(4) = My.Resources.LanguageRes.LogRenderStartDateTime
            saHeaderColumns(5) = My.Resources.LanguageRes.LogResolution
            saRowColumns(0) = msModelNameNoExt
            saRowColumns(1) = msModelPath
            If bToFile = True Then
                ' For file renders the picture column links to LastPicturePath, which
                ' cmdRendertoFile sets just before the call; screen renders get a fixed word
                ' instead.
                saRowColumns(2) = "file:///" + My.Settings.LastPicturePath
            Else
                saRowColumns(2) = "Render2Screen"
            End If
            saRowColumns(3) = sRenderTime
            ' Date and time use the short formats of the current culture.
            saRowColumns(4) = oRenderDateTime.ToShortDateString + " " + oRenderDateTime.ToShortTimeString
            ' Example: 1600 and 1200 give 1600x1200.
            saRowColumns(5) = xPixel & "x" & yPixel

            Dim sHeader As String = ""
            Dim sRow As String = ""

            sHeader = String.Join(vbTab, saHeaderColumns)

            sRow = String.Join(vbTab, saRowColumns)

            ' Copy the attributes read from PhotoWorks
            For lHeadersFilled = 0 To UBound(masPWOptNames)

                ' Appends all 55 option names and values, keeping header and row in the same
                ' column order; & turns a Nothing value into an empty field.
                sHeader = sHeader + vbTab + masPWOptNames(lHeadersFilled)
                sRow = sRow + vbTab & mavPWOptValues(lHeadersFilled)

            Next lHeadersFilled
            ' Opened in append mode with Unicode encoding, so existing rows are kept, and closed
            ' even when a write fails, so that a retry can open it again.
            Using myLogWrite As New StreamWriter(sLogPathAndFile, True, System.Text.Encoding.Unicode)

                If bLogExists = False Then
                    'file does not exist
                    myLogWrite.WriteLine(sHeader)

                Else
                    ' Two empty lines and a fresh header separate the new rows from older content
                    ' that lacks the marker.
                    If bMarkerMissing = True Then
                        myLogWrite.WriteLine("")
                        myLogWrite.WriteLine("")
                        myLogWrite.WriteLine(sHeader)
                    End If
                End If
                ' Write the data
                myLogWrite.WriteLine(sRow)

            End Using

        Catch ex As Exception
            ' Every error is shown, but only IO errors, such as a file held open elsewhere, offer
            ' Retry. Retry calls WriteLog again with the same arguments and can repeat as often as
            ' the user chooses.
            MsgBox(ex.Message)
            If TypeOf ex Is System.IO.IOException Then
                vRetry = MsgBox(My.Resources.LanguageRes.Failure_WriteLogRetry, MsgBoxStyle.RetryCancel)
                If vRetry = MsgBoxResult.Retry Then
                    Return WriteLog(sLogPathAndFile, sRenderTime, xPixel, yPixel, bToFile, oRenderDateTime)
                End If
            End If

        End Try

    End Function

    ''' <summary>
    ''' Saving the part, possibly under a new name or folder, reruns the refresh so names, paths and
    ''' options follow the saved file.
    ''' </summary>
    Private Function moSWPartDoc_FileSavePostNotify(ByVal saveType As Integer, ByVal FileName As String) As Integer Handles moSWPartDoc.FileSavePostNotify
        ActiveModelDocChangeNotify()
    End Function

    ''' <summary>
    ''' Same refresh after saving the held assembly.
    ''' </summary>
    Private Function moSWAssemblyDoc_FileSavePostNotify(ByVal saveType As Integer, ByVal FileName As String) As Integer Handles moSWAssemblyDoc.FileSavePostNotify
        ActiveModelDocChangeNotify()
    End Function

End Class
