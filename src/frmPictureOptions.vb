' Provides the options dialog for a rendering add-in. It edits the stored output settings (picture
' folder, name pattern, format, resolution, log file and progress messages) and shows, saves and
' loads the PhotoWorks render options of the open model. The caller must call init before the form
' is shown, because the Load handler reads the model path, name and option arrays that init
' stores. Load copies My.Settings into the controls and fills the option grid through
' RefreshPWOptionsInList. OK validates the input, writes My.Settings and saves it, while Cancel
' only closes the form. Option files hold a version line and then one "typecode;value" line per
' option index; loading converts these lines, applies them through WritePWOptionsToPW and redraws
' the grid.
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swpublished
Imports PhotoWorks
Imports System.IO
Public Class frmPictureOptions
    ''' <summary>
    ''' Application and model handed in by init; WritePWOptionsToPW uses the model to set
    ''' tessellation quality and mark the document as changed.
    ''' </summary>
    Dim moSwApp As SldWorks
    Dim moSwModel As ModelDoc2
    ''' <summary>
    ''' Model file name without extension; it is used to build the default log file name
    ''' "&lt;path&gt;\&lt;name&gt;.csv" and as the fallback picture name.
    ''' </summary>
    Dim msModelNameNoExt As String
    Dim msModelPath As String
    ''' <summary>
    ''' PhotoWorks options object of the model; the grid reads the anti-aliasing, contour and
    ''' illumination modes from it, and WritePWOptionsToPW assigns loaded values to it.
    ''' </summary>
    Dim moPWOpt As PhotoWorks.PwOptions
    ''' <summary>
    ''' Option names and values share indices 0 to 54, so index n in one array belongs to index n in
    ''' the other, in the option file and in WritePWOptionsToPW. init replaces both arrays with the
    ''' caller's arrays.
    ''' </summary>
    Dim masPWOptNames(54) As String
    Dim mavPWOptValues(54) 'variant array

    ''' <summary>
    ''' Must run before the form is shown, because Load reads these fields. The arrays are assigned
    ''' by reference, so the form and the caller work on the same name and value arrays.
    ''' </summary>
    Public Sub init(ByRef oSwApp As SldWorks, ByRef oswModel As ModelDoc2, ByVal sModelNameNoExt As String, ByVal sModelPath As String, ByVal asPWOptNames() As String, ByVal avPWOptValues() As Object, ByRef oPwOpt As PhotoWorks.PwOptions)
        moSwApp = oSwApp
        moSwModel = oswModel
        msModelNameNoExt = sModelNameNoExt
        msModelPath = sModelPath
        masPWOptNames = asPWOptNames
        mavPWOptValues = avPWOptValues
        moPWOpt = oPwOpt
    End Sub

    Private Sub UpdateResolution()
        'Updates the drop down box for the picture resolutions
        'Check if something is marked
        Dim bValueSelected As Boolean = False
        ' Holds the current combo values so that the three boxes can be refilled from the settings
        ' list without losing the selection.
        Dim lPreviewSize As Long
        Dim lXPixel As Long
        Dim lYPixel As Long
        ' The selection is restored only when all three boxes have text; if any box is empty, all
        ' three are left empty after the refill.
        If cmbXPixel.Text <> "" And cmbYPixel.Text <> "" And cmbPreviewSize.Text <> "" Then
            ' Text is converted implicitly to Long, so non-numeric text typed into a box raises an
            ' exception here.
            lXPixel = cmbXPixel.Text
            lYPixel = cmbYPixel.Text
            lPreviewSize = cmbPreviewSize.Text
            bValueSelected = True
        End If
        'Sammlung leeren
        cmbXPixel.Items.Clear()
        ' Items are cleared and reloaded so that a resolution just added through diaAddResolution
        ' appears in all three boxes.
        cmbYPixel.Items.Clear()
        cmbPreviewSize.Items.Clear()
        'Collection neu laden
        My.Settings.Resolution.Sort()

        ' All three boxes share one list, so picture width, height and preview size can only be
        ' chosen from the same sorted set of values.
        For Each lResolution As Long In My.Settings.Resolution
            cmbXPixel.Items.Add(lResolution)
            cmbYPixel.Items.Add(lResolution)
            cmbPreviewSize.Items.Add(lResolution)
        Next

        If bValueSelected Then
            ' Setting Text after the refill selects a matching item when one exists, which keeps
            ' the earlier choice across the reload.
            cmbXPixel.Text = lXPixel
            cmbYPixel.Text = lYPixel
            cmbPreviewSize.Text = lPreviewSize
        End If

    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when the button is cleared, so the Else branch handles a switch to
    ''' the model-path option. The choice goes into My.Settings at once but is saved to disk only by
    ''' OK.
    ''' </summary>
    Private Sub rbtPicturePathUserDefined_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtPicturePathUserDefined.CheckedChanged
        Dim sPathAndFolder As String

        If rbtPicturePathUserDefined.Checked = True Then
            cmdPicturePathUserDefined.Enabled = True
            'Check if there is a saved picturepath
            sPathAndFolder = My.Settings.PicturePath
            ' A stored path is shown only if it is neither empty nor the placeholder text;
            ' otherwise the placeholder is shown, which cmdOk_Click treats as "no path".
            If sPathAndFolder <> "" And sPathAndFolder <> My.Resources.LanguageRes.EmptyPathString Then
                lblPicturePathUserDefined.Text = My.Settings.PicturePath
            Else
                lblPicturePathUserDefined.Text = My.Resources.LanguageRes.EmptyPathString
            End If
            'Write selection to the settings
            My.Settings.PicturePathFromModel = False
        Else
            cmdPicturePathUserDefined.Enabled = False
            ' In model mode the label shows the model folder even though the label belongs to the
            ' user-defined option.
            lblPicturePathUserDefined.Text = msModelPath
            'Write selection to the settings
            My.Settings.PicturePathFromModel = True
        End If
    End Sub

    Private Sub rbtLogFileUserDefined_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtLogFileUserDefined.CheckedChanged
        Dim sPathAndFolder As String

        ' Mirrors the picture-path handler: it enables the browse button and shows the stored log
        ' file in user mode, or the derived "<model path>\<model name>.csv" in model mode.
        If rbtLogFileUserDefined.Checked = True Then
            cmdLogFileUserDefinedOpen.Enabled = True
            'Check if there is a saved log file path
            sPathAndFolder = My.Settings.LogFilePathAndName
            If sPathAndFolder <> "" And sPathAndFolder <> My.Resources.LanguageRes.EmptyPathString Then
                lblLogFileUserDefined.Text = My.Settings.LogFilePathAndName
            Else
                lblLogFileUserDefined.Text = My.Resources.LanguageRes.EmptyPathString
            End If
            'Write selection to the settings
            My.Settings.LogFilePathAndNameFromModel = False
        Else
            cmdLogFileUserDefinedOpen.Enabled = False
            lblLogFileUserDefined.Text = msModelPath & "\" & msModelNameNoExt & ".csv"
            'Write selection to the settings
            My.Settings.LogFilePathAndNameFromModel = True
        End If
    End Sub

    Private Sub cmdPicturePathUserDefined_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPicturePathUserDefined.Click
        Dim sPathAndFolder As String

        ' The dialog result is not checked. An empty SelectedPath leaves the label and setting
        ' unchanged, while a cancel with an earlier folder still selected stores that folder
        ' again.
        diaFolderBrowse.ShowDialog()
        sPathAndFolder = diaFolderBrowse.SelectedPath
        If sPathAndFolder <> "" Then
            lblPicturePathUserDefined.Text = sPathAndFolder
            My.Settings.PicturePath = sPathAndFolder
        End If
    End Sub

    Private Sub cmdLogFileUserDefinedOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogFileUserDefinedOpen.Click
        Dim sLogFile As String
        ' Shares diaSaveFile with cmdSavePWOptions_Click, so the filter is set again on each use.
        diaSaveFile.Filter = "CSV Files (*.csv)|*.csv"
        ' Leaves the label and setting untouched unless the user confirms with OK.
        If diaSaveFile.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        sLogFile = diaSaveFile.FileName
        If sLogFile <> "" Then
            lblLogFileUserDefined.Text = sLogFile
            'Write selection to the settings
            My.Settings.LogFilePathAndName = sLogFile
        End If
    End Sub

    ''' <summary>
    ''' Copies the control state into My.Settings and saves it. Each validation failure shows a
    ''' message and exits before Save and Close, so the dialog stays open. Values already assigned
    ''' in the same With block remain changed in memory but are not written to disk.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Dim lNewX As Long
        Dim lNewY As Long
        Dim lNewPreview As Long
        Dim sPath As String
        Dim sPictureName As String
        With My.Settings
            'Picture path
            If rbtPicturePathFromModel.Checked = True Then
                'use the path from the model
                .PicturePathFromModel = True
                ' In model mode the model folder is stored as the picture path, so later renders
                ' go next to the model file.
                .PicturePath = msModelPath
            ElseIf rbtPicturePathUserDefined.Checked = True Then
                'use the userdefined path
                .PicturePathFromModel = False
                sPath = lblPicturePathUserDefined.Text
                ' The placeholder text set by the path handlers counts as "no path" in the same
                ' way as an empty string.
                If sPath <> "" And sPath <> My.Resources.LanguageRes.EmptyPathString Then
                    .PicturePath = sPath
                Else
                    'no path defined
                    MsgBox(My.Resources.LanguageRes.Failure_PicturePathEmpty)
                    Exit Sub
                End If
            End If

            'picture name
            sPictureName = txtPictureName.Text
            If sPictureName <> "" Then
                .PictureName = sPictureName
            Else
                MsgBox(My.Resources.LanguageRes.Failure_PictureFileNameEmpty)
                Exit Sub
            End If

            'Picture name option
            If rbtPictureNameOnly.Checked = True Then
                ' Stored as a number: 0 means name only, 1 means name followed by date and time,
                ' and 2 means date and time followed by name. Load maps these numbers back to the
                ' radio buttons.
                .PictureNameOption = 0
            ElseIf rbtPictureNameAndDateTime.Checked = True Then
                .PictureNameOption = 1
            ElseIf rbtDateTimeAndPictureName.Checked = True Then
                .PictureNameOption = 2
            End If

            'RenderFileFortmat
            .RenderFileFormat = cmbPictureFormat.Text

            'Overwrite
            If chkOverwritePicture.Checked = True Then
                .OverWriteFile = True
            Else
                .OverWriteFile = False
            End If

            'picture and preview resolution
            'check if a new resolution was selected
            lNewX = .xPixel
            lNewY = .yPixel
            lNewPreview = .MaxPreviewSize
            ' The combo texts are compared and then assigned as numbers by implicit conversion, so
            ' the boxes must contain numeric text at this point.
            If lNewX <> cmbXPixel.Text Or lNewY <> cmbYPixel.Text Or lNewPreview <> cmbPreviewSize.Text Then
                MsgBox(My.Resources.LanguageRes.PictureOrPreviewSizeChanged_Text)
            End If

            .xPixel = cmbXPixel.Text
            .yPixel = cmbYPixel.Text
            .MaxPreviewSize = cmbPreviewSize.Text

            .LogForRender2File = chkLogForRenderToFile.Checked
            .LogForRender2Screen = chkLogForRenderToScreen.Checked

            If rbtLogFileModelPathAndName.Checked = True Then
                'use the name of the model
                If msModelPath = "" Then
                    .LogFilePathAndName = ""
                Else
                    .LogFilePathAndName = msModelPath & "\" & msModelNameNoExt & ".csv"
                End If

            ElseIf rbtLogFileUserDefined.Checked = True Then
                'use the userdefined log file
                Dim sLogFile As String
                sLogFile = lblLogFileUserDefined.Text
                ' As with the picture path, the placeholder text is rejected in the same way as an
                ' empty string.
                If sLogFile <> "" And sLogFile <> My.Resources.LanguageRes.EmptyPathString Then
                    .LogFilePathAndName = sLogFile
                Else
                    MsgBox(My.Resources.LanguageRes.Failure_LogFilePathEmpty)
                    Exit Sub
                End If
            End If
        End With

        'sonstiges
        My.Settings.ShowProgressBar = chkShowProgressBar.Checked
        My.Settings.ShowRenderFinishMSG = chkShowRenderFinishMSG.Checked

        ' Save runs only when every check above passed. This is the only place in the form that
        ' writes the settings to disk.
        My.Settings.Save()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes the form without calling Save, so changes are not written to disk; the radio handlers
    ''' may already have changed the path mode flags in memory.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdAddResolution_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddResolution.Click
        Dim aResForm As diaAddResolution
        Dim aResult As System.Windows.Forms.DialogResult
        aResForm = New diaAddResolution
        ' The resolution list is reloaded only when the add dialog returns OK, which keeps the
        ' current selection when the user cancels.
        aResult = aResForm.ShowDialog()
        If aResult = Windows.Forms.DialogResult.OK Then
            'Update resolution
            UpdateResolution()
        End If
        aResForm = Nothing
    End Sub

    ''' <summary>
    ''' Shows the aspect ratio with the larger side scaled to 1 and rounded to two decimals. For
    ''' example, 1920 x 1080 gives 1.777... and shows "1.78 : 1", while 1080 x 1920 shows "1 :
    ''' 1.78".
    ''' </summary>
    Sub PictureRatio()
        'This Sub shows the relation of the two given resolution values
        'first horizontal:vertical
        Dim lXPixel As Long
        Dim lYPixel As Long
        Dim dbRelation As Double
        Dim sXPixel As Object
        Dim sYPixel As Object

        sXPixel = cmbXPixel.Text
        sYPixel = cmbYPixel.Text

        'Check if the values are usable
        If CheckValue(sXPixel) And CheckValue(sYPixel) Then
            lXPixel = cmbXPixel.Text
            lYPixel = cmbYPixel.Text

            'Determine which value is the larger
            If lXPixel > lYPixel Then
                'X > Y
                'Calculate the ratio
                'Value > 1 : 1
                dbRelation = lXPixel / lYPixel
                lblRatio.Text = Decimal.Round(CDec(dbRelation), 2) & " : 1"
            Else
                'X < Y
                dbRelation = lYPixel / lXPixel
                lblRatio.Text = "1 : " & Decimal.Round(CDec(dbRelation), 2)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The ratio is recomputed only when a list item is selected, not while text is typed into the
    ''' box.
    ''' </summary>
    Private Sub cmbXPixel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbXPixel.SelectedIndexChanged
        PictureRatio()
    End Sub

    Private Sub cmbYPixel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbYPixel.SelectedIndexChanged
        PictureRatio()
    End Sub

    ''' <summary>
    ''' Re-reads the model's PhotoWorks options and redraws the grid. Load calls it, and so does the
    ''' option-file import after the loaded values are applied. Any exception is shown as a message,
    ''' and the grid keeps its previous content.
    ''' </summary>
    Public Sub RefreshPWOptionsInList()
        Dim oPwOptOut As New PwOptions
        Try
            'Load pw options from PW into structure
            oPwOptOut.init(moSwApp, moSwModel, moPWOpt, masPWOptNames, mavPWOptValues)
            oPwOptOut.FillOptionNames()
            oPwOptOut.ReadPWOptionsFromPW()

            'Output PW settings in window
            PWOptionsOutputInList(masPWOptNames, mavPWOptValues)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Turns the "typecode;value" lines written by cmdSavePWOptions_Click into typed values at the
    ''' same indices. Index 0 holds the version line and is skipped. For example, "3;True" has its
    ''' separator at position 2, gives type code 3 (Boolean) and the value "True", and converts to
    ''' True.
    ''' </summary>
    Function ConvertStringToVartype(ByVal avRows) As Object
        'This function converts a string into a variant of a specific type
        Dim avReturnVar(54)
        Dim bFormerVer As Boolean = False
        Try
            Dim lPos As Long
            Dim i As Integer
            Dim sSeparator As String
            Dim nType As TypeCode
            Dim sValue As String
            sSeparator = ";"
            ' An empty slot means the file had fewer lines than expected; the remaining slots stay
            ' Nothing, and a single message is shown after the loop.
            For i = 1 To UBound(avRows)
                If avRows(i) IsNot Nothing Then 'Avoid the crash when reading a PWXOPT file with less entries or less characters per entry
                    'Check the annotated type inside the string
                    lPos = InStr(avRows(i), sSeparator) 'Position of the separator
                    ' Only the text before the first ";" is the type code, so a value that itself
                    ' contains ";" stays whole in sValue.
                    nType = CInt(Strings.Left(avRows(i), lPos - 1))
                    'Calc real datetype
                    sValue = Strings.Right(avRows(i), Len(avRows(i)) - lPos)
                    'Convert string to value type
                    Select Case nType
                        Case TypeCode.Boolean
                            avReturnVar(i) = CBool(sValue)
                        Case TypeCode.Double
                            ' CDbl follows the current culture's decimal separator, so a file
                            ' written under a different separator setting may convert differently
                            ' or fail.
                            avReturnVar(i) = CDbl(sValue)
                        Case TypeCode.Int64
                            avReturnVar(i) = CLng(sValue)
                        Case TypeCode.Int32
                            avReturnVar(i) = CInt(sValue)
                        Case Else
                            avReturnVar(i) = ""
                    End Select
                Else
                    bFormerVer = True
                End If
            Next
            If bFormerVer Then
                MsgBox(My.Resources.LanguageRes.FormerVersionOfPWXOPT)
            End If
            ConvertStringToVartype = avReturnVar
        Catch ex As Exception
            MsgBox(ex.Message)
            ' On any conversion error the caller receives Nothing instead of a partly filled
            ' array.
            ConvertStringToVartype = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Formats a packed color as "(R, G, B)". For example, 16744512 becomes "(64, 128, 255)".
    ''' </summary>
    Function RGB2String(ByVal lRgb As Long) As String
        'This Function converts a RGB color value in a string
        Dim lBlue As Long
        Dim lGreen As Long
        Dim lRed As Long
        ExtractRGB(lRgb, lRed, lGreen, lBlue)
        RGB2String = "(" & lRed & ", " & lGreen & ", " & lBlue & ")"
    End Function

    ''' <summary>
    ''' Splits a color packed as R + 256*G + 65536*B by masking each byte and dividing it down. For
    ''' example, for 16744512 the masks give 64, then 32768 / 256 = 128, then 16711680 / 65536 =
    ''' 255.
    ''' </summary>
    Sub ExtractRGB(ByVal lRgb As Long, ByRef lRed As Long, ByRef lGreen As Long, ByRef lBlue As Long)
        lRed = lRgb And RGB(255, 0, 0)
        lGreen = (lRgb And RGB(0, 255, 0)) / 256
        lBlue = (lRgb And RGB(0, 0, 255)) / 65536
    End Sub

    ''' <summary>
    ''' Localizes all captions and then copies My.Settings into the controls. Setting Checked on the
    ''' radio buttons fires their CheckedChanged handlers, so each branch writes the label text
    ''' again afterwards to make its own value the one shown.
    ''' </summary>
    Private Sub frmPictureOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim sFormat As String
        Dim sPathAndFolder As String
        Dim sFileName As String

        'Language adaption
        Me.Text = My.Resources.LanguageRes.frmPictureOptions_Text
        tabPictureProperties.Text = My.Resources.LanguageRes.tabPictureProperties_Text
        tabPhotoWorksProperties.Text = My.Resources.LanguageRes.tabPhotoWorksProperties_Text
        tabAddinProperties.Text = My.Application.Info.ProductName & " " & My.Resources.LanguageRes.tabAddinProperties_Text

        grpPicturePath.Text = My.Resources.LanguageRes.grpPicturePath_Text
        rbtPicturePathFromModel.Text = My.Resources.LanguageRes.rbtPicturePathFromModel_Text
        rbtPicturePathUserDefined.Text = My.Resources.LanguageRes.rbtPicturePathUserDefined_Text
        cmdPicturePathUserDefined.Text = "..."
        grpPictureName.Text = My.Resources.LanguageRes.grpPictureName_Text
        rbtPictureNameOnly.Text = My.Resources.LanguageRes.rbtPictureNameOnly_Text
        rbtPictureNameAndDateTime.Text = My.Resources.LanguageRes.rbtPictureNameAndDateTime_Text
        rbtDateTimeAndPictureName.Text = My.Resources.LanguageRes.rbtDateTimeAndPictureName_Text
        chkOverwritePicture.Text = My.Resources.LanguageRes.chkOverwritePicture_Text
        grpResolution.Text = My.Resources.LanguageRes.grpResolution_Text
        lblPreviewPictureSize.Text = My.Resources.LanguageRes.lblPreviewPictureSize_Text
        cmdAddResolution.Text = My.Resources.LanguageRes.cmdAddResolution_Text
        cmdLoadPWOptions.Text = My.Resources.LanguageRes.cmdLoadPWOptions_Text
        cmdSavePWOptions.Text = My.Resources.LanguageRes.cmdSavePWOptions_Text

        grpLogFile.Text = My.Resources.LanguageRes.grpLogFile_Text
        chkLogForRenderToFile.Text = My.Resources.LanguageRes.chkLogForRenderToFile_Text
        chkLogForRenderToScreen.Text = My.Resources.LanguageRes.chkLogForRenderToScreen_Text
        rbtLogFileModelPathAndName.Text = My.Resources.LanguageRes.rbtLogFileModelPathAndName_Text
        rbtLogFileUserDefined.Text = My.Resources.LanguageRes.rbtLogFileUserDefined_Text
        grpMisc.Text = My.Resources.LanguageRes.grpMisc_Text
        chkShowProgressBar.Text = My.Resources.LanguageRes.chkProgressBar_Name
        lblShowProgressBar.Text = My.Resources.LanguageRes.lblShowProgressBar_Text
        chkShowRenderFinishMSG.Text = My.Resources.LanguageRes.chkShowRenderFinishMSG_Name

        'commandButtons
        cmdOk.Text = My.Resources.LanguageRes.cmdOk_Text
        cmdCancel.Text = My.Resources.LanguageRes.cmdCancel_Text

        'assign the first tab as default
        tabPictureProperties.Select()

        'show the options according to the current settings

        'picture path
        If My.Settings.PicturePathFromModel = True Then
            rbtPicturePathFromModel.Checked = True
            rbtPicturePathUserDefined.Checked = False
            cmdPicturePathUserDefined.Enabled = False
            'Check if there is a model opened
            If msModelPath = "" Then
                lblPicturePathUserDefined.Text = My.Resources.LanguageRes.EmptyPathString
            Else
                lblPicturePathUserDefined.Text = msModelPath
            End If
        Else
            rbtPicturePathFromModel.Checked = False
            rbtPicturePathUserDefined.Checked = True
            cmdPicturePathUserDefined.Enabled = True
            'Check if there is a saved picturepath
            sPathAndFolder = My.Settings.PicturePath
            ' Unlike the CheckedChanged handler, this check does not reject a stored placeholder
            ' string; such a value is shown, and OK rejects it later.
            If sPathAndFolder <> "" Then
                lblPicturePathUserDefined.Text = My.Settings.PicturePath
            Else
                lblPicturePathUserDefined.Text = My.Resources.LanguageRes.EmptyPathString
            End If
        End If

        'pictureName
        sFileName = My.Settings.PictureName
        If sFileName <> "" Then
            txtPictureName.Text = sFileName
        Else
            ' Falls back to the model name, so a first run offers the model's file name as the
            ' picture name.
            txtPictureName.Text = msModelNameNoExt
        End If

        'pictureFormat
        cmbPictureFormat.Items.Clear()
        For Each sFormat In My.Settings.RenderFileFormats
            cmbPictureFormat.Items.Add(sFormat)
        Next
        'select the actual file format
        sFormat = My.Settings.RenderFileFormat
        ' Selects the stored format only if it is still in the format list; otherwise no item is
        ' selected and the box starts empty.
        For i = 0 To cmbPictureFormat.Items.Count - 1
            If sFormat = cmbPictureFormat.Items(i) Then
                cmbPictureFormat.SelectedItem = cmbPictureFormat.Items(i)
                Exit For
            End If
        Next

        'preselect picturename options
        Dim nOptionToMark As Integer
        nOptionToMark = My.Settings.PictureNameOption
        ' Any stored value other than 0, 1 or 2 leaves the radio buttons as they were set in the
        ' designer.
        Select Case nOptionToMark
            Case 0
                rbtPictureNameOnly.Checked = True
            Case 1
                rbtPictureNameAndDateTime.Checked = True
            Case 2
                rbtDateTimeAndPictureName.Checked = True
        End Select

        'Overwrite Pictures
        If My.Settings.OverWriteFile = True Then
            chkOverwritePicture.Checked = True
        Else
            chkOverwritePicture.Checked = False
        End If

        'picture resolution
        'define resolution
        UpdateResolution()
        cmbXPixel.Text = My.Settings.xPixel
        cmbYPixel.Text = My.Settings.yPixel
        cmbPreviewSize.Text = My.Settings.MaxPreviewSize
        'Change ratio?
        PictureRatio()

        ' Log file definitions
        If My.Settings.LogForRender2File = True Then
            chkLogForRenderToFile.Checked = True
        Else
            chkLogForRenderToFile.Checked = False
        End If

        If My.Settings.LogForRender2Screen = True Then
            chkLogForRenderToScreen.Checked = True
        Else
            chkLogForRenderToScreen.Checked = False
        End If

        'Write selection to the Form
        If My.Settings.LogFilePathAndNameFromModel = True Then
            rbtLogFileModelPathAndName.Checked = True
            rbtLogFileUserDefined.Checked = False
            cmdLogFileUserDefinedOpen.Enabled = False
            'Check if there is a model opened
            If msModelPath = "" Then
                lblLogFileUserDefined.Text = My.Resources.LanguageRes.EmptyPathString
            Else
                ' Shows the same "<model path>\<model name>.csv" that OK stores when the
                ' model-name option is chosen.
                lblLogFileUserDefined.Text = msModelPath & "\" & msModelNameNoExt & ".csv"
            End If
        Else
            rbtLogFileModelPathAndName.Checked = False
            rbtLogFileUserDefined.Checked = True
            cmdLogFileUserDefinedOpen.Enabled = True
            'Check if there is a saved Log-file path
            sPathAndFolder = My.Settings.LogFilePathAndName
            If sPathAndFolder <> "" Then
                lblLogFileUserDefined.Text = My.Settings.LogFilePathAndName
            Else
                lblLogFileUserDefined.Text = My.Resources.LanguageRes.EmptyPathString
            End If
        End If

        'Load PW options for PW
        RefreshPWOptionsInList()

        ' sonstiges
        chkShowProgressBar.Checked = My.Settings.ShowProgressBar
        chkShowRenderFinishMSG.Checked = My.Settings.ShowRenderFinishMSG

    End Sub

    ''' <summary>
    ''' Converts option values into display text and writes name/value pairs into the grid, one row
    ''' per option index from 1 up. Returns True on success; on an exception it shows the message
    ''' and returns False, because bReturnVal keeps its default.
    ''' </summary>
    Function PWOptionsOutputInList(ByVal avPWOptNames() As String, ByVal avPWOptValuesTemp() As Object) As Boolean
        'This function outputs the PW options in the datagrid tab
        'The values are converted into a comprehensible format to the user
        'Returns True if successful otherwise False
        Dim iRows As Integer
        Dim bReturnVal As Boolean
        Dim avPwOptValues(54)
        Dim asPwOptNames(1, 54)
        Dim iRowToUse As Integer
        Try
            'Takes the values from the moSettings into the local values
            'file saving and loading uses this local values
            For iRowToUse = 0 To UBound(avPWOptValuesTemp)
                avPwOptValues(iRowToUse) = avPWOptValuesTemp(iRowToUse)
            Next
            'Convert the values in user comprehensible values
            For iRowToUse = 0 To UBound(avPWOptNames)
                Select Case VarType(avPwOptValues(iRowToUse))
                    Case VariantType.Boolean
                        ' A Boolean compared with a number converts True to -1 and False to 0, so
                        ' these two tests cover both states.
                        If avPwOptValues(iRowToUse) = -1 Then
                            avPwOptValues(iRowToUse) = "true"
                        ElseIf avPwOptValues(iRowToUse) = 0 Then
                            avPwOptValues(iRowToUse) = "false"
                        End If
                    Case VariantType.Short
                        If avPwOptValues(iRowToUse) = 0 Then
                            avPwOptValues(iRowToUse) = ""
                        End If
                End Select
                'Test if some specialties or differences are in the current solidworks version
                'Viewquality
                If iRowToUse = 17 Then
                    Select Case moPWOpt.AntiAliasingQuality
                        Case PW_AntiAlias.PW_ANTIALIAS_OFF
                            avPwOptValues(iRowToUse) = "Medium"
                        Case PW_AntiAlias.PW_ANTIALIAS_MED
                            avPwOptValues(iRowToUse) = "High"
                        Case PW_AntiAlias.PW_ANTIALIAS_HIGH
                            avPwOptValues(iRowToUse) = "Very High"
                        Case PW_AntiAlias.PW_ANTIALIAS_CUSTOM
                            avPwOptValues(iRowToUse) = "Custom"
                    End Select
                End If

                'Contour Rendering
                If iRowToUse = 27 Then
                    Select Case moPWOpt.ContourRenderingMode
                        Case PW_ContourMode.PW_CON_RENDER
                            avPwOptValues(iRowToUse) = "Render model only (not contours)"
                        Case PW_ContourMode.PW_CON_INCLUDE
                            avPwOptValues(iRowToUse) = "Render model and contours"
                        Case PW_ContourMode.PW_CON_ONLY
                            avPwOptValues(iRowToUse) = "Render contours only"
                    End Select
                End If

                'Contour color
                If iRowToUse = 31 Or iRowToUse = 32 Then
                    avPwOptValues(iRowToUse) = RGB2String(avPwOptValues(iRowToUse))
                End If

                'illumination quality
                If iRowToUse = 38 Then
                    'The indirect Illumination details tab changed in 2008, use this if SWX > 2007 otherwise use the other
                    If SWXVersion(moSwApp) > 2007 Then
                        Select Case moPWOpt.IndirectIlluminationQuality
                            Case 0 'PW_IND_DRAFT
                                avPwOptValues(iRowToUse) = "Draft"
                            Case 1 'PW_IND_LOW
                                avPwOptValues(iRowToUse) = "Low"
                            Case 2 'PW_IND_MEDIUM
                                avPwOptValues(iRowToUse) = "Medium"
                            Case 3 'PW_IND_HIGH
                                avPwOptValues(iRowToUse) = "High"
                            Case 4 'PW_IND_PHOTO
                                avPwOptValues(iRowToUse) = "Photographic"
                            Case 5 'PW_IND_HIGH_QUALITY_PHOTO
                                avPwOptValues(iRowToUse) = "High Quality Photographic"
                            Case 6 'PW_IND_USER_DEF
                                avPwOptValues(iRowToUse) = "User Defined"
                        End Select
                    Else
                        avPwOptValues(iRowToUse) = My.Resources.LanguageRes.Version2008Option
                    End If
                End If
                'Fill the name/value array
                asPwOptNames(0, iRowToUse) = avPWOptNames(iRowToUse)
                asPwOptNames(1, iRowToUse) = avPwOptValues(iRowToUse)
            Next
            'Output values in the datagrid
            iRows = UBound(avPWOptNames, 1) + 1
            ' Rows are added only when the count differs. When the grid is refreshed with the same
            ' number of options, the existing rows are reused and their cells are replaced below.
            DataGridView1.ColumnCount = 2
            If DataGridView1.Rows.Count <> iRows Then
                DataGridView1.Rows.Add(iRows)
            End If
            DataGridView1.ColumnHeadersVisible = False
            DataGridView1.RowHeadersVisible = False
            DataGridView1.ReadOnly = True
            DataGridView1.AllowUserToAddRows = False
            DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

            ' make account of both - 1 because the first row is empty
            Dim oCellName As DataGridViewTextBoxCell
            Dim oCellValue As DataGridViewTextBoxCell
            Dim sCellName As String
            Dim vCellValue As Object

            ' Index 0 is not shown, so option index n goes to grid row n - 1.
            For iRows = 1 To UBound(masPWOptNames)
                'pick up the next element of the lists
                sCellName = masPWOptNames(iRows)
                oCellName = New DataGridViewTextBoxCell
                oCellName.Value = sCellName

                vCellValue = avPwOptValues(iRows)
                oCellValue = New DataGridViewTextBoxCell
                oCellValue.Value = vCellValue

                ' If it is a seperation line, change the color to highlight it
                If iRows = 3 Or iRows = 16 Or iRows = 26 Or iRows = 33 Or iRows = 53 Then
                    oCellName.Style.BackColor = Drawing.Color.LightGray
                    oCellValue.Style.BackColor = Drawing.Color.LightGray
                End If

                DataGridView1(0, iRows - 1) = oCellName
                DataGridView1(1, iRows - 1) = oCellValue
            Next

            bReturnVal = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        PWOptionsOutputInList = bReturnVal
    End Function

    ''' <summary>
    ''' Writes "Version:" plus the add-in version, then one line per option index from 1 up as
    ''' "&lt;TypeCode number&gt;;&lt;value&gt;". This keeps the file line number equal to the option
    ''' index, which cmdLoadPWOptions_Click and ConvertStringToVartype rely on.
    ''' </summary>
    Private Sub cmdSavePWOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSavePWOptions.Click
        Try
            Dim sr As StreamWriter
            Dim lCount As Integer
            'Avoid the crash when the user cancels the FileSave Dialog
            Dim sExt As String
            Dim aResult As System.Windows.Forms.DialogResult
            Dim sFile As String
            sExt = My.Settings.PWOptionsFileExtension
            ' The file name keeps the last used one from this shared dialog, and the folder starts
            ' at the model's folder.
            diaSaveFile.InitialDirectory = msModelPath
            diaSaveFile.Filter = "PhotoWorks Options File (*." & sExt & ")|*." & sExt
            diaSaveFile.DefaultExt = sExt
            aResult = diaSaveFile.ShowDialog()
            If aResult = Windows.Forms.DialogResult.OK Then
                sFile = diaSaveFile.FileName
                If sFile <> "" Then
                    sr = New StreamWriter(sFile)
                    sr.WriteLine("Version:" & My.Application.Info.Version.ToString)
                    'Write actual local values into file
                    For lCount = 1 To UBound(mavPWOptValues)
                        ' The type code is stored so that the loader can rebuild the same value
                        ' type. For example, a Boolean True is written as "3;True".
                        Dim tc As TypeCode = Type.GetTypeCode(mavPWOptValues(lCount).GetType())
                        sr.WriteLine(CInt(tc) & ";" & mavPWOptValues(lCount))
                    Next
                    sr.Close()
                End If
            Else
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Offers to save the current options, reads an option file line by line into slots 0 to 54,
    ''' remaps files from older add-in versions, converts the lines to typed values, applies them to
    ''' the model and redraws the grid.
    ''' </summary>
    Private Sub cmdLoadPWOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoadPWOptions.Click
        Dim avPWOptions(54)
        Dim avFileRows(54)
        Dim avRowsInCurrentOrder(54)
        Try
            'Reads file
            Dim sExt As String
            Dim sFile As String
            Dim lCount As Integer
            Dim lPosOldVersion10 As Integer
            Dim lPosOldVersion09 As Integer

            Dim sText As String

            Dim iReturn As Integer
            iReturn = MsgBox(My.Resources.LanguageRes.msgSaveCurrentPWSettings, MsgBoxStyle.YesNoCancel)
            Select Case iReturn
                Case MsgBoxResult.Yes 'Speichern
                    ' Calls the save handler directly; cancelling its file dialog simply continues
                    ' with loading.
                    cmdSavePWOptions_Click("", EventArgs.Empty)
                Case MsgBoxResult.No 'continue loading
                    'do nothing
                Case MsgBoxResult.Cancel 'Cancel
                    Exit Sub
            End Select

            'Loads from file the PW opts
            'Reads file name and path
            sExt = My.Settings.PWOptionsFileExtension
            ' The name is cleared so that a cancelled dialog leaves an empty name, which fails
            ' File.Exists and skips loading.
            diaOpenFile.FileName = ""
            diaOpenFile.Filter = "PhotoWorks Options File (*." & sExt & ")|*." & sExt
            diaOpenFile.DefaultExt = sExt
            diaOpenFile.InitialDirectory = msModelPath
            diaOpenFile.ShowDialog()
            sFile = diaOpenFile.FileName
            If System.IO.File.Exists(sFile) = True Then
                ' Open the file to read from.
                Dim sr As StreamReader
                sr = New StreamReader(sFile)
                lCount = 0
                Do
                    sText = sr.ReadLine()
                    If IsNothing(sText) Then
                        Exit Do
                    Else
                        ' Line n of the file goes to slot n, so slot 0 holds the version line and
                        ' option lines start at slot 1.
                        avFileRows(lCount) = sText
                    End If
                    lCount = lCount + 1
                Loop
                sr.Close()

                'Test for old files and convert them to the new format
                'the seperation lines were and are not in the pwxopt-file
                lPosOldVersion10 = InStr(avFileRows(0), ":1.0")
                lPosOldVersion09 = InStr(avFileRows(0), ":0.9")
                If lPosOldVersion10 + lPosOldVersion09 <> 0 Then
                    'An old version entry was found
                    'the lines are mapped to the current order
                    For lCount = 0 To UBound(avFileRows)
                        avRowsInCurrentOrder(lCount) = avFileRows(ConvertOldPwxoptFileLines(lCount))
                    Next
                    'convert to variant types
                    avPWOptions = ConvertStringToVartype(avRowsInCurrentOrder)
                Else
                    avPWOptions = ConvertStringToVartype(avFileRows)
                End If

                'Output PW settings to PW
                WritePWOptionsToPW(avPWOptions)
                'Output PW settings in window
                RefreshPWOptionsInList()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fixed lookup from a current option index to the line index of the same option in an older
    ''' option file. Index 0, the version line, maps to itself, and each index from 0 to 54 maps to
    ''' a different old line.
    ''' </summary>
    Function ConvertOldPwxoptFileLines(ByVal i As Integer) As Integer
        'This function returns the index to itself with respect which files had old decimal separator handling (before 2008)
        'Returns the temporary mapping of the values

        Dim aiMapping(54) As Integer

        aiMapping(0) = 0
        aiMapping(1) = 45
        aiMapping(2) = 44
        aiMapping(3) = 1
        aiMapping(4) = 2
        aiMapping(5) = 3
        aiMapping(6) = 4
        aiMapping(7) = 5
        aiMapping(8) = 6
        aiMapping(9) = 7
        aiMapping(10) = 8
        aiMapping(11) = 9
        aiMapping(12) = 17
        aiMapping(13) = 18
        aiMapping(14) = 19
        aiMapping(15) = 10
        aiMapping(16) = 11
        aiMapping(17) = 12
        aiMapping(18) = 13
        aiMapping(19) = 14
        aiMapping(20) = 15
        aiMapping(21) = 16
        aiMapping(22) = 51
        aiMapping(23) = 52
        aiMapping(24) = 53
        aiMapping(25) = 54
        aiMapping(26) = 20
        aiMapping(27) = 21
        aiMapping(28) = 22
        aiMapping(29) = 23
        aiMapping(30) = 24
        aiMapping(31) = 25
        aiMapping(32) = 26
        aiMapping(33) = 27
        aiMapping(34) = 28
        aiMapping(35) = 29
        aiMapping(36) = 30
        aiMapping(37) = 31
        aiMapping(38) = 46
        aiMapping(39) = 47
        aiMapping(40) = 48
        aiMapping(41) = 49
        aiMapping(42) = 50
        aiMapping(43) = 32
        aiMapping(44) = 33
        aiMapping(45) = 34
        aiMapping(46) = 35
        aiMapping(47) = 36
        aiMapping(48) = 37
        aiMapping(49) = 38
        aiMapping(50) = 39
        aiMapping(51) = 40
        aiMapping(52) = 41
        aiMapping(53) = 42
        aiMapping(54) = 43

        'Return the mapped position of the line
        ConvertOldPwxoptFileLines = aiMapping(i)
    End Function

    ''' <summary>
    ''' Assigns each option index to its PhotoWorks property. Indices 13 and 14, and 35 and 36, are
    ''' written only when SWXVersion returns a year before 2008; indices 22 to 25 and 38 to 42 are
    ''' written only after 2007. Each of these groups is skipped when its first value converts to
    ''' "". Any failed assignment shows a message and stops the remaining assignments.
    ''' </summary>
    Sub WritePWOptionsToPW(ByVal avOptions() As Object)
        'This function converts avOptions in the PW options of the actual opened model
        Dim lSWXVersion As Integer
        lSWXVersion = SWXVersion(moSwApp)
        Dim sSW2007 As String
        sSW2007 = My.Resources.LanguageRes.Version2007Option
        Dim sSW2008 As String
        sSW2008 = My.Resources.LanguageRes.Version2008Option
        Try
            ' Support
            With moPWOpt

                .ClearImageBeforeRendering = avOptions(4)     'PW_EN_CLEARIMAGE
                .DisplayProgressAbortDialog = avOptions(5)     'PW_EN_PROGRESSBAR
                .DisplayPreviewWindow = avOptions(6)     'PW_EN_PREVIEWWINDOW
                .OverwriteSolidWorksProperties = avOptions(7)     'PW_EN_OVERWRITESOLIDWORKSPROPERTIES
                .UseSolidWorksMaterials = avOptions(8)     'PW_EN_UNMAPPEDMATERIALS
                .UseSolidWorksPhysicalProperties = avOptions(9)     'PW_EN_UNMAPPEDPHYSICAL
                .EnableDynamicHelp = avOptions(10)    'PW_EN_DYNAMIC_HELP
                .HideDecalsInSolidWorks = avOptions(11)    ' PW_EN_HIDE_DECALS_IN_SOLIDWORKS
                .EnableMemorySettings = avOptions(12)    ' PW_EN_MEMORYLIMIT

                'Functions before Solidworks 2008
                If lSWXVersion < 2008 Then
                    ' An empty first value of a version-dependent group means it is missing from
                    ' the file, so the whole group keeps its current settings.
                    If avOptions(13).ToString <> "" Then
                        .RayTraceDepth = avOptions(13)    ' PW_RAYTRACE_DEPTH)
                        .MemoryLimit = avOptions(14)    ' PW_MEMORY_LIMIT
                    End If
                End If
                .GammaCorrection = avOptions(15)    ' PW_GAMMA_CORRECTION
                .AntiAliasingQuality = avOptions(17)    ' PW_ANTIALIAS, additional option required when PW_ANTIALIAS_CUSTOM 
                ' The custom quality in index 18 is applied only when index 17 selects the custom
                ' anti-aliasing mode.
                If avOptions(17) = PW_AntiAlias.PW_ANTIALIAS_CUSTOM Then
                    .AntiAliasingQualityCustom = avOptions(18)    ' PW_ANTIALIAS_CUSTOM
                End If
                .EnableRayTraceDepthSettings = avOptions(19)    ' PW_EN_RAYTRACEDEPTH
                .RayTraceNumberReflections = avOptions(20)    'PW_RAYTRACE_NUMBEROFREFLECTIONS
                .RayTraceNumberRefractions = avOptions(21)    ' PW_RAYTRACE_NUMBEROFREFRACTIONS
                'SWX Version
                If lSWXVersion > 2007 Then
                    If avOptions(22).ToString <> "" Then
                        .Brightness = avOptions(22)    ' PW_IMP_BRIGHTNESS
                        .Contrast = avOptions(23)    ' PW_IMP_CONTRAST
                        .Saturation = avOptions(24)    ' PW_IMP_SATURATION
                        .SaveImageWithDocument = avOptions(25) ' PW_EN_SAVETEXTUREIMAGE 'Save image with document
                    End If
                End If
                .ContourRenderingMode = avOptions(27)    ' PW_CONTOURRENDERING_MODE
                .ContourLineThickness = avOptions(28)    ' PW_CONTOURLINE_THICKNESS
                .EnableContourFadesWithDepth = avOptions(29)    ' PW_EN_CONTOURFADESWITHDEPTH
                .ContourDepthFade = avOptions(30)    '  PW_CONTOURFADEPERCENTAGE
                .ContourLineColor = avOptions(31)    ' PW_CONTOURLINE_COLOR
                .ContourBackgroundColor = avOptions(32)    ' PW_CONTOURLINE_BACKGROUNDCOLOR
                .EnableIndirectIllumination = avOptions(34)    ' PW_EN_INDIRECTILLUMINATION
                If lSWXVersion < 2008 Then
                    If avOptions(35).ToString <> "" Then
                        .UseIndirectIlluminationDefaultRadius = avOptions(35)  ' PW_EN_INDIRECTILLUMINATION_DEFAULT
                        .IndirectIlluminationRadius = avOptions(36)  ' PW_INDIRECTILLUMINATION_RADIUS
                    End If
                Else
                    If avOptions(38).ToString <> "" Then
                        .IndirectIlluminationQuality = avOptions(38)  '  PW_EN_INDIRECTILLUMINATION_QUALITY
                        .IndirectIlluminationDetails = avOptions(39)  '  PW_INDIRECTILLUMINATION_DETAILS
                        .IndirectIlluminationAveraging = avOptions(40)  ' PW_INDIRECTILLUMINATION_AVERAGING)
                        .IndirectIlluminationPrecision = avOptions(41)  ' PW_INDIRECTILLUMINATION_PRECISION)
                        .IndirectIlluminationBounces = avOptions(42)  '  PW_INDIRECTILLUMINATION_BOUNCES)
                    End If
                End If
                .EnableCaustic = avOptions(43)    ' PW_EN_CAUSTIC
                .UseCausticDefaultRadius = avOptions(44)    ' PW_EN_CAUSTIC_DEFAULT
                .CausticRadius = avOptions(45)    ' PW_CAUSTIC_RADIUS
                .CausticAccuracy = avOptions(46)    ' PW_CAUSTIC_SAMPLES
                .CausticAllCastAndReceive = avOptions(47)    ' PW_EN_CAUSTIC_ALL_CASTONANDRECEIVE
                .EnableGlobalIllumination = avOptions(48)    ' PW_EN_GLOBAL_ILLUMINATION
                .UseGlobalIlluminationDefaultRadius = avOptions(49)
                .GlobalIlluminationRadius = avOptions(50)    ' PW_GLOBALILLUMINATION_RADIUS
                .GlobalIlluminationAccuracy = avOptions(51)    ' PW_GLOBALILLUMINATION_SAMPLES
                .GlobalIlluminationAllCastAndReceive = avOptions(52)    ' PW_EN_GLOBAL_ILLUMINATION_ALL_CASTONANDRECEIVE
            End With
            ' Index 54 is sent to the model itself, not to the PhotoWorks object. The save flag
            ' marks the document as changed, so the new render options are kept when the model is
            ' saved.
            moSwModel.SetTessellationQuality(avOptions(54))
            moSwModel.SetSaveFlag()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the tooltip on each hover from the current label text, so it follows the changes made
    ''' by the path handlers.
    ''' </summary>
    Private Sub lblPicturePathUserDefined_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPicturePathUserDefined.MouseHover
        ToolTip.SetToolTip(lblPicturePathUserDefined, lblPicturePathUserDefined.Text)
    End Sub

    Private Sub lblLogFileUserDefined_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLogFileUserDefined.MouseHover
        ToolTip.SetToolTip(lblLogFileUserDefined, lblLogFileUserDefined.Text)
    End Sub


    ''' <summary>
    ''' InitializeComponent creates the designer controls; it must run before init or Load touch any
    ''' control.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

End Class
