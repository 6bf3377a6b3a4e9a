' Collects PhotoWorks rendering option values and their localized display names into two parallel
' arrays indexed 1 to 54, so that entry i of the names array labels entry i of the values array. A
' caller first hands over the application, the model, the PhotoWorks options object and both
' arrays through init. ReadPWOptionsFromPW then fills the values and FillOptionNames fills the
' labels, in either order. Because arrays are reference types, both methods write straight into
' the caller's arrays. Options that exist only before 2008 or only from 2008 on get a localized
' marker text in the value slot for other versions, while their name slots stay filled as usual.
Imports SWCONST = SolidWorks.Interop.swconst
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swpublished
Imports SolidWorks.Interop.swconst
Imports SolidWorksTools.File
Imports SolidWorksTools
Imports PhotoWorks
''' <summary>
''' Reads the PhotoWorks options and their display names into arrays
''' </summary>
''' <remarks></remarks>
Public Class PwOptions
    ''' <summary>
    ''' Used only to obtain the SolidWorks version number that chooses between the pre-2008 and
    ''' 2008-and-later option sets.
    ''' </summary>
    Private moSwApp As SldWorks
    ''' <summary>
    ''' Read only for slot 54, the tessellation quality, which comes from the document rather than
    ''' from PhotoWorks.
    ''' </summary>
    Private moSwModel As ModelDoc2
    ''' <summary>
    ''' Source of every PhotoWorks option value; if init was not called this is Nothing and the
    ''' first property read throws, which the Try in ReadPWOptionsFromPW turns into a message box.
    ''' </summary>
    Private moPwOpt As PhotoWorks.PwOptions
    ''' <summary>
    ''' Upper bound 54 gives slots 0 to 54; slot 0 is never written, and these default arrays are
    ''' replaced by the caller's arrays once init runs.
    ''' </summary>
    Private masPWOptNames(54) As String
    ''' <summary>
    ''' Parallel to the names array: slot i here holds the value whose label is in slot i there, so
    ''' an option added to one array needs the same index in the other and a larger bound in both.
    ''' </summary>
    Private mavPWOptValues(54) As Object

    ''' <summary>
    ''' Initialises the SW and PW variables
    ''' </summary>
    ''' <param name="oSwApp">swApp</param>
    ''' <param name="oswModel">ModelDoc2</param>
    ''' <param name="oPwOpt">PhotoWorks.PwOptions</param>
    ''' <param name="asPWOptNames">Name Array of PW Options</param>
    ''' <param name="avPWOptValues">Value Array of PW Options</param>
    ''' <remarks></remarks>
    Public Sub init(ByVal oSwApp As SldWorks, _
                    ByVal oswModel As ModelDoc2, _
                    ByVal oPwOpt As PhotoWorks.PwOptions, _
                    ByRef asPWOptNames() As String, _
                    ByRef avPWOptValues() As Object)

        ' Only stores references; nothing is read from the PhotoWorks or SolidWorks objects until
        ' the other two methods run, so init must come first.
        moSwApp = oSwApp
        moSwModel = oswModel
        moPwOpt = oPwOpt
        ' Assigning the ByRef arrays keeps the caller's array objects, not copies, so later writes
        ' here become visible to the caller; arrays with an upper bound below 54 make the fill
        ' methods fail with an index error.
        masPWOptNames = asPWOptNames
        mavPWOptValues = avPWOptValues

    End Sub

    ''' <summary>
    ''' Reads all necessary PhotoWorks Options in the arrays
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ReadPWOptionsFromPW()

        ' Compared against 2007 and 2008 below, so it is treated as a release year; for integers,
        ' less than 2008 and greater than 2007 split the versions into the same two groups.
        Dim iSWXver As Integer
        ' Placed in the value slots 3, 16, 26, 33 and 53, whose name slots hold section headlines,
        ' so each section shows a separator line instead of a value.
        Dim sOptHeaderLine As String = "-------------------"
        Try

            'get usefull values for evaluation
            iSWXver = SWXVersion(moSwApp)

            'document options
            With moPwOpt
                'fill array-values

                mavPWOptValues(1) = My.Application.Info.Version.ToString
                ' Slots 1 and 2 are not PhotoWorks options: the running application's version text
                ' and the SolidWorks version number.
                mavPWOptValues(2) = iSWXver
                mavPWOptValues(3) = sOptHeaderLine
                mavPWOptValues(4) = .ClearImageBeforeRendering
                mavPWOptValues(5) = .DisplayProgressAbortDialog
                mavPWOptValues(6) = .DisplayPreviewWindow
                mavPWOptValues(7) = .OverwriteSolidWorksProperties
                mavPWOptValues(8) = .UseSolidWorksMaterials
                mavPWOptValues(9) = .UseSolidWorksPhysicalProperties
                mavPWOptValues(10) = .EnableDynamicHelp
                mavPWOptValues(11) = .HideDecalsInSolidWorks
                mavPWOptValues(12) = .EnableMemorySettings
                ' For example, with version 2007 slots 13 and 14 get RayTraceDepth and
                ' MemoryLimit; with 2008 or later both get the Version2007Option marker, marking
                ' them as options of the older release.
                If iSWXver < 2008 Then                                      'option not available in 2008
                    mavPWOptValues(13) = .RayTraceDepth
                    mavPWOptValues(14) = .MemoryLimit
                Else
                    mavPWOptValues(13) = My.Resources.LanguageRes.Version2007Option
                    mavPWOptValues(14) = My.Resources.LanguageRes.Version2007Option
                End If
                mavPWOptValues(15) = .GammaCorrection
                mavPWOptValues(16) = sOptHeaderLine
                mavPWOptValues(17) = .AntiAliasingQuality
                mavPWOptValues(18) = .AntiAliasingQualityCustom
                mavPWOptValues(19) = .EnableRayTraceDepthSettings
                mavPWOptValues(20) = .RayTraceNumberReflections
                mavPWOptValues(21) = .RayTraceNumberRefractions
                ' Inverse of the check above: for 2008 or later slots 22 to 25 read the newer
                ' properties; for 2007 they get the Version2008Option marker.
                If iSWXver > 2007 Then
                    mavPWOptValues(22) = .Brightness        'Brightness was introduced for 2008
                    mavPWOptValues(23) = .Contrast          'Contrast " 2008
                    mavPWOptValues(24) = .Saturation        'Saturation " 2008
                    mavPWOptValues(25) = .SaveImageWithDocument
                Else
                    mavPWOptValues(22) = My.Resources.LanguageRes.Version2008Option
                    mavPWOptValues(23) = My.Resources.LanguageRes.Version2008Option
                    mavPWOptValues(24) = My.Resources.LanguageRes.Version2008Option
                    mavPWOptValues(25) = My.Resources.LanguageRes.Version2008Option
                End If
                mavPWOptValues(26) = sOptHeaderLine
                mavPWOptValues(27) = .ContourRenderingMode
                mavPWOptValues(28) = .ContourLineThickness
                mavPWOptValues(29) = .EnableContourFadesWithDepth
                mavPWOptValues(30) = .ContourDepthFade
                mavPWOptValues(31) = .ContourLineColor
                mavPWOptValues(32) = .ContourBackgroundColor
                mavPWOptValues(33) = sOptHeaderLine
                mavPWOptValues(34) = .EnableIndirectIllumination
                ' The illumination block swaps two ranges: before 2008, slots 35 to 37 are read
                ' and 38 to 42 get the 2008 marker; from 2008 on, 35 to 37 get the 2007 marker and
                ' 38 to 42 are read.
                If iSWXver < 2008 Then                                                          'Option does not exist in 2008 anymore
                    mavPWOptValues(35) = .UseIndirectIlluminationDefaultRadius
                    mavPWOptValues(36) = .IndirectIlluminationRadius
                    mavPWOptValues(37) = .IndirectIlluminationAccuracy
                    mavPWOptValues(38) = My.Resources.LanguageRes.Version2008Option
                    mavPWOptValues(39) = My.Resources.LanguageRes.Version2008Option
                    mavPWOptValues(40) = My.Resources.LanguageRes.Version2008Option
                    mavPWOptValues(41) = My.Resources.LanguageRes.Version2008Option
                    mavPWOptValues(42) = My.Resources.LanguageRes.Version2008Option
                Else
                    mavPWOptValues(35) = My.Resources.LanguageRes.Version2007Option
                    mavPWOptValues(36) = My.Resources.LanguageRes.Version2007Option
                    mavPWOptValues(37) = My.Resources.LanguageRes.Version2007Option
                    mavPWOptValues(38) = .IndirectIlluminationQuality                                    'Option only in 2008
                    mavPWOptValues(39) = .IndirectIlluminationDetails                                   'Option only in 2008
                    mavPWOptValues(40) = .IndirectIlluminationAveraging                                 'Option only in 2008
                    mavPWOptValues(41) = .IndirectIlluminationPrecision                                 'Option only in 2008
                    mavPWOptValues(42) = .IndirectIlluminationBounces                                   'Option only in 2008
                End If
                ' From here on the caustic and global illumination slots are read for every
                ' version, without any marker.
                mavPWOptValues(43) = .EnableCaustic
                mavPWOptValues(44) = .UseCausticDefaultRadius
                mavPWOptValues(45) = .CausticRadius
                mavPWOptValues(46) = .CausticAccuracy
                mavPWOptValues(47) = .CausticAllCastAndReceive
                mavPWOptValues(48) = .EnableGlobalIllumination
                mavPWOptValues(49) = .UseGlobalIlluminationDefaultRadius
                mavPWOptValues(50) = .GlobalIlluminationRadius
                mavPWOptValues(51) = .GlobalIlluminationAccuracy
                mavPWOptValues(52) = .GlobalIlluminationAllCastAndReceive
                mavPWOptValues(53) = sOptHeaderLine
                ' Goes through the model, not the PhotoWorks object, so a missing model fails here
                ' even when all PhotoWorks reads worked.
                mavPWOptValues(54) = moSwModel.GetTessellationQuality()             'is also a DocOption, but it is not a part of PW
            End With
        Catch ex As Exception
            ' Any failure only shows its message and returns; slots written before the failure
            ' keep their new values and later slots keep their old ones.
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the names of the PW options
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub FillOptionNames()

        ' Array of language-names
        masPWOptNames(1) = My.Resources.LanguageRes.VersionTPicMan
        ' Unlike ReadPWOptionsFromPW there is no version check and no Try: every slot 1 to 54
        ' always gets a label, and an array that is too short raises an exception to the caller.
        masPWOptNames(2) = My.Resources.LanguageRes.VersionSWX
        masPWOptNames(3) = My.Resources.LanguageRes.PWopt_HeadlineSystemOptions
        masPWOptNames(4) = My.Resources.LanguageRes.PWopt_ClearImageBeforeRendering
        masPWOptNames(5) = My.Resources.LanguageRes.PWopt_DisplayProgressAbortDialog
        masPWOptNames(6) = My.Resources.LanguageRes.PWopt_DisplayPreviewWindow
        masPWOptNames(7) = My.Resources.LanguageRes.PWopt_OverwriteSolidWorksProperties
        masPWOptNames(8) = My.Resources.LanguageRes.PWopt_UseSolidWorksMaterials
        masPWOptNames(9) = My.Resources.LanguageRes.PWopt_UseSolidWorksPhysicalProperties
        masPWOptNames(10) = My.Resources.LanguageRes.PWopt_EnableDynamicHelp
        masPWOptNames(11) = My.Resources.LanguageRes.PWopt_HideDecalsInSolidWorks
        masPWOptNames(12) = My.Resources.LanguageRes.PWopt_EnableMemorySettings
        masPWOptNames(13) = My.Resources.LanguageRes.PWopt_RayTraceDepth
        masPWOptNames(14) = My.Resources.LanguageRes.PWopt_MemoryLimit
        masPWOptNames(15) = My.Resources.LanguageRes.PWopt_GammaCorrection

        ' Headline slots 3, 16, 26, 33 and 53 line up with the separator text stored in the value
        ' array at the same indices.
        masPWOptNames(16) = My.Resources.LanguageRes.PWopt_HeadlineDocumentProperties
        masPWOptNames(17) = My.Resources.LanguageRes.PWopt_AntiAliasingQuality
        masPWOptNames(18) = My.Resources.LanguageRes.PWopt_AntiAliasingQualityCustom
        masPWOptNames(19) = My.Resources.LanguageRes.PWopt_EnableRayTraceDepthSettings
        masPWOptNames(20) = My.Resources.LanguageRes.PWopt_RayTraceNumberReflections
        masPWOptNames(21) = My.Resources.LanguageRes.PWopt_RayTraceNumberRefractions
        masPWOptNames(22) = My.Resources.LanguageRes.PWopt_Brightness
        masPWOptNames(23) = My.Resources.LanguageRes.PWopt_Contrast
        masPWOptNames(24) = My.Resources.LanguageRes.PWopt_Saturation
        masPWOptNames(25) = My.Resources.LanguageRes.PWopt_SaveImageWithDocument

        masPWOptNames(26) = My.Resources.LanguageRes.PWopt_HeadlineAdvanced
        masPWOptNames(27) = My.Resources.LanguageRes.PWopt_ContourRenderingMode
        masPWOptNames(28) = My.Resources.LanguageRes.PWopt_ContourLineThickness
        masPWOptNames(29) = My.Resources.LanguageRes.PWopt_EnableContourFadesWithDepth
        masPWOptNames(30) = My.Resources.LanguageRes.PWopt_ContourDepthFade
        masPWOptNames(31) = My.Resources.LanguageRes.PWopt_ContourLineColor
        masPWOptNames(32) = My.Resources.LanguageRes.PWopt_ContourBackgroundColor

        masPWOptNames(33) = My.Resources.LanguageRes.PWopt_HeadlineIllumination   ' Header
        masPWOptNames(34) = My.Resources.LanguageRes.PWopt_EnableIndirectIllumination
        masPWOptNames(35) = My.Resources.LanguageRes.PWopt_UseIndirectIlluminationDefaultRadius
        masPWOptNames(36) = My.Resources.LanguageRes.PWopt_IndirectIlluminationRadius
        masPWOptNames(37) = My.Resources.LanguageRes.PWopt_IndirectIlluminationAccuracy
        ' Slots 35 to 42 are labelled for both versions; which of them hold real values and which
        ' hold a marker is decided only in ReadPWOptionsFromPW.
        masPWOptNames(38) = My.Resources.LanguageRes.PWopt_IndirectIlluminationQuality
        masPWOptNames(39) = My.Resources.LanguageRes.PWopt_IndirectIlluminationDetails
        masPWOptNames(40) = My.Resources.LanguageRes.PWopt_IndirectIlluminationAveraging
        masPWOptNames(41) = My.Resources.LanguageRes.PWopt_IndirectIlluminationPrecision
        masPWOptNames(42) = My.Resources.LanguageRes.PWopt_IndirectIlluminationBounces

        masPWOptNames(43) = My.Resources.LanguageRes.PWopt_EnableCaustic
        masPWOptNames(44) = My.Resources.LanguageRes.PWopt_UseCausticDefaultRadius
        masPWOptNames(45) = My.Resources.LanguageRes.PWopt_CausticRadius
        masPWOptNames(46) = My.Resources.LanguageRes.PWopt_CausticAccuracy
        masPWOptNames(47) = My.Resources.LanguageRes.PWopt_CausticAllCastAndReceive

        masPWOptNames(48) = My.Resources.LanguageRes.PWopt_EnableGlobalIllumination
        masPWOptNames(49) = My.Resources.LanguageRes.PWopt_UseGlobalIlluminationDefaultRadius
        masPWOptNames(50) = My.Resources.LanguageRes.PWopt_GlobalIlluminationRadius
        masPWOptNames(51) = My.Resources.LanguageRes.PWopt_GlobalIlluminationAccuracy
        masPWOptNames(52) = My.Resources.LanguageRes.PWopt_GlobalIlluminationAllCastAndReceive
        masPWOptNames(53) = My.Resources.LanguageRes.PWopt_HeadlineMisc

        ' Labels the tessellation quality value taken from the model document in slot 54.
        masPWOptNames(54) = My.Resources.LanguageRes.SWXopt_ImageQuality

    End Sub

End Class
