Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class LanguageRes
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("TPicMan.LanguageRes", GetType(LanguageRes).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '''  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property chkLogForRenderToFile_Text() As String
            Get
                Return ResourceManager.GetString("chkLogForRenderToFile_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property chkLogForRenderToScreen_Text() As String
            Get
                Return ResourceManager.GetString("chkLogForRenderToScreen_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property chkOverwritePicture_Text() As String
            Get
                Return ResourceManager.GetString("chkOverwritePicture_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property chkProgressBar_Hint() As String
            Get
                Return ResourceManager.GetString("chkProgressBar_Hint", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property chkProgressBar_Name() As String
            Get
                Return ResourceManager.GetString("chkProgressBar_Name", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property chkProgressBar_ToolTip() As String
            Get
                Return ResourceManager.GetString("chkProgressBar_ToolTip", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property chkShowRenderFinishMSG_Name() As String
            Get
                Return ResourceManager.GetString("chkShowRenderFinishMSG_Name", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdAbout_Hint() As String
            Get
                Return ResourceManager.GetString("cmdAbout_Hint", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdAbout_Name() As String
            Get
                Return ResourceManager.GetString("cmdAbout_Name", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdAbout_ToolTip() As String
            Get
                Return ResourceManager.GetString("cmdAbout_ToolTip", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdAddResolution_Text() As String
            Get
                Return ResourceManager.GetString("cmdAddResolution_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdCancel_Text() As String
            Get
                Return ResourceManager.GetString("cmdCancel_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdEnterSerialNumber_Name() As String
            Get
                Return ResourceManager.GetString("cmdEnterSerialNumber_Name", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdHelpAdd_Text() As String
            Get
                Return ResourceManager.GetString("cmdHelpAdd_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdLicenseAgreement_Text() As String
            Get
                Return ResourceManager.GetString("cmdLicenseAgreement_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdLoadPWOptions_Text() As String
            Get
                Return ResourceManager.GetString("cmdLoadPWOptions_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdOk_Text() As String
            Get
                Return ResourceManager.GetString("cmdOk_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdPictureProperties_Hint() As String
            Get
                Return ResourceManager.GetString("cmdPictureProperties_Hint", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdPictureProperties_Name() As String
            Get
                Return ResourceManager.GetString("cmdPictureProperties_Name", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdPictureProperties_ToolTip() As String
            Get
                Return ResourceManager.GetString("cmdPictureProperties_ToolTip", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdPreview_Hint() As String
            Get
                Return ResourceManager.GetString("cmdPreview_Hint", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdPreview_Name() As String
            Get
                Return ResourceManager.GetString("cmdPreview_Name", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdPreview_ToolTip() As String
            Get
                Return ResourceManager.GetString("cmdPreview_ToolTip", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdPreviewToDocWindow_Hint() As String
            Get
                Return ResourceManager.GetString("cmdPreviewToDocWindow_Hint", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdPreviewToDocWindow_Name() As String
            Get
                Return ResourceManager.GetString("cmdPreviewToDocWindow_Name", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdPreviewToDocWindow_ToolTip() As String
            Get
                Return ResourceManager.GetString("cmdPreviewToDocWindow_ToolTip", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdRendertoFile_Hint() As String
            Get
                Return ResourceManager.GetString("cmdRendertoFile_Hint", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdRendertoFile_Name() As String
            Get
                Return ResourceManager.GetString("cmdRendertoFile_Name", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdRendertoFile_ToolTip() As String
            Get
                Return ResourceManager.GetString("cmdRendertoFile_ToolTip", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdRenderToScreen_Hint() As String
            Get
                Return ResourceManager.GetString("cmdRenderToScreen_Hint", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdRenderToScreen_Name() As String
            Get
                Return ResourceManager.GetString("cmdRenderToScreen_Name", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdRenderToScreen_ToolTip() As String
            Get
                Return ResourceManager.GetString("cmdRenderToScreen_ToolTip", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdSavePWOptions_Text() As String
            Get
                Return ResourceManager.GetString("cmdSavePWOptions_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdShowLastPicture_Hint() As String
            Get
                Return ResourceManager.GetString("cmdShowLastPicture_Hint", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdShowLastPicture_Name() As String
            Get
                Return ResourceManager.GetString("cmdShowLastPicture_Name", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdShowLastPicture_ToolTip() As String
            Get
                Return ResourceManager.GetString("cmdShowLastPicture_ToolTip", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property diaAddResolution_Text() As String
            Get
                Return ResourceManager.GetString("diaAddResolution_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property diaLicenseCode_Text() As String
            Get
                Return ResourceManager.GetString("diaLicenseCode_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EmptyPathString() As String
            Get
                Return ResourceManager.GetString("EmptyPathString", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Failure_EmptyResolution() As String
            Get
                Return ResourceManager.GetString("Failure_EmptyResolution", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Failure_FileNotFound() As String
            Get
                Return ResourceManager.GetString("Failure_FileNotFound", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Failure_LastPicturePathEmpty() As String
            Get
                Return ResourceManager.GetString("Failure_LastPicturePathEmpty", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Failure_LicenseNotValid() As String
            Get
                Return ResourceManager.GetString("Failure_LicenseNotValid", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Failure_LogFilePathEmpty() As String
            Get
                Return ResourceManager.GetString("Failure_LogFilePathEmpty", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Failure_NoAdministrativeRights() As String
            Get
                Return ResourceManager.GetString("Failure_NoAdministrativeRights", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Failure_PictureExists() As String
            Get
                Return ResourceManager.GetString("Failure_PictureExists", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Failure_PictureFileNameEmpty() As String
            Get
                Return ResourceManager.GetString("Failure_PictureFileNameEmpty", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Failure_PictureFormat() As String
            Get
                Return ResourceManager.GetString("Failure_PictureFormat", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Failure_PicturePathEmpty() As String
            Get
                Return ResourceManager.GetString("Failure_PicturePathEmpty", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Failure_PwNotLoaded() As String
            Get
                Return ResourceManager.GetString("Failure_PwNotLoaded", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Failure_TrialVersionExpired() As String
            Get
                Return ResourceManager.GetString("Failure_TrialVersionExpired", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Failure_WriteLogRetry() As String
            Get
                Return ResourceManager.GetString("Failure_WriteLogRetry", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FormerVersion() As String
            Get
                Return ResourceManager.GetString("FormerVersion", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FormerVersionOfPWXOPT() As String
            Get
                Return ResourceManager.GetString("FormerVersionOfPWXOPT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmAboutBox_Text() As String
            Get
                Return ResourceManager.GetString("frmAboutBox_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmPictureOptions_Text() As String
            Get
                Return ResourceManager.GetString("frmPictureOptions_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property grpLogFile_Text() As String
            Get
                Return ResourceManager.GetString("grpLogFile_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property grpMisc_Text() As String
            Get
                Return ResourceManager.GetString("grpMisc_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property grpPictureName_Text() As String
            Get
                Return ResourceManager.GetString("grpPictureName_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property grpPicturePath_Text() As String
            Get
                Return ResourceManager.GetString("grpPicturePath_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property grpResolution_Text() As String
            Get
                Return ResourceManager.GetString("grpResolution_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblLicenseForCompany_Text() As String
            Get
                Return ResourceManager.GetString("lblLicenseForCompany_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblLicenseForFirstName_Text() As String
            Get
                Return ResourceManager.GetString("lblLicenseForFirstName_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblLicenseForSurname_Text() As String
            Get
                Return ResourceManager.GetString("lblLicenseForSurname_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblPreviewPictureSize_Text() As String
            Get
                Return ResourceManager.GetString("lblPreviewPictureSize_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblShowProgressBar_Text() As String
            Get
                Return ResourceManager.GetString("lblShowProgressBar_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblSN_Text() As String
            Get
                Return ResourceManager.GetString("lblSN_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblURL_Text() As String
            Get
                Return ResourceManager.GetString("lblURL_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LicenseValid() As String
            Get
                Return ResourceManager.GetString("LicenseValid", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LogModelName() As String
            Get
                Return ResourceManager.GetString("LogModelName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LogModelPath() As String
            Get
                Return ResourceManager.GetString("LogModelPath", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LogPicture() As String
            Get
                Return ResourceManager.GetString("LogPicture", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LogRenderStartDateTime() As String
            Get
                Return ResourceManager.GetString("LogRenderStartDateTime", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LogRenderTime() As String
            Get
                Return ResourceManager.GetString("LogRenderTime", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LogResolution() As String
            Get
                Return ResourceManager.GetString("LogResolution", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property msgSaveCurrentPWSettings() As String
            Get
                Return ResourceManager.GetString("msgSaveCurrentPWSettings", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoHelp() As String
            Get
                Return ResourceManager.GetString("NoHelp", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PictureOrPreviewSizeChanged_Text() As String
            Get
                Return ResourceManager.GetString("PictureOrPreviewSizeChanged_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_AntiAliasingQuality() As String
            Get
                Return ResourceManager.GetString("PWopt_AntiAliasingQuality", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_AntiAliasingQualityCustom() As String
            Get
                Return ResourceManager.GetString("PWopt_AntiAliasingQualityCustom", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_Brightness() As String
            Get
                Return ResourceManager.GetString("PWopt_Brightness", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_CausticAccuracy() As String
            Get
                Return ResourceManager.GetString("PWopt_CausticAccuracy", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_CausticAllCastAndReceive() As String
            Get
                Return ResourceManager.GetString("PWopt_CausticAllCastAndReceive", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_CausticRadius() As String
            Get
                Return ResourceManager.GetString("PWopt_CausticRadius", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_ClearImageBeforeRendering() As String
            Get
                Return ResourceManager.GetString("PWopt_ClearImageBeforeRendering", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_ContourBackgroundColor() As String
            Get
                Return ResourceManager.GetString("PWopt_ContourBackgroundColor", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_ContourDepthFade() As String
            Get
                Return ResourceManager.GetString("PWopt_ContourDepthFade", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_ContourLineColor() As String
            Get
                Return ResourceManager.GetString("PWopt_ContourLineColor", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_ContourLineThickness() As String
            Get
                Return ResourceManager.GetString("PWopt_ContourLineThickness", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_ContourRenderingMode() As String
            Get
                Return ResourceManager.GetString("PWopt_ContourRenderingMode", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_Contrast() As String
            Get
                Return ResourceManager.GetString("PWopt_Contrast", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_DisplayPreviewWindow() As String
            Get
                Return ResourceManager.GetString("PWopt_DisplayPreviewWindow", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_DisplayProgressAbortDialog() As String
            Get
                Return ResourceManager.GetString("PWopt_DisplayProgressAbortDialog", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_EnableCaustic() As String
            Get
                Return ResourceManager.GetString("PWopt_EnableCaustic", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_EnableContourFadesWithDepth() As String
            Get
                Return ResourceManager.GetString("PWopt_EnableContourFadesWithDepth", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_EnableDynamicHelp() As String
            Get
                Return ResourceManager.GetString("PWopt_EnableDynamicHelp", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_EnableGlobalIllumination() As String
            Get
                Return ResourceManager.GetString("PWopt_EnableGlobalIllumination", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_EnableIndirectIllumination() As String
            Get
                Return ResourceManager.GetString("PWopt_EnableIndirectIllumination", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_EnableMemorySettings() As String
            Get
                Return ResourceManager.GetString("PWopt_EnableMemorySettings", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_EnableRayTraceDepthSettings() As String
            Get
                Return ResourceManager.GetString("PWopt_EnableRayTraceDepthSettings", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_GammaCorrection() As String
            Get
                Return ResourceManager.GetString("PWopt_GammaCorrection", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_GlobalIlluminationAccuracy() As String
            Get
                Return ResourceManager.GetString("PWopt_GlobalIlluminationAccuracy", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_GlobalIlluminationAllCastAndReceive() As String
            Get
                Return ResourceManager.GetString("PWopt_GlobalIlluminationAllCastAndReceive", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_GlobalIlluminationRadius() As String
            Get
                Return ResourceManager.GetString("PWopt_GlobalIlluminationRadius", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_HeadlineAdvanced() As String
            Get
                Return ResourceManager.GetString("PWopt_HeadlineAdvanced", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_HeadlineDocumentProperties() As String
            Get
                Return ResourceManager.GetString("PWopt_HeadlineDocumentProperties", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_HeadlineIllumination() As String
            Get
                Return ResourceManager.GetString("PWopt_HeadlineIllumination", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_HeadlineMisc() As String
            Get
                Return ResourceManager.GetString("PWopt_HeadlineMisc", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_HeadlineSystemOptions() As String
            Get
                Return ResourceManager.GetString("PWopt_HeadlineSystemOptions", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_HideDecalsInSolidWorks() As String
            Get
                Return ResourceManager.GetString("PWopt_HideDecalsInSolidWorks", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_IndirectIlluminationAccuracy() As String
            Get
                Return ResourceManager.GetString("PWopt_IndirectIlluminationAccuracy", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_IndirectIlluminationAveraging() As String
            Get
                Return ResourceManager.GetString("PWopt_IndirectIlluminationAveraging", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_IndirectIlluminationBounces() As String
            Get
                Return ResourceManager.GetString("PWopt_IndirectIlluminationBounces", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_IndirectIlluminationDetails() As String
            Get
                Return ResourceManager.GetString("PWopt_IndirectIlluminationDetails", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_IndirectIlluminationPrecision() As String
            Get
                Return ResourceManager.GetString("PWopt_IndirectIlluminationPrecision", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_IndirectIlluminationQuality() As String
            Get
                Return ResourceManager.GetString("PWopt_IndirectIlluminationQuality", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_IndirectIlluminationRadius() As String
            Get
                Return ResourceManager.GetString("PWopt_IndirectIlluminationRadius", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_MemoryLimit() As String
            Get
                Return ResourceManager.GetString("PWopt_MemoryLimit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_OverwriteSolidWorksProperties() As String
            Get
                Return ResourceManager.GetString("PWopt_OverwriteSolidWorksProperties", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_RayTraceDepth() As String
            Get
                Return ResourceManager.GetString("PWopt_RayTraceDepth", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_RayTraceNumberReflections() As String
            Get
                Return ResourceManager.GetString("PWopt_RayTraceNumberReflections", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_RayTraceNumberRefractions() As String
            Get
                Return ResourceManager.GetString("PWopt_RayTraceNumberRefractions", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_Saturation() As String
            Get
                Return ResourceManager.GetString("PWopt_Saturation", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_SaveImageWithDocument() As String
            Get
                Return ResourceManager.GetString("PWopt_SaveImageWithDocument", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_UseCausticDefaultRadius() As String
            Get
                Return ResourceManager.GetString("PWopt_UseCausticDefaultRadius", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_UseGlobalIlluminationDefaultRadius() As String
            Get
                Return ResourceManager.GetString("PWopt_UseGlobalIlluminationDefaultRadius", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_UseIndirectIlluminationDefaultRadius() As String
            Get
                Return ResourceManager.GetString("PWopt_UseIndirectIlluminationDefaultRadius", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_UseSolidWorksMaterials() As String
            Get
                Return ResourceManager.GetString("PWopt_UseSolidWorksMaterials", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PWopt_UseSolidWorksPhysicalProperties() As String
            Get
                Return ResourceManager.GetString("PWopt_UseSolidWorksPhysicalProperties", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property rbtDateTimeAndPictureName_Text() As String
            Get
                Return ResourceManager.GetString("rbtDateTimeAndPictureName_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property rbtLogFileModelPathAndName_Text() As String
            Get
                Return ResourceManager.GetString("rbtLogFileModelPathAndName_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property rbtLogFileUserDefined_Text() As String
            Get
                Return ResourceManager.GetString("rbtLogFileUserDefined_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property rbtPictureNameAndDateTime_Text() As String
            Get
                Return ResourceManager.GetString("rbtPictureNameAndDateTime_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property rbtPictureNameOnly_Text() As String
            Get
                Return ResourceManager.GetString("rbtPictureNameOnly_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property rbtPicturePathFromModel_Text() As String
            Get
                Return ResourceManager.GetString("rbtPicturePathFromModel_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property rbtPicturePathUserDefined_Text() As String
            Get
                Return ResourceManager.GetString("rbtPicturePathUserDefined_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RenderFinishBad() As String
            Get
                Return ResourceManager.GetString("RenderFinishBad", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RenderFinishGood() As String
            Get
                Return ResourceManager.GetString("RenderFinishGood", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RootMenu_Hint() As String
            Get
                Return ResourceManager.GetString("RootMenu_Hint", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RootMenu_Name() As String
            Get
                Return ResourceManager.GetString("RootMenu_Name", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RootMenu_ToolTip() As String
            Get
                Return ResourceManager.GetString("RootMenu_ToolTip", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SWXopt_ImageQuality() As String
            Get
                Return ResourceManager.GetString("SWXopt_ImageQuality", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tabAddinProperties_Text() As String
            Get
                Return ResourceManager.GetString("tabAddinProperties_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tabPhotoWorksProperties_Text() As String
            Get
                Return ResourceManager.GetString("tabPhotoWorksProperties_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tabPictureProperties_Text() As String
            Get
                Return ResourceManager.GetString("tabPictureProperties_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TestPeriod_Text1() As String
            Get
                Return ResourceManager.GetString("TestPeriod_Text1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TestPeriod_Text2() As String
            Get
                Return ResourceManager.GetString("TestPeriod_Text2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TestVersion() As String
            Get
                Return ResourceManager.GetString("TestVersion", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TextBoxDescription_Text() As String
            Get
                Return ResourceManager.GetString("TextBoxDescription_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Version2007Option() As String
            Get
                Return ResourceManager.GetString("Version2007Option", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Version2008Option() As String
            Get
                Return ResourceManager.GetString("Version2008Option", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property VersionSWX() As String
            Get
                Return ResourceManager.GetString("VersionSWX", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property VersionTPicMan() As String
            Get
                Return ResourceManager.GetString("VersionTPicMan", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
