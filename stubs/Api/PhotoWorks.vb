' Stand-in for the renderer add-in's API (PhotoWorks), which cannot be had here. It renders
' nothing: a render to file writes a blank picture of the asked size and format.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports SolidWorks.Interop.sldworks

Namespace PhotoWorks

    Public Enum PW_RenderFileUnits
        PW_FileUnits_Pixels = 0
    End Enum

    Public Enum PW_RenderFileFormat
        PW_RenderFileFormat_BMP = 0
        PW_RenderFileFormat_JPG = 1
        PW_RenderFileFormat_PNG = 2
        PW_RenderFileFormat_TGA = 3
        PW_RenderFileFormat_TIF = 4
    End Enum

    Public Enum PW_AntiAlias
        PW_ANTIALIAS_OFF = 0
        PW_ANTIALIAS_MED = 1
        PW_ANTIALIAS_HIGH = 2
        PW_ANTIALIAS_CUSTOM = 3
    End Enum

    Public Enum PW_ContourMode
        PW_CON_RENDER = 0
        PW_CON_INCLUDE = 1
        PW_CON_ONLY = 2
    End Enum

    Public Class PhotoWorks
        Private ReadOnly moHost As SldWorks
        Public ReadOnly Property PwOptions As New PwOptions
        Public Property RenderFileUnits As PW_RenderFileUnits
        Public Property RenderFileWidth As Double
        Public Property RenderFileHeight As Double
        Public Property RenderFileFormat As PW_RenderFileFormat
        Public Property RenderFileName As String = ""

        Public Sub New(ByVal Host As SldWorks)
            moHost = Host
        End Sub

        ''' <summary>Renders the host's active document to the screen; False with none open.</summary>
        Public Function RenderToScreen() As Boolean
            ' In this stub, only whether a document is active decides the answer and nothing is
            ' drawn, unlike the renderer, which renders that document on screen.
            Return moHost.ActiveDoc IsNot Nothing
        End Function

        ''' <summary>
        ''' Writes a blank RenderFileWidth x RenderFileHeight picture to RenderFileName in
        ''' RenderFileFormat. Where the file exists and Overwrite is False, it writes nothing and
        ''' answers False.
        ''' </summary>
        Public Function RenderToFile(ByVal Overwrite As Boolean) As Boolean
            If File.Exists(RenderFileName) And Not Overwrite Then Return False
            Dim iWidth As Integer = CInt(RenderFileWidth), iHeight As Integer = CInt(RenderFileHeight)
            Using oFile As New FileStream(RenderFileName, FileMode.Create)
                If RenderFileFormat = PW_RenderFileFormat.PW_RenderFileFormat_TGA Then
                    ' Uncompressed true-colour TGA: an 18 byte header, then white BGR pixels.
                    Dim abHeader(17) As Byte
                    abHeader(2) = 2
                    abHeader(12) = CByte(iWidth And 255) : abHeader(13) = CByte(iWidth >> 8)
                    abHeader(14) = CByte(iHeight And 255) : abHeader(15) = CByte(iHeight >> 8)
                    abHeader(16) = 24
                    oFile.Write(abHeader, 0, 18)
                    Dim abPixels(iWidth * iHeight * 3 - 1) As Byte
                    For i As Integer = 0 To abPixels.Length - 1
                        abPixels(i) = 255
                    Next
                    oFile.Write(abPixels, 0, abPixels.Length)
                Else
                    Using oBmp As New Bitmap(iWidth, iHeight), g As Graphics = Graphics.FromImage(oBmp)
                        g.Clear(Color.White)
                        Dim aoFormats() As ImageFormat = {ImageFormat.Bmp, ImageFormat.Jpeg, ImageFormat.Png, Nothing, ImageFormat.Tiff}
                        oBmp.Save(oFile, aoFormats(RenderFileFormat))
                    End Using
                End If
            End Using
            Return True
        End Function
    End Class

    ''' <summary>The renderer's options; colours are RGB integers (red in the low byte).</summary>
    Public Class PwOptions
        ''' <summary>
        ''' Nothing in this stub reads any of these options, so none of them changes what
        ''' RenderToFile writes, unlike the renderer, whose output they control.
        ''' </summary>
        Public Property ClearImageBeforeRendering As Boolean = True
        Public Property DisplayProgressAbortDialog As Boolean = True
        Public Property DisplayPreviewWindow As Boolean = False
        Public Property OverwriteSolidWorksProperties As Boolean = False
        Public Property UseSolidWorksMaterials As Boolean = True
        Public Property UseSolidWorksPhysicalProperties As Boolean = True
        Public Property EnableDynamicHelp As Boolean = True
        Public Property HideDecalsInSolidWorks As Boolean = False
        Public Property EnableMemorySettings As Boolean = False
        Public Property RayTraceDepth As Integer = 4
        Public Property MemoryLimit As Integer = 256
        Public Property GammaCorrection As Double = 2.2
        Public Property AntiAliasingQuality As Integer = PW_AntiAlias.PW_ANTIALIAS_MED
        Public Property AntiAliasingQualityCustom As Integer = 4
        Public Property EnableRayTraceDepthSettings As Boolean = False
        Public Property RayTraceNumberReflections As Integer = 4
        Public Property RayTraceNumberRefractions As Integer = 4
        Public Property Brightness As Double = 0
        Public Property Contrast As Double = 0
        Public Property Saturation As Double = 0
        Public Property SaveImageWithDocument As Boolean = False
        Public Property ContourRenderingMode As Integer = PW_ContourMode.PW_CON_RENDER
        Public Property ContourLineThickness As Double = 1
        Public Property EnableContourFadesWithDepth As Boolean = False
        Public Property ContourDepthFade As Double = 50
        Public Property ContourLineColor As Integer = 0
        Public Property ContourBackgroundColor As Integer = &HFFFFFF
        Public Property EnableIndirectIllumination As Boolean = False
        Public Property UseIndirectIlluminationDefaultRadius As Boolean = True
        Public Property IndirectIlluminationRadius As Double = 1
        Public Property IndirectIlluminationAccuracy As Integer = 100
        Public Property IndirectIlluminationQuality As Integer = 2
        Public Property IndirectIlluminationDetails As Integer = 50
        Public Property IndirectIlluminationAveraging As Integer = 50
        Public Property IndirectIlluminationPrecision As Integer = 50
        Public Property IndirectIlluminationBounces As Integer = 1
        Public Property EnableCaustic As Boolean = False
        Public Property UseCausticDefaultRadius As Boolean = True
        Public Property CausticRadius As Double = 1
        Public Property CausticAccuracy As Integer = 100
        Public Property CausticAllCastAndReceive As Boolean = True
        Public Property EnableGlobalIllumination As Boolean = False
        Public Property UseGlobalIlluminationDefaultRadius As Boolean = True
        Public Property GlobalIlluminationRadius As Double = 1
        Public Property GlobalIlluminationAccuracy As Integer = 100
        Public Property GlobalIlluminationAllCastAndReceive As Boolean = True
    End Class

End Namespace
